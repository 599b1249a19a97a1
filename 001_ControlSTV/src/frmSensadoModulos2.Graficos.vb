' Stops tmrPregunta and turns the data on the "Análisis" sheet into five line charts, each placed
' on a new sheet of the open spreadsheet document. The click handler first widens the 28 data
' columns of the active sheet, then inserts five sheets at the front. It builds each chart from an
' array of CellRangeAddress structs that point at chosen columns of "Análisis", rows 0 to Linea -
' 1. It reads the shared OO_Document, OO_ServiceManager and Linea values and overwrites OO_Hoja.
' Only after every chart exists does it show the "Todas" sheet, call
' disponibilidadResultados(True) and swap which of the start and stop buttons is enabled.
Imports STV_DLL
Partial Public Class frmSensadoModulos2
    Inherits System.Windows.Forms.Form

    Private Sub btParar_Click(sender As Object, e As System.EventArgs) Handles btParar.Click
        ' The whole body sits in one Try with an empty Catch, so an exception at any step ends the
        ' handler at that point with no message, and both buttons keep their current state.
        Try
            ' If tmrPregunta is already stopped, the click does nothing, so a repeated click never
            ' reaches the sheet inserts below.
            If tmrPregunta.Enabled = False Then Exit Sub

            ' The timer is stopped before any change to the document and stays stopped; btIniciar
            ' is the button re-enabled at the end.
            tmrPregunta.Stop()

            Dim Rango As Object, hojaDatosGenerales As Object
            Dim Diagramas As Object, Diagrama As Object, Hoja As Object
            Dim rangoAddress() As Object, StructRektangle As Object

            ' The shared OO_Hoja is overwritten with the sheet that is active at click time,
            ' before any of the new sheets exist.
            OO_Hoja = OO_Document.getCurrentController.getActiveSheet
            ' A1:AB1 spans the 28 data columns. Taking its columns sizes the whole columns, not just
            ' row 1.
            ' This applies to whichever sheet is active.
            Rango = OO_Hoja.getCellRangeByName("A1:AB1")
                Rango = Rango.getColumns
                ' optimalWidth sizes each of the 28 columns to its widest content.
                Rango.optimalWidth = True

            ' This is the source sheet for every chart; getByName raises an exception if no sheet
            ' has this name, which ends the handler through the Catch.
            hojaDatosGenerales = OO_Document.getSheets.getByName("Análisis")


            ' Each insert goes to position 0 and pushes earlier sheets right, so inserting in
            ' reverse order leaves the tabs as Todas, Tensiones C1, Tensiones C2, Intensidades C1,
            ' Intensidades C2, ahead of all existing sheets, "Análisis" included.
            OO_Document.getSheets.insertNewByName("Intensidades C2", 0)
            OO_Document.getSheets.insertNewByName("Intensidades C1", 0)
            OO_Document.getSheets.insertNewByName("Tensiones C2", 0)
            OO_Document.getSheets.insertNewByName("Tensiones C1", 0)

            OO_Document.getSheets.insertNewByName("Todas", 0)

            'Diagrama de tensiones C1
            '***************************************
            Hoja = OO_Document.getSheets.getByName("Tensiones C1")
            ' The chart frame sits at the top-left corner of the sheet; chart rectangles are
            ' measured in hundredths of a millimetre, so 30000 by 19000 gives a 300 mm by 190 mm
            ' chart, and all five charts repeat these values.
            StructRektangle = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle") ' Creamos una estructura Rektangle Align: TOP
                StructRektangle.X = 0
                StructRektangle.Y = 0
                StructRektangle.Width = 30000
                StructRektangle.Height = 19000
            ' ReDim without Preserve gives a fresh array with five slots (indices 0 to 4), one
            ' slot per column range.
            ReDim rangoAddress(4)

            ' Tensiones C1 draws from columns A (0), D (3), G (6), J to M (9 to 12) and AA (26) of
            ' "Análisis".
            rangoAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                ' The sheet index is read here, after the five inserts above, not before them.
                rangoAddress(0).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(0).StartColumn = 0
                rangoAddress(0).EndColumn = 0
                rangoAddress(0).StartRow = 0
                ' Rows run from 0 to Linea - 1; with Linea = 101 that is 101 rows, of which row 0
                ' is taken as the header.
                rangoAddress(0).EndRow = Linea - 1

            rangoAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(1).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(1).StartColumn = 3
                rangoAddress(1).EndColumn = 3
                rangoAddress(1).StartRow = 0
                rangoAddress(1).EndRow = Linea - 1

                rangoAddress(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(2).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(2).StartColumn = 6
                rangoAddress(2).EndColumn = 6
                rangoAddress(2).StartRow = 0
                rangoAddress(2).EndRow = Linea - 1

                rangoAddress(3) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(3).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(3).StartColumn = 9
                rangoAddress(3).EndColumn = 12
                rangoAddress(3).StartRow = 0
                rangoAddress(3).EndRow = Linea - 1
                rangoAddress(4) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(4).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(4).StartColumn = 26
                rangoAddress(4).EndColumn = 26
                rangoAddress(4).StartRow = 0
                rangoAddress(4).EndRow = Linea - 1

            Diagramas = Hoja.getCharts
                ' The two flags after the array are ColumnHeaders = True and RowHeaders = False,
                ' so row 0 of each range supplies the series names and the rows below it are
                ' plotted.
                Diagramas.addNewByName("Tensiones C1", StructRektangle, rangoAddress, True, False)

            Diagrama = Diagramas.getBYName("Tensiones C1").getEmbeddedObject
            ' addNewByName creates the chart with a default diagram type; setDiagram replaces it
            ' with a line diagram that the chart document creates itself.
            Diagrama.setDiagram(Diagrama.createInstance("com.sun.star.chart.LineDiagram"))

            'Diagrama de tensiones C2
            '**********************************************************************************
            Hoja = OO_Document.getSheets.getByName("Tensiones C2")
            StructRektangle = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle") ' Creamos una estructura Rektangle Align: TOP
                StructRektangle.X = 0
                StructRektangle.Y = 0
                StructRektangle.Width = 30000
                StructRektangle.Height = 19000

            ' The five-slot array from Tensiones C1 is reused and every slot gets a new struct:
            ' columns N (13), Q (16), T (19), W to Z (22 to 25) and AB (27). The first four ranges
            ' sit 13 columns to the right of their C1 counterparts, and the last is AB, next to
            ' C1's AA.
            rangoAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(0).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(0).StartColumn = 13
                rangoAddress(0).EndColumn = 13
                rangoAddress(0).StartRow = 0
                rangoAddress(0).EndRow = Linea - 1

                rangoAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(1).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(1).StartColumn = 16
                rangoAddress(1).EndColumn = 16
                rangoAddress(1).StartRow = 0
                rangoAddress(1).EndRow = Linea - 1

            rangoAddress(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(2).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(2).StartColumn = 19
                rangoAddress(2).EndColumn = 19
                rangoAddress(2).StartRow = 0
                rangoAddress(2).EndRow = Linea - 1

                rangoAddress(3) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(3).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(3).StartColumn = 22
                rangoAddress(3).EndColumn = 25
                rangoAddress(3).StartRow = 0
                rangoAddress(3).EndRow = Linea - 1

                rangoAddress(4) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(4).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(4).StartColumn = 27
                rangoAddress(4).EndColumn = 27
                rangoAddress(4).StartRow = 0
                rangoAddress(4).EndRow = Linea - 1

            Diagramas = Hoja.getCharts
            ' The chart name must match the name passed to getBYName on the next line, which
            ' fetches the same chart again to reach its embedded document.
            Diagramas.addNewByName("Tensiones C2", StructRektangle, rangoAddress, True, False)

            Diagrama = Diagramas.getBYName("Tensiones C2").getEmbeddedObject
            Diagrama.setDiagram(Diagrama.createInstance("com.sun.star.chart.LineDiagram"))

            'Diagrama de intensidades C1
            '***************************************
            Hoja = OO_Document.getSheets.getByName("Intensidades C1")
            StructRektangle = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle") ' Creamos una estructura Rektangle 
                StructRektangle.X = 0
                StructRektangle.Y = 0
                StructRektangle.Width = 30000
                StructRektangle.Height = 19000
            ' ReDim without Preserve shrinks the array to three slots (0 to 2) and drops the five
            ' structs used above.
            ReDim rangoAddress(2)

            ' Intensidades C1 uses columns B (1), E (4) and H (7), each one column to the right of
            ' the first three Tensiones C1 ranges.
            rangoAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(0).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(0).StartColumn = 1
                rangoAddress(0).EndColumn = 1
                rangoAddress(0).StartRow = 0
                rangoAddress(0).EndRow = Linea - 1

            rangoAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(1).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(1).StartColumn = 4
                rangoAddress(1).EndColumn = 4
                rangoAddress(1).StartRow = 0
                rangoAddress(1).EndRow = Linea - 1

            rangoAddress(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(2).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(2).StartColumn = 7
                rangoAddress(2).EndColumn = 7
                rangoAddress(2).StartRow = 0
                rangoAddress(2).EndRow = Linea - 1

            Diagramas = Hoja.getCharts
            Diagramas.addNewByName("Intensidades C1", StructRektangle, rangoAddress, True, False)

            Diagrama = Diagramas.getBYName("Intensidades C1").getEmbeddedObject
            Diagrama.setDiagram(Diagrama.createInstance("com.sun.star.chart.LineDiagram"))

            'Diagrama de intensidades C2
            '***************************************
            Hoja = OO_Document.getSheets.getByName("Intensidades C2")
            StructRektangle = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle") ' Creamos una estructura Rektangle Align: TOP
                StructRektangle.X = 0
                StructRektangle.Y = 0
                StructRektangle.Width = 30000
                StructRektangle.Height = 19000

            ' The three-slot array is reused for columns O (14), R (17) and U (20), which are
            ' again 13 columns to the right of the Intensidades C1 ranges.
            rangoAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(0).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(0).StartColumn = 14
                rangoAddress(0).EndColumn = 14
                rangoAddress(0).StartRow = 0
                rangoAddress(0).EndRow = Linea - 1

            rangoAddress(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(1).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(1).StartColumn = 17
                rangoAddress(1).EndColumn = 17
                rangoAddress(1).StartRow = 0
                rangoAddress(1).EndRow = Linea - 1

            rangoAddress(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(2).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(2).StartColumn = 20
                rangoAddress(2).EndColumn = 20
                rangoAddress(2).StartRow = 0
                rangoAddress(2).EndRow = Linea - 1

            Diagramas = Hoja.getCharts
            Diagramas.addNewByName("Intensidades C2", StructRektangle, rangoAddress, True, False)

            Diagrama = Diagramas.getBYName("Intensidades C2").getEmbeddedObject
            Diagrama.setDiagram(Diagrama.createInstance("com.sun.star.chart.LineDiagram"))


            'Diagrama de todas
            '***************************************
            Hoja = OO_Document.getSheets.getByName("Todas")
            StructRektangle = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle") ' Creamos una estructura Rektangle Align: TOP
                StructRektangle.X = 0
                StructRektangle.Y = 0
                StructRektangle.Width = 30000
                StructRektangle.Height = 19000
            ' One slot is enough here because this chart covers a single block of adjacent
            ' columns.
            ReDim rangoAddress(0)

            rangoAddress(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
                rangoAddress(0).Sheet = hojaDatosGenerales.getRangeAddress.Sheet
                rangoAddress(0).StartColumn = 0
                ' Columns A to AB (0 to 27) are taken together; these are the same 28 columns
                ' whose widths were set at the start, so every series lands in this one chart.
                rangoAddress(0).EndColumn = 27
                rangoAddress(0).StartRow = 0
                rangoAddress(0).EndRow = Linea - 1

            Diagramas = Hoja.getCharts
            Diagramas.addNewByName("Todas", StructRektangle, rangoAddress, True, False)
            Diagrama = Diagramas.getBYName("Todas").getEmbeddedObject
            Diagrama.setDiagram(Diagrama.createInstance("com.sun.star.chart.LineDiagram"))

            ' ** volvemos a la vista de hoja de cálculo
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Todas"))

            ' This line is reached only if every sheet and chart above was created without an
            ' exception.
            Call disponibilidadResultados(True)
            ' Enabling btIniciar and disabling btParar, together with the timer check at the top,
            ' keeps the chart pass from running twice for one stop.
            Me.btIniciar.Enabled = True
            Me.btParar.Enabled = False

        Catch ex As Exception
        End Try
    End Sub
End Class
