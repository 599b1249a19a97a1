' Opens one visible Calc spreadsheet per unit in equipos through the UNO automation bridge when
' the form loads, titles it with the unit's IP and keeps it in OO_Documents keyed by that IP. The
' activation button later looks each document up by the same IP key. It clears sheets left by an
' earlier run, waits for units to connect, writes a header row and turns on power-supply sensing
' for each connected unit. The form load must therefore run before any activation.
Imports System.Threading

Partial Public Class frmSensadoFuente

    Inherits System.Windows.Forms.Form

    Private Sub frmSensadoFuente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under Resume Next any failing call is skipped and the next line runs, so the form can
        ' still finish loading with some or none of the documents opened.
        On Error Resume Next

        Dim OO_Props(2)

        lblEstado.Text = rm.GetString("Inactivo", System.Globalization.CultureInfo.CurrentCulture)
        Me.disponibilidadResultados(False)

        OO_ServiceManager = CreateObject("com.sun.star.ServiceManager")
        OO_Desktop = OO_ServiceManager.createInstance("com.sun.star.frame.Desktop")
        ' Bridge_GetStruct builds UNO PropertyValue structs. Hidden set to False keeps each new
        ' window shown, and DocumentTitle gets its value per unit in the loop below.
        OO_Props(0) = OO_ServiceManager.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        OO_Props(0).Name = "Hidden"
        OO_Props(0).Value = False
        OO_Props(1) = OO_ServiceManager.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        OO_Props(1).Name = "DocumentTitle"

        Dim eq As frmControlSTV.sEquipo    ' recorer la lista de equipos
        For Each eq In equipos
            OO_Props(1).Value = eq.ip

            ' Creates a new empty Calc document in a new frame. The same OO_Props array is passed
            ' each time, with only the title changed.
            Dim oDoc = OO_Desktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, OO_Props)
            Dim oHojas
            Dim oHoja = oDoc.getSheets().getByIndex(0)
            oDoc.getCurrentController().getFrame().getContainerWindow().setVisible(True)
            oDoc.getCurrentController().getFrame().getComponentWindow().setVisible(True)
            ' Removes the active sheet each pass until only one sheet is left, which is then
            ' renamed. A document that did not open is skipped: under Resume Next a failing
            ' condition would enter the loop again and again.
            Do While oDoc IsNot Nothing AndAlso oDoc.getSheets().getCount() > 1
                oHoja = oDoc.getCurrentController().getActiveSheet
                oHojas = oDoc.getSheets()
                Dim HojaName As String = oHoja.getName
                oHojas.removeByName(HojaName)
            Loop

            oHoja = oDoc.getCurrentController().getActiveSheet

            oHoja.setName("Análisis")

            ' The IP is the key, so a repeated IP makes Add raise an error, which Resume Next
            ' skips.
            OO_Documents.Add(oDoc, eq.ip)
        Next

    End Sub

    Private Sub btnActivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivar.Click
        On Error Resume Next
        Dim Activado As Boolean = False
        ' Static keeps its value across clicks, so the sheet cleanup below runs only from the
        ' second activation on.
        Static primeraActivacion As Boolean = True
        Dim pasadas As Integer = 1
        ' The label text doubles as the state flag: nothing happens unless it shows the localized
        ' Inactivo string.
        If lblEstado.Text = rm.GetString("Inactivo", System.Globalization.CultureInfo.CurrentCulture) Then
            Me.disponibilidadResultados(False)
            If Not primeraActivacion Then

                For Each doc In OO_Documents
                    Dim hojas = doc.getSheets()
                    If hojas.hasByName("230I") Then hojas.removeByName("230I")
                    If hojas.hasByName("230V") Then hojas.removeByName("230V")
                    If hojas.hasByName("12V+") Then hojas.removeByName("12V+")
                    If hojas.hasByName("12V-") Then hojas.removeByName("12V-")
                    If hojas.hasByName("12V") Then hojas.removeByName("12V")
                    If hojas.hasByName("75VD+") Then hojas.removeByName("75VD+")
                    If hojas.hasByName("75VD-") Then hojas.removeByName("75VD-")
                    If hojas.hasByName("75VD") Then hojas.removeByName("75VD")
                    If hojas.hasByName("75VI+") Then hojas.removeByName("75VI+")
                    If hojas.hasByName("75VI-") Then hojas.removeByName("75VI-")
                    If hojas.hasByName("75VI") Then hojas.removeByName("75VI")

                    ' Borrar la hoja de "Análisis" que se encuentre en el documento.
                    hojas.insertNewByName("Hoja 1", 0)
                    ' The new sheet is inserted first because Calc cannot remove a document's last
                    ' sheet. The polling loop later renames the active sheet back to Análisis.
                    If hojas.hasByName("Análisis") Then hojas.removeByName("Análisis")

                Next
            Else
                primeraActivacion = False
            End If
            Linea = 3

            lblEstado.Text = "SYNC"
            lblEstado.BackColor = Color.GreenYellow
            lblEstado.ForeColor = Color.Black
            ' Update repaints the label at once, because the handler then blocks the UI thread in
            ' Thread.Sleep.
            lblEstado.Update()

            For Each eq As frmControlSTV.sEquipo In equipos
                Dim idx As Integer = eq.ip.Split(".")(3)
                STV_Conectados(idx) = False
                Application.DoEvents()
            Next

            ' Polls for up to 9 one-second passes. A connected unit sets pasadas to 10, and the
            ' increment below makes it 11, so the loop ends after that pass. Units earlier in that
            ' pass that were not connected are not checked again.
            Do While pasadas < 10
                Thread.Sleep(1000)

                For Each eq As frmControlSTV.sEquipo In equipos

                    ' The header is rewritten on every pass for each unit, whether it is connected
                    ' or not.
                    OO_Hoja = OO_Documents.Item(eq.ip).getCurrentController().getActiveSheet
                    OO_Hoja.setName("Análisis")
                    OO_Hoja.getCellRangeByName("A1").setString("Tiempo")
                    OO_Hoja.getCellRangeByName("B1").setString("230I")
                    OO_Hoja.getCellRangeByName("C1").setString("230V")
                    OO_Hoja.getCellRangeByName("D1").setString("12V+")
                    OO_Hoja.getCellRangeByName("E1").setString("12V-")
                    OO_Hoja.getCellRangeByName("F1").setString("75VD+")
                    OO_Hoja.getCellRangeByName("G1").setString("75VD-")
                    OO_Hoja.getCellRangeByName("H1").setString("75VI+")
                    OO_Hoja.getCellRangeByName("I1").setString("75VI-")

                    ' Width is in hundredths of a millimetre, so 4000 makes each column 4 cm wide.
                    ' CharWeight 150 is the UNO bold weight.
                    OO_Hoja.getColumns().Width = 4000
                    OO_Hoja.getCellRangeByName("A1:I1").CharWeight = 150

                    Dim idx As Integer = eq.ip.Split(".")(3)
                    ' A unit counts as connected only when both Asinc_Connect and Sinc_Connect are
                    ' true.
                    If eq.equipo.Asinc_Connect And eq.equipo.Sinc_Connect Then
                        STV_Conectados(idx) = True
                        pasadas = 10
                        eq.equipo.set_Sensado_Fuente(True)
                        Activado = True
                        Application.DoEvents()
                    End If

                Next
                ' For example, a unit connecting in pass 3 sets pasadas to 10, which is raised
                ' here to 11, so about 3 seconds are spent. With no unit connected, the loop runs
                ' passes 1 to 9.
                pasadas += 1

            Loop

            If Activado Then
                btnFinalizar.Enabled = True
                btnActivar.Enabled = False
                Thread.Sleep(100)
                tmrSensado.Start()
                lblEstado.Text = rm.GetString("Activo", System.Globalization.CultureInfo.CurrentCulture)
                lblEstado.BackColor = Color.Red
                lblEstado.ForeColor = Color.White
            Else
                ' With no unit connected, the run ends through Finalizar instead of starting the
                ' timer.
                Call Finalizar()
            End If
        End If
    End Sub

End Class
