' Controls an amplifier unit over UDP. Setters check their arguments, pack them big-endian behind
' a six-byte checksummed header and queue the frame, replacing older frames of the same kind; the
' Main thread sends one frame at a time to port 60000, and tmrTimeOut resends it every 50 ms until
' a matching reply arrives or the retry limit is reached. tmrRefresco queues info and log requests
' every 10 ms, and their replies are parsed into STV_Info. Port 61000 is polled separately, and
' disconnection timers clear the connected flags. Connect creates the shared semaphore, queue,
' sockets, timers and thread; Dispose releases them.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Object
Imports System
Imports System.Net.Sockets.TcpClient
Imports System.Text

<Microsoft.VisualBasic.ComClass()> Public Class STV
#Region "Declaraciones"

    ''' <summary>
    ''' One-slot semaphore around list_Command_STV. Setters, the timer callbacks that queue refresh
    ''' requests and the sender thread all change the queue. Each add_Command_STV* method and
    ''' send_Command_STV holds it for its whole change, so a scan-and-insert and a take-and-remove
    ''' never interleave.
    ''' </summary>
    Private Semaforo_Lista_STV As System.Threading.Semaphore

    ''' <summary>
    ''' Request socket to remote port 60000. Every queued frame goes out here, and its handler
    ''' accepts only the reply that matches the frame held in STV_COMANDO.
    ''' </summary>
    Private sckSinc As Socket.UDP
    ''' <summary>
    ''' Socket to remote port 61000. Only set_Asincrono sends on it, outside the queue, and any
    ''' valid datagram that comes back marks the asynchronous link alive.
    ''' </summary>
    Private sckAsinc As Socket.UDP

    ''' <summary>
    ''' Resend timer for the frame in flight. send_Command_STV starts it after each send; a valid
    ''' reply stops it, and so does the give-up path once the retries are spent.
    ''' </summary>
    Private tmrTimeOut As System.Timers.Timer
    ''' <summary>
    ''' Ticks every REFRESCO ms and queues the info and log requests while STV_REFRESCANDO is True.
    ''' </summary>
    Private tmrRefresco As System.Timers.Timer
    ''' <summary>
    ''' Drives set_Asincrono. Its interval moves between CHECK_ASINCRONO and TIMEOUT depending on
    ''' how many polls in a row went unanswered.
    ''' </summary>
    Private tmrCheckPortAsinc As System.Timers.Timer
    ''' <summary>
    ''' Started when a request exhausts its retries. If no valid reply on the request socket stops
    ''' it within MAX_DESCONEXION ms, it clears STV_CONECTADO and stops itself.
    ''' </summary>
    Private tmrInfoDesconexion As System.Timers.Timer
    ''' <summary>
    ''' Same role as tmrInfoDesconexion for the asynchronous link. set_Asincrono arms it after too
    ''' many silent polls, and any valid async reply stops it; otherwise it clears
    ''' STV_ASINC_CONECTADO.
    ''' </summary>
    Private tmrInfoDesconexionAsinc As System.Timers.Timer

    ''' <summary>
    ''' Scratch header for one outgoing frame, used only inside convert_Command_To_STV_Protocol.
    ''' Size counts the data bytes only, not the six header bytes, and the wire order is size,
    ''' command, RW, checksum, then Data.
    ''' </summary>
    Private Structure sSTV_Protocolo
        Dim Size As UInt16
        Dim Command As UInt16
        Dim RW As Byte
        Dim CheckSum As Byte
        Dim Data() As Byte
    End Structure

    ''' <summary>
    ''' Decoded state of the unit, rewritten in place by procesa_STV_Info and procesa_STV_Log. Both
    ''' parsers write into these arrays by index and never resize them, so the constructor must give
    ''' each array at least as many entries as its parser fills.
    ''' </summary>
    <Serializable()> Public Structure sSTV_INFO
        'Amplificadores
        Dim usCM2_TxBundle() As UInt16
        ''' <summary>
        ''' Eight RX bundle addresses. Entry i belongs to row i of ucCM2_RxSubMap:
        ''' get_CM2_State_By_Channel and the priority block of the info parser find a value in a
        ''' sub-map row and take the bundle address from the same index here.
        ''' </summary>
        Dim usCM2_RxBundle() As UInt16
        ''' <summary>
        ''' Four rows of eight bytes, filled row by row from the info reply right after the bundle
        ''' addresses.
        ''' </summary>
        Dim ucCM2_TxSubMap(,) As Byte
        ''' <summary>
        ''' Eight rows of eight bytes. get_CM2_State_By_Channel searches it for channel codes, and
        ''' row 7 holds the priority mapping that is read into sSTV_PRIO.
        ''' </summary>
        Dim ucCM2_RxSubMap(,) As Byte
        Dim bCM2_Status_Bundle_Ch() As Boolean
        ''' <summary>
        ''' Sixteen bytes from the info reply. get_CM2_State_By_Channel reads entry channel - 1 and
        ''' subtracts 9 to get the code it searches for in the RX sub-map.
        ''' </summary>
        Dim ucCM2_Salida() As Byte
        Dim errF_ALIM_180 As Byte
        Dim errF_ALIM_240 As Byte
        ''' <summary>
        ''' Four bytes, big-endian.
        ''' </summary>
        Dim nArranques As UInt32
        Dim lenguaje_ES As Boolean
        ''' <summary>
        ''' Channel count from the last info reply. It is 0 until the first reply has been parsed,
        ''' so until then every setter that checks its channel against it returns STV_ERR_PARAM.
        ''' </summary>
        Dim num_canales As Byte
        Dim hay_SD As Boolean
        Dim hay_EtherNet As Boolean
        Dim hay_CobraNet As Boolean
        Dim tipo_Puerto_Serie As Byte
        Dim dos_canales_por_dis As Boolean
        Dim pot_canal As Byte
        Dim tension_nominal As Byte
        Dim corriente_nominal As Byte
        Dim impedancia_nominal As Byte

        ''' <summary>
        ''' Two modules with two channels each. Channel n (1 to 4) is modAmp((n - 1) \ 2).Canal((n -
        ''' 1) Mod 2), which matches the 2 * i + j + 1 that the info parser passes to
        ''' get_CM2_State_By_Channel.
        ''' </summary>
        Dim modAmp() As sSTV_ModAmp

        Dim Entrada_Digital As Boolean 'Modo de entrada digital
        Dim Power_On As Boolean 'Estado power-on
        Dim Prioridad_CobraNet_Activa As Boolean 'Estado prioridad CobraNet
        ''' <summary>
        ''' This field, Prioridad_Umbral_activacion and Prioridad_Activacion_5V are copied from the
        ''' priority block of module 0 only; module 1 sends bytes at the same positions, but the
        ''' parser steps over them.
        ''' </summary>
        Dim Prioridad_Modo_Presencia As Boolean 'FALSE->modo corriente TRUE->modo tension
        Dim Prioridad_Umbral_activacion As SByte 'Umbral activación prioridades
        Dim Prioridad_Activacion_5V As Boolean  'Modo activación prioridades 5v
        Dim Prioridad_CobraNet_Habilitada As Boolean 'Prioridad CobraNet por Presencia Habilitada
        Dim Trasera_Habilitada As Boolean 'Trasera habilitada
        ''' <summary>
        ''' Two bytes, big-endian.
        ''' </summary>
        Dim Clave As UInt16  'clave de acceso
        ''' <summary>
        ''' Thirty-two status bytes copied as received. The array has one slot more than that,
        ''' because NUM_STV_ERR is used as its upper bound.
        ''' </summary>
        Dim Errores() As Byte 'Estado de errores generales STV 
        ''' <summary>
        ''' Rows of (code, detail) pairs from the log reply. get_STV_Log turns them into text and
        ''' stops at the first row whose code is &amp;HFF.
        ''' </summary>
        Dim Log(,) As Byte  'Log del equipo
        ''' <summary>
        ''' Five reply bytes, each turned into a character with Chr.
        ''' </summary>
        Dim Version As String 'Versión STV
        ''' <summary>
        ''' True when the reply byte is 0, False for any other value.
        ''' </summary>
        Dim Hay_Logo As Boolean 'Si hay logo o no
        Dim State_Fan_ETX As Byte 'Estado ventilador ETX
        Dim Temp_ETX As Byte 'Temperatura ETX
        ''' <summary>
        ''' These supply readings each arrive as four big-endian bytes, which are reversed before
        ''' BitConverter.ToSingle.
        ''' </summary>
        Dim FNTE_ALIM_12V As Single 'Tensión fuente 12v
        Dim FNTE_ALIM_12V_ As Single 'Tensión fuente 12v sin filtrar
        Dim FNTE_ALIM_75VD As Single 'Tensión fuente 75vd
        Dim FNTE_ALIM_75VD_ As Single 'Tensión fuente 75vd sin filtrar
        Dim FNTE_ALIM_75VI As Single 'Tensión fuente 75vi
        Dim FNTE_ALIM_75VI_ As Single 'Tensión fuente 75vi sin filtrar
        Dim FNTE_ALIM_230V As Single 'Tensión fuente 230v
        Dim FNTE_ALIM_230I As Single 'Tensión fuente 230i
        Dim DelayArranque As Byte 'Delay arranque fuente alimentación
    End Structure

    ''' <summary>Bits of sSTV_ModAmp.stateInfo: a module's errors and the state of its two channels.</summary>
    <Flags()> Public Enum bMSstatus As UInt32
        bMSerrWritePresetEeprom = &H1
        bMSwriteAdauError = &H2
        bMSrunAdauError = &H4
        bMSpresetAdauError = &H8
        bMSeepromError = &H10
        bMSmpcFail = &H20
        ''' <summary>
        ''' procesa_STV_Info reads this bit and the next one (&amp;H80) from stateInfo into
        ''' Canal(0).Protect and Canal(1).Protect.
        ''' </summary>
        bMSprotecC1 = &H40
        bMSprotecC2 = &H80
        bMStestGainC1 = &H100
        bMStestGainC2 = &H200
        bMStestSymC1 = &H400
        bMStestSymC2 = &H800
        bMStestDerivC1 = &H1000
        bMStestDerivC2 = &H2000
        bMSclipC1 = &H4000
        bMSclipC2 = &H8000
        bMSerrSweepC1 = &H10000
        bMSerrSweepC2 = &H20000
    End Enum

    ' http://msdn.microsoft.com/en-us/library/3s8zf6ad%28v=vs.80%29.aspx
    <Serializable()> Public Structure sSTV_ModAmp
        ''' <summary>
        ''' Two channels per module, indexed 0 and 1.
        ''' </summary>
        Dim Canal() As sSTV_CANAL
        ''' <summary>
        ''' One byte read at the end of the module's sensing block.
        ''' </summary>
        Dim NewSense As Byte
        Dim Prio As sSTV_PRIO
        Dim tempAmb As Byte 'Sensor ambiente
        Dim stateVentAmb As Byte 'Estado ventiladores ambiente
        ''' <summary>
        ''' Holds bMSstatus bits, read as four big-endian bytes from the module's temperature block
        ''' in the info reply.
        ''' </summary>
        Dim stateInfo As UInt32 'Estado proteción de los canales y errores térmicos del equipo todo
        ''' <summary>
        ''' Two bytes, big-endian, read near the end of the info reply, module 0 first.
        ''' </summary>
        Dim Reintentos_Comunicaciones As UInt16
    End Structure


    ''' <summary>
    ''' Settings and readings of one channel. The ranges in the field comments are the ones outside
    ''' which the matching set_Amp_* method refuses a value. Values parsed from a reply are stored
    ''' without range checks, except the meter fields in Sense, which are clamped.
    ''' </summary>
    <Serializable()> Public Structure sSTV_CANAL
        Dim GainInput As SByte ' Ganancia de entrada canal ( -100 <-> 0 )
        Dim GainOutput As SByte ' Ganancia de salida canal ( -25 <-> 0 )
        Dim EnableFilter As Boolean 'TRUE o FALSE
        Dim FrecFilter As UInt16 ' 3 <-> 60000 hz
        Dim GainFilter As SByte '-15 <-> 15 dB'
        Dim EnableLimiter As Boolean 'TRUE o FALSE
        Dim ThresHoldLimiter As SByte '-24 <-> 24 dB --> 7 bit
        Dim TCLimiter As UInt16 ' 1 <-> 10000 ms  -->13 bit
        Dim DecayLimiter As Byte ' 5 <-> 23 dB    --> 5 bit
        Dim EnableEq As Boolean 'TRUE o FALSE
        ''' <summary>
        ''' Seven entries each, one per equalizer band, filled band by band in reply order: boost,
        ''' frequency, Q/slope, then gain.
        ''' </summary>
        Dim BoostEq() As SByte ' -10 <-> 10 dB
        Dim FreqEq() As UInt16 '   3 <-> 60000 hz
        Dim Q_SlopeEq() As UInt16 '   ? <->  ?
        Dim GainEq() As SByte '   -15 <-> 15 dB
        Dim EnableTone As Boolean 'TRUE o FALSE
        Dim GainTone As SByte '-100 <-> 0 dB
        Dim FreqTone As UInt16  '1 <-> 24000 Hz
        Dim DC As Short ' -1600 <-> 1600 uV
        ''' <summary>
        ''' Hundredths of a dB. It is parsed with myCShort, so bytes FA 24 become 64036 and then
        ''' -1500.
        ''' </summary>
        Dim GainLinearInput As Short '   -1500 <-> 1200 dB*100
        Dim EnableLoudNess As Boolean ' TRUE o FALSE
        Dim Sense As sSTV_SENSE
        Dim Temp As sSTV_TEMP
        ''' <summary>
        ''' True when the reply byte is 0.
        ''' </summary>
        Dim PresetFabrica As Boolean  'Valor está a valores de fabrica o algún canal fue modificado
        Dim Mute As Byte  'Estado Mute del canal
        Dim Impedancia_Configurada As Byte 'Impedancia configurada 1->2.5  2->4 3->8
        Dim Limite_Corto As Byte 'estado límite cortocircuitos
        Dim Limite_Abierto As Byte 'estado límite corriente abierta
        Dim Autotest_Habilitado As Byte 'autotest habilitado
        Dim Limitador_Modo As Byte 'limitador modo
        Dim Nombre_Fuente_Cobranet() As Byte
        Dim Nombre_Zona_Cobranet() As Byte
        Dim Direccion_Bundle_Cobranet As UInt16 'Dirección de RxBundle del canal de entrada
        Dim Canal_Bundle_Cobranet As UInt16 'Canal del bundle de entrada
        ''' <summary>
        ''' Starts at 2 from the constructor. The info parser stores a new byte only when it is 2, 5
        ''' or 6, so any other value leaves the last accepted one.
        ''' </summary>
        Dim State_Line As Byte 'State Line input

        ''' <summary>
        ''' Derived from stateInfo on every info reply: bit &amp;H40 for channel 0 and &amp;H80 for
        ''' channel 1.
        ''' </summary>
        Dim Protect As Boolean 'Estado proteccion canal por cortocircuito o subida de temp
    End Structure

    <Serializable()> Public Structure sSTV_TEMP
        Dim temp As Byte      'Sensor ambiente
        Dim stateVent As Byte 'Estado ventiladore ambiente
        Dim tempPlaca As Byte 'Temperatura interior del amplificador
    End Structure

    ''' <summary>
    ''' Priority settings, one copy per module, read from the priority block that follows the
    ''' module's two channel blocks.
    ''' </summary>
    <Serializable()> Public Structure sSTV_PRIO
        Dim BoostFilterPrio As SByte ' -10 <-> 10 dB
        Dim FrecFilterPrio As UInt16 '   3 <-> 60000 hz
        Dim Q_SlopeFilterPrio As UInt16 '   ? <->  ?
        Dim GainFilterPrio As SByte '   -15 <-> 15 dB
        Dim GainLinearInputPrio As Short '   -1500 <-> 1200 dB*100
        Dim GainPrio As SByte '   -100 <-> 0 dB
        Dim Activacion_5V As Boolean
        Dim Detec19KHzHabilitado As Boolean
        Public Detect19Khz As Boolean  'TRUE-->Hay señal de 19KHz FALSE-->No hay señal de 19KHz
        Dim PrioActiva As Boolean 'TRUE --> La prioridad está activa
        Dim UmbralTension19Khz As UInt16 'Umbral de activación detección 19kHz
        Dim PresetFabrica As Boolean  'Valores de fábrica

        ''' <summary>
        ''' Copied from usCM2_RxBundle(7) on each info reply.
        ''' </summary>
        Dim Direccion_Bundle_Cobranet As UInt16 'RxBundle de la prioridad CobraNet
        ''' <summary>
        ''' Column (1-based) of the last entry in RX sub-map row 7 that equals 40, or 0 when none
        ''' does; for example, RxSubMap(7, 2) = 40 gives 3.
        ''' </summary>
        Dim Canal_Bundle_Cobranet As UInt16 'Canal en el bundle de la prioridad
    End Structure

    ''' <summary>
    ''' Sensing values from the info reply. The UInt32 fields are read big-endian and stored as
    ''' received; the Int16 meter fields and tensionRMSdB are clamped to -40..0.
    ''' </summary>
    <Serializable()> Public Structure sSTV_SENSE
        Dim tensionRamaPositiva As UInt32
        Dim tensionRamaNegativa As UInt32
        Dim corrienteRamaPositiva As UInt32
        Dim corrienteRamaNegativa As UInt32
        Dim tensionVpp As UInt32
        Dim corrienteVpp As UInt32
        Dim clipRamaPositiva As Byte
        Dim clipRamaNegativa As Byte
        Dim dc As Byte
        Dim vumetroEntradaRMS As Int16
        Dim vumetroEntradaPEAK As Int16
        Dim vumetroSalidaRMS As Int16
        Dim vumetroSalidaPEAK As Int16
        Dim tensionRMSdB As Int16
    End Structure

    ''' <summary>
    ''' The single request in flight. Busy stops send_Command_STV from sending another frame.
    ''' Comando is what tmrTimeOut resends and what replies are matched against, and when it is
    ''' Nothing replies are dropped. nIntentos counts the resends.
    ''' </summary>
    Public Structure sSTV_COMM
        Dim Comando() As Byte
        Dim nIntentos As Byte
        Dim Busy As Boolean
    End Structure

#End Region


#Region "Constantes"
    ''' <summary>
    ''' Return codes of the public methods. STV_ERR_OK from a setter means the frame was queued, not
    ''' that the unit accepted it.
    ''' </summary>
    Public Const STV_ERR_GENERICO As Byte = 0
    Public Const STV_ERR_OK As Byte = 1
    Public Const STV_ERR_PARAM As Byte = 2

    '---Protocolo comunicación STV
    Private Const STV_COMMAND_GET_SENSE As UInt16 = 0
    ''' <summary>
    ''' Read commands, sent with UDP_GET. Only INFO and LOG replies are parsed;
    ''' procesa_STV_Sinc_Command ignores any other code.
    ''' </summary>
    Private Const STV_COMMAND_GET_INFO As UInt16 = 1
    Private Const STV_COMMAND_GET_LOG As UInt16 = 2

    ''' <summary>
    ''' Write command codes count down from 65535 and go big-endian into frame bytes 2 and 3, so
    ''' 65534 is sent as FF FE.
    ''' </summary>
    Private Const STV_COMMAND_SET_ASINC As UInt16 = 65535
    Private Const STV_COMMAND_SET_AMP_GAIN As UInt16 = 65534
    Private Const STV_COMMAND_SET_AMP_ENABLE_FILTER As UInt16 = 65533
    Private Const STV_COMMAND_SET_AMP_FILTER As UInt16 = 65532
    Private Const STV_COMMAND_SET_AMP_ENABLE_LIMITER As UInt16 = 65531
    Private Const STV_COMMAND_SET_AMP_THRESHOLD_LIMITER As UInt16 = 65530
    Private Const STV_COMMAND_SET_AMP_TC_LIMITER As UInt16 = 65529
    Private Const STV_COMMAND_SET_AMP_DECAY_LIMITER As UInt16 = 65528
    Private Const STV_COMMAND_SET_AMP_ENABLE_EQUALIZER As UInt16 = 65527
    Private Const STV_COMMAND_SET_AMP_EQUALIZER As UInt16 = 65526
    Private Const STV_COMMAND_SET_AMP_ENABLE_TONE As UInt16 = 65525
    Private Const STV_COMMAND_SET_AMP_GAIN_TONE As UInt16 = 65524
    Private Const STV_COMMAND_SET_AMP_FREC_TONE As UInt16 = 65523
    Private Const STV_COMMAND_SET_AMP_DC As UInt16 = 65522
    Private Const STV_COMMAND_SET_AMP_GAIN_INPUT_LINEAR As UInt16 = 65521
    Private Const STV_COMMAND_SET_AMP_ENABLE_LOUDNESS As UInt16 = 65520
    Private Const STV_COMMAND_SET_AMP_FILTER_PRIO As UInt16 = 65518
    Private Const STV_COMMAND_SET_AMP_GAIN_INPUT_LINEAR_PRIO As UInt16 = 65517
    Private Const STV_COMMAND_SET_AMP_GAIN_PRIO As UInt16 = 65516
    Private Const STV_COMMAND_SET_AMP_MUTE_CH As UInt16 = 65515
    Private Const STV_COMMAND_SET_AMP_MUTE_ALL As UInt16 = 65514
    Private Const STV_COMMAND_SET_COBRANET_PRIO As UInt16 = 65513
    Private Const STV_COMMAND_SET_COBRANET As UInt16 = 65512
    Private Const STV_COMMAND_SET_AMP_MODE_AUDIO_INPUT As UInt16 = 65511
    Private Const STV_COMMAND_SET_AMP_ENABLE_COBRANET_PRIO As UInt16 = 65510
    Private Const STV_COMMAND_SET_AMP_MODE_ACTIVE_PRIO As UInt16 = 65509
    Private Const STV_COMMAND_SET_AMP_LEVEL_ACTIVE_PRIO As UInt16 = 65508
    Private Const STV_COMMAND_SET_AMP_THRESHOLD_ACTIVE_PRIO As UInt16 = 65507
    Private Const STV_COMMAND_SET_AMP_PRESETS As UInt16 = 65506

    Private Const STV_COMMAND_SET_COBRANET_NOMBRE_FUENTE As UInt16 = 65505
    Private Const STV_COMMAND_SET_COBRANET_NOMBRE_ZONA As UInt16 = 65504
    Private Const STV_COMMAND_SET_MODEL_STV As UInt16 = 65503
    Private Const STV_COMMAND_SET_MODE_LIMITER As UInt16 = 65502
    Private Const STV_COMMAND_SET_ENABLE_CM2 As UInt16 = 65501
    Private Const STV_COMMAND_SET_ENABLE_SDCARD As UInt16 = 65500
    Private Const STV_COMMAND_SET_POWER_ON As UInt16 = 65499
    Private Const STV_COMMAND_SET_SOFTWARE_RESET As UInt16 = 65498
    Private Const STV_COMMAND_SET_ENABLE_ETHERNET As UInt16 = 65497
    Private Const STV_COMMAND_SET_FRONTAL_LOGO As UInt16 = 65496
    Private Const STV_COMMAND_SET_FRONTAL_BORRAR_LOGO As UInt16 = 65495
    Private Const STV_COMMAND_SET_DELAY_ARRANQUE As UInt16 = 65494
    Private Const STV_COMMAND_SET_SENSADO_FUENTE As UInt16 = 65493

    ''' <summary>
    ''' Values of the RW byte, frame byte 4. A reply must echo it. A SET reply must also carry 79
    ''' and 75 in bytes 6 and 7, and only GET replies are parsed.
    ''' </summary>
    Private Const UDP_GET As Int32 = 1
    Private Const UDP_SET As Int32 = 2

    ''' <summary>
    ''' All timer intervals below are in milliseconds.
    ''' </summary>
    Private Const REFRESCO As Integer = 10  ' Marca de refresco = 10 ms
    Private Const TIMEOUT As Integer = 50 ' 50 ms de timeOut
    ''' <summary>
    ''' Used by both links. A request is resent 13 times, 50 ms apart, and dropped on the following
    ''' tick, about 700 ms after the first send. The async poll goes back to CHECK_ASINCRONO after
    ''' 13 silent polls.
    ''' </summary>
    Private Const MAX_REINTENTOS As Integer = 12 'Número máximo de reintentos de comando
    Private Const CHECK_ASINCRONO As Integer = 500 'Frecuencia check asincrono = 500 ms
    ''' <summary>
    ''' Grace period of both disconnection timers: a flag is cleared only if no valid reply arrives
    ''' within this time after its timer is started.
    ''' </summary>
    Private Const MAX_DESCONEXION As Integer = 333 '333 ms sin recibir respuesta
    Private Const NUM_STV_ERR As Int32 = 32
    ''' <summary>
    ''' Number of (code, detail) rows that procesa_STV_Log copies from a log reply, and the most
    ''' rows that get_STV_Log scans.
    ''' </summary>
    Private Const SIZE_LOG_STV As Int32 = 50

    ''' <summary>
    ''' Sender thread running Main. Connect creates it once and Dispose drops it.
    ''' </summary>
    Private Hebra As Thread

    ''' <summary>
    ''' Pending frames in a VB Collection, so indexes start at 1 and item 1 is sent next. The
    ''' add_Command_STV* methods remove older frames with the same key, so repeated requests replace
    ''' each other instead of piling up.
    ''' </summary>
    Private list_Command_STV As Collection
    Private STV_Info As sSTV_INFO
    ''' <summary>
    ''' Set True by every Connect and otherwise changed only by set_Refresco. While it is False,
    ''' tmrRefresco queues nothing, but setters still queue their frames.
    ''' </summary>
    Private STV_REFRESCANDO As Boolean
    Private STV_COMANDO As sSTV_COMM
    Private STV_CONECTADO As Boolean = False
    Private STV_ASINC_CONECTADO As Boolean = False
    ''' <summary>
    ''' Polls sent since the last valid async reply. Any valid reply resets it to 0. set_Asincrono
    ''' stops counting once the value passes MAX_REINTENTOS, so it stays at 13 and never wraps.
    ''' </summary>
    Private STV_ASINC_INTENTOS As Byte = 0
    ''' <summary>
    ''' Log messages indexed by [code, detail]. The first index is the log code. The second is the
    ''' detail value (1 for most codes), or for code 4 the position 1..7 of the set bit. Cells never
    ''' filled are Nothing.
    ''' </summary>
    Private STV_STRING_ERR(8, 8) As String
#End Region


#Region "Constructor/Destructor"
    ''' <summary>
    ''' Sizes every array in STV_Info before any reply arrives, because procesa_STV_Info and
    ''' procesa_STV_Log write by index and never resize. ReDim takes upper bounds, so modAmp(1)
    ''' gives two modules, BoostEq(6) seven bands and Nombre_*_Cobranet(19) twenty bytes. Also fills
    ''' the table of log messages.
    ''' </summary>
    Public Sub New()
        On Error Resume Next

        ReDim STV_Info.usCM2_TxBundle(4)
        ReDim STV_Info.usCM2_RxBundle(8)
        ReDim STV_Info.bCM2_Status_Bundle_Ch(3)
        ReDim STV_Info.ucCM2_TxSubMap(4, 8)
        ReDim STV_Info.ucCM2_RxSubMap(8, 8)
        ReDim STV_Info.ucCM2_Salida(16)

        ReDim STV_Info.modAmp(1)
        ReDim STV_Info.Errores(NUM_STV_ERR)
        ReDim STV_Info.Log(SIZE_LOG_STV, 1)

        For x As Int32 = 0 To 1
            ReDim STV_Info.modAmp(x).Canal(1)
            For y As Int32 = 0 To 1
                ReDim STV_Info.modAmp(x).Canal(y).BoostEq(6)
                ReDim STV_Info.modAmp(x).Canal(y).FreqEq(6)
                ReDim STV_Info.modAmp(x).Canal(y).GainEq(6)
                ReDim STV_Info.modAmp(x).Canal(y).Q_SlopeEq(6)
                ReDim STV_Info.modAmp(x).Canal(y).Nombre_Fuente_Cobranet(19)
                ReDim STV_Info.modAmp(x).Canal(y).Nombre_Zona_Cobranet(19)
                ' Initial line state; the parser later replaces it only with 2, 5 or 6.
                STV_Info.modAmp(x).Canal(y).State_Line = 2
            Next
        Next

        'Errores STV
        STV_STRING_ERR(0, 1) = "RAM not found or corrupt"
        STV_STRING_ERR(1, 1) = "CobraNet Interface communication fail"
        STV_STRING_ERR(2, 1) = "Power Supply sensing communication fail"
        STV_STRING_ERR(3, 1) = "ETX temperature sensing out of range"
        ' Code 4 has seven messages because its detail byte is a bit mask: bit &H1 selects (4, 1),
        ' bit &H2 selects (4, 2), and so on up to &H40 for (4, 7). Every other code uses its
        ' detail byte directly as the second index.
        STV_STRING_ERR(4, 1) = "Power Supply 230 V sensing error"
        STV_STRING_ERR(4, 2) = "Power Supply 230 I sensing error"
        STV_STRING_ERR(4, 3) = "Power Supply VP1 sensing error"
        STV_STRING_ERR(4, 4) = "Power Supply VP2 sensing error"
        STV_STRING_ERR(4, 5) = "Power Supply 12 V sensing error"
        STV_STRING_ERR(4, 6) = "Power Supply charge sensing error"
        STV_STRING_ERR(4, 7) = "Power Supply sensing control error"
        STV_STRING_ERR(5, 1) = "Channels 1 & 2 control communication fail"
        STV_STRING_ERR(6, 1) = "Channels 3 & 4 control communication fail"
        STV_STRING_ERR(7, 1) = "Front Control communication fail"
        STV_STRING_ERR(8, 1) = "ETX temperature too high"


    End Sub

    ' call Dispose when we are done using the object.
    Public Sub Dispose()
        ' Stops every timer before closing the sockets, then disposes the timers. The sender thread
        ' is not aborted (Thread.Abort can crash Mono): it leaves its loop once the queue is Nothing.
        ' Sockets, timers, queue, semaphore and thread are set to Nothing, so Connect
        ' creates them again.
        On Error Resume Next
        'Poner todo a null
        Erase STV_STRING_ERR

        If Not tmrRefresco Is Nothing Then
            tmrRefresco.Stop()
        End If

        If Not tmrTimeOut Is Nothing Then
            tmrTimeOut.Stop()
        End If

        If Not tmrCheckPortAsinc Is Nothing Then
            tmrCheckPortAsinc.Stop()
        End If

        If Not tmrInfoDesconexion Is Nothing Then
            tmrInfoDesconexion.Stop()
        End If

        If Not tmrInfoDesconexionAsinc Is Nothing Then
            tmrInfoDesconexionAsinc.Stop()
        End If

        If Not sckSinc Is Nothing Then
            sckSinc.Close()
            sckSinc = Nothing
        End If

        If Not sckAsinc Is Nothing Then
            sckAsinc.Close()
            sckAsinc = Nothing
        End If
        ' Cleared once both sockets are closed, so a reply that was still arriving cannot set them
        ' again.
        STV_ASINC_CONECTADO = False
        STV_CONECTADO = False

        If Not tmrRefresco Is Nothing Then
            tmrRefresco.Close()
            tmrRefresco.Dispose()
            tmrRefresco = Nothing
        End If

        If Not tmrTimeOut Is Nothing Then
            tmrTimeOut.Close()
            tmrTimeOut.Dispose()
            tmrTimeOut = Nothing
        End If

        If Not tmrCheckPortAsinc Is Nothing Then
            tmrCheckPortAsinc.Close()
            tmrCheckPortAsinc.Dispose()
            tmrCheckPortAsinc = Nothing
        End If

        If Not tmrInfoDesconexion Is Nothing Then
            tmrInfoDesconexion.Close()
            tmrInfoDesconexion.Dispose()
            tmrInfoDesconexion = Nothing
        End If

        If Not tmrInfoDesconexionAsinc Is Nothing Then
            tmrInfoDesconexionAsinc.Close()
            tmrInfoDesconexionAsinc.Dispose()
            tmrInfoDesconexionAsinc = Nothing
        End If

        list_Command_STV = Nothing
        Semaforo_Lista_STV = Nothing
        If Not Hebra Is Nothing Then
            Thread.Sleep(1)
            Hebra = Nothing
        End If
    End Sub

#End Region

#Region "Propiedades"
    ''' <summary>
    ''' True from the first valid reply on the request socket. It becomes False again once
    ''' tmrInfoDesconexion elapses after a request ran out of retries, or after Dispose.
    ''' </summary>
    Public ReadOnly Property Sinc_Connect() As Boolean
        Get
            On Error Resume Next
            Return STV_CONECTADO
        End Get
    End Property

    ''' <summary>
    ''' True from any valid datagram on the port-61000 socket. It becomes False once
    ''' tmrInfoDesconexionAsinc elapses, or after Dispose.
    ''' </summary>
    Public ReadOnly Property Asinc_Connect() As Boolean
        Get
            On Error Resume Next
            Return STV_ASINC_CONECTADO
        End Get
    End Property

    ''' <summary>
    ''' Returns a copy of the structure. Its array fields refer to the same arrays this class keeps
    ''' writing, so a copy held by the caller sees later parses through modAmp, Log and the other
    ''' arrays. Scalar fields such as num_canales or Version keep the value they had when the copy
    ''' was taken.
    ''' </summary>
    Public ReadOnly Property Info() As sSTV_INFO
        Get
            On Error Resume Next
            Return STV_Info
        End Get

    End Property

    ''' <summary>
    ''' Current value of STV_REFRESCANDO.
    ''' </summary>
    Public ReadOnly Property Refrescando() As Boolean
        Get
            On Error Resume Next
            Return STV_REFRESCANDO
        End Get


    End Property
#End Region

#Region "Public"

    ''' <summary>
    ''' Returns STV_ERR_PARAM when IPAddress.TryParse rejects IP (no host name lookup happens),
    ''' otherwise STV_ERR_OK. Each piece is created only when its field is Nothing. Calling Connect
    ''' again therefore reuses the existing sockets, timers and thread, turns refreshing back on and
    ''' empties the queue.
    ''' </summary>
    Public Function Connect(ByVal IP As String) As Byte
        On Error Resume Next
        Dim tmp_IP As System.Net.IPAddress = Nothing
        Connect = STV_ERR_GENERICO

        If System.Net.IPAddress.TryParse(IP, tmp_IP) Then
            If Semaforo_Lista_STV Is Nothing Then
                Semaforo_Lista_STV = New Semaphore(1, 1)
            End If

            'Iniciar los dos sockets
            If sckSinc Is Nothing Then
                'Añadimos componente sockets
                sckSinc = New Socket.UDP
                ' Sockets are built only when sckSinc is Nothing, so a later Connect with another
                ' address keeps talking to the first address until Dispose clears them.
                sckSinc.RemoteHost = IP
                sckSinc.RemotePort = 60000
                sckSinc.Bind()

                sckAsinc = New Socket.UDP
                sckAsinc.RemoteHost = IP
                sckAsinc.RemotePort = 61000
                sckAsinc.Bind()

                ' The handlers are attached once, together with the sockets they belong to.
                AddHandler sckSinc.DataArrival, AddressOf sckSinc_DataArrival
                AddHandler sckAsinc.DataArrival, AddressOf sckAsinc_DataArrival
                ' Starts with no frame in flight, so send_Command_STV can send the first queued
                ' frame.
                clear_STV_COMMAND()
            End If

            STV_REFRESCANDO = True
            ' The five timers are created as a group, keyed on tmrTimeOut.
            If tmrTimeOut Is Nothing Then
                tmrTimeOut = New System.Timers.Timer()
                tmrRefresco = New System.Timers.Timer()
                tmrCheckPortAsinc = New System.Timers.Timer()
                tmrInfoDesconexion = New System.Timers.Timer
                tmrInfoDesconexionAsinc = New System.Timers.Timer

                tmrRefresco.Interval = REFRESCO
                tmrTimeOut.Interval = TIMEOUT
                tmrCheckPortAsinc.Interval = CHECK_ASINCRONO
                tmrInfoDesconexion.Interval = MAX_DESCONEXION
                tmrInfoDesconexionAsinc.Interval = MAX_DESCONEXION

                AddHandler tmrTimeOut.Elapsed, AddressOf OnTimedEvent_tmrTimeOut
                AddHandler tmrRefresco.Elapsed, AddressOf OnTimedEvent_tmrRefresco
                AddHandler tmrCheckPortAsinc.Elapsed, AddressOf OnTimedEvent_tmrCheckPortAsinc
                AddHandler tmrInfoDesconexion.Elapsed, AddressOf OnTimedEvent_tmrInfoDesconexion
                AddHandler tmrInfoDesconexionAsinc.Elapsed, AddressOf OnTimedEvent_tmrInfoDesconexionAsinc

                ' Only the refresh and poll timers run from the start; the resend and
                ' disconnection timers are started when needed.
                tmrRefresco.Start()
                tmrCheckPortAsinc.Start()
            End If

            ' A second Connect reuses the queue but drops any frames still pending.
            If list_Command_STV Is Nothing Then
                list_Command_STV = New Collection
            Else
                list_Command_STV.Clear()
            End If

            If Hebra Is Nothing Then
                Hebra = New Thread(AddressOf Main)
                Hebra.Start()
            End If

            Connect = STV_ERR_OK
        Else
            Connect = STV_ERR_PARAM
        End If
    End Function


    'Establece el modo asincrono
    Private Function set_Asincrono() As Byte
        'Usar el timer de comprobación para lanzar el envio de mensajes
        On Error Resume Next
        ' Trace with a silent unit: the first tick comes after 500 ms, then the count rises from 1
        ' to 13 at 50 ms spacing. The next tick sees 13 > 12, goes back to 500 ms and arms the 333
        ' ms timer that clears STV_ASINC_CONECTADO. A valid reply resets the count, so the tick
        ' after it returns to 50 ms polling.
        If STV_ASINC_INTENTOS <= MAX_REINTENTOS Then
            STV_ASINC_INTENTOS += 1

            'Inicilizar el timer al cambiar de sincrono a async
            tmrCheckPortAsinc.Interval = TIMEOUT
        Else
            'Establese el timer a timeout de sincrono
            'Refrescar el timer de info para comprobar si hay STV conectado
            tmrCheckPortAsinc.Interval = CHECK_ASINCRONO
            If Not tmrInfoDesconexionAsinc.Enabled Then
                tmrInfoDesconexionAsinc.Start()
            End If
        End If

        ' A SET_ASINC frame with no data, six bytes long, sent straight on sckAsinc without going
        ' through the queue or its semaphore.
        Dim newCommand() As Byte = Me.convert_Command_To_STV_Protocol(STV_COMMAND_SET_ASINC, UDP_SET, Nothing)

        sckAsinc.SendData(newCommand)
        newCommand = Nothing
        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Only controls what tmrRefresco queues. Frames already queued and later setter calls are
    ''' unaffected, and Connect sets the flag back to True.
    ''' </summary>
    Public Function set_Refresco(ByVal refr As Boolean) As Byte
        On Error Resume Next
        STV_REFRESCANDO = refr
        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Three data bytes: channel, then 1 for input or 0 for output, then gain. Example: channel 2,
    ''' input, -20 dB gives 02 01 EC after the header. The frame goes through add_Command_STV_Gain,
    ''' so pending input and output gains of the same channel do not replace each other.
    ''' </summary>
    Public Function set_Amp_Gain(ByVal channel As Byte, ByVal e_s As Boolean, ByVal gain As SByte) As Byte
        On Error Resume Next
        'Meter en el comando de gain de salida del canal entrada o salida
        'channel-> 1 a 4
        'e_s-> True entrada, False salida
        'gain->tiene que estar entre 0 y -100

        'Verificar parámetros STV_COMMAND_SET_AMP_GAIN = 65534

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        ' Returns before anything is queued. The channel check above also fails for every channel
        ' until an info reply has set num_canales.
        If gain > 0 Or gain < -100 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim es(0) As Byte
        es(0) = myCByte(e_s)

        Dim val(0) As SByte
        val(0) = gain

        Dim param(ch.Length + es.Length + val.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(es, 0, param, ch.Length, es.Length)
        ' BlockCopy copies the SByte bits unchanged, so -20 becomes 236 (EC).
        System.Buffer.BlockCopy(val, 0, param, ch.Length + es.Length, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_GAIN, UDP_SET, param)
        add_Command_STV_Gain(newCommand)

        es = Nothing
        ch = Nothing
        val = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Two data bytes, channel then 1 or 0. Through add_Command_STV_Channel, a newer call for the
    ''' same channel replaces one still pending, so quick toggling sends only the last state.
    ''' </summary>
    Public Function set_Amp_Enable_Filter(ByVal channel As Byte, ByVal enable As Boolean) As Byte
        On Error Resume Next
        'Abctive o desactiva el filtro del canal
        'channel-> 1 a 4
        'enable-> True activado, False desactivado

        'Verificar parámetros STV_COMMAND_SET_AMP_ENABLE_FILTER = 65533

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim ena(0) As Byte
        ena(0) = myCByte(enable)

        Dim param(ch.Length + ena.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(ena, 0, param, ch.Length, ena.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_ENABLE_FILTER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ena = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Four data bytes: channel, frequency big-endian, gain as an unsigned byte. Example: channel
    ''' 1, 1000 Hz, -3 dB gives 01 03 E8 FD.
    ''' </summary>
    Public Function set_Amp_Filter(ByVal channel As Byte, ByVal Frec As UInt16, ByVal Gain As SByte) As Byte
        On Error Resume Next
        'Modifica la frecuencia del filtro y la ganancia
        'channel-> 1 a 4
        'frec-> 3 a 60000 hz
        'gain-> -15 a 15 dB

        'Verificar parámetros STV_COMMAND_SET_AMP_FILTER = 65532

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If Frec < 3 Or Frec > 60000 Then Return STV_ERR_PARAM
        If Gain < -15 Or Gain > 15 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim fre() As Byte
        fre = BitConverter.GetBytes(Frec)
        ' BitConverter returns the bytes in host order; reversing them gives the unit's big-endian
        ' order on a little-endian host, so 1000 (E8 03) becomes 03 E8.
        Array.Reverse(fre)

        Dim gai(0) As Byte
        gai(0) = myCByte(Gain)

        Dim param(ch.Length + fre.Length + gai.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(fre, 0, param, ch.Length, fre.Length)
        System.Buffer.BlockCopy(gai, 0, param, ch.Length + fre.Length, gai.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_FILTER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ch = Nothing
        fre = Nothing
        gai = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Same two-byte layout and replacement rule as set_Amp_Enable_Filter, with the limiter command
    ''' code.
    ''' </summary>
    Public Function set_Amp_Enable_Limiter(ByVal channel As Byte, ByVal enable As Boolean) As Byte
        On Error Resume Next
        'Abctive o desactiva el limitador del canal
        'channel-> 1 a 4
        'enable-> True activado, False desactivado

        'Verificar parámetros STV_COMMAND_SET_AMP_ENABLE_LIMITER = 65531

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim ena(0) As Byte
        ena(0) = myCByte(enable)

        Dim param(ch.Length + ena.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(ena, 0, param, ch.Length, ena.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_ENABLE_LIMITER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ena = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' The threshold is sent as its raw SByte bits, so -6 becomes FA.
    ''' </summary>
    Public Function set_Amp_Threshold_Limiter(ByVal channel As Byte, ByVal threshold As SByte) As Byte
        On Error Resume Next
        'Modifica el threshold del limiter
        'channel-> 1 a 4
        'gain-> -24 a 24 dB

        'Verificar parámetros STV_COMMAND_SET_AMP_THRESHOLD_LIMITER = 65530
        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If threshold < -24 Or threshold > 24 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim thre(0) As SByte
        thre(0) = threshold

        Dim param(ch.Length + thre.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(thre, 0, param, ch.Length, thre.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_THRESHOLD_LIMITER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        thre = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Channel plus two big-endian bytes, so 10000 ms is sent as 27 10.
    ''' </summary>
    Public Function set_Amp_TC_Limiter(ByVal channel As Byte, ByVal tc As UInt16) As Byte
        On Error Resume Next
        'Modifica el time attack del limiter
        'channel-> 1 a 4
        'tc-> 1 a 10000 ms

        'Verificar parámetros STV_COMMAND_SET_AMP_TC_LIMITER = 65529

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If tc < 1 Or tc > 10000 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim tim As Byte()
        tim = BitConverter.GetBytes(tc)
        Array.Reverse(tim)

        Dim param(ch.Length + tim.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(tim, 0, param, ch.Length, tim.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_TC_LIMITER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        tim = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Channel plus one byte; the 5..23 check is the only restriction.
    ''' </summary>
    Public Function set_Amp_Decay_Limiter(ByVal channel As Byte, ByVal decay As Byte) As Byte
        On Error Resume Next
        'Modifica el time release del limiter
        'channel-> 1 a 4
        'decay-> 5 a 23 dB

        'Verificar parámetros STV_COMMAND_SET_AMP_DECAY_LIMITER = 65528
        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If decay < 5 Or decay > 23 Then Return STV_ERR_PARAM


        Dim ch(0) As Byte
        ch(0) = channel

        Dim dec(0) As Byte
        dec(0) = decay

        Dim param(ch.Length + dec.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(dec, 0, param, ch.Length, dec.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_DECAY_LIMITER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        dec = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Same two-byte layout as set_Amp_Enable_Filter, with the equalizer enable code.
    ''' </summary>
    Public Function set_Amp_Enable_Equalizer(ByVal channel As Byte, ByVal enable As Boolean) As Byte
        On Error Resume Next
        'Abctive o desactiva el filtro de equalizer del canal
        'channel-> 1 a 4
        'enable-> False desactivado, True activado

        'Verificar parámetros STV_COMMAND_SET_AMP_ENABLE_EQUALIZER = 65527
        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim ena(0) As Byte
        ena(0) = myCByte(enable)

        Dim param(ch.Length + ena.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(ena, 0, param, ch.Length, ena.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_ENABLE_EQUALIZER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ena = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Eight data bytes: channel, band, boost, frequency (2), Q/slope (2), gain, with the two-byte
    ''' values big-endian. Example: channel 1, band 3, boost -2, 250 Hz, Q 100, gain 0 gives 01 03
    ''' FE 00 FA 00 64 00.
    ''' </summary>
    Public Function set_Amp_Equalizer(ByVal channel As Byte, ByVal band As Byte, ByVal boost As SByte, ByVal frec As UInt16, ByVal q_slope As UInt16, ByVal gain As SByte) As Byte
        On Error Resume Next
        'channel-> 1 a 4
        'band-> 1 a 7
        'boost-> -10 a 10 dB
        'frec-> 3 a 60000 hz
        'q_slope-> ??
        'gain-> -15 a 15 dB

        'Verificar parámetros
        'STV_COMMAND_SET_AMP_EQUALIZER = 65526
        '1er dato --> canal al que va, el segundo la banda
        '2do--> ganancia de cada banda, 3ro frec,4to q_slope y por último gain, lleva los 3 al micro

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If band < 1 Or band > 7 Then Return STV_ERR_PARAM
        If boost < -10 Or boost > 10 Then Return STV_ERR_PARAM
        If frec < 3 Or frec > 60000 Then Return STV_ERR_PARAM
        ' Q/slope is a UInt16, so 0 is its only lower bound.
        If q_slope > 5100 Then Return STV_ERR_PARAM
        If gain < -15 Or gain > 15 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim ban(0) As Byte
        ban(0) = band

        Dim bst(0) As Byte
        bst(0) = myCByte(boost)

        Dim fre() As Byte
        fre = BitConverter.GetBytes(frec)
        Array.Reverse(fre)

        Dim q_s() As Byte
        q_s = BitConverter.GetBytes(q_slope)
        Array.Reverse(q_s)

        Dim gai(0) As Byte
        gai(0) = myCByte(gain)

        Dim param(ch.Length + ban.Length + bst.Length + fre.Length + q_s.Length + gai.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(ban, 0, param, ch.Length, ban.Length)
        System.Buffer.BlockCopy(bst, 0, param, ch.Length + ban.Length, bst.Length)
        System.Buffer.BlockCopy(fre, 0, param, ch.Length + ban.Length + bst.Length, fre.Length)
        System.Buffer.BlockCopy(q_s, 0, param, ch.Length + ban.Length + bst.Length + fre.Length, q_s.Length)
        System.Buffer.BlockCopy(gai, 0, param, ch.Length + ban.Length + bst.Length + fre.Length + q_s.Length, gai.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_EQUALIZER, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ch = Nothing
        ban = Nothing
        bst = Nothing
        fre = Nothing
        q_s = Nothing
        gai = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Enable_Tone(ByVal channel As Byte, ByVal enable As Boolean) As Byte
        On Error Resume Next
        'Activa o desactiva el tono del canal
        'channel-> 1 a 4
        'enable->False desactivado, True activado

        'Verificar parámetros STV_COMMAND_SET_AMP_ENABLE_TONE = 65525

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim ena(0) As Byte
        ena(0) = myCByte(enable)

        Dim param(ch.Length + ena.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(ena, 0, param, ch.Length, ena.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_ENABLE_TONE, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ena = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' The gain is sent as raw SByte bits, so -100 becomes 9C.
    ''' </summary>
    Public Function set_Amp_Gain_Tone(ByVal channel As Byte, ByVal gain As SByte) As Byte
        On Error Resume Next
        'Selecciona la ganancia del tono.
        'channel-> 1 a 4
        'gain-> -100 a 0 dB

        'Verificar parámetros STV_COMMAND_SET_AMP_GAIN_TONE = 65524

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If gain < -100 Or gain > 0 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim val(0) As SByte
        val(0) = gain

        Dim param(ch.Length + val.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(val, 0, param, ch.Length, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_GAIN_TONE, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        val = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Channel plus two big-endian bytes, for example 1000 Hz as 03 E8.
    ''' </summary>
    Public Function set_Amp_Frec_Tone(ByVal channel As Byte, ByVal frec As UInt16) As Byte
        On Error Resume Next
        'Selecciona la frecuencia del tono
        'channel-> 1 a 4
        'frec-> 1 a 24000 Hz

        'Verificar parámetros STV_COMMAND_SET_AMP_FREC_TONE = 65523

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If frec < 1 Or frec > 24000 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim val As Byte()
        val = BitConverter.GetBytes(frec)
        Array.Reverse(val)

        Dim param(ch.Length + val.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(val, 0, param, ch.Length, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_FREC_TONE, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        val = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    '-1600 a 1600 uV
    Public Function set_Amp_DC(ByVal channel As Byte, ByVal dc As Short) As Byte
        On Error Resume Next
        'Selecciona el ajuste de DC del canal
        'channel-> 1 a 4
        'dc-> -1600 a 1600 uV

        'Verificar parámetros STV_COMMAND_SET_AMP_DC = 65522
        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If dc < -1600 Or dc > 1600 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim val As Byte()
        val = BitConverter.GetBytes(dc)
        Array.Reverse(val)

        Dim param(ch.Length + val.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(val, 0, param, ch.Length, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_DC, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        val = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Hundredths of a dB as two's-complement big-endian bytes, so -1500 is sent as FA 24.
    ''' </summary>
    Public Function set_Amp_Gain_Input_linear(ByVal channel As Byte, ByVal gain As Short) As Byte
        On Error Resume Next
        'Selecciona la ganancia del canal
        'channel-> 1 a 4
        'gain-> -1500 a 1200 dB

        'Verificar parámetros STV_COMMAND_SET_AMP_GAIN_INPUT_LINEAR = 65521

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If gain < -1500 Or gain > 1200 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim val As Byte()
        val = BitConverter.GetBytes(gain)
        Array.Reverse(val)

        Dim param(ch.Length + val.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(val, 0, param, ch.Length, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_GAIN_INPUT_LINEAR, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        val = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Enable_Loudness(ByVal channel As Byte, ByVal enable As Boolean) As Byte
        On Error Resume Next
        'Activa/desactiva el modo loudness del canal
        'channel-> 1 a 4
        'enable-> True activado, False desactivado

        'Verificar parámetros STV_COMMAND_SET_AMP_ENABLE_LOUDNESS = 65520

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim ena(0) As Byte
        ena(0) = myCByte(enable)

        Dim param(ch.Length + ena.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(ena, 0, param, ch.Length, ena.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_ENABLE_LOUDNESS, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ena = Nothing
        ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Per-channel mute with a channel byte; set_Amp_Mute_All sends a single flag with its own
    ''' command code and no channel byte.
    ''' </summary>
    Public Function set_Amp_Mute_Ch(ByVal channel As Byte, ByVal mute As Boolean) As Byte
        On Error Resume Next
        'Activa/desactiva el Mute del canal.
        'channel-> 1 a 4
        'mute->True activado, False desactivado

        'Verificar parámetros STV_COMMAND_SET_AMP_MUTE_CH = 65515

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim mut(0) As Byte
        mut(0) = myCByte(mute)

        Dim param(ch.Length + mut.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(mut, 0, param, ch.Length, mut.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_MUTE_CH, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ch = Nothing
        mut = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Four data bytes: channel, bundle address big-endian, input channel. Example: channel 3,
    ''' bundle 300, input 2 gives 03 01 2C 02.
    ''' </summary>
    Public Function set_CobraNet(ByVal channel As Byte, ByVal addr_bundle As UInt16, ByVal input_ch As Byte) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_COBRANET = 65512

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        If input_ch > 8 Then Return STV_ERR_PARAM

        ' An input channel of 0 is sent as 1; the values 1 to 8 pass unchanged.
        If input_ch = 0 Then input_ch = 1


        Dim ch(0) As Byte
        ch(0) = channel

        Dim addr() As Byte
        addr = BitConverter.GetBytes(addr_bundle)
        Array.Reverse(addr)

        Dim in_ch(0) As Byte
        in_ch(0) = input_ch

        Dim param(ch.Length + addr.Length + in_ch.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(addr, 0, param, ch.Length, addr.Length)
        System.Buffer.BlockCopy(in_ch, 0, param, ch.Length + addr.Length, in_ch.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_COBRANET, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ch = Nothing
        addr = Nothing
        in_ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK


    End Function

    Public Function set_Amp_Presets(ByVal channel As Byte, ByVal action As Byte) As Byte
        On Error Resume Next

        ' A channel value of 80 passes even though it exceeds num_canales; any other value must be
        ' a channel within range. action must be 1, 2 or 3.
        If (channel < 1 Or channel > STV_Info.num_canales) And channel <> 80 Then Return STV_ERR_PARAM
        If action < 1 Or action > 3 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim act(0) As Byte
        act(0) = action

        Dim param(ch.Length + act.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(act, 0, param, ch.Length, act.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_PRESETS, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        param = Nothing
        ch = Nothing
        act = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_AMP_PRESETS = 65506
    End Function

    Public Function set_CobraNet_Nombre_Fuente(ByVal channel As Byte, ByVal nombre As String) As Byte
        ' The name is trimmed and limited to 19 characters. The array is resized to the byte count
        ' plus one and that last byte is set to 0, so an ASCII name yields at most 20 bytes,
        ' the size of the name fields in the info reply. A Nothing name trims to empty and sends
        ' only the terminator.
        On Error Resume Next

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        nombre = Trim(nombre)
        If nombre.Length > 19 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim name() As Byte
        name = StrToByteArray(nombre)
        ReDim Preserve name(name.Length)
        name(name.Length - 1) = 0 'Null terminator

        Dim param(ch.Length + name.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(name, 0, param, ch.Length, name.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_COBRANET_NOMBRE_FUENTE, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ch = Nothing
        name = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_COBRANET_NOMBRE_FUENTE = 65505
    End Function

    ''' <summary>
    ''' Same layout and limits as set_CobraNet_Nombre_Fuente, with the zone command code. Both go
    ''' through add_Command_STV_Channel, and because their codes differ, a pending source name never
    ''' replaces a pending zone name.
    ''' </summary>
    Public Function set_CobraNet_Nombre_Zona(ByVal channel As Byte, ByVal nombre As String) As Byte
        'STV_COMMAND_SET_COBRANET_NOMBRE_ZONA = 65504

        On Error Resume Next

        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_PARAM
        nombre = Trim(nombre)
        If nombre.Length > 19 Then Return STV_ERR_PARAM

        Dim ch(0) As Byte
        ch(0) = channel

        Dim name() As Byte
        name = StrToByteArray(nombre)

        ReDim Preserve name(name.Length)
        name(name.Length - 1) = 0 'Null terminator

        Dim param(ch.Length + name.Length - 1) As Byte

        System.Buffer.BlockCopy(ch, 0, param, 0, ch.Length)
        System.Buffer.BlockCopy(name, 0, param, ch.Length, name.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_COBRANET_NOMBRE_ZONA, UDP_SET, param)
        add_Command_STV_Channel(newCommand)

        ch = Nothing
        name = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK


    End Function

    ''' <summary>
    ''' One data byte. add_Command_STV replaces any pending frame with the same command code,
    ''' whatever its data.
    ''' </summary>
    Public Function set_Model_STV(ByVal model As Byte) As Byte
        On Error Resume Next

        If model < 1 Or model > 5 Then Return STV_ERR_PARAM

        Dim mod1(0) As Byte
        mod1(0) = model

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_MODEL_STV, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_MODEL_STV = 65503
    End Function

    ''' <summary>
    ''' Accepts 0 or 1 only.
    ''' </summary>
    Public Function set_Mode_Limiter_STV(ByVal mode As Byte) As Byte
        On Error Resume Next
        If mode > 1 Then Return STV_ERR_PARAM

        Dim mod1(0) As Byte
        mod1(0) = mode

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_MODE_LIMITER, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_MODE_LIMITER = 65502
    End Function

    ''' <summary>
    ''' One byte, 1 or 0, queued under the same replace-by-code rule as set_Model_STV.
    ''' </summary>
    Public Function set_Enable_CM2(ByVal enable As Boolean) As Byte
        On Error Resume Next
        Dim mod1(0) As Byte
        mod1(0) = myCByte(enable)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_ENABLE_CM2, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_ENABLE_CM2 = 65501
    End Function

    Public Function set_Enable_SDCard(ByVal enable As Boolean) As Byte
        On Error Resume Next
        Dim mod1(0) As Byte
        mod1(0) = myCByte(enable)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_ENABLE_SDCARD, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_ENABLE_SDCARD = 65500
    End Function

    Public Function set_Power_On(ByVal power_on As Boolean) As Byte
        On Error Resume Next
        Dim mod1(0) As Byte
        mod1(0) = myCByte(power_on)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_POWER_ON, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_POWER_ON = 65499
    End Function

    ''' <summary>
    ''' No data, so the frame is the six-byte header alone; two calls made before the first frame is
    ''' sent leave one frame in the queue.
    ''' </summary>
    Public Function set_Software_Reset() As Byte
        On Error Resume Next

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_SOFTWARE_RESET, UDP_SET, Nothing)
        add_Command_STV(newCommand)

        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_SOFTWARE_RESET = 65498
    End Function

    Public Function set_Enable_EtherNet(ByVal enable As Boolean) As Byte
        On Error Resume Next
        Dim mod1(0) As Byte
        mod1(0) = myCByte(enable)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_ENABLE_ETHERNET, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_ENABLE_ETHERNET = 65497
    End Function

    ''' <summary>
    ''' The logo bytes become the frame data unchanged, with their length in the two size bytes; the
    ''' content is not checked.
    ''' </summary>
    Public Function set_Frontal_Logo(ByVal logo() As Byte) As Byte
        On Error Resume Next
        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_FRONTAL_LOGO, UDP_SET, logo)
        add_Command_STV(newCommand)

        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_FRONTAL_LOGO = 65496
    End Function

    Public Function set_Frontal_Borrar_Logo() As Byte
        On Error Resume Next
        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_FRONTAL_BORRAR_LOGO, UDP_SET, Nothing)
        add_Command_STV(newCommand)

        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_FRONTAL_BORRAR_LOGO = 65495
    End Function

    ''' <summary>
    ''' One byte with no range check.
    ''' </summary>
    Public Function set_Delay_Arranque_Fuente(ByVal delay As Byte) As Byte
        On Error Resume Next
        Dim mod1(0) As Byte
        mod1(0) = delay

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_DELAY_ARRANQUE, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_DELAY_ARRANQUE = 65494
    End Function

    Public Function set_Sensado_Fuente(ByVal enable As Boolean) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_SENSADO_FUENTE = 65493
        Dim mod1(0) As Byte
        mod1(0) = myCByte(enable)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_SENSADO_FUENTE, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' No channel byte: seven data bytes, namely boost, frequency (2), Q/slope (2) and gain. Queued
    ''' with add_Command_STV, so any pending frame with this code is replaced.
    ''' </summary>
    Public Function set_Amp_Filter_Prio(ByVal boost As SByte, ByVal frec As UInt16, ByVal q_slope As UInt16, ByVal gain As SByte) As Byte
        On Error Resume Next
        'No hace falta indicar el canal, porque esta prioridad es la misima
        'Son generales
        '-10 a 10 dB
        'frec-> 3 a 60000 hz
        'q_slope-> ??
        'gain-> -15 a 15 dB
        'STV_COMMAND_SET_AMP_FILTER_PRIO = 65518
        If boost < -10 Or boost > 10 Then Return STV_ERR_PARAM
        If frec < 3 Or frec > 60000 Then Return STV_ERR_PARAM
        If q_slope > 5100 Then Return STV_ERR_PARAM
        If gain < -15 Or gain > 15 Then Return STV_ERR_PARAM

        Dim bst(0) As Byte
        bst(0) = myCByte(boost)

        Dim fre() As Byte
        fre = BitConverter.GetBytes(frec)
        Array.Reverse(fre)

        Dim q_s() As Byte
        q_s = BitConverter.GetBytes(q_slope)
        Array.Reverse(q_s)

        Dim gai(0) As Byte
        gai(0) = myCByte(gain)

        Dim param(bst.Length + fre.Length + q_s.Length + gai.Length - 1) As Byte

        System.Buffer.BlockCopy(bst, 0, param, 0, bst.Length)
        System.Buffer.BlockCopy(fre, 0, param, bst.Length, fre.Length)
        System.Buffer.BlockCopy(q_s, 0, param, bst.Length + fre.Length, q_s.Length)
        System.Buffer.BlockCopy(gai, 0, param, bst.Length + fre.Length + q_s.Length, gai.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_FILTER_PRIO, _
                                                                       UDP_SET, param)
        add_Command_STV(newCommand)

        bst = Nothing
        fre = Nothing
        q_s = Nothing
        gai = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Two big-endian bytes, encoded the same way as in set_Amp_Gain_Input_linear.
    ''' </summary>
    Public Function set_Amp_Gain_Input_Linear_Prio(ByVal gain As Short) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_GAIN_INPUT_LINEAR_PRIO = 65517
        If gain < -1500 Or gain > 1200 Then Return STV_ERR_PARAM

        Dim val As Byte()
        val = BitConverter.GetBytes(gain)
        Array.Reverse(val)

        Dim param(val.Length - 1) As Byte

        System.Buffer.BlockCopy(val, 0, param, 0, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_GAIN_INPUT_LINEAR_PRIO, UDP_SET, param)
        add_Command_STV(newCommand)

        val = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' One SByte in raw bits, -100 to 0.
    ''' </summary>
    Public Function set_Amp_Gain_Prio(ByVal gain As SByte) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_GAIN_PRIO = 65516
        If gain < -100 Or gain > 0 Then Return STV_ERR_PARAM

        Dim val(0) As SByte
        val(0) = gain

        Dim param(val.Length - 1) As Byte

        System.Buffer.BlockCopy(val, 0, param, 0, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_GAIN_PRIO, UDP_SET, param)
        add_Command_STV(newCommand)

        val = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Mute_All(ByVal mute As Boolean) As Byte
        On Error Resume Next
        Dim mod1(0) As Byte
        mod1(0) = myCByte(mute)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_MUTE_ALL, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK

        'STV_COMMAND_SET_AMP_MUTE_ALL = 65514
    End Function

    ''' <summary>
    ''' Three data bytes: bundle address big-endian, then input channel. Unlike set_CobraNet, an
    ''' input channel of 0 is sent as 0.
    ''' </summary>
    Public Function set_Amp_CobraNet_Prio(ByVal addr_bundle As UInt16, ByVal input_ch As Byte) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_COBRANET_PRIO = 65513
        If input_ch > 8 Then Return STV_ERR_PARAM

        Dim addr() As Byte
        addr = BitConverter.GetBytes(addr_bundle)
        Array.Reverse(addr)

        Dim in_ch(0) As Byte
        in_ch(0) = input_ch

        Dim param(addr.Length + in_ch.Length - 1) As Byte

        System.Buffer.BlockCopy(addr, 0, param, 0, addr.Length)
        System.Buffer.BlockCopy(in_ch, 0, param, addr.Length, in_ch.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_COBRANET_PRIO, UDP_SET, param)
        add_Command_STV(newCommand)

        addr = Nothing
        in_ch = Nothing
        param = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Mode_Audio_Input(ByVal digital_input As Boolean) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_MODE_AUDIO_INPUT = 65511
        Dim mod1(0) As Byte
        mod1(0) = myCByte(digital_input)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_MODE_AUDIO_INPUT, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Mode_Enable_CobraNet_Prio(ByVal enable As Boolean) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_ENABLE_COBRANET_PRIO = 65510
        Dim mod1(0) As Byte
        mod1(0) = myCByte(enable)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_ENABLE_COBRANET_PRIO, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Mode_Active_Prio(ByVal signal_presense As Boolean) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_MODE_ACTIVE_PRIO = 65509
        Dim mod1(0) As Byte
        mod1(0) = myCByte(signal_presense)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_MODE_ACTIVE_PRIO, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    Public Function set_Amp_Level_Active_Prio(ByVal High As Boolean) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_LEVEL_ACTIVE_PRIO = 65508
        Dim mod1(0) As Byte
        mod1(0) = myCByte(High)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_LEVEL_ACTIVE_PRIO, UDP_SET, mod1)
        add_Command_STV(newCommand)

        mod1 = Nothing
        newCommand = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' One SByte in raw bits, -100 to 20.
    ''' </summary>
    Public Function set_Amp_ThresHold_Active_Prio(ByVal threshold As SByte) As Byte
        On Error Resume Next
        'STV_COMMAND_SET_AMP_THRESHOLD_ACTIVE_PRIO = 65507
        If threshold < -100 Or threshold > 20 Then Return STV_ERR_PARAM

        Dim val(0) As SByte
        val(0) = threshold

        Dim param(val.Length - 1) As Byte

        System.Buffer.BlockCopy(val, 0, param, 0, val.Length)

        Dim newCommand() As Byte = convert_Command_To_STV_Protocol(STV_COMMAND_SET_AMP_THRESHOLD_ACTIVE_PRIO, UDP_SET, param)
        add_Command_STV(newCommand)

        val = Nothing
        newCommand = Nothing
        param = Nothing

        Return STV_ERR_OK
    End Function

    ''' <summary>
    ''' Builds a text report from STV_Info.Log as filled by the last log reply. It produces one line
    ''' per distinct message, in first-seen order, each ending in vbCrLf. Scanning stops at the
    ''' first row whose code is &amp;HFF or after SIZE_LOG_STV rows; an empty string means no
    ''' message was found.
    ''' </summary>
    Public Function get_STV_Log() As String
        On Error Resume Next

        'Del log saco el informe
        Dim txt As String = ""
        Dim linea As String = ""

        Dim i As Byte = 0

        While i < SIZE_LOG_STV

            ' End marker. Setting i to SIZE_LOG_STV makes the loop condition fail after the
            ' increment below.
            If STV_Info.Log(i, 0) = &HFF Then
                i = SIZE_LOG_STV
            Else
                ' Code 4 treats the detail byte as a mask, with one message per set bit. Example:
                ' row (4, 5) has bits 1 and 4 set and adds the 230 V and VP1 sensing messages.
                If STV_Info.Log(i, 0) = 4 Then
                    If (STV_Info.Log(i, 1) And 1) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 1) & vbCrLf
                        ' Skips a message already in the report; the comparison ignores case.
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                    If (STV_Info.Log(i, 1) And 2) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 2) & vbCrLf
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                    If (STV_Info.Log(i, 1) And 4) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 3) & vbCrLf
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                    If (STV_Info.Log(i, 1) And 8) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 4) & vbCrLf
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                    If (STV_Info.Log(i, 1) And 16) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 5) & vbCrLf
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                    If (STV_Info.Log(i, 1) And 32) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 6) & vbCrLf
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                    If (STV_Info.Log(i, 1) And 64) Then
                        linea = STV_STRING_ERR(STV_Info.Log(i, 0), 7) & vbCrLf
                        If InStr(txt, linea, CompareMethod.Text) = 0 Then
                            txt = txt & linea
                        End If
                    End If
                Else
                    ' Other codes use the detail byte directly as the second table index, so row
                    ' (7, 1) gives the front control message.
                    linea = STV_STRING_ERR(STV_Info.Log(i, 0), STV_Info.Log(i, 1)) & vbCrLf
                    If InStr(txt, linea, CompareMethod.Text) = 0 Then
                        txt = txt & linea
                    End If
                End If
            End If
            i += 1
        End While

        Return txt
    End Function
#End Region

#Region "Mis Eventos"

    'aquí paso el evento a una función intermedia. así sé si se terminó la recepción y puedo cerrar el puerto
    Private Sub sckSinc_DataArrival(ByVal bytesTotal As UInt16)
        On Error Resume Next
        ' Only a datagram that passes every check below counts as the reply to STV_COMANDO.
        ' Anything else is dropped, and tmrTimeOut keeps resending the request.
        If bytesTotal = 0 Then
            Exit Sub
        End If

        ' Set while a datagram is being handled, so one arriving meanwhile is dropped. Every exit
        ' path below clears it again; an exit that did not would make every later reply be
        ' ignored.
        Static FlagSync As Boolean

        If (FlagSync) Then
            Exit Sub
        End If
        FlagSync = True

        Dim ComandoSinc(bytesTotal - 1) As Byte
        sckSinc.GetData(ComandoSinc)

        'Check se lo que está llegando se entiende lo mínimo
        If (ComandoSinc.Length < 8 Or STV_COMANDO.Comando Is Nothing) Then
            ComandoSinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        'Check tamaño del comando recibido concuerda lo que debería llegar
        If (ComandoSinc.Length) <> (ComandoSinc(0) * 256 + ComandoSinc(1) + 8) Then
            ComandoSinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        'Si concuerdan los comandos y el read-write
        If Not (ComandoSinc(2) = STV_COMANDO.Comando(2) And ComandoSinc(3) = STV_COMANDO.Comando(3)) Then
            ComandoSinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        ' The reply must echo the request's RW byte.
        If (ComandoSinc(4) <> STV_COMANDO.Comando(4)) Then
            ComandoSinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        If (ComandoSinc(4) <> UDP_GET And ComandoSinc(4) <> UDP_SET) Then
            ComandoSinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        ' A SET reply is an acknowledgement and must carry 79 and 75 in bytes 6 and 7.
        If (ComandoSinc(4) = UDP_SET) Then
            If Not (ComandoSinc(6) = 79 And ComandoSinc(7) = 75) Then
                FlagSync = False
                ComandoSinc = Nothing
                Exit Sub
            End If
        End If

        If Me.check_STV_CheckSum(ComandoSinc) = False Then
            FlagSync = False
            ComandoSinc = Nothing
            Exit Sub
        End If


        ' Any valid reply cancels a pending disconnection, even one armed after an earlier request
        ' gave up.
        If (tmrInfoDesconexion.Enabled) Then
            tmrInfoDesconexion.Stop()
        End If

        ' Stops resending before the slot is cleared below.
        tmrTimeOut.Stop()
        STV_CONECTADO = True

        ' Only GET replies carry data to parse; a valid SET reply just ends the request.
        If (STV_COMANDO.Comando(4) = UDP_GET) Then
            Me.procesa_STV_Sinc_Command(ComandoSinc)
        End If
        ' Frees the slot so send_Command_STV can send the next queued frame.
        Me.clear_STV_COMMAND()

        ComandoSinc = Nothing
        FlagSync = False
    End Sub

    ''' <summary>
    ''' Checks datagrams from the port-61000 socket less strictly than the request handler does. No
    ''' request needs to be pending, the command code is not compared, and the datagram may be
    ''' longer than its size field says. A datagram that passes marks the link alive and resets the
    ''' poll count.
    ''' </summary>
    Private Sub sckAsinc_DataArrival(ByVal bytesTotal As UInt16)
        On Error Resume Next
        If bytesTotal = 0 Then
            Exit Sub
        End If

        Static FlagSync As Boolean

        If (FlagSync) Then
            Exit Sub
        End If
        FlagSync = True

        Dim ComandoAsinc(bytesTotal - 1) As Byte
        sckAsinc.GetData(ComandoAsinc)

        If (ComandoAsinc.Length < 8) Then
            ComandoAsinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        ' A datagram shorter than its size plus the header is rejected; a longer one is accepted.
        If ComandoAsinc.Length < ComandoAsinc(0) * 256 + ComandoAsinc(1) + 8 Then
            ComandoAsinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        If (ComandoAsinc(4) <> UDP_GET And ComandoAsinc(4) <> UDP_SET) Then
            ComandoAsinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        If (ComandoAsinc(4) = UDP_SET) Then
            If Not (ComandoAsinc(6) = 79 And ComandoAsinc(7) = 75) Then
                ComandoAsinc = Nothing
                FlagSync = False
                Exit Sub
            End If
        End If

        If Me.check_STV_CheckSum(ComandoAsinc) = False Then
            ComandoAsinc = Nothing
            FlagSync = False
            Exit Sub
        End If

        If tmrInfoDesconexionAsinc.Enabled Then
            tmrInfoDesconexionAsinc.Stop()
        End If
        STV_ASINC_CONECTADO = True
        ' Reset so that the next set_Asincrono tick goes back to 50 ms polling.
        STV_ASINC_INTENTOS = 0

        If (ComandoAsinc(4) = UDP_GET) Then
            Me.procesa_STV_Asinc_Command(ComandoAsinc)
        End If
        ComandoAsinc = Nothing

        FlagSync = False
    End Sub

#End Region

#Region "Eventos Timer"

    ''' <summary>
    ''' Trace: over 13 ticks nIntentos goes from 0 to 13, and each tick resends the frame. The 14th
    ''' tick, about 700 ms after the first send, sees 13 &gt; 12, stops the timer, drops the request
    ''' and arms tmrInfoDesconexion. Dropping the request frees the slot, so the next frame is sent
    ''' without waiting.
    ''' </summary>
    Private Sub OnTimedEvent_tmrTimeOut(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        On Error Resume Next
        ' Elapsed runs on thread-pool threads, so a slow tick can overlap the next one; this flag
        ' makes the overlapping tick return at once.
        Static FlagTimer As Boolean = False

        If FlagTimer Then
            Exit Sub
        End If
        FlagTimer = True

        ' Nothing to do when no frame is in flight, for example after a reply has ended it.
        If (STV_COMANDO.Busy = True) Then
            If (STV_COMANDO.nIntentos > MAX_REINTENTOS) Then
                Me.tmrTimeOut.Stop()
                Me.clear_STV_COMMAND()

                If (Me.tmrInfoDesconexion.Enabled = False) Then
                    Me.tmrInfoDesconexion.Start()
                End If
            Else
                STV_COMANDO.nIntentos += 1
                sckSinc.SendData(STV_COMANDO.Comando)
            End If
        End If
        FlagTimer = False
    End Sub

    ''' <summary>
    ''' Queues an info request and a log request on every tick while refreshing. add_Command_STV
    ''' drops any identical pending frame, so at most one of each waits in the queue.
    ''' </summary>
    Private Sub OnTimedEvent_tmrRefresco(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        On Error Resume Next
        Static FlagTimer As Boolean = False

        If FlagTimer Then
            Exit Sub
        End If
        FlagTimer = True

        If (STV_REFRESCANDO = True) Then
            STV_Refresh_Info()
            STV_Refresh_Log()
        End If

        FlagTimer = False
    End Sub

    Private Sub OnTimedEvent_tmrCheckPortAsinc(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        On Error Resume Next
        Static FlagTimer As Boolean = False

        If FlagTimer Then
            Exit Sub
        End If
        FlagTimer = True

        Me.set_Asincrono()

        FlagTimer = False
    End Sub


#End Region

#Region "Privados"

    ''' <summary>
    ''' Stops itself, so it clears STV_CONECTADO once per start unless a valid reply stops it first.
    ''' </summary>
    Private Sub OnTimedEvent_tmrInfoDesconexion(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        On Error Resume Next
        Static DesconectFlagTimer As Boolean = False

        If DesconectFlagTimer Then
            Exit Sub
        End If
        DesconectFlagTimer = True

        Me.tmrInfoDesconexion.Stop()
        STV_CONECTADO = False
        DesconectFlagTimer = False
    End Sub

    Private Sub OnTimedEvent_tmrInfoDesconexionAsinc(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        On Error Resume Next
        Static DesconectFlagTimer As Boolean = False

        If DesconectFlagTimer Then
            Exit Sub
        End If
        DesconectFlagTimer = True

        Me.tmrInfoDesconexionAsinc.Stop()
        STV_ASINC_CONECTADO = False
        DesconectFlagTimer = False
    End Sub

    'Función que procesa los mensajes sincronos de STV
    Private Sub procesa_STV_Sinc_Command(ByVal comando() As Byte)
        On Error Resume Next
        ' The copy is one byte longer than the reply, and the extra byte stays 0.
        Dim Command(comando.Length) As Byte
        Dim Compr(1) As Byte
        System.Buffer.BlockCopy(comando, 0, Command, 0, comando.Length)

        ' Reply bytes 2 and 3 carry the command code big-endian. Swapping them matches
        ' BitConverter.GetBytes on a little-endian host, so the LOG code 2, received as 00 02,
        ' compares as 02 00. Codes other than INFO and LOG are ignored.
        Compr(0) = Command(3)
        Compr(1) = Command(2)

        'Comprobar el comando que ha llegado
        If Me.compare_Byte_Array(BitConverter.GetBytes(STV_COMMAND_GET_INFO), Compr) = True Then
            'Formatear el comando y pasárselo al función que corresponda
            'STV_COMMAND_GET_INFO
            procesa_STV_Info(Command)
        ElseIf Me.compare_Byte_Array(BitConverter.GetBytes(STV_COMMAND_GET_LOG), Compr) = True Then
            'Formatear el comando y pasárselo al función que corresponda
            '//STV_COMMAND_GET_LOG
            procesa_STV_Log(Command)
        End If

        Compr = Nothing
    End Sub

    'Función que procesa los mensajes asincronos de STV
    Private Sub procesa_STV_Asinc_Command(ByVal comando() As Byte)
        On Error Resume Next
        Dim Compr(1) As Byte
        Compr(0) = comando(3)
        Compr(1) = comando(2)

        Compr = Nothing
    End Sub

    'Procesa la información que llega de la STV
    Private Sub procesa_STV_Info(ByVal Comando() As Byte)
        ' Reads the info reply with a running index in one fixed field order, so each field's
        ' position depends on every earlier read; adding, removing or resizing one read moves
        ' everything after it. Multi-byte integers and floats are big-endian. If a reply is short,
        ' a read past its end fails and, under On Error Resume Next, only that assignment is
        ' skipped, leaving the old value while ind keeps advancing.
        On Error Resume Next

        Dim _arr As Byte()
        Dim val As UInt16

        'Recorrer los datos recibidos y volcar a la estructura
        Dim ind As UInt16 = 8   'index
        Dim h As UInt16

        ReDim _arr(3)

        ' Verificar si hay algún ERROR
        If (Comando(6) = 79 And Comando(7) = 75) Then
            For i As UInt16 = 0 To 3
                ' Example: bytes 01 2C give 300.
                val = Comando(ind) * 256
                val = val + Comando(ind + 1)
                STV_Info.usCM2_TxBundle(i) = val

                ind = ind + 2
            Next

            For i As UInt16 = 0 To 7
                val = Comando(ind) * 256
                val = val + Comando(ind + 1)
                STV_Info.usCM2_RxBundle(i) = val

                ind = ind + 2
            Next

            For i As UInt16 = 0 To 3
                For j As UInt16 = 0 To 7
                    STV_Info.ucCM2_TxSubMap(i, j) = Comando(ind)
                    ind = ind + 1
                Next
            Next

            For i As UInt16 = 0 To 7
                For j As UInt16 = 0 To 7
                    STV_Info.ucCM2_RxSubMap(i, j) = Comando(ind)
                    ind = ind + 1
                Next
            Next

            For i As UInt16 = 0 To 15
                STV_Info.ucCM2_Salida(i) = Comando(ind)
                ind = ind + 1
            Next

            STV_Info.errF_ALIM_180 = Comando(ind)
            ind = ind + 1

            STV_Info.errF_ALIM_240 = Comando(ind)
            ind = ind + 1

            ' The Double multipliers keep the sum out of Integer arithmetic, where a first byte of
            ' 128 or more would overflow. Example: 00 00 01 02 gives 258.
            STV_Info.nArranques = Comando(ind) * 16777216.0 + Comando(ind + 1) * 65536.0 + Comando(ind + 2) * 256.0 + Comando(ind + 3)
            ind = ind + 4

            STV_Info.lenguaje_ES = ((Comando(ind)) <> 0)
            ind = ind + 1

            ' Read before the channel blocks below, so get_CM2_State_By_Channel already uses the
            ' channel count from this same reply.
            STV_Info.num_canales = Comando(ind)
            ind = ind + 1

            STV_Info.hay_SD = ((Comando(ind)) <> 0)
            ind = ind + 1

            STV_Info.hay_EtherNet = ((Comando(ind)) <> 0)
            ind = ind + 1

            STV_Info.hay_CobraNet = ((Comando(ind)) <> 0)
            ind = ind + 1

            STV_Info.tipo_Puerto_Serie = Comando(ind)
            ind = ind + 1

            STV_Info.dos_canales_por_dis = ((Comando(ind)) <> 0)
            ind = ind + 1

            STV_Info.pot_canal = Comando(ind)
            ind = ind + 1

            STV_Info.tension_nominal = Comando(ind)
            ind = ind + 1

            STV_Info.corriente_nominal = Comando(ind)
            ind = ind + 1

            STV_Info.impedancia_nominal = Comando(ind)
            ind = ind + 1

            STV_Info.Entrada_Digital = ((Comando(ind)) <> 0)
            ind = ind + 1

            'Reservado para orden
            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    ind = ind + 1
                Next j
            Next i

            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    STV_Info.modAmp(i).Canal(j).Impedancia_Configurada = Comando(ind)
                    ind = ind + 1
                Next j
            Next i

            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    STV_Info.modAmp(i).Canal(j).Limite_Corto = Comando(ind)
                    ind = ind + 1
                Next j
            Next i

            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    STV_Info.modAmp(i).Canal(j).Limite_Abierto = Comando(ind)
                    ind = ind + 1
                Next j
            Next i

            '00 auto test, 01 desconectado, 10 activado
            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    STV_Info.modAmp(i).Canal(j).Limitador_Modo = Comando(ind)
                    ind = ind + 1
                Next j
            Next i

            'El autotest va a cuenta del modo del limitador, así que tengo el conjunto de los dos
            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    ' Twenty name bytes per channel, then one more byte skipped, so each name
                    ' takes 21 bytes.
                    For k As UInt16 = 0 To 19
                        STV_Info.modAmp(i).Canal(j).Nombre_Fuente_Cobranet(k) = Comando(ind)
                        ind = ind + 1
                    Next
                    ind = ind + 1
                Next j
            Next i

            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    For k As UInt16 = 0 To 19
                        STV_Info.modAmp(i).Canal(j).Nombre_Zona_Cobranet(k) = Comando(ind)
                        ind = ind + 1
                    Next
                    ind = ind + 1
                Next j
            Next i

            'Prioridad cobranet habilitada
            STV_Info.Prioridad_CobraNet_Habilitada = (Comando(ind) <> 0)
            ind = ind + 1

            'Trasera habilitada
            STV_Info.Trasera_Habilitada = (Comando(ind) <> 0)
            ind = ind + 1
            ind = ind + 4 'Reservado

            '//////Amp/////////////
            'Canales
            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    STV_Info.modAmp(i).Canal(j).PresetFabrica = ((Comando(ind)) = 0)
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).GainOutput = Me.myCSByte(Comando(ind))
                    ind = ind + 1
                    ' GainInput is followed by one byte that is not read.
                    STV_Info.modAmp(i).Canal(j).GainInput = Me.myCSByte(Comando(ind))
                    ind = ind + 2
                    STV_Info.modAmp(i).Canal(j).EnableFilter = ((Comando(ind)) <> 0)
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).FrecFilter = (Comando(ind) * 256) + Comando(ind + 1)
                    ind = ind + 2
                    STV_Info.modAmp(i).Canal(j).GainFilter = Me.myCSByte(Comando(ind))
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).EnableLimiter = ((Comando(ind)) <> 0)
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).ThresHoldLimiter = Me.myCSByte(Comando(ind))
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).TCLimiter = (Comando(ind) * 256) + Comando(ind + 1)
                    ind = ind + 2
                    STV_Info.modAmp(i).Canal(j).DecayLimiter = (Comando(ind))
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).EnableEq = (((Comando(ind)) <> 0))
                    ind = ind + 1

                    '7 bandas
                    For h = 0 To 6
                        STV_Info.modAmp(i).Canal(j).BoostEq(h) = Me.myCSByte(Comando(ind))
                        ind = ind + 1
                        STV_Info.modAmp(i).Canal(j).FreqEq(h) = (Comando(ind) * 256) + Comando(ind + 1)
                        ind = ind + 2
                        STV_Info.modAmp(i).Canal(j).Q_SlopeEq(h) = (Comando(ind) * 256) + Comando(ind + 1)
                        ind = ind + 2
                        STV_Info.modAmp(i).Canal(j).GainEq(h) = Me.myCSByte(Comando(ind))
                        ind = ind + 1
                    Next

                    STV_Info.modAmp(i).Canal(j).EnableTone = ((Comando(ind)) <> 0)
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).GainTone = Me.myCSByte(Comando(ind))
                    ind = ind + 1
                    STV_Info.modAmp(i).Canal(j).FreqTone = (Comando(ind) * 256) + Comando(ind + 1)
                    ind = ind + 2
                    ' F9 C0 is 63936 as an unsigned value and becomes -1600 through myCShort.
                    STV_Info.modAmp(i).Canal(j).DC = Me.myCShort(((Comando(ind) * 256) + Comando(ind + 1)))
                    ind = ind + 2
                    STV_Info.modAmp(i).Canal(j).GainLinearInput = Me.myCShort(((Comando(ind) * 256) + Comando(ind + 1)))
                    ind = ind + 2
                    STV_Info.modAmp(i).Canal(j).EnableLoudNess = (Comando(ind) <> 0)
                    ' Loudness is followed by six bytes that are not read.
                    ind = ind + 7

                    'Sensado
                    STV_Info.modAmp(i).Canal(j).Autotest_Habilitado = (Comando(ind) <> 0)
                    ind = ind + 1
                    ' Channel 2 * i + j + 1 runs from 1 to 4. The bundle fields are written ByRef
                    ' from the CM2 maps parsed above. They are left unchanged when the channel
                    ' exceeds num_canales, and set to 0 when no mapping is found.
                    Me.get_CM2_State_By_Channel((2 * i) + j + 1, _
                                                STV_Info.modAmp(i).Canal(j).Direccion_Bundle_Cobranet, _
                                                STV_Info.modAmp(i).Canal(j).Canal_Bundle_Cobranet)
                Next
                'Prioridades
                STV_Info.modAmp(i).Prio.PresetFabrica = ((Comando(ind)) = 0)
                ind = ind + 1
                STV_Info.modAmp(i).Prio.BoostFilterPrio = Me.myCSByte(Comando(ind))
                ind = ind + 1
                STV_Info.modAmp(i).Prio.FrecFilterPrio = (Comando(ind) * 256) + Comando(ind + 1)
                ind = ind + 2
                STV_Info.modAmp(i).Prio.Q_SlopeFilterPrio = (Comando(ind) * 256) + Comando(ind + 1)
                ind = ind + 2
                STV_Info.modAmp(i).Prio.GainFilterPrio = Me.myCSByte(Comando(ind))
                ind = ind + 1
                STV_Info.modAmp(i).Prio.GainLinearInputPrio = Me.myCShort(((Comando(ind) * 256) + Comando(ind + 1)))
                ind = ind + 2
                STV_Info.modAmp(i).Prio.GainPrio = Me.myCSByte(Comando(ind))
                ind = ind + 1
                STV_Info.modAmp(i).Prio.Activacion_5V = ((Comando(ind)) <> 0)

                ' The top-level priority fields come from module 0 only.
                If (i = 0) Then
                    STV_Info.Prioridad_Activacion_5V = STV_Info.modAmp(i).Prio.Activacion_5V
                End If
                ind = ind + 1

                STV_Info.modAmp(i).Prio.Detec19KHzHabilitado = ((Comando(ind)) <> 0)
                ind = ind + 1
                STV_Info.modAmp(i).Prio.UmbralTension19Khz = (Comando(ind) * 256) + Comando(ind + 1)
                ind = ind + 2

                'Reservado

                ind = ind + 1

                If (i = 0) Then
                    STV_Info.Prioridad_Modo_Presencia = ((Comando(ind)) <> 0)
                End If
                ind = ind + 1

                If (i = 0) Then
                    STV_Info.Prioridad_Umbral_activacion = Me.myCSByte(Comando(ind))
                End If
                ind = ind + 1

                ' The priority source is always taken from RX bundle 7. Its channel is the last
                ' column of sub-map row 7 that holds 40 (1-based), or 0 when there is none.
                STV_Info.modAmp(i).Prio.Direccion_Bundle_Cobranet = STV_Info.usCM2_RxBundle(7)
                STV_Info.modAmp(i).Prio.Canal_Bundle_Cobranet = 0
                For j As UInt16 = 0 To 7
                    If (STV_Info.ucCM2_RxSubMap(7, j) = 40) Then
                        STV_Info.modAmp(i).Prio.Canal_Bundle_Cobranet = (j + 1)
                    End If
                Next
            Next

            ' Each module's sensing block is 75 bytes: twelve UInt32 values, six single bytes, ten
            ' Int16 meter values and NewSense.
            For i As UInt16 = 0 To 1
                STV_Info.modAmp(i).Canal(0).Sense.tensionRamaPositiva = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(0).Sense.tensionRamaNegativa = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(0).Sense.corrienteRamaPositiva = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(0).Sense.corrienteRamaNegativa = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(1).Sense.tensionRamaPositiva = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(1).Sense.tensionRamaNegativa = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(1).Sense.corrienteRamaPositiva = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(1).Sense.corrienteRamaNegativa = Me.bytesToUInt32(Comando, ind)
                ind += 4
                ' The peak-to-peak values come as voltage for channel 0 then channel 1, followed
                ' by current for channel 0 then channel 1.
                STV_Info.modAmp(i).Canal(0).Sense.tensionVpp = bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(1).Sense.tensionVpp = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(0).Sense.corrienteVpp = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(1).Sense.corrienteVpp = Me.bytesToUInt32(Comando, ind)
                ind += 4
                STV_Info.modAmp(i).Canal(0).Sense.clipRamaPositiva = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(0).Sense.clipRamaNegativa = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(1).Sense.clipRamaPositiva = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(1).Sense.clipRamaNegativa = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(0).Sense.dc = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(1).Sense.dc = Comando(ind)
                ind += 1
                ' Meter values are clamped to -40..0, so FF 9C (-100) becomes -40 and 00 05
                ' becomes 0.
                STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaRMS = (Me.bytesToInt16(Comando, ind))

                If (STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaRMS < -40) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaRMS = -40
                ElseIf (STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaRMS > 0) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaRMS = 0
                End If

                ind += 2
                STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaRMS = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaRMS < -40) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaRMS = -40
                ElseIf (STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaRMS > 0) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaRMS = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaPEAK = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaPEAK < -40) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaPEAK = -40
                ElseIf (STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaPEAK > 0) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroEntradaPEAK = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaPEAK = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaPEAK < -40) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaPEAK = -40
                ElseIf (STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaPEAK > 0) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroEntradaPEAK = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaRMS = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaRMS < -40) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaRMS = -40
                ElseIf (STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaRMS > 0) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaRMS = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaRMS = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaRMS < -40) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaRMS = -40
                ElseIf (STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaRMS > 0) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaRMS = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaPEAK = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaPEAK < -40) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaPEAK = -40
                ElseIf (STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaPEAK > 0) Then
                    STV_Info.modAmp(i).Canal(0).Sense.vumetroSalidaPEAK = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaPEAK = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaPEAK < -40) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaPEAK = -40
                ElseIf (STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaPEAK > 0) Then
                    STV_Info.modAmp(i).Canal(1).Sense.vumetroSalidaPEAK = 0
                End If
                ind += 2
                STV_Info.modAmp(i).Canal(0).Sense.tensionRMSdB = (Me.bytesToInt16(Comando, ind))

                If (STV_Info.modAmp(i).Canal(0).Sense.tensionRMSdB < -40) Then
                    STV_Info.modAmp(i).Canal(0).Sense.tensionRMSdB = -40
                ElseIf (STV_Info.modAmp(i).Canal(0).Sense.tensionRMSdB > 0) Then
                    STV_Info.modAmp(i).Canal(0).Sense.tensionRMSdB = 0
                End If

                ind += 2
                STV_Info.modAmp(i).Canal(1).Sense.tensionRMSdB = (Me.bytesToInt16(Comando, ind))
                If (STV_Info.modAmp(i).Canal(1).Sense.tensionRMSdB < -40) Then
                    STV_Info.modAmp(i).Canal(1).Sense.tensionRMSdB = -40
                ElseIf (STV_Info.modAmp(i).Canal(1).Sense.tensionRMSdB > 0) Then
                    STV_Info.modAmp(i).Canal(1).Sense.tensionRMSdB = 0
                End If

                ind += 2
                STV_Info.modAmp(i).NewSense = Comando(ind)
                ind += 1
            Next

            'Temperatura
            For i As UInt16 = 0 To 1
                For j As UInt16 = 0 To 1
                    STV_Info.modAmp(i).Canal(j).Temp.temp = Comando(ind)
                    ind += 1
                    STV_Info.modAmp(i).Canal(j).Temp.stateVent = Comando(ind)
                    ind += 1
                    STV_Info.modAmp(i).Canal(j).Temp.tempPlaca = Comando(ind)
                    ind += 1
                Next
                STV_Info.modAmp(i).tempAmb = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).stateVentAmb = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(0).Mute = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Canal(1).Mute = Comando(ind)
                ind += 1
                STV_Info.modAmp(i).Prio.Detect19Khz = ((Comando(ind)) <> 0)
                ind += 1
                STV_Info.modAmp(i).Prio.PrioActiva = ((Comando(ind)) <> 0)
                ind += 1
                STV_Info.modAmp(i).stateInfo = bytesToUInt32(Comando, ind)
                ind += 4

                STV_Info.modAmp(i).Canal(0).Protect = (STV_Info.modAmp(i).stateInfo And 64) <> 0
                STV_Info.modAmp(i).Canal(1).Protect = (STV_Info.modAmp(i).stateInfo And 128) <> 0

                ' Only 2, 5 and 6 are stored; any other byte leaves the previous line state.
                If Comando(ind) = 2 Or Comando(ind) = 5 Or Comando(ind) = 6 Then
                    STV_Info.modAmp(i).Canal(0).State_Line = Comando(ind)
                End If
                ind += 1

                If Comando(ind) = 2 Or Comando(ind) = 5 Or Comando(ind) = 6 Then
                    STV_Info.modAmp(i).Canal(1).State_Line = Comando(ind)
                End If
                ind += 1
            Next

            STV_Info.Power_On = ((Comando(ind) <> 0))
            ind = ind + 1

            STV_Info.Prioridad_CobraNet_Activa = ((Comando(ind)) <> 0)
            ind = ind + 1

            STV_Info.Clave = (Comando(ind) * 256) + Comando(ind + 1)
            ind = ind + 2

            For i As UInt16 = 0 To 3
                STV_Info.bCM2_Status_Bundle_Ch(i) = ((Comando(ind)) <> 0)
                ind = ind + 1
            Next

            For i As UInt16 = 0 To 31
                STV_Info.Errores(i) = Comando(ind)
                ind = ind + 1
            Next

            STV_Info.Version = Chr(Comando(ind)) & _
                                Chr(Comando(ind + 1)) & _
                                Chr(Comando(ind + 2)) & _
                                Chr(Comando(ind + 3)) & _
                                Chr(Comando(ind + 4))
            ind = ind + 5

            If Comando(ind) = 0 Then
                STV_Info.Hay_Logo = True
            Else
                STV_Info.Hay_Logo = False
            End If
            ind = ind + 1

            ' The float bytes are big-endian and are reversed for BitConverter on a little-endian
            ' host, so 41 40 00 00 gives 12.0.
            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_12V = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_12V_ = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_75VD = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_75VD_ = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_75VI = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_75VI_ = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_230V = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            _arr(3) = Comando(ind)
            _arr(2) = Comando(ind + 1)
            _arr(1) = Comando(ind + 2)
            _arr(0) = Comando(ind + 3)
            STV_Info.FNTE_ALIM_230I = BitConverter.ToSingle(_arr, 0)
            ind = ind + 4

            STV_Info.Temp_ETX = Comando(ind)
            ind = ind + 1

            STV_Info.State_Fan_ETX = Comando(ind)
            ind = ind + 1

            STV_Info.modAmp(0).Reintentos_Comunicaciones = (Comando(ind) * 256) + Comando(ind + 1)
            ind = ind + 2

            STV_Info.modAmp(1).Reintentos_Comunicaciones = (Comando(ind) * 256) + Comando(ind + 1)
            ind = ind + 2

            STV_Info.DelayArranque = Comando(ind)
            ind = ind + 1
        End If
        Comando = Nothing
        _arr = Nothing

    End Sub

    'Procesa los comandos de LOG que llegan
    Private Sub procesa_STV_Log(ByVal Comando() As Byte)
        On Error Resume Next
        Dim i As Byte
        ' The index starts after the eight-byte header; 8 + 2 * 50 = 108 fits in a Byte.
        Dim index As Byte = 8

        ' Copies the 50 (code, detail) pairs only when bytes 6 and 7 hold 79 and 75; otherwise the
        ' previous log stays.
        If (Comando(6) = 79 And Comando(7) = 75) Then
            For i = 0 To SIZE_LOG_STV - 1
                STV_Info.Log(i, 0) = Comando(index)
                index = index + 1
                STV_Info.Log(i, 1) = Comando(index)
                index = index + 1
            Next
        End If

        Comando = Nothing
    End Sub


    '-----------------------------------

    Private Sub send_Command_STV()
        On Error Resume Next
        ' Only the sender thread calls this method, but the flag still makes a re-entrant call
        ' return at once.
        Static FlagTimer As Boolean = False

        If FlagTimer Then
            Exit Sub
        End If
        FlagTimer = True

        ' Sends only when no frame is in flight, so at most one request is outstanding. Busy stays
        ' True until a matching reply, or the give-up path in tmrTimeOut, clears STV_COMANDO.
        If Not (STV_COMANDO.Busy) And _
            list_Command_STV.Count > 0 Then

            Semaforo_Lista_STV.WaitOne()
            'Enviar el comando al STV
            STV_COMANDO.Busy = True
            ' The frame is copied into STV_COMANDO.Comando, which tmrTimeOut resends and replies
            ' are matched against, before item 1 is removed from the queue.
            ReDim STV_COMANDO.Comando(CInt(list_Command_STV.Item(1).Length - 1))
            System.Buffer.BlockCopy(list_Command_STV.Item(1), 0, STV_COMANDO.Comando, 0, list_Command_STV.Item(1).Length)

            list_Command_STV.Remove(1)
            sckSinc.SendData(STV_COMANDO.Comando)
            ' Started after the send, so the first resend comes TIMEOUT ms later.
            tmrTimeOut.Start()
            Semaforo_Lista_STV.Release()
        Else
            ' Keeps the Main loop from spinning while it is idle or waiting for a reply.
            Thread.Sleep(1)
        End If

        FlagTimer = False
    End Sub

    ''' <summary>
    ''' Queues a GET_INFO frame with no data; procesa_STV_Info parses the reply.
    ''' </summary>
    Private Sub STV_Refresh_Info()
        On Error Resume Next
        Dim COMAND_GET() As Byte
        COMAND_GET = convert_Command_To_STV_Protocol(STV_COMMAND_GET_INFO, UDP_GET, Nothing)
        add_Command_STV(COMAND_GET)
        COMAND_GET = Nothing
    End Sub

    Private Sub STV_Refresh_Log()
        On Error Resume Next
        Dim COMAND_GET() As Byte
        COMAND_GET = convert_Command_To_STV_Protocol(STV_COMMAND_GET_LOG, UDP_GET, Nothing)
        add_Command_STV(COMAND_GET)
        COMAND_GET = Nothing
    End Sub


    ''' <summary>
    ''' Sender thread. It loops until Dispose sets the queue to Nothing. Any exception is swallowed so
    ''' that one failing send does not stop the queue.
    ''' </summary>
    Private Sub Main()
        'Inicialización
        'No tiene que acabar la hebra después de la inicialización
        'Tiene que estar en SIEMPRE, si no hay comandos que enviar
        'en cuanto lleguen los procesará, enviará al puerto =>
        ' A local: a Static one stays set for this object and would end the thread of a later Connect.
        Dim FlagFinishThread As Boolean = False

        'La hebra hay que acabarla
        ' Dispose empties the queue, and that ends the loop. Dispose does not abort the thread:
        ' Thread.Abort could crash Mono inside the On Error Resume Next of send_Command_STV.
        While Not FlagFinishThread AndAlso Not list_Command_STV Is Nothing

            'Enviar comando
            Try
                'Cuando tengamos los mensajes llamado a los métodos asincronos de UDP
                send_Command_STV()

            Catch ex As Threading.ThreadAbortException
                ' An abort raised in this thread ends the loop; every other exception is swallowed
                ' and the loop goes on.
                FlagFinishThread = True
            Catch ex As Exception
                'Si es un procesamiento que falla, squé hacemos?,  nada se sigue la hebra       
            End Try
        End While
    End Sub

    ' Función que compara dos array de bytes, si lo son la devuelve true
    Private Function compare_Byte_Array(ByVal array1() As Byte, ByVal array2() As Byte) As Boolean
        On Error Resume Next
        ' The result is True only when both arrays exist, have the same length and match byte by
        ' byte.
        If (array1 Is Nothing Or array2 Is Nothing) Then
            compare_Byte_Array = False
            Exit Function
        End If

        If (array1.Length <> array2.Length) Then
            compare_Byte_Array = False
            Exit Function
        End If

        Dim i As Integer
        For i = 0 To (array1.Length - 1)
            If (array1(i) <> array2(i)) Then
                Exit For
            End If
        Next
        ' i reaches Length only if no byte differed. Two empty arrays compare equal, because the
        ' loop body never runs and i stays 0.
        If (i = array1.Length) Then
            compare_Byte_Array = True
            Exit Function
        End If
        compare_Byte_Array = False
    End Function

    ''' <summary>
    ''' Frees the in-flight slot. Busy False lets send_Command_STV send the next frame, Comando
    ''' Nothing makes the request handler drop late replies, and nIntentos 0 restarts the retry
    ''' count.
    ''' </summary>
    Private Sub clear_STV_COMMAND()
        On Error Resume Next
        STV_COMANDO.Comando = Nothing
        STV_COMANDO.Busy = False
        STV_COMANDO.nIntentos = 0
    End Sub

    'Función que formatea byte array pasados a comandos correctos de STV
    ' param[in] command, in tipo RW, in cadena de bytes
    ' param[out] comando de stvenviarle por el puerto
    Private Function convert_Command_To_STV_Protocol(ByVal Command As UInt16, ByVal RW As Byte, ByVal Param() As Byte) As Byte()
        ' Example: SET_AMP_GAIN (65534) with data 02 01 EC gives 00 03 FF FE 02 F1 02 01 EC, where
        ' F1 is (0 + 3 + 255 + 254 + 2 + 2 + 1 + 236) Mod 256 = 753 Mod 256 = 241. With Param
        ' Nothing the result is the six header bytes alone.
        On Error Resume Next
        Dim comando_byte(5) As Byte
        Dim Trama As New sSTV_Protocolo
        Dim Size_byte() As Byte
        Dim Command_byte() As Byte
        Dim CheckSum As UInt64
        Dim Buffer_Param() As Byte
        Dim res() As Byte

        Dim i As Integer

        ' Size counts only the data bytes.
        Trama.Size = 0
        If Not (Param Is Nothing) Then
            Trama.Size += Param.Length
        End If
        Trama.Command = Command
        Trama.RW = RW


        'Convertir size a byte array y con esot calculamos el checksum 
        Command_byte = BitConverter.GetBytes(Command)
        Array.Reverse(Command_byte)

        Size_byte = BitConverter.GetBytes(Trama.Size)
        Array.Reverse(Size_byte)

        ' The checksum sums every header byte except itself, plus all data bytes, and is reduced
        ' Mod 256 below.
        CheckSum = Size_byte(0)
        CheckSum = CheckSum + Size_byte(1)
        CheckSum = CheckSum + Command_byte(0)
        CheckSum = CheckSum + Command_byte(1)
        CheckSum = CheckSum + (Trama.RW)

        'Obtener de los parámetros el datos y calcular CheckSum
        If Not (Param Is Nothing) Then
            Trama.Data = Param
            For i = 0 To Param.Length - 1
                CheckSum = CheckSum + (Trama.Data(i))
            Next
        End If
        CheckSum = CheckSum Mod 256
        Trama.CheckSum = CheckSum


        'Pasar struct a byte array como va el comando
        'Primero 2 bytes de tamaño, siguiente 2 bytes para el comando
        'a continuación 1 byte de RW y 1 byte de CHECKSUM
        comando_byte(0) = Size_byte(0) 'Primer byte de tamaño 
        comando_byte(1) = Size_byte(1) 'Segundo byte de tamaño 
        comando_byte(2) = Command_byte(0) 'Primer byte de comando
        comando_byte(3) = Command_byte(1) 'Segundo byte de comando
        comando_byte(4) = Trama.RW  'Byte de RW 
        comando_byte(5) = Trama.CheckSum  'Byte de CHECKSUM

        'Si hay datos adicionales los añadimos
        If Not (Param Is Nothing) Then
            ReDim Buffer_Param(comando_byte.Length + Param.Length - 1)
            System.Buffer.BlockCopy(comando_byte, 0, Buffer_Param, 0, comando_byte.Length)
            System.Buffer.BlockCopy(Param, 0, Buffer_Param, comando_byte.Length, Param.Length)
            res = Buffer_Param
            Buffer_Param = Nothing
        Else
            res = comando_byte
        End If

        comando_byte = Nothing
        Trama = Nothing
        Command_byte = Nothing
        Size_byte = Nothing
        Return res
    End Function

    ''' <summary>
    ''' Queues a frame so that only the newest frame of each command code stays pending. Walking
    ''' from the end, it removes every frame equal to the new one, remembering the highest index
    ''' among them, and every other frame with the same code. Example: [A, B, X, C], with X equal to
    ''' the new frame and C of another code, gives [A, B, new, C]. If C had the same code, C is
    ''' removed too and the new frame is appended, giving [A, B, new].
    ''' </summary>
    Private Sub add_Command_STV(ByVal command() As Byte)
        On Error GoTo error_handle
        Dim i As Integer
        Dim valid_index As Integer = 0

        Semaforo_Lista_STV.WaitOne()

        Dim tmp_list_count As Integer = list_Command_STV.Count
        If tmp_list_count > 0 Then
            ' Walking backwards keeps the indexes still to be visited valid after each Remove.
            For i = tmp_list_count To 1 Step -1
                If compare_Byte_Array(list_Command_STV.Item(i), command) = True Then
                    list_Command_STV.Remove(i)
                    If valid_index = 0 Then
                        valid_index = i
                    End If
                Else
                    'Comparar bytes del comando
                    If (list_Command_STV.Item(i)(2) = command(2) And list_Command_STV.Item(i)(3) = command(3)) Then
                        list_Command_STV.Remove(i)
                    End If
                End If
            Next
        End If

' An error during the scan jumps here, so the new frame is still queued and the semaphore
' released.
error_handle:
        ' Add with a Before index puts the new frame where the removed equal frame was, provided
        ' that index still exists after the removals.
        If valid_index <> 0 And _
            list_Command_STV.Count >= valid_index Then
            list_Command_STV.Add(command, , valid_index)
        Else
            list_Command_STV.Add(command)
        End If
        Semaforo_Lista_STV.Release()
    End Sub

    ''' <summary>
    ''' Works like add_Command_STV, but a pending frame with the same code is removed only when it
    ''' is nine bytes long and matches both the channel (byte 6) and input/output (byte 7). Example:
    ''' with gains pending for channel 1 input and channel 1 output, a new channel 1 input gain
    ''' replaces only the first.
    ''' </summary>
    Private Sub add_Command_STV_Gain(ByVal command() As Byte)
        On Error GoTo error_handle
        Dim i As Integer
        Dim valid_index As Integer = 0

        Semaforo_Lista_STV.WaitOne()

        Dim tmp_list_count As Integer = list_Command_STV.Count
        Dim tmp_Command() As Byte
        If tmp_list_count > 0 Then
            For i = tmp_list_count To 1 Step -1
                If compare_Byte_Array(list_Command_STV.Item(i), command) = True Then
                    list_Command_STV.Remove(i)
                    If valid_index = 0 Then
                        valid_index = i
                    End If
                Else
                    'Comparar bytes del comando y del canal
                    tmp_Command = list_Command_STV.Item(i)
                    If tmp_Command.Length = 9 Then
                        If (list_Command_STV.Item(i)(2) = command(2) And _
                            list_Command_STV.Item(i)(3) = command(3) And _
                            list_Command_STV.Item(i)(6) = command(6) And _
                            list_Command_STV.Item(i)(7) = command(7)) Then
                            list_Command_STV.Remove(i)
                        End If
                    End If
                End If
            Next
        End If

error_handle:
        If valid_index <> 0 And _
           list_Command_STV.Count >= valid_index Then
            list_Command_STV.Add(command, , valid_index)
        Else
            list_Command_STV.Add(command)
        End If

        Semaforo_Lista_STV.Release()
    End Sub

    ''' <summary>
    ''' Works like add_Command_STV, but a pending frame with the same code is removed only when its
    ''' first data byte (byte 6, the channel) matches. Frames for different channels therefore stay
    ''' queued side by side.
    ''' </summary>
    Private Sub add_Command_STV_Channel(ByVal command() As Byte)
        On Error GoTo error_handle
        Dim i As Integer
        Dim valid_index As Integer = 0

        Semaforo_Lista_STV.WaitOne()

        Dim tmp_list_count As Integer = list_Command_STV.Count
        Dim tmp_Command() As Byte
        If tmp_list_count > 0 Then
            For i = tmp_list_count To 1 Step -1
                If compare_Byte_Array(list_Command_STV.Item(i), command) = True Then
                    list_Command_STV.Remove(i)
                    If valid_index = 0 Then
                        valid_index = i
                    End If
                Else
                    'Comparar bytes del comando y del canal
                    tmp_Command = list_Command_STV.Item(i)
                    ' The frame must be longer than the six-byte header so that byte 6 exists.
                    If tmp_Command.Length > 6 Then
                        If (list_Command_STV.Item(i)(2) = command(2) And _
                            list_Command_STV.Item(i)(3) = command(3) And _
                            list_Command_STV.Item(i)(6) = command(6)) Then
                            list_Command_STV.Remove(i)
                        End If
                    End If
                End If
            Next
        End If

error_handle:
        If valid_index <> 0 And _
           list_Command_STV.Count >= valid_index Then
            list_Command_STV.Add(command, , valid_index)
        Else
            list_Command_STV.Add(command)
        End If

        Semaforo_Lista_STV.Release()
    End Sub

    'Función que comprueba que el comando está bien. El checksum correcto y número de bytes
    Private Function check_STV_CheckSum(ByVal Command() As Byte) As Boolean
        ' Validates a received frame. It sums bytes 0-4 and 6-7, skipping the checksum in byte 5,
        ' plus the data bytes after the eight-byte header, then compares the sum Mod 256 with byte
        ' 5. Example: header 0, 0, 0, 1, 1, cs, 79, 75 with no data needs cs = (1 + 1 + 79 + 75)
        ' Mod 256 = 156.
        On Error Resume Next

        Dim data As UInt16
        Dim CheckSum As Long
        Dim cont As UInt16
        Dim CheckSumValid As Byte = Command(5)
        data = (Command(0) * 256) + Command(1)

        'Calculo checksum
        'Cabecera
        CheckSum = Command(0)
        CheckSum = CheckSum + Command(1)
        CheckSum = CheckSum + Command(2)
        CheckSum = CheckSum + Command(3)
        CheckSum = CheckSum + Command(4)
        CheckSum = CheckSum + Command(6)
        CheckSum = CheckSum + Command(7)

        'Añadir el códio binario de cada byte del comando
        If data Then
            For cont = 0 To data - 1
                CheckSum = CheckSum + Command(8 + cont)
            Next
        End If

        If CheckSumValid = (CheckSum Mod 256) Then
            Return True
        Else
            Return False
        End If

    End Function

    'Conversiones entre tipos
    Private Function myCByte(ByVal a As Boolean) As Byte
        ' True is sent as 1 and False as 0.
        On Error Resume Next
        If a Then Return CByte(1)
        Return CByte(0)
    End Function

    Private Function myCByte(ByVal a As SByte) As Byte
        ' Two's complement as a byte, so -5 becomes 251.
        On Error Resume Next
        If a < 0 Then
            Return CByte(256 + a)
        End If
        Return CByte(a)
    End Function

    Private Function myCUShort(ByVal a As Short) As UInt16
        ' Two's complement as a UInt16, so -1 becomes 65535.
        On Error Resume Next
        If a < 0 Then
            Return CUShort(65536 + a)
        End If
        Return CUShort(a)
    End Function

    Private Function myCSByte(ByVal a As Byte) As SByte
        ' The reverse of the SByte form, so 200 becomes -56.
        On Error Resume Next
        If a > 127 Then
            Return CSByte(a - 256)
        End If
        Return CSByte(a)
    End Function

    Private Function myCShort(ByVal a As UInt16) As Short
        ' 65336 becomes -200.
        On Error Resume Next
        If a > 32767 Then
            Return CShort(a - 65536)
        End If
        Return CShort(a)
    End Function

    Private Function bytesToUInt32(ByVal Array() As Byte, ByVal Offset As Integer) As UInt32
        ' Four big-endian bytes at Offset; returns 0 when the array is Nothing or too short. Bytes
        ' 00 00 01 00 give 256.
        On Error Resume Next
        Dim res As UInt32 = 0
        Dim buffer(3) As Byte

        If Array Is Nothing Then Return res
        If Array.Length < Offset + 4 Then Return res
        System.Buffer.BlockCopy(Array, Offset, buffer, 0, 4)
        System.Array.Reverse(buffer)
        res = BitConverter.ToUInt32(buffer, 0)

        buffer = Nothing
        Return res
    End Function

    Private Function bytesToUInt16(ByVal Array() As Byte, ByVal Offset As Integer) As Short
        On Error Resume Next
        Dim res As Short = 0
        Dim buffer(1) As Byte

        If Array Is Nothing Then Return res
        If Array.Length < Offset + 2 Then Return res
        System.Buffer.BlockCopy(Array, Offset, buffer, 0, 2)
        System.Array.Reverse(buffer)
        res = BitConverter.ToInt16(buffer, 0)

        buffer = Nothing
        Return res
    End Function

    Private Function bytesToInt16(ByVal Array() As Byte, ByVal Offset As Integer) As Short
        ' Two big-endian signed bytes at Offset; returns 0 when the array is Nothing or too short.
        ' Bytes FF D8 give -40.
        On Error Resume Next
        Dim res As Short = 0
        Dim buffer(1) As Byte

        If Array Is Nothing Then Return res
        If Array.Length < Offset + 2 Then Return res
        System.Buffer.BlockCopy(Array, Offset, buffer, 0, 2)
        System.Array.Reverse(buffer)
        res = BitConverter.ToInt16(buffer, 0)

        buffer = Nothing
        Return res
    End Function

    Private Function bytesToSingle(ByVal Array() As Byte, ByVal Offset As Integer) As Single
        On Error Resume Next
        Dim res As UInt32 = 0
        Dim buffer(3) As Byte

        If Array Is Nothing Then Return res
        If Array.Length < Offset + 4 Then Return res
        System.Buffer.BlockCopy(Array, Offset, buffer, 0, 4)
        System.Array.Reverse(buffer)
        res = BitConverter.ToSingle(buffer, 0)

        buffer = Nothing
        Return res
    End Function

    'Convertir canal del que se habla en CobraNet 1, 2 se puede meter llao 3
    Private Function get_CM2_State_By_Channel(ByVal channel As Byte, ByRef addr_bundle As UInt16, ByRef input_ch As Byte) As Byte
        On Error Resume Next
        ' Finds a channel's CobraNet source. It takes ucCM2_Salida(channel - 1) - 9 and searches
        ' RX sub-map rows 0 to num_canales - 1 for that value plus 33. The first hit gives
        ' input_ch (column + 1) and addr_bundle (usCM2_RxBundle of that row). Example: Salida(0) =
        ' 10 gives 1, so 34 is sought, and RxSubMap(2, 3) = 34 yields input_ch 4 and RxBundle(2).
        ' For a channel out of range it returns STV_ERR_GENERICO and leaves the outputs unchanged.
        If channel < 1 Or channel > STV_Info.num_canales Then Return STV_ERR_GENERICO
        addr_bundle = 0
        input_ch = 0

        ' When the output byte is below 9 the code is negative and both outputs stay 0.
        Dim stv_CM2 As SByte = STV_Info.ucCM2_Salida(channel - 1) - 9
        If stv_CM2 < 0 Then Return STV_ERR_GENERICO

        Dim i, j As Integer
        For i = 0 To CInt(STV_Info.num_canales - 1)
            For j = 0 To 7
                If STV_Info.ucCM2_RxSubMap(i, j) = (stv_CM2 + 33) Then
                    input_ch = CByte(j + 1)
                    addr_bundle = STV_Info.usCM2_RxBundle(i)
                    'Asignar las compartarivas
                    j = 10
                End If
            Next
            ' Next has already stepped j past the mark of 10.
            If j > 10 Then
                Exit For
            End If
        Next

        Return STV_ERR_OK
    End Function

    'Función que devuelve el bytearray para hacer el strcmp
    Private Function StrToByteArray(ByVal str As String) As Byte()
        On Error Resume Next
        ' UTF-8, so a character outside ASCII takes more than one byte.
        Dim encoding As New System.Text.UTF8Encoding()
        Return encoding.GetBytes(str)
    End Function

#End Region

End Class
