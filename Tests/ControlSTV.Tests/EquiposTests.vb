Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Forms
Imports ControlSTV

' Jobs of the device list: add, select, remove, save and load the list, sort, reset, exit.
Public Class EquiposTests

    <Fact>
    Public Sub AddOneAmplifierShowsModelFirmwareAndState()
        Using amp As New Amplificador("127.0.10.1", "--model", "4", "--version", "2.0.7")
            EnVentanaPrincipal(Sub(frm)
                                   AnadeEquipo(frm, amp.IP)
                                   ' Conectado waits up to 15 seconds for column 3's Tag to read
                                   ' "on" or "standby", so the cells below are read only after the
                                   ' amplifier has answered.
                                   Assert.True(Conectado(frm, amp.IP))
                                   Dim celdas As DataGridViewCellCollection = Fila(frm, amp.IP).Cells
                                   Assert.Equal("STV-4200", celdas(1).Value)
                                   Assert.Equal("2.0.7", celdas(2).Value)
                               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AddRangeAddsEveryAddressFromTheFirstBoxToTheSecond()
        Using amp As New Amplificador("127.0.11.3")
            EnVentanaPrincipal(Sub(frm)
                                   ' AnadeEquipo always unchecks the range box, so this test
                                   ' checks it itself before filling both IP boxes and clicking
                                   ' add.
                                   frm.cbxRangoIPs.Checked = True
                                   Escribe(frm.ibxIP1, "127.0.11.1")
                                   Escribe(frm.ibxIP2, "127.0.11.3")
                                   frm.btnAddEquipos.PerformClick()
                                   ' The range is inclusive at both ends and added in ascending
                                   ' order: last octets 1, 2 and 3 give three rows.
                                   Assert.Equal({"127.0.11.1", "127.0.11.2", "127.0.11.3"}, IPs(frm))
                                   Assert.True(Conectado(frm, amp.IP))
                               End Sub)
        End Using
    End Sub

    ' Clicks and double clicks at every point of a field showing one character, each followed by
    ' a key typed there, leave the program running and the field taking what is typed.
    <Fact>
    Public Sub ClicksAndDoubleClicksInAnIpFieldThenTyping()
        EnVentanaPrincipal(Sub(frm)
                               ' Campos orders the fields by their Left edge, so index 3 is the
                               ' rightmost field.
                               Dim campo As Control = Campos(frm.ibxIP1)(3)
                               Dim texto As TextBox = campo.Controls.OfType(Of TextBox)().First()
                               texto.Focus()
                               ' There are two sequences. The first is a left-button down and up,
                               ' which is a click. The second is down, up, double-click, up, which
                               ' is a double click. These are the same sequences Clic sends, but
                               ' here no DoEvents runs between them.
                               For Each botones As Integer() In {New Integer() {&H201, &H202}, New Integer() {&H201, &H202, &H203, &H202}}
                                   ' Sweeps every pixel column of the text box. The text is reset
                                   ' to the single character "3" before each point, so every click
                                   ' lands on or beside that one character.
                                   For x As Integer = 0 To texto.Width - 1
                                       texto.Text = "3"
                                       For Each tipo As Integer In botones
                                           ' lParam packs the point with y in the high 16 bits and
                                           ' x in the low bits. For example, a height of 20 and x
                                           ' = 5 give (10 << 16) Or 5 = 655365. wParam is 1 for
                                           ' down and double-click and 0 for up.
                                           Mensaje(texto, tipo, If(tipo = &H202, 0, 1), (texto.Height \ 2) << 16 Or x)
                                       Next
                                       ' A character message for '7', as a key press types it.
                                       ' Whether it replaces the selected "3" or is inserted
                                       ' beside it, the field must end up containing "7".
                                       Mensaje(texto, &H102, AscW("7"c), 0)
                                       Assert.Contains("7", texto.Text)
                                   Next
                               Next
                               ' After the sweep, the fourth field's text must still feed the
                               ' box's value, so "7" must read back as RangeDValue 7.
                               texto.Text = "7"
                               Assert.Equal(7, frm.ibxIP1.RangeDValue)
                           End Sub)
    End Sub

    ' The Logs tab shows the list only while the unit is connected, so the disconnection shows
    ' once the amplifier answers again, newest first.
    <Fact>
    Public Sub IncidentsListShowsDisconnectAndConnect()
        Dim amp As New Amplificador("127.0.11.5")
        Try
            EnVentanaPrincipal(Sub(frm)
                                   AnadeEquipo(frm, amp.IP)
                                   Assert.True(Conectado(frm, amp.IP))
                                   Selecciona(frm, amp.IP)
                                   frm.tbcSTV.SelectedTab = frm.tbcSTVlogs

                                   amp.Dispose()
                                   Assert.True(Espera(Function() CStr(Fila(frm, amp.IP).Cells(3).Tag) = "off"))
                                   amp = New Amplificador(amp.IP)
                                   ' Waits up to 15 seconds for two entries, one for the
                                   ' disconnection and one for the reconnection.
                                   Assert.True(Espera(Function() frm.lstIncidencias.Items.Count >= 2, 15))
                                   ' Only the text from "->" onward is compared, so whatever
                                   ' precedes it in each entry is ignored.
                                   Assert.Equal({"-> Connected", "-> Disconnected"},
                                                frm.lstIncidencias.Items.Cast(Of String)().Take(2).Select(Function(t) t.Substring(t.IndexOf("->"))).ToArray())
                               End Sub)
        Finally
            amp.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SelectDeselectAndRemoveByMenuContextMenuAndDeleteKey()
        EnVentanaPrincipal(Sub(frm)
                               For d As Integer = 11 To 15
                                   AnadeEquipo(frm, "127.0.11." & d)
                               Next
                               frm.MenuEquipoSeleccionarTodos.PerformClick()
                               Assert.Equal(5, frm.dgvEquipos.SelectedRows.Count)
                               frm.MenuContextualEquiposDeseleccionarTodos.PerformClick()
                               Assert.Equal(0, frm.dgvEquipos.SelectedRows.Count)

                               ' Setting Selected adds to the current selection, so two rows go
                               ' with one menu removal. Selecciona clears the selection first, so
                               ' each later removal takes a single row.
                               Fila(frm, "127.0.11.11").Selected = True
                               Fila(frm, "127.0.11.12").Selected = True
                               frm.MenuEquipoEliminarSeleccionados.PerformClick()
                               Selecciona(frm, "127.0.11.13")
                               frm.MenuContextualEquiposEliminarSeleccionados.PerformClick()
                               Selecciona(frm, "127.0.11.14")
                               ' A key-down message is sent straight to the grid, so the grid's
                               ' own key handling does the removal rather than a menu item.
                               Mensaje(frm.dgvEquipos, &H100, Keys.Delete, 0)   ' the Delete key
                               Assert.Equal({"127.0.11.15"}, IPs(frm))

                               ' A removed address leaves the program's list too, so it can be added again.
                               AnadeEquipo(frm, "127.0.11.11")
                               ' The re-added address goes after .15, so rows keep the order in
                               ' which they were added.
                               Assert.Equal({"127.0.11.15", "127.0.11.11"}, IPs(frm))
                               frm.MenuEquipoEliminarTodos.PerformClick()
                               Assert.Empty(IPs(frm))
                               ' Adding .15 again after remove-all works only if the program's own
                               ' list was emptied along with the grid.
                               AnadeEquipo(frm, "127.0.11.15")
                               Assert.Equal({"127.0.11.15"}, IPs(frm))
                           End Sub)
    End Sub

    <Fact>
    Public Sub SaveTheListToAnIpsFileAndLoadItBack()
        ' A GUID keeps the file name unique, and the Finally deletes the file even when an
        ' assertion fails.
        Dim fichero As String = Path.Combine(Path.GetTempPath(), "equipos-" & Guid.NewGuid().ToString("N") & ".ips")
        Try
            EnVentanaPrincipal(Sub(frm)
                                   AnadeEquipo(frm, "127.0.11.21")
                                   AnadeEquipo(frm, "127.0.11.22")
                                   frm.sfdListaIPs.FileName = fichero
                                   ' The FileOk handlers are run through reflection with FileName
                                   ' already set, so no file dialog opens.
                                   Invoca(frm, "sfdListaIPs_FileOk", frm.sfdListaIPs, New CancelEventArgs())
                                   ' Each address is written followed by "|", including the last
                                   ' one, with no line breaks.
                                   Assert.Equal("127.0.11.21|127.0.11.22|", File.ReadAllText(fichero))

                                   frm.MenuEquipoEliminarTodos.PerformClick()
                                   frm.ofdListaIPs.FileName = fichero
                                   ' The list was emptied just before loading, so the rows
                                   ' afterwards come only from the file, in the order they were
                                   ' saved.
                                   Invoca(frm, "ofdListaIPs_FileOk", frm.ofdListaIPs, New CancelEventArgs())
                                   Assert.Equal({"127.0.11.21", "127.0.11.22"}, IPs(frm))
                               End Sub)
        Finally
            File.Delete(fichero)
        End Try
    End Sub

    <Fact>
    Public Sub SortByIpNumericallyAndByState()
        Using amp As New Amplificador("127.0.11.32")
            EnVentanaPrincipal(Sub(frm)
                                   For Each ip As String In {"127.0.11.100", amp.IP, "127.0.11.4"}
                                       AnadeEquipo(frm, ip)
                                   Next
                                   Assert.True(Conectado(frm, amp.IP))
                                   ' Waiting for an unreachable row to show "off" makes the state
                                   ' column differ between rows before sorting by it.
                                   Assert.True(Espera(Function() CStr(Fila(frm, "127.0.11.4").Cells(3).Tag) = "off"))

                                   ' The expected order compares the last octet as a number: 4 <
                                   ' 32 < 100. A plain text sort would give .100, .32, .4.
                                   frm.dgvEquipos.Sort(frm.dgvEquipos.Columns("IP"), ListSortDirection.Ascending)
                                   Assert.Equal({"127.0.11.4", amp.IP, "127.0.11.100"}, IPs(frm))
                                   ' Only the first row is checked, because the two unreachable
                                   ' rows have the same state.
                                   frm.dgvEquipos.Sort(frm.dgvEquipos.Columns("Estado"), ListSortDirection.Descending)
                                   Assert.Equal(amp.IP, IPs(frm)(0))
                               End Sub)
        End Using
    End Sub

    ' The amplifier counts its starts; GET_INFO reports the count.
    <Fact>
    Public Sub ResetSelectedThenAll()
        Using uno As New Amplificador("127.0.11.41"), otro As New Amplificador("127.0.11.42")
            EnVentanaPrincipal(Sub(frm)
                                   AnadeEquipo(frm, uno.IP)
                                   AnadeEquipo(frm, otro.IP)
                                   Assert.True(Conectado(frm, uno.IP) AndAlso Conectado(frm, otro.IP))
                                   ' 1UI matches the unsigned type of nArranques; a plain 1 would
                                   ' be an Integer and compare unequal.
                                   Assert.Equal(1UI, Equipo(frm, uno.IP).Info.nArranques)

                                   Selecciona(frm, uno.IP)
                                   frm.MenuEquipoResetearSeleccionados.PerformClick()
                                   ' Resetting only the selected unit must raise its reported
                                   ' count from 1 to 2, while the other unit stays at 1.
                                   Assert.True(Espera(Function() Equipo(frm, uno.IP).Info.nArranques = 2))
                                   Assert.Equal(1UI, Equipo(frm, otro.IP).Info.nArranques)

                                   frm.MenuContextualEquiposResetearTodos.PerformClick()
                                   ' Reset all adds one start to each unit: 2 → 3 for the first
                                   ' and 1 → 2 for the second.
                                   Assert.True(Espera(Function() Equipo(frm, uno.IP).Info.nArranques = 3 AndAlso Equipo(frm, otro.IP).Info.nArranques = 2))
                               End Sub)
        End Using
    End Sub

    ' Nothing the window started may keep the process alive: the amplifiers' sender threads and
    ' socket listeners end.
    <Fact>
    Public Sub ExitClosesTheWindowAndReleasesEveryAmplifier()
        Using uno As New Amplificador("127.0.11.51"), otro As New Amplificador("127.0.11.52")
            EnVentanaPrincipal(Sub(frm)
                                   AnadeEquipo(frm, uno.IP)
                                   AnadeEquipo(frm, otro.IP)
                                   Assert.True(Conectado(frm, uno.IP) AndAlso Conectado(frm, otro.IP))
                                   ' The amplifier objects and their threads are taken before
                                   ' exit, while the form's collection can still be read.
                                   Dim stvs() As STV_DLL.STV = {Equipo(frm, uno.IP), Equipo(frm, otro.IP)}
                                   Dim activos As List(Of Thread) = stvs.SelectMany(AddressOf Hilos).ToList()

                                   frm.SalirToolStripMenuItem.PerformClick()
                                   ' PerformClick returns with the window already disposed, so
                                   ' closing is finished before the next line runs.
                                   Assert.True(frm.IsDisposed)
                                   ' Or evaluates both flags, and if either is still True the
                                   ' assertion fails.
                                   Assert.All(stvs, Sub(s) Assert.False(s.Sinc_Connect Or s.Asinc_Connect))
                                   ' The threads get up to 5 seconds to end after the sockets are
                                   ' released.
                                   Assert.True(Espera(Function() activos.All(Function(h) Not h.IsAlive), 5))
                               End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Column 0 holds the IP. Addresses are returned in display order, which the removal and sort
    ''' checks rely on.
    ''' </summary>
    Private Shared Function IPs(ByVal frm As frmControlSTV) As String()
        Return frm.dgvEquipos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>The amplifier object the window keeps for the address.</summary>
    Private Shared Function Equipo(ByVal frm As frmControlSTV, ByVal ip As String) As STV_DLL.STV
        ' equipos is a VisualBasic Collection keyed by IP, so indexing it with the address string
        ' looks the item up by key.
        Dim equipos As Collection = CType(GetType(frmControlSTV).GetField("equipos", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Collection)
        Return CType(equipos(ip), frmControlSTV.sEquipo).equipo
    End Function

    ''' <summary>The amplifier's sender thread and the listener threads of its two sockets.</summary>
    Private Shared Function Hilos(ByVal stv As STV_DLL.STV) As IEnumerable(Of Thread)
        ' Fields are read by name: Hebra on the amplifier, and listenerThread on each of its two
        ' UDP sockets. A field renamed in the program makes GetField return Nothing, and the test
        ' fails with an exception.
        Dim privado As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim escucha As FieldInfo = GetType(Global.Socket.UDP).GetField("listenerThread", privado)
        Return {CType(GetType(STV_DLL.STV).GetField("Hebra", privado).GetValue(stv), Thread),
                CType(escucha.GetValue(GetType(STV_DLL.STV).GetField("sckSinc", privado).GetValue(stv)), Thread),
                CType(escucha.GetValue(GetType(STV_DLL.STV).GetField("sckAsinc", privado).GetValue(stv)), Thread)}
    End Function

End Class
