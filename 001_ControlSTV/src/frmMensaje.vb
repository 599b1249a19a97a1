Imports System.Windows.Forms

Public Class frmMensaje
    Public Sub New(ByVal msj As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        lblMsj.Text = msj
    End Sub

    ''' <summary>
    ''' Changes the text of a window that is already shown, without creating a new one.
    ''' </summary>
    Public Sub cambiaMensaje(msj As String)
        lblMsj.Text = msj
    End Sub


End Class
