' Scans a range of IPv4 addresses on a background thread for STV devices and lists each one found
' in a grid, whose checked rows can then be sent to the firmware-loading form. cmdInicia_Click
' disables the search buttons, clears the grid and starts buscaEquiposEnLaRed on a new thread. For
' each address, that method pings, connects through STV_DLL.STV and waits for a version string
' until a 500 ms timer sets finEspera. When no version arrives, it probes the device over HTTP for
' the bootloader page. Grid and button changes from the worker thread go through the Invoke-based
' helpers, and Finally restores the buttons whether the scan ends, fails or is aborted by
' cmdCancela.
Imports System.Timers
Imports System.Threading
Imports System.Net
Imports System.Net.NetworkInformation
Public Class frmBuscaEquipos
    ''' <summary>
    ''' A device whose web page contains this text is listed with version "-1".
    ''' </summary>
    Private Const COLDFIRE_EN_BLANCO As String = "ColdFire-BootLoader"

    ''' <summary>
    ''' The timer and finEspera work as a pair: Elapsed sets finEspera and stops the timer, which
    ''' ends the worker's wait for a version.
    ''' </summary>
    Private tmrBusqueda As Timers.Timer
    Private finEspera As Boolean

    Private hebraBusqueda As Thread

    Delegate Sub EnableCmdInicia_CB(ByVal nValor As Boolean)
    ''' <summary>
    ''' Like the other Enable helpers, this re-invokes itself on the UI thread when called from the
    ''' search thread, and sets Enabled only when the value differs. On Error Resume Next swallows
    ''' any failure, such as the control being gone.
    ''' </summary>
    Private Sub EnableCmdInicia(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdInicia.InvokeRequired Then
            cmdInicia.Invoke(New EnableCmdInicia_CB(AddressOf EnableCmdInicia), New Object() {(nValor)})
        Else
            If cmdInicia.Enabled <> nValor Then
                cmdInicia.Enabled = nValor
            End If
        End If
    End Sub

    Delegate Sub EnableCmdExporta_CB(ByVal nValor As Boolean)
    Private Sub EnableCmdExporta(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdExporta.InvokeRequired Then
            cmdExporta.Invoke(New EnableCmdExporta_CB(AddressOf EnableCmdExporta), New Object() {(nValor)})
        Else
            If cmdExporta.Enabled <> nValor Then
                cmdExporta.Enabled = nValor
            End If
        End If
    End Sub

    Delegate Sub EnableCmdCancela_CB(ByVal nValor As Boolean)
    Private Sub EnableCmdCancela(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdCancela.InvokeRequired Then
            cmdCancela.Invoke(New EnableCmdCancela_CB(AddressOf EnableCmdCancela), New Object() {(nValor)})
        Else
            If cmdCancela.Enabled <> nValor Then
                cmdCancela.Enabled = nValor
            End If
        End If
    End Sub

    Delegate Sub AgregaEquipo_CB(ByVal nCheck As Boolean, ByVal nIp As String, ByVal nVersion As String)
    ''' <summary>
    ''' Row cells are checkbox, IP and version, the order cmdExporta_Click reads back as cells 0, 1
    ''' and 2.
    ''' </summary>
    Private Sub AgregaEquipo(ByVal nCheck As Boolean, ByVal nIp As String, ByVal nVersion As String)
        On Error Resume Next
        If dbListadoEquipos.InvokeRequired Then
            dbListadoEquipos.Invoke(New AgregaEquipo_CB(AddressOf AgregaEquipo), New Object() {(nCheck), (nIp), (nVersion)})
        Else
            dbListadoEquipos.Rows.Add(nCheck, nIp, nVersion)
        End If
    End Sub

    ''' <summary>
    ''' Elapsed handler. It runs on a thread-pool thread about 500 ms after the timer is enabled,
    ''' and disabling stops any repeat.
    ''' </summary>
    Private Sub fnTimerSincronizacionDLL()
        finEspera = True
        tmrBusqueda.Enabled = False
    End Sub

    ''' <summary>
    ''' True clears finEspera and starts the 500 ms countdown. False sets finEspera and stops the
    ''' timer.
    ''' </summary>
    Private Sub enableTimerSincronizacionDll(ByVal enable As Boolean)
        finEspera = (Not enable)
        tmrBusqueda.Enabled = enable
    End Sub
#Region "Busquedas"
    Private Sub buscaEquiposEnLaRed()


        Dim objSTV As STV_DLL.STV = New STV_DLL.STV()

        Dim miWebClient As New WebClient

        Dim octetos() As String
        Dim prefijoIp As String
        Dim rangoFin As Integer
        Dim rangoInicio As Integer
        Dim incremento As Integer
        Dim ipDestino As String
        Dim miLector As System.IO.StreamReader = Nothing

        Try
            octetos = Split(txtIpFin.Text.Trim(), ".")
            prefijoIp = octetos(0) + "." + octetos(1) + "." + octetos(2) + "."
            rangoFin = octetos(3)

            octetos = Split(txtIpInicio.Text.Trim(), ".")
            rangoInicio = octetos(3)

            For incremento = rangoInicio To rangoFin
                ipDestino = prefijoIp + incremento.ToString
                'intentamos hacer un ping.
                If hacerPing(ipDestino, 1) Then
                    'si hay respuesta intentamos ver si la version responde. 
                    If objSTV.Connect(ipDestino) = STV_DLL.STV.STV_ERR_OK Then
                        enableTimerSincronizacionDll(True)

                        While (objSTV.Info.Version = "")
                            If (finEspera) Then
                                Exit While
                            End If
                        End While

                        If (objSTV.Info.Version <> "") Then
                            'es un stv, agregamos a la lista
                            AgregaEquipo(True, ipDestino, objSTV.Info.Version)
                        Else
                            ' This is reached only when Connect returned 1 but no version arrived
                            ' in time. The device's web page is then checked for the
                            ' blank-bootloader text. A device without one is not listed, and the
                            ' scan goes on.
                            Try
                                Dim miPagina = miWebClient.OpenRead("http://" + ipDestino)
                                miLector = New System.IO.StreamReader(miPagina)
                                Dim cadena As String = miLector.ReadToEnd()
                                miLector.Close()

                                ' The Mid test rechecks the IndexOf match at its 1-based position,
                                ' e.g. text found at index 0 is compared from position 1.
                                If cadena.IndexOf(COLDFIRE_EN_BLANCO) >= 0 AndAlso COLDFIRE_EN_BLANCO = Mid(cadena, cadena.IndexOf(COLDFIRE_EN_BLANCO) + 1, COLDFIRE_EN_BLANCO.Length) Then
                                    AgregaEquipo(True, ipDestino, "-1")
                                End If
                            Catch ex As WebException
                            End Try

                            miLector = Nothing
                        End If

                        enableTimerSincronizacionDll(False)
                        ' A fresh STV for the next address: a second Connect keeps this one's sockets,
                        ' and Info keeps this one's version.
                        objSTV.Dispose()
                        objSTV = New STV_DLL.STV()

                    End If
                End If
            Next
            ' Return still runs Finally, which restores the buttons.
            Return
        Catch ex As Exception
            ' This also runs when Cancel aborts the thread, which is not reported. Finally then
            ' re-enables the buttons.
            enableTimerSincronizacionDll(False)
            If Not TypeOf ex Is ThreadAbortException Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        Finally
            ' Export is offered only when at least one device was listed.
            If (dbListadoEquipos.RowCount > 0) Then
                EnableCmdExporta(True)
            End If
            objSTV.Dispose()
            objSTV = Nothing
            EnableBotonesBusqueda(True)
            miWebClient.Dispose()
            miWebClient = Nothing
            miLector = Nothing
        End Try

        
    End Sub

    ''' <summary>
    ''' Drops the reference to any earlier thread without stopping it before starting a new scan.
    ''' </summary>
    Private Sub ArrancaHebra()
        If (hebraBusqueda IsNot Nothing) Then
            hebraBusqueda = Nothing
        End If

        hebraBusqueda = New Thread(AddressOf buscaEquiposEnLaRed)
        hebraBusqueda.Start()
    End Sub

    ''' <summary>
    ''' This returns True on the first successful reply. It returns False if reintentos is below 1.
    ''' IPAddress.Parse throws on an invalid address, which ends the scan through its Catch with a
    ''' message.
    ''' </summary>
    Private Function hacerPing(ByVal ip As String, ByVal reintentos As Integer) As Boolean
        ' One ping per try, using Ping's default timeout.
        Dim myPing As Ping = New Ping
        Dim myIp As System.Net.IPAddress = IPAddress.Parse(ip)
        Dim myReply As PingReply
        Dim i As Integer, sw As Boolean

        For i = 1 To reintentos
            myReply = myPing.Send(myIp)
            If (myReply.Status = IPStatus.Success) Then
                sw = True
                Exit For
            Else
                sw = False
            End If
        Next

        myPing.Dispose()
        Return sw
    End Function
#End Region

    Private Sub hazEspera(ByVal tiempoEspera As Integer)
        Thread.Sleep(tiempoEspera)
    End Sub

    ''' <summary>
    ''' Resets the form on each load. The start field is prefilled with a network prefix for the
    ''' user to complete.
    ''' </summary>
    Private Sub frmBuscaEquipos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        EnableBotonesBusqueda(True)
        EnableCmdExporta(False)

        dbListadoEquipos.Rows.Clear()

        txtIpFin.Text = ""
        txtIpInicio.Text = "192.168.0."
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' This interval bounds the wait for each device's version.
        tmrBusqueda = New Timers.Timer
        tmrBusqueda.Interval = 500
        AddHandler tmrBusqueda.Elapsed, AddressOf fnTimerSincronizacionDLL
        tmrBusqueda.Enabled = False

        finEspera = False
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Clearing invalid text makes cmdInicia_Click's empty check refuse to start a scan.
    ''' </summary>
    Private Sub txtIpInicio_LostFocus(sender As Object, e As System.EventArgs) Handles txtIpInicio.LostFocus
        Dim ipAux As String
        Dim ip As System.Net.IPAddress = Nothing

        ipAux = txtIpInicio.Text.Trim
        If Not (System.Net.IPAddress.TryParse(ipAux, ip)) Then
            txtIpInicio.Text = ""
        End If
    End Sub

    Private Sub txtIpFin_LostFocus(sender As Object, e As System.EventArgs) Handles txtIpFin.LostFocus
        Dim ipAux As String
        Dim ip As System.Net.IPAddress = Nothing
        Dim direcionInicioVector() As String
        Dim direcionFinVector() As String

        ipAux = txtIpFin.Text.Trim
        If Not (System.Net.IPAddress.TryParse(ipAux, ip)) Then
            txtIpFin.Text = ""
        Else
            direcionInicioVector = Split(txtIpInicio.Text.Trim(), ".")
            direcionFinVector = Split(txtIpFin.Text.Trim(), ".")

            ' The range must stay within the start address's first three octets. With no start
            ' address, as when its own LostFocus cleared it, there is nothing to compare yet.
            If UBound(direcionInicioVector) >= 2 AndAlso UBound(direcionFinVector) >= 2 AndAlso ((Not (direcionInicioVector(0) = direcionFinVector(0))) Or (Not (direcionInicioVector(1) = direcionFinVector(1))) Or (Not (direcionInicioVector(2) = direcionFinVector(2)))) Then
                txtIpFin.Text = ""
            End If
        End If

    End Sub

    Private Sub EnableBotonesBusqueda(ByVal enable As Boolean)
        EnableCmdCancela(Not enable)
        EnableCmdInicia(enable)
    End Sub

    Private Sub cmdInicia_Click(sender As System.Object, e As System.EventArgs) Handles cmdInicia.Click
        ' Both fields must be non-empty. The end field has already been checked against the start
        ' field's first three octets.
        If (txtIpFin.Text.Trim <> "" And txtIpInicio.Text.Trim <> "") Then
            EnableBotonesBusqueda(False)
            dbListadoEquipos.Rows.Clear()
            EnableCmdExporta(False)
            ArrancaHebra()
        End If
    End Sub

    ''' <summary>
    ''' The abort lands in the worker's Catch with no message, and Finally re-enables Start.
    ''' </summary>
    Private Sub cmdCancela_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancela.Click
        EnableCmdCancela(False)
        hebraBusqueda.Abort()
    End Sub

    ''' <summary>
    ''' If the firmware form still has pending devices, the user is asked before its list is
    ''' replaced. On Yes, or when nothing is pending, that list is cleared and each checked row's IP
    ''' and version is added. The form closes whenever rows exist, even after No.
    ''' </summary>
    Private Sub cmdExporta_Click(sender As System.Object, e As System.EventArgs) Handles cmdExporta.Click
        Dim resp As Boolean
        Dim i As Integer

        If (dbListadoEquipos.RowCount > 0) Then
            If (frmControlSTV.cargaFirmware.hayEquiposPendientesDeActualizar()) Then
                resp = (MsgBox("There are equipments without updating the list of update. Want to upload this new search?", MsgBoxStyle.YesNo, "Example Audio Video Systems") = MsgBoxResult.Yes)
            Else
                resp = True
            End If

            If (resp) Then
                frmControlSTV.cargaFirmware.dbEquipos.Rows.Clear()
                For i = 0 To dbListadoEquipos.RowCount - 1
                    ' Cell 0 is the checkbox, which AgregaEquipo sets to True and the user may
                    ' untick.
                    If dbListadoEquipos.Rows(i).Cells(0).Value = True Then
                        frmControlSTV.cargaFirmware.agregaEquipo(dbListadoEquipos.Rows(i).Cells(1).Value, dbListadoEquipos.Rows(i).Cells(2).Value)
                    End If
                Next
            End If

            Close()
        End If
    End Sub

    
End Class
