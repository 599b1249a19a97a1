'
' STAND-IN for OpenOffice Calc (see ServiceManager.vb): a sheet, its cells, a block of cells and
' its columns.
'

Public Class Spreadsheet

    ' Calc's limits: columns A to AMJ, rows 1 to 1048576.
    Friend Const MaxColumnas As Integer = 1024
    Friend Const MaxFilas As Integer = 1048576

    Friend ReadOnly Documento As SpreadsheetDocument
    Private nombre As String
    ''' <summary>Filled cells, a String or a Double each, keyed by Clave(row, column).</summary>
    Private ReadOnly celdas As New Dictionary(Of Long, Object)
    Private ReadOnly graficos As TableCharts

    Friend Sub New(ByVal documento As SpreadsheetDocument, ByVal nombre As String)
        Me.Documento = documento
        Me.nombre = nombre
        graficos = New TableCharts(Me)
    End Sub

    Public Function getName() As String
        Return nombre
    End Function

    ''' <summary>As in Calc, a name that another sheet of the document has is refused, and the sheet keeps its own.</summary>
    Public Sub setName(ByVal name As String)
        If String.IsNullOrEmpty(name) Then Exit Sub
        Dim otra = Documento.getSheets().Busca(name)
        If otra Is Nothing OrElse otra Is Me Then nombre = name
    End Sub

    ''' <summary>A cell ("B3") or a block ("A1:I1").</summary>
    Public Function getCellRangeByName(ByVal rangeName As String) As CellRange
        Dim partes = rangeName.Replace("$", "").Split(":"c)
        If partes.Length > 2 Then Throw New ArgumentException("Not a cell range: " & rangeName)
        Dim col1, fila1, col2, fila2 As Integer
        LeeCelda(partes(0), col1, fila1)
        If partes.Length = 2 Then LeeCelda(partes(1), col2, fila2) Else col2 = col1 : fila2 = fila1
        Return New CellRange(Me, Math.Min(col1, col2), Math.Min(fila1, fila2), Math.Max(col1, col2), Math.Max(fila1, fila2))
    End Function

    Public Function getColumns() As TableColumns
        Return New TableColumns()
    End Function

    ''' <summary>The whole sheet, with its current position in the document.</summary>
    Public Function getRangeAddress() As CellRangeAddress
        Return New CellRangeAddress With {.Sheet = CShort(Documento.getSheets().IndiceDe(Me)), .StartColumn = 0, .StartRow = 0,
                                          .EndColumn = MaxColumnas - 1, .EndRow = MaxFilas - 1}
    End Function

    Public Function getCharts() As TableCharts
        Return graficos
    End Function

    Friend Sub Pon(ByVal columna As Integer, ByVal fila As Integer, ByVal valor As Object)
        celdas(Clave(fila, columna)) = valor
    End Sub

    ''' <summary>Rows 1 to the last filled one, each with columns A to the last filled one, tab-separated.</summary>
    Friend Function ComoTexto() As String
        Dim ultimaFila As Integer = -1, ultimaColumna As Integer = -1
        For Each k In celdas.Keys
            ultimaFila = Math.Max(ultimaFila, CInt(k \ MaxColumnas))
            ultimaColumna = Math.Max(ultimaColumna, CInt(k Mod MaxColumnas))
        Next
        Dim texto As New StringBuilder()
        For fila = 0 To ultimaFila
            For columna = 0 To ultimaColumna
                If columna > 0 Then texto.Append(vbTab)
                Dim valor As Object = Nothing
                If celdas.TryGetValue(Clave(fila, columna), valor) Then
                    If TypeOf valor Is Double Then
                        texto.Append(CDbl(valor).ToString("R", CultureInfo.InvariantCulture))
                    Else
                        texto.Append(CStr(valor))
                    End If
                End If
            Next
            texto.AppendLine()
        Next
        Return texto.ToString()
    End Function

    Private Shared Function Clave(ByVal fila As Integer, ByVal columna As Integer) As Long
        Return CLng(fila) * MaxColumnas + columna
    End Function

    ''' <summary>"AB12" gives column 27 and row 11 (both from 0).</summary>
    Private Shared Sub LeeCelda(ByVal celda As String, ByRef columna As Integer, ByRef fila As Integer)
        Dim i As Integer = 0
        columna = 0
        Do While i < celda.Length AndAlso Char.IsLetter(celda(i))
            columna = columna * 26 + (AscW(Char.ToUpperInvariant(celda(i))) - AscW("A"c) + 1)
            i += 1
        Loop
        If i = 0 OrElse i = celda.Length OrElse Not Integer.TryParse(celda.Substring(i), NumberStyles.None, CultureInfo.InvariantCulture, fila) _
            OrElse columna > MaxColumnas OrElse fila < 1 OrElse fila > MaxFilas Then
            Throw New ArgumentException("Not a cell: " & celda)
        End If
        columna -= 1
        fila -= 1
    End Sub

    ''' <summary>0 gives "A", 26 gives "AA".</summary>
    Friend Shared Function LetrasDeColumna(ByVal columna As Integer) As String
        Dim letras As String = ""
        columna += 1
        Do While columna > 0
            letras = ChrW(AscW("A"c) + (columna - 1) Mod 26) & letras
            columna = (columna - 1) \ 26
        Loop
        Return letras
    End Function

End Class

''' <summary>A block of cells of one sheet, columns and rows from 0.</summary>
Public Class CellRange

    Private ReadOnly hoja As Spreadsheet
    Private ReadOnly col1, fila1, col2, fila2 As Integer

    Friend Sub New(ByVal hoja As Spreadsheet, ByVal col1 As Integer, ByVal fila1 As Integer, ByVal col2 As Integer, ByVal fila2 As Integer)
        Me.hoja = hoja
        Me.col1 = col1
        Me.fila1 = fila1
        Me.col2 = col2
        Me.fila2 = fila2
    End Sub

    ''' <summary>Font weight (150 is bold). Formatting does not reach the text output, so it is only kept here.</summary>
    Public Property CharWeight As Single = 100

    ''' <summary>As in Calc, only a single cell takes a text or a number.</summary>
    Public Sub setString(ByVal text As String)
        CompruebaUnaCelda()
        hoja.Pon(col1, fila1, text)
    End Sub

    Public Sub setValue(ByVal value As Double)
        CompruebaUnaCelda()
        hoja.Pon(col1, fila1, value)
    End Sub

    Public Function getColumns() As TableColumns
        Return New TableColumns()
    End Function

    Private Sub CompruebaUnaCelda()
        If col1 <> col2 OrElse fila1 <> fila2 Then Throw New NotSupportedException("A block of cells takes no text or number")
    End Sub

End Class

''' <summary>Columns of a sheet or of a block. Widths (in 1/100 mm) do not reach the text output, so they are only kept here.</summary>
Public Class TableColumns
    Public Property Width As Integer
    Public Property OptimalWidth As Boolean
End Class
