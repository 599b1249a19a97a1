'
' STAND-IN for OpenOffice Calc, the spreadsheet program that frmSensadoModulos, frmSensadoFuente and
' frmSensadoModulos2 drive through CreateObject("com.sun.star.ServiceManager") and late-bound calls.
' Only the members those forms call. No window is shown: each document is written out as text
' files when it is closed or when the program ends (see SpreadsheetDocument.vb).
'
Imports System.Runtime.InteropServices

''' <summary>
''' What CreateObject("com.sun.star.ServiceManager") returns: it makes the desktop and the structs
''' that the calls take.
''' </summary>
<ProgId("com.sun.star.ServiceManager"), ComVisible(True)>
Public Class ServiceManager

    ''' <summary>As in UNO, a service this stand-in does not offer gives Nothing.</summary>
    Public Function createInstance(ByVal serviceName As String) As Object
        If serviceName = "com.sun.star.frame.Desktop" Then Return New Desktop()
        Return Nothing
    End Function

    Public Function Bridge_GetStruct(ByVal structName As String) As Object
        Select Case structName
            Case "com.sun.star.beans.PropertyValue"
                Return New PropertyValue()
            Case "com.sun.star.awt.Rectangle"
                Return New Rectangle()
            Case "com.sun.star.table.CellRangeAddress"
                Return New CellRangeAddress()
        End Select
        Throw New ArgumentException("Unknown struct: " & structName)
    End Function

End Class

Public Class Desktop

    ''' <summary>
    ''' Opens a new, empty spreadsheet (the only URL the forms use). A "DocumentTitle" among the
    ''' arguments names the document and so its output folder. Target and flags choose a frame,
    ''' and there is none here.
    ''' </summary>
    Public Function loadComponentFromURL(ByVal url As String, ByVal targetFrameName As String, ByVal searchFlags As Integer, ByVal arguments As Object()) As Object
        If url <> "private:factory/scalc" Then Throw New ArgumentException("Only new spreadsheets (private:factory/scalc) can be opened: " & url)
        Dim titulo As String = ""
        If arguments IsNot Nothing Then
            For Each argumento In arguments
                Dim propiedad = TryCast(argumento, PropertyValue)
                If propiedad IsNot Nothing AndAlso propiedad.Name = "DocumentTitle" Then titulo = CStr(propiedad.Value)
            Next
        End If
        Return New SpreadsheetDocument(titulo)
    End Function

End Class

' The three structs that Bridge_GetStruct makes. They are classes so that late-bound field sets
' such as args(0).Name = "Hidden" change the object held in the array; whoever takes one copies
' its values, since a UNO struct is passed by value.

Public Class PropertyValue
    Public Property Name As String = ""
    Public Property Value As Object
End Class

''' <summary>A position and size in 1/100 mm.</summary>
Public Class Rectangle
    Public Property X As Integer
    Public Property Y As Integer
    Public Property Width As Integer
    Public Property Height As Integer
End Class

''' <summary>A block of cells: the sheet's index in its document, and 0-based columns and rows.</summary>
Public Class CellRangeAddress
    Public Property Sheet As Short
    Public Property StartColumn As Integer
    Public Property StartRow As Integer
    Public Property EndColumn As Integer
    Public Property EndRow As Integer
End Class
