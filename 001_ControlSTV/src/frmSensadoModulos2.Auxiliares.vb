' Helpers for this form: four decoders read big-endian numbers out of byte arrays, one method
' switches the result tab pages on or off together, and click handlers bring a named sheet of
' OO_Document to the front or close the form. The decoders return zero instead of failing when the
' array is Nothing or too short, so callers cannot tell a zero reading from a short buffer. The
' sheet handlers swallow every exception.
Imports System.Security

Imports STV.DLL

Partial Public Class frmSensadoModulos2
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Funciones genéricas"

    ''' <summary>
    ''' Copies four bytes from Offset and reverses them before BitConverter, so on a little-endian
    ''' machine the bytes are read big-endian: 00 00 01 02 becomes 02 01 00 00 and yields 258.
    ''' </summary>
    Private Function bytesToUInt32(ByVal Array() As Byte, ByVal Offset As Integer) As UInt32

        Dim result As UInt32 = 0
        Dim b(3) As Byte

        If Array Is Nothing Then
            Return result
        Else
            ' The buffer needs Offset+4 bytes; otherwise 0 is returned.
            If Array.Length < Offset + 4 Then
                Return result
            End If
        End If

        Buffer.BlockCopy(Array, Offset, b, 0, 4)
        System.Array.Reverse(b)
        result = BitConverter.ToUInt32(b, 0)
        b = Nothing
        Return result

    End Function

    ''' <summary>
    ''' Same approach with two bytes: 01 02 is reversed to 02 01 and yields 258; a buffer shorter
    ''' than Offset+2 gives 0.
    ''' </summary>
    Private Function bytesToUInt16(ByVal Array() As Byte, ByVal Offset As Integer) As UInt16

        Dim result As UInt16 = 0
        Dim b(1) As Byte

        If Array Is Nothing Then
            Return result
        Else
            If Array.Length < Offset + 2 Then
                Return result
            End If
        End If

        Buffer.BlockCopy(Array, Offset, b, 0, 2)
        System.Array.Reverse(b)
        result = BitConverter.ToUInt16(b, 0)
        b = Nothing
        Return result

    End Function

    ''' <summary>
    ''' Signed version of the two-byte read, so the top bit gives the sign: FF FE yields -2.
    ''' </summary>
    Private Function bytesToInt16(ByVal Array() As Byte, ByVal Offset As Integer) As Int16

        Dim result As Int16 = 0
        Dim b(1) As Byte

        If Array Is Nothing Then
            Return result
        Else
            If Array.Length < Offset + 2 Then
                Return result
            End If
        End If

        Buffer.BlockCopy(Array, Offset, b, 0, 2)
        System.Array.Reverse(b)
        result = BitConverter.ToInt16(b, 0)
        b = Nothing
        Return result

    End Function

    ''' <summary>
    ''' Reads four big-endian bytes as an IEEE single: 3F 80 00 00 yields 1.0.
    ''' </summary>
    Private Function bytesToSingle(ByVal Array() As Byte, ByVal Offset As Integer) As Single

        Dim result As Single = 0
        Dim b(3) As Byte

        If Array Is Nothing Then
            Return result
        Else
            If Array.Length < Offset + 4 Then
                Return result
            End If
        End If

        Buffer.BlockCopy(Array, Offset, b, 0, 4)
        System.Array.Reverse(b)
        result = BitConverter.ToSingle(b, 0)
        b = Nothing
        Return result

    End Function

    ''' <summary>
    ''' One flag enables or disables all six result tab pages together.
    ''' </summary>
    Private Sub disponibilidadResultados(ByVal r As Boolean)

        tpDatos.Enabled = r
        tpTensionesC1.Enabled = r
        tpTensionesC2.Enabled = r
        tpIntensidadesC1.Enabled = r
        tpIntensidadesC2.Enabled = r
        tpTodos.Enabled = r

    End Sub

#End Region

#Region "Funciones propias"

    ''' <summary>
    ''' The sheet is looked up by exact name. If the name is missing or the document is unavailable,
    ''' the exception is discarded and the click does nothing.
    ''' </summary>
    Private Sub btnTC1_Click(sender As System.Object, e As System.EventArgs)

        Try
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Tensiones C1"))

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnTC2_Click(sender As System.Object, e As System.EventArgs)

        Try
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Tensiones C2"))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnIC1_Click(sender As System.Object, e As System.EventArgs)

        Try

            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Intensidades C1"))

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnIC2_Click(sender As System.Object, e As System.EventArgs)

        Try
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Intensidades C2"))

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnTodos_Click(sender As System.Object, e As System.EventArgs)

        Try
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Todas"))

        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnAnalisis_Click(sender As System.Object, e As System.EventArgs)

        Try
            ' The name must keep its accented character to match the sheet.
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName("Análisis"))

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Closing the form is the only effect; nothing is saved here.
    ''' </summary>
    Private Sub btnVolver_Click(sender As System.Object, e As System.EventArgs) Handles btnVolver.Click

        Me.Close()

    End Sub

#End Region

End Class
