Imports System.Diagnostics
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Windows.Forms
Imports ControlSTV

''' <summary>
''' What the job tests share: amplifier stand-ins started as processes on loopback addresses, and
''' the program's main window shown on a thread of its own, as the program shows it, where a test
''' drives it. Message boxes and modal windows that a job opens are answered from a timer on that
''' thread.
''' </summary>
Public Module Entorno

    ''' <summary>One amplifier stand-in; Salida collects what it prints.</summary>
    Public Class Amplificador
        Implements IDisposable

        Public ReadOnly IP As String
        Public ReadOnly Salida As New List(Of String)
        Private ReadOnly proceso As Process

        Public Sub New(ByVal ip As String, ByVal ParamArray opciones() As String)
            Me.IP = ip
            Dim inicio As New ProcessStartInfo("mono", "AmplifierStandIn.exe " & ip & " " & String.Join(" ", opciones)) With {
                .UseShellExecute = False, .RedirectStandardOutput = True,
                .WorkingDirectory = Path.GetDirectoryName(GetType(Amplificador).Assembly.Location)}
            proceso = Process.Start(inicio)
            AddHandler proceso.OutputDataReceived, Sub(s, e)
                                                       If e.Data IsNot Nothing Then SyncLock Salida : Salida.Add(e.Data) : End SyncLock
                                                   End Sub
            proceso.BeginOutputReadLine()
            ' Ready once it has said where it serves.
            Dim hasta As DateTime = DateTime.Now.AddSeconds(20)
            Do Until Recibido(" at " & ip) OrElse DateTime.Now > hasta
                Thread.Sleep(50)
            Loop
        End Sub

        Public Function Recibido(ByVal texto As String) As Boolean
            SyncLock Salida
                Return Salida.Any(Function(l) l.Contains(texto))
            End SyncLock
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Not proceso.HasExited Then proceso.Kill()
            proceso.WaitForExit()
        End Sub
    End Class

    ''' <summary>Texts of the message boxes answered during the current test.</summary>
    Public ReadOnly Mensajes As New List(Of String)

    ''' <summary>How a test answers a modal window of a given type while the job waits on it.</summary>
    Public ReadOnly Respuestas As New Dictionary(Of Type, Action(Of Form))

    ''' <summary>
    ''' Builds and shows frmControlSTV on an STA thread, runs the test there, then closes the window.
    ''' An assertion that fails on that thread fails the test.
    ''' </summary>
    Public Sub EnVentanaPrincipal(ByVal prueba As Action(Of frmControlSTV))
        Dim fallo As ExceptionDispatchInfo = Nothing
        Mensajes.Clear()
        Dim hilo As New Thread(
            Sub()
                Dim contestador As New Windows.Forms.Timer() With {.Interval = 100}
                AddHandler contestador.Tick, AddressOf Contestar
                contestador.Start()
                Try
                    Dim frm As New frmControlSTV()
                    Try
                        frm.Show()
                        Application.DoEvents()
                        prueba(frm)
                    Finally
                        frm.Close()
                    End Try
                Catch ex As Exception
                    fallo = ExceptionDispatchInfo.Capture(ex)
                End Try
                contestador.Dispose()
                Respuestas.Clear()
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        hilo.Join()
        If fallo IsNot Nothing Then fallo.Throw()
    End Sub

    ''' <summary>Keeps the window's messages flowing until the condition holds or the time is up.</summary>
    Public Function Espera(ByVal condicion As Func(Of Boolean), Optional ByVal segundos As Double = 10) As Boolean
        Dim hasta As DateTime = DateTime.Now.AddSeconds(segundos)
        Do
            Application.DoEvents()
            If condicion() Then Return True
            Thread.Sleep(20)
        Loop While DateTime.Now < hasta
        Return False
    End Function

    ''' <summary>Lets the window run for a while (timers tick, replies arrive).</summary>
    Public Sub Deja(ByVal segundos As Double)
        Espera(Function() False, segundos)
    End Sub

    ''' <summary>Adds one amplifier by IP as a user does: the first IP box, then the add button.</summary>
    Public Sub AnadeEquipo(ByVal frm As frmControlSTV, ByVal ip As String)
        frm.cbxRangoIPs.Checked = False
        Escribe(frm.ibxIP1, ip)
        frm.btnAddEquipos.PerformClick()
    End Sub

    ''' <summary>
    ''' Types the address into an IP box as a user does: into each enabled field's own text box,
    ''' left to right, focusing each in turn.
    ''' </summary>
    Public Sub Escribe(ByVal caja As Control, ByVal ip As String)
        Dim octetos() As Control = Campos(caja)
        For i As Integer = 0 To 3
            If octetos(i).Enabled Then
                Dim texto As TextBox = octetos(i).Controls.OfType(Of TextBox)().First()
                texto.Focus()
                texto.Text = ip.Split("."c)(i)
                Application.DoEvents()
            End If
        Next
    End Sub

    ''' <summary>The four fields of an IP box, left to right.</summary>
    Public Function Campos(ByVal caja As Control) As Control()
        Return caja.Controls.Cast(Of Control)().OrderBy(Function(c) c.Left).ToArray()
    End Function

    ''' <summary>Waits until the grid row of the address shows the amplifier connected.</summary>
    Public Function Conectado(ByVal frm As frmControlSTV, ByVal ip As String) As Boolean
        Return Espera(Function() Fila(frm, ip) IsNot Nothing AndAlso {"on", "standby"}.Contains(CStr(Fila(frm, ip).Cells(3).Tag)), 15)
    End Function

    Public Function Fila(ByVal frm As frmControlSTV, ByVal ip As String) As DataGridViewRow
        Return frm.dgvEquipos.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells(0).Value) = ip)
    End Function

    ''' <summary>Selects only the row of the address, as a click on it does.</summary>
    Public Sub Selecciona(ByVal frm As frmControlSTV, ByVal ip As String)
        frm.dgvEquipos.ClearSelection()
        Fila(frm, ip).Selected = True
        Application.DoEvents()
    End Sub

    ''' <summary>A window message to the control, as the program's message loop hands it on.</summary>
    Public Sub Mensaje(ByVal control As Control, ByVal tipo As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        control.WindowTarget.OnMessage(Message.Create(control.Handle, tipo, New IntPtr(wParam), New IntPtr(lParam)))
    End Sub

    ''' <summary>A click (or with doble, a double click) of the left button at a point of the control.</summary>
    Public Sub Clic(ByVal control As Control, ByVal punto As Drawing.Point, Optional ByVal doble As Boolean = False)
        For Each tipo As Integer In If(doble, {&H201, &H202, &H203, &H202}, {&H201, &H202})
            Mensaje(control, tipo, If(tipo = &H202, 0, 1), punto.Y << 16 Or punto.X)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Runs a private handler of a form, as its event would (a dialog's FileOk, a Scroll).</summary>
    Public Sub Invoca(ByVal frm As Object, ByVal manejador As String, ByVal sender As Object, ByVal e As EventArgs)
        frm.GetType().GetMethod(manejador, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, {sender, e})
    End Sub

    Private Sub Contestar(ByVal sender As Object, ByVal e As EventArgs)
        For Each abierta As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If abierta.GetType().Name = "MessageBoxForm" Then
                Dim texto As FieldInfo = abierta.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Mensajes.Add(If(texto Is Nothing, abierta.Text, CStr(texto.GetValue(abierta))))
                abierta.DialogResult = DialogResult.OK
                abierta.Close()
            ElseIf Respuestas.ContainsKey(abierta.GetType()) AndAlso abierta.Visible Then
                Dim respuesta As Action(Of Form) = Respuestas(abierta.GetType())
                Respuestas.Remove(abierta.GetType())
                respuesta(abierta)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs part of an answer that opens modal windows of its own (a file dialog, a message box).
    ''' The answering timer does not tick again while it runs an answer, so a second one answers
    ''' them meanwhile.
    ''' </summary>
    Public Sub ConContestador(ByVal accion As Action)
        Dim otro As New Windows.Forms.Timer() With {.Interval = 100}
        AddHandler otro.Tick, AddressOf Contestar
        otro.Start()
        Try
            accion()
        Finally
            otro.Dispose()
        End Try
    End Sub

End Module
