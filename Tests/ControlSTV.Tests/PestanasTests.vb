Imports System.Drawing
Imports System.Windows.Forms

' Jobs of the selected amplifier's tabs: General, Measurements, Channels, Priority, CobraNet, Logs.
' Each test adds one amplifier stand-in, selects it and works its tab; what the amplifier keeps
' comes back into the tab's controls on the refresh that follows.
Public Class PestanasTests

    ''' <summary>Adds the amplifier, waits for it to connect, selects its row and shows the tab.</summary>
    Private Shared Sub Abre(ByVal frm As frmControlSTV, ByVal ip As String, ByVal pestana As TabPage)
        AnadeEquipo(frm, ip)
        Assert.True(Conectado(frm, ip))
        Selecciona(frm, ip)
        ' The tab is chosen only after the row is selected, so it opens on this amplifier and not
        ' on whichever row was selected before.
        frm.tbcSTV.SelectedTab = pestana
    End Sub

    ''' <summary>Moves a slider as a user does: its value, then its Scroll handler.</summary>
    Private Shared Sub Desliza(ByVal frm As frmControlSTV, ByVal barra As TrackBar, ByVal valor As Integer)
        barra.Value = valor
        ' Setting TrackBar.Value raises ValueChanged but not Scroll. The form's handler, found by
        ' the name the control's Scroll handler takes, is called directly so the gain goes out as
        ' it would from a drag.
        Invoca(frm, barra.Name & "_Scroll", barra, EventArgs.Empty)
    End Sub

    ''' <summary>Answers the next frmCambiaZFCB with a value and its Accept button.</summary>
    Private Shared Sub Responde(ByVal valor As String)
        ' The handler is keyed by form type and must be in place before the click that opens the
        ' dialog. It fills the value box and presses Accept, so the dialog closes with that value
        ' without a user.
        Respuestas(GetType(frmCambiaZFCB)) = Sub(f)
                                                 CType(f, frmCambiaZFCB).tbxValorZFCB.Text = valor
                                                 CType(f, frmCambiaZFCB).btnAceptarZFCB.PerformClick()
                                             End Sub
    End Sub

    Private Shared Function Texto(ByVal clave As String) As String
        ' Expected texts come from the program's own "ControlSTV.Textos" resources for the current
        ' UI culture. The checks therefore follow its wording instead of fixed strings.
        Return New Resources.ResourceManager("ControlSTV.Textos", GetType(frmControlSTV).Assembly).GetString(clave)
    End Function

    Private Shared Function Nombre(ByVal caja As TextBox) As String
        ' Names travel as fixed 20-byte fields padded with zero bytes, so the box can end in NUL
        ' characters that would make an equality check fail.
        Return caja.Text.TrimEnd(ChrW(0))
    End Function

    <Fact>
    Public Sub GeneralTabModelAndStandbyComeBackAndFactoryValuesShowTheMessage()
        Using amp As New Amplificador("127.0.12.1", "--model", "5")
            EnVentanaPrincipal(Sub(frm)
                                   Abre(frm, amp.IP, frm.tbcSTVgeneral)
                                   ' Model 5 is four channels of 400 W, hence "STV-4400" and the
                                   ' matching radio button once the first refresh arrives.
                                   Assert.True(Espera(Function() frm.tbxEquipoGen.Text = "STV-4400" AndAlso frm.rb4400.Checked))

                                   ' Checking the 2200 button sends a model change. Model 1 (two
                                   ' channels of 200 W) comes back as "STV-2200", and the program
                                   ' shows its restart notice.
                                   frm.rb2200.Checked = True
                                   Assert.True(Espera(Function() frm.tbxEquipoGen.Text = "STV-2200" AndAlso frm.rb2200.Checked))
                                   Assert.Contains(Texto("RestartSTV"), Mensajes)

                                   frm.rbStandby.Checked = True
                                   ' The row's state is read from the Tag of its fourth cell, so
                                   ' standby is confirmed both in the list and on the tab.
                                   Assert.True(Espera(Function() CStr(Fila(frm, amp.IP).Cells(3).Tag) = "standby" AndAlso frm.rbStandby.Checked))

                                   ' Factory values sleep on the window's thread while they load, so the
                                   ' message window is watched from another thread.
                                   Dim vistos As New List(Of String)
                                   ' A shared flag stops the watcher: it is cleared only after
                                   ' PerformClick returns, and Join then waits for the last round
                                   ' before vistos is read.
                                   Dim mirando As Boolean = True
                                   Dim vigia As New Thread(Sub()
                                                               While mirando
                                                                   Try
                                                                       ' OpenForms is copied with ToList before the loop.
                                                                       ' Any exception in a round, for example the
                                                                       ' collection changing under another thread, is
                                                                       ' swallowed and the next round runs 50 ms later.
                                                                       For Each m As frmMensaje In Application.OpenForms.OfType(Of frmMensaje)().ToList()
                                                                           ' Only visible message windows count, so a form
                                                                           ' created but not yet shown, or already hidden, adds
                                                                           ' nothing.
                                                                           If m.Visible Then SyncLock vistos : vistos.Add(m.lblMsj.Text) : End SyncLock
                                                                       Next
                                                                   Catch ex As Exception
                                                                   End Try
                                                                   Thread.Sleep(50)
                                                               End While
                                                           End Sub)
                                   vigia.Start()
                                   frm.btngenValoresFab.PerformClick()
                                   mirando = False
                                   vigia.Join()
                                   ' The message must have been seen during the load and closed
                                   ' after it; an empty OpenForms list proves it did not stay
                                   ' open.
                                   Assert.Contains(Texto("LoadFactVals"), vistos)
                                   Assert.Empty(Application.OpenForms.OfType(Of frmMensaje)())
                               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub MeasurementsTabShowsSupplyAndChannelReadings()
        Using amp As New Amplificador("127.0.12.2", "--model", "4")
            EnVentanaPrincipal(Sub(frm)
                                   ' Model 4 is four channels of 200 W, which is where the 50 ohm
                                   ' nominal impedance in the checks comes from (100 V divided by
                                   ' 2 A).
                                   Abre(frm, amp.IP, frm.tbcSTVmedidas)
                                   ' STV-4200: a 100 V line at 200 W per channel is 50 ohm. The readings
                                   ' move with the signal, so the checks wait for one refresh that meets
                                   ' them all.
                                   Dim lee As Func(Of String, Double) = Function(t)
                                                                            Dim v As Double
                                                                            ' A box that is empty or not numeric reads as NaN.
                                                                            Return If(Double.TryParse(t, v), v, Double.NaN)
                                                                        End Function
                                   ' Any comparison with NaN is false, so a box without a number
                                   ' never counts as close. Example: lee("12.3") is 12.3, and
                                   ' against 12 with 0.5 that is true.
                                   Dim cerca As Func(Of Control, Double, Double, Boolean) = Function(t, v, tol) Math.Abs(lee(t.Text) - v) <= tol
                                   Assert.True(Espera(Function()
                                                          ' The rails sit at 75 V less a few volts of load; 73
                                                          ' ± 3 accepts 70 to 76 V as the signal moves.
                                                          If Not (cerca(frm.tbxFA12vp, 12, 0.5) AndAlso cerca(frm.tbxFA230V, 230, 2) AndAlso
                                                                  cerca(frm.tbxFA75Vdp, 73, 3) AndAlso cerca(frm.tbxFA75Vin, 73, 3)) Then Return False
                                                          For c As Integer = 1 To 4
                                                              ' Each channel's readings live in a panel named
                                                              ' pnlMedCh1 to pnlMedCh4 and are found by name, so
                                                              ' renaming a control breaks the lookup.
                                                              Dim p As Control = frm.tbcSTVmedidas.Controls("pnlMedCh" & c)
                                                              Dim v As Double = lee(p.Controls("tbxMedVCh" & c).Text), i As Double = lee(p.Controls("tbxMedICh" & c).Text)
                                                              If Not (v > 1 AndAlso cerca(p.Controls("tbxMedZCh" & c), 50, 0.5) AndAlso
                                                                      cerca(p.Controls("tbxMedPCh" & c), v * i, 0.01 * (v + i)) AndAlso
                                                                      cerca(p.Controls("tbxMedVpCh" & c), v / 2, 0.02)) Then Return False
                                                              ' Clip and DC must both be clear. A boxed checked on
                                                              ' any channel fails this refresh, and the wait tries
                                                              ' the next one.
                                                              If CType(p.Controls("cbxMedClipPCh" & c), CheckBox).Checked OrElse CType(p.Controls("cbxMedDCCh" & c), CheckBox).Checked Then Return False
                                                          Next
                                                          ' Only a refresh where all four channels and the
                                                          ' supply pass at once ends the wait.
                                                          Return True
                                                      End Function))
                               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ChannelsTabGainAndMuteComeBackPresetsSaveAndLoadMetersDraw()
        Using amp As New Amplificador("127.0.12.3", "--model", "5")
            EnVentanaPrincipal(Sub(frm)
                                   Abre(frm, amp.IP, frm.tbcSTVcanales)
                                   frm.rbtCanal2.Checked = True
                                   ' A filled temperature box shows that a refresh has reached
                                   ' channel 2; a gain label of "0" is the factory input gain.
                                   Assert.True(Espera(Function() frm.tbxTempCanalChs.Text <> "" AndAlso frm.lblGainInput1.Text = "0"))

                                   ' -20 dB goes to channel 2's input gain, with mute set just
                                   ' after it.
                                   Desliza(frm, frm.tkbGainInput1, -20)
                                   frm.chkMute.Checked = True
                                   ' Channel 1 keeps its own values; channel 2 gets its back from the amplifier.
                                   frm.rbtCanal1.Checked = True
                                   ' Channel 1 still showing 0 dB and no mute proves the changes
                                   ' went only to channel 2.
                                   Assert.True(Espera(Function() frm.tkbGainInput1.Value = 0 AndAlso Not frm.chkMute.Checked))
                                   frm.rbtCanal2.Checked = True
                                   ' The output gain staying at 0 shows the slider command changed
                                   ' the input gain alone.
                                   Assert.True(Espera(Function() frm.tkbGainInput1.Value = -20 AndAlso frm.tkbGainOutput1.Value = 0 AndAlso frm.chkMute.Checked))

                                   frm.btnChGuardaPreset.PerformClick()
                                   ' Saving changes nothing to see; a factory load queued before the save
                                   ' goes out would take its place.
                                   Deja(1)
                                   ' The factory load resets the channel's record, so the input
                                   ' gain returns to 0 dB.
                                   frm.btnChCargaFabrica.PerformClick()
                                   Assert.True(Espera(Function() frm.tkbGainInput1.Value = 0))
                                   ' Loading the preset brings back the saved -20 dB, which proves
                                   ' the save above took effect.
                                   frm.btnChCargaPreset.PerformClick()
                                   Assert.True(Espera(Function() frm.tkbGainInput1.Value = -20))

                                   ' The input meter: black above the level, the gradient below it.
                                   Assert.True(Espera(Function()
                                                          ' The bitmap copies the meter's on-screen pixels, so
                                                          ' the form must be visible and not covered for the
                                                          ' check to pass.
                                                          Using captura As New Bitmap(frm.pbxVUMin.Width, frm.pbxVUMin.Height)
                                                              Using g As Graphics = Graphics.FromImage(captura)
                                                                  g.CopyFromScreen(frm.pbxVUMin.PointToScreen(Point.Empty), Point.Empty, captura.Size)
                                                              End Using
                                                              ' One pixel 4 rows from the top and one 4 rows from
                                                              ' the bottom, both in the middle column, stand for
                                                              ' the space above the level and the bar below it.
                                                              Dim arriba As Color = captura.GetPixel(captura.Width \ 2, 4), abajo As Color = captura.GetPixel(captura.Width \ 2, captura.Height - 4)
                                                              Return arriba.ToArgb() = Color.Black.ToArgb() AndAlso abajo.ToArgb() <> Color.Black.ToArgb()
                                                          End Using
                                                      End Function))
                               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PriorityTabSettingsSaveToPresetAndLoadBack()
        Using amp As New Amplificador("127.0.12.4", "--model", "5")
            EnVentanaPrincipal(Sub(frm)
                                   Abre(frm, amp.IP, frm.tbcSTVprioridad)
                                   ' Factory priority values are a 1000 Hz filter and a -40 dB
                                   ' gate threshold.
                                   Assert.True(Espera(Function() frm.nudFilterPrioFreq.Value = 1000 AndAlso frm.nudUmbralPuertaRuido.Value = -40))

                                   frm.chkPuertaRuidoPrio.Checked = True
                                   frm.chkManiobra5vPrio.Checked = True
                                   frm.nudUmbralPuertaRuido.Value = -30
                                   frm.nudFilterPrioFreq.Value = 800
                                   Desliza(frm, frm.tkbGainInputPrio, -12)
                                   ' The five changed settings are saved together in one priority
                                   ' preset, so one load must bring all of them back.
                                   frm.btnPrioGuardaPreset.PerformClick()
                                   Deja(1)
                                   frm.btnPrioCargaFabrica.PerformClick()
                                   ' The factory load must clear every setting changed above,
                                   ' including the -12 dB gain, before the preset load is tested.
                                   Assert.True(Espera(Function() Not frm.chkPuertaRuidoPrio.Checked AndAlso Not frm.chkManiobra5vPrio.Checked AndAlso
                                                          frm.nudUmbralPuertaRuido.Value = -40 AndAlso frm.nudFilterPrioFreq.Value = 1000 AndAlso frm.tkbGainInputPrio.Value = 0))
                                   frm.btnPrioCargaPreset.PerformClick()
                                   Assert.True(Espera(Function() frm.chkPuertaRuidoPrio.Checked AndAlso frm.chkManiobra5vPrio.Checked AndAlso
                                                          frm.nudUmbralPuertaRuido.Value = -30 AndAlso frm.nudFilterPrioFreq.Value = 800 AndAlso frm.tkbGainInputPrio.Value = -12))
                               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CobraNetTabNamesBundleAndChannelComeBackFromTheDialog()
        Using amp As New Amplificador("127.0.12.5", "--model", "5")
            EnVentanaPrincipal(Sub(frm)
                                   Abre(frm, amp.IP, frm.tbcSTVcobranet)
                                   ' Default names are "Zona n", and channel 3 listens to bundle 3
                                   ' out of the box.
                                   Assert.True(Espera(Function() Nombre(frm.tbxZnC1cob) = "Zona 1" AndAlso frm.tbxBdC3cob.Text = "3"))

                                   Responde("Hall")
                                   frm.btnZnC1cob.PerformClick()
                                   ' A Spanish name: UTF-8 takes two bytes for the accent.
                                   Responde("Salón")
                                   ' The source name button of channel 2 goes through the same
                                   ' dialog as the zone name of channel 1.
                                   frm.btnFnC2cob.PerformClick()
                                   Assert.True(Espera(Function() Nombre(frm.tbxZnC1cob) = "Hall" AndAlso Nombre(frm.tbxFnC2cob) = "Salón"))

                                   Responde("250")
                                   frm.btnBdC3cob.PerformClick()
                                   Assert.True(Espera(Function() frm.tbxBdC3cob.Text = "250"))
                                   Responde("5")
                                   ' The second dialog changes the slot only, and the bundle set
                                   ' before must survive it.
                                   frm.btnKnC3cob.PerformClick()
                                   Assert.True(Espera(Function() frm.tbxChC3cob.Text = "5" AndAlso frm.tbxBdC3cob.Text = "250"))
                                   ' None of these changes may raise a message.
                                   Assert.Empty(Mensajes)
                               End Sub)
        End Using
    End Sub

    ''' <summary>The priority's bundle and channel buttons have no channel number in their Tag.</summary>
    <Fact>
    Public Sub PriorityOverTheNetworkTakesBundleAndChannelFromTheDialog()
        Using amp As New Amplificador("127.0.12.6", "--model", "5")
            EnVentanaPrincipal(Sub(frm)
                                   ' Priority over the network needs the digital input.
                                   Abre(frm, amp.IP, frm.tbcSTVgeneral)
                                   ' By default the CobraNet interface is present and the audio
                                   ' input is analog.
                                   Assert.True(Espera(Function() frm.chkCobraNet.Checked AndAlso frm.rbAnalogica.Checked))
                                   frm.rbDigital.Checked = True

                                   frm.tbcSTV.SelectedTab = frm.tbcSTVcobranet
                                   Assert.True(Espera(Function() frm.tbxBdC1cob.Text <> ""))
                                   ' Enabling network priority must enable its bundle button. The
                                   ' priority bundle starts at 0 because no route has been set for
                                   ' it.
                                   frm.cbxPrioNEThab.Checked = True
                                   Assert.True(Espera(Function() frm.btnBdCPcob.Enabled AndAlso frm.tbxBdPrioNet.Text = "0"))

                                   Responde("300")
                                   frm.btnBdCPcob.PerformClick()
                                   ' The priority replies are given 5 as the second argument of
                                   ' Espera, where the other checks use the default.
                                   Assert.True(Espera(Function() frm.tbxBdPrioNet.Text = "300", 5))
                                   Responde("6")
                                   frm.btnKnCPcob.PerformClick()
                                   Assert.True(Espera(Function() frm.tbxChPrioNet.Text = "6" AndAlso frm.tbxBdPrioNet.Text = "300", 5))
                               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub LogsTabShowsLogErrorFlagsAndIncidentsThatClear()
        ' Two log entries and two error bytes are given: error byte 4 is 17 and error byte 1 is 1.
        Dim opciones() As String = {"--log", "1:1,4:5", "--error", "4:17,1:1"}
        Using amp As New Amplificador("127.0.12.7", opciones)
            EnVentanaPrincipal(Sub(frm)
                                   Abre(frm, amp.IP, frm.tbcSTVlogs)
                                   ' 4:5 is a bit field: bits 1 and 4 are 230 V and VP1.
                                   Assert.True(Espera(Function() frm.tbxLogLog.Text <> ""))
                                   ' The log lines come out in the order of the entries. Empty
                                   ' entries are dropped because the text ends with a line break.
                                   Assert.Equal({"CobraNet Interface communication fail", "Power Supply 230 V sensing error", "Power Supply VP1 sensing error"},
                                                frm.tbxLogLog.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
                                   ' Error byte 4 = 17: 230 V (1) and 12 V (16); error byte 1: CobraNet.
                                   Assert.True(frm.chkErr230V.Checked AndAlso frm.chkErr12V.Checked AndAlso frm.chkErrCobraNet.Checked)
                                   Assert.False(frm.chkErrVP1.Checked OrElse frm.chkErr230I.Checked OrElse frm.chkErrRAM.Checked)

                                   ' The amplifier goes away and comes back: both events are incidents.
                                   amp.Dispose()
                                   ' Once the amplifier closes, the row must show "off" within the
                                   ' longer wait of 10.
                                   Assert.True(Espera(Function() CStr(Fila(frm, amp.IP).Cells(3).Tag) = "off", 10))
                                   ' The new amplifier reuses the same address and options, so the
                                   ' program sees the same device return.
                                   Using vuelta As New Amplificador(amp.IP, opciones)
                                       Assert.True(Conectado(frm, amp.IP))
                                       ' Exactly two incidents are expected. The newest comes
                                       ' first: the reconnection at index 0, the disconnection at
                                       ' index 1.
                                       Assert.True(Espera(Function() frm.lstIncidencias.Items.Count = 2))
                                       Assert.EndsWith("-> " & Texto("STVeventCon"), CStr(frm.lstIncidencias.Items(0)))
                                       Assert.EndsWith("-> " & Texto("STVeventDisc"), CStr(frm.lstIncidencias.Items(1)))

                                       frm.btBorraIncidencias.PerformClick()
                                       Assert.Empty(frm.lstIncidencias.Items)
                                       ' They stay cleared on the next refresh, which fills the log again.
                                       frm.tbxLogLog.Clear()
                                       Assert.True(Espera(Function() frm.tbxLogLog.Text <> ""))
                                       ' The refresh must not bring back incidents that were
                                       ' cleared.
                                       Assert.Empty(frm.lstIncidencias.Items)
                                   End Using
                               End Sub)
        End Using
    End Sub

End Class
