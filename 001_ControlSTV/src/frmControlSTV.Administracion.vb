Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

#Region "1 Apartado : Declaraciones"

    'indica si esta conectado con la estactiva

    'Formularios Creados

#End Region 'Apartado de declaraciones

#Region "13 Apartado : Firmware"


    ''' <summary>
    ''' Firmware update for every unit in the grid. Each row supplies the IP from cell 0 and the
    ''' version from cell 2, and the IP string is the Collection key. The unit's refresh is switched
    ''' off before the modal frmBootLoader runs and switched back on for every row afterwards.
    ''' Collection.Add throws on a repeated key, and dgvEquiposNuevoEquipo never adds a second row
    ''' with the same IP.
    ''' </summary>
    Private Sub ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                                           ByVal e As System.EventArgs) Handles ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem.Click
        Dim stvFirmActualizar As sEquipoFirm
        Dim equiposActualizarFirm As New Collection


        ' Timers are stopped before the row count is checked, so the single reanudarTimers at the
        ' end balances both branches.
        detenerTimers()

        If dgvEquipos.Rows.Count > 0 Then
            For Each r In dgvEquipos.Rows
                stvFirmActualizar.ip = r.Cells(0).Value
                stvFirmActualizar.ver = r.Cells(2).Value
                equiposActualizarFirm.Add(stvFirmActualizar, stvFirmActualizar.ip)
                ' The same IP string that keys the Collection also looks the unit up in equipos.
                CType(equipos(stvFirmActualizar.ip), sEquipo).equipo.set_Refresco(False)
            Next

            cargaFirmware = New frmBootLoader(equiposActualizarFirm)
            ' The main form is hidden only while ShowDialog blocks. It comes back when the
            ' bootloader dialog closes, whatever its result.
            Me.Visible = False
            cargaFirmware.ShowDialog()
            Me.Visible = True

            ' This pass reads the rows again rather than reusing the Collection, so it relies on
            ' the grid not changing while the dialog is open.
            For Each r In dgvEquipos.Rows
                CType(equipos(r.Cells(0).Value), sEquipo).equipo.set_Refresco(True)
            Next

            equiposActualizarFirm.Clear()
            equiposActualizarFirm = Nothing

            ' cargaFirmware is disposed and cleared after each run, so every update gets a new
            ' frmBootLoader.
            cargaFirmware.Dispose()
            cargaFirmware = Nothing
        Else
            MsgBox(rm.GetString("ListNoDevices", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxWarning", System.Globalization.CultureInfo.CurrentCulture))
        End If

        reanudarTimers()
    End Sub


    ''' <summary>
    ''' Same flow as the all-units handler, limited to the selected rows. Here set_Refresco is not
    ''' changed before or after the dialog.
    ''' </summary>
    Private Sub ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                                                    ByVal e As System.EventArgs) Handles ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem.Click
        Dim stvFirmActualizar As sEquipoFirm
        Dim equiposActualizarFirm As New Collection

        detenerTimers()

        If dgvEquipos.SelectedRows.Count > 0 Then
            For Each S In dgvEquipos.SelectedRows
                ' CStr makes the Collection key a string even when the cell value is of another
                ' type.
                stvFirmActualizar.ip = CStr(S.Cells(0).Value)
                stvFirmActualizar.ver = S.Cells(2).Value
                equiposActualizarFirm.Add(stvFirmActualizar, stvFirmActualizar.ip)
            Next

            cargaFirmware = New frmBootLoader(equiposActualizarFirm)
            Me.Visible = False
            cargaFirmware.ShowDialog()
            Me.Visible = True

            equiposActualizarFirm.Clear()
            equiposActualizarFirm = Nothing

            cargaFirmware.Dispose()
            cargaFirmware = Nothing
        Else
            MsgBox(rm.GetString("NoSelectedDevices", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxWarning", System.Globalization.CultureInfo.CurrentCulture))
        End If

        reanudarTimers()
    End Sub

#End Region 'Apartado Firmware

#Region "12 Apartado : Administracion:Presets"


    ''' <summary>
    ''' Only opens the save dialog when exactly one row is selected. The file is written in
    ''' sfdPresetEquipo_FileOk, which runs only when the user confirms a file name.
    ''' </summary>
    Private Sub MenuEquipoGuardarPreset_Click(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles MenuEquipoGuardarPreset.Click
        If dgvEquipos.SelectedRows.Count = 1 Then
            ' Each time, the dialog offers "preset.stv" as the file name with the stv extension.
            sfdPresetEquipo.FileName = "preset.stv"
            sfdPresetEquipo.DefaultExt = "stv"
            sfdPresetEquipo.Filter = rm.GetString("PresetFileFilter", System.Globalization.CultureInfo.CurrentCulture)
            sfdPresetEquipo.ShowDialog()
        Else
            MsgBox(rm.GetString("OnlyOneDevice", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, "")
        End If

    End Sub


    ''' <summary>
    ''' The file name is cleared so the dialog never offers the previous file again. The load itself
    ''' runs in ofdPresetEquipo_FileOk.
    ''' </summary>
    Private Sub MenuEquipoCargarPreset_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles MenuEquipoCargarPreset.Click
        If dgvEquipos.SelectedRows.Count = 1 Then
            ofdPresetEquipo.FileName = ""
            ofdPresetEquipo.Multiselect = False
            ofdPresetEquipo.DefaultExt = "stv"
            ofdPresetEquipo.Filter = rm.GetString("PresetFileFilter", System.Globalization.CultureInfo.CurrentCulture)
            ofdPresetEquipo.ShowDialog()

        Else
            MsgBox(rm.GetString("OnlyOneDevice", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, "")
        End If
    End Sub

    ''' <summary>
    ''' Writes the active unit's Info structure to the chosen file with BinaryFormatter.
    ''' FileMode.Create replaces any existing file. Timers are resumed on both the success path and
    ''' the error path.
    ''' </summary>
    Private Sub sfdPresetEquipo_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs) Handles sfdPresetEquipo.FileOk
        Dim ms As FileStream
        Dim bf As BinaryFormatter
        Dim savefile As SaveFileDialog

        Try
            bf = New BinaryFormatter
            detenerTimers()
            savefile = CType(sender, SaveFileDialog)

            ' FileShare.None keeps other readers and writers out until the stream is closed.
            ms = New FileStream(savefile.FileName, FileMode.Create, FileAccess.Write, FileShare.None)
            bf.Serialize(ms, stvActiva.equipo.Info)
            ms.Close()
            ms.Dispose()

            reanudarTimers()
        Catch ex As Exception
            ' ms is still Nothing when the FileStream constructor itself threw, which is why it is
            ' tested before Close.
            If ms IsNot Nothing Then ms.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
            reanudarTimers()
        End Try
    End Sub

    ''' <summary>
    ''' Reads an sSTV_INFO preset and sends each field to the active unit in this order: general
    ''' settings, model, per-channel settings, then the priority input. Every step runs on the UI
    ''' thread. With the one-second pauses below, each channel takes at least 9 s, so a four-channel
    ''' preset blocks the form for at least 36 s.
    ''' </summary>
    Private Sub ofdPresetEquipo_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ofdPresetEquipo.FileOk
        Dim ms As FileStream
        Dim info As STV_DLL.STV.sSTV_INFO
        Dim bf As BinaryFormatter
        Dim openfile As OpenFileDialog
        Try
            bf = New BinaryFormatter
            ' The binder has to be set before Deserialize, so that every type named in the file
            ' passes through BindToType first.
            bf.Binder = New BinderPreset
            detenerTimers()
            openfile = CType(sender, OpenFileDialog)

            ms = New FileStream(openfile.FileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' If the file's root object is not an sSTV_INFO, the cast throws and the Catch shows
            ' the message.
            info = CType(bf.Deserialize(ms), STV_DLL.STV.sSTV_INFO)
            ms.Close()
            ms.Dispose()

            ' The message window stays up for the whole transfer. It is removed at the end, or in
            ' the Catch on failure.
            mostrarMensaje(rm.GetString("LoadSTVpreset", System.Globalization.CultureInfo.CurrentCulture))

            With stvActiva.equipo
                'cargo valores contenidos en el preset
                .set_Power_On(info.Power_On)

                ' The model number comes from channels × power per channel: 2×2→1, 2×4→2, 2×8→3,
                ' 4×2→4, 4×4→5. Any other combination sends no model. For example, num_canales 4
                ' with pot_canal 2 gives 4.
                If info.num_canales = 2 Then
                    If info.pot_canal = 2 Then
                        .set_Model_STV(1)
                    ElseIf info.pot_canal = 4 Then
                        .set_Model_STV(2)
                    ElseIf info.pot_canal = 8 Then
                        .set_Model_STV(3)
                    End If
                ElseIf info.num_canales = 4 Then
                    If info.pot_canal = 2 Then
                        .set_Model_STV(4)
                    ElseIf info.pot_canal = 4 Then
                        .set_Model_STV(5)
                    End If
                End If

                ' These flags are sent before the channel loop, so CobraNet and the input mode are
                ' set before the CobraNet names are written.
                .set_Enable_CM2(info.hay_CobraNet)
                .set_Amp_Mode_Enable_CobraNet_Prio(info.Prioridad_CobraNet_Habilitada)
                .set_Amp_Mode_Audio_Input(info.Entrada_Digital)
                .set_Enable_EtherNet(info.hay_EtherNet)

                Dim ut As New System.Text.UTF8Encoding
                Dim longitud As Byte
                Dim indmodAmp As Byte
                Dim indcanal As Byte
                Dim indice As Byte
                Dim nombre As String


                ' Channels are numbered from 1 for the unit. A num_canales of 0 skips the loop and
                ' sends only the priority settings.
                For canal As Byte = 1 To info.num_canales
                    ' Channels 3 and 4 come from the second amplifier module. For example, channel
                    ' 3 gives indmodAmp 1 and indcanal 3-2-1 = 0, and channel 2 gives indmodAmp 0
                    ' and indcanal 1.
                    If canal > 2 Then
                        'El preset tiene dos modulos
                        indmodAmp = 1
                        indcanal = canal - 2
                    Else
                        'El preset tiene un modulo
                        indmodAmp = 0
                        indcanal = canal
                    End If
                    indcanal = indcanal - 1

                    .set_Amp_Gain(canal, True, info.modAmp(indmodAmp).Canal(indcanal).GainInput)
                    .set_Amp_Gain_Input_linear(canal, info.modAmp(indmodAmp).Canal(indcanal).GainLinearInput)
                    .set_Amp_Gain(canal, False, info.modAmp(indmodAmp).Canal(indcanal).GainOutput)
                    .set_Amp_Enable_Limiter(canal, info.modAmp(indmodAmp).Canal(indcanal).EnableLimiter)

                    ' This setter takes no channel, so it is sent once per channel, each time with
                    ' that channel's stored mode.
                    .set_Mode_Limiter_STV(info.modAmp(indmodAmp).Canal(indcanal).Limitador_Modo)
                    .set_Amp_Decay_Limiter(canal, info.modAmp(indmodAmp).Canal(indcanal).DecayLimiter)
                    .set_Amp_TC_Limiter(canal, info.modAmp(indmodAmp).Canal(indcanal).TCLimiter)
                    .set_Amp_Threshold_Limiter(canal, info.modAmp(indmodAmp).Canal(indcanal).ThresHoldLimiter)

                    .set_Amp_Enable_Filter(canal, info.modAmp(indmodAmp).Canal(indcanal).EnableFilter)
                    .set_Amp_Filter(canal, info.modAmp(indmodAmp).Canal(indcanal).FrecFilter, _
                                         info.modAmp(indmodAmp).Canal(indcanal).GainFilter)

                    .set_Amp_Enable_Tone(canal, info.modAmp(indmodAmp).Canal(indcanal).EnableTone)
                    .set_Amp_Frec_Tone(canal, info.modAmp(indmodAmp).Canal(indcanal).FreqTone)
                    .set_Amp_Gain_Tone(canal, info.modAmp(indmodAmp).Canal(indcanal).GainTone)

                    .set_Amp_DC(canal, info.modAmp(indmodAmp).Canal(indcanal).DC)
                    .set_Amp_Enable_Equalizer(canal, info.modAmp(indmodAmp).Canal(indcanal).EnableEq)

                    ' The stored arrays hold seven bands at indices 0..6. The unit numbers them
                    ' 1..7, hence indice + 1. A one-second pause comes before each band, so every
                    ' channel spends 7 s here.
                    For indice = 0 To 6
                        Thread.Sleep(1000)
                        .set_Amp_Equalizer(canal, indice + 1, info.modAmp(indmodAmp).Canal(indcanal).BoostEq(indice), _
                                                          info.modAmp(indmodAmp).Canal(indcanal).FreqEq(indice), _
                                                          info.modAmp(indmodAmp).Canal(indcanal).Q_SlopeEq(indice), _
                                                          info.modAmp(indmodAmp).Canal(indcanal).GainEq(indice))
                    Next

                    .set_Amp_Mute_Ch(canal, CBool(info.modAmp(indmodAmp).Canal(indcanal).Mute))

                    .set_Amp_Enable_Loudness(canal, info.modAmp(indmodAmp).Canal(indcanal).EnableLoudNess)

                    ' The name arrays are scanned for their first zero byte, up to 20 bytes.
                    ' longitud becomes that count, and only those bytes are decoded as UTF-8. For
                    ' example, four text bytes followed by zeros give longitud 4.
                    Thread.Sleep(1000)
                    longitud = 0
                    While longitud < 20 AndAlso info.modAmp(indmodAmp).Canal(indcanal).Nombre_Fuente_Cobranet(longitud) <> 0
                        longitud += 1
                    End While

                    nombre = ut.GetString(info.modAmp(indmodAmp).Canal(indcanal).Nombre_Fuente_Cobranet, 0, longitud)
                    .set_CobraNet_Nombre_Fuente(canal, nombre)

                    ' The zone name follows the same rule as the source name, after another
                    ' one-second pause.
                    Thread.Sleep(1000)
                    longitud = 0
                    While longitud < 20 AndAlso info.modAmp(indmodAmp).Canal(indcanal).Nombre_Zona_Cobranet(longitud) <> 0
                        longitud += 1
                    End While

                    nombre = ut.GetString(info.modAmp(indmodAmp).Canal(indcanal).Nombre_Zona_Cobranet, 0, longitud)
                    .set_CobraNet_Nombre_Zona(canal, nombre)

                Next

                ut = Nothing

                ' Priority settings are global and are always taken from module 0, whatever the
                ' channel count.
                .set_Amp_Mode_Active_Prio(info.Prioridad_Modo_Presencia)

                .set_Amp_Gain_Input_Linear_Prio(info.modAmp(0).Prio.GainLinearInputPrio)
                .set_Amp_Gain_Prio(info.modAmp(0).Prio.GainPrio)

                .set_Amp_Filter_Prio(info.modAmp(0).Prio.BoostFilterPrio, _
                                 info.modAmp(0).Prio.FrecFilterPrio, _
                                 info.modAmp(0).Prio.Q_SlopeFilterPrio, _
                                 info.modAmp(0).Prio.GainFilterPrio)
                .set_Amp_ThresHold_Active_Prio(info.Prioridad_Umbral_activacion)
                .set_Amp_Level_Active_Prio(info.Prioridad_Activacion_5V)

            End With

            quitarMensaje()
            ' The closing box tells the user to restart the unit. It is modal, and reanudarTimers
            ' runs only after it is dismissed.
            MsgBox(rm.GetString("RestartSTV", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation)

            reanudarTimers()
        Catch ex As Exception
            ' Any failure partway leaves the settings already sent in place. Only the stream, the
            ' message window and the timers are cleaned up.
            If ms IsNot Nothing Then ms.Close()
            quitarMensaje()
            MsgBox(ex.Message, MsgBoxStyle.Critical, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
            reanudarTimers()
        End Try

    End Sub

    ''' <summary>
    ''' A preset file names only STV_DLL.STV's own structures and their arrays; any other type is
    ''' refused before an object of it is made.
    ''' </summary>
    Private Class BinderPreset
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Called by BinaryFormatter for every type name in the stream. The assemblyName from the
        ''' file is never used: lookup is always in STV's own assembly.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim tipo As Type = Nothing
            ' Nested types appear as the outer type's full name, then "+" and the nested name.
            ' Only names with that prefix are looked up, and an unknown name leaves tipo as
            ' Nothing.
            If typeName.StartsWith(GetType(STV_DLL.STV).FullName & "+") Then tipo = GetType(STV_DLL.STV).Assembly.GetType(typeName)
            ' An array is judged by its element type, so an array of a nested structure passes. A
            ' nested class, or an array of one, is rejected with a SerializationException.
            If tipo Is Nothing OrElse Not (If(tipo.IsArray, tipo.GetElementType(), tipo)).IsValueType Then
                Throw New System.Runtime.Serialization.SerializationException(typeName)
            End If
            Return tipo
        End Function
    End Class

#End Region ' 12 Apartado : Preset

#Region "15 Apartado controles con imagenes admon_logo"

    '********
    '* Logo *
    '********
    Private Sub BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem.Click
        ' Failures are gathered as one IP per line and shown together at the end. Units that are
        ' not connected, or that report no logo, are skipped and do not count as errors.
        Dim msgError As String
        msgError = ""

        detenerTimers()

        If dgvEquipos.SelectedRows.Count > 0 Then

            For Each S As DataGridViewRow In dgvEquipos.SelectedRows
                With CType(equipos(S.Cells(0).Value).equipo, STV_DLL.STV)
                    ' Both the asynchronous and the synchronous connection must be up. And
                    ' evaluates both properties every time.
                    If .Asinc_Connect And .Sinc_Connect Then
                        If .Info.Hay_Logo Then
                            ' Any return other than STV_ERR_OK adds the row's IP to the error
                            ' list.
                            If .set_Frontal_Borrar_Logo() <> STV_DLL.STV.STV_ERR_OK Then
                                msgError = msgError + S.Cells(0).Value + vbCrLf
                            End If
                        End If

                    End If
                End With

            Next

            If msgError.Length > 0 Then
                MsgBox(rm.GetString("LogoDeleteError", System.Globalization.CultureInfo.CurrentCulture) + vbCrLf + msgError, MsgBoxStyle.Exclamation, "Control STV")
            Else
                MsgBox(rm.GetString("LogoDeleteOk", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Information, "Control STV")
            End If
        Else
            MsgBox(rm.GetString("NoSelectedDevices", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, "Control STV")
        End If

        reanudarTimers()
    End Sub

    ''' <summary>
    ''' Same logic as the selected-rows variant, applied to every row in the grid.
    ''' </summary>
    Private Sub BorrarLogoDeTodosLosEquiposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarLogoDeTodosLosEquiposToolStripMenuItem.Click
        Dim msgError As String
        msgError = ""

        detenerTimers()


        If dgvEquipos.Rows.Count > 0 Then

            For Each S As DataGridViewRow In dgvEquipos.Rows
                With CType(equipos(S.Cells(0).Value).equipo, STV_DLL.STV)
                    If .Asinc_Connect And .Sinc_Connect Then
                        If .Info.Hay_Logo Then
                            If .set_Frontal_Borrar_Logo() <> STV_DLL.STV.STV_ERR_OK Then
                                msgError = msgError + S.Cells(0).Value + vbCrLf
                            End If
                        End If
                    End If
                End With
            Next

            If msgError.Length > 0 Then
                MsgBox(rm.GetString("LogoDeleteError", System.Globalization.CultureInfo.CurrentCulture) + vbCrLf + msgError, MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
            Else
                MsgBox(rm.GetString("LogoDeleteOk", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Information, "Control STV")
            End If
        Else
            MsgBox(rm.GetString("ListNoDevices", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
        End If

        reanudarTimers()
    End Sub

    Private Sub NuevoLogoPersonalizadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoLogoPersonalizadoToolStripMenuItem.Click
        Dim respuestaForm As DialogResult
        Dim msgError As String
        msgError = ""
        cargaLogo = New frmLogo
        respuestaForm = cargaLogo.ShowDialog()

        ' A dialog closed with any result other than OK sends nothing and shows no message. The
        ' dialog is still disposed below.
        If respuestaForm = Windows.Forms.DialogResult.OK Then
            If cargaLogo.fichero <> "" Then
                If cargaLogo.logook Then
                    If cargaLogo.todos Then
                        For Each S As DataGridViewRow In dgvEquipos.Rows
                            With CType(equipos(S.Cells(0).Value).equipo, STV_DLL.STV)
                                If .set_Frontal_Logo(cargaLogo.byteslogo) <> STV_DLL.STV.STV_ERR_OK Then
                                    msgError = msgError + S.Cells(0).Value + vbCrLf
                                End If
                            End With
                        Next
                    Else
                        If dgvEquipos.SelectedRows.Count > 0 Then
                            For Each S As DataGridViewRow In dgvEquipos.SelectedRows
                                With CType(equipos(S.Cells(0).Value).equipo, STV_DLL.STV)
                                    If .set_Frontal_Logo(cargaLogo.byteslogo) <> STV_DLL.STV.STV_ERR_OK Then
                                        msgError = msgError + S.Cells(0).Value + vbCrLf
                                    End If
                                End With
                            Next
                        Else
                            MsgBox(rm.GetString("NoSelectedDevices", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
                        End If
                    End If

                    If msgError.Length > 0 Then
                        MsgBox(rm.GetString("LogoUploadError", System.Globalization.CultureInfo.CurrentCulture) + vbCrLf + msgError, MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
                    ElseIf cargaLogo.todos Or dgvEquipos.SelectedRows.Count > 0 Then
                        MsgBox(rm.GetString("LogoUploadOk", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Information, "Control STV")
                    End If
                Else
                    MsgBox(rm.GetString("LogoFileError", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Critical, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
                End If
            Else
                MsgBox(rm.GetString("LogoFileNoSelec", System.Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Critical, rm.GetString("MsgBoxError", System.Globalization.CultureInfo.CurrentCulture))
            End If
        End If

        ' Disposal runs on every path, including Cancel, so each menu click builds a new frmLogo.
        cargaLogo.Dispose()
        cargaLogo = Nothing

    End Sub
#End Region 'Apartado logo

#Region "17 Apartado mensajes"
    ''' <summary>
    ''' Keeps at most one non-modal message window. If one exists, its text is replaced instead of
    ''' opening another. Refresh paints it at once, which matters because callers such as
    ''' ofdPresetEquipo_FileOk then block the UI thread with Thread.Sleep.
    ''' </summary>
    Private Sub mostrarMensaje(ByVal msj As String)
        If frmMsj Is Nothing Then
            frmMsj = New frmMensaje(msj)
            frmMsj.Show()
        Else
            frmMsj.cambiaMensaje(msj)
        End If

        frmMsj.Refresh()
    End Sub

    ''' <summary>
    ''' Does nothing when no window is open, so error paths can call it even if mostrarMensaje never
    ''' ran.
    ''' </summary>
    Private Sub quitarMensaje()
        If frmMsj IsNot Nothing Then
            frmMsj.Close()
            frmMsj.Dispose()
            frmMsj = Nothing
        End If
    End Sub

#End Region ' 17 Apartado mensajes

#Region "8 Apartado : Controles con eventos automaticos"



    '* CheckBox Fuente DC Disponible*
    '********************************
    Private Sub chkDC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDC.CheckedChanged
        ' Only enables the DC slider and its label. Nothing is sent to the unit, and Automatico is
        ' not checked.
        tkbDC1.Enabled = chkDC.Checked
        lblDC1.Enabled = chkDC.Checked

    End Sub

    '*Fuente de Audio Lineal Disponible*
    '**********************************************************************
    Private Sub chkGLineal_CheckedChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) Handles chkGLineal.CheckedChanged
        tkbGainLinearInput1.Enabled = chkGLineal.Checked
        lblGainLinearInput1.Enabled = chkGLineal.Checked

    End Sub


    ''' <summary>
    ''' Same as chkGLineal, for the priority input's linear-gain slider and label.
    ''' </summary>
    Private Sub chkGLinealPrio_CheckedChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles chkGLinealPrio.CheckedChanged
        tkbGainLinearInputPrio.Enabled = chkGLinealPrio.Checked
        lblGainLinearInputPrio.Enabled = chkGLinealPrio.Checked

    End Sub

    ''' <summary>
    ''' Only when Automatico is True is the change sent to the unit; otherwise just the control
    ''' changes. Timers are stopped around the send.
    ''' </summary>
    Private Sub rbPowerOn_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles rbPowerOn.CheckedChanged
        If Automatico Then
            detenerTimers()
            stvActiva.equipo.set_Power_On(rbPowerOn.Checked)
            reanudarTimers()
        End If
    End Sub

    ''' <summary>
    ''' Selecting digital input sends it only when CobraNet is checked. Leaving digital first turns
    ''' off CobraNet priority and then sends the non-digital input mode.
    ''' </summary>
    Private Sub rbDigital_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDigital.CheckedChanged
        If Automatico Then
            detenerTimers()
            If rbDigital.Checked Then
                If chkCobraNet.Checked Then
                    stvActiva.equipo.set_Amp_Mode_Audio_Input(rbDigital.Checked)
                End If
            Else
                stvActiva.equipo.set_Amp_Mode_Enable_CobraNet_Prio(False)
                stvActiva.equipo.set_Amp_Mode_Audio_Input(rbDigital.Checked)
            End If

            reanudarTimers()
        End If
    End Sub

#End Region ' 8 Apartado Controles con eventos automaticos



    ''' <summary>
    ''' Clicking the language that is already checked does nothing. Otherwise the other item is
    ''' unchecked and ChangeLanguage switches to en-GB. The sender is used late-bound.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If Not sender.checked Then
            sender.checked = True
            ToolStripMenuItem4.Checked = False
            ChangeLanguage("en-GB")

        End If
    End Sub

    ''' <summary>
    ''' Mirror of ToolStripMenuItem3, switching to es-ES.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If Not sender.checked Then
            sender.checked = True
            ToolStripMenuItem3.Checked = False
            ChangeLanguage("es-ES")
        End If
    End Sub



End Class
