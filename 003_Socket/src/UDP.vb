Imports System.Net.Sockets
Imports System.Text
Imports System.Net
Imports System.Threading

<ComClass()> _
Public Class UDP

    Public Event DataArrival(ByVal bytesTotal As UShort)

    Public Property LocalPort() As Integer
        Get
            On Error Resume Next
            LocalPort = LocalPoint.Port
        End Get
        Set(ByVal value As Integer)
            On Error Resume Next
            LocalPoint.Port = value
        End Set
    End Property

    Public Property RemoteHost() As String
        Get
            On Error Resume Next
            RemoteHost = RemotePoint.Address.ToString()
        End Get
        Set(ByVal value As String)
            ' An address that does not parse throws, so sends never go to the previous one.
            RemotePoint.Address = IPAddress.Parse(Trim(value))
        End Set
    End Property

    Public Property RemotePort() As Integer
        Get
            On Error Resume Next
            RemotePort = RemotePoint.Port
        End Get
        Set(ByVal value As Integer)
            On Error Resume Next
            RemotePoint.Port = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        On Error Resume Next
        sckUDP = New System.Net.Sockets.Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
    End Sub

    Public Sub SendData(ByVal Data As String)
        On Error Resume Next
        ' Characters outside ASCII are sent as '?'.
        Dim EnvioBuffer() As Byte = Encoding.ASCII.GetBytes(Data)
        sckUDP.SendTo(EnvioBuffer, EnvioBuffer.Length, SocketFlags.None, RemotePoint)
        EnvioBuffer = Nothing
    End Sub

    Public Sub SendData(ByVal Data() As Byte)
        On Error Resume Next
        If Not Data Is Nothing Then sckUDP.SendTo(Data, Data.Length, SocketFlags.None, RemotePoint)
    End Sub

    Public Sub GetData(ByRef Data As String)
        On Error Resume Next
        Data = Encoding.ASCII.GetString(BufferUDP, 0, tamBufferUDP)
        tamBufferUDP = 0
    End Sub

    Public Sub GetData(ByRef Data() As Byte)
        On Error Resume Next
        ' Data must already hold at least tamBufferUDP bytes; otherwise the copy error is skipped
        ' and the count still resets.
        Buffer.BlockCopy(BufferUDP, 0, Data, 0, tamBufferUDP)
        tamBufferUDP = 0
    End Sub

    Public Sub Bind()
        ' A bind that fails throws to the caller, and no listener starts on the unbound socket.
        sckUDP.Bind(LocalPoint)
        If listenerThread Is Nothing Then
            ' A background thread, so a listener left running does not keep the process alive.
            listenerThread = New Thread(AddressOf listener)
            listenerThread.IsBackground = True
            listenerThread.Start()
        End If
    End Sub

    Public Sub Close()
        On Error Resume Next
        ' Fin ends the listener loop once the closed socket wakes it; Thread.Abort is not used, as it
        ' can crash Mono.
        Fin = True
        Thread.Sleep(50)
        sckUDP.Shutdown(SocketShutdown.Both)
        sckUDP.Close()
        sckUDP = Nothing
        RemotePoint = Nothing
        LocalPoint = Nothing
        listenerThread = Nothing
    End Sub

    Private Sub listener()
        ' An upper bound of 1500 gives 1501 bytes; a larger datagram fails ReceiveFrom and is
        ' dropped by the general Catch.
        Dim Recibido(MaxBufferSize) As Byte
        Static Terminar As Boolean = False
        Dim Bytes As Integer
        While Not Terminar And Not Fin
            Try
                Thread.Sleep(1)
                ' ReceiveFrom overwrites RemotePoint with the sender's address, so RemoteHost,
                ' RemotePort and later SendData calls follow the source of the last datagram.
                Bytes = sckUDP.ReceiveFrom(Recibido, RemotePoint)
                If Bytes > 0 Then
                    tamBufferUDP = CUShort(Bytes)
                    ' BufferUDP now refers to the receive array itself, so its content holds only
                    ' until the next datagram arrives; read it inside DataArrival.
                    BufferUDP = Recibido
                    ' Raised on the listener thread, not on the caller's thread.
                    RaiseEvent DataArrival(tamBufferUDP)
                End If
            Catch ex As ThreadAbortException
                Terminar = True
            Catch ex As Exception
            End Try
        End While
    End Sub

    Private Const MaxBufferSize As UShort = 1500
    Private BufferUDP(MaxBufferSize) As Byte
    Private sckUDP As System.Net.Sockets.Socket
    Private listenerThread As Thread
    Private RemotePoint As New IPEndPoint(IPAddress.Any, 0)
    Private LocalPoint As New IPEndPoint(IPAddress.Any, 0)
    Private Fin As Boolean = False
    Private tamBufferUDP As UShort = 0
End Class
