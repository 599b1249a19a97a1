'
' STAND-IN: a small replacement for the upload component that frmBootLoader.enviaPorCGI uses,
' which no package registry serves. Only the members the program calls: it sends the referenced
' files as one multipart/form-data HTTP POST to Hostname & Path and keeps the answer.
'
Public Class ChilkatUpload

    Public Property Hostname As String = ""
    Public Property Path As String = ""
    Public Property ResponseBody As Byte() = New Byte() {}

    ' Field name and local path of each file to send; a name given again replaces its file.
    Private ReadOnly archivos As New Dictionary(Of String, String)

    Public Sub AddFileReference(ByVal name As String, ByVal filePath As String)
        archivos(name) = filePath
    End Sub

    ''' <summary>Returns 1 when the server took the upload (HTTP 2xx), 0 otherwise.</summary>
    Public Function BlockingUpload() As Integer
        Dim limite As String = "----stv" & DateTime.Now.Ticks.ToString("x")
        Try
            Dim cuerpo As New MemoryStream()
            For Each archivo In archivos
                Dim cabecera As String = "--" & limite & vbCrLf &
                    "Content-Disposition: form-data; name=""" & archivo.Key & """; filename=""" & System.IO.Path.GetFileName(archivo.Value) & """" & vbCrLf &
                    "Content-Type: application/octet-stream" & vbCrLf & vbCrLf
                Escribe(cuerpo, Encoding.ASCII.GetBytes(cabecera))
                Escribe(cuerpo, File.ReadAllBytes(archivo.Value))
                Escribe(cuerpo, Encoding.ASCII.GetBytes(vbCrLf))
            Next
            Escribe(cuerpo, Encoding.ASCII.GetBytes("--" & limite & "--" & vbCrLf))

            Dim peticion As HttpWebRequest = CType(WebRequest.Create(Hostname & Path), HttpWebRequest)
            peticion.Method = "POST"
            peticion.ContentType = "multipart/form-data; boundary=" & limite
            peticion.ContentLength = cuerpo.Length
            Using salida As Stream = peticion.GetRequestStream()
                cuerpo.WriteTo(salida)
            End Using
            Using respuesta As HttpWebResponse = CType(peticion.GetResponse(), HttpWebResponse), lector As New MemoryStream()
                respuesta.GetResponseStream().CopyTo(lector)
                ResponseBody = lector.ToArray()
            End Using
            Return 1
        Catch ex As Exception
            ResponseBody = New Byte() {}
            Return 0
        End Try
    End Function

    Private Shared Sub Escribe(ByVal destino As Stream, ByVal datos As Byte())
        destino.Write(datos, 0, datos.Length)
    End Sub

End Class
