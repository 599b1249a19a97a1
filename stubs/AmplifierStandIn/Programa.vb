'
' STAND-IN for the STV amplifier (a device): serves one Amplificador at the address given on the
' command line. UDP 60000 answers the frames of STV_DLL.STV, UDP 61000 its keep-alive, and HTTP 80
' takes frmBootLoader's firmware uploads and shows a status page. With --bootloader it stands for a
' unit with a blank bootloader: no UDP answers and the "ColdFire-BootLoader" page, until /HS.bin comes.
'
'   mono AmplifierStandIn.exe IP [--model 1-5] [--log code:detail,...] [--error index:value,...]
'                                [--version X.Y.Z] [--bootloader]
'
Imports System.Net.Sockets

''' <summary>
''' Main parses the arguments into one Amplificador; any bad or missing argument prints the usage
''' line and exits with code 2. Two background threads then loop on UDP 60000 and 61000, passing
''' each frame to amp.Atender or KeepAlive and sending back any non-null reply. Meanwhile a timer
''' calls amp.Muestrear every 200 ms and the main thread serves HTTP forever. The shared bootloader
''' flag makes both UDP loops drop every frame until a POST to /HS.bin clears it. Each upload adds a
''' line to recibidos under a lock, which the status page lists, and a malformed upload gets status
''' 400.
''' </summary>
Module Programa

    Private Const USO As String = "usage: mono AmplifierStandIn.exe IP [--model 1-5] [--log code:detail,...] [--error index:value,...] [--version X.Y.Z] [--bootloader]"

    Private amp As Amplificador
    Private ip As IPAddress
    Private bootloader As Boolean = False
    Private recibidos As New List(Of String)
    Private muestreo As Timer

    Sub Main(ByVal args() As String)
        Dim modelo As Byte = 5, version As String = "1.2.3"
        Dim logs As New List(Of String), errores As New List(Of String)
        Try
            ip = IPAddress.Parse(args(0))
            Dim i As Integer = 1
            While i < args.Length
                Select Case args(i)
                    Case "--bootloader" : bootloader = True
                    Case "--model" : i += 1 : modelo = CByte(args(i))
                    Case "--version" : i += 1 : version = args(i)
                    Case "--log" : i += 1 : logs.AddRange(args(i).Split(","c))
                    Case "--error" : i += 1 : errores.AddRange(args(i).Split(","c))
                    Case Else : Throw New ArgumentException(args(i))
                End Select
                i += 1
            End While
            amp = New Amplificador(modelo, version)
            For Each par As String In logs
                amp.AgregarLog(CByte(par.Split(":"c)(0)), CByte(par.Split(":"c)(1)))
            Next
            For Each par As String In errores
                amp.PonError(CInt(par.Split(":"c)(0)), CByte(par.Split(":"c)(1)))
            Next
        Catch ex As Exception
            Console.Error.WriteLine(USO)
            Environment.Exit(2)
        End Try

        Dim http As New HttpListener()
        http.Prefixes.Add("http://" & ip.ToString() & ":80/")
        http.Start()
        Dim sinc As New UdpClient(New IPEndPoint(ip, 60000))
        Dim asinc As New UdpClient(New IPEndPoint(ip, 61000))
        Dim hiloSinc As New Thread(Sub() Escuchar(sinc, AddressOf amp.Atender)) With {.IsBackground = True}
        Dim hiloAsinc As New Thread(Sub() Escuchar(asinc, AddressOf KeepAlive)) With {.IsBackground = True}
        hiloSinc.Start()
        hiloAsinc.Start()
        muestreo = New Timer(AddressOf amp.Muestrear, Nothing, 200, 200)
        Console.WriteLine("Amplifier stand-in " & amp.Descripcion() & " at " & ip.ToString() & If(bootloader, " (blank bootloader)", "") & ": UDP 60000, 61000, HTTP 80")
        Servir(http)
    End Sub

    Private Sub Escuchar(ByVal udp As UdpClient, ByVal atender As Func(Of Byte(), Byte()))
        Dim remoto As New IPEndPoint(IPAddress.Any, 0)
        Do
            Try
                Dim trama() As Byte = udp.Receive(remoto)
                If bootloader Then Continue Do
                Dim respuesta() As Byte = atender(trama)
                If respuesta IsNot Nothing Then udp.Send(respuesta, respuesta.Length, remoto)
            Catch ex As SocketException
            End Try
        Loop
    End Sub

    ''' <summary>Port 61000: each SET_ASINC gets a valid frame back (status 79 75, no payload).</summary>
    Private Function KeepAlive(ByVal trama() As Byte) As Byte()
        Dim comando As Integer, datos() As Byte = Nothing
        If Amplificador.LeerTrama(trama, comando, datos) AndAlso comando = Amplificador.SET_ASINC Then
            Return Amplificador.Respuesta(trama, New Byte() {})
        End If
        Return Nothing
    End Function

    Private Sub Servir(ByVal http As HttpListener)
        Do
            Dim ctx As HttpListenerContext = http.GetContext()
            Try
                Dim ruta As String = ctx.Request.Url.AbsolutePath
                Dim pagina As String
                If ctx.Request.HttpMethod = "POST" AndAlso (ruta = "/HS.bin" OrElse ruta = "/HI.bin" OrElse ruta = "/HX.bin") Then
                    pagina = Recibir(ctx.Request, ruta)
                ElseIf ctx.Request.HttpMethod = "GET" AndAlso ruta = "/" Then
                    pagina = Estado()
                Else
                    ctx.Response.StatusCode = 404
                    pagina = "<html><body>Not found</body></html>"
                End If
                Dim b() As Byte = Encoding.UTF8.GetBytes(pagina)
                ctx.Response.ContentType = "text/html; charset=utf-8"
                ctx.Response.ContentLength64 = b.Length
                ctx.Response.OutputStream.Write(b, 0, b.Length)
            Catch ex As Exception
                ctx.Response.StatusCode = 400
            End Try
            ctx.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' The multipart body of ChilkatUpload.BlockingUpload: the file's name in Content-Disposition, its
    ''' bytes from the blank line up to CRLF and the boundary. /HS.bin ends the bootloader state.
    ''' </summary>
    Private Function Recibir(ByVal peticion As HttpListenerRequest, ByVal ruta As String) As String
        Dim cuerpo As New MemoryStream()
        peticion.InputStream.CopyTo(cuerpo)
        ' Latin-1 maps each byte to one character, so string positions are byte positions.
        Dim texto As String = Encoding.GetEncoding(28591).GetString(cuerpo.ToArray())
        Dim limite As String = "--" & peticion.ContentType.Substring(peticion.ContentType.IndexOf("boundary=") + 9).Trim(""""c)
        Dim p As Integer = texto.IndexOf("filename=""") + 10
        Dim nombre As String = texto.Substring(p, texto.IndexOf(""""c, p) - p)
        Dim desde As Integer = texto.IndexOf(vbCrLf & vbCrLf, p) + 4
        Dim tam As Integer = texto.IndexOf(vbCrLf & limite, desde) - desde
        If p < 10 Or desde < 4 Or tam < 0 Then Throw New InvalidDataException()
        Dim linea As String = ruta & ": " & nombre & ", " & tam & " bytes"
        Console.WriteLine("Received " & linea)
        SyncLock recibidos
            recibidos.Add(linea)
        End SyncLock
        If ruta = "/HS.bin" Then bootloader = False
        Return "<html><body><p>" & linea & "</p><p>Actualizaci&oacute;n Correcta</p></body></html>"
    End Function

    Private Function Estado() As String
        If bootloader Then
            Return "<html><head><title>ColdFire-BootLoader</title></head><body><h1>ColdFire-BootLoader</h1><p>" & ip.ToString() & ": waiting for /HS.bin</p></body></html>"
        End If
        Dim lista As String = ""
        SyncLock recibidos
            For Each linea As String In recibidos
                lista &= "<li>" & linea & "</li>"
            Next
        End SyncLock
        Return "<html><head><title>STV " & ip.ToString() & "</title></head><body><h1>" & amp.Descripcion() & "</h1><p>" & ip.ToString() & "</p><p>Files received:</p><ul>" & lista & "</ul></body></html>"
    End Function

End Module
