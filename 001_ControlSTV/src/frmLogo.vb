Imports System.ComponentModel
Imports System.Resources

Public Class frmLogo
    Public fichero As String
    Public todos As Boolean
    Public logook As Boolean
    ''' <summary>
    ''' Filled by procesaFicheroLogo and sized for the 128x64 one-bit logo, which is 1024 bytes.
    ''' </summary>
    Public byteslogo(1023) As Byte   '1024 = 32*32

    Dim rm As New ResourceManager("ControlSTV.Textos", GetType(frmLogo).Assembly)

    Private Sub frmLogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each load starts invalid, so an earlier success does not carry over.
        logook = False
    End Sub

    Private Sub btnBuscarLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarLogo.Click
        ofdLogo.Multiselect = False
        ofdLogo.FileName = ""
        ofdLogo.DefaultExt = "bmp"
        ofdLogo.Filter = rm.GetString("BmpFileFilter", System.Globalization.CultureInfo.CurrentCulture)
        ofdLogo.ShowDialog()
    End Sub

    Private Sub ofdLogo_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdLogo.FileOk
        Dim cld As OpenFileDialog
        Dim retorno As Byte
        ' Any exception is swallowed here, so logook and the preview keep whatever values they had
        ' before the failure.
        Try
            cld = sender
            tbxRutaLogo.Text = cld.FileName
            ' byteslogo is filled in place, and only the return code decides between preview and
            ' rejection.
            retorno = frmControlSTV.procesaFicheroLogo(tbxRutaLogo.Text, byteslogo)
            pbxLogo.Image.Dispose()
            If (tbxRutaLogo.Text <> "") And (retorno = frmControlSTV.E_BMP_OK) Then
                pbxLogo.Image = New Bitmap(tbxRutaLogo.Text)
                logook = True
            Else
                pbxLogo.Image = My.Resources.prohibido
                logook = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' OK is returned even when logook is False, so the caller must check logook itself.
    ''' </summary>
    Private Sub btnCargarLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargarLogo.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        fichero = tbxRutaLogo.Text
        todos = rbtLogoTodos.Checked
        Me.Close()
    End Sub

End Class
