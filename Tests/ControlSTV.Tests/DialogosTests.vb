Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Runtime.ExceptionServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports ControlSTV

' Jobs done in the program's other windows and dialogs: presets, module and power-supply sensing,
' firmware update, custom logo.
Public Class DialogosTests

    ''' <summary>The window behind every file and folder dialog under Mono.</summary>
    Private Shared ReadOnly VentanaDeDialogo As Type = GetType(CommonDialog).Assembly.GetType("System.Windows.Forms.CommonDialog+DialogForm")

    ''' <summary>Answers the next file or folder dialog by closing it, after running the given action.</summary>
    Private Shared Sub CierraDialogo(Optional ByVal antes As Action = Nothing)
        ' The answer is stored in Respuestas under the type of the window that backs file and
        ' folder dialogs, so one registration serves whichever dialog opens next. The action runs
        ' before Close, so a value it sets on the dialog, such as EligeArchivos' SelectedPath, is
        ' already in place when the dialog returns.
        Respuestas(VentanaDeDialogo) = Sub(d)
                                           If antes IsNot Nothing Then antes()
                                           d.Close()
                                       End Sub
    End Sub

    ''' <summary>
    ''' Opens a window of type T with abrir and answers it with responder once it is up, not while a
    ''' message box of its Load is still open. A failure in the answer closes the window and fails
    ''' the test.
    ''' </summary>
    Private Shared Sub Abre(Of T As Form)(ByVal abrir As Action, ByVal responder As Action(Of T))
        ' fallo carries an exception out of the answer so the test thread can rethrow it.
        ' respondida tells a window that never showed apart from one that was answered.
        Dim fallo As ExceptionDispatchInfo = Nothing, respondida As Boolean = False
        ' Declared first and assigned after, so the lambda can refer to itself and register itself
        ' again.
        Dim respuesta As Action(Of Form) = Nothing
        respuesta = Sub(f)
                        ' The window is matched by type name because that type is not referenced
                        ' here. While a message box from the window's Load is open, the answer
                        ' sets itself again under T and returns without acting, so it stays
                        ' registered for a later try.
                        If Application.OpenForms.Cast(Of Form)().Any(Function(o) o.GetType().Name = "MessageBoxForm") Then
                            Respuestas(GetType(T)) = respuesta
                            Return
                        End If
                        ' Set before responder runs, so an answer that throws still counts as
                        ' given and is reported through fallo instead.
                        respondida = True
                        Try
                            ' Registration is keyed by GetType(T), so the form handed in here is
                            ' of type T and the cast holds.
                            responder(CType(f, T))
                        Catch ex As Exception
                            ' Capture keeps the original stack trace for the Throw after abrir
                            ' returns.
                            fallo = ExceptionDispatchInfo.Capture(ex)
                            ' Closing the window stops the test from going on with it still open
                            ' after a failed answer.
                            f.Close()
                        End Try
                    End Sub
        ' Registered before abrir, so it is in place when the window appears.
        Respuestas(GetType(T)) = respuesta
        abrir()
        ' Rethrown on the test thread, so the test fails with the answer's own exception and not
        ' with the assertion below.
        If fallo IsNot Nothing Then fallo.Throw()
        ' Fails when the window never came up, or when a message box stayed open on every try.
        Assert.True(respondida)
    End Sub

    ''' <summary>The three files of CarpetaDeFirmware reached the amplifier, each at its CGI path.</summary>
    Private Shared Sub RecibioElFirmware(ByVal amp As Amplificador)
        ' Each size matches the bytes CarpetaDeFirmware writes: New Byte(299) {} has upper bound
        ' 299, so it holds 300 bytes.
        Assert.True(amp.Recibido("/HX.bin: ctrl_v2.xga, 300 bytes"))
        Assert.True(amp.Recibido("/HI.bin: disp_v2.itl, 200 bytes"))
        Assert.True(amp.Recibido("/HS.bin: etx_v2.cfe, 100 bytes"))
    End Sub

    ''' <summary>
    ''' A GUID in "N" format (32 hex digits, no hyphens) keeps each test's folder apart. Every
    ''' caller deletes it recursively in a Finally block.
    ''' </summary>
    Private Shared Function CarpetaTemporal() As String
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "dialogos-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        Return carpeta
    End Function

    ''' <summary>Rows of a sheet the Calc stand-in wrote, split into cells.</summary>
    Private Shared Function Hoja(ByVal archivo As String) As String()()
        ' Lines are split on tab. An empty line gives a row with one empty cell, which is how the
        ' blank second row reads.
        Return File.ReadAllLines(archivo).Select(Function(l) l.Split(CChar(vbTab))).ToArray()
    End Function

    ''' <summary>
    ''' InvariantCulture makes "1.5" parse the same on any machine culture. An empty cell throws, so
    ''' callers skip the blank row before calling this.
    ''' </summary>
    Private Shared Function Numeros(ByVal celdas As IEnumerable(Of String)) As Double()
        Return celdas.Select(Function(c) Double.Parse(c, CultureInfo.InvariantCulture)).ToArray()
    End Function

    ''' <summary>Shows channel 2 of the amplifier on the Channels tab.</summary>
    Private Shared Sub MuestraCanal2(ByVal frm As frmControlSTV, ByVal ip As String)
        ' Selection comes first because the tab and the channel button show whichever amplifier is
        ' selected.
        Selecciona(frm, ip)
        frm.tbcSTV.SelectedTab = frm.tbcSTVcanales
        frm.rbtCanal2.Checked = True
    End Sub

    ''' <summary>Mutes channel 2 with its check box and waits until the amplifier reports it muted.</summary>
    Private Shared Sub SilenciaCanal2(ByVal frm As frmControlSTV, ByVal ip As String)
        MuestraCanal2(frm, ip)
        ' Waiting for an enabled, unticked box ensures the channel's state has loaded before the
        ' click, so the click is not overwritten by a late read.
        Assert.True(Espera(Function() frm.chkMute.Enabled AndAlso Not frm.chkMute.Checked))
        frm.chkMute.Checked = True
        ' Switching to channel 1 and back forces channel 2's state to be shown again. A ticked box
        ' after the switch therefore reflects the amplifier's state, not just the click.
        frm.rbtCanal1.Checked = True
        Assert.True(Espera(Function() Not frm.chkMute.Checked))
        frm.rbtCanal2.Checked = True
        Assert.True(Espera(Function() frm.chkMute.Checked))
    End Sub

    <Fact>
    Public Sub PresetSavedFromOneAmplifierLoadsIntoAnother()
        ' The preset file sits in this test's own folder, so the Finally block removes it.
        Dim carpeta As String = CarpetaTemporal()
        Dim archivo As String = Path.Combine(carpeta, "preset.stv")
        Try
            ' Both amplifiers use the same model argument, so a preset taken from one fits the
            ' other.
            Using origen As New Amplificador("127.0.13.1", "--model", "1"), destino As New Amplificador("127.0.13.2", "--model", "1")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, origen.IP)
                        AnadeEquipo(frm, destino.IP)
                        Assert.True(Conectado(frm, origen.IP) AndAlso Conectado(frm, destino.IP))

                        ' Channel 2 of the first amplifier muted.
                        SilenciaCanal2(frm, origen.IP)

                        ' Equipo > Save preset, the dialog answered with a file name.
                        CierraDialogo()
                        ' The click opens the save dialog, which CierraDialogo closes. The FileOk
                        ' handler is then called by name with the dialog as sender, as if OK had
                        ' been pressed on that file name.
                        frm.MenuEquipoGuardarPreset.PerformClick()
                        frm.sfdPresetEquipo.FileName = archivo
                        Invoca(frm, "sfdPresetEquipo_FileOk", frm.sfdPresetEquipo, New CancelEventArgs())
                        ' The preset is read back with BinaryFormatter to check what was written,
                        ' independent of the program's loading path.
                        Using leido As New FileStream(archivo, FileMode.Open)
                            Dim info As STV_DLL.STV.sSTV_INFO = CType(New BinaryFormatter().Deserialize(leido), STV_DLL.STV.sSTV_INFO)
                            Assert.Equal(2, info.num_canales)
                            ' Mute is read per channel of the first module: channel 1 gives 0 and
                            ' channel 2 gives 1, so the muted state made the trip.
                            Assert.Equal({0, 1}, info.modAmp(0).Canal.Select(Function(c) CInt(c.Mute)))
                        End Using

                        ' Equipo > Load preset into the second amplifier; a message shows while it loads.
                        MuestraCanal2(frm, destino.IP)
                        ' Channel 2 of the target starts unmuted, so a later tick can only come
                        ' from the preset.
                        Assert.True(Espera(Function() Not frm.chkMute.Checked))
                        ' The watcher thread runs while the load runs. It polls every 50 ms for up
                        ' to 60 seconds and stops once the message is seen.
                        Dim mensajeVisto As Boolean = False
                        Dim hasta As DateTime = DateTime.Now.AddSeconds(60)
                        Dim vigia As New Thread(Sub()
                                                    Do Until mensajeVisto OrElse DateTime.Now > hasta
                                                        Try
                                                            ' Exceptions are swallowed because forms and labels
                                                            ' are read from this thread while they may be
                                                            ' opening or closing. A failed read just waits for
                                                            ' the next poll.
                                                            mensajeVisto = Application.OpenForms.OfType(Of frmMensaje)().Any(Function(m) m.lblMsj.Text.StartsWith("Loading the preset"))
                                                        Catch ex As Exception
                                                        End Try
                                                        Thread.Sleep(50)
                                                    Loop
                                                End Sub) With {.IsBackground = True}
                        vigia.Start()
                        CierraDialogo()
                        frm.MenuEquipoCargarPreset.PerformClick()
                        frm.ofdPresetEquipo.FileName = archivo
                        Invoca(frm, "ofdPresetEquipo_FileOk", frm.ofdPresetEquipo, New CancelEventArgs())
                        ' The loading message must have appeared during the load, and the next
                        ' line checks that it was closed afterwards.
                        Assert.True(mensajeVisto)
                        Assert.False(Application.OpenForms.OfType(Of frmMensaje)().Any())
                        ' Mensajes collects message texts, and one of them must mention a restart
                        ' after the load.
                        Assert.Contains(Mensajes, Function(m) m.Contains("restarted"))
                        Assert.True(Espera(Function() frm.chkMute.Checked))
                    End Sub)
            End Using
        Finally
            ' Deleted recursively because the folder still holds the preset file.
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub PresetFilesThatFailKeepTheWindowRefreshing()
        Dim carpeta As String = CarpetaTemporal()
        Dim roto As String = Path.Combine(carpeta, "roto.stv")
        ' Plain text, so reading it as a serialized preset fails.
        File.WriteAllText(roto, "not a preset")
        Try
            Using uno As New Amplificador("127.0.13.1", "--model", "1"), dos As New Amplificador("127.0.13.2", "--model", "1")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, uno.IP)
                        AnadeEquipo(frm, dos.IP)
                        Assert.True(Conectado(frm, uno.IP) AndAlso Conectado(frm, dos.IP))
                        Selecciona(frm, uno.IP)

                        ' Saved where no file can be written (a folder): an error, then the grid
                        ' still notices an amplifier going away.
                        CierraDialogo()
                        frm.MenuEquipoGuardarPreset.PerformClick()
                        ' The file name is the folder itself, so writing the preset fails there.
                        frm.sfdPresetEquipo.FileName = carpeta
                        Invoca(frm, "sfdPresetEquipo_FileOk", frm.sfdPresetEquipo, New CancelEventArgs())
                        ' Exactly one message, the save error, has been recorded so far.
                        Assert.Single(Mensajes)
                        uno.Dispose()
                        ' Column 3's Tag of that row turns "off" once the disposed amplifier stops
                        ' answering. The test waits longer here, 15 instead of the default, so the
                        ' grid's refresh has time to notice.
                        Assert.True(Espera(Function() CStr(Fila(frm, uno.IP).Cells(3).Tag) = "off", 15))

                        ' Loaded from a file that is no preset: likewise.
                        CierraDialogo()
                        frm.MenuEquipoCargarPreset.PerformClick()
                        frm.ofdPresetEquipo.FileName = roto
                        Invoca(frm, "ofdPresetEquipo_FileOk", frm.ofdPresetEquipo, New CancelEventArgs())
                        ' Unreadable content adds one more error message, for two in all.
                        Assert.Equal(2, Mensajes.Count)

                        ' A preset without its module data fails while it loads: its loading message goes too.
                        Dim sinModulos As String = Path.Combine(carpeta, "sinmodulos.stv")
                        Using escrito As New FileStream(sinModulos, FileMode.Create)
                            Dim formateador As New BinaryFormatter()
                            ' Only num_canales is set, and modAmp keeps its default. The file
                            ' deserializes, so the failure happens during loading, not reading.
                            formateador.Serialize(escrito, New STV_DLL.STV.sSTV_INFO With {.num_canales = 2})
                        End Using
                        CierraDialogo()
                        frm.MenuEquipoCargarPreset.PerformClick()
                        frm.ofdPresetEquipo.FileName = sinModulos
                        Invoca(frm, "ofdPresetEquipo_FileOk", frm.ofdPresetEquipo, New CancelEventArgs())
                        ' A third error, and the check below shows the loading message closed with
                        ' it.
                        Assert.Equal(3, Mensajes.Count)
                        Assert.False(Application.OpenForms.OfType(Of frmMensaje)().Any())
                        dos.Dispose()
                        ' The second amplifier going away is still noticed after all three
                        ' failures.
                        Assert.True(Espera(Function() CStr(Fila(frm, dos.IP).Cells(3).Tag) = "off", 15))
                    End Sub)
            End Using
        Finally
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub ModuleSensingRecordsEachNewSampleAndChartsIt()
        Dim carpeta As String = CarpetaTemporal()
        ' The output folder for sheet documents is taken from this variable, so the files land in
        ' this test's folder.
        Environment.SetEnvironmentVariable("CALC_STANDIN_DIR", carpeta)
        ' Declared outside the window's lambda so the row count can be checked against it after
        ' the window closes.
        Dim grabando As TimeSpan
        Try
            Using amp As New Amplificador("127.0.13.1", "--model", "1")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, amp.IP)
                        Assert.True(Conectado(frm, amp.IP))
                        ' Channel 2 muted, so its readings are silence.
                        SilenciaCanal2(frm, amp.IP)
                        frm.tbcSTV.SelectedTab = frm.tbcSTVgeneral
                        ' Waits until the General tab shows this amplifier's IP before opening the
                        ' sensing window from the Measurements tab.
                        Assert.True(Espera(Function() frm.tbxIPgen.Text = amp.IP))

                        ' Measurements > Module sensing: Start, a while, Stop, back.
                        frm.tbcSTV.SelectedTab = frm.tbcSTVmedidas
                        Abre(Of frmSensadoModulos)(
                            AddressOf frm.btnSensadoMods.PerformClick,
                            Sub(ventana)
                                Assert.Equal(amp.IP, ventana.tbxIP.Text)
                                Assert.Equal("STV-2200", ventana.tbxEquipo.Text)
                                ' Start is enabled only once the window is ready for this
                                ' amplifier.
                                Assert.True(Espera(Function() ventana.btIniciar.Enabled))
                                ' The time from Start to Stop includes the pause and the clicks,
                                ' so it bounds how many samples there can be.
                                Dim inicio As DateTime = DateTime.Now
                                ventana.btIniciar.PerformClick()
                                Deja(2)
                                ventana.btParar.PerformClick()
                                grabando = DateTime.Now - inicio
                                ventana.btnVolver.PerformClick()
                            End Sub)
                    End Sub)
            End Using

            ' Single asserts that exactly one document folder was written for the session.
            Dim documento As String = Directory.GetDirectories(carpeta).Single()
            Dim filas()() As String = Hoja(Path.Combine(documento, "Analysis.tsv"))
            ' The header must have 28 columns, and the second row below must be all blank cells.
            Assert.Equal(28, filas(0).Length)
            Assert.Equal({"V_+(C1)", "I_+(C1)", "CLIP_+(C1)", "V_-(C1)"}, filas(0).Take(4))
            Assert.All(filas(1), Sub(c) Assert.Equal("", c))
            ' The header and the blank row are skipped. For example, with grabando at 2.2 s the
            ' limit is CInt(2.2 / 0.2) + 2 = 13, so 3 to 13 sample rows pass.
            Dim muestras()() As Double = filas.Skip(2).Select(AddressOf Numeros).ToArray()
            ' One row per new sample (the stand-in takes one each 200 ms), not one per 1 ms tick.
            Assert.InRange(muestras.Length, 3, CInt(grabando.TotalSeconds / 0.2) + 2)
            For n As Integer = 0 To muestras.Length - 1
                Dim m() As Double = muestras(n)
                Assert.Equal(28, m.Length)
                ' Two consecutive rows may not be equal, so a tick that repeats the last sample
                ' fails.
                If n > 0 Then Assert.NotEqual(muestras(n - 1), m)
                ' Channel 1 plays: Vpp spans both branch peaks, Ipp too; no clip, no DC.
                Assert.True(m(0) > 1 AndAlso Math.Abs(m(6) - 2 * m(0)) < 0.005 AndAlso Math.Abs(m(7) - 2 * m(1)) < 0.005, String.Join(" ", m))
                ' CLIP_+(C1) at index 2, and indices 5 and 8, must read exactly 1.0 in each row.
                Assert.Equal({1.0, 1.0, 1.0}, {m(2), m(5), m(8)})
                ' Channel 2 is muted: no voltage, output level -40 dB.
                Assert.Equal({0.0, 0.0, -40.0, -40.0}, {m(13), m(19), m(24), m(27)})
            Next

            ' Charts on sheets of their own before Analysis, over its rows from the header to Linea,
            ' the row after the last sample.
            Dim hasta As Integer = filas.Length + 1
            ' hasta is the line count plus one in 1-based sheet rows. For example, a header, the
            ' blank row and 10 samples make 12 lines, so every range ends at row 13.
            Dim esperado As New List(Of String)
            ' Each entry is a chart name, a colon and its column ranges. "All" is special-cased
            ' because its range A:AB also holds a colon. For the others the text after the name is
            ' split on commas, so "A,D,G,J:M,AA" gives A, D, G, J:M and AA.
            For Each grafico In {"All:A:AB", "Voltage Ch1:A,D,G,J:M,AA", "Voltage Ch2:N,Q,T,W:Z,AB", "Current Ch1:B,E,H", "Current Ch2:O,R,U"}
                Dim nombre As String = grafico.Split(":"c)(0)
                Dim rangos As IEnumerable(Of String) = If(nombre = "All", {"A:AB"}, grafico.Substring(nombre.Length + 1).Split(","c))
                ' Each chart adds two lines, so Count \ 2 + 1 numbers the sheets 1, 2, 3 and so
                ' on.
                esperado.Add("Sheet " & (esperado.Count \ 2 + 1) & ": " & nombre)
                ' A single column such as "A" becomes Analysis.A1:A{hasta}, because First and Last
                ' of its split are both "A". A span "J:M" becomes Analysis.J1:M{hasta}.
                esperado.Add("  Chart " & nombre & ": X=0 Y=0 Width=30000 Height=19000; Ranges=" &
                             String.Join(", ", rangos.Select(Function(c) "Analysis." & c.Split(":"c).First() & "1:" & c.Split(":"c).Last() & hasta)) &
                             "; Diagram=com.sun.star.chart.LineDiagram; ColumnHeaders=True; RowHeaders=False")
            Next
            ' The data sheet comes sixth, after the five chart sheets. The comparison checks every
            ' line in order.
            esperado.Add("Sheet 6: Analysis")
            Assert.Equal(esperado, File.ReadAllLines(Path.Combine(documento, "charts.txt")))
        Finally
            ' The variable is cleared so later tests write to their default place.
            Environment.SetEnvironmentVariable("CALC_STANDIN_DIR", Nothing)
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub ModuleSensingWindowNamesTheSelectedAmplifier()
        Dim carpeta As String = CarpetaTemporal()
        Environment.SetEnvironmentVariable("CALC_STANDIN_DIR", carpeta)
        Try
            ' The two amplifiers are given different models, so the window's model name shows
            ' which one it picked.
            Using uno As New Amplificador("127.0.13.1", "--model", "1"), dos As New Amplificador("127.0.13.2", "--model", "4")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, uno.IP)
                        AnadeEquipo(frm, dos.IP)
                        Assert.True(Conectado(frm, uno.IP) AndAlso Conectado(frm, dos.IP))
                        ' The General tab shows the first; the second is selected on Measurements.
                        Selecciona(frm, uno.IP)
                        Assert.True(Espera(Function() frm.tbxIPgen.Text = uno.IP))
                        frm.tbcSTV.SelectedTab = frm.tbcSTVmedidas
                        Selecciona(frm, dos.IP)
                        Abre(Of frmSensadoModulos)(
                            AddressOf frm.btnSensadoMods.PerformClick,
                            Sub(ventana)
                                Assert.Equal(dos.IP, ventana.tbxIP.Text)
                                Assert.Equal("STV-4200", ventana.tbxEquipo.Text)
                                ' For this model the second-module option is enabled.
                                Assert.True(ventana.rbtMod2.Enabled)
                                ventana.btnVolver.PerformClick()
                            End Sub)
                    End Sub)
            End Using
        Finally
            ' The variable is cleared and the folder deleted even when an assertion fails.
            Environment.SetEnvironmentVariable("CALC_STANDIN_DIR", Nothing)
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub PowerSupplySensingForAllRecordsAndChartsEachAmplifier()
        Dim carpeta As String = CarpetaTemporal()
        Environment.SetEnvironmentVariable("CALC_STANDIN_DIR", carpeta)
        Try
            Using encendido As New Amplificador("127.0.13.1", "--model", "1"), apagado As New Amplificador("127.0.13.2", "--model", "1")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, encendido.IP)
                        AnadeEquipo(frm, apagado.IP)
                        Assert.True(Conectado(frm, encendido.IP) AndAlso Conectado(frm, apagado.IP))
                        ' The second one to standby, so its supply rails are down.
                        Selecciona(frm, apagado.IP)
                        ' Power On must be enabled and ticked before the switch, so the change to
                        ' standby is a real one.
                        Assert.True(Espera(Function() frm.rbPowerOn.Enabled AndAlso frm.rbPowerOn.Checked))
                        frm.rbStandby.Checked = True
                        ' Column 3's Tag of that row must read "standby" before sensing starts.
                        Assert.True(Espera(Function() CStr(Fila(frm, apagado.IP).Cells(3).Tag) = "standby"))

                        ' Only the first selected; "all" takes both. Activate, a while, Finalize, back.
                        Selecciona(frm, encendido.IP)
                        Abre(Of frmSensadoFuente)(
                            AddressOf frm.SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem.PerformClick,
                            Sub(ventana)
                                ' The list holds both amplifiers in grid order, although only the
                                ' first is selected.
                                Assert.Equal({encendido.IP, apagado.IP}, ventana.lbxEquipos.Items.Cast(Of String)())
                                ventana.btnActivar.PerformClick()
                                Deja(1)
                                ventana.btnFinalizar.PerformClick()
                                ventana.btnVolver.PerformClick()
                            End Sub)
                    End Sub)
            End Using

            ' One document per amplifier, titled by its IP, with the readings that one reported.
            For Each ip In {"127.0.13.1", "127.0.13.2"}
                ' Each amplifier gets its own folder, named by its IP.
                Dim filas()() As String = Hoja(Path.Combine(carpeta, ip, "Análisis.tsv"))
                Assert.Equal({"Tiempo", "230I", "230V", "12V+", "12V-", "75VD+", "75VD-", "75VI+", "75VI-"}, filas(0))
                Assert.All(filas(1), Sub(c) Assert.Equal("", c))
                ' More than five lines means at least four sample rows after the header and the
                ' blank row.
                Assert.True(filas.Length > 5)
                For Each muestra In filas.Skip(2)
                    ' The time takes one or two digits per part, so "9:5:3" matches.
                    Assert.Matches("^\d{1,2}:\d{1,2}:\d{1,2}$", muestra(0))
                    ' The time column is skipped, so v(0) is 230I, v(1) is 230V, v(2) is 12V+ and
                    ' v(4) is 75VD+.
                    Dim v() As Double = Numeros(muestra.Skip(1))
                    Assert.InRange(v(1), 228, 232)
                    Assert.InRange(v(2), 11.5, 12.5)
                    ' 75VD+ is up for the powered amplifier and near zero for the one in standby.
                    If ip = "127.0.13.1" Then Assert.InRange(v(4), 70, 76) Else Assert.InRange(v(4), -1, 1)
                Next

                ' A chart sheet per reading or pair, over Análisis from the header to Linea.
                Dim hasta As Integer = filas.Length + 1
                ' An entry is a name and one column ("230I:B") or a name and a span ("75VI:H:I").
                ' c.Last() equals c(1) for one column, so "230I:B" gives Análisis.B1:B{hasta}.
                ' Each chart also takes the time column A as its first range.
                Dim esperado As New List(Of String)
                For Each grafico In {"75VI:H:I", "75VI-:I", "75VI+:H", "75VD:F:G", "75VD-:G", "75VD+:F", "12V:D:E", "12V-:E", "12V+:D", "230V:C", "230I:B"}
                    Dim c() As String = grafico.Split(":"c)
                    esperado.Add("Sheet " & (esperado.Count \ 2 + 1) & ": " & c(0))
                    esperado.Add("  Chart " & c(0) & ": X=0 Y=0 Width=30000 Height=19000; Ranges=Análisis.A1:A" & hasta & ", Análisis." & c(1) & "1:" & c.Last() & hasta &
                                 "; Diagram=com.sun.star.chart.LineDiagram; ColumnHeaders=True; RowHeaders=True")
                Next
                ' Eleven chart sheets come first, so the data sheet is the twelfth.
                esperado.Add("Sheet 12: Análisis")
                Assert.Equal(esperado, File.ReadAllLines(Path.Combine(carpeta, ip, "charts.txt")))
            Next
        Finally
            Environment.SetEnvironmentVariable("CALC_STANDIN_DIR", Nothing)
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    ''' <summary>A folder (a new one, or the one given) with firmware files named as frmBootLoader reads them (version after "v"), and one it skips.</summary>
    Private Shared Function CarpetaDeFirmware(Optional ByVal carpeta As String = Nothing) As String
        ' A given folder is reused, which lets a test add these files next to what it already
        ' holds.
        If carpeta Is Nothing Then carpeta = CarpetaTemporal()
        File.WriteAllBytes(Path.Combine(carpeta, "ctrl_v2.xga"), New Byte(299) {})
        File.WriteAllBytes(Path.Combine(carpeta, "disp_v2.itl"), New Byte(199) {})
        File.WriteAllBytes(Path.Combine(carpeta, "etx_v2.cfe"), New Byte(99) {})
        ' A file of another kind, so the list must leave it out.
        File.WriteAllText(Path.Combine(carpeta, "notas.txt"), "-")
        Return carpeta
    End Function

    ''' <summary>In frmBootLoader: Load folder, answered with the given folder, then a click on each listed file.</summary>
    Private Shared Sub EligeArchivos(ByVal ventana As frmBootLoader, ByVal carpeta As String)
        ' The folder is set on the dialog before it closes, so Load folder reads this path.
        CierraDialogo(Sub() ventana.fldRuta.SelectedPath = carpeta)
        ConContestador(AddressOf ventana.btnCarga.PerformClick)
        For i As Integer = 0 To ventana.ckLst.Items.Count - 1
            ' GetItemRectangle is in the list's client coordinates, so clicking each item's centre
            ' hits that item.
            Clic(ventana.ckLst, Centro(ventana.ckLst.GetItemRectangle(i)))
        Next
    End Sub

    Private Shared Function Centro(ByVal r As Rectangle) As Point
        ' Integer division keeps the point on whole pixels. For example, a rectangle at (0, 15)
        ' sized 120 by 15 gives (60, 22).
        Return New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Function

    ''' <summary>Starts the update and waits until no row is updating; gives each row's IP, version and log.</summary>
    Private Shared Function Actualiza(ByVal ventana As frmBootLoader) As String()
        ventana.cmdActualizacion.PerformClick()
        ' Both the button and the file group must be enabled again, with a longer limit of 60 than
        ' the default.
        Assert.True(Espera(Function() ventana.cmdActualizacion.Enabled AndAlso ventana.grbPathArchivos.Enabled, 60))
        Dim filas As New List(Of String)
        For Each r As DataGridViewRow In ventana.dbEquipos.Rows
            ' Columns 0, 1 and 4 are joined with spaces, so a row reads like "<IP> 1.2.3 Update
            ' Ok.".
            filas.Add(r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(4).Value)
        Next
        Return filas.ToArray()
    End Function

    <Fact>
    Public Sub FirmwareUpdateForAllUploadsTheChosenFilesToEachAmplifier()
        ' At first it holds only a ColdFire file with a "v" that no number follows.
        Dim carpeta As String = CarpetaTemporal()
        ' The "v" of "dev" is followed by no number, so no version can be read from this file's
        ' name.
        Dim sinVersion As String = Path.Combine(carpeta, "etx_dev.cfe")
        File.WriteAllBytes(sinVersion, New Byte(99) {})
        Try
            ' The first amplifier gets its default version, which the rows show as 1.2.3. The
            ' second is given 1.1.9.
            Using uno As New Amplificador("127.0.13.1"), dos As New Amplificador("127.0.13.2", "--version", "1.1.9")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, uno.IP)
                        AnadeEquipo(frm, dos.IP)
                        Assert.True(Conectado(frm, uno.IP) AndAlso Conectado(frm, dos.IP))
                        Abre(Of frmBootLoader)(
                            AddressOf frm.ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem.PerformClick,
                            Sub(ventana)
                                ' That file's version cannot be read: each row's update fails, and the
                                ' window goes on.
                                EligeArchivos(ventana, carpeta)
                                ' Every row reports an error, and the next lines go on in the same
                                ' window.
                                Assert.Equal({"127.0.13.1 1.2.3 Update Error.", "127.0.13.2 1.1.9 Update Error."}, Actualiza(ventana))

                                ' The unreadable file is removed before the three valid ones are
                                ' added to the same folder.
                                File.Delete(sinVersion)
                                EligeArchivos(ventana, CarpetaDeFirmware(carpeta))
                                ' Sorted, so the check does not depend on the order the folder
                                ' lists its files.
                                Assert.Equal({"ctrl_v2.xga", "disp_v2.itl", "etx_v2.cfe"}, ventana.ckLst.Items.Cast(Of String)().OrderBy(Function(a) a))
                                ' A double click on the file just ticked leaves it ticked.
                                Clic(ventana.ckLst, Centro(ventana.ckLst.GetItemRectangle(2)), True)
                                Assert.True(ventana.ckLst.GetItemChecked(2))
                                Assert.Equal({"127.0.13.1 1.2.3 Update Ok.", "127.0.13.2 1.1.9 Update Ok."}, Actualiza(ventana))
                                ' Again: the rows are done at once, and the window unlocks.
                                Assert.Equal({"127.0.13.1 1.2.3 Update Ok.", "127.0.13.2 1.1.9 Update Ok."}, Actualiza(ventana))

                                ' Reloaded, no file is selected: a double click below the files changes nothing.
                                CierraDialogo()
                                ConContestador(AddressOf ventana.btnCarga.PerformClick)
                                ' A point 5 pixels above the bottom of the client area lies below
                                ' the three items, so no item is hit.
                                Clic(ventana.ckLst, New Point(5, ventana.ckLst.ClientSize.Height - 5), True)
                                Assert.Equal(3, ventana.ckLst.Items.Count)
                                ' Closing the window lets Abre return, after which the amplifiers
                                ' are checked.
                                ventana.Close()
                            End Sub)
                    End Sub)
                ' Each amplifier must have received all three files.
                For Each amp In {uno, dos}
                    RecibioElFirmware(amp)
                Next
            End Using
        Finally
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareSearchHandsFoundUnitsAndBlankBootloadersToTheUpdater()
        ' A fresh folder that already holds the three firmware files.
        Dim carpeta As String = CarpetaDeFirmware()
        Try
            ' Nothing answers at 127.0.13.2 but the address itself (no web page).
            Using normal As New Amplificador("127.0.13.1"), blanco As New Amplificador("127.0.13.3", "--bootloader")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, normal.IP)
                        Assert.True(Conectado(frm, normal.IP))
                        Selecciona(frm, normal.IP)
                        Abre(Of frmBootLoader)(
                            AddressOf frm.ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem.PerformClick,
                            Sub(ventana)
                                ' Clear the list, then Add: search 127.0.13.1 to .3 and send what it finds.
                                ventana.cmdBorraEquipos.PerformClick()
                                ' The search window opens from the updater window, inside
                                ' ConContestador.
                                ConContestador(
                                    Sub() Abre(Of frmBuscaEquipos)(
                                        AddressOf ventana.cmdAgregaEquipo.PerformClick,
                                        Sub(busca)
                                            ' The end typed first; leaving the start box has cleared its "192.168.0.".
                                            For Each paso In {Sub() busca.txtIpInicio.Focus(), Sub() busca.txtIpFin.Focus(), Sub() busca.txtIpFin.Text = blanco.IP,
                                                              Sub() busca.txtIpInicio.Focus(), Sub() busca.txtIpInicio.Text = normal.IP, Sub() busca.cmdInicia.Focus()}
                                                paso()
                                                ' DoEvents runs the focus change's events before the
                                                ' next step. The start box is left once before
                                                ' anything is typed, which clears its prefix, and
                                                ' left again after the typing, so that second leave
                                                ' must keep the typed IP.
                                                Application.DoEvents()
                                            Next
                                            ' Both boxes must still hold exactly what was typed
                                            ' after leaving them.
                                            Assert.Equal({normal.IP, blanco.IP}, {busca.txtIpInicio.Text, busca.txtIpFin.Text})
                                            busca.cmdInicia.PerformClick()
                                            ' Inicia is enabled again when the search has
                                            ' finished, with a limit of 30. Exporta then sends the
                                            ' results to the updater.
                                            Assert.True(Espera(Function() busca.cmdInicia.Enabled, 30))
                                            busca.cmdExporta.PerformClick()
                                        End Sub))
                                EligeArchivos(ventana, carpeta)
                                ' Only two rows come back: the address that answers without a web
                                ' page is not added. The blank bootloader shows -1 as its version.
                                Assert.Equal({"127.0.13.1 1.2.3 Update Ok.", "127.0.13.3 -1 Update Ok."}, Actualiza(ventana))
                                ventana.Close()
                            End Sub)
                    End Sub)
                For Each amp In {normal, blanco}
                    RecibioElFirmware(amp)
                Next
            End Using
        Finally
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub CustomLogoSentToAllThenDeletedFromSelected()
        Dim carpeta As String = CarpetaTemporal()
        Dim archivo As String = Path.Combine(carpeta, "logo.bmp")
        ' A 128 by 64 one-bit BMP, written to disk for the logo dialog to pick.
        Using imagen As New Bitmap(128, 64, Imaging.PixelFormat.Format1bppIndexed)
            imagen.Save(archivo, Imaging.ImageFormat.Bmp)
        End Using
        Try
            Using uno As New Amplificador("127.0.13.1"), dos As New Amplificador("127.0.13.2")
                EnVentanaPrincipal(
                    Sub(frm)
                        AnadeEquipo(frm, uno.IP)
                        AnadeEquipo(frm, dos.IP)
                        Assert.True(Conectado(frm, uno.IP) AndAlso Conectado(frm, dos.IP))
                        ' Column 4 is False for both rows at first: neither amplifier has a logo
                        ' yet.
                        Assert.Equal({False, False}, {Fila(frm, uno.IP).Cells(4).Value, Fila(frm, dos.IP).Cells(4).Value})
                        Selecciona(frm, uno.IP)

                        ' Logo > New: the BMP picked in its dialog, sent to all.
                        Abre(Of frmLogo)(
                            AddressOf frm.NuevoLogoPersonalizadoToolStripMenuItem.PerformClick,
                            Sub(ventana)
                                ' The same pattern as the preset dialog: the dialog is closed,
                                ' then its FileOk handler is called with the file name already
                                ' set.
                                CierraDialogo()
                                ConContestador(AddressOf ventana.btnBuscarLogo.PerformClick)
                                ventana.ofdLogo.FileName = archivo
                                Invoca(ventana, "ofdLogo_FileOk", ventana.ofdLogo, New CancelEventArgs())
                                ' logook is True once the picked file was accepted.
                                Assert.True(ventana.logook)
                                ' Sends the logo to every amplifier, not just the selected one.
                                ventana.rbtLogoTodos.Checked = True
                                ventana.btnCargarLogo.PerformClick()
                            End Sub)
                        Assert.Contains("The logo has been sent.", Mensajes)
                        ' Both rows' column 4 must turn True.
                        Assert.True(Espera(Function() Fila(frm, uno.IP).Cells(4).Value = True AndAlso Fila(frm, dos.IP).Cells(4).Value = True))

                        ' Logo > Delete from the selected one only.
                        frm.BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem.PerformClick()
                        Assert.Contains("The logo has been deleted.", Mensajes)
                        Assert.True(Espera(Function() Fila(frm, uno.IP).Cells(4).Value = False))
                        ' The unselected amplifier's row must still be True after Deja(1.5), so an
                        ' unwanted deletion has time to show before the check.
                        Deja(1.5)
                        Assert.Equal(True, Fila(frm, dos.IP).Cells(4).Value)
                    End Sub)
            End Using
        Finally
            Directory.Delete(carpeta, True)
        End Try
    End Sub

End Class
