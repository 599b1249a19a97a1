'
' STAND-IN for OpenOffice Calc (see ServiceManager.vb): a spreadsheet document, its view and its
' list of sheets. When a document is closed, or when the program ends while it is still open, it is
' written out under the folder that the environment variable CALC_STANDIN_DIR names (the temp
' folder when unset), in a subfolder named by its DocumentTitle, else by its number (1, 2, ... in
' the order this program opened them): one "<sheet name>.tsv" per sheet (tab-separated, one line
' per row from row 1), and "charts.txt", which lists the sheets in order and the charts on each.
'

Public Class SpreadsheetDocument

    ''' <summary>Documents not yet closed, written out when the program ends.</summary>
    Private Shared ReadOnly abiertos As New List(Of SpreadsheetDocument)
    Private Shared cuenta As Integer

    Private ReadOnly titulo As String
    Private ReadOnly numero As Integer
    Private ReadOnly hojas As Spreadsheets
    Private ReadOnly controlador As Controller
    ''' <summary>The sheet shown, which the view keeps; see Spreadsheets.removeByName.</summary>
    Friend HojaActiva As Spreadsheet

    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf AlTerminar
    End Sub

    Friend Sub New(ByVal titulo As String)
        Me.titulo = titulo
        hojas = New Spreadsheets(Me)
        controlador = New Controller(Me)
        ' A new Calc document has three sheets, the first one active.
        hojas.insertNewByName("Sheet1", 0)
        hojas.insertNewByName("Sheet2", 1)
        hojas.insertNewByName("Sheet3", 2)
        HojaActiva = hojas.getByIndex(0)
        SyncLock abiertos
            cuenta += 1
            numero = cuenta
            abiertos.Add(Me)
        End SyncLock
    End Sub

    Public Function getSheets() As Spreadsheets
        Return hojas
    End Function

    Public Function getCurrentController() As Controller
        Return controlador
    End Function

    ''' <summary>Writes the document out. A document already closed cannot be closed again.</summary>
    Public Sub close(ByVal deliverOwnership As Boolean)
        SyncLock abiertos
            If Not abiertos.Remove(Me) Then Throw New ObjectDisposedException("SpreadsheetDocument")
        End SyncLock
        Escribe()
    End Sub

    Private Shared Sub AlTerminar(ByVal sender As Object, ByVal e As EventArgs)
        Dim pendientes As SpreadsheetDocument()
        SyncLock abiertos
            pendientes = abiertos.ToArray()
            abiertos.Clear()
        End SyncLock
        For Each documento In pendientes
            documento.Escribe()
        Next
    End Sub

    Private Sub Escribe()
        Dim raiz As String = Environment.GetEnvironmentVariable("CALC_STANDIN_DIR")
        If String.IsNullOrEmpty(raiz) Then raiz = Path.GetTempPath()
        Dim carpeta As String = Path.Combine(raiz, NombreDeArchivo(If(titulo <> "", titulo, numero.ToString())))
        Directory.CreateDirectory(carpeta)
        ' Sheets written by an earlier document of the same name are gone from this one.
        For Each viejo In Directory.GetFiles(carpeta, "*.tsv")
            File.Delete(viejo)
        Next

        Dim utf8 As New UTF8Encoding(False)
        Dim lista As New StringBuilder()
        For i = 0 To hojas.getCount() - 1
            Dim hoja As Spreadsheet = hojas.getByIndex(i)
            File.WriteAllText(Path.Combine(carpeta, NombreDeArchivo(hoja.getName()) & ".tsv"), hoja.ComoTexto(), utf8)
            lista.AppendLine("Sheet " & (i + 1) & ": " & hoja.getName())
            For Each grafico In hoja.getCharts().Lista
                lista.AppendLine("  " & grafico.ComoTexto())
            Next
        Next
        File.WriteAllText(Path.Combine(carpeta, "charts.txt"), lista.ToString(), utf8)
    End Sub

    Private Shared Function NombreDeArchivo(ByVal nombre As String) As String
        For Each c In Path.GetInvalidFileNameChars()
            nombre = nombre.Replace(c, "_"c)
        Next
        Return nombre
    End Function

End Class

''' <summary>The view of a document: which sheet is shown, and its frame.</summary>
Public Class Controller

    Private ReadOnly documento As SpreadsheetDocument
    Private ReadOnly marco As New Frame()

    Friend Sub New(ByVal documento As SpreadsheetDocument)
        Me.documento = documento
    End Sub

    Public Function getActiveSheet() As Spreadsheet
        Return documento.HojaActiva
    End Function

    Public Sub setActiveSheet(ByVal sheet As Spreadsheet)
        If sheet.Documento IsNot documento OrElse Not documento.getSheets().Contiene(sheet) Then Throw New ArgumentException("The sheet is not in this document")
        documento.HojaActiva = sheet
    End Sub

    Public Function getFrame() As Frame
        Return marco
    End Function

End Class

Public Class Frame

    Private ReadOnly contenedor As New Window()
    Private ReadOnly componente As New Window()

    Public Function getContainerWindow() As Window
        Return contenedor
    End Function

    Public Function getComponentWindow() As Window
        Return componente
    End Function

End Class

''' <summary>No window is drawn, so showing or focusing one does nothing.</summary>
Public Class Window

    Public Sub setVisible(ByVal visible As Boolean)
    End Sub

    Public Sub setFocus()
    End Sub

End Class

''' <summary>A document's sheets, in tab order. Names are unique, compared without case as Calc does.</summary>
Public Class Spreadsheets

    Private ReadOnly documento As SpreadsheetDocument
    Private ReadOnly lista As New List(Of Spreadsheet)

    Friend Sub New(ByVal documento As SpreadsheetDocument)
        Me.documento = documento
    End Sub

    Public Function getCount() As Integer
        Return lista.Count
    End Function

    Public Function getByIndex(ByVal index As Integer) As Spreadsheet
        Return lista(index)
    End Function

    Public Function getByName(ByVal name As String) As Spreadsheet
        Dim hoja = Busca(name)
        If hoja Is Nothing Then Throw New KeyNotFoundException("No sheet named " & name)
        Return hoja
    End Function

    Public Function hasByName(ByVal name As String) As Boolean
        Return Busca(name) IsNot Nothing
    End Function

    ''' <summary>Inserts an empty sheet before the one at position (at the end past the last).</summary>
    Public Sub insertNewByName(ByVal name As String, ByVal position As Integer)
        If String.IsNullOrEmpty(name) OrElse Busca(name) IsNot Nothing Then Throw New ArgumentException("Sheet name empty or in use: " & name)
        lista.Insert(Math.Max(0, Math.Min(position, lista.Count)), New Spreadsheet(documento, name))
    End Sub

    ''' <summary>
    ''' A document keeps at least one sheet. Removing the active sheet makes the one that takes its
    ''' place active, or the new last one when it was last.
    ''' </summary>
    Public Sub removeByName(ByVal name As String)
        Dim hoja = getByName(name)
        If lista.Count = 1 Then Throw New InvalidOperationException("A document keeps at least one sheet")
        Dim indice As Integer = lista.IndexOf(hoja)
        lista.RemoveAt(indice)
        If documento.HojaActiva Is hoja Then documento.HojaActiva = lista(Math.Min(indice, lista.Count - 1))
    End Sub

    Friend Function Busca(ByVal name As String) As Spreadsheet
        Return lista.Find(Function(h) String.Equals(h.getName(), name, StringComparison.OrdinalIgnoreCase))
    End Function

    Friend Function Contiene(ByVal hoja As Spreadsheet) As Boolean
        Return lista.Contains(hoja)
    End Function

    Friend Function IndiceDe(ByVal hoja As Spreadsheet) As Integer
        Return lista.IndexOf(hoja)
    End Function

End Class
