' Ends a sensing run and builds line charts from the readings on the "Análisis" sheet of every
' open spreadsheet document. Each chart sits on its own new sheet. Finalizar relies on form state
' it shares with the rest of the class: lblEstado, whose localized "Inactivo" text serves as the
' idle flag, along with tmrSensado, OO_Documents, the row count Linea and the bridge object
' OO_ServiceManager. Every chart takes column A of the analysis sheet as its labels, plus one or
' two data columns from B to I, over rows 0 to Linea-1. After every document is processed, the
' form returns to its idle state and results are made available.
Imports System.Globalization
Imports System.Threading
Imports System.Runtime.InteropServices
Imports STV_DLL

Partial Public Class frmSensadoFuente
    Inherits System.Windows.Forms.Form

#Region "Métodos"


    ''' <summary>
    ''' Stops the timer, adds eleven chart sheets to each open document and resets the form to idle.
    ''' It does nothing when the status label already shows the idle text, so a second call after a
    ''' completed run adds no further sheets.
    ''' </summary>
    Private Sub Finalizar()
        ' A failing statement is skipped and the next one runs, so an error in one document's
        ' chart steps stops neither the loop nor the final reset of the label and buttons.
        On Error Resume Next

        ' The label text acts as the run state. It is compared with the localized "Inactivo"
        ' string from the resource manager, so the check follows the current UI culture.
        If lblEstado.Text <> rm.GetString("Inactivo", CultureInfo.CurrentCulture) Then
            ' The timer is stopped before any chart work starts, so no further sensing ticks
            ' follow the decision to finish.
            tmrSensado.Stop()
            lblEstado.Text = "STOP"
            lblEstado.BackColor = Color.Yellow
            lblEstado.ForeColor = Color.Black
            ' Update forces the label to repaint now. The chart building below runs on the UI
            ' thread and blocks message processing, so without it "STOP" would not appear until
            ' the method returns.
            lblEstado.Update()

            ' This variable is untyped and therefore late bound. It first holds the header range
            ' A1:I1 and then that range's column collection.
            Dim CellProperties

            ' The sheet and chart names below are fixed, so every document in OO_Documents
            ' receives an identical set of sheets and charts.
            For Each oDoc In OO_Documents

                'Si existe la hoja de resultados le cambiamos el tamaño a las columnas
                OO_Hoja = oDoc.getCurrentController.getActiveSheet
                ' The active sheet is stored in the shared OO_Hoja before any sheets are inserted.
                ' A1:I1 spans columns 0 to 8, which are exactly the columns the charts read.
                CellProperties = OO_Hoja.getCellRangeByName("A1:I1")
                CellProperties = CellProperties.getColumns()
                CellProperties.optimalWidth = True

                ' This sheet is fetched before the inserts, but its index is read later through
                ' getRangeAddress. The index therefore reflects its position after the eleven new
                ' sheets have shifted it; for example, an analysis sheet at index 0 ends up at
                ' index 11.
                Dim oSheetAnalisis = oDoc.getSheets.getByName("Análisis")

                'Agregamos las hojas necesarias para resultados
                oDoc.getSheets.insertNewByName("230I", 0)
                ' Every insert goes to index 0 and pushes the earlier ones right, so the final tab
                ' order is the reverse of the calls: 75VI, 75VI-, 75VI+, 75VD, 75VD-, 75VD+, 12V,
                ' 12V-, 12V+, 230V, 230I, then the sheets that were already there.
                oDoc.getSheets.insertNewByName("230V", 0)
                oDoc.getSheets.insertNewByName("12V+", 0)
                oDoc.getSheets.insertNewByName("12V-", 0)
                oDoc.getSheets.insertNewByName("12V", 0)
                oDoc.getSheets.insertNewByName("75VD+", 0)
                oDoc.getSheets.insertNewByName("75VD-", 0)
                oDoc.getSheets.insertNewByName("75VD", 0)
                oDoc.getSheets.insertNewByName("75VI+", 0)
                oDoc.getSheets.insertNewByName("75VI-", 0)
                oDoc.getSheets.insertNewByName("75VI", 0)

                Dim oSheet = oDoc.getSheets.getByName("230I")
                ' This rectangle sets the chart frame's position and size on its sheet: top-left
                ' corner at 0,0 and 30000 by 19000. The same rectangle is rebuilt for every chart.
                Dim oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ' Each chart gets two ranges. Index 0 is column A, used for category labels, and
                ' index 1 is the data column. Both cover the same rows, so each value lines up
                ' with its label.
                Dim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                ' Sheet is a numeric index. It points both ranges at the analysis sheet even
                ' though the chart itself lives on another sheet.
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                ' EndRow is zero-based and inclusive, so rows 0 to Linea-1 cover Linea rows. With
                ' Linea = 101 the range is A1:A101.
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column B (index 1) supplies the values for the 230I chart.
                rangeAddress(1).StartColumn = 1
                rangeAddress(1).EndColumn = 1
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                Dim oCharts = oSheet.getCharts
                ' The two True arguments make the chart take the first row as series names and the
                ' first column as labels, so row 0 and column A are not plotted as values.
                oCharts.addNewByName("230I", oRect, rangeAddress, True, True)

                Dim oChart As Object
                ' getEmbeddedObject returns the chart document so its diagram can be replaced;
                ' setDiagram with a LineDiagram switches the chart to line form.
                oChart = oCharts.getBYName("230I").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("230V")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ' ReDim builds a fresh two-element array for this chart instead of refilling the
                ' one already passed to the previous addNewByName call.
                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column C (index 2) supplies the values for the 230V chart.
                rangeAddress(1).StartColumn = 2
                rangeAddress(1).EndColumn = 2
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("230V", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("230V").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))


                oSheet = oDoc.getSheets.getByName("12V+")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column D (index 3) supplies the values for the 12V+ chart.
                rangeAddress(1).StartColumn = 3
                rangeAddress(1).EndColumn = 3
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("12V+", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("12V+").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("12V-")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column E (index 4) supplies the values for the 12V- chart.
                rangeAddress(1).StartColumn = 4
                rangeAddress(1).EndColumn = 4
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("12V-", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("12V-").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("12V")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' A single range over columns D to E makes the 12V chart plot the 12V+ and 12V-
                ' columns as two series on one diagram.
                rangeAddress(1).StartColumn = 3
                rangeAddress(1).EndColumn = 4
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("12V", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("12V").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("75VD+")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column F (index 5) supplies the values for the 75VD+ chart.
                rangeAddress(1).StartColumn = 5
                rangeAddress(1).EndColumn = 5
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("75VD+", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("75VD+").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("75VD-")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column G (index 6) supplies the values for the 75VD- chart.
                rangeAddress(1).StartColumn = 6
                rangeAddress(1).EndColumn = 6
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("75VD-", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("75VD-").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("75VD")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' A single range over columns F to G puts the 75VD+ and 75VD- columns together on
                ' the 75VD chart.
                rangeAddress(1).StartColumn = 5
                rangeAddress(1).EndColumn = 6
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("75VD", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("75VD").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("75VI+")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column H (index 7) supplies the values for the 75VI+ chart.
                rangeAddress(1).StartColumn = 7
                rangeAddress(1).EndColumn = 7
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("75VI+", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("75VI+").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("75VI-")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                ' Column I (index 8) supplies the values for the 75VI- chart. This is the last
                ' column covered by the A1:I1 resize at the start of the loop.
                rangeAddress(1).StartColumn = 8
                rangeAddress(1).EndColumn = 8
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("75VI-", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("75VI-").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

                oSheet = oDoc.getSheets.getByName("75VI")
                oRect = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
                oRect.X = 0
                oRect.Y = 0
                oRect.Width = 30000
                oRect.Height = 19000

                ReDim rangeAddress(1)
                rangeAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(0).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(0).StartColumn = 0
                rangeAddress(0).EndColumn = 0
                rangeAddress(0).StartRow = 0
                rangeAddress(0).EndRow = Linea - 1

                rangeAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangeAddress(1).Sheet = oSheetAnalisis.getRangeAddress().Sheet
                rangeAddress(1).StartColumn = 7
                rangeAddress(1).EndColumn = 8
                rangeAddress(1).StartRow = 0
                rangeAddress(1).EndRow = Linea - 1

                'Creamos una instancia de los gráficos
                oCharts = oSheet.getCharts
                oCharts.addNewByName("75VI", oRect, rangeAddress, True, True)

                oChart = oCharts.getBYName("75VI").getEmbeddedObject
                oChart.setDiagram(oChart.createInstance("com.sun.star.chart.LineDiagram"))

            Next

            ' Blocks the UI thread for one second while the yellow "STOP" label stays visible,
            ' before the switch to the idle state.
            Thread.Sleep(1000)

            ' Restoring the localized idle text also re-arms the guard at the top, so later calls
            ' do nothing until a new run changes the label.
            lblEstado.Text = rm.GetString("Inactivo", CultureInfo.CurrentCulture)
            lblEstado.BackColor = System.Drawing.SystemColors.Control
            lblEstado.ForeColor = System.Drawing.Color.Black
            ' Finish is disabled and Activate enabled, so the user can start a new run but cannot
            ' finish this one again. disponibilidadResultados is then called with True once the
            ' charts have been built.
            btnFinalizar.Enabled = False
            btnActivar.Enabled = True
            disponibilidadResultados(True)

        End If

    End Sub

#End Region

End Class
