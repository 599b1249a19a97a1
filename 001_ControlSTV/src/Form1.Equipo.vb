' Keeps the form's controls in step with an STV amplifier reached through the etapa object from
' STV_DLL. On each timer tick it reads etapa.Info and copies channel, priority, CobraNet, error
' and temperature data into the controls. Automatico is cleared during that copy, so the change
' handlers fired by those writes return at once. When the user changes a control while Automatico
' is set, its handler stops the timer, makes one setter call on etapa and restarts the timer, so a
' refresh never runs during a write. btnConnect replaces etapa with a new connection, and the
' equipment tree and grid handlers work only on local controls.
Imports STV_DLL

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the device state held in etapa.Info into the form on every tick. It does nothing
    ''' until Conectado is set, and nothing while an earlier tick is still running.
    ''' </summary>
    Private Sub tmrRefresco_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefresco.Tick

        ' Any error, such as an index out of range or a control value outside its allowed range,
        ' only skips the failing line. Execution then goes on, so the flag and Automatico are
        ' still restored at the end.
        On Error Resume Next
        ' Static keeps this flag between ticks. It blocks a second tick from entering while this
        ' one is still running.
        Static tmrRefresco_ProcessStarted As Boolean = False
        If tmrRefresco_ProcessStarted Then Exit Sub

        If Not Conectado Then Exit Sub

        tmrRefresco_ProcessStarted = True
        ' This is cleared before any control is written. Every setter handler below exits when
        ' Automatico is False, so the values being displayed are not sent back to the device. It
        ' is set back to True only at the end of the tick.
        Automatico = False
        Dim index_modAmp, canalseleccionado, band As UInt16
        Dim aNombre_Cobranet() As Byte
        Dim UTF8 As System.Text.UTF8Encoding
        Dim sNombre_Cobranet As String


        ' The four UI channels are split over two amplifier modules of two channels each: channels
        ' 1–2 map to modAmp(0) and channels 3–4 map to modAmp(1).
        If nudChannel.Value > 2 Then
            index_modAmp = 1 'separa usuario de ingeniero
        Else
            index_modAmp = 0
        End If
        ' The control is 1-based and the Canal array is 0-based. For the second module, 2 more is
        ' taken off; for example, nudChannel = 4 gives 4 − 1 − 2 = 1, which is Canal(1) of
        ' modAmp(1).
        canalseleccionado = nudChannel.Value - 1 'un offset de mas ''cuidado
        If index_modAmp = 1 Then
            canalseleccionado -= 2
        End If

        ' Converts the 1-based band picker to the 0-based index used for the BoostEq, FreqEq,
        ' Q_SlopeEq and GainEq arrays.
        band = nudEqInputBand1.Value - 1

        ' Picks the model radio button from the channel count and pot_canal. Two or fewer channels
        ' with pot_canal 2, 4 or anything else select rb2200, rb2400 or rb2800. More than two
        ' channels with pot_canal 2 or anything else select rb4200 or rb4400. Because Automatico
        ' is False here, the rb handlers do not call Set_Model_STV.
        If etapa.Info.num_canales <= 2 Then
            If etapa.Info.pot_canal = 2 Then
                rb2200.Checked = True
            Else
                If etapa.Info.pot_canal = 4 Then
                    rb2400.Checked = True
                Else
                    rb2800.Checked = True
                End If
            End If
        Else
            If etapa.Info.pot_canal = 2 Then
                rb4200.Checked = True
            Else
                rb4400.Checked = True
            End If
        End If

        lblMuestras.Text = etapa.Info.modAmp(index_modAmp).NewSense

        'STV guarda los datos de un canal determinado en Block que son comunes para cualquier modamp
        chkCobraNet.Checked = etapa.Info.hay_CobraNet
        chkSDCard.Checked = etapa.Info.hay_SD
        chkPower_On.Checked = etapa.Info.Power_On


        'STV guarda los datos del canal seleccionado de un modAmp (1 o 2) determinado en Block
        tkbGainOutput1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).GainOutput 'cambia valor grafical, no probo si tambien cambia valor en STV
        tkbGainInput1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).GainInput

        ' myCByte turns each Boolean enable flag into 0 or 1 for the numeric enable controls.
        nudEnableFilter1.Value = myCByte(etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).EnableFilter)
        nudFreqFilter1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).FrecFilter
        tkbGainFilter1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).GainFilter

        nudEnableLimiter1.Value = myCByte(etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Limitador_Modo)
        nudThresHoldLimiter1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).ThresHoldLimiter
        nudTCLimiter1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).TCLimiter
        nudDecayLimiter1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).DecayLimiter

        nudEqInputEnable1.Value = myCByte(etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).EnableEq)
        nudEqInputBoost1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).BoostEq(band)
        nudEqInputFreq1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).FreqEq(band)
        nudEqInputQ_Slope1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Q_SlopeEq(band)
        tkbEqInputGain1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).GainEq(band)

        nudEnableTone1.Value = myCByte(etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).EnableTone)
        tkbGainTone1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).GainTone
        nudFreqTone1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).FreqTone

        tkbDC1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).DC
        tkbGainLinearInput1.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).GainLinearInput

        nudEnableLoudNess1.Value = myCByte(etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).EnableLoudNess)

        If etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Mute Then
            chkMute.Checked = True
        Else
            chkMute.Checked = False
        End If

        ' The two bundle controls are shared. When chkCobraNetPrio is unchecked they show the
        ' selected channel's CobraNet bundle; when it is checked, the block further down fills
        ' them from the module's Prio data instead.
        If (Not chkCobraNetPrio.Checked) Then
            nudInput_channel.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Canal_Bundle_Cobranet
            nudAddr_bundle.Value = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Direccion_Bundle_Cobranet
        End If

        'STV guarda los datos de prioridad de un canal determinado para cada modAmp (1 o 2) determinado 
        nudFilterPrioBoost.Value = etapa.Info.modAmp(index_modAmp).Prio.BoostFilterPrio
        nudFilterPrioFreq.Value = etapa.Info.modAmp(index_modAmp).Prio.FrecFilterPrio
        nudFilterPrioQ_Slope.Value = etapa.Info.modAmp(index_modAmp).Prio.Q_SlopeFilterPrio
        tkbFilterPrioGain.Value = etapa.Info.modAmp(index_modAmp).Prio.GainFilterPrio

        tkbGainLinearInputPrio.Value = etapa.Info.modAmp(index_modAmp).Prio.GainLinearInputPrio
        tkbGainInputPrio.Value = etapa.Info.modAmp(index_modAmp).Prio.GainPrio

        If chkCobraNetPrio.Checked Then
            nudInput_channel.Value = (etapa.Info.modAmp(index_modAmp).Prio.Canal_Bundle_Cobranet)
            nudAddr_bundle.Value = etapa.Info.modAmp(index_modAmp).Prio.Direccion_Bundle_Cobranet
        End If

        ' Each gain label repeats its slider's value. The sliders were set above, so the labels
        ' show the values just read from the device.
        lblGainLinearInput1.Text = tkbGainLinearInput1.Value
        lblGainLinearInputPrio.Text = tkbGainLinearInputPrio.Value
        lblGainInput1.Text = tkbGainInput1.Value
        lblGainOutput1.Text = tkbGainOutput1.Value
        lblEqInputGain1.Text = tkbEqInputGain1.Value
        lblGainFilter1.Text = tkbGainFilter1.Value
        lblGainTone1.Text = tkbGainTone1.Value
        lblDC1.Text = tkbDC1.Value
        lblFilterPrioGain.Text = tkbFilterPrioGain.Value
        lblGainInputPrio.Text = tkbGainInputPrio.Value


        chkEnableCobraNetPrio.Checked = etapa.Info.Prioridad_CobraNet_Habilitada
        chkPuertaRuidoPrio.Checked = etapa.Info.Prioridad_Modo_Presencia
        chkManiobra5vPrio.Checked = etapa.Info.Prioridad_Activacion_5V
        nudUmbralPuertaRuido.Value = etapa.Info.Prioridad_Umbral_activacion
        ckEnableEtherNet.Checked = etapa.Info.hay_EtherNet
        chkConfiguracionEntradaDigital.Checked = etapa.Info.Entrada_Digital
        ' The CobraNet source and zone names come back as byte arrays and are decoded as UTF‑8
        ' text.
        aNombre_Cobranet = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Nombre_Fuente_Cobranet

        UTF8 = New System.Text.UTF8Encoding()
        sNombre_Cobranet = UTF8.GetString(aNombre_Cobranet)
        ' A text box is overwritten only when it does not have focus. Otherwise a tick would
        ' replace what the user is typing before the LostFocus handler sends it.
        If Not txtCobraNetNombreFuente.Focused Then txtCobraNetNombreFuente.Text = sNombre_Cobranet
        aNombre_Cobranet = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Nombre_Zona_Cobranet
        sNombre_Cobranet = UTF8.GetString(aNombre_Cobranet)
        If Not txtCobraNetNombreZona.Focused Then txtCobraNetNombreZona.Text = sNombre_Cobranet

        aNombre_Cobranet = Nothing
        UTF8 = Nothing

        ' Errores(4) is read as a bit field, and each bit (1, 2, 4, 8, 16, 32, 64) drives its own
        ' check box. The other Errores entries count as set when the whole value is nonzero.
        chkErr12V.Checked = CBool(etapa.Info.Errores(4) And 16)
        chkErr230I.Checked = CBool(etapa.Info.Errores(4) And 2)
        chkErr230V.Checked = CBool(etapa.Info.Errores(4) And 1)
        chkErr3008.Checked = etapa.Info.Errores(2)
        chkErrCarga.Checked = CBool(etapa.Info.Errores(4) And 32)
        chkErrCobraNet.Checked = etapa.Info.Errores(1)
        chkErrComunicacion.Checked = CBool(etapa.Info.Errores(4) And 64)
        ChkErrFrontal.Checked = etapa.Info.Errores(7)
        chkErrMod1.Checked = CBool(etapa.Info.Errores(5))
        chkErrMod2.Checked = CBool(etapa.Info.Errores(6))
        chkErrRAM.Checked = CBool(etapa.Info.Errores(0))
        chkErrSobreTempETX.Checked = CBool(etapa.Info.Errores(8))
        chkErrTempETX.Checked = CBool(etapa.Info.Errores(3))
        chkErrVP1.Checked = CBool(etapa.Info.Errores(4) And 4)
        chkErrVP2.Checked = CBool(etapa.Info.Errores(4) And 8)


        ' The key is shown as an unsigned number.
        lblclave.Text = etapa.Info.Clave

        ' Temperatures are read for the selected channel and module, so they follow the nudChannel
        ' choice.
        lblTemp.Text = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Temp.temp
        lblTempAmbiente.Text = etapa.Info.modAmp(index_modAmp).tempAmb
        lbltempplaca.Text = etapa.Info.modAmp(index_modAmp).Canal(canalseleccionado).Temp.tempPlaca

        ' Each tick replaces the whole log text box with the log that etapa returns, rather than
        ' appending to it.
        txtLog.Text = etapa.get_STV_Log()
        ' Setter handlers work again from here on. The reentry flag is released last.
        Automatico = True
        tmrRefresco_ProcessStarted = False
    End Sub

    ''' <summary>
    ''' Gives 1 for True, whereas a plain CByte(True) in VB yields 255, which would not match the
    ''' 0/1 enable values shown by the controls.
    ''' </summary>
    Private Function myCByte(ByVal a As Boolean) As Byte
        If a Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Sends the mute state for the 1-based UI channel number as it stands; unlike the refresh, it
    ''' does not split the channel into module and index.
    ''' </summary>
    Private Sub chkMute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMute.CheckedChanged
        'verificar si es prioridad
        If Not Automatico Then Exit Sub
        ' Stopping the timer around the call keeps a refresh from running, and rewriting controls,
        ' while the setter is in progress. The other setter handlers follow the same stop, call,
        ' start pattern.
        tmrRefresco.Stop()
        etapa.Set_Amp_Mute_Ch(CByte(nudChannel.Value), chkMute.Checked)
        tmrRefresco.Start()
    End Sub


    ''' <summary>
    ''' Both bundle controls are always sent together. With chkCobraNetPrio checked they go to the
    ''' priority input; otherwise they go to the selected channel.
    ''' </summary>
    Private Sub nudAddr_bundle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAddr_bundle.ValueChanged
        'verificar si es prioridad
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        If chkCobraNetPrio.Checked Then
            etapa.Set_Amp_CobraNet_Prio(CUShort(nudAddr_bundle.Value), CByte(nudInput_channel.Value))
        Else
            etapa.Set_CobraNet(CByte(nudChannel.Value), CUShort(nudAddr_bundle.Value), CByte(nudInput_channel.Value))
        End If
        tmrRefresco.Start()
    End Sub

    ''' <summary>
    ''' Mirrors nudAddr_bundle_ValueChanged, so changing either of the two values sends the same
    ''' call with both values.
    ''' </summary>
    Private Sub nudInput_channel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInput_channel.ValueChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        If chkCobraNetPrio.Checked Then
            etapa.Set_Amp_CobraNet_Prio(CUShort(nudAddr_bundle.Value), CByte(nudInput_channel.Value))
        Else
            etapa.Set_CobraNet(CByte(nudChannel.Value), CUShort(nudAddr_bundle.Value), CByte(nudInput_channel.Value))
        End If

        tmrRefresco.Start()
    End Sub

    ''' <summary>
    ''' Sends the source name as the field gains focus, so the device gets the text that is shown at
    ''' that moment. LostFocus sends it again after editing.
    ''' </summary>
    Private Sub txtCobraNetNombreFuente_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtCobraNetNombreFuente.Enter
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_CobraNet_Nombre_Fuente(CByte(nudChannel.Value), txtCobraNetNombreFuente.Text)
        tmrRefresco.Start()
    End Sub

    Private Sub txtCobraNetNombreZona_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtCobraNetNombreZona.Enter
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_CobraNet_Nombre_Zona(CByte(nudChannel.Value), txtCobraNetNombreZona.Text)
        tmrRefresco.Start()
    End Sub

    ''' <summary>
    ''' Load-default button: it sends preset mode 1. The other preset buttons send 2 (save default)
    ''' and 3 (factory). With chkPresetsPrio checked, 80 is passed in place of the channel number.
    ''' </summary>
    Private Sub btnCargaDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargaDefault.Click
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        If chkPresetsPrio.Checked Then
            etapa.Set_Amp_Presets(80, 1)
        Else
            etapa.Set_Amp_Presets(CByte(nudChannel.Value), 1)
        End If
        tmrRefresco.Start()
    End Sub

    Private Sub btnGuardarDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarDefault.Click
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        If chkPresetsPrio.Checked Then
            etapa.Set_Amp_Presets(80, 2)
        Else
            etapa.Set_Amp_Presets(CByte(nudChannel.Value), 2)
        End If
        tmrRefresco.Start()
    End Sub

    Private Sub btnCargarFabrica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargarFabrica.Click
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        If chkPresetsPrio.Checked Then
            etapa.Set_Amp_Presets(80, 3)
        Else
            etapa.Set_Amp_Presets(CByte(nudChannel.Value), 3)
        End If
        tmrRefresco.Start()
    End Sub

    Private Sub chkPuertaRuidoPrio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPuertaRuidoPrio.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Amp_Mode_Active_Prio(chkPuertaRuidoPrio.Checked)
        tmrRefresco.Start()
    End Sub
    Private Sub chkManiobra5vPrio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkManiobra5vPrio.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Amp_Level_Active_Prio(chkManiobra5vPrio.Checked)
        tmrRefresco.Start()
    End Sub
    Private Sub nudUmbralPuertaRuido_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudUmbralPuertaRuido.ValueChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        ' CSByte gives a signed byte, so the threshold may be negative. A control value outside
        ' −128..127 would make the conversion throw.
        etapa.Set_Amp_ThresHold_Active_Prio(CSByte(nudUmbralPuertaRuido.Value))
        tmrRefresco.Start()
    End Sub

    Private Sub chkConfiguracionEntradaDigital_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfiguracionEntradaDigital.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Amp_Mode_Audio_Input(chkConfiguracionEntradaDigital.Checked)
        tmrRefresco.Start()
    End Sub

    ''' <summary>
    ''' Sends the edited source name when the user leaves the field. This is the point at which the
    ''' refresh may again overwrite the text box.
    ''' </summary>
    Private Sub txtCobraNetNombreFuente_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCobraNetNombreFuente.LostFocus
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_CobraNet_Nombre_Fuente(CByte(nudChannel.Value), txtCobraNetNombreFuente.Text)
        tmrRefresco.Start()
    End Sub

    Private Sub txtCobraNetNombreZona_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCobraNetNombreZona.LostFocus
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_CobraNet_Nombre_Zona(CByte(nudChannel.Value), txtCobraNetNombreZona.Text)
        tmrRefresco.Start()
    End Sub


    ''' <summary>
    ''' Each model radio button sends its own model code: 1 for rb2200, 2 for rb2400, 3 for rb2800,
    ''' 4 for rb4200 and 5 for rb4400. Only the button that became checked sends, since the one
    ''' being unchecked also raises CheckedChanged.
    ''' </summary>
    Private Sub rb2200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2200.CheckedChanged
        If Not Automatico Then Exit Sub
        If rb2200.Checked Then
            tmrRefresco.Stop()
            etapa.Set_Model_STV(1)
            tmrRefresco.Start()
            ' The message tells the user to restart the STV after a model change.
            MsgBox("Restart STV", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub rb2400_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2400.CheckedChanged
        If Not Automatico Then Exit Sub
        If rb2400.Checked Then
            tmrRefresco.Stop()
            etapa.Set_Model_STV(2)
            tmrRefresco.Start()
            MsgBox("Restart STV", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub rb2800_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2800.CheckedChanged
        If Not Automatico Then Exit Sub
        If rb2800.Checked Then
            tmrRefresco.Stop()
            etapa.Set_Model_STV(3)
            tmrRefresco.Start()
            MsgBox("Restart STV", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub rb4200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4200.CheckedChanged
        If Not Automatico Then Exit Sub
        If rb4200.Checked Then
            tmrRefresco.Stop()
            etapa.Set_Model_STV(4)
            tmrRefresco.Start()
            MsgBox("Restart STV", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub rb4400_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4400.CheckedChanged
        If Not Automatico Then Exit Sub
        If rb4400.Checked Then
            tmrRefresco.Stop()
            etapa.Set_Model_STV(5)
            tmrRefresco.Start()
            MsgBox("Restart STV", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Clamps the channel picker to the number of channels the device reports. Before a connection
    ''' exists, the error from reading etapa.Info is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub nudChannel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudChannel.ValueChanged
        On Error Resume Next
        If nudChannel.Value > etapa.Info.num_canales Then
            nudChannel.Value = etapa.Info.num_canales
        End If
    End Sub
    ''' <summary>
    ''' Like the SD card option below, switching CobraNet is followed by a message asking for an STV
    ''' restart.
    ''' </summary>
    Private Sub chkCobraNet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCobraNet.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Enable_CM2(chkCobraNet.Checked)
        tmrRefresco.Start()
        MsgBox("Restart STV", MsgBoxStyle.Information)
    End Sub

    Private Sub chkSDCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSDCard.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Enable_SDCard(chkSDCard.Checked)
        tmrRefresco.Start()
        MsgBox("Restart STV", MsgBoxStyle.Information)
    End Sub


    Private Sub chkPower_On_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPower_On.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Power_On(chkPower_On.Checked)
        tmrRefresco.Start()
    End Sub

    Private Sub chkEnableCobraNetPrio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableCobraNetPrio.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Amp_Mode_Enable_CobraNet_Prio(chkEnableCobraNetPrio.Checked)
        tmrRefresco.Start()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Software_Reset()
        tmrRefresco.Start()
    End Sub

    ''' <summary>
    ''' Throws away the current etapa and builds a new one for the address in txtIP. If etapa was
    ''' never created, the failing Dispose call is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        On Error Resume Next
        etapa.Dispose()
        etapa = Nothing
        etapa = New STV
        ' Only a result other than STV_ERR_OK shows an error message. Conectado is not set in this
        ' handler.
        If etapa.Connect(txtIP.Text) <> STV.STV_ERR_OK Then
            MsgBox("Connection Error", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub ckEnableEtherNet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckEnableEtherNet.CheckedChanged
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Enable_EtherNet(ckEnableEtherNet.Checked)
        tmrRefresco.Start()
    End Sub

    Private Sub btBorrarLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBorrarLogo.Click
        If Not Automatico Then Exit Sub
        tmrRefresco.Stop()
        etapa.Set_Frontal_Borrar_Logo()
        tmrRefresco.Start()
    End Sub

    ''' <summary>
    ''' Adds a top-level equipment node with fixed text and three fixed child entries. Nothing here
    ''' talks to etapa.
    ''' </summary>
    Private Sub btnNuevoEquipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoEquipo.Click

        Dim NewNode As New TreeNode
        NewNode.ForeColor = Color.Green
        NewNode.Text = "192.168.0.3"

        NewNode.Nodes.Add("STV-2200")
        NewNode.Nodes.Add("Standby")
        NewNode.Nodes.Add("v1.1.0")

        trvEquipos.Nodes.Add(NewNode)

    End Sub

    Private Sub btnQuitarEquipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitarEquipo.Click
        ' Removal happens only when a node is selected; with nothing selected the click does
        ' nothing.
        If trvEquipos.SelectedNode IsNot Nothing Then
            trvEquipos.Nodes.Remove(trvEquipos.SelectedNode)
        End If
    End Sub

    Private Sub btnCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapseAll.Click
        trvEquipos.CollapseAll()
    End Sub

    Private Sub btnExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpandAll.Click
        trvEquipos.ExpandAll()
    End Sub

    ''' <summary>
    ''' Shows the current cell's value after any cell edit. The Try block makes any exception, such
    ''' as CurrentCell being Nothing, pass without a message.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            MsgBox(DataGridView1.CurrentCell.Value)
        Catch ex As Exception

        End Try
    End Sub
End Class
