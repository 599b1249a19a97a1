' Keeps the control form's tab pages in step with the device chosen in the dgvEquipos grid.
' refrescarInfoEquipo resolves the single selected row to an entry of equipos, stores it in
' stvActiva, and only when both its asynchronous and synchronous links are up copies that device's
' Info data into the controls of whichever tab is currently selected. The channel to show comes
' from stvCanalActivo and the equaliser band from nudEqInputBand1. While the controls are written,
' Automatico is False and a static flag turns away nested calls. HabilitarTabs switches all six
' tab pages on or off together.
Option Strict Off
Option Explicit On
Imports System.Text
Imports System.IO.Ports
Imports System.Math
Imports STV_DLL
Imports STV_DLL.STV
Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

#Region "Manejo equipo activo"

    Private Sub refrescarInfoEquipo()
        ' Static, so it keeps its value between calls on this form. A call made while a previous
        ' one is still writing controls (for example through a change event raised by those
        ' assignments) returns at once instead of refilling the tabs halfway through.
        Static bloqueado As Boolean = False
        Try
            If bloqueado Then Exit Sub

            ' Exactly one selected row is required; with none or several, the last branch clears
            ' stvActiva and blanks the display.
            If dgvEquipos.SelectedRows.Count = 1 Then
                Dim lfila As DataGridViewRow  'Es la fila del datagriView de la lista de equipos conectados
                lfila = dgvEquipos.SelectedRows.Item(0)
                ' The first cell of the row is the key into equipos, and the same value is shown
                ' as the device's IP on the general tab.
                stvActiva = equipos.Item(lfila.Cells(0).Value)

                ' Both links must be up; if either is down, the tabs are disabled and showNothing
                ' runs, but stvActiva still points at this device.
                If stvActiva.equipo.Asinc_Connect And stvActiva.equipo.Sinc_Connect Then
                    bloqueado = True
                    ' Automatico stays False while device values are pushed into the controls and
                    ' is set back to True once every assignment below has finished.
                    Automatico = False
                    tbcSTV.Visible = True
                    HabilitarTabs(True)
                    Dim lstvInfo As sSTV_INFO = stvActiva.equipo.Info
                    ' A two-channel unit has only module 1, so the channel 3 and 4 controls are
                    ' hidden or disabled. If one of those channels was selected, the selection
                    ' moves to channel 1 first so it never rests on a hidden channel.
                    If lstvInfo.num_canales = 2 Then
                        If rbtCanal3.Checked Or rbtCanal4.Checked Then
                            rbtCanal1.Checked = True
                        End If
                        rbtCanal3.Enabled = False
                        rbtCanal4.Enabled = False
                        pnlCobC3.Visible = False
                        pnlCobC4.Visible = False
                        pnlMedCh3.Visible = False
                        pnlMedCh4.Visible = False
                        tbxLogComMdl2.Enabled = False
                        lblLogComMdl2.Enabled = False
                        For Each c As Control In gbxErrMods.Controls
                            ' Each control's Tag holds its module number. A control with no Tag
                            ' converts to 0 and keeps its visibility, while a non-numeric Tag
                            ' throws and ends the refresh in the Catch.
                            If CByte(c.Tag) > 1 Then c.Visible = False
                        Next
                        For Each c As Control In gbxErrChans.Controls
                            ' Here the Tag is the channel number, so only the channel 3 and 4
                            ' indicators are hidden.
                            If CByte(c.Tag) > 2 Then c.Visible = False
                        Next
                    Else
                        ' Any channel count other than 2 shows every control again, which undoes
                        ' the hiding done for a previously selected two-channel unit.
                        rbtCanal3.Enabled = True
                        rbtCanal4.Enabled = True
                        pnlCobC3.Visible = True
                        pnlCobC4.Visible = True
                        pnlMedCh3.Visible = True
                        pnlMedCh4.Visible = True
                        lblLogComMdl2.Enabled = True
                        tbxLogComMdl2.Enabled = True
                        For Each c As Control In gbxErrMods.Controls
                            If CByte(c.Tag) > 1 Then c.Visible = True
                        Next
                        For Each c As Control In gbxErrChans.Controls
                            If CByte(c.Tag) > 2 Then c.Visible = True
                        Next
                    End If
                    Dim lAmp As Byte, lCanal As Byte
                    ' Maps the 1-based global channel to a module index and a 0-based channel
                    ' inside that module. Channel 3 gives lAmp 1, lCanal 0; channel 2 gives lAmp
                    ' 0, lCanal 1. stvCanalActivo is expected to be 1 to 4.
                    If stvCanalActivo > 2 Then
                        lAmp = 1
                        lCanal = stvCanalActivo - 2
                    Else
                        lAmp = 0
                        lCanal = stvCanalActivo
                    End If
                    lCanal -= 1
                    ' Zero-based equaliser band: band 1 in the spinner reads index 0 of the
                    ' GainEq, BoostEq, FreqEq and Q_SlopeEq arrays.
                    Dim lEq As Byte = nudEqInputBand1.Value - 1
                    Dim lstvInfo2 As sSTV_INFO = stvActiva.equipo.Info
                    ' Only the selected tab is filled, so the other tabs keep older values until
                    ' they are selected and this routine runs again.
                    If tbcSTV.SelectedTab Is tbcSTVgeneral Then
                        ' The model name is built from the channel count and per-channel power; 4
                        ' channels with pot_canal 2 give "STV-4200", matching the rb4200 radio
                        ' button below.
                        tbxEquipoGen.Text = "STV-" & lstvInfo2.num_canales & lstvInfo2.pot_canal & "00"
                        tbxIPgen.Text = dgvEquipos.SelectedRows.Item(0).Cells(0).Value
                        tbxVersionGen.Text = lstvInfo2.Version
                        tbxClaveGen.Text = lstvInfo2.Clave
                        ' Pads Clave with leading zeros. Each inner test adds another zero only if
                        ' the outer test against 1000 passed too.
                        If lstvInfo2.Clave < 1000 Then
                            ' Clave 42 passes the first two tests but not the third, giving
                            ' "0042"; 7 gives "0007", and 1000 or more is left unpadded.
                            tbxClaveGen.Text = "0" & tbxClaveGen.Text
                            If lstvInfo2.Clave < 100 Then
                                tbxClaveGen.Text = "0" & tbxClaveGen.Text
                                If lstvInfo2.Clave < 10 Then tbxClaveGen.Text = "0" & tbxClaveGen.Text
                            End If
                        End If

                        If lstvInfo2.lenguaje_ES Then
                            tbxIdiomaGen.Text = "ES"
                        Else
                            tbxIdiomaGen.Text = "EN"
                        End If
                        tbxTempEtx.Text = lstvInfo2.Temp_ETX
                        ' Only fan states above 1 show as running; 0 and 1 both leave the box
                        ' unchecked. The channel fan further down uses the same rule.
                        If lstvInfo2.State_Fan_ETX > 1 Then
                            cbxVentEtx.Checked = True
                        Else
                            cbxVentEtx.Checked = False
                        End If
                        cbxTraseraGen.Checked = lstvInfo2.Trasera_Habilitada
                        tbxGenCNominal.Text = lstvInfo2.corriente_nominal
                        tbxGenINominal.Text = lstvInfo2.impedancia_nominal
                        tbxGenVNominal.Text = lstvInfo2.tension_nominal
                        ' Units with up to two channels map pot_canal 2 to 2200, 4 to 2400 and any
                        ' other value to 2800. Larger units map 2 to 4200 and anything else to
                        ' 4400.
                        If lstvInfo2.num_canales <= 2 Then
                            If lstvInfo2.pot_canal = 2 Then
                                rb2200.Checked = True
                            ElseIf lstvInfo2.pot_canal = 4 Then
                                rb2400.Checked = True
                            Else
                                rb2800.Checked = True
                            End If
                        Else
                            If lstvInfo2.pot_canal = 2 Then
                                rb4200.Checked = True
                            Else
                                rb4400.Checked = True
                            End If
                        End If
                        chkCobraNet.Checked = lstvInfo2.hay_CobraNet
                        rbPowerOn.Checked = lstvInfo2.Power_On
                        ' Both radio buttons of each pair are written from the same flag, so
                        ' exactly one ends up checked whatever the previous state was.
                        rbStandby.Checked = lstvInfo2.Power_On = False
                        rbDigital.Checked = lstvInfo2.Entrada_Digital
                        rbAnalogica.Checked = lstvInfo2.Entrada_Digital = False
                        ckEnableEtherNet.Checked = lstvInfo2.hay_EtherNet
                        cbxLogoGen.Checked = lstvInfo2.Hay_Logo
                    End If

                    If tbcSTV.SelectedTab Is tbcSTVmedidas Then
                        tbxFA12vp.Text = Format(lstvInfo2.FNTE_ALIM_12V, "#0.000")
                        tbxFA12vn.Text = Format(lstvInfo2.FNTE_ALIM_12V_, "#0.000")
                        tbxFA230i.Text = Format(lstvInfo2.FNTE_ALIM_230I, "#0.000")
                        tbxFA230V.Text = Format(lstvInfo2.FNTE_ALIM_230V, "#0.000")
                        tbxFA75Vip.Text = Format(lstvInfo2.FNTE_ALIM_75VI, "#0.000")
                        tbxFA75Vin.Text = Format(lstvInfo2.FNTE_ALIM_75VI_, "#0.000")
                        tbxFA75Vdp.Text = Format(lstvInfo2.FNTE_ALIM_75VD, "#0.000")
                        tbxFA75Vdn.Text = Format(lstvInfo2.FNTE_ALIM_75VD_, "#0.000")
                        ' Channels 1 and 2 are always measured; channels 3 and 4 only when the
                        ' count is exactly 4.
                        medidasCanal(1)
                        medidasCanal(2)
                        If stvActiva.equipo.Info.num_canales = 4 Then
                            medidasCanal(3)
                            medidasCanal(4)
                        End If

                    End If

                    If tbcSTV.SelectedTab Is tbcSTVcanales Then
                        ' TrackBar and NumericUpDown values outside the control's Minimum to
                        ' Maximum range throw. The Catch then ends the refresh, and the rest of
                        ' this tab keeps its old values.
                        tkbGainLinearInput1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainLinearInput
                        lblGainLinearInput1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainLinearInput
                        tkbGainInput1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainInput
                        lblGainInput1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainInput
                        tkbGainOutput1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainOutput
                        lblGainOutput1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainOutput.ToString

                        chkFiltro.Checked = lstvInfo2.modAmp(lAmp).Canal(lCanal).EnableFilter
                        ' The filter's dependent controls follow the checkbox just loaded from the
                        ' device, so a disabled filter still shows its stored frequency and gain,
                        ' only greyed out.
                        nudFreqFilter.Enabled = chkFiltro.Checked
                        tkbGainFilter1.Enabled = chkFiltro.Checked
                        lblGainFilter1.Enabled = chkFiltro.Checked
                        lblGainFiltroTxt.Enabled = chkFiltro.Checked
                        lblFreqFiltro.Enabled = chkFiltro.Checked
                        lblFiltro.Enabled = chkFiltro.Checked
                        nudFreqFilter.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).FrecFilter
                        tkbGainFilter1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainFilter
                        lblGainFilter1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainFilter

                        chkTono.Checked = lstvInfo2.modAmp(lAmp).Canal(lCanal).EnableTone
                        nudFreqTono.Enabled = chkTono.Checked
                        tkbGainTono.Enabled = chkTono.Checked
                        lblGainTone1.Enabled = chkTono.Checked
                        lblGainTonoTxt.Enabled = chkTono.Checked
                        lblFreqTono.Enabled = chkTono.Checked
                        lblTono.Enabled = chkTono.Checked
                        nudFreqTono.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).FreqTone
                        tkbGainTono.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainTone
                        lblGainTone1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainTone

                        tkbDC1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).DC
                        lblDC1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).DC

                        ' Any nonzero Mute value counts as muted.
                        If lstvInfo2.modAmp(lAmp).Canal(lCanal).Mute <> 0 Then
                            chkMute.Checked = True
                        Else
                            chkMute.Checked = False
                        End If

                        chkLoudness.Checked = lstvInfo2.modAmp(lAmp).Canal(lCanal).EnableLoudNess

                        chkEQ.Checked = lstvInfo2.modAmp(lAmp).Canal(lCanal).EnableEq
                        ' Called only after chkEQ has taken the device value, so the equaliser
                        ' controls' state reflects the loaded setting.
                        EQ_estado_controles(chkEQ)
                        ' Only the band chosen in nudEqInputBand1 is displayed; the other bands
                        ' are read when that spinner changes and this routine runs again.
                        tkbEqInputGain1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainEq(lEq)
                        lblEqInputGain1.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).GainEq(lEq)
                        nudEqInputBoost1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).BoostEq(lEq)
                        nudEqInputFreq1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).FreqEq(lEq)
                        nudEqInputQ_Slope1.Value = lstvInfo2.modAmp(lAmp).Canal(lCanal).Q_SlopeEq(lEq)

                        ' Limiter mode 0 selects the 70 V option; every other value selects 100 V.
                        If lstvInfo2.modAmp(lAmp).Canal(lCanal).Limitador_Modo = 0 Then
                            rbtChLim70v.Checked = True
                        Else
                            rbtChLim100v.Checked = True
                        End If
                        tbxChLimDecay.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).DecayLimiter
                        tbxChLimTC.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).TCLimiter
                        tbxChLimThreshold.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).ThresHoldLimiter

                        ' State_Line 5 marks the CC indicator, 6 the CA indicator, and any other
                        ' value clears both.
                        If lstvInfo2.modAmp(lAmp).Canal(lCanal).State_Line = 5 Then
                            cbxCAchs.Checked = False
                            cbxCCchs.Checked = True
                        ElseIf lstvInfo2.modAmp(lAmp).Canal(lCanal).State_Line = 6 Then
                            cbxCAchs.Checked = True
                            cbxCCchs.Checked = False
                        Else
                            cbxCAchs.Checked = False
                            cbxCCchs.Checked = False
                        End If

                        ' The clip bit depends on the channel's position inside its module.
                        ' Channel 4 (lAmp 1, lCanal 1) tests bMSclipC2 of module 2's stateInfo.
                        If lCanal = 0 Then
                            cbxClpChs.Checked = (lstvInfo2.modAmp(lAmp).stateInfo And bMSstatus.bMSclipC1) <> 0
                        Else
                            cbxClpChs.Checked = (lstvInfo2.modAmp(lAmp).stateInfo And bMSstatus.bMSclipC2) <> 0
                        End If

                        If lstvInfo2.modAmp(lAmp).Canal(lCanal).Temp.stateVent > 1 Then
                            cbxVentiladorChs.Checked = True
                        Else
                            cbxVentiladorChs.Checked = False
                        End If

                        tbxTempCanalChs.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).Temp.temp
                        ' Ambient temperature is stored per module, so channels sharing a module
                        ' show the same value.
                        tbxTempAmbChs.Text = lstvInfo2.modAmp(lAmp).tempAmb
                        tbxTempPlacaChs.Text = lstvInfo2.modAmp(lAmp).Canal(lCanal).Temp.tempPlaca
                    End If

                    If tbcSTV.SelectedTab Is tbcSTVprioridad Then
                        ' The first three settings are device-wide; the rest come from the
                        ' module's Prio block, so channels 1 and 2 share one set of values and
                        ' channels 3 and 4 share another.
                        chkPuertaRuidoPrio.Checked = lstvInfo2.Prioridad_Modo_Presencia
                        chkManiobra5vPrio.Checked = lstvInfo2.Prioridad_Activacion_5V
                        nudUmbralPuertaRuido.Value = lstvInfo2.Prioridad_Umbral_activacion
                        nudFilterPrioBoost.Value = lstvInfo2.modAmp(lAmp).Prio.BoostFilterPrio
                        nudFilterPrioFreq.Value = lstvInfo2.modAmp(lAmp).Prio.FrecFilterPrio
                        nudFilterPrioQ_Slope.Value = lstvInfo2.modAmp(lAmp).Prio.Q_SlopeFilterPrio
                        tkbFilterPrioGain.Value = lstvInfo2.modAmp(lAmp).Prio.GainFilterPrio
                        lblFilterPrioGain.Text = lstvInfo2.modAmp(lAmp).Prio.GainFilterPrio
                        tkbGainLinearInputPrio.Value = lstvInfo2.modAmp(lAmp).Prio.GainLinearInputPrio
                        lblGainLinearInputPrio.Text = lstvInfo2.modAmp(lAmp).Prio.GainLinearInputPrio
                        tkbGainInputPrio.Value = lstvInfo2.modAmp(lAmp).Prio.GainPrio
                        lblGainInputPrio.Text = lstvInfo2.modAmp(lAmp).Prio.GainPrio
                    End If

                    If tbcSTV.SelectedTab Is tbcSTVcobranet Then
                        cbxPrioNEThab.Checked = lstvInfo2.Prioridad_CobraNet_Habilitada
                        ' When CobraNet priority is disabled, the active flag is forced off and
                        ' its fields are greyed out, but the channel and bundle text boxes keep
                        ' whatever text they already held.
                        If cbxPrioNEThab.Checked Then
                            lblCobPrioCh.Enabled = True
                            lblCobPrioBd.Enabled = True
                            cbxPrioNETact.Enabled = True
                            cbxPrioNETact.Checked = lstvInfo2.Prioridad_CobraNet_Activa
                            tbxChPrioNet.Enabled = True
                            tbxChPrioNet.Text = lstvInfo2.modAmp(lAmp).Prio.Canal_Bundle_Cobranet
                            tbxBdPrioNet.Enabled = True
                            tbxBdPrioNet.Text = lstvInfo2.modAmp(lAmp).Prio.Direccion_Bundle_Cobranet
                            btnKnCPcob.Enabled = True
                            btnBdCPcob.Enabled = True
                        Else
                            lblCobPrioCh.Enabled = False
                            lblCobPrioBd.Enabled = False
                            cbxPrioNETact.Enabled = False
                            cbxPrioNETact.Checked = False
                            tbxChPrioNet.Enabled = False
                            tbxBdPrioNet.Enabled = False
                            btnKnCPcob.Enabled = False
                            btnBdCPcob.Enabled = False
                        End If
                        ' Both modules are read whatever the channel count, so modAmp must have
                        ' two entries even on a two-channel unit; otherwise the index throws and
                        ' the Catch ends the refresh.
                        tbxBdC1cob.Text = lstvInfo2.modAmp(0).Canal(0).Direccion_Bundle_Cobranet
                        tbxBdC2cob.Text = lstvInfo2.modAmp(0).Canal(1).Direccion_Bundle_Cobranet
                        tbxBdC3cob.Text = lstvInfo2.modAmp(1).Canal(0).Direccion_Bundle_Cobranet
                        tbxBdC4cob.Text = lstvInfo2.modAmp(1).Canal(1).Direccion_Bundle_Cobranet
                        tbxChC1cob.Text = lstvInfo2.modAmp(0).Canal(0).Canal_Bundle_Cobranet
                        tbxChC2cob.Text = lstvInfo2.modAmp(0).Canal(1).Canal_Bundle_Cobranet
                        tbxChC3cob.Text = lstvInfo2.modAmp(1).Canal(0).Canal_Bundle_Cobranet
                        tbxChC4cob.Text = lstvInfo2.modAmp(1).Canal(1).Canal_Bundle_Cobranet


                        Dim trUTF8 As New UTF8Encoding
                        ' Source and zone names arrive as byte arrays decoded as UTF-8; any zero
                        ' padding bytes stay in the text as NUL characters.
                        tbxFnC1cob.Text = trUTF8.GetString(lstvInfo2.modAmp(0).Canal(0).Nombre_Fuente_Cobranet)
                        tbxFnC2cob.Text = trUTF8.GetString(lstvInfo2.modAmp(0).Canal(1).Nombre_Fuente_Cobranet)
                        tbxFnC3cob.Text = trUTF8.GetString(lstvInfo2.modAmp(1).Canal(0).Nombre_Fuente_Cobranet)
                        tbxFnC4cob.Text = trUTF8.GetString(lstvInfo2.modAmp(1).Canal(1).Nombre_Fuente_Cobranet)
                        tbxZnC1cob.Text = trUTF8.GetString(lstvInfo2.modAmp(0).Canal(0).Nombre_Zona_Cobranet)
                        tbxZnC2cob.Text = trUTF8.GetString(lstvInfo2.modAmp(0).Canal(1).Nombre_Zona_Cobranet)
                        tbxZnC3cob.Text = trUTF8.GetString(lstvInfo2.modAmp(1).Canal(0).Nombre_Zona_Cobranet)
                        tbxZnC4cob.Text = trUTF8.GetString(lstvInfo2.modAmp(1).Canal(1).Nombre_Zona_Cobranet)
                        trUTF8 = Nothing
                    End If

                    If tbcSTV.SelectedTab Is tbcSTVlogs Then
                        ' The log text is fetched from the device object on every refresh of this
                        ' tab.
                        tbxLogLog.Text = stvActiva.equipo.get_STV_Log()
                        ' The incident list is rebuilt only when the counts differ, so a list with
                        ' the same length but different entries keeps its old items.
                        If lstIncidencias.Items.Count <> stvActiva.incidencias.Items.Count Then
                            lstIncidencias.Items.Clear()
                            lstIncidencias.Items.AddRange(stvActiva.incidencias.Items)
                        End If
                        ' Errores(4) is a bit field: 1 is 230 V, 2 is 230 I, 4 is VP1, 8 is VP2,
                        ' 16 is 12 V, 64 is communications, and 32 is the load bit.
                        ' Every other entry counts as an error when it is nonzero. Errores needs
                        ' at least 9 entries.
                        chkErr12V.Checked = (lstvInfo2.Errores(4) And 16) <> 0
                        chkErr230I.Checked = (lstvInfo2.Errores(4) And 2) <> 0
                        chkErr230V.Checked = (lstvInfo2.Errores(4) And 1) <> 0
                        ' The non-bitfield entries of Errores are tested as whole values here;
                        ' which index feeds which checkbox is fixed by these lines, for example
                        ' index 7 drives the front panel box.
                        chkErr3008.Checked = lstvInfo2.Errores(2) <> 0
                        chkErrCarga.Checked = (lstvInfo2.Errores(4) And 32) <> 0
                        chkErrCobraNet.Checked = lstvInfo2.Errores(1) <> 0
                        chkErrComunicacion.Checked = (lstvInfo2.Errores(4) And 64) <> 0
                        ChkErrFrontal.Checked = lstvInfo2.Errores(7) <> 0
                        chkErrMod1.Checked = lstvInfo2.Errores(5) <> 0
                        chkErrMod2.Checked = lstvInfo2.Errores(6) <> 0
                        chkErrRAM.Checked = lstvInfo2.Errores(0) <> 0
                        chkErrSobreTempETX.Checked = lstvInfo2.Errores(8) <> 0
                        chkErrTempETX.Checked = lstvInfo2.Errores(3) <> 0
                        chkErrVP1.Checked = (lstvInfo2.Errores(4) And 4) <> 0
                        chkErrVP2.Checked = (lstvInfo2.Errores(4) And 8) <> 0

                        ' Communication retry counts per module. Module 2's count is written only
                        ' for four-channel units, so on two-channel units its disabled box keeps
                        ' its previous text.
                        tbxLogComMdl1.Text = lstvInfo2.modAmp(0).Reintentos_Comunicaciones
                        If stvActiva.equipo.Info.num_canales = 4 Then
                            tbxLogComMdl2.Text = lstvInfo2.modAmp(1).Reintentos_Comunicaciones
                        End If

                        cbxErrEepromM1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSeepromError) <> 0
                        cbxErrWrAdauM1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSwriteAdauError) <> 0
                        cbxErrRunAdauM1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSrunAdauError) <> 0
                        cbxErrPresetAdauM1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSpresetAdauError) <> 0
                        cbxErrWrPresetEepromM1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSerrWritePresetEeprom) <> 0
                        cbxErrMpcM1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSmpcFail) <> 0
                        ' Module 2's error flags are updated only when there are more than two
                        ' channels; otherwise they keep their last values and stay hidden by the
                        ' Tag rule above.
                        If lstvInfo2.num_canales > 2 Then
                            cbxErrEepromM2.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSeepromError) <> 0
                            cbxErrWrAdauM2.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSwriteAdauError) <> 0
                            cbxErrRunAdauM2.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSrunAdauError) <> 0
                            cbxErrPresetAdauM2.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSpresetAdauError) <> 0
                            cbxErrWrPresetEepromM2.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSerrWritePresetEeprom) <> 0
                            cbxErrMpcM2.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSmpcFail) <> 0
                        End If

                        ' Both modules use the same C1 and C2 bit names: in module 1 they are
                        ' channels 1 and 2, and in module 2 the same bits are channels 3 and 4.
                        cbxProtC1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSprotecC1) <> 0
                        cbxProtC2.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSprotecC2) <> 0
                        cbxTestGanC1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMStestGainC1) <> 0
                        cbxTestGanC2.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMStestGainC2) <> 0
                        cbxTestSimC1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMStestSymC1) <> 0
                        cbxTestSimC2.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMStestSymC2) <> 0
                        cbxTestDerivC1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMStestDerivC1) <> 0
                        cbxTestDerivC2.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMStestDerivC2) <> 0
                        cbxClipC1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSclipC1) <> 0
                        cbxClipC2.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSclipC2) <> 0
                        cbxExRotoC1.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSerrSweepC1) <> 0
                        cbxExRotoC2.Checked = (lstvInfo2.modAmp(0).stateInfo And bMSstatus.bMSerrSweepC2) <> 0

                        If lstvInfo2.num_canales > 2 Then
                            cbxProtC3.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSprotecC1) <> 0
                            cbxProtC4.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSprotecC2) <> 0
                            cbxTestGanC3.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMStestGainC1) <> 0
                            cbxTestGanC4.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMStestGainC2) <> 0
                            cbxTestSimC3.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMStestSymC1) <> 0
                            cbxTestSimC4.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMStestSymC2) <> 0
                            cbxTestDerivC3.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMStestDerivC1) <> 0
                            cbxTestDerivC4.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMStestDerivC2) <> 0
                            cbxClipC3.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSclipC1) <> 0
                            cbxClipC4.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSclipC2) <> 0
                            cbxExRotoC3.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSerrSweepC1) <> 0
                            cbxExRotoC4.Checked = (lstvInfo2.modAmp(1).stateInfo And bMSstatus.bMSerrSweepC2) <> 0
                        End If
                    End If

                    ' Reached only when every assignment above succeeded; on an exception the
                    ' Catch restores the same two flags instead.
                    Automatico = True
                    bloqueado = False
                Else
                    ' HabilitarTabs leaves Automatico False, and nothing on this path or the next
                    ' sets it back to True.
                    HabilitarTabs(False)
                    showNothing()
                End If
            Else
                ' Clearing stvActiva when no single device is selected stops later code from
                ' acting on the previously chosen unit.
                stvActiva = Nothing
                HabilitarTabs(False)
                showNothing()
            End If
        Catch ex As Exception
            ' Exceptions are absorbed. Resetting both flags keeps later calls from being locked
            ' out, although the current tab may be only partly filled.
            Automatico = True
            bloqueado = False
        End Try
    End Sub

    ''' <summary>
    ''' Turns all six tab pages on or off together and sets Automatico to False. In
    ''' refrescarInfoEquipo only the connected path later sets Automatico back to True; the
    ''' disconnected and no-selection paths leave it False.
    ''' </summary>
    Private Sub HabilitarTabs(ByVal hab As Boolean)
        Automatico = False
        tbcSTVgeneral.Enabled = hab
        tbcSTVmedidas.Enabled = hab
        tbcSTVcanales.Enabled = hab
        tbcSTVcobranet.Enabled = hab
        tbcSTVprioridad.Enabled = hab
        tbcSTVlogs.Enabled = hab
    End Sub

#End Region

End Class
