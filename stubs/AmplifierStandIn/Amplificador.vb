'
' STAND-IN for the STV amplifier (a device), not its firmware. It keeps one amplifier's state as the
' GET_INFO payload, byte for byte as STV_DLL.STV.procesa_STV_Info reads it, applies to it the payload
' of each set command as the matching set_* of STV.vb lays it out, and answers every frame with the
' 8-byte reply header that sckSinc_DataArrival and check_STV_CheckSum accept. Programa.vb serves it.
'
Public Class Amplificador

#Region "Layout"
    ' Offsets in the GET_INFO payload (offset 0 is byte 8 of the reply), in procesa_STV_Info's order.
    Private Const O_RX_BUNDLE As Integer = 8         ' 8 Rx bundles of 2 bytes (4 Tx bundles before)
    Private Const O_RX_SUBMAP As Integer = 56        ' 8 x 8 (4 x 8 Tx sub-maps before)
    Private Const O_SALIDA As Integer = 120          ' 16 output map bytes
    Private Const O_ARRANQUES As Integer = 138       ' 4 bytes, after errF_ALIM_180 and errF_ALIM_240
    Private Const O_LENGUAJE As Integer = 142
    Private Const O_NUM_CANALES As Integer = 143
    Private Const O_HAY_SD As Integer = 144
    Private Const O_HAY_ETHERNET As Integer = 145
    Private Const O_HAY_COBRANET As Integer = 146
    Private Const O_PUERTO_SERIE As Integer = 147
    Private Const O_DOS_CANALES As Integer = 148
    Private Const O_POT_CANAL As Integer = 149
    Private Const O_NOMINALES As Integer = 150       ' voltage, current, impedance
    Private Const O_ENTRADA_DIGITAL As Integer = 153
    Private Const O_IMPEDANCIA As Integer = 158      ' after 4 reserved bytes; one byte per channel
    Private Const O_LIMITADOR_MODO As Integer = 170  ' after Limite_Corto (162) and Limite_Abierto (166)
    Private Const O_NOMBRE_FUENTE As Integer = 174   ' 4 x (20 + 1)
    Private Const O_NOMBRE_ZONA As Integer = 258     ' 4 x (20 + 1)
    Private Const O_PRIO_COBRANET_HAB As Integer = 342
    Private Const O_TRASERA As Integer = 343
    Private Const O_MODULOS As Integer = 348         ' 2 x (2 channel records + 1 priority block)
    Private Const O_SENSE As Integer = 670           ' 2 x 75
    Private Const O_TEMP As Integer = 820            ' 2 x 18
    Private Const O_POWER_ON As Integer = 856
    Private Const O_CLAVE As Integer = 858           ' after Prioridad_CobraNet_Activa (857)
    Private Const O_BUNDLE_CH As Integer = 860       ' 4
    Private Const O_ERRORES As Integer = 864         ' 32
    Private Const O_VERSION As Integer = 896         ' 5 characters
    Private Const O_LOGO As Integer = 901            ' 0 = there is a logo
    Private Const O_FUENTE As Integer = 902          ' 8 big-endian floats
    Private Const O_TEMP_ETX As Integer = 934
    Private Const O_FAN_ETX As Integer = 935
    Private Const O_DELAY As Integer = 940           ' after the two retry counters (936)
    Private Const TAM_INFO As Integer = 941

    Private Const TAM_CANAL As Integer = 72
    Private Const TAM_PRIO As Integer = 17
    Private Const TAM_MODULO As Integer = 2 * TAM_CANAL + TAM_PRIO
    Private Const TAM_SENSE As Integer = 75
    Private Const TAM_TEMP As Integer = 18

    ' In a channel record
    Private Const C_PRESET As Integer = 0        ' 0 = factory values
    Private Const C_GAIN_OUT As Integer = 1
    Private Const C_GAIN_IN As Integer = 2
    Private Const C_FILTRO As Integer = 4        ' enable, frequency (2), gain
    Private Const C_LIMITER As Integer = 8       ' enable, threshold, time (2), decay
    Private Const C_EQ As Integer = 13           ' enable, then 7 bands of boost, frequency (2), Q (2), gain
    Private Const C_TONO As Integer = 56         ' enable, gain, frequency (2)
    Private Const C_DC As Integer = 60
    Private Const C_GAIN_LINEAL As Integer = 62
    Private Const C_LOUDNESS As Integer = 64
    Private Const C_AUTOTEST As Integer = 71
    ' In a priority block
    Private Const P_FILTRO As Integer = 1        ' boost, frequency (2), Q (2), gain
    Private Const P_GAIN_LINEAL As Integer = 7
    Private Const P_GAIN As Integer = 9
    Private Const P_5V As Integer = 10
    Private Const P_UMBRAL_19K As Integer = 12
    Private Const P_MODO_PRESENCIA As Integer = 15
    Private Const P_UMBRAL As Integer = 16
#End Region

#Region "Comandos"
    Private Const GET_INFO As Integer = 1
    Private Const GET_LOG As Integer = 2
    Public Const SET_ASINC As Integer = 65535
    Private Const SET_AMP_GAIN As Integer = 65534
    Private Const SET_AMP_ENABLE_FILTER As Integer = 65533
    Private Const SET_AMP_FILTER As Integer = 65532
    Private Const SET_AMP_ENABLE_LIMITER As Integer = 65531
    Private Const SET_AMP_THRESHOLD_LIMITER As Integer = 65530
    Private Const SET_AMP_TC_LIMITER As Integer = 65529
    Private Const SET_AMP_DECAY_LIMITER As Integer = 65528
    Private Const SET_AMP_ENABLE_EQUALIZER As Integer = 65527
    Private Const SET_AMP_EQUALIZER As Integer = 65526
    Private Const SET_AMP_ENABLE_TONE As Integer = 65525
    Private Const SET_AMP_GAIN_TONE As Integer = 65524
    Private Const SET_AMP_FREC_TONE As Integer = 65523
    Private Const SET_AMP_DC As Integer = 65522
    Private Const SET_AMP_GAIN_INPUT_LINEAR As Integer = 65521
    Private Const SET_AMP_ENABLE_LOUDNESS As Integer = 65520
    Private Const SET_AMP_FILTER_PRIO As Integer = 65518
    Private Const SET_AMP_GAIN_INPUT_LINEAR_PRIO As Integer = 65517
    Private Const SET_AMP_GAIN_PRIO As Integer = 65516
    Private Const SET_AMP_MUTE_CH As Integer = 65515
    Private Const SET_AMP_MUTE_ALL As Integer = 65514
    Private Const SET_COBRANET_PRIO As Integer = 65513
    Private Const SET_COBRANET As Integer = 65512
    Private Const SET_AMP_MODE_AUDIO_INPUT As Integer = 65511
    Private Const SET_AMP_ENABLE_COBRANET_PRIO As Integer = 65510
    Private Const SET_AMP_MODE_ACTIVE_PRIO As Integer = 65509
    Private Const SET_AMP_LEVEL_ACTIVE_PRIO As Integer = 65508
    Private Const SET_AMP_THRESHOLD_ACTIVE_PRIO As Integer = 65507
    Private Const SET_AMP_PRESETS As Integer = 65506
    Private Const SET_COBRANET_NOMBRE_FUENTE As Integer = 65505
    Private Const SET_COBRANET_NOMBRE_ZONA As Integer = 65504
    Private Const SET_MODEL_STV As Integer = 65503
    Private Const SET_MODE_LIMITER As Integer = 65502
    Private Const SET_ENABLE_CM2 As Integer = 65501
    Private Const SET_ENABLE_SDCARD As Integer = 65500
    Private Const SET_POWER_ON As Integer = 65499
    Private Const SET_SOFTWARE_RESET As Integer = 65498
    Private Const SET_ENABLE_ETHERNET As Integer = 65497
    Private Const SET_FRONTAL_LOGO As Integer = 65496
    Private Const SET_FRONTAL_BORRAR_LOGO As Integer = 65495
    Private Const SET_DELAY_ARRANQUE As Integer = 65494
    Private Const SET_SENSADO_FUENTE As Integer = 65493
#End Region

    Private info(TAM_INFO - 1) As Byte
    Private logBytes(99) As Byte
    Private guardadoCanal(3)() As Byte
    Private guardadoPrio(1)() As Byte
    Private sensadoFuente As Boolean = True
    Private ReadOnly inicio As DateTime = DateTime.Now
    Private ReadOnly azar As New Random()

    Public Sub New(ByVal modelo As Byte, ByVal version As String)
        For c As Integer = 0 To 3
            ' Channel c + 1 listens to Rx bundle c + 1, slot 1: its output map byte 9 + c points at the
            ' sub-map value 33 + c, as get_CM2_State_By_Channel looks it up.
            Pon16(info, O_RX_BUNDLE + 2 * c, c + 1)
            info(O_SALIDA + c) = CByte(9 + c)
            info(O_RX_SUBMAP + 8 * c) = CByte(33 + c)
            info(O_IMPEDANCIA + c) = 2
            PonNombre(O_NOMBRE_FUENTE + 21 * c, Encoding.ASCII.GetBytes("Fuente " & (c + 1)), 0)
            PonNombre(O_NOMBRE_ZONA + 21 * c, Encoding.ASCII.GetBytes("Zona " & (c + 1)), 0)
            Array.Copy(CanalFabrica(), 0, info, Canal(c), TAM_CANAL)
            guardadoCanal(c) = CanalFabrica()
        Next
        For m As Integer = 0 To 1
            Array.Copy(PrioFabrica(), 0, info, Prio(m), TAM_PRIO)
            guardadoPrio(m) = PrioFabrica()
            info(O_TEMP + m * TAM_TEMP + 16) = 2  ' line state of both channels: normal
            info(O_TEMP + m * TAM_TEMP + 17) = 2
        Next
        Pon32(O_ARRANQUES, 1)
        info(O_LENGUAJE) = 1
        info(O_HAY_SD) = 1
        info(O_HAY_ETHERNET) = 1
        info(O_HAY_COBRANET) = 1
        info(O_PUERTO_SERIE) = 1
        info(O_DOS_CANALES) = 1
        info(O_TRASERA) = 1
        info(O_POWER_ON) = 1
        Pon16(info, O_CLAVE, 1234)
        Array.Copy(Encoding.ASCII.GetBytes(version.PadRight(5).Substring(0, 5)), 0, info, O_VERSION, 5)
        info(O_LOGO) = 1
        info(O_DELAY) = 5
        For i As Integer = 0 To 99
            logBytes(i) = 255
        Next
        PonModelo(modelo)
        Muestrear(Nothing)
    End Sub

    ''' <summary>Adds a log entry; GET_LOG answers 50 pairs of code and detail, 255 after the last one.</summary>
    Public Sub AgregarLog(ByVal codigo As Byte, ByVal detalle As Byte)
        For i As Integer = 0 To 49
            If logBytes(2 * i) = 255 Then
                logBytes(2 * i) = codigo
                logBytes(2 * i + 1) = detalle
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>Sets one of the 32 error bytes of GET_INFO.</summary>
    Public Sub PonError(ByVal indice As Integer, ByVal valor As Byte)
        If indice >= 0 And indice < 32 Then info(O_ERRORES + indice) = valor
    End Sub

    ''' <summary>Model and firmware, as the program shows them: "STV-4400 1.2.3".</summary>
    Public Function Descripcion() As String
        SyncLock Me
            Return "STV-" & info(O_NUM_CANALES) & info(O_POT_CANAL) & "00 " & Encoding.ASCII.GetString(info, O_VERSION, 5)
        End SyncLock
    End Function

#Region "Protocolo"
    ''' <summary>
    ''' Checks a frame as convert_Command_To_STV_Protocol builds it: payload size (2), command (2), RW,
    ''' checksum of all other bytes mod 256, payload. Gives its command and payload, or False.
    ''' </summary>
    Public Shared Function LeerTrama(ByVal t() As Byte, ByRef comando As Integer, ByRef datos() As Byte) As Boolean
        If t.Length < 6 OrElse t.Length <> 6 + t(0) * 256 + t(1) Then Return False
        Dim suma As Integer = 0
        For i As Integer = 0 To t.Length - 1
            If i <> 5 Then suma += t(i)
        Next
        If (suma And 255) <> t(5) Then Return False
        comando = t(2) * 256 + t(3)
        ReDim datos(t.Length - 7)
        Array.Copy(t, 6, datos, 0, datos.Length)
        Return True
    End Function

    ''' <summary>
    ''' The reply: payload size (2), the request's command (2) and RW, checksum of all other bytes
    ''' mod 256, status 79 75, payload.
    ''' </summary>
    Public Shared Function Respuesta(ByVal peticion() As Byte, ByVal datos() As Byte) As Byte()
        Dim r(7 + datos.Length) As Byte
        Pon16(r, 0, datos.Length)
        r(2) = peticion(2)
        r(3) = peticion(3)
        r(4) = peticion(4)
        r(6) = 79
        r(7) = 75
        Array.Copy(datos, 0, r, 8, datos.Length)
        Dim suma As Integer = 0
        For i As Integer = 0 To r.Length - 1
            If i <> 5 Then suma += r(i)
        Next
        r(5) = CByte(suma And 255)
        Return r
    End Function

    ''' <summary>Answers a frame received on port 60000; Nothing for a frame that is dropped.</summary>
    Public Function Atender(ByVal trama() As Byte) As Byte()
        Dim comando As Integer, datos() As Byte = Nothing
        If Not LeerTrama(trama, comando, datos) Then Return Nothing
        SyncLock Me
            Select Case comando
                Case GET_INFO
                    Return Respuesta(trama, info)
                Case GET_LOG
                    Return Respuesta(trama, logBytes)
                Case SET_SENSADO_FUENTE To SET_ASINC
                    Aplicar(comando, datos)
                    Return Respuesta(trama, New Byte() {})
            End Select
        End SyncLock
        Return Nothing
    End Function

    Private Sub Aplicar(ByVal comando As Integer, ByVal d() As Byte)
        Select Case comando
            Case SET_AMP_GAIN ' channel, 1 input / 0 output (as the program sends it), gain
                If d.Length = 3 Then EnCanal(d, If(d(1) = 0, C_GAIN_OUT, C_GAIN_IN), 2)
            Case SET_AMP_ENABLE_FILTER : EnCanal(d, C_FILTRO, 1)
            Case SET_AMP_FILTER : EnCanal(d, C_FILTRO + 1, 1)
            Case SET_AMP_ENABLE_LIMITER : EnCanal(d, C_LIMITER, 1)
            Case SET_AMP_THRESHOLD_LIMITER : EnCanal(d, C_LIMITER + 1, 1)
            Case SET_AMP_TC_LIMITER : EnCanal(d, C_LIMITER + 2, 1)
            Case SET_AMP_DECAY_LIMITER : EnCanal(d, C_LIMITER + 4, 1)
            Case SET_AMP_ENABLE_EQUALIZER : EnCanal(d, C_EQ, 1)
            Case SET_AMP_EQUALIZER ' channel, band 1-7, then the band's 6 bytes
                If d.Length = 8 AndAlso d(1) >= 1 AndAlso d(1) <= 7 Then EnCanal(d, C_EQ + 1 + 6 * (d(1) - 1), 2)
            Case SET_AMP_ENABLE_TONE : EnCanal(d, C_TONO, 1)
            Case SET_AMP_GAIN_TONE : EnCanal(d, C_TONO + 1, 1)
            Case SET_AMP_FREC_TONE : EnCanal(d, C_TONO + 2, 1)
            Case SET_AMP_DC : EnCanal(d, C_DC, 1)
            Case SET_AMP_GAIN_INPUT_LINEAR : EnCanal(d, C_GAIN_LINEAL, 1)
            Case SET_AMP_ENABLE_LOUDNESS : EnCanal(d, C_LOUDNESS, 1)
            Case SET_AMP_FILTER_PRIO : EnPrio(d, P_FILTRO)
            Case SET_AMP_GAIN_INPUT_LINEAR_PRIO : EnPrio(d, P_GAIN_LINEAL)
            Case SET_AMP_GAIN_PRIO : EnPrio(d, P_GAIN)
            Case SET_AMP_LEVEL_ACTIVE_PRIO : EnPrio(d, P_5V)
            Case SET_AMP_MODE_ACTIVE_PRIO : EnPrio(d, P_MODO_PRESENCIA)
            Case SET_AMP_THRESHOLD_ACTIVE_PRIO : EnPrio(d, P_UMBRAL)
            Case SET_AMP_MUTE_CH
                If d.Length = 2 AndAlso CanalValido(d(0)) Then info(Mute(d(0) - 1)) = d(1)
            Case SET_AMP_MUTE_ALL
                If d.Length = 1 Then
                    For c As Integer = 0 To 3
                        info(Mute(c)) = d(0)
                    Next
                End If
            Case SET_COBRANET_PRIO ' bundle (2), slot
                If d.Length = 3 Then Enrutar(7, d(0), d(1), d(2), 40)
            Case SET_COBRANET ' channel, bundle (2), slot
                If d.Length = 4 AndAlso CanalValido(d(0)) Then Enrutar(d(0) - 1, d(1), d(2), d(3), CByte(32 + d(0)))
            Case SET_AMP_MODE_AUDIO_INPUT : Uno(d, O_ENTRADA_DIGITAL)
            Case SET_AMP_ENABLE_COBRANET_PRIO : Uno(d, O_PRIO_COBRANET_HAB)
            Case SET_AMP_PRESETS
                If d.Length = 2 Then Preset(d(0), d(1))
            Case SET_COBRANET_NOMBRE_FUENTE
                If d.Length > 1 AndAlso CanalValido(d(0)) Then PonNombre(O_NOMBRE_FUENTE + 21 * (d(0) - 1), d, 1)
            Case SET_COBRANET_NOMBRE_ZONA
                If d.Length > 1 AndAlso CanalValido(d(0)) Then PonNombre(O_NOMBRE_ZONA + 21 * (d(0) - 1), d, 1)
            Case SET_MODEL_STV
                If d.Length = 1 Then PonModelo(d(0))
            Case SET_MODE_LIMITER
                If d.Length = 1 Then
                    For c As Integer = 0 To 3
                        info(O_LIMITADOR_MODO + c) = d(0)
                    Next
                End If
            Case SET_ENABLE_CM2 : Uno(d, O_HAY_COBRANET)
            Case SET_ENABLE_SDCARD : Uno(d, O_HAY_SD)
            Case SET_POWER_ON : Uno(d, O_POWER_ON)
            Case SET_SOFTWARE_RESET : Pon32(O_ARRANQUES, Lee32(O_ARRANQUES) + 1)
            Case SET_ENABLE_ETHERNET : Uno(d, O_HAY_ETHERNET)
            Case SET_FRONTAL_LOGO
                If d.Length > 0 Then info(O_LOGO) = 0
            Case SET_FRONTAL_BORRAR_LOGO : info(O_LOGO) = 1
            Case SET_DELAY_ARRANQUE : Uno(d, O_DELAY)
            Case SET_SENSADO_FUENTE
                If d.Length = 1 Then sensadoFuente = (d(0) <> 0)
        End Select
    End Sub

    ''' <summary>Copies d(desde..) into the record of channel d(0) at rel; the channel leaves factory values.</summary>
    Private Sub EnCanal(ByVal d() As Byte, ByVal rel As Integer, ByVal desde As Integer)
        If d.Length <= desde OrElse Not CanalValido(d(0)) OrElse rel + d.Length - desde > TAM_CANAL Then Exit Sub
        Array.Copy(d, desde, info, Canal(d(0) - 1) + rel, d.Length - desde)
        info(Canal(d(0) - 1) + C_PRESET) = 1
    End Sub

    ''' <summary>The priority commands carry no channel: both modules' priority blocks take them.</summary>
    Private Sub EnPrio(ByVal d() As Byte, ByVal rel As Integer)
        If d.Length = 0 OrElse rel + d.Length > TAM_PRIO Then Exit Sub
        For m As Integer = 0 To 1
            Array.Copy(d, 0, info, Prio(m) + rel, d.Length)
            info(Prio(m)) = 1
        Next
    End Sub

    Private Sub Uno(ByVal d() As Byte, ByVal o As Integer)
        If d.Length = 1 Then info(o) = d(0)
    End Sub

    ''' <summary>
    ''' Rx bundle fila takes the bundle address and its sub-map marks the slot (1-8) with valor:
    ''' 33-36 for channels 1-4 (through the output map) and 40 for the priority, as procesa_STV_Info
    ''' looks them up.
    ''' </summary>
    Private Sub Enrutar(ByVal fila As Integer, ByVal alto As Byte, ByVal bajo As Byte, ByVal slot As Byte, ByVal valor As Byte)
        info(O_RX_BUNDLE + 2 * fila) = alto
        info(O_RX_BUNDLE + 2 * fila + 1) = bajo
        For j As Integer = 0 To 7
            info(O_RX_SUBMAP + 8 * fila + j) = If(j + 1 = slot, valor, CByte(0))
        Next
    End Sub

    ''' <summary>Channel 1-4, or 80 for the priority. Action 2 saves, 1 loads the saved settings, 3 loads factory values.</summary>
    Private Sub Preset(ByVal ch As Byte, ByVal accion As Byte)
        If ch = 80 Then
            For m As Integer = 0 To 1
                CopiaPreset(Prio(m), TAM_PRIO, guardadoPrio(m), PrioFabrica(), accion)
            Next
        ElseIf CanalValido(ch) Then
            CopiaPreset(Canal(ch - 1), TAM_CANAL, guardadoCanal(ch - 1), CanalFabrica(), accion)
        End If
    End Sub

    Private Sub CopiaPreset(ByVal o As Integer, ByVal tam As Integer, ByVal guardado() As Byte, ByVal fabrica() As Byte, ByVal accion As Byte)
        Select Case accion
            Case 1 : Array.Copy(guardado, 0, info, o, tam)
            Case 2 : Array.Copy(info, o, guardado, 0, tam)
            Case 3 : Array.Copy(fabrica, 0, info, o, tam)
        End Select
    End Sub

    ''' <summary>As frmControlSTV's model buttons read it: 1 = 2 x 200 W, 2 = 2 x 400, 3 = 2 x 800, 4 = 4 x 200, 5 = 4 x 400.</summary>
    Private Sub PonModelo(ByVal modelo As Byte)
        If modelo < 1 Or modelo > 5 Then Exit Sub
        info(O_NUM_CANALES) = If(modelo <= 3, CByte(2), CByte(4))
        Dim potencias() As Byte = {2, 4, 8, 2, 4}
        info(O_POT_CANAL) = potencias(modelo - 1)
        ' Nominal values of a 100 V line: current P / 100 V, impedance 100 V / current.
        info(O_NOMINALES) = 100
        info(O_NOMINALES + 1) = info(O_POT_CANAL)
        info(O_NOMINALES + 2) = CByte(100 \ info(O_POT_CANAL))
    End Sub

    Private Sub PonNombre(ByVal o As Integer, ByVal nombre() As Byte, ByVal desde As Integer)
        For k As Integer = 0 To 19
            info(o + k) = If(desde + k < nombre.Length, nombre(desde + k), CByte(0))
        Next
    End Sub

    Private Shared Function CanalFabrica() As Byte()
        ' Gains 0 dB; filter off at 100 Hz; limiter on at 0 dB, 100 ms, 10 dB; equalizer off with flat
        ' bands of Q 141; tone off at -20 dB and 1 kHz; DC 0; loudness off; autotest on.
        Dim r(TAM_CANAL - 1) As Byte
        Pon16(r, C_FILTRO + 1, 100)
        r(C_LIMITER) = 1
        Pon16(r, C_LIMITER + 2, 100)
        r(C_LIMITER + 4) = 10
        Dim frecuencias() As Integer = {63, 160, 400, 1000, 2500, 6300, 16000}
        For b As Integer = 0 To 6
            Pon16(r, C_EQ + 2 + 6 * b, frecuencias(b))
            Pon16(r, C_EQ + 4 + 6 * b, 141)
        Next
        r(C_TONO + 1) = CByte(256 - 20)
        Pon16(r, C_TONO + 2, 1000)
        r(C_AUTOTEST) = 1
        Return r
    End Function

    Private Shared Function PrioFabrica() As Byte()
        ' Filter flat at 1 kHz with Q 141; gains 0 dB; 19 kHz detection off; gate threshold -40 dB.
        Dim r(TAM_PRIO - 1) As Byte
        Pon16(r, P_FILTRO + 1, 1000)
        Pon16(r, P_FILTRO + 3, 141)
        Pon16(r, P_UMBRAL_19K, 1000)
        r(P_UMBRAL) = CByte(256 - 40)
        Return r
    End Function
#End Region

#Region "Sensado"
    ''' <summary>
    ''' A new sample (every 200 ms from Programa): a program signal around -18 dB at each input, the
    ''' output following the gains, mute and power, and from them V, I, clip, meters, temperatures,
    ''' NewSense and the supply readings.
    ''' </summary>
    Public Sub Muestrear(ByVal estado As Object)
        SyncLock Me
            Dim t As Double = (DateTime.Now - inicio).TotalSeconds
            Dim encendido As Boolean = info(O_POWER_ON) <> 0
            Dim vatios As Double = 0
            Dim estadoModulo(1) As UInt32
            For c As Integer = 0 To 3
                Dim k As Integer = c Mod 2
                Dim s As Integer = O_SENSE + (c \ 2) * TAM_SENSE
                Dim tp As Integer = O_TEMP + (c \ 2) * TAM_TEMP
                Dim r As Integer = Canal(c)
                Dim activo As Boolean = encendido AndAlso c < info(O_NUM_CANALES)
                Dim entrada As Double = If(activo, -18 + 6 * Math.Sin(t * 0.8 + c) + Ruido(1), -40)
                Dim salida As Double = entrada + S8(r + C_GAIN_IN) + S8(r + C_GAIN_OUT) + S16(r + C_GAIN_LINEAL) / 100
                If Not activo OrElse info(Mute(c)) <> 0 Then salida = -40
                Dim clip As Boolean = salida > 0
                salida = Math.Max(-40, Math.Min(0, salida))
                ' 0 dB gives the nominal voltage into the nominal impedance; -40 dB is silence.
                Dim vrms As Double = If(salida <= -40, 0, info(O_NOMINALES) * 10 ^ (salida / 20))
                Dim vpp As Double = vrms * 2 * Math.Sqrt(2)
                Dim ipp As Double = vpp / info(O_NOMINALES + 2)
                vatios += vrms * vrms / info(O_NOMINALES + 2)
                ' Thousandths: branch peaks, then Vpp and Ipp
                Pon32(s + 16 * k, vpp / 2 * 1000)
                Pon32(s + 16 * k + 4, vpp / 2 * 1000)
                Pon32(s + 16 * k + 8, ipp / 2 * 1000)
                Pon32(s + 16 * k + 12, ipp / 2 * 1000)
                Pon32(s + 32 + 4 * k, vpp * 1000)
                Pon32(s + 40 + 4 * k, ipp * 1000)
                ' Clip and DC bytes are 0 while active: the Measurements tab checks its boxes on 0.
                info(s + 48 + 2 * k) = If(clip, CByte(0), CByte(1))
                info(s + 49 + 2 * k) = If(clip, CByte(0), CByte(1))
                info(s + 52 + k) = 1
                ' Meters in dB: input RMS and peak, output RMS and peak, output level
                Pon16(info, s + 54 + 2 * k, CInt(entrada))
                Pon16(info, s + 58 + 2 * k, CInt(Math.Min(0, entrada + 3)))
                Pon16(info, s + 62 + 2 * k, CInt(salida))
                Pon16(info, s + 66 + 2 * k, CInt(Math.Min(0, salida + 3)))
                Pon16(info, s + 70 + 2 * k, CInt(salida))
                ' Channel temperature follows the output power; its fan runs from 40 degrees.
                Dim temp As Integer = 30 + CInt(15 * 10 ^ (salida / 10))
                info(tp + 3 * k) = CByte(temp)
                info(tp + 3 * k + 1) = If(temp >= 40, CByte(2), CByte(1))
                info(tp + 3 * k + 2) = CByte(temp + 5)
                If clip Then estadoModulo(c \ 2) = estadoModulo(c \ 2) Or If(k = 0, &H4000UI, &H8000UI)
                info(O_BUNDLE_CH + c) = If(info(O_HAY_COBRANET) <> 0 AndAlso info(O_RX_BUNDLE + 2 * c) + info(O_RX_BUNDLE + 2 * c + 1) <> 0, CByte(1), CByte(0))
            Next
            For m As Integer = 0 To 1
                info(O_TEMP + m * TAM_TEMP + 6) = 25
                info(O_TEMP + m * TAM_TEMP + 7) = 1
                Pon32(O_TEMP + m * TAM_TEMP + 12, estadoModulo(m))
                info(O_SENSE + m * TAM_SENSE + 74) = CByte((info(O_SENSE + m * TAM_SENSE + 74) + 1) And 255)
            Next
            Dim carga As Double = vatios / (info(O_POT_CANAL) * 100.0 * info(O_NUM_CANALES))
            info(O_TEMP_ETX) = CByte(40 + 10 * carga)
            info(O_FAN_ETX) = If(info(O_TEMP_ETX) >= 45, CByte(2), CByte(1))
            If sensadoFuente Then
                ' 12 V, 12 V unfiltered, 75 VD and unfiltered, 75 VI and unfiltered, 230 V, 230 I
                Dim rail As Double = If(encendido, 75 - 3 * carga, 0)
                PonF(O_FUENTE, 12 + Ruido(0.02))
                PonF(O_FUENTE + 4, 12 + Ruido(0.2))
                PonF(O_FUENTE + 8, rail + Ruido(0.05))
                PonF(O_FUENTE + 12, rail + Ruido(0.5))
                PonF(O_FUENTE + 16, rail + Ruido(0.05))
                PonF(O_FUENTE + 20, rail + Ruido(0.5))
                PonF(O_FUENTE + 24, 230 + Ruido(1))
                PonF(O_FUENTE + 28, If(encendido, 0.3, 0.05) + vatios / 230 / 0.85 + Ruido(0.01))
            End If
        End SyncLock
    End Sub

    Private Function Ruido(ByVal amplitud As Double) As Double
        Return (azar.NextDouble() * 2 - 1) * amplitud
    End Function
#End Region

#Region "Bytes"
    Private Shared Function Canal(ByVal c As Integer) As Integer
        Return O_MODULOS + (c \ 2) * TAM_MODULO + (c Mod 2) * TAM_CANAL
    End Function

    Private Shared Function Prio(ByVal m As Integer) As Integer
        Return O_MODULOS + m * TAM_MODULO + 2 * TAM_CANAL
    End Function

    Private Shared Function Mute(ByVal c As Integer) As Integer
        Return O_TEMP + (c \ 2) * TAM_TEMP + 8 + (c Mod 2)
    End Function

    Private Function CanalValido(ByVal ch As Byte) As Boolean
        Return ch >= 1 And ch <= info(O_NUM_CANALES)
    End Function

    ''' <summary>Big-endian, two's complement for negative values.</summary>
    Private Shared Sub Pon16(ByVal a() As Byte, ByVal o As Integer, ByVal v As Integer)
        a(o) = CByte((v >> 8) And 255)
        a(o + 1) = CByte(v And 255)
    End Sub

    Private Sub Pon32(ByVal o As Integer, ByVal v As Long)
        For i As Integer = 0 To 3
            info(o + i) = CByte((v >> (24 - 8 * i)) And 255)
        Next
    End Sub

    Private Function Lee32(ByVal o As Integer) As Long
        Return (CLng(info(o)) << 24) + (CLng(info(o + 1)) << 16) + (CLng(info(o + 2)) << 8) + info(o + 3)
    End Function

    Private Sub PonF(ByVal o As Integer, ByVal v As Single)
        Dim b() As Byte = BitConverter.GetBytes(v)
        If BitConverter.IsLittleEndian Then Array.Reverse(b)
        Array.Copy(b, 0, info, o, 4)
    End Sub

    Private Function S8(ByVal o As Integer) As Integer
        Return If(info(o) > 127, info(o) - 256, CInt(info(o)))
    End Function

    Private Function S16(ByVal o As Integer) As Integer
        Dim v As Integer = info(o) * 256 + info(o + 1)
        Return If(v > 32767, v - 65536, v)
    End Function
#End Region

End Class
