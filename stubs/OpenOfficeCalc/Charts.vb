'
' STAND-IN for OpenOffice Calc (see ServiceManager.vb): the charts placed on a sheet. A chart keeps
' its name, rectangle, data ranges, header flags and diagram type; nothing is drawn.
'

''' <summary>The charts of one sheet, in the order they were added.</summary>
Public Class TableCharts

    Private ReadOnly hoja As Spreadsheet
    Friend ReadOnly Lista As New List(Of TableChart)

    Friend Sub New(ByVal hoja As Spreadsheet)
        Me.hoja = hoja
    End Sub

    ''' <summary>
    ''' Each CellRangeAddress names its sheet by position; the chart keeps that sheet itself, so
    ''' it still points at it after sheets are inserted before it, as in Calc.
    ''' </summary>
    Public Sub addNewByName(ByVal name As String, ByVal rect As Rectangle, ByVal ranges As Object(), ByVal columnHeaders As Boolean, ByVal rowHeaders As Boolean)
        If hasByName(name) Then Throw New ArgumentException("A chart named " & name & " is already on this sheet")
        Dim grafico As New TableChart(name, rect, columnHeaders, rowHeaders)
        For Each rango As CellRangeAddress In ranges
            grafico.Rangos.Add(New RangoDeGrafico With {
                .Hoja = hoja.Documento.getSheets().getByIndex(rango.Sheet),
                .Col1 = rango.StartColumn, .Fila1 = rango.StartRow, .Col2 = rango.EndColumn, .Fila2 = rango.EndRow})
        Next
        Lista.Add(grafico)
    End Sub

    Public Function getByName(ByVal name As String) As TableChart
        Dim grafico = Lista.Find(Function(g) g.Nombre = name)
        If grafico Is Nothing Then Throw New KeyNotFoundException("No chart named " & name)
        Return grafico
    End Function

    Public Function hasByName(ByVal name As String) As Boolean
        Return Lista.Exists(Function(g) g.Nombre = name)
    End Function

End Class

Public Class TableChart

    Friend ReadOnly Nombre As String
    Friend ReadOnly X, Y, Ancho, Alto As Integer
    Friend ReadOnly CabecerasColumna, CabecerasFila As Boolean
    Friend ReadOnly Rangos As New List(Of RangoDeGrafico)
    Private ReadOnly documento As New ChartDocument()

    Friend Sub New(ByVal nombre As String, ByVal rect As Rectangle, ByVal cabecerasColumna As Boolean, ByVal cabecerasFila As Boolean)
        Me.Nombre = nombre
        X = rect.X
        Y = rect.Y
        Ancho = rect.Width
        Alto = rect.Height
        Me.CabecerasColumna = cabecerasColumna
        Me.CabecerasFila = cabecerasFila
    End Sub

    Public Function getEmbeddedObject() As ChartDocument
        Return documento
    End Function

    ''' <summary>One line of charts.txt.</summary>
    Friend Function ComoTexto() As String
        Dim textos As New List(Of String)
        For Each rango In Rangos
            textos.Add(rango.ComoTexto())
        Next
        Return "Chart " & Nombre & ": X=" & X & " Y=" & Y & " Width=" & Ancho & " Height=" & Alto &
            "; Ranges=" & String.Join(", ", textos) &
            "; Diagram=" & If(documento.Diagrama Is Nothing, "", documento.Diagrama.Servicio) &
            "; ColumnHeaders=" & CabecerasColumna & "; RowHeaders=" & CabecerasFila
    End Function

End Class

Friend Class RangoDeGrafico

    Public Hoja As Spreadsheet
    Public Col1, Fila1, Col2, Fila2 As Integer

    ''' <summary>For example "Análisis.A1:B12", or "#REF!" once its sheet is gone.</summary>
    Public Function ComoTexto() As String
        If Not Hoja.Documento.getSheets().Contiene(Hoja) Then Return "#REF!"
        Return Hoja.getName() & "." & Spreadsheet.LetrasDeColumna(Col1) & (Fila1 + 1) & ":" & Spreadsheet.LetrasDeColumna(Col2) & (Fila2 + 1)
    End Function

End Class

''' <summary>The chart inside a TableChart. A new chart is a bar chart until given another diagram.</summary>
Public Class ChartDocument

    Friend Diagrama As New Diagram("com.sun.star.chart.BarDiagram")

    ''' <summary>Makes a diagram such as "com.sun.star.chart.LineDiagram"; other services give Nothing, as in UNO.</summary>
    Public Function createInstance(ByVal serviceName As String) As Object
        If serviceName.StartsWith("com.sun.star.chart.") AndAlso serviceName.EndsWith("Diagram") Then Return New Diagram(serviceName)
        Return Nothing
    End Function

    Public Sub setDiagram(ByVal diagram As Diagram)
        Diagrama = diagram
    End Sub

End Class

Public Class Diagram

    Friend ReadOnly Servicio As String

    Friend Sub New(ByVal servicio As String)
        Me.Servicio = servicio
    End Sub

End Class
