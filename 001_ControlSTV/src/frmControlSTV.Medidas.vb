' Fills, clears and draws the STV control form's displays and runs its file and dialog features.
' showNothing blanks whichever tab is selected, while medidasCanal and the tmrVumetros tick read
' channel sensing values from stvActiva.equipo.Info. Both measurement paths map channels 1–2 to
' module 0 and channels 3–4 to module 1, with a 0-based channel index inside the module.
' procesaFicheroLogo packs a 1-bit BMP into a byte array, and the IP list is saved and loaded in
' one pipe-separated format whose loaded entries are filtered by ipCorrecta. The sensing dialogs
' are shown modally with the main form hidden, detenerTimers called before and reanudarTimers
' after.
Option Strict On

Imports STV_DLL.STV
Imports System.Windows.Forms.DataVisualization.Charting
Imports iptb


Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each If block tests the selected tab on its own, so only the controls of the visible tab are
    ''' reset. Controls on the other tabs keep their last values until that tab is selected and this
    ''' runs again.
    ''' </summary>
    Private Sub showNothing()

        'muestra nada dependiendo de que pestaña este activa
        If tbcSTV.SelectedTab Is tbcSTVgeneral Then

            Automatico = False

            tbxEquipoGen.Text = ""
            tbxIPgen.Text = ""
            tbxVersionGen.Text = ""
            tbxClaveGen.Text = ""
            tbxIdiomaGen.Text = ""
            tbxTempEtx.Text = ""
            cbxVentEtx.Checked = False
            cbxTraseraGen.Checked = False
            tbxGenCNominal.Text = ""
            tbxGenINominal.Text = ""
            tbxGenVNominal.Text = ""
            rb2200.Checked = False
            rb2400.Checked = False
            rb2800.Checked = False
            rb4200.Checked = False
            rb4400.Checked = False
            chkCobraNet.Checked = False
            rbPowerOn.Checked = False
            rbStandby.Checked = False
            rbDigital.Checked = False
            rbAnalogica.Checked = False
            ckEnableEtherNet.Checked = False
            cbxLogoGen.Checked = False

        End If

        If tbcSTV.SelectedTab Is tbcSTVmedidas Then

            'medidas de las fuentes
            tbxFA12vp.Text = ""
            tbxFA12vn.Text = ""
            tbxFA230i.Text = ""
            tbxFA230V.Text = ""
            tbxFA75Vip.Text = ""
            tbxFA75Vin.Text = ""
            tbxFA75Vdp.Text = ""
            tbxFA75Vdn.Text = ""
            ' canal 1
            tbxMedVumECh1.Text = ""
            tbxMedVCh1.Text = ""
            tbxMedICh1.Text = ""
            tbxMedZCh1.Text = ""
            tbxMedPCh1.Text = ""
            tbxMedVpCh1.Text = ""
            tbxMedVnCh1.Text = ""
            tbxMedIpCh1.Text = ""
            tbxMedInCh1.Text = ""
            cbxMedClipPCh1.Checked = False
            cbxMedClipNCh1.Checked = False
            cbxMedDCCh1.Checked = False
            ' canal 2
            tbxMedVumECh2.Text = ""
            tbxMedVCh2.Text = ""
            tbxMedICh2.Text = ""
            tbxMedZCh2.Text = ""
            tbxMedPCh2.Text = ""
            tbxMedVpCh2.Text = ""
            tbxMedVnCh2.Text = ""
            tbxMedIpCh2.Text = ""
            tbxMedInCh2.Text = ""
            cbxMedClipPCh2.Checked = False
            cbxMedClipNCh2.Checked = False
            cbxMedDCCh2.Checked = False
            ' canal 3
            tbxMedVumECh3.Text = ""
            tbxMedVCh3.Text = ""
            tbxMedICh3.Text = ""
            tbxMedZCh3.Text = ""
            tbxMedPCh3.Text = ""
            tbxMedVpCh3.Text = ""
            tbxMedVnCh3.Text = ""
            tbxMedIpCh3.Text = ""
            tbxMedInCh3.Text = ""
            cbxMedClipPCh3.Checked = False
            cbxMedClipNCh3.Checked = False
            cbxMedDCCh3.Checked = False
            ' canal 4
            tbxMedVumECh4.Text = ""
            tbxMedVCh4.Text = ""
            tbxMedICh4.Text = ""
            tbxMedZCh4.Text = ""
            tbxMedPCh4.Text = ""
            tbxMedVpCh4.Text = ""
            tbxMedVnCh4.Text = ""
            tbxMedIpCh4.Text = ""
            tbxMedInCh4.Text = ""
            cbxMedClipPCh4.Checked = False
            cbxMedClipNCh4.Checked = False
            cbxMedDCCh4.Checked = False

            ' Refills the boxes cleared just above with the values currently held in stvActiva, so
            ' on this tab they end up showing data rather than blanks. Channels 3 and 4 are filled
            ' only when num_canales is exactly 4; on other devices their boxes stay empty.
            medidasCanal(1)
            medidasCanal(2)
            If stvActiva.equipo.Info.num_canales = 4 Then
                medidasCanal(3)
                medidasCanal(4)
            End If

        End If

        If tbcSTV.SelectedTab Is tbcSTVcanales Then
            'canal
            tkbGainLinearInput1.Value = tkbGainLinearInput1.Minimum
            lblGainLinearInput1.Text = ""
            tkbGainInput1.Value = tkbGainInput1.Minimum
            lblGainInput1.Text = ""
            tkbGainOutput1.Value = tkbGainOutput1.Minimum
            lblGainOutput1.Text = ""
            chkFiltro.Checked = False
            ' The Enabled flags read chkFiltro.Checked, which was cleared on the line before, so
            ' every filter control ends up disabled. The same pattern follows for the tone
            ' controls after chkTono.
            nudFreqFilter.Enabled = chkFiltro.Checked
            tkbGainFilter1.Enabled = chkFiltro.Checked
            lblGainFilter1.Enabled = chkFiltro.Checked
            lblGainFiltroTxt.Enabled = chkFiltro.Checked
            lblFreqFiltro.Enabled = chkFiltro.Checked
            lblFiltro.Enabled = chkFiltro.Checked
            nudFreqFilter.Value = nudFreqFilter.Minimum
            tkbGainFilter1.Value = tkbGainFilter1.Minimum
            lblGainFilter1.Text = ""
            chkTono.Checked = False
            nudFreqTono.Enabled = chkTono.Checked
            tkbGainTono.Enabled = chkTono.Checked
            lblGainTone1.Enabled = chkTono.Checked
            lblGainTonoTxt.Enabled = chkTono.Checked
            lblFreqTono.Enabled = chkTono.Checked
            lblTono.Enabled = chkTono.Checked
            nudFreqTono.Value = nudFreqTono.Minimum
            tkbGainTono.Value = tkbGainTono.Minimum
            lblGainTone1.Text = ""
            tkbDC1.Value = tkbDC1.Minimum
            lblDC1.Text = ""
            chkMute.Checked = False
            chkLoudness.Checked = False
            chkEQ.Checked = False
            ' Runs after chkEQ is cleared, so it is handed the unchecked box.
            EQ_estado_controles(chkEQ)
            tkbEqInputGain1.Value = tkbEqInputGain1.Minimum
            lblEqInputGain1.Text = ""
            nudEqInputBoost1.Value = nudEqInputBoost1.Minimum
            nudEqInputFreq1.Value = nudEqInputFreq1.Minimum
            nudEqInputQ_Slope1.Value = nudEqInputQ_Slope1.Minimum
            rbtChLim70v.Checked = False
            rbtChLim100v.Checked = False
            tbxChLimDecay.Text = ""
            tbxChLimTC.Text = ""
            tbxChLimThreshold.Text = ""
            cbxCAchs.Checked = False
            cbxCCchs.Checked = False
            cbxClpChs.Checked = False
            cbxVentiladorChs.Checked = False
            tbxTempCanalChs.Text = ""
            tbxTempAmbChs.Text = ""
            tbxTempPlacaChs.Text = ""

        End If

        If tbcSTV.SelectedTab Is tbcSTVprioridad Then

            'canal
            chkPuertaRuidoPrio.Checked = False
            chkManiobra5vPrio.Checked = False
            ' Unlike its neighbours, this is set to 0 rather than to Minimum. NumericUpDown throws
            ' if the value lies outside Minimum..Maximum, so 0 must stay inside that range.
            nudUmbralPuertaRuido.Value = 0
            nudFilterPrioBoost.Value = nudFilterPrioBoost.Minimum
            nudFilterPrioFreq.Value = nudFilterPrioFreq.Minimum
            nudFilterPrioQ_Slope.Value = nudFilterPrioQ_Slope.Minimum
            tkbFilterPrioGain.Value = tkbFilterPrioGain.Minimum
            lblFilterPrioGain.Text = ""
            tkbGainLinearInputPrio.Value = tkbGainLinearInputPrio.Minimum
            lblGainLinearInputPrio.Text = ""
            tkbGainInputPrio.Value = tkbGainInputPrio.Minimum
            lblGainInputPrio.Text = ""

        End If

        If tbcSTV.SelectedTab Is tbcSTVcobranet Then

            cbxPrioNEThab.Checked = False
            ' Clearing cbxPrioNEThab is matched by disabling every dependent priority control, so
            ' none of them can be edited until the box is checked again.
            lblCobPrioCh.Enabled = False
            lblCobPrioBd.Enabled = False
            cbxPrioNETact.Enabled = False
            cbxPrioNETact.Checked = False
            tbxChPrioNet.Enabled = False
            tbxBdPrioNet.Enabled = False
            btnKnCPcob.Enabled = False
            btnBdCPcob.Enabled = False
            tbxBdC1cob.Text = ""
            tbxBdC2cob.Text = ""
            tbxBdC3cob.Text = ""
            tbxBdC4cob.Text = ""
            tbxChC1cob.Text = ""
            tbxChC2cob.Text = ""
            tbxChC3cob.Text = ""
            tbxChC4cob.Text = ""
            tbxFnC1cob.Text = ""
            tbxFnC2cob.Text = ""
            tbxFnC3cob.Text = ""
            tbxFnC4cob.Text = ""
            tbxZnC1cob.Text = ""
            tbxZnC2cob.Text = ""
            tbxZnC3cob.Text = ""
            tbxZnC4cob.Text = ""

        End If

        If tbcSTV.SelectedTab Is tbcSTVlogs Then

            tbxLogLog.Text = ""
            lstIncidencias.Items.Clear()
            chkErr12V.Checked = False
            chkErr230I.Checked = False
            chkErr230V.Checked = False
            chkErr3008.Checked = False
            chkErrCarga.Checked = False
            chkErrCobraNet.Checked = False
            chkErrComunicacion.Checked = False
            ChkErrFrontal.Checked = False
            chkErrMod1.Checked = False
            chkErrMod2.Checked = False
            chkErrRAM.Checked = False
            chkErrSobreTempETX.Checked = False
            chkErrTempETX.Checked = False
            chkErrVP1.Checked = False
            chkErrVP2.Checked = False
            tbxLogComMdl1.Text = ""
            tbxLogComMdl2.Text = ""
            cbxErrEepromM1.Checked = False
            cbxErrWrAdauM1.Checked = False
            cbxErrRunAdauM1.Checked = False
            cbxErrPresetAdauM1.Checked = False
            cbxErrWrPresetEepromM1.Checked = False
            cbxErrMpcM1.Checked = False
            cbxErrEepromM2.Checked = False
            cbxErrWrAdauM2.Checked = False
            cbxErrRunAdauM2.Checked = False
            cbxErrPresetAdauM2.Checked = False
            cbxErrWrPresetEepromM2.Checked = False
            cbxErrMpcM2.Checked = False
            cbxProtC1.Checked = False
            cbxProtC2.Checked = False
            cbxTestGanC1.Checked = False
            cbxTestGanC2.Checked = False
            cbxTestSimC1.Checked = False
            cbxTestSimC2.Checked = False
            cbxTestDerivC1.Checked = False
            cbxTestDerivC2.Checked = False
            cbxClipC1.Checked = False
            cbxClipC2.Checked = False
            cbxExRotoC1.Checked = False
            cbxExRotoC2.Checked = False

            cbxProtC3.Checked = False
            cbxProtC4.Checked = False
            cbxTestGanC3.Checked = False
            cbxTestGanC4.Checked = False
            cbxTestSimC3.Checked = False
            cbxTestSimC4.Checked = False
            cbxTestDerivC3.Checked = False
            cbxTestDerivC4.Checked = False
            cbxClipC3.Checked = False
            cbxClipC4.Checked = False
            cbxExRotoC3.Checked = False
            cbxExRotoC4.Checked = False

        End If

    End Sub


    ''' <summary>
    ''' c is the channel number 1–4. For example, c = 3 gives indModAmp 1 and indCanal 0, and c = 4
    ''' gives module 1, channel 1. Any other value returns without touching the form. The controls
    ''' are found by name inside panel pnlMedCh{c} on the measurement tab, so renaming a control or
    ''' moving it out of that panel breaks the lookup.
    ''' </summary>
    Private Sub medidasCanal(ByVal c As Byte)
        'vamos a actualizar las medidas de uno de los canales
        On Error Resume Next
        Dim indCanal As Byte
        Dim indModAmp As Byte
        If (c = 1) Or (c = 2) Then
            indModAmp = 0
            indCanal = CByte(c - 1)
        ElseIf (c = 3) Or (c = 4) Then
            indModAmp = 1
            indCanal = CByte(c - 3)
        Else
            Exit Sub
        End If

        Dim chkActivo As CheckBox

        With tbcSTVmedidas.Controls("pnlMedCh" & CStr(c))
            .Controls("tbxMedVumECh" & CStr(c)).Text = CStr(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.vumetroEntradaPEAK)

            ' Raw readings are divided by 1000 and shown with two decimals. A tensionVpp of 12340
            ' displays as "12.34".
            .Controls("tbxMedVCh" & CStr(c)).Text = Format(CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.tensionVpp) / 1000, "#0.00")

            .Controls("tbxMedICh" & CStr(c)).Text = Format(CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.corrienteVpp) / 1000, "#0.00")

            ' Impedance is computed from the two scaled values as V / I. With tensionVpp 20000 and
            ' corrienteVpp 4000 this is 20 / 4 = "5.00". A corrienteVpp of 0 raises no error in
            ' Double division; it yields infinity, or NaN when both values are 0.
            .Controls("tbxMedZCh" & CStr(c)).Text = Format((CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.tensionVpp) / 1000) _
                                                           / (CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.corrienteVpp) / 1000), "#0.00")

            .Controls("tbxMedPCh" & CStr(c)).Text = Format((CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.tensionVpp) / 1000) _
                                                           * (CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.corrienteVpp) / 1000), "#0.000")

            .Controls("tbxMedVpCh" & CStr(c)).Text = Format(CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.tensionRamaPositiva) / 1000, "#0.00")

            .Controls("tbxMedVnCh" & CStr(c)).Text = Format(CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.tensionRamaNegativa) / 1000, "#0.00")

            .Controls("tbxMedIpCh" & CStr(c)).Text = Format(CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.corrienteRamaPositiva) / 1000, "#0.00")

            .Controls("tbxMedInCh" & CStr(c)).Text = Format(CDbl(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.corrienteRamaNegativa) / 1000, "#0.00")

            ' The clip and DC boxes are checked when the raw flag equals 0 and unchecked for any
            ' other value.
            chkActivo = CType(.Controls("cbxMedClipPCh" & CStr(c)), CheckBox)
            chkActivo.Checked = stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.clipRamaPositiva = 0

            chkActivo = CType(.Controls("cbxMedClipNCh" & CStr(c)), CheckBox)
            chkActivo.Checked = stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.clipRamaNegativa = 0

            chkActivo = CType(.Controls("cbxMedDCCh" & CStr(c)), CheckBox)
            chkActivo.Checked = stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.dc = 0
        End With
    End Sub


    ''' <summary>
    ''' se actualizan los vúmetros del canal
    ''' </summary>
    Private Sub tmrVumetros_Tick(sender As Object, e As EventArgs) Handles tmrVumetros.Tick

        ' Any failing statement in the tick is skipped rather than stopping the timer handler.
        On Error Resume Next

        ' Without a device there is nothing to read, so the meters keep their last drawing.
        If stvActiva.equipo Is Nothing Then Exit Sub

        ' The meters are drawn only while the channels tab is shown; on other tabs the tick does
        ' nothing.
        If tbcSTV.SelectedTab Is tbcSTVcanales Then

            Dim indModAmp As Byte
            Dim indCanal As Byte

            'obtenemos el tamaño del modulo a gestionar
            If stvCanalActivo <= 2 Then
                ' stvCanalActivo 1-2 maps to module 0 and 3-4 to module 1. indCanal ends as the
                ' 0-based channel within the module.
                indModAmp = 0
                indCanal = stvCanalActivo
            Else
                indModAmp = 1
                indCanal = CByte(stvCanalActivo - 2)
            End If

            ' For stvCanalActivo = 3, the steps give 3 - 2 = 1, then 1 - 1 = 0, which is channel 0
            ' of module 1. For stvCanalActivo = 2 they give module 0, channel 1.
            indCanal -= CByte(1)

            Dim valAux As Short
            Dim valPxAux As Single
            Dim valLogAux As Single

            'para el vúmetro de entrada
            valAux = CShort(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.vumetroEntradaRMS + 40)
            ' The reading is offset by 40 before taking Log10, so a reading of -40 or lower draws
            ' an empty bar. A reading of -39 also gives Log10(1) = 0 and draws nothing.
            If valAux > 0 Then
                valLogAux = CSng(Math.Log10(valAux))
            Else
                valLogAux = 0
            End If
            ' The log value is scaled so that Log10(40), which is a reading of 0, fills the inner
            ' height of Height - 4. For a 104-pixel box, a reading of -30 gives Log10(10) /
            ' Log10(40) × 100 ≈ 62 pixels, and 0 gives 100. Readings above 0 compute a bar taller
            ' than the inner area.
            valPxAux = CSng(valLogAux * (pbxVUMin.Height - 4) / Math.Log10(40))
            ' The two fills below split the inner area at the bar height: black above and gradient
            ' below. The whole meter is repainted on every tick, so a falling level overwrites the
            ' previous taller bar.
            valAux = CShort(valPxAux)
            ' primero el marco: llenamos con negro la parte superior
            vumetroIN.FillRectangle(Brushes.Black, 2, 2, pbxVUMin.Width - 4, pbxVUMin.Height - 2 - valAux)
            ' y después el valor: llenamos con gradiente la parte inferior
            vumetroIN.FillRectangle(vumGradiente, 2, pbxVUMin.Height - 2 - valAux, pbxVUMin.Width - 4, valAux)


            'para el vúmetro de salida
            valAux = CShort(stvActiva.equipo.Info.modAmp(indModAmp).Canal(indCanal).Sense.tensionRMSdB + 40)
            ' The output meter uses the same offset and log scale as the input meter, taken from
            ' tensionRMSdB and sized to pbxVUMout.
            If valAux > 0 Then
                valLogAux = CSng(Math.Log10(valAux))
            Else
                valLogAux = 0
            End If
            valPxAux = CSng(valLogAux * (pbxVUMout.Height - 4) / Math.Log10(40))
            valAux = CShort(valPxAux)
            ' primero el marco: llenamos con negro la parte superior
            vumetroOUT.FillRectangle(Brushes.Black, 2, 2, pbxVUMout.Width - 4, pbxVUMout.Height - 2 - valAux)
            ' y después el valor: llenamos con gradiente la parte inferior
            vumetroOUT.FillRectangle(vumGradiente, 2, pbxVUMout.Height - 2 - valAux, pbxVUMout.Width - 4, valAux)

        End If

    End Sub


    ''' <summary>
    ''' IPAddress.Parse throws for text that is not an address, including an empty string or
    ''' Nothing, and every such exception is turned into False. IPv6 text and short numeric forms
    ''' such as "10.1" also parse, so they count as valid here.
    ''' </summary>
    Private Function ipCorrecta(ip As String) As Boolean
        'para validar direcciones ip
        Dim dir As System.Net.IPAddress
        Try
            dir = System.Net.IPAddress.Parse(ip)
            'es una direccion válida
            ipCorrecta = True
        Catch ex As Exception
            'no es una dirección válida
            ipCorrecta = False
        End Try

    End Function

    ''' <summary>
    ''' Byte is unsigned, so 200 compares as greater than 100 with no sign wrap.
    ''' </summary>
    Private Function comparaBytes(b1 As Byte, b2 As Byte) As Integer
        'devuelve 0 si iguales
        '          -1 si b1<b2
        '           1 si b1>b2
        If b1 < b2 Then
            Return -1
        ElseIf b1 > b2 Then
            Return 1
        Else 'b1 = b2
            Return 0
        End If

    End Function

#Region " eventos empaquetables "

    ''' <summary>
    ''' Returns E_BMP_OK on success, E_BMP_TAM when the size differs from C_BMP_ANCHO × C_BMP_ALTO,
    ''' and E_BMP_BPP when the bit depth is above C_BMP_BPP. Any exception returns E_BMP_NO; this
    ''' includes a missing file, too few rows, or binario too small. binario is never resized here,
    ''' so the caller must pass an array of at least 1024 bytes, because the packing loops write 8 ×
    ''' 16 × 8 bytes.
    ''' </summary>
    Public Shared Function procesaFicheroLogo(ByVal fichero As String, ByRef binario() As Byte) As Byte

        Dim fich As System.IO.FileStream
        Dim cabeceraDIB As sBMP_CABECERA_DIB
        Dim cabecera As sBMP_CABECERA
        Dim bmpancho As Integer
        Dim bmpalto As Integer
        Dim bmpbpp As Integer
        Dim datosRGB()() As Byte
        Dim bytesporlinea As Integer
        Dim paleta() As Byte
        Dim inv As Long
        Dim fila As Integer

        Dim i, j As Byte
        Dim con As Short
        Dim k As Byte 'para los cols de cada bloque
        Dim l As Byte 'para las filas de cada bloque

        Try
            ReDim paleta(3)

            ' Each header array is sized to its field width, so every Read call below consumes
            ' exactly that many bytes in file order. Read return counts are not checked; a short
            ' file leaves the remaining bytes at 0 and raises no error.
            ReDim cabecera.bmptipo(1)
            ReDim cabecera.bmptamfich(3)
            ReDim cabecera.bmpr1(1)
            ReDim cabecera.bmpr2(1)
            ReDim cabecera.bmpini(3)

            fich = New System.IO.FileStream(fichero, IO.FileMode.Open, IO.FileAccess.Read)
            fich.Read(cabecera.bmptipo, 0, 2)
            fich.Read(cabecera.bmptamfich, 0, 4)
            fich.Read(cabecera.bmpr1, 0, 2)
            fich.Read(cabecera.bmpr2, 0, 2)
            fich.Read(cabecera.bmpini, 0, 4)

            ReDim cabeceraDIB.bmptamdib(3)
            ReDim cabeceraDIB.bmpancho(3)
            ReDim cabeceraDIB.bmpalto(3)
            ReDim cabeceraDIB.bmpplanoscolor(1)
            ReDim cabeceraDIB.bmpbpp(1)
            ReDim cabeceraDIB.bmpcomp(3)
            ReDim cabeceraDIB.bmptamdat(3)
            ReDim cabeceraDIB.bmphres(3)
            ReDim cabeceraDIB.bmpvres(3)
            ReDim cabeceraDIB.bmpcolpal(3)
            ReDim cabeceraDIB.bmpimpcol(3)

            fich.Read(cabeceraDIB.bmptamdib, 0, 4)
            fich.Read(cabeceraDIB.bmpancho, 0, 4)
            fich.Read(cabeceraDIB.bmpalto, 0, 4)
            fich.Read(cabeceraDIB.bmpplanoscolor, 0, 2)
            fich.Read(cabeceraDIB.bmpbpp, 0, 2)
            fich.Read(cabeceraDIB.bmpcomp, 0, 4)
            fich.Read(cabeceraDIB.bmptamdat, 0, 4)
            fich.Read(cabeceraDIB.bmphres, 0, 4)
            fich.Read(cabeceraDIB.bmpvres, 0, 4)
            fich.Read(cabeceraDIB.bmpcolpal, 0, 4)
            fich.Read(cabeceraDIB.bmpimpcol, 0, 4)

            ' Only the first 4-byte palette entry is read, since it is the one the inversion test
            ' looks at.
            fich.Read(paleta, 0, 4)

            ' Multi-byte fields are little-endian: byte 0 is least significant and each following
            ' byte is weighted by one more factor of 256. The palette entry's last byte is
            ' taken as Long, since 255 * 256 ^ 3 does not fit an Integer.
            inv = CInt(paleta(0)) + CInt(paleta(1)) * 256 + CInt(paleta(2)) * 256 * 256 _
                  + CLng(paleta(3)) * 256 * 256 * 256

            bmpancho = CInt(cabeceraDIB.bmpancho(0)) + CInt(cabeceraDIB.bmpancho(1)) * 256 _
                       + CInt(cabeceraDIB.bmpancho(2)) * 256 * 256 _
                       + CInt(cabeceraDIB.bmpancho(3)) * 256 * 256 * 256
            bmpalto = CInt(cabeceraDIB.bmpalto(0)) + CInt(cabeceraDIB.bmpalto(1)) * 256 _
                      + CInt(cabeceraDIB.bmpalto(2)) * 256 * 256 _
                      + CInt(cabeceraDIB.bmpalto(3)) * 256 * 256 * 256

            bmpbpp = CInt(cabeceraDIB.bmpbpp(0)) + CInt(cabeceraDIB.bmpbpp(1)) * 256

            ' The dimensions are checked before any pixel data is read, and the stream is closed
            ' on each early return.
            If (bmpancho <> C_BMP_ANCHO) Or (bmpalto <> C_BMP_ALTO) Then
                'dimensiones incorrectas
                fich.Close()
                Return E_BMP_TAM 'dimensiones maladas
            End If

            If (bmpbpp > C_BMP_BPP) Then
                'colores incorrectos
                fich.Close()
                Return E_BMP_BPP 'más de 1 bpp
            End If

            ' The row length assumes 1 bit per pixel, padded to a multiple of 4 bytes. A width of
            ' 128 gives Ceiling(4) × 4 = 16 bytes, and a width of 100 gives Ceiling(3.125) × 4 =
            ' 16 bytes.
            bytesporlinea = CInt(Math.Ceiling(CDbl(bmpancho) / 32) * 4)
            ' Pixel data starts at the paleta stored in the file header, not directly after the
            ' palette.
            fich.Position = CLng(CInt(cabecera.bmpini(0)) + CInt(cabecera.bmpini(1)) * 256 _
                             + CInt(cabecera.bmpini(2)) * 256 * 256 _
                             + CInt(cabecera.bmpini(3)) * 256 * 256 * 256)

            ReDim datosRGB(bmpalto - 1)
            ' Rows are stored bottom row first, so the first row read goes into datosRGB(bmpalto -
            ' 1). After the loop, index 0 is the top row of the image.
            For fila = bmpalto - 1 To 0 Step -1
                ReDim datosRGB(fila)(bytesporlinea - 1)
                fich.Read(datosRGB(fila), 0, bytesporlinea)
            Next
            fich.Close()

            ' The output is laid out in bands of 8 rows (j, 0–7), each split into 16 byte columns
            ' (k) of 8 pixel columns (l). Every output byte holds one vertical strip of 8 pixels,
            ' with the top row of the band in bit 0. The loops read rows 0–63 and bytes 0–15 of
            ' each row.
            con = 0
            For j = 0 To 7
                For k = 0 To 15
                    For l = 0 To 7
                        binario(con) = 0
                        For i = 0 To 7
                            ' Bit 7 - l of byte k is pixel column k × 8 + l, and bit i of the
                            ' output byte is row j × 8 + i. For example, j = 1, k = 2, l = 3
                            ' writes con = 128 + 16 + 3 = 147, which holds column 19 for rows
                            ' 8–15.
                            If (datosRGB((j * 8) + i)(k) And CLng(2 ^ (7 - l))) <> 0 Then binario(con) = CByte(binario(con) + 2 ^ i)
                        Next
                        ' When the first palette entry reads as 0, every output byte is inverted.
                        ' Which colour index ends up as a set bit therefore depends on the palette
                        ' stored in the file.
                        If inv = 0 Then binario(con) = CByte(Not (binario(con)))

                        con += 1S
                    Next
                Next
            Next

            Return E_BMP_OK
            'exito
        Catch ex As Exception
            ' fich is still Nothing if the file failed to open, so the test avoids calling Close
            ' on it.
            If Not (fich Is Nothing) Then fich.Close()
            Return E_BMP_NO 'ya con esto nos vale
        End Try

    End Function


    ''' <summary>
    ''' Only sets up and opens the dialog; the file is written in sfdListaIPs_FileOk, which fires
    ''' only when the user accepts a file name.
    ''' </summary>
    Private Sub GuardarIPsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarIPsToolStripMenuItem.Click

        If dgvEquipos.Rows.Count > 0 Then
            sfdListaIPs.FileName = "iplist.ips"
            sfdListaIPs.DefaultExt = "ips"
            sfdListaIPs.Filter = rm.GetString("IpFileFilter", Globalization.CultureInfo.CurrentCulture) '"Ficheros de ips (*.ips)|*.ips"
            sfdListaIPs.ShowDialog()
        Else
            MsgBox(rm.GetString("ListNoDevices", Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
        End If

    End Sub


    ''' <summary>
    ''' Writes the first cell of every grid row followed by "|", in ASCII, with no line breaks. Two
    ''' rows A and B produce "A|B|". ofdListaIPs_FileOk splits this format back on "|".
    ''' </summary>
    Private Sub sfdListaIPs_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles sfdListaIPs.FileOk

        Dim fich As IO.FileStream
        Dim sal As IO.StreamWriter

        Dim dgvr As DataGridViewRow
        Dim sfd As SaveFileDialog = CType(sender, SaveFileDialog)

        ' Creates the chosen file, or truncates it to zero length, before the writer opens it.
        fich = New IO.FileStream(sfd.FileName, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.Write)
        fich.Close()

        ' With ASCII encoding, any character outside 7-bit ASCII in a cell is written as "?".
        sal = New IO.StreamWriter(sfd.FileName, False, System.Text.Encoding.ASCII)

        For Each dgvr In dgvEquipos.Rows
            sal.Write(dgvr.Cells(0).Value)
            sal.Write("|")
        Next

        sal.Close()

    End Sub


    ''' <summary>
    ''' Only configures and opens the dialog; the file is read in ofdListaIPs_FileOk.
    ''' </summary>
    Private Sub CargarIPsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CargarIPsToolStripMenuItem.Click

        ofdListaIPs.Multiselect = False
        ofdListaIPs.FileName = ""
        ofdListaIPs.DefaultExt = "ips"
        ofdListaIPs.Filter = rm.GetString("IpFileFilter", Globalization.CultureInfo.CurrentCulture) '"Ficheros de ips (*.ips)|*.ips"
        ofdListaIPs.ShowDialog()

    End Sub

    Private Sub ofdListaIPs_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ofdListaIPs.FileOk

        ' An exception stops the loop, so entries after it are not added; it is reported.
        Try
            Dim ofd As OpenFileDialog = CType(sender, OpenFileDialog)
            Dim fich As IO.StreamReader
            Dim cadena As String
            Dim vec() As String
            Dim c As Integer

            fich = New IO.StreamReader(ofd.FileName)
            cadena = fich.ReadToEnd()
            ' A file saved by sfdListaIPs_FileOk ends with "|", so Split yields a final empty
            ' entry, which ipCorrecta rejects. Entries are not trimmed, so surrounding spaces or
            ' line breaks remain part of the text that gets validated.
            vec = cadena.Split("|"c)

            fich.Close()

            For c = 0 To vec.Length - 1
                ' Only entries that pass ipCorrecta reach dgvEquiposNuevoEquipo; all other entries
                ' are skipped without a message.
                If ipCorrecta(vec(c)) Then
                    dgvEquiposNuevoEquipo(vec(c))
                End If
            Next c

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, rm.GetString("MsgBoxError", Globalization.CultureInfo.CurrentCulture))
        End Try

    End Sub


#End Region


    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Exactly one row must be selected; the checks before this point stop with a message on an
    ''' empty list, no selection, or several selected rows. The device object handed to the dialog
    ''' is stvActiva.equipo, and the selected row supplies only the two strings from cells 1 and 0.
    ''' </summary>
    Private Sub SensadoMods(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSensadoMods.Click, SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem.Click

        If (dgvEquipos.Rows.Count = 0) Then

            MsgBox(rm.GetString("ListNoDevices", Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Control STV")
            Exit Sub

        End If

        If (dgvEquipos.SelectedRows.Count = 0) Then

            MsgBox(rm.GetString("NoSelectedDevices", Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Control STV")
            Exit Sub

        End If

        If (dgvEquipos.SelectedRows.Count > 1) Then

            MsgBox(rm.GetString("OnlyOneDevice", Globalization.CultureInfo.CurrentCulture), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Control STV")
            Exit Sub

        End If


        ' The last argument is the module count: 1 for up to two channels and 2 otherwise, so a
        ' four-channel device passes 2.
        If stvActiva.equipo.Info.num_canales <= 2 Then
            sensadoModulos = New frmSensadoModulos(stvActiva.equipo, CStr(dgvEquipos.SelectedRows(0).Cells(1).Value), CStr(dgvEquipos.SelectedRows(0).Cells(0).Value), 1)
        Else
            sensadoModulos = New frmSensadoModulos(stvActiva.equipo, CStr(dgvEquipos.SelectedRows(0).Cells(1).Value), CStr(dgvEquipos.SelectedRows(0).Cells(0).Value), 2)
        End If

        'hay que detener los timers
        detenerTimers()

        'la principal se oculta
        Me.Visible = False

        ' ShowDialog blocks until the sensing window closes. Timers are paused and the main form
        ' is hidden for that whole time, and both are restored before the dialog is disposed.
        sensadoModulos.ShowDialog()

        reanudarTimers()

        Me.Visible = True

        sensadoModulos.Dispose()

        sensadoModulos = Nothing


    End Sub


    ''' <summary>
    ''' Collects the device for each selected row from equipos, keyed by cell 0, and shows them
    ''' together in one modal power-supply sensing dialog. With no rows selected, an empty
    ''' collection is passed.
    ''' </summary>
    Private Sub subSensadoFuente()

        Dim v As New Microsoft.VisualBasic.Collection
        Dim equipo As sEquipo
        Dim dgvr As DataGridViewRow

        'hay que detener los timers
        detenerTimers()

        ' Timers are already stopped before the devices are gathered, and they resume only at the
        ' very end, after the dialog is disposed.
        For Each dgvr In dgvEquipos.SelectedRows
            equipo = CType(equipos(dgvr.Cells(0).Value), sEquipo)
            ' The Collection is keyed by equipo.ip, and Collection.Add throws when a key already
            ' exists, so two selected devices with the same ip stop the routine at this point.
            v.Add(equipo, equipo.ip)
        Next dgvr

        'la principal se oculta
        sensadoFuente = New frmSensadoFuente(v)
        Me.Visible = False

        sensadoFuente.ShowDialog()

        Me.Visible = True

        ' The collection is cleared as soon as the modal dialog returns.
        v.Clear()

        v = Nothing

        sensadoFuente.Dispose()

        sensadoFuente = Nothing

        reanudarTimers()


    End Sub

    Private Sub btnSensadoFuente_Click(sender As Object, e As EventArgs) Handles btnSensadoFuente.Click

        subSensadoFuente()

    End Sub

    Private Sub SensadoDeFuenteAliToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SensadoDeFuenteAliToolStripMenuItem.Click
        subSensadoFuente()
    End Sub

    Private Sub SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem.Click
        ' SelectAll selects every row before the shared routine runs, and the grid stays fully
        ' selected afterwards.
        dgvEquipos.SelectAll()
        subSensadoFuente()
    End Sub

End Class
