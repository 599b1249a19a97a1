Option Explicit On

Imports STRUCTURA_STV
Imports DB_Monit50
Imports CONTROL_TYPE

Imports COMIF

Partial Public Class frmSensadoFuente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each button handler uses the equipment name selected in lbxEquipos as the key into
    ''' OO_Documents and brings one named sheet of that spreadsheet to the front; this one shows
    ''' "75VD".
    ''' </summary>
    Private Sub btn75VD_Click(sender As Object, e As EventArgs) Handles btn75VD.Click

        ' The selected list entry is used directly as the lookup key, so list entries must match
        ' the names stored in OO_Documents.
        Dim DocName As String = lbxEquipos.SelectedItem

        Try

            ' Any failure, such as no selection, no document under that name or no sheet with this
            ' exact name, is caught below and leaves the shown sheet unchanged.
            OO_Documents(DocName).getCurrentController.setActiveSheet(OO_Documents(DocName).getSheets.getByName("75VD"))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn75VDp_Click(sender As Object, e As EventArgs) Handles btn75VDp.Click

        Dim DocName As String = lbxEquipos.SelectedItem

        Try

            ' The "+" and "-" suffixes pick the positive and negative sheets; the bare name is the
            ' total.
            OO_Documents(DocName).getCurrentController.setActiveSheet(OO_Documents(DocName).getSheets.getByName("75VD+"))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn75VDn_Click(sender As Object, e As EventArgs) Handles btn75VDn.Click

        Dim DocName As String = lbxEquipos.SelectedItem

        Try

            ' Sheet names are matched literally, so the trailing "-" must be present in the
            ' workbook.
            OO_Documents(DocName).getCurrentController.setActiveSheet(OO_Documents(DocName).getSheets.getByName("75VD-"))

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The "75VI" trio below follows the same pattern and the same suffix scheme as the "75VD" trio
    ''' above.
    ''' </summary>
    Private Sub btn75VI_Click(sender As Object, e As EventArgs) Handles btn75VI.Click

        Dim DocName As String = lbxEquipos.SelectedItem

        Try

            ' The document is looked up twice, once for its controller and once for its sheet
            ' collection; both lookups use the same key.
            OO_Documents(DocName).getCurrentController.setActiveSheet(OO_Documents(DocName).getSheets.getByName("75VI"))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn75VIp_Click(sender As Object, e As EventArgs) Handles btn75VIp.Click

        Dim DocName As String = lbxEquipos.SelectedItem

        Try

            OO_Documents(DocName).getCurrentController.setActiveSheet(OO_Documents(DocName).getSheets.getByName("75VI+"))

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn75VIn_Click(sender As Object, e As EventArgs) Handles btn75VIn.Click

        Dim DocName As String = lbxEquipos.SelectedItem

        Try

            ' As in every handler here, the empty Catch gives the user no message when the sheet
            ' is missing.
            OO_Documents(DocName).getCurrentController.setActiveSheet(OO_Documents(DocName).getSheets.getByName("75VI-"))

        Catch ex As Exception

        End Try

    End Sub


End Class
