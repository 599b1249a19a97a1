' Handles the grid of STV units and the setting controls for the unit held in stvActiva. The
' grid's first column holds each unit's IP text, which is also the key into equipos, so adding,
' removing and resetting units all look entries up by that text. Most setting handlers follow one
' pattern: return when Automatico is False, otherwise call detenerTimers, send one setter to
' stvActiva.equipo, then call reanudarTimers. Per-channel setters take their channel from
' stvCanalActivo, which the channel radio buttons set, while the priority and limiter setters take
' no channel. Row order comes from dgvEquipos_SortCompare, which dgvEquipos_Sorted also calls to
' reorder the rows itself.
Imports STV_DLL
Imports ipTextbox
Imports System.Threading
Imports System.Globalization

Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

#Region "Reset"
    ''' <summary>
    ''' Sends a software reset to every unit listed in the grid, looking each one up in equipos by
    ''' the IP in the row's first cell.
    ''' </summary>
    Private Sub EquiposResetearTodos_Click(sender As Object, e As System.EventArgs) Handles MenuContextualEquiposResetearTodos.Click, MenuEquipoResetearTodos.Click
        'Desactiva los timer
        On Error Resume Next
        detenerTimers()
        ' Under On Error Resume Next, a failing lookup or reset skips to the next statement, so
        ' the remaining rows are still processed and reanudarTimers still runs.
        For Each drEq As DataGridViewRow In dgvEquipos.Rows
            With CType(equipos(drEq.Cells(0).Value).equipo, STV)
                ' Only units whose asynchronous and synchronous connections are both up get the
                ' reset; the others are passed over without a message.
                If .Asinc_Connect And .Sinc_Connect Then 'STV conectado
                    .set_Software_Reset()
                End If
            End With
        Next

        'Activa los timers
        'Reactiva los timers
        reanudarTimers()
    End Sub


#End Region

    ''' <summary>
    ''' Gives the IP column a numeric order, octet by octet, and the Estado column an order by the
    ''' hidden Tag of cell 3 rather than its shown text; other columns are left to the grid's
    ''' default comparison.
    ''' </summary>
    Private Sub dgvEquipos_SortCompare(sender As Object, e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvEquipos.SortCompare
        Dim partesIP1(), partesIP2() As String
        If e.Column.Name Is "IP" Then
            partesIP1 = e.CellValue1.ToString.Split("."c)
            partesIP2 = e.CellValue2.ToString.Split("."c)
            e.SortResult = comparaBytes(CByte(partesIP1(0)), CByte(partesIP2(0)))
            If e.SortResult = 0 Then
                e.SortResult = comparaBytes(CByte(partesIP1(1)), CByte(partesIP2(1)))
                If e.SortResult = 0 Then
                    e.SortResult = comparaBytes(CByte(partesIP1(2)), CByte(partesIP2(2)))
                    If e.SortResult = 0 Then
                        e.SortResult = comparaBytes(CByte(partesIP1(3)), CByte(partesIP2(3)))
                    End If
                End If
            End If
            ' Handled tells the grid, and dgvEquipos_Sorted, that SortResult is to be used.
            e.Handled = True
        ElseIf e.Column.Name Is "Estado" Then
            ' CStr turns a missing Tag into an empty string, so rows without a Tag compare equal
            ' to each other.
            e.SortResult = String.Compare(CStr(dgvEquipos.Rows(e.RowIndex1).Cells(3).Tag), CStr(dgvEquipos.Rows(e.RowIndex2).Cells(3).Tag))
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Mono's grid sorts a column by its shown text and never raises SortCompare, so once a column
    ''' is sorted the rows are put in the order that dgvEquipos_SortCompare gives, compared while the
    ''' grid is still unchanged. Columns it does not handle keep the order they have.
    ''' </summary>
    Private Sub dgvEquipos_Sorted(sender As Object, e As System.EventArgs) Handles dgvEquipos.Sorted
        Dim columna As DataGridViewColumn = dgvEquipos.SortedColumn
        If columna Is Nothing Then Return
        ' The comparison result is multiplied by sentido, so a result of 1 becomes -1 when the
        ' column is sorted in descending order.
        Dim sentido As Integer = If(dgvEquipos.SortOrder = SortOrder.Descending, -1, 1)
        Dim filas As List(Of DataGridViewRow) = dgvEquipos.Rows.Cast(Of DataGridViewRow)().ToList()
        filas.Sort(Function(f1, f2)
                       ' f1.Index and f2.Index are positions in the grid before it is cleared,
                       ' which the Estado comparison uses to read the Tag of cell 3.
                       Dim orden As New DataGridViewSortCompareEventArgs(columna, f1.Cells(columna.Index).Value, f2.Cells(columna.Index).Value, f1.Index, f2.Index)
                       dgvEquipos_SortCompare(dgvEquipos, orden)
                       ' For an unhandled column the row positions decide, so rows at 2 and 5 give
                       ' -3 and keep their current order.
                       Return If(orden.Handled, sentido * orden.SortResult, f1.Index - f2.Index)
                   End Function)
        ' The same row objects are added back in the sorted order, so their cells and Tags are
        ' kept.
        dgvEquipos.Rows.Clear()
        dgvEquipos.Rows.AddRange(filas.ToArray())
    End Sub

    Private Sub dgvEquipos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvEquipos.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The grid does not delete rows itself (AllowUserToDeleteRows is off: Mono's grid acts
            ' on Delete even with SuppressKeyPress). Rows are removed only through
            ' dgvEquiposEliminaSeleccionados, which also disposes the unit and removes its entry
            ' from equipos.
            e.SuppressKeyPress = True
            dgvEquiposEliminaSeleccionados()
            ' After the removal the grid is redrawn so the deleted rows disappear from view
            ' straight away.
            Thread.Sleep(1)
            dgvEquipos.Refresh()
        End If
        ' Alt+Left and Alt+Right step through the tabs without wrapping: at the first tab Alt+Left
        ' does nothing, and at the last Alt+Right does nothing.
        If e.Alt AndAlso tbcSTV.Visible Then
            If e.KeyCode = Keys.Left Then
                If tbcSTV.SelectedIndex > 0 Then
                    tbcSTV.SelectTab(tbcSTV.SelectedIndex - 1)
                    ' Focus goes back to the grid so that further arrow and Delete keys are
                    ' handled here and not by the tab control.
                    dgvEquipos.Select()
                End If
            ElseIf e.KeyCode = Keys.Right AndAlso tbcSTV.SelectedIndex < tbcSTV.TabCount - 1 Then
                tbcSTV.SelectTab(tbcSTV.SelectedIndex + 1)
                dgvEquipos.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Connection state is checked before the info panel is refreshed for the newly selected unit.
    ''' </summary>
    Private Sub dgvEquipos_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvEquipos.SelectionChanged
        comprobarConectados()
        refrescarInfoEquipo()
    End Sub

    ''' <summary>
    ''' Returns True only when dirIP passes ipCorrecta, is not already in the grid and every step
    ''' succeeds. Duplicates and invalid addresses return False, and any exception is caught,
    ''' leaving the return value at whatever it was when the exception was thrown.
    ''' </summary>
    Private Function dgvEquiposNuevoEquipo(dirIP As String) As Boolean
        Dim nuevoEquipo As sEquipo
        Dim filas As List(Of DataGridViewRow)
        Try
            If ipCorrecta(dirIP) Then
                ' A unit is a duplicate when the text of column 0 matches dirIP exactly, so the
                ' same address written with different spacing or leading zeros is not caught here.
                filas = (From fila As DataGridViewRow In dgvEquipos.Rows
                         Let ipFila = CStr(fila.Cells(0).Value)
                         Where ipFila = dirIP
                         Select fila).ToList()
                If filas.Count = 0 Then
                    ' Connect is called before the unit is stored, so a connection that throws
                    ' leaves neither an equipos entry nor a grid row.
                    nuevoEquipo.equipo = New STV()
                    nuevoEquipo.equipo.Connect(dirIP)
                    nuevoEquipo.ip = dirIP
                    nuevoEquipo.incidencias = New ListBox()
                    ' The IP is the key, matching the lookups by column 0 in the reset, delete and
                    ' sort code.
                    equipos.Add(nuevoEquipo, dirIP)
                    dgvEquipos.Rows.Add(dirIP)
                    dgvEquiposNuevoEquipo = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Removes every selected row together with its unit: the unit is disposed, its incidencias
    ''' list is emptied and disposed, and its equipos entry is removed by IP before the row itself.
    ''' </summary>
    Private Sub dgvEquiposEliminaSeleccionados()
        detenerTimers()
        Dim equipoEliminar As sEquipo
        For Each fila As DataGridViewRow In dgvEquipos.SelectedRows
            equipoEliminar = CType(equipos(fila.Cells(0).Value), sEquipo)
            equipoEliminar.equipo.Dispose()
            equipoEliminar.incidencias.Items.Clear()
            equipoEliminar.incidencias.Dispose()
            equipoEliminar.incidencias = Nothing
            equipos.Remove(fila.Cells(0).Value)
            dgvEquipos.Rows.Remove(fila)
        Next
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Resets only the unit in stvActiva, not every unit in the grid.
    ''' </summary>
    Private Sub btnGenReset_Click(sender As Object, e As System.EventArgs) Handles btnGenReset.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Software_Reset()
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Erases the unit's logo only when Info.Hay_Logo reports one; the set_Frontal_Borrar_Logo
    ''' result is compared with STV_ERR_OK to choose between the success and error messages.
    ''' </summary>
    Private Sub btnGenBorrarLogo_Click(sender As Object, e As System.EventArgs)
        If stvActiva.equipo.Info.Hay_Logo Then
            If stvActiva.equipo.set_Frontal_Borrar_Logo() = STV_DLL.STV.STV_ERR_OK Then
                MsgBox(rm.GetString("CustomLogoOk", CultureInfo.CurrentCulture), MsgBoxStyle.Information, "Control STV")
            Else
                MsgBox(rm.GetString("CustomLogoError", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, "Control STV")
            End If
        Else
            MsgBox(rm.GetString("CustomLogoNo", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, "Control STV")
        End If
    End Sub

    Private Sub ckEnableEtherNet_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckEnableEtherNet.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Enable_EtherNet(ckEnableEtherNet.Checked)
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' CheckedChanged is raised both for the button being unchecked and for the one being checked,
    ''' so the Checked test makes only the newly chosen model send its code, here 1, 2400 sends 2
    ''' and so on up to 5 for 4400.
    ''' </summary>
    Private Sub rb2200_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb2200.CheckedChanged
        If Not Automatico Then
            Return
        End If
        If rb2200.Checked Then
            detenerTimers()
            stvActiva.equipo.set_Model_STV(1)
            reanudarTimers()
            ' The restart message is shown after the timers resume, so it does not hold them
            ' paused while it waits for the user.
            MsgBox(rm.GetString("RestartSTV", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub rb2400_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb2400.CheckedChanged
        If Not Automatico Then
            Return
        End If
        If rb2400.Checked Then
            detenerTimers()
            stvActiva.equipo.set_Model_STV(2)
            reanudarTimers()
            MsgBox(rm.GetString("RestartSTV", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub rb2800_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb2800.CheckedChanged
        If Not Automatico Then
            Return
        End If
        If rb2800.Checked Then
            detenerTimers()
            stvActiva.equipo.set_Model_STV(3)
            reanudarTimers()
            MsgBox(rm.GetString("RestartSTV", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub rb4200_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb4200.CheckedChanged
        If Not Automatico Then
            Return
        End If
        If rb4200.Checked Then
            detenerTimers()
            stvActiva.equipo.set_Model_STV(4)
            reanudarTimers()
            MsgBox(rm.GetString("RestartSTV", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub rb4400_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb4400.CheckedChanged
        If Not Automatico Then
            Return
        End If
        If rb4400.Checked Then
            detenerTimers()
            stvActiva.equipo.set_Model_STV(5)
            reanudarTimers()
            MsgBox(rm.GetString("RestartSTV", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub chkCobraNet_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkCobraNet.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Enable_CM2(chkCobraNet.Checked)
        ' Turning the option off also sends False to set_Amp_Mode_Audio_Input and
        ' set_Amp_Mode_Enable_CobraNet_Prio, after set_Enable_CM2; turning it on changes only
        ' set_Enable_CM2.
        If Not chkCobraNet.Checked Then
            stvActiva.equipo.set_Amp_Mode_Audio_Input(False)
            stvActiva.equipo.set_Amp_Mode_Enable_CobraNet_Prio(False)
        End If
        reanudarTimers()
        MsgBox(rm.GetString("RestartSTV", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Sends preset code 3 to each channel and then to 80, with pauses, while a message is shown.
    ''' With more than two channels the pauses add up to 11000 ms; with two, to 7000 ms. They run on
    ''' the UI thread, so the form does not respond until quitarMensaje.
    ''' </summary>
    Private Sub btngenValoresFab_Click(sender As Object, e As System.EventArgs) Handles btngenValoresFab.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        mostrarMensaje(rm.GetString("LoadFactVals", CultureInfo.CurrentCulture))
        stvActiva.equipo.set_Amp_Presets(1, 3)
        Thread.Sleep(2000)
        stvActiva.equipo.set_Amp_Presets(2, 3)
        Thread.Sleep(2000)
        If stvActiva.equipo.Info.num_canales > 2 Then
            stvActiva.equipo.set_Amp_Presets(3, 3)
            Thread.Sleep(2000)
            stvActiva.equipo.set_Amp_Presets(4, 3)
            Thread.Sleep(3000)
        Else
            ' Two-channel units wait 1000 ms here instead of the 5000 ms spent on channels 3
            ' and 4.
            Thread.Sleep(1000)
        End If
        ' Channel 80 is the same one the priority preset buttons use, so this also restores the
        ' priority settings.
        stvActiva.equipo.set_Amp_Presets(80, 3)
        Thread.Sleep(2000)
        quitarMensaje()
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Only records the channel later handlers send to; nothing is sent to the unit here. The Tag
    ''' must hold a number from 0 to 255 or CByte throws.
    ''' </summary>
    Private Sub rbtCanal_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbtCanal1.CheckedChanged, rbtCanal2.CheckedChanged, rbtCanal3.CheckedChanged, rbtCanal4.CheckedChanged
        Dim rbt As RadioButton = CType(sender, RadioButton)
        If rbt.Checked And rbt.Tag IsNot Nothing Then
            stvCanalActivo = CByte(rbt.Tag)
        End If
    End Sub

    ''' <summary>
    ''' The label is updated before the Automatico test, so it follows the slider even when nothing
    ''' is sent.
    ''' </summary>
    Private Sub tkbGainLinearInput1_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainLinearInput1.Scroll
        lblGainLinearInput1.Text = CStr(tkbGainLinearInput1.Value)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Gain_Input_linear(stvCanalActivo, CShort(tkbGainLinearInput1.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbGainInput1_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainInput1.Scroll
        lblGainInput1.Text = CStr(tkbGainInput1.Value)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        ' True here and False in tkbGainOutput1_Scroll choose input or output gain. The slider
        ' value must lie between -128 and 127, or CSByte throws.
        stvActiva.equipo.set_Amp_Gain(stvCanalActivo, True, CSByte(tkbGainInput1.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbGainOutput1_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainOutput1.Scroll
        If Not Automatico Then
            Return
        End If
        ' This label is updated only after the Automatico test, so it keeps its old text while
        ' Automatico is False.
        lblGainOutput1.Text = CStr(tkbGainOutput1.Value)
        detenerTimers()
        stvActiva.equipo.set_Amp_Gain(stvCanalActivo, False, CSByte(tkbGainOutput1.Value))
        reanudarTimers()
    End Sub

    Private Sub chkMute_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMute.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Mute_Ch(stvCanalActivo, chk.Checked)
        reanudarTimers()
    End Sub

    Private Sub chkLoudness_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkLoudness.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Enable_Loudness(stvCanalActivo, chk.Checked)
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Enables or disables every other control in pnlChEq to match cbx, leaving cbx enabled so it
    ''' can still be clicked.
    ''' </summary>
    Private Sub EQ_estado_controles(cbx As CheckBox)
        If cbx.Checked Then
            For Each ctl As Control In pnlChEq.Controls
                If ctl IsNot cbx Then
                    ctl.Enabled = True
                End If
            Next
        Else
            For Each ctl As Control In pnlChEq.Controls
                If ctl IsNot cbx Then
                    ctl.Enabled = False
                End If
            Next
        End If
    End Sub

    Private Sub chkEQ_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkEQ.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If Not Automatico Then
            Return
        End If
        ' The panel state is set only past the Automatico test, so it does not follow the checkbox
        ' while Automatico is False.
        EQ_estado_controles(chk)
        detenerTimers()
        stvActiva.equipo.set_Amp_Enable_Equalizer(stvCanalActivo, chk.Checked)
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' A band change sends nothing here; the new band reaches the unit only with the next boost,
    ''' frequency, Q or gain change.
    ''' </summary>
    Private Sub nudEqInputBand1_ValueChanged(sender As Object, e As System.EventArgs) Handles nudEqInputBand1.ValueChanged
        If Not Automatico Then
            Return
        End If
    End Sub

    Private Sub tkbEqInputGain1_Scroll(sender As Object, e As System.EventArgs) Handles tkbEqInputGain1.Scroll
        lblEqInputGain1.Text = CStr(tkbEqInputGain1.Value)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        ' Each equalizer handler sends all five values together, so changing one resends the whole
        ' band. CUShort and CSByte round the Decimal values to whole numbers, halves to even: 2.5
        ' becomes 2 and 3.5 becomes 4.
        stvActiva.equipo.set_Amp_Equalizer(stvCanalActivo, CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
        reanudarTimers()
    End Sub

    Private Sub nudEqInputBoost1_ValueChanged(sender As Object, e As System.EventArgs) Handles nudEqInputBoost1.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Equalizer(stvCanalActivo, CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
        reanudarTimers()
    End Sub

    Private Sub nudEqInputFreq1_ValueChanged(sender As Object, e As System.EventArgs) Handles nudEqInputFreq1.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Equalizer(stvCanalActivo, CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
        reanudarTimers()
    End Sub

    Private Sub nudEqInputQ_Slope1_ValueChanged(sender As Object, e As System.EventArgs) Handles nudEqInputQ_Slope1.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Equalizer(stvCanalActivo, CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbDC1_Scroll(sender As Object, e As System.EventArgs) Handles tkbDC1.Scroll
        If Not Automatico Then
            Return
        End If
        ' As with the output gain, the label changes only while Automatico is True.
        lblDC1.Text = CStr(tkbDC1.Value)
        detenerTimers()
        stvActiva.equipo.set_Amp_DC(stvCanalActivo, CShort(tkbDC1.Value))
        reanudarTimers()
    End Sub

    Private Sub chkFiltro_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkFiltro.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Enable_Filter(stvCanalActivo, chkFiltro.Checked)
        reanudarTimers()
    End Sub

    Private Sub nudFreqFilter_ValueChanged(sender As Object, e As System.EventArgs) Handles nudFreqFilter.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        ' Frequency and gain go together in set_Amp_Filter, so this handler and
        ' tkbGainFilter1_Scroll both send the current value of the other control too.
        stvActiva.equipo.set_Amp_Filter(stvCanalActivo, CUShort(nudFreqFilter.Value), CSByte(tkbGainFilter1.Value))
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' This slider has no label update, unlike the other gain sliders.
    ''' </summary>
    Private Sub tkbGainFilter1_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainFilter1.Scroll
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Filter(stvCanalActivo, CUShort(nudFreqFilter.Value), CSByte(tkbGainFilter1.Value))
        reanudarTimers()
    End Sub

    Private Sub chkTono_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkTono.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Enable_Tone(stvCanalActivo, chkTono.Checked)
        reanudarTimers()
    End Sub

    Private Sub nudFreqTono_ValueChanged(sender As Object, e As System.EventArgs) Handles nudFreqTono.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Frec_Tone(stvCanalActivo, CUShort(nudFreqTono.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbGainTono_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainTono.Scroll
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Gain_Tone(stvCanalActivo, CSByte(tkbGainTono.Value))
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Handles both buttons and reads only rbtChLim70v, not sender, so any run sends 0 while 70v is
    ''' checked and 1 otherwise. The limiter setter takes no channel and acts on the whole unit.
    ''' </summary>
    Private Sub rbtModoLimitador_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbtChLim100v.CheckedChanged, rbtChLim70v.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        If rbtChLim70v.Checked Then
            stvActiva.equipo.set_Mode_Limiter_STV(0)
        Else
            stvActiva.equipo.set_Mode_Limiter_STV(1)
        End If
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Preset codes used by these buttons: 2 saves, 1 loads and 3 loads factory values, each sent
    ''' for stvCanalActivo.
    ''' </summary>
    Private Sub btnChGuardaPreset_Click(sender As Object, e As System.EventArgs) Handles btnChGuardaPreset.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Presets(stvCanalActivo, 2)
        reanudarTimers()
    End Sub

    Private Sub btnChCargaPreset_Click(sender As Object, e As System.EventArgs) Handles btnChCargaPreset.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Presets(stvCanalActivo, 1)
        reanudarTimers()
    End Sub

    Private Sub btnChCargaFabrica_Click(sender As Object, e As System.EventArgs) Handles btnChCargaFabrica.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Presets(stvCanalActivo, 3)
        reanudarTimers()
    End Sub

    Private Sub chkManiobra5vPrio_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkManiobra5vPrio.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Level_Active_Prio(chkManiobra5vPrio.Checked)
        reanudarTimers()
    End Sub

    Private Sub chkPuertaRuidoPrio_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkPuertaRuidoPrio.CheckedChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Mode_Active_Prio(chkPuertaRuidoPrio.Checked)
        reanudarTimers()
    End Sub

    Private Sub nudUmbralPuertaRuido_ValueChanged(sender As Object, e As System.EventArgs) Handles nudUmbralPuertaRuido.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        ' The threshold must lie between -128 and 127, or CSByte throws.
        stvActiva.equipo.set_Amp_ThresHold_Active_Prio(CSByte(nudUmbralPuertaRuido.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbGainLinearInputPrio_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainLinearInputPrio.Scroll
        lblGainLinearInputPrio.Text = CStr(tkbGainLinearInputPrio.Value)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Gain_Input_Linear_Prio(CShort(tkbGainLinearInputPrio.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbGainInputPrio_Scroll(sender As Object, e As System.EventArgs) Handles tkbGainInputPrio.Scroll
        lblGainInputPrio.Text = CStr(tkbGainInputPrio.Value)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Gain_Prio(CSByte(tkbGainInputPrio.Value))
        reanudarTimers()
    End Sub

    Private Sub nudFilterPrioBoost_ValueChanged(sender As Object, e As System.EventArgs) Handles nudFilterPrioBoost.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
        reanudarTimers()
    End Sub

    Private Sub nudFilterPrioFreq_ValueChanged(sender As Object, e As System.EventArgs) Handles nudFilterPrioFreq.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
        reanudarTimers()
    End Sub

    Private Sub nudFilterPrioQ_Slope_ValueChanged(sender As Object, e As System.EventArgs) Handles nudFilterPrioQ_Slope.ValueChanged
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
        reanudarTimers()
    End Sub

    Private Sub tkbFilterPrioGain_Scroll(sender As Object, e As System.EventArgs) Handles tkbFilterPrioGain.Scroll
        lblFilterPrioGain.Text = CStr(tkbFilterPrioGain.Value)
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
        reanudarTimers()
    End Sub

    ''' <summary>
    ''' The priority buttons send the same preset codes as the channel buttons, 2, 1 and 3, but
    ''' always with channel 80.
    ''' </summary>
    Private Sub btnPrioGuardaPreset_Click(sender As Object, e As System.EventArgs) Handles btnPrioGuardaPreset.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Presets(80, 2)
        reanudarTimers()
    End Sub

    Private Sub btnPrioCargaPreset_Click(sender As Object, e As System.EventArgs) Handles btnPrioCargaPreset.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Presets(80, 1)
        reanudarTimers()
    End Sub

    Private Sub btnPrioCargaFabrica_Click(sender As Object, e As System.EventArgs) Handles btnPrioCargaFabrica.Click
        If Not Automatico Then
            Return
        End If
        detenerTimers()
        stvActiva.equipo.set_Amp_Presets(80, 3)
        reanudarTimers()
    End Sub

End Class
