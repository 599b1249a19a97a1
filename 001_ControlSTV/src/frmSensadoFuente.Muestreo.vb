' Runs the sampling side of the power-supply sensing form. On each timer tick it writes one
' timestamped row of supply readings for each connected device into that device's spreadsheet
' document. Buttons switch which sheet of the selected device's document is shown. The status
' label doubles as the session state: the tick sets it to "REC", and the stop and close handlers
' call Finalizar only while it differs from the localized inactive text. A reset handler marks
' devices offline, sends software resets and checks reconnection after fixed waits, using the
' shared connection table.
Imports STV_DLL
Imports ipTextbox
Imports System.Resources

Partial Public Class frmSensadoFuente
    Inherits System.Windows.Forms.Form

    Private Sub btnFinalizar_Click(sender As Object, e As EventArgs) Handles btnFinalizar.Click
        ' The check means a session that never started recording is not finalized.
        If Not lblEstado.Text = rm.GetString("Inactivo") Then
            Finalizar()
        End If
    End Sub

    Private Sub frmSensadoFuente_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not lblEstado.Text = rm.GetString("Inactivo") Then
            Finalizar()
        End If
        ' Documents are closed one by one and any failure is ignored, so a document that is
        ' already closed does not stop the rest. Afterwards the spreadsheet references are
        ' released and the map is cleared.
        For Each oDoc In OO_Documents
            Try
                oDoc.close(True)
                oDoc = Nothing
            Catch ex As Exception
            End Try

        Next
        OO_Seleccion = Nothing
        OO_Hoja = Nothing
        OO_Documents.Clear()
        OO_Documents = Nothing
        OO_Desktop = Nothing
        OO_ServiceManager = Nothing
    End Sub

    Private Sub tmrSensado_Tick(sender As Object, e As EventArgs) Handles tmrSensado.Tick
        ' Under On Error Resume Next a failing lookup or cell write is skipped and the loop goes
        ' on, so the flag at the end is still cleared.
        On Error Resume Next

        ' The static flag persists across ticks. A tick that starts before the previous one has
        ' cleared it returns at once, so two ticks never write rows at the same time.
        Static EnEjecucion As Boolean = False

        If EnEjecucion Then Exit Sub

        EnEjecucion = True

        lblEstado.Text = "REC"
        lblEstado.BackColor = Color.Red
        lblEstado.ForeColor = Color.White

        Dim ipAddress As Integer
        Dim STV As frmControlSTV.sEquipo
        For Each STV In equipos
            ipAddress = STV.ip.Split(".")(3)
            If STV_Conectados(ipAddress) Then

                ' OO_Documents is keyed by the full address, and the readings land on that
                ' document's "Análisis" sheet, whichever sheet is shown. If the lookup fails, nothing
                ' is written, rather than into the previous device's sheet.
                OO_Hoja = Nothing
                OO_Hoja = OO_Documents.Item(STV.ip).getSheets().getByName("Análisis")
                OO_Hoja.getCellRangeByName("A" & Linea).setString(System.DateTime.Now.Hour.ToString & ":" & System.DateTime.Now.Minute & ":" & System.DateTime.Now.Second.ToString())
                OO_Hoja.getCellRangeByName("B" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_230I)
                OO_Hoja.getCellRangeByName("C" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_230V)
                OO_Hoja.getCellRangeByName("D" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_12V)
                OO_Hoja.getCellRangeByName("E" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_12V_)
                OO_Hoja.getCellRangeByName("F" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_75VD)
                OO_Hoja.getCellRangeByName("G" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_75VD_)
                OO_Hoja.getCellRangeByName("H" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_75VI)
                OO_Hoja.getCellRangeByName("I" & Linea).setValue(STV.equipo.Info.FNTE_ALIM_75VI_)
            End If
        Next

        ' Linea advances once per tick, not once per device, so every device's document uses the
        ' same row number for a given sample.
        Linea += 1
        EnEjecucion = False
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        On Error Resume Next

        Dim octeto As Integer
        Dim STV, STV2, STV3 As frmControlSTV.sEquipo
        For Each STV In equipos
            octeto = STV.ip.Split(".")(3)
            ' All devices are first marked offline, and then the UI thread sleeps for 3 s, which
            ' blocks the form during the wait.
            STV_Conectados(octeto) = False
            Application.DoEvents()
        Next

        'Hay que dejar tiempo para que el servidor tenga tiempo de detectar el equipo desconectado
        Threading.Thread.Sleep(3000)

        For Each STV2 In equipos
            octeto = STV2.ip.Split(".")(3)
            ' Only devices with both the asynchronous and the synchronous link up are marked
            ' connected again and sent a software reset. And evaluates both properties.
            If STV2.equipo.Asinc_Connect And STV2.equipo.Sinc_Connect Then
                STV_Conectados(octeto) = True
                STV2.equipo.set_Software_Reset()
                Application.DoEvents()
            End If
        Next

        'Hay que dejar tiempo para que el servidor tenga tiempo de poder conectar los otros componentes
        Threading.Thread.Sleep(10000)

        For Each STV3 In equipos
            octeto = STV3.ip.Split(".")(3)
            ' After the 10 s wait, a device marked connected whose links are not both up raises a
            ' message built from the fixed 192.168.0. prefix and its octet.
            If STV_Conectados(octeto) Then
                Application.DoEvents()
                If Not STV3.equipo.Asinc_Connect Or Not STV3.equipo.Sinc_Connect Then MsgBox("192.168.0." & octeto & "No Connect")
            End If
        Next

    End Sub

    Private Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Me.Close()
    End Sub

    Private Sub lbxEquipos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxEquipos.SelectedIndexChanged
        ' The selected list text is used directly as the document key, so list entries must match
        ' the keys of OO_Documents. The call brings that device's document window into focus.
        OO_Documents(lbxEquipos.SelectedItem).getCurrentController().getFrame().getComponentWindow().setFocus()
    End Sub

    ''' <summary>
    ''' Enables or disables all twelve sheet-selection buttons together.
    ''' </summary>
    Private Sub disponibilidadResultados(r As Boolean)
        btnAnalisis.Enabled = r
        btn230I.Enabled = r
        btn230V.Enabled = r
        btn12Vp.Enabled = r
        btn12Vn.Enabled = r
        btn12V.Enabled = r
        btn75VDp.Enabled = r
        btn75VDn.Enabled = r
        btn75VD.Enabled = r
        btn75VIp.Enabled = r
        btn75VIn.Enabled = r
        btn75VI.Enabled = r
    End Sub

    ''' <summary>
    ''' Each sheet button activates the sheet of that name in the selected device's document. An
    ''' empty selection or a missing sheet throws, and the error is silently ignored.
    ''' </summary>
    Private Sub btnAnalisis_Click(sender As Object, e As EventArgs) Handles btnAnalisis.Click
        Dim nombre_STV As String = lbxEquipos.SelectedItem

        Try
            OO_Documents(nombre_STV).getCurrentController().setActiveSheet(OO_Documents(nombre_STV).getSheets().getByName("Análisis"))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btn230I_Click(sender As Object, e As EventArgs) Handles btn230I.Click
        Dim nombre_STV As String = lbxEquipos.SelectedItem

        Try
            OO_Documents(nombre_STV).getCurrentController().setActiveSheet(OO_Documents(nombre_STV).getSheets().getByName("230I"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn230V_Click(sender As Object, e As EventArgs) Handles btn230V.Click
        Dim nombre_STV As String = lbxEquipos.SelectedItem

        Try
            OO_Documents(nombre_STV).getCurrentController().setActiveSheet(OO_Documents(nombre_STV).getSheets().getByName("230V"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn12V_Click(sender As Object, e As EventArgs) Handles btn12V.Click
        Dim nombre_STV As String = lbxEquipos.SelectedItem

        Try
            OO_Documents(nombre_STV).getCurrentController().setActiveSheet(OO_Documents(nombre_STV).getSheets().getByName("12V"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn12Vp_Click(sender As Object, e As EventArgs) Handles btn12Vp.Click
        Dim nombre_STV As String = lbxEquipos.SelectedItem

        Try
            ' The p and n buttons map to sheets named with + and - suffixes, for example 12V+ and
            ' 12V-.
            OO_Documents(nombre_STV).getCurrentController().setActiveSheet(OO_Documents(nombre_STV).getSheets().getByName("12V+"))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn12Vn_Click(sender As Object, e As EventArgs) Handles btn12Vn.Click
        Dim nombre_STV As String = lbxEquipos.SelectedItem

        Try
            OO_Documents(nombre_STV).getCurrentController().setActiveSheet(OO_Documents(nombre_STV).getSheets().getByName("12V-"))
        Catch ex As Exception
        End Try

    End Sub

End Class
