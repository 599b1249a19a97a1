' Opens a visible Calc spreadsheet through the OpenOffice COM bridge when the form loads, and a
' timer keeps a connection indicator current. The constructor stores the device object, model, IP
' and module count, which Load puts on screen. Each tmrConexion tick blinks the indicator and sets
' the start and stop buttons from two facts: whether both device connections are up, and whether
' tmrPregunta is running. On close, both timers stop before the document is closed and the
' references are set to Nothing.
Imports STV_DLL
Imports System.Threading


Partial Public Class frmSensadoModulos2
    Inherits System.Windows.Forms.Form


    Public Sub New(ByVal eq As STV_DLL.STV, ByVal modelo As String, ByVal ipstv As String, ByVal nmods As Byte)
        MyBase.New()

        InitializeComponent()

        STV = eq
        stv_equipo = modelo
        stv_ip = ipstv
        stv_modulos = nmods

    End Sub

    Private Sub frmSensadoModulos2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The timers stop first so that no tick runs after STV is set to Nothing below.
        tmrConexion.Stop()
        tmrPregunta.Stop()
        Try
            ' Any error is swallowed, for example when the user has already closed the Calc
            ' window.
            OO_Document.close(True)
        Catch ex As Exception

        End Try

        OO_Seleccion = Nothing
        OO_Hoja = Nothing
        OO_Document = Nothing
        OO_Desktop = Nothing
        OO_ServiceManager = Nothing
        STV = Nothing
    End Sub

    Private Sub frmSensadoModulos2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Propiedades(1) As Object

        ' With fewer than two modules, the second module option cannot be picked.
        If stv_modulos < 2 Then rbtMod2.Enabled = False

        tbxEquipo.Text = stv_equipo
        tbxIP.Text = stv_ip

        ' create the OpenOffice.org ServiceManager
        OO_ServiceManager = CreateObject("com.sun.star.ServiceManager")
        ' Create the Desktop
        OO_Desktop = OO_ServiceManager.createInstance("com.sun.star.frame.Desktop")
        Propiedades(0) = OO_ServiceManager.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        ' Hidden=False keeps the new Calc window on screen.
        Propiedades(0).Name = ("Hidden")
        Propiedades(0).Value = False
        ' Open a new document
        OO_Document = OO_Desktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, Propiedades)

        Dim sheets = OO_Document.getSheets()
        Dim funcas = sheets.getByIndex(0)

        OO_Document.getCurrentController().getFrame().getContainerWindow().setVisible(True)
        OO_Document.getCurrentController().getFrame().getComponentWindow().setVisible(True)

        ' Each pass re-reads the active sheet and removes it, until exactly one sheet is left;
        ' that sheet is then renamed.
        While OO_Document.getSheets().getCount() > 1
            Dim hojas As Object
            Dim hojaActiva As Object

            hojaActiva = OO_Document.getCurrentController().getActiveSheet()
            hojas = OO_Document.getSheets()
            Dim sSheetName As String = hojaActiva.getName()
            hojas.removeByName(sSheetName)
        End While

        Dim oSheet = OO_Document.getCurrentController().getActiveSheet()

        oSheet.setName("Análisis")


    End Sub

    Private Sub tmrConexion_Tick(sender As Object, e As EventArgs) Handles tmrConexion.Tick

        ' Static keeps the blink phase between ticks, so the label alternates on each tick. While
        ' tmrPregunta runs it switches between OrangeRed "REC" and DarkSeaGreen; otherwise between
        ' GreenYellow and DarkSeaGreen.
        Static parpadeo As Boolean = False

        Try
            If STV.Asinc_Connect And STV.Sinc_Connect Then
                parpadeo = Not parpadeo
                If parpadeo Then
                    If tmrPregunta.Enabled Then
                        lblConectado.BackColor = Color.OrangeRed
                        lblConectado.Text = "REC"
                    Else
                        lblConectado.BackColor = Color.GreenYellow
                        lblConectado.Text = ""

                    End If


                Else
                    lblConectado.BackColor = Color.DarkSeaGreen
                    lblConectado.Text = ""
                End If
                If tmrPregunta.Enabled Then
                    btIniciar.Enabled = False
                    btParar.Enabled = True
                Else
                    btIniciar.Enabled = True
                    btParar.Enabled = False
                End If
            Else
                ' Both connections must be up. Otherwise, or on any exception, the label stays
                ' DarkSeaGreen and both buttons are disabled.
                lblConectado.BackColor = Color.DarkSeaGreen
                btIniciar.Enabled = False
                btParar.Enabled = False
            End If
        Catch ex As Exception
            lblConectado.BackColor = Color.DarkSeaGreen
            btIniciar.Enabled = False
            btParar.Enabled = False
        End Try

    End Sub


End Class
