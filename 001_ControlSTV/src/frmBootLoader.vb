' Uploads firmware files over HTTP to the devices listed in the dbEquipos grid, one worker thread
' per row. The user picks a folder, and cargaArchivos lists the files with the three known
' extensions in ckLst. guardaSelectArch then records at most one chosen file per microcontroller
' type in SelectArch, which every update thread reads. cmdActualizacion marks each row's updating
' cell "si" and starts ActualizacionEquipos, or ActualizacionEquiposBlanco for rows whose version
' is "-1". Those threads post each file through ChilkatUpload and write the results back through
' Invoke-based setters, then set the cell to "No". tmrBloqueo polls those cells and unlocks the
' buttons once no row is marked; the Load handler must create both timers before any update
' starts.
Imports System.Net.NetworkInformation
Imports System.Text
Imports System.Net
Imports CHILKATUPLOADLib
Imports System.Threading

Partial Public Class frmBootLoader
    ''' <summary>
    ''' One entry per microcontroller type: nmbSelect holds the full path of the chosen file or ""
    ''' when none, posSelectListado its index in ckLst or -1, and flgSelect the check state last
    ''' recorded.
    ''' </summary>
    Private structure tSelectArchivos
        Dim flgSelect As Boolean
        Dim nmbSelect As String
        Dim posSelectListado As Integer
    End Structure

    ''' <summary>
    ''' Folder placed in fldRuta and listed when the form loads.
    ''' </summary>
    Const CNST_DIRECCION As String = "\\192.168.3.5\Documentacion Equipos\Equipos\LDASTVXXXXS01\Firmware\BINARIO"
    Const CNST_SEPARADOR_CARPETA As String = "\"
    Const CNST_NUM_MAX_SELECCION As Integer = 3
    ''' <summary>
    ''' Matched against the text after a file name's last dot; cargaArchivos compares
    ''' case-sensitively, while guardaSelectArch lowercases first.
    ''' </summary>
    Const CNST_EXTENSION_COLDFIRE As String = "cfe"
    Const CNST_EXTENSION_XMEGA As String = "xga"
    Const CNST_EXTENSION_INTEL As String = "itl"
    Const CNST_NUM_MICROS As Integer = 3

    ''' <summary>
    ''' Slots of SelectArch and the codes getProcesoCGI maps to an upload path.
    ''' </summary>
    Const INDEX_COLDFIRE As Integer = 0
    Const INDEX_XMEGA As Integer = 1
    Const INDEX_INTEL As Integer = 2

    ''' <summary>
    ''' The state cell holds one of these exact objects, and the code tests state with Is/IsNot, so
    ''' only these instances count as a given state.
    ''' </summary>
    Dim CNST_SIN_ESTADO As Object = My.Resources.firm_no
    Dim CNST_ERROR_ESTADO As Object = My.Resources.firm_ko
    Dim CNST_OK_ESTADO As Object = My.Resources.firm_ok
    Dim CNST_CARGANDO1 As Object = My.Resources.firm_down_1
    Dim CNST_CARGANDO2 As Object = My.Resources.firm_down_2
    Dim CNST_CARGANDO3 As Object = My.Resources.firm_down_3

    ''' <summary>
    ''' Column order matches the row built by agregaEquipo: IP, version, state image, hidden state,
    ''' log text, updating flag.
    ''' </summary>
    Const CNST_DBGRIP_IP As Integer = 0
    Const CNST_DBGRIP_VER As Integer = 1
    Const CNST_DBGRIP_ESTADO As Integer = 2
    Const CNST_DBGRIP_ESTADO_OCULTO As Integer = 3
    Const CNST_DBGRIP_LOG As Integer = 4
    Const CNST_DBGRIP_ACTUALIZANDO As Integer = 5

    Dim SelectArch(CNST_NUM_MICROS - 1) As tSelectArchivos
    ''' <summary>
    ''' ckLst index passed to the previous guardaSelectArch call, -1 before any; a selection is
    ''' recorded only when the same index arrives twice in a row.
    ''' </summary>
    Dim posFoco As Integer = -1

    Private tmrBloqueo As System.Timers.Timer
    Private tmrEspera As System.Timers.Timer
    ''' <summary>
    ''' Set by the tmrEspera Elapsed handler and polled by the wait loop in hazEspera.
    ''' </summary>
    Dim ExpiradoTmrEspera As Boolean
    ''' <summary>
    ''' Number of update threads currently inside the coldfire wait; changed only under SyncLock in
    ''' EnableTimerEspera.
    ''' </summary>
    Dim numEsperas As Integer
    ''' <summary>
    ''' Indexed by grid row; ReDim in cmdActualizacion replaces both arrays on each run.
    ''' </summary>
    Dim hebra() As Thread
    Dim ts() As ParameterizedThreadStart

    Dim oFrmbuscaEquipos As New frmBuscaEquipos

    Private numArchColdfire As Integer
    Private numArchXmega As Integer
    Private numArchIntel As Integer

#Region "Control Timer Bloqueo"
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a pool thread, not the UI thread, so the handler
    ''' changes controls only through the Enable helpers that marshal with Invoke. It starts
    ''' disabled; cmdActualizacion switches it on.
    ''' </summary>
    Private Sub creaTimerBloqueo()
        tmrBloqueo = New System.Timers.Timer()
        AddHandler tmrBloqueo.Elapsed, AddressOf eventoTimerBloqueo
        tmrBloqueo.Interval = 200
        tmrBloqueo.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the buttons locked while any row's flag is exactly "si"; once none is, it unlocks them
    ''' and stops itself, so an empty grid unlocks on the first tick.
    ''' </summary>
    Private Sub eventoTimerBloqueo()
        Dim desbloquear As Boolean
        Dim n As Integer

        desbloquear = True
        For n = 0 To dbEquipos.RowCount - 1
            If devuelveEstadoActualizando(n) = "si" Then
                desbloquear = False
                Exit For
            End If
        Next

        If desbloquear Then
            EnableGrbAcciones(True)
            EnableGrbPathArchivos(True)
            tmrBloqueo.Enabled = False
        End If
    End Sub
#End Region

#Region "Control Timer Espera"
    ''' <summary>
    ''' Upper bound on how long hazEspera waits for a device to answer pings after a coldfire
    ''' upload.
    ''' </summary>
    Private Sub creaTimerEspera()
        tmrEspera = New System.Timers.Timer()
        AddHandler tmrEspera.Elapsed, AddressOf eventoTimerEspera
        tmrEspera.Interval = 1200000 '1200 Segundos = 20 Minutos = 1.200.000 milisegundos
        tmrEspera.Enabled = False
    End Sub

    ''' <summary>
    ''' Fires once per start: it disables itself, and the flag stays True until
    ''' EnableTimerEspera(True) clears it.
    ''' </summary>
    Private Sub eventoTimerEspera()
        ExpiradoTmrEspera = True
        tmrEspera.Enabled = False
    End Sub

    ''' <summary>
    ''' The flag is cleared before the timer starts so an earlier expiry cannot end a new wait at
    ''' once. Update threads wait at the same time: each new wait restarts the timer, and only the
    ''' last one to end stops it.
    ''' </summary>
    Private Sub EnableTimerEspera(ByVal enable As Boolean)
        SyncLock tmrEspera
            If enable Then
                ExpiradoTmrEspera = False
                numEsperas += 1
                tmrEspera.Stop()
            Else
                numEsperas -= 1
            End If
            ' For example, two waits raise the count to 2; when one ends the count is 1 and the
            ' timer keeps running, and when the other ends it is 0 and the timer stops.
            tmrEspera.Enabled = numEsperas > 0
        End SyncLock
    End Sub
#End Region

#Region "Maneja Enables de Objetos en Hilos Secundarios"
    Public Delegate Sub EnableGrbAcciones_CB(ByVal nValor As Boolean)
    ''' <summary>
    ''' Does not marshal itself: each helper below calls Invoke when needed, so this can run from
    ''' the timer thread. Cancel gets the opposite value, so it is usable only while the other
    ''' actions are locked.
    ''' </summary>
    Private Sub EnableGrbAcciones(ByVal nValor)
        On Error Resume Next
        EnableCmdActualizacion(nValor)
        EnableCmdAgregaEquipo(nValor)
        EnableCmdBorraEquipos(nValor)
        EnableCmdEliminaEquipo(nValor)
        EnableCmdCancelarActualizacion(Not nValor)
    End Sub

    Public Delegate Sub EnableCmdAgregaEquipo_CB(ByVal nValor As Boolean)
    ''' <summary>
    ''' Off the UI thread it calls itself again through Invoke, which blocks until the UI thread has
    ''' run it; on the UI thread it writes Enabled only when the value changes. The four helpers
    ''' after this one follow the same pattern.
    ''' </summary>
    Private Sub EnableCmdAgregaEquipo(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdAgregaEquipo.InvokeRequired Then
            cmdAgregaEquipo.Invoke(New EnableCmdAgregaEquipo_CB(AddressOf EnableCmdAgregaEquipo), nValor)
        Else
            If cmdAgregaEquipo.Enabled <> nValor Then cmdAgregaEquipo.Enabled = nValor
        End If
    End Sub

    Public Delegate Sub EnableCmdEliminaEquipo_CB(ByVal nValor As Boolean)
    Private Sub EnableCmdEliminaEquipo(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdEliminaEquipo.InvokeRequired Then
            cmdEliminaEquipo.Invoke(New EnableCmdEliminaEquipo_CB(AddressOf EnableCmdEliminaEquipo), nValor)
        Else
            If cmdEliminaEquipo.Enabled <> nValor Then cmdEliminaEquipo.Enabled = nValor
        End If
    End Sub

    Public Delegate Sub EnableCmdBorraEquipos_CB(ByVal nValor As Boolean)
    Private Sub EnableCmdBorraEquipos(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdBorraEquipos.InvokeRequired Then
            cmdBorraEquipos.Invoke(New EnableCmdBorraEquipos_CB(AddressOf EnableCmdBorraEquipos), nValor)
        Else
            If cmdBorraEquipos.Enabled <> nValor Then cmdBorraEquipos.Enabled = nValor
        End If
    End Sub

    Public Delegate Sub EnableCmdActualizacion_CB(ByVal nValor As Boolean)
    Private Sub EnableCmdActualizacion(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdActualizacion.InvokeRequired Then
            cmdActualizacion.Invoke(New EnableCmdActualizacion_CB(AddressOf EnableCmdActualizacion), nValor)
        Else
            If cmdActualizacion.Enabled <> nValor Then cmdActualizacion.Enabled = nValor
        End If
    End Sub

    Public Delegate Sub EnableCmdCancelarActualizacion_CB(ByVal nValor As Boolean)
    Private Sub EnableCmdCancelarActualizacion(ByVal nValor As Boolean)
        On Error Resume Next
        If cmdCancelarActualizacion.InvokeRequired Then
            cmdCancelarActualizacion.Invoke(New EnableCmdCancelarActualizacion_CB(AddressOf EnableCmdCancelarActualizacion), nValor)
        Else
            If cmdCancelarActualizacion.Enabled <> nValor Then cmdCancelarActualizacion.Enabled = nValor
        End If
    End Sub

    Public Delegate Sub EnableGrbPathArchivos_CB(ByVal nValor As Boolean)
    ''' <summary>
    ''' The group box holding the folder and file list controls, locked while updates run so the
    ''' selection cannot change under the threads.
    ''' </summary>
    Private Sub EnableGrbPathArchivos(ByVal nValor)
        On Error Resume Next
        If grbPathArchivos.InvokeRequired Then
            grbPathArchivos.Invoke(New EnableGrbPathArchivos_CB(AddressOf EnableGrbPathArchivos), nValor)
        Else
            If grbPathArchivos.Enabled <> nValor Then grbPathArchivos.Enabled = nValor
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Accepts three dot-separated parts that IsNumeric accepts, such as "1.4.2", or exactly "-1".
    ''' "1.4" has two parts and fails; "1.x.2" stops the loop at k = 1 and fails.
    ''' </summary>
    Private Function validaFormatoVersionEquipo(ByVal ver As String)
        Dim lista_versiones() As String
        Dim k As Int16
        lista_versiones = Split(ver, ".")
        If lista_versiones.Length = 3 Then
            k = 0
            Do While (k <= 2)
                If Not IsNumeric(lista_versiones(k)) Then
                    Exit Do
                End If
                k = k + 1
            Loop
            ' k reaches 3 only when all three parts passed.
            validaFormatoVersionEquipo = (k > 2)
        Else
            ' "-1" marks a device whose version is unknown; cmdActualizacion sends such rows down
            ' the ActualizacionEquiposBlanco path.
            If ver = "-1" Then
                validaFormatoVersionEquipo = True
            Else
                validaFormatoVersionEquipo = False
            End If
        End If
    End Function

    Private Sub inicializaFlagSelectArch()
        Dim n As Integer
        For n = 0 To CNST_NUM_MICROS - 1
            inicializaFlagSelectArch(n)
        Next
    End Sub
    ''' <summary>
    ''' The Try absorbs an index outside 0..2.
    ''' </summary>
    Private Sub inicializaFlagSelectArch(ByVal Index As Integer)

        Try
            SelectArch(Index).flgSelect = False
            SelectArch(Index).nmbSelect = ""
            SelectArch(Index).posSelectListado = -1
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Maps the lowercased extension to a slot, and ignores unknown extensions apart from moving
    ''' posFoco. The first call for a new index only moves posFoco; a later call for the same index
    ''' records the current check state. A tick stores the path and unticks the file previously held
    ''' for that type; an untick empties the slot.
    ''' </summary>
    Private Sub guardaSelectArch(ByVal nombreArchivo As String, ByVal posArchivo As Integer, ByVal Valor As Boolean)
        Dim nmbArch() As String
        Dim extension As String
        Dim pos_micro As Integer

        nmbArch = Split(nombreArchivo, ".")
        extension = nmbArch(nmbArch.Length - 1).ToLower

        If extension = CNST_EXTENSION_COLDFIRE Then
            pos_micro = INDEX_COLDFIRE
        ElseIf extension = CNST_EXTENSION_INTEL Then
            pos_micro = INDEX_INTEL
        ElseIf extension = CNST_EXTENSION_XMEGA Then
            pos_micro = INDEX_XMEGA
        Else
            pos_micro = -1
        End If
        If pos_micro <> -1 Then
            If posArchivo = posFoco Then
                If Valor Then 'Valor=Seleccionado
                    If nombreArchivo <> SelectArch(pos_micro).nmbSelect Then
                        ' The file held before is unticked, unless it is this one.
                        If Not SelectArch(pos_micro).posSelectListado = -1 And Not SelectArch(pos_micro).nmbSelect = "" And SelectArch(pos_micro).posSelectListado <> posArchivo Then
                            ckLst.SetItemCheckState(SelectArch(pos_micro).posSelectListado, CheckState.Unchecked)
                        End If
                        SelectArch(pos_micro).posSelectListado = posArchivo
                        ' Full path joined with "\"; enviaPorCGI uploads this file and
                        ' buscaVersionArchivo reads the version from its last characters.
                        SelectArch(pos_micro).nmbSelect = fldRuta.SelectedPath & CNST_SEPARADOR_CARPETA & nombreArchivo
                    Else
                        SelectArch(pos_micro).nmbSelect = ""
                        SelectArch(pos_micro).posSelectListado = -1
                    End If
                Else
                    ' An empty slot makes every update routine skip that microcontroller.
                    SelectArch(pos_micro).nmbSelect = ""
                    SelectArch(pos_micro).posSelectListado = -1
                End If
                SelectArch(pos_micro).flgSelect = Valor
            End If
        End If
        ' Updated on every call, even for unknown extensions, so those still count as the last
        ' focused item.
        posFoco = posArchivo
    End Sub

    ''' <summary>
    ''' Shows the last path segment in lblRuta, then refills ckLst with the matching files and
    ''' resets every selection and per-type count. On any error it shows a message box.
    ''' </summary>
    Private Sub cargaArchivos(ByRef ruta As String)
        Dim nmbArch() As String
        Dim nmbDir() As String
        Dim filenames() As String
        Dim extension As String
        Dim i As Integer

        Try
            nmbDir = Split(ruta, CNST_SEPARADOR_CARPETA)
            lblRuta.Text = nmbDir(nmbDir.Length - 1)

            ' GetFiles runs before the list is cleared, so an unreadable folder leaves the earlier
            ' list and selections in place, though the label has already changed.
            filenames = System.IO.Directory.GetFiles(ruta)

            ckLst.Items.Clear()
            inicializaFlagSelectArch()
            numArchColdfire = 0
            numArchIntel = 0
            numArchXmega = 0

            For i = 0 To filenames.Length - 1
                ' GetFiles joins with the system's separator, which is "/" under Mono on Linux.
                nmbArch = Split(filenames(i).Replace(System.IO.Path.DirectorySeparatorChar, CNST_SEPARADOR_CARPETA), CNST_SEPARADOR_CARPETA)
                ' A name with no dot yields the whole name as its extension, which matches none of
                ' the three.
                nmbDir = Split(nmbArch(nmbArch.Length - 1), ".")
                extension = nmbDir(nmbDir.Length - 1)
                If extension = CNST_EXTENSION_COLDFIRE Or extension = CNST_EXTENSION_INTEL Or extension = CNST_EXTENSION_XMEGA Then
                    ckLst.Items.Add(nmbArch(nmbArch.Length - 1))
                End If
                Select Case extension
                    Case CNST_EXTENSION_COLDFIRE
                        numArchColdfire += 1
                    Case CNST_EXTENSION_INTEL
                        numArchIntel += 1
                    Case CNST_EXTENSION_XMEGA
                        numArchXmega += 1
                End Select
            Next
        Catch ex As Exception
            MsgBox("There was an error loading path.", MsgBoxStyle.Information, "MELDAREL Audio Video Profesional")
        End Try

    End Sub
    Public Delegate Sub cargaNuevoEstado_CB(ByVal indice As Integer, ByVal nEstado As Object, ByVal log As String)
    ''' <summary>
    ''' Errors are swallowed, so a row removed or out of range is skipped without notice. The update
    ''' threads write the grid through Invoke, on the UI thread.
    ''' </summary>
    Private Sub cargaNuevoEstado(ByVal indice As Integer, ByVal nEstado As Object, ByVal log As String)
        Try
            If dbEquipos.InvokeRequired Then
                dbEquipos.Invoke(New cargaNuevoEstado_CB(AddressOf cargaNuevoEstado), indice, nEstado, log)
            Else
                ' Because Invoke is synchronous, the calling thread continues only after this cell
                ' and the log cell are written.
                dbEquipos.Rows(indice).Cells(CNST_DBGRIP_ESTADO).Value = nEstado
                cargaApunteLog(indice, log)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Delegate Sub cargaEstadoActualizando_CB(ByVal indice As Integer, ByVal nValor As String)
    ''' <summary>
    ''' Write-only counterpart of the updating flag. It is set to "si" before a thread starts, to
    ''' "No" when the thread ends and to "no" when a start fails.
    ''' </summary>
    Private Sub cargaEstadoActualizando(ByVal indice As Integer, ByVal nValor As String)
        On Error Resume Next
        If dbEquipos.InvokeRequired Then
            dbEquipos.Invoke(New cargaEstadoActualizando_CB(AddressOf cargaEstadoActualizando), indice, nValor)
        Else
            dbEquipos.Rows(indice).Cells(CNST_DBGRIP_ACTUALIZANDO).Value = nValor
        End If
    End Sub

    ''' <summary>
    ''' Returns the flag as text; a row added by agregaEquipo starts as "no".
    ''' </summary>
    Private Function devuelveEstadoActualizando(ByVal indice As Integer) As String
        devuelveEstadoActualizando = dbEquipos.Rows(indice).Cells(CNST_DBGRIP_ACTUALIZANDO).Value
    End Function
    ''' <summary>
    ''' Returns the image object itself; callers compare it by reference against CNST_OK_ESTADO.
    ''' </summary>
    Private Function devuelveEstado(ByVal indice As Integer) As Object
        devuelveEstado = dbEquipos.Rows(indice).Cells(CNST_DBGRIP_ESTADO).Value
    End Function

    Private Sub cargaApunteLog(ByVal indice As Integer, ByVal texto As String)
        dbEquipos.Rows(indice).Cells(CNST_DBGRIP_LOG).Value = texto
    End Sub

    ''' <summary>
    ''' Device path that each microcontroller's file is posted to; an unknown index gives "".
    ''' </summary>
    Private Function getProcesoCGI(ByVal indexCGI As Integer) As String
        Select Case indexCGI
            Case INDEX_COLDFIRE
                getProcesoCGI = "/HS.bin"
            Case INDEX_INTEL
                getProcesoCGI = "/HI.bin"
            Case INDEX_XMEGA
                getProcesoCGI = "/HX.bin"
            Case Else
                getProcesoCGI = ""
        End Select
    End Function
    ''' <summary>
    ''' Sends one blocking echo request and returns True only on IPStatus.Success. IPAddress.Parse
    ''' throws on text that is not an address, and the exception reaches the caller.
    ''' </summary>
    Private Function hacerPing(ByVal ip As String) As Boolean
        Dim aPing As New Ping
        Dim direccion As IPAddress
        Dim Result As PingReply

        direccion = IPAddress.Parse(ip)
        Result = aPing.Send(direccion)
        aPing.Dispose()
        If Result.Status = IPStatus.Success Then
            hacerPing = True
        Else
            hacerPing = False
        End If
    End Function
    ''' <summary>
    ''' Needs a chosen file for the slot and a device that answers a ping. It makes up to three
    ''' BlockingUpload attempts and treats a return of 1 as a completed request. A completed request
    ''' counts only if the UTF-8 response body contains "Correcta". For example, if attempt one
    ''' returns 0 and attempt two returns 1 with "Correcta", the result is True.
    ''' </summary>
    Private Function enviaPorCGI(ByVal indice As Integer, ByVal indexCGI As Integer) As Boolean
        Dim i As Integer
        Dim retCode As Long
        Dim encoding As UTF8Encoding

        Dim cuploader As New ChilkatUpload

        If SelectArch(indexCGI).nmbSelect <> "" And hacerPing(dbEquipos.Rows(indice).Cells(CNST_DBGRIP_IP).Value.ToString) Then
            cuploader.Hostname = "http://" & dbEquipos.Rows(indice).Cells(CNST_DBGRIP_IP).Value.ToString
            cuploader.Path = getProcesoCGI(indexCGI)
            cuploader.AddFileReference("archivo1", SelectArch(indexCGI).nmbSelect)
            For i = 0 To 2
                retCode = cuploader.BlockingUpload
                If retCode = 1 Then
                    encoding = New UTF8Encoding
                    If encoding.GetString(cuploader.ResponseBody).Contains("Correcta") Then
                        Exit For
                    Else
                        ' A completed upload that the device does not confirm is final: the loop
                        ' stops rather than trying again.
                        retCode = 0
                        Exit For
                    End If
                End If
            Next
            enviaPorCGI = retCode = 1
        Else
            enviaPorCGI = False
        End If
        cuploader = Nothing
    End Function

    ''' <summary>
    ''' Overload used for rows of unknown version. It takes the file path and address directly,
    ''' returns False without pinging for a blank name, and retries up to three times until
    ''' BlockingUpload returns 1 without reading the response body.
    ''' </summary>
    Private Function enviaPorCGI(ByVal nmbArchivo As String, ByVal address As String, ByVal indexCGI As Integer) As Boolean
        Dim i As Integer
        Dim retCode As Long

        Dim cuploader As New ChilkatUpload

        If nmbArchivo.Trim <> "" And hacerPing(address) Then
            cuploader.Hostname = "http://" & address
            cuploader.Path = getProcesoCGI(indexCGI)
            cuploader.AddFileReference("archivo1", nmbArchivo)
            For i = 0 To 2
                retCode = cuploader.BlockingUpload
                If retCode = 1 Then
                    Exit For
                End If
            Next
            enviaPorCGI = retCode = 1
        Else
            enviaPorCGI = False
        End If
    End Function
    ''' <summary>
    ''' Takes the last 8 characters of the stored path, splits them at dots and scans the first
    ''' piece backwards for a lowercase "v". For "..._v12.cfe" this gives "_v12", so the result is
    ''' 12; it is 0 if there is no "v". CInt throws if the text after the "v" is not a number.
    ''' </summary>
    Private Function buscaVersionArchivo(ByVal indice As Integer) As Integer
        Dim VerActLetras() As String
        Dim VerActNum As Integer
        Dim n As Integer

        buscaVersionArchivo = 0
        VerActLetras = Split(Mid(SelectArch(indice).nmbSelect, (SelectArch(indice).nmbSelect.Length) - 7), ".")
        For n = VerActLetras(0).Length To 1 Step -1
            If Mid(VerActLetras(0), n, 1) = "v" Then
                VerActNum = CInt(Mid(VerActLetras(0), n + 1))
                buscaVersionArchivo = VerActNum
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Compares the file version only with the middle part of the row's version text, so a row of
    ''' "2.14.0" against a file of v12 gives 12 &lt; 14. In that case the user is asked, and Yes
    ''' still allows the upload.
    ''' </summary>
    Private Function compruebaVersion(ByVal indiceFila As Integer, ByVal index As Integer) As Boolean
        Dim VerActuLetras() As String
        Dim VerActu As Integer
        Dim versionArchivo As Integer

        compruebaVersion = False
        VerActuLetras = Split(dbEquipos.Rows(indiceFila).Cells(CNST_DBGRIP_VER).Value, ".")
        versionArchivo = buscaVersionArchivo(index)
        ' The string part is converted to a number for the comparison; a non-numeric part throws,
        ' and ActualizacionEquipos reports it as an update error.
        If versionArchivo >= VerActuLetras(1) Then
            compruebaVersion = True
        Else
            If MsgBox("The firmware version of the update file is older than your equipment has. Are you sure you want then updated anyway?", MsgBoxStyle.YesNo, "MELDAREL Audio Video Profesional") = vbYes Then
                compruebaVersion = True
            Else
                compruebaVersion = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs only after a successful upload. For coldfire it waits until the device answers a ping
    ''' again or tmrEspera expires. For the other two types it sleeps a fixed 2 s or 1 s.
    ''' </summary>
    Private Sub hazEspera(ByVal indexMicro As Integer, ByVal actualizado As Boolean, ByVal addr As String)
        Select Case indexMicro
            Case INDEX_COLDFIRE
                If actualizado Then
                    EnableTimerEspera(True)
                    Do
                    Loop While Not ExpiradoTmrEspera And Not hacerPing(addr)
                    EnableTimerEspera(False)
                End If
            Case INDEX_INTEL
                If actualizado Then System.Threading.Thread.Sleep(2000)
            Case INDEX_XMEGA
                If actualizado Then System.Threading.Thread.Sleep(1000)
        End Select

    End Sub
    ''' <summary>
    ''' Thread entry for rows of known version; the row index arrives as the thread's Object
    ''' argument. It goes through xmega, intel and coldfire in that order. A step runs only when its
    ''' slot has a file and every earlier step succeeded. A declined version prompt counts as a
    ''' failure.
    ''' </summary>
    Private Sub ActualizacionEquipos(ByVal i As Integer)
        Dim syncActualizado As Boolean

        Try
            syncActualizado = True
            If SelectArch(INDEX_XMEGA).nmbSelect <> "" Then
                ' The state cell is per row, so a row left OK by an earlier run skips every step
                ' and is reported OK again.
                If devuelveEstado(i) IsNot CNST_OK_ESTADO Then
                    If compruebaVersion(i, INDEX_XMEGA) Then
                        cargaNuevoEstado(i, CNST_CARGANDO1, "Upload Amplifier Control Module Firmware")
                        syncActualizado = enviaPorCGI(i, INDEX_XMEGA)
                    Else
                        syncActualizado = False
                    End If
                Else
                    syncActualizado = True
                End If
            End If

            If SelectArch(INDEX_INTEL).nmbSelect <> "" And syncActualizado Then
                If devuelveEstado(i) IsNot CNST_OK_ESTADO Then
                    If compruebaVersion(i, INDEX_INTEL) Then
                        cargaNuevoEstado(i, CNST_CARGANDO2, "Upload Display Firmware")
                        syncActualizado = enviaPorCGI(i, INDEX_INTEL)
                    Else
                        syncActualizado = False
                    End If
                Else
                    syncActualizado = True
                End If
            End If

            If SelectArch(INDEX_COLDFIRE).nmbSelect <> "" And syncActualizado Then
                If devuelveEstado(i) IsNot CNST_OK_ESTADO Then
                    If compruebaVersion(i, INDEX_COLDFIRE) Then
                        cargaNuevoEstado(i, CNST_CARGANDO3, "Upload ETX Firmware")
                        syncActualizado = enviaPorCGI(i, INDEX_COLDFIRE)
                        ' The coldfire step uploads and then waits for the device to answer before
                        ' the row is reported.
                        hazEspera(INDEX_COLDFIRE, syncActualizado, dbEquipos.Rows(i).Cells(CNST_DBGRIP_IP).Value.ToString)
                    Else
                        syncActualizado = False
                    End If
                Else
                    syncActualizado = True
                End If
            End If

            If syncActualizado Then
                cargaNuevoEstado(i, CNST_OK_ESTADO, "Update Ok.")
            Else
                cargaNuevoEstado(i, CNST_ERROR_ESTADO, "Update Error.")
            End If
        Catch ex As Threading.ThreadAbortException
            cargaNuevoEstado(i, CNST_ERROR_ESTADO, "Error: Update Canceled.")
        Catch ex As Exception
            cargaNuevoEstado(i, CNST_ERROR_ESTADO, "Update Error.")
        Finally
            ' Runs on every exit path, so tmrBloqueo always sees this row finish.
            cargaEstadoActualizando(i, "No")
        End Try

    End Sub

    ''' <summary>
    ''' Thread entry for rows of version "-1". The argument is "row|address", so "3|" plus the IP
    ''' gives row 3. It skips the version checks and the OK-state skip, and it requires a coldfire
    ''' file first. It then goes coldfire, xmega, intel, waiting after each success.
    ''' </summary>
    Private Sub ActualizacionEquiposBlanco(ByVal datos As String)
        Dim syncActualizado As Boolean
        Dim address As String
        Dim pos As Int32

        Try
            pos = CInt(Split(datos, "|")(0))
            address = Split(datos, "|")(1)
            If SelectArch(INDEX_COLDFIRE).nmbSelect <> "" Then
                syncActualizado = enviaPorCGI(SelectArch(INDEX_COLDFIRE).nmbSelect, address, INDEX_COLDFIRE)
                hazEspera(INDEX_COLDFIRE, syncActualizado, address)
                If syncActualizado Then
                    If SelectArch(INDEX_XMEGA).nmbSelect <> "" Then
                        syncActualizado = enviaPorCGI(SelectArch(INDEX_XMEGA).nmbSelect, address, INDEX_XMEGA)
                        hazEspera(INDEX_XMEGA, syncActualizado, address)
                    Else
                        ' With no xmega file the row is marked OK here, and the intel step below
                        ' may still overwrite that state.
                        cargaNuevoEstado(pos, CNST_OK_ESTADO, "Update Ok.")
                    End If

                    If syncActualizado Then
                        If SelectArch(INDEX_INTEL).nmbSelect <> "" Then

                            syncActualizado = enviaPorCGI(SelectArch(INDEX_INTEL).nmbSelect, address, INDEX_INTEL)
                            hazEspera(INDEX_INTEL, syncActualizado, address)
                            If Not syncActualizado Then
                                cargaNuevoEstado(pos, CNST_ERROR_ESTADO, "Update Error.")
                            Else
                                cargaNuevoEstado(pos, CNST_OK_ESTADO, "Update Ok.")
                            End If
                        Else
                            cargaNuevoEstado(pos, CNST_OK_ESTADO, "Update Ok.")
                        End If
                        If Not syncActualizado Then
                            cargaNuevoEstado(pos, CNST_ERROR_ESTADO, "Update Error.")
                        End If
                    Else
                        cargaNuevoEstado(pos, CNST_ERROR_ESTADO, "Update Error.")
                    End If
                Else
                    cargaNuevoEstado(pos, CNST_ERROR_ESTADO, "Update Error.")
                End If
            Else
                ' The row's state is left unchanged; the Finally block still clears its updating
                ' flag.
                MsgBox("No ETX Firmware Selected.", MsgBoxStyle.Information, "Error")
            End If
        Catch ex As Threading.ThreadAbortException
            cargaNuevoEstado(pos, CNST_ERROR_ESTADO, "Error: Update Canceled.")
        Catch ex As Exception
            cargaNuevoEstado(pos, CNST_ERROR_ESTADO, "Update Error.")
        Finally
            cargaEstadoActualizando(pos, "No")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the full path of the first listed file whose extension matches exactly, or "" if
    ''' none does.
    ''' </summary>
    Private Function getArchivoDelCkLst(ByVal archExtencion As String) As String
        Dim auxNmb() As String
        Dim n As Integer
        getArchivoDelCkLst = ""
        For n = 0 To ckLst.Items.Count - 1
            auxNmb = Split(ckLst.Items.Item(n).ToString, ".")
            If auxNmb(auxNmb.Length - 1) = archExtencion Then
                getArchivoDelCkLst = fldRuta.SelectedPath & CNST_SEPARADOR_CARPETA & ckLst.Items.Item(n).ToString
                Exit For
            Else
                getArchivoDelCkLst = ""
            End If
        Next n
    End Function

    ''' <summary>
    ''' Each item of eqs is cast to frmControlSTV.sEquipoFirm and added through agregaEquipo.
    ''' Entries it rejects are dropped without notice. This runs before Load, so the rows exist
    ''' before the timers do.
    ''' </summary>
    Public Sub New(ByVal eqs As Collection)
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim aux As frmControlSTV.sEquipoFirm
        For Each aux In eqs
            agregaEquipo(aux.ip, aux.ver)
        Next
    End Sub

    ''' <summary>
    ''' Adds a row only when the IP text parses and the version passes validaFormatoVersionEquipo.
    ''' Otherwise, or on any exception, it returns False.
    ''' </summary>
    Public Function agregaEquipo(ByVal ipEquipo As String, ByVal verEquipo As String) As Boolean
        Try
            Dim direccionIp As Net.IPAddress = Nothing

            If Net.IPAddress.TryParse(ipEquipo, direccionIp) And validaFormatoVersionEquipo(verEquipo) Then
                ' New rows start with the no-state image, an empty log and the flag "no".
                dbEquipos.Rows.Add(ipEquipo, verEquipo, CNST_SIN_ESTADO, Nothing, "", "no")
                agregaEquipo = True
            Else
                agregaEquipo = False
            End If
        Catch ex As Exception
            agregaEquipo = False
        End Try

    End Function

    ''' <summary>
    ''' True as soon as one row still holds the no-state image, meaning it has not been through an
    ''' update; an empty grid gives False.
    ''' </summary>
    Public Function hayEquiposPendientesDeActualizar() As Boolean
        Dim auxContador As Integer
        If dbEquipos.RowCount > 0 Then
            For auxContador = 0 To dbEquipos.RowCount - 1
                If dbEquipos.Rows(auxContador).Cells(CNST_DBGRIP_ESTADO).Value Is CNST_SIN_ESTADO Then
                    Return True
                End If
                hayEquiposPendientesDeActualizar = False
            Next
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The timers created at the end must exist before cmdActualizacion or EnableTimerEspera use
    ''' them.
    ''' </summary>
    Private Sub frmBootLoader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        grbPathArchivos.Enabled = False
        fldRuta.SelectedPath = CNST_DIRECCION
        cargaArchivos(fldRuta.SelectedPath)
        ' cargaArchivos resets the selections only when listing succeeds; this call empties them
        ' either way.
        inicializaFlagSelectArch()
        EnableGrbAcciones(True)
        EnableGrbPathArchivos(True)
        creaTimerBloqueo()
        creaTimerEspera()
    End Sub

    Private Sub btnCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarga.Click
        ' The dialog result is ignored, so Cancel reloads the current folder, which clears the
        ' selections.
        fldRuta.ShowDialog()
        cargaArchivos(fldRuta.SelectedPath)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim n As Integer
        For n = 0 To SelectArch.Length - 1

        Next
    End Sub

    Private Sub ckLst_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ckLst.MouseDoubleClick
        ' These three handlers pass the same arguments, and guardaSelectArch's posFoco check turns
        ' repeated calls into one recorded selection.
        If ckLst.SelectedIndex <> -1 Then guardaSelectArch(CStr(ckLst.Items(ckLst.SelectedIndex)), ckLst.SelectedIndex, ckLst.GetItemChecked(ckLst.SelectedIndex))
    End Sub

    Private Sub ckLst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckLst.SelectedIndexChanged
        If ckLst.SelectedIndex <> -1 Then guardaSelectArch(CStr(ckLst.Items(ckLst.SelectedIndex)), ckLst.SelectedIndex, ckLst.GetItemChecked(ckLst.SelectedIndex))
    End Sub

    Private Sub ckLst_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckLst.SelectedValueChanged
        If ckLst.SelectedIndex <> -1 Then guardaSelectArch(CStr(ckLst.Items(ckLst.SelectedIndex)), ckLst.SelectedIndex, ckLst.GetItemChecked(ckLst.SelectedIndex))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim n As Integer
        For n = 0 To dbEquipos.RowCount - 1

        Next
    End Sub

    ''' <summary>
    ''' Needs at least one row and at least one chosen file. It locks the actions and starts one
    ''' thread per row, using the row index or "row|IP" as the argument depending on the version. It
    ''' then enables tmrBloqueo, which unlocks the actions once every flag is cleared.
    ''' </summary>
    Private Sub cmdActualizacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualizacion.Click
        Dim i As Integer

        If dbEquipos.RowCount > 0 Then
            If SelectArch(INDEX_INTEL).nmbSelect <> "" Or SelectArch(INDEX_XMEGA).nmbSelect <> "" Or SelectArch(INDEX_COLDFIRE).nmbSelect <> "" Then
                EnableGrbAcciones(False)
                EnableGrbPathArchivos(False)
                ' VB ReDim takes an upper bound, so each array gets RowCount + 1 slots.
                ReDim hebra(dbEquipos.RowCount)
                ReDim ts(dbEquipos.RowCount)
                Try
                    For i = 0 To dbEquipos.RowCount - 1
                        If ts(i) IsNot Nothing Then ts(i) = Nothing
                        If hebra(i) IsNot Nothing Then hebra(i) = Nothing
                        ' Marked before its thread starts, so the "No" of a thread that ends at once
                        ' is not overwritten.
                        cargaEstadoActualizando(i, "si")
                        ' Compared as text; only the exact value "-1" selects the unknown-version
                        ' path.
                        If dbEquipos.Rows(i).Cells(CNST_DBGRIP_VER).Value <> "-1" Then
                            ts(i) = New ParameterizedThreadStart(AddressOf ActualizacionEquipos)
                            hebra(i) = New Thread(ts(i))
                            hebra(i).Start(i)
                        Else
                            ts(i) = New ParameterizedThreadStart(AddressOf ActualizacionEquiposBlanco)
                            hebra(i) = New Thread(ts(i))
                            hebra(i).Start(i.ToString & "|" & dbEquipos.Rows(i).Cells(CNST_DBGRIP_IP).Value)
                        End If
                        If Not tmrBloqueo.Enabled Then
                            tmrBloqueo.Enabled = True
                        End If
                    Next
                Catch ex As Exception
                    ' Clears the flag of the row whose start failed so the lock can be released;
                    ' rows after it are not started.
                    cargaEstadoActualizando(i, "no")
                End Try
            Else
                MsgBox("No Firmware Selected.", MsgBoxStyle.Exclamation, "Error")
            End If
        Else
            MsgBox("There is no equipment to update.", MsgBoxStyle.Exclamation, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Drops every row; the button is locked while updates run.
    ''' </summary>
    Private Sub cmdBorraEquipos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorraEquipos.Click
        dbEquipos.Rows.Clear()
    End Sub

    Private Sub cmdAgregaEquipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregaEquipo.Click

        Dim ok As Boolean

        If dbEquipos.RowCount > 0 Then
            ok = True
        Else
            ok = True
        End If

        If ok Then
            ' One search form instance is created with this form and reused on every click, shown
            ' modally.
            oFrmbuscaEquipos.ShowDialog()
        End If

    End Sub

    Private Sub cmdEliminaEquipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminaEquipo.Click
        If dbEquipos.RowCount > 0 Then
            ' Removes the row that holds the current cell.
            dbEquipos.Rows.Remove(dbEquipos.Rows(dbEquipos.CurrentCell.RowIndex))
        End If
    End Sub

    ''' <summary>
    ''' Aborts only threads whose state is exactly Running; On Error Resume Next skips rows with no
    ''' thread. An aborted thread logs the cancel and clears its flag in Finally, which lets
    ''' tmrBloqueo unlock the buttons.
    ''' </summary>
    Private Sub cmdCancelarActualizacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelarActualizacion.Click
        Dim n As Integer

        On Error Resume Next
        For n = 0 To dbEquipos.RowCount - 1
            If hebra(n).ThreadState = Threading.ThreadState.Running Then
                hebra(n).Abort()
            End If
        Next
    End Sub

End Class
