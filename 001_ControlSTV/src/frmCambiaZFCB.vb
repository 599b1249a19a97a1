''' <summary>
''' A modal dialog edits one zone name, source name, CobraNet channel or CobraNet bundle for a given
''' channel. The caller reads valor after DialogResult OK.
''' </summary>
Public Class frmCambiaZFCB

    ''' <summary>
    ''' Stays empty unless Accept is pressed, so a cancelled dialog yields "".
    ''' </summary>
    Public ReadOnly Property valor As Object
        Get
            Return nuevoValorZFCB
        End Get
    End Property

    Private nuevoValorZFCB As String = ""
    Public Sub New(ByVal zfcb As Byte, ByVal ch As Byte, ByVal nActual As String)
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        lblAccion.Text = "Nuevo "

        '-- asignamos el tipo
        If zfcb = 0 Then
            lblAccion.Text += "nombre de zona"
        ElseIf zfcb = 1 Then
            lblAccion.Text += "nombre de fuente"
        ElseIf zfcb = 2 Then
            lblAccion.Text += "canal CobraNet"
        ElseIf zfcb = 3 Then
            lblAccion.Text += "bundle CobraNet"
        End If
        lblAccion.Text &= " para el canal " & ch

        '-- asignamos el valor actual en la caja
        tbxValorZFCB.Text = nActual

    End Sub
    Private Sub btnAceptarZFCB_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptarZFCB.Click
        nuevoValorZFCB = tbxValorZFCB.Text
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Selecting the current text lets typing replace it at once.
    ''' </summary>
    Private Sub frmCambiaZFCB_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        tbxValorZFCB.SelectAll()
        tbxValorZFCB.Focus()
    End Sub

    Private Sub frmCambiaZFCB_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
