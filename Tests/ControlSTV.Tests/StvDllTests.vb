Imports STV_DLL

' STV_DLL.STV against the amplifier stand-in (Entorno.Amplificador, on its own loopback address), and
' against a bare UDP peer on port 60000 for the rules of replies and of the command queue.
Public Class StvDllTests

    ''' <summary>Receives frames on the peer for a while and answers each with responde (Nothing: no answer).</summary>
    Private Shared Function Atiende(ByVal peer As UdpClient, ByVal milisegundos As Integer, ByVal responde As Func(Of Byte(), Byte())) As List(Of Byte())
        Dim recibidas As New List(Of Byte())
        Dim origen As New IPEndPoint(IPAddress.Any, 0)
        Dim hasta As DateTime = DateTime.Now.AddMilliseconds(milisegundos)
        peer.Client.ReceiveTimeout = 50
        While DateTime.Now < hasta
            Try
                Dim trama() As Byte = peer.Receive(origen)
                recibidas.Add(trama)
                Dim respuesta() As Byte = responde(trama)
                If respuesta IsNot Nothing Then peer.Send(respuesta, respuesta.Length, origen)
            Catch ex As SocketException
            End Try
        End While
        Return recibidas
    End Function

    ''' <summary>
    ''' A reply to trama: size, its command and RW, checksum (plus desvio) of all other bytes, the two
    ''' status bytes, payload.
    ''' </summary>
    Private Shared Function Respuesta(ByVal trama() As Byte, ByVal datos() As Byte, ByVal desvio As Integer, ByVal estado1 As Byte, ByVal estado2 As Byte) As Byte()
        Dim r(7 + datos.Length) As Byte
        r(0) = CByte(datos.Length \ 256)
        r(1) = CByte(datos.Length Mod 256)
        r(2) = trama(2)
        r(3) = trama(3)
        r(4) = trama(4)
        r(6) = estado1
        r(7) = estado2
        Array.Copy(datos, 0, r, 8, datos.Length)
        Dim suma As Integer = desvio
        For i As Integer = 0 To r.Length - 1
            If i <> 5 Then suma += r(i)
        Next
        r(5) = CByte(suma And 255)
        Return r
    End Function

    <Fact>
    Public Sub ConnectReadsModelAndVersion()
        Using amplificador As New Amplificador("127.0.1.11", "--model 3", "--version 2.5.1")
            Dim amp As New STV()
            amp.Connect("127.0.1.11")
            Dim conectado As Boolean = Espera(Function() amp.Sinc_Connect And amp.Asinc_Connect And amp.Info.num_canales <> 0)
            Dim info As STV.sSTV_INFO = amp.Info
            amp.Dispose()
            Assert.True(conectado)
            Assert.Equal(CByte(2), info.num_canales)
            Assert.Equal(CByte(8), info.pot_canal)
            Assert.Equal("2.5.1", info.Version)
        End Using
    End Sub

    <Fact>
    Public Sub SetCommandComesBackInInfo()
        Using amplificador As New Amplificador("127.0.1.12", "--model 5")
            Dim amp As New STV()
            amp.Connect("127.0.1.12")
            Espera(Function() amp.Info.num_canales = 4)
            Dim resultado As Byte = amp.set_Amp_Filter(3, 1000, -6)
            ' Channel 3 is the first channel of the second module.
            Dim cambiado As Boolean = Espera(Function() amp.Info.modAmp(1).Canal(0).FrecFilter = 1000)
            Dim canal As STV.sSTV_CANAL = amp.Info.modAmp(1).Canal(0)
            amp.Dispose()
            Assert.Equal(STV.STV_ERR_OK, resultado)
            Assert.True(cambiado)
            Assert.Equal(CSByte(-6), canal.GainFilter)
            Assert.False(canal.PresetFabrica)
        End Using
    End Sub

    <Fact>
    Public Sub LogReportNamesTheEntriesGiven()
        ' 4:5 is code 4 with bits 0 and 2 (230 V and VP1), 8:1 is code 8.
        Dim esperado As String = "Power Supply 230 V sensing error" & vbCrLf & "Power Supply VP1 sensing error" & vbCrLf & "ETX temperature too high" & vbCrLf
        Using amplificador As New Amplificador("127.0.1.13", "--log 4:5,8:1")
            Dim amp As New STV()
            amp.Connect("127.0.1.13")
            Espera(Function() amp.get_STV_Log() = esperado)
            Dim informe As String = amp.get_STV_Log()
            amp.Dispose()
            Assert.Equal(esperado, informe)
        End Using
    End Sub

    <Fact>
    Public Sub InfoPayloadFieldsLandInInfo()
        ' Reply offsets as procesa_STV_Info reads them; the payload starts at byte 8 and has 941 bytes.
        Dim datos(940) As Byte
        datos(151 - 8) = 4                               ' num_canales
        datos(157 - 8) = 2                               ' pot_canal
        datos(356 - 8 + 72 + 7) = 250                    ' module 0, its 2nd channel record: GainFilter -6
        datos(356 - 8 + 161 + 5) = &H3                   ' module 1, its 1st channel record: FrecFilter 1000
        datos(356 - 8 + 161 + 6) = &HE8
        Text.Encoding.ASCII.GetBytes("3.4.5").CopyTo(datos, 904 - 8)
        datos(910 - 8) = &H41                            ' FNTE_ALIM_12V 12.5 as a big-endian float
        datos(910 - 8 + 1) = &H48
        datos(948 - 8) = 7                               ' DelayArranque, the last byte
        Using peer As New UdpClient(New IPEndPoint(IPAddress.Parse("127.0.1.21"), 60000))
            Dim amp As New STV()
            amp.Connect("127.0.1.21")
            Atiende(peer, 500, Function(t) Respuesta(t, If(t(3) = 1, datos, New Byte(99) {}), 0, 79, 75))
            Dim info As STV.sSTV_INFO = amp.Info
            amp.Dispose()
            Assert.Equal(CByte(4), info.num_canales)
            Assert.Equal("STV-4200", "STV-" & info.num_canales & info.pot_canal & "00")
            Assert.Equal(CSByte(-6), info.modAmp(0).Canal(1).GainFilter)
            Assert.Equal(CUShort(1000), info.modAmp(1).Canal(0).FrecFilter)
            Assert.Equal("3.4.5", info.Version)
            Assert.Equal(12.5F, info.FNTE_ALIM_12V)
            Assert.Equal(CByte(7), info.DelayArranque)
        End Using
    End Sub

    <Fact>
    Public Sub ReplyCountsOnlyWithItsChecksumAndStatus7975()
        ' A GET_INFO reply that gives 4 channels, answered with a wrong checksum, with status 0 0, and right.
        Dim datos(940) As Byte
        datos(151 - 8) = 4
        Dim casos()() As Integer = {New Integer() {1, 79, 75}, New Integer() {0, 0, 0}, New Integer() {0, 79, 75}}
        Dim vistos As New List(Of String)
        For Each caso As Integer() In casos
            Using peer As New UdpClient(New IPEndPoint(IPAddress.Parse("127.0.1.22"), 60000))
                Dim amp As New STV()
                amp.Connect("127.0.1.22")
                Atiende(peer, 500, Function(t) Respuesta(t, If(t(3) = 1, datos, New Byte(99) {}), caso(0), CByte(caso(1)), CByte(caso(2))))
                vistos.Add(amp.Sinc_Connect & " " & amp.Info.num_canales)
                amp.Dispose()
            End Using
        Next
        ' A bad checksum is no reply at all; a get reply without 79 75 counts as an answer but fills nothing.
        Assert.Equal(New String() {"False 0", "True 0", "True 4"}, vistos)
    End Sub

    <Fact>
    Public Sub RepeatedSetCommandGoesOutOnceWithTheLastValue()
        Using peer As New UdpClient(New IPEndPoint(IPAddress.Parse("127.0.1.23"), 60000))
            Dim amp As New STV()
            amp.Connect("127.0.1.23")
            ' The first poll stays in flight, unanswered, while three start delays queue up behind it.
            Atiende(peer, 200, Function(t) Nothing)
            amp.set_Delay_Arranque_Fuente(1)
            amp.set_Delay_Arranque_Fuente(2)
            amp.set_Delay_Arranque_Fuente(3)
            Dim tramas As List(Of Byte()) = Atiende(peer, 1000, Function(t) Respuesta(t, New Byte() {}, 0, 79, 75))
            amp.Dispose()
            ' SET_DELAY_ARRANQUE is FF D6; its payload is the delay.
            Dim retardos As List(Of Byte) = tramas.Where(Function(t) t(2) = 255 And t(3) = 214).Select(Function(t) t(6)).Distinct().ToList()
            Assert.Equal(New Byte() {3}, retardos)
        End Using
    End Sub

End Class
