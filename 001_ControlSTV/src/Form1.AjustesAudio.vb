' Builds the audio settings form that pushes each control change to the `etapa` device object and
' shows the link state. Every slider or numeric handler first updates its label, then sends values
' only when `Automatico` is True. Before each send, the handler stops `tmrRefresco` and restarts
' it afterwards, so the refresh timer does not run during the send and its interval starts again
' after each change. `tmrConectado` polls both link flags of `etapa` and logs connect and
' disconnect events in `lstIncidencias`. Closing the form disposes `etapa` and sets it to Nothing,
' so any later use of it throws.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' `Automatico` becomes True here, so changes made before the form is first activated only
    ''' update labels and send nothing to `etapa`. Nothing in this file sets it back to False.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Automatico = True
    End Sub
    ''' <summary>
    ''' The form is hidden before `etapa` is released. Setting `etapa` to Nothing makes any later
    ''' timer tick that reads it throw, and the catch in `tmrConectado_Tick` absorbs that.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Visible = False
        etapa.Dispose()
        etapa = Nothing
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub btBorraIncidencias_Click(sender As System.Object, e As System.EventArgs)
        lstIncidencias.Items.Clear()
    End Sub

    ''' <summary>
    ''' `parpadeo` is Static, so its value survives between ticks and toggles once per tick while
    ''' both links are up. This makes the label alternate colours. `Conectado` remembers the last
    ''' state that was logged, so each transition adds exactly one list entry, not one per tick.
    ''' </summary>
    Private Sub tmrConectado_Tick(sender As System.Object, e As System.EventArgs) Handles tmrConectado.Tick
        Static parpadeo As Boolean = False
        Try
            ' Both properties are always read because `And` does not short-circuit. The link
            ' counts as connected only when the asynchronous and synchronous flags are both True.
            If etapa.Asinc_Connect = True And etapa.Sinc_Connect = True Then
                parpadeo = Not parpadeo
                If parpadeo = True Then
                    lblLink.BackColor = System.Drawing.Color.OrangeRed
                Else
                    lblLink.BackColor = System.Drawing.Color.DarkSeaGreen
                End If
                If Conectado = False Then
                    ' Inserting at index 0 keeps the newest event at the top of the list.
                    lstIncidencias.Items.Insert(0, TimeOfDay.ToString & " -> STV Connected")
                    Conectado = True
                End If
            Else
                lblLink.BackColor = System.Drawing.Color.DarkSeaGreen
                If Conectado = True Then
                    lstIncidencias.Items.Insert(0, TimeOfDay.ToString & " -> STV Disconnected")
                    Conectado = False

                End If
            End If
        Catch ex As Exception
            ' On any exception the label shows the idle colour and `Conectado` is left unchanged,
            ' so no disconnect entry is logged for a failed read.
            lblLink.BackColor = System.Drawing.Color.DarkSeaGreen
        End Try
    End Sub
    ''' <summary>
    ''' The trackbar value goes to the label through an implicit Integer to String conversion. The
    ''' channel number comes from `nudChannel` and must fit in a Byte (0 to 255), or `CByte` throws
    ''' an uncaught `OverflowException`.
    ''' </summary>
    Private Sub tkbGainLinearInput1_Scroll(sender As System.Object, e As System.EventArgs) Handles tkbGainLinearInput1.Scroll

        Me.lblGainLinearInput1.Text = tkbGainLinearInput1.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Gain_Input_linear(CByte(nudChannel.Value), CShort(tkbGainLinearInput1.Value))
            tmrRefresco.Start()
        End If

    End Sub
    ''' <summary>
    ''' This priority input gain call takes no channel argument, unlike the per-channel call above.
    ''' </summary>
    Private Sub tkbGainLinearInputPrio_Scroll(sender As System.Object, e As System.EventArgs) Handles tkbGainLinearInputPrio.Scroll
        Me.lblGainLinearInputPrio.Text = tkbGainLinearInputPrio.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Gain_Input_Linear_Prio(CShort(tkbGainLinearInputPrio.Value))
            tmrRefresco.Start()
        End If
    End Sub
    ''' <summary>
    ''' `set_Amp_Gain` serves both this trackbar and the output trackbar. The calls differ only in
    ''' the Boolean, which is True here and False in the output handler. `CSByte` accepts -128 to
    ''' 127; for example, a value of -12 is sent as -12, while 200 would throw.
    ''' </summary>
    Private Sub tkbGainInput1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbGainInput1.Scroll
        Me.lblGainInput1.Text = tkbGainInput1.Value

        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Gain(CByte(nudChannel.Value), True, CSByte(tkbGainInput1.Value))
            tmrRefresco.Start()
        End If

    End Sub

    Private Sub tkbGainOutput1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbGainOutput1.Scroll
        Me.lblGainOutput1.Text = tkbGainOutput1.Value

        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Gain(CByte(nudChannel.Value), False, CSByte(tkbGainOutput1.Value))
            tmrRefresco.Start()
        End If

    End Sub

    ''' <summary>
    ''' Each equalizer handler sends the whole band: band number, boost, frequency, Q/slope and
    ''' gain. Changing any single control therefore re-sends all five values from their current
    ''' controls.
    ''' </summary>
    Private Sub nudEqInputBoost1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEqInputBoost1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Equalizer(CByte(nudChannel.Value), CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
            tmrRefresco.Start()
        End If


    End Sub

    Private Sub nudEqInputFreq1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEqInputFreq1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Equalizer(CByte(nudChannel.Value), CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub nudEqInputQ_Slope1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEqInputQ_Slope1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Equalizer(CByte(nudChannel.Value), CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub tkbEqInputGain1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbEqInputGain1.Scroll
        Me.lblEqInputGain1.Text = tkbEqInputGain1.Value

        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Equalizer(CByte(nudChannel.Value), CByte(nudEqInputBand1.Value), CSByte(nudEqInputBoost1.Value), CUShort(nudEqInputFreq1.Value), CUShort(nudEqInputQ_Slope1.Value), CSByte(tkbEqInputGain1.Value))
            tmrRefresco.Start()
        End If

    End Sub

    Private Sub nudEqInputBand1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEqInputBand1.ValueChanged
        If Automatico = True Then
        End If
    End Sub

    ''' <summary>
    ''' `CBool` on the numeric value maps 0 to False and any non-zero value to True, so a value of 1
    ''' enables and 0 disables. The other enable handlers follow the same pattern.
    ''' </summary>
    Private Sub nudEqInputEnable1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEqInputEnable1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Enable_Equalizer(CByte(nudChannel.Value), CBool(nudEqInputEnable1.Value))
            tmrRefresco.Start()
        End If

    End Sub

    Private Sub nudEnableLoudNess1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEnableLoudNess1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Enable_Loudness(CByte(nudChannel.Value), CBool(nudEnableLoudNess1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other enable controls, this value is passed as a Byte mode rather than a Boolean.
    ''' No channel is sent, so the mode does not depend on `nudChannel`.
    ''' </summary>
    Private Sub nudEnableLimiter1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEnableLimiter1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Mode_Limiter_STV(CByte(nudEnableLimiter1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub nudEnableFilter1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEnableFilter1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Enable_Filter(CByte(nudChannel.Value), CBool(nudEnableFilter1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub nudEnableTone1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEnableTone1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Enable_Tone(CByte(nudChannel.Value), CBool(nudEnableTone1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    ''' <summary>
    ''' The time constant goes out as `UShort`, so the control value must lie between 0 and 65535.
    ''' `CUShort` rounds a fractional Decimal to the nearest integer, with ties going to the even
    ''' value.
    ''' </summary>
    Private Sub nudTCLimiter1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTCLimiter1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_TC_Limiter(CByte(nudChannel.Value), CUShort(nudTCLimiter1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub nudDecayLimiter1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDecayLimiter1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Decay_Limiter(CByte(nudChannel.Value), CByte(nudDecayLimiter1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    ''' <summary>
    ''' The threshold is signed, so negative control values pass through `CSByte` unchanged within
    ''' -128 to 127.
    ''' </summary>
    Private Sub nudThresHoldLimiter1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudThresHoldLimiter1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Threshold_Limiter(CByte(nudChannel.Value), CSByte(nudThresHoldLimiter1.Value))
            tmrRefresco.Start()
        End If
    End Sub



    ''' <summary>
    ''' The frequency and gain are always sent together. This handler reads the gain from
    ''' `tkbGainFilter1` and the trackbar handler below reads the frequency from `nudFreqFilter1`,
    ''' so both calls carry the current pair.
    ''' </summary>
    Private Sub nudFreqFilter1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFreqFilter1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Filter(CByte(nudChannel.Value), CUShort(nudFreqFilter1.Value), CSByte(tkbGainFilter1.Value))
            tmrRefresco.Start()
        End If
    End Sub
    Private Sub tkbGainFilter1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbGainFilter1.Scroll
        Me.lblGainFilter1.Text = tkbGainFilter1.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Filter(CByte(nudChannel.Value), CUShort(nudFreqFilter1.Value), CSByte(tkbGainFilter1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    ''' <summary>
    ''' Only the tone frequency is sent here. The tone gain goes out separately from
    ''' `tkbGainTone1_Scroll`.
    ''' </summary>
    Private Sub nudFreqTone1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFreqTone1.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Frec_Tone(CByte(nudChannel.Value), CUShort(nudFreqTone1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub tkbGainTone1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbGainTone1.Scroll
        Me.lblGainTone1.Text = tkbGainTone1.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Gain_Tone(CByte(nudChannel.Value), CSByte(tkbGainTone1.Value))
            tmrRefresco.Start()
        End If
    End Sub

    ''' <summary>
    ''' The DC value is sent as a signed 16-bit `Short` (-32768 to 32767), a wider range than the
    ''' `SByte` gains.
    ''' </summary>
    Private Sub tkbDC1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbDC1.Scroll
        Me.lblDC1.Text = tkbDC1.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_DC(CByte(nudChannel.Value), CShort(tkbDC1.Value))
            tmrRefresco.Start()
        End If
    End Sub


    ''' <summary>
    ''' This is the handler actually attached to the clear button's `Click` event. It empties the
    ''' incident list without affecting `Conectado`, so the next transition is still logged.
    ''' </summary>
    Private Sub btBorraIncidencias_Click_1(sender As System.Object, e As System.EventArgs) Handles btBorraIncidencias.Click
        lstIncidencias.Items.Clear()
    End Sub

    ''' <summary>
    ''' The priority gain is global: only the signed gain is passed, with no channel number.
    ''' </summary>
    Private Sub tkbGainInputPrio_Scroll(sender As System.Object, e As System.EventArgs) Handles tkbGainInputPrio.Scroll
        Me.lblGainInputPrio.Text = tkbGainInputPrio.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Gain_Prio(CSByte(tkbGainInputPrio.Value))
            tmrRefresco.Start()
        End If

    End Sub

    ''' <summary>
    ''' The four priority filter handlers all send the same four values: boost, frequency, Q/slope
    ''' and gain. Whichever control changes, the device receives the complete current filter
    ''' setting.
    ''' </summary>
    Private Sub nudFilterPrioBoost_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudFilterPrioBoost.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub nudFilterPrioFreq_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudFilterPrioFreq.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
            tmrRefresco.Start()
        End If
    End Sub

    Private Sub nudFilterPrioQ_Slope_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudFilterPrioQ_Slope.ValueChanged
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
            tmrRefresco.Start()
        End If
    End Sub

    ''' <summary>
    ''' The label is updated on every scroll, even when `Automatico` is False, so the display can
    ''' differ from what was last sent to the device.
    ''' </summary>
    Private Sub tkbFilterPrioGain_Scroll(sender As System.Object, e As System.EventArgs) Handles tkbFilterPrioGain.Scroll
        Me.lblFilterPrioGain.Text = tkbFilterPrioGain.Value
        If Automatico = True Then
            tmrRefresco.Stop()
            etapa.set_Amp_Filter_Prio(CSByte(nudFilterPrioBoost.Value), CUShort(nudFilterPrioFreq.Value), CUShort(nudFilterPrioQ_Slope.Value), CSByte(tkbFilterPrioGain.Value))
            tmrRefresco.Start()
        End If
    End Sub
End Class
