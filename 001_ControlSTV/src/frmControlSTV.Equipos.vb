' Lets the user build and manage a grid of devices, keyed by IP address in the shared equipos
' collection, and draws input and output VU meters. Loading sets the language, the window title
' and the meter gradient. Devices are added from one IP address or from a range. Three timers
' drive refreshing, connection checks and the meters. Handlers that dispose, remove or reset
' devices stop the timers first and restart them afterwards, and disposing the form stops them
' before releasing every device.
Option Explicit On
Imports System.Globalization
Imports System.ComponentModel
Imports System.Threading
Imports STV_DLL.STV.enumTipoDispositivo
Imports STV_DLL.STV.enumEstadoEsperado

Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

    Private Sub frmControlSTV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'IDIOMA--------------------------
        ChangeLanguage("en-GB")


        Dim prg As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly
        Dim nombre As System.Reflection.AssemblyName = prg.GetName
        Dim version As System.Version = nombre.Version
        ' The title is the entry assembly's name and version, so it describes the running program
        ' rather than the library that holds the form.
        Me.Text = nombre.Name & " - " & version.ToString
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)

        dgvEquipos.ClearSelection()
        'inicializaciones 
        equipos.Clear()

        tbcSTV.Visible = True

        ' The five-stop blend paints red at the bottom of the scale, yellow from 15% to 37.5%, and
        ' yellow-green from 50% to the top. GDI+ requires the first position to be 0 and the last
        ' to be 1.
        vumColors = New Drawing2D.ColorBlend(5)
        vumColors.Colors(0) = Color.Red
        vumColors.Colors(1) = Color.Yellow
        vumColors.Colors(2) = Color.Yellow
        vumColors.Colors(3) = Color.YellowGreen
        vumColors.Colors(4) = Color.YellowGreen


        vumColors.Positions(0) = 0.0F
        vumColors.Positions(1) = 0.15F
        vumColors.Positions(2) = 0.375F
        vumColors.Positions(3) = 0.5F
        vumColors.Positions(4) = 1.0F
        ' The gradient runs diagonally from the top-left to the bottom-right corner of pbxVUMin
        ' and is sized only from that box, so both meters share it.
        vumGradiente = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(pbxVUMin.Width, pbxVUMin.Height), Color.Green, Color.Red)
        vumGradiente.InterpolationColors = vumColors
        ' Graphics for both meter boxes are created once here and kept in fields for the drawing
        ' code.
        vumetroIN = pbxVUMin.CreateGraphics
        vumetroOUT = pbxVUMout.CreateGraphics

    End Sub

    Private Sub frmControlSTV_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Timers stop first so that no tick reaches a device while it is being disposed.
        detenerTimers()
        For Each itemEquipo As sEquipo In equipos
            If Not itemEquipo.equipo Is Nothing Then
                itemEquipo.equipo.Dispose()
                itemEquipo.equipo = Nothing
                equipos.Remove(itemEquipo.ip)
            End If
        Next
        equipos.Clear()
        equipos = Nothing
    End Sub

    Private Sub ChangeLanguage(ByVal lang As String)
        Try
            Dim culture As CultureInfo = New CultureInfo(lang)
            Thread.CurrentThread.CurrentUICulture = culture
            Thread.CurrentThread.CurrentCulture = culture

            ' UI culture is narrowed to the neutral two-letter culture, for example "en-GB"
            ' becomes "en", while CurrentCulture keeps the full one.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(lang.Substring(0, 2))
            Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(frmControlSTV))
            resources.ApplyResources(Me, Me.Name, culture)
            ' ApplyResources does not recurse, so each level is visited explicitly: top-level
            ' controls, the left split panel, menus two levels deep, grid columns, tab pages, and
            ' then the contents of each tab.
            For Each ctl As Object In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, culture)
            Next
            For Each cnt As Object In spContenedor.Panel1.Controls
                resources.ApplyResources(cnt, cnt.Name, culture)
            Next
            For Each men0 As Object In mnuPrincipal.Items
                resources.ApplyResources(men0, men0.Name, culture)
                For Each men1 As Object In men0.DropDownItems
                    resources.ApplyResources(men1, men1.Name, culture)
                Next
            Next
            For Each cnt As Object In dgvEquipos.Columns
                resources.ApplyResources(cnt, cnt.Name, culture)
            Next
            For Each cnt As Object In tbcSTV.TabPages
                resources.ApplyResources(cnt, cnt.Name, culture)
            Next
            changeControlsLang(tbcSTVgeneral.Controls, culture, resources)
            changeControlsLang(tbcSTVmedidas.Controls, culture, resources)
            changeControlsLang(tbcSTVcanales.Controls, culture, resources)
            changeControlsLang(tbcSTVprioridad.Controls, culture, resources)
            changeControlsLang(tbcSTVcobranet.Controls, culture, resources)
            changeControlsLang(tbcSTVlogs.Controls, culture, resources)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub changeControlsLang(ByVal ctrls As Control.ControlCollection, ByVal cult As CultureInfo, ByVal rsc As ComponentResourceManager)
        For Each subctrl As Object In ctrls
            rsc.ApplyResources(subctrl, subctrl.Name, cult)

            ' Recursion is depth-first, so nested containers inside the tabs are reached at any
            ' depth.
            If subctrl.controls.count > 0 Then changeControlsLang(subctrl.controls, cult, rsc)
        Next
    End Sub

    Private Sub ibxIP1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ibxIP1.KeyUp
        If e.KeyCode = Keys.Enter Then
            btnAddEquipos.PerformClick()
        End If
    End Sub
    Private Sub ibxIP1_rangeChanged() Handles ibxIP1.rangeAChanged, ibxIP1.rangeBChanged, ibxIP1.rangeCChanged, ibxIP1.rangeDChanged, ibxIP2.rangeCChanged
        ibxIP2.RangeAValue = ibxIP1.RangeAValue
        ibxIP2.RangeBValue = ibxIP1.RangeBValue
        ibxIP2.rangeCMininum = ibxIP1.RangeCValue
        If ibxIP1.RangeCValue = ibxIP2.RangeCValue Then
            ibxIP2.rangeDMininum = ibxIP1.RangeDValue
        Else
            ibxIP2.rangeDMininum = 1
        End If

    End Sub
    Private Sub btnAddEquipos_Click(sender As System.Object, e As System.EventArgs) Handles btnAddEquipos.Click
        Try
            Dim ipAnyadir As String
            If cbxRangoIPs.Checked Then
                Dim cRange, cRangeMax, dRangeSup As Byte
                cRange = ibxIP1.RangeCValue
                cRangeMax = ibxIP2.RangeCValue

                Do While (cRange <= cRangeMax)
                    If cRange < cRangeMax Then
                        dRangeSup = 254
                    Else
                        dRangeSup = CByte(ibxIP2.RangeDValue)
                    End If
                    Dim dRange As Byte
                    ' Only the first subnet starts at the first box's fourth octet, and every
                    ' later subnet starts at 1.
                    If cRange <= CByte(ibxIP1.RangeCValue) Then
                        dRange = CByte(ibxIP1.RangeDValue)
                    Else
                        dRange = 1
                    End If
                    Do While (dRange <= dRangeSup)
                        ipAnyadir = ibxIP1.RangeAValue.ToString & "." & ibxIP1.RangeBValue.ToString & "." & cRange & "." & dRange
                        dgvEquiposNuevoEquipo(ipAnyadir)
                        dRange += 1
                    Loop
                    cRange += 1
                Loop
            Else
                dgvEquiposNuevoEquipo(ibxIP1.IPaddress)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub cbxRangoIPs_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbxRangoIPs.CheckedChanged
        ibxIP2.Enabled = cbxRangoIPs.Checked
    End Sub

    Private Sub tmrRefresco_Tick(sender As System.Object, e As System.EventArgs) Handles tmrRefresco.Tick
        refrescarInfoEquipo()
    End Sub

    Private Sub tmrConectado_Tick(sender As System.Object, e As System.EventArgs) Handles tmrConectado.Tick
        comprobarConectados()
    End Sub
    ''' <summary>
    ''' These two helpers are paired around changes to equipos so that ticks never see a
    ''' half-removed device.
    ''' </summary>
    Private Sub detenerTimers()
        tmrVumetros.Stop()
        tmrConectado.Stop()
        tmrRefresco.Stop()
    End Sub
    Private Sub reanudarTimers()
        tmrVumetros.Start()
        tmrConectado.Start()
        tmrRefresco.Start()
    End Sub


    Private Sub EquiposSeleccionarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEquipoSeleccionarTodos.Click, MenuContextualEquiposSeleccionarTodos.Click
        On Error Resume Next
        dgvEquipos.SelectAll()
    End Sub

    Private Sub EquiposDeseleccionarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEquipoDeseleccionarTodos.Click, MenuContextualEquiposDeseleccionarTodos.Click
        On Error Resume Next
        dgvEquipos.ClearSelection()
    End Sub

    Private Sub EquiposEliminarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEquipoEliminarTodos.Click, MenuContextualEquiposEliminarTodos.Click

        On Error Resume Next
        detenerTimers()
        ' Cell 0 of each row holds the IP address that keys equipos, which links each grid row to
        ' its device.
        For Each fila As DataGridViewRow In dgvEquipos.Rows
            Dim ipEquipo As String = fila.Cells(0).Value
            Dim itemEquipo As sEquipo = equipos(ipEquipo)
            itemEquipo.equipo.Dispose()
            itemEquipo.equipo = Nothing
            itemEquipo.incidencias.Items.Clear()
            itemEquipo.incidencias.Dispose()
            itemEquipo.incidencias = Nothing
            equipos.Remove(ipEquipo)

        Next
        ' The row count is read once, and row 0 is removed that many times, which empties the
        ' grid.
        For index = 0 To dgvEquipos.Rows.Count - 1

            dgvEquipos.Rows.RemoveAt(0)

        Next
        reanudarTimers()
    End Sub

    Private Sub EquiposEliminarSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEquipoEliminarSeleccionados.Click, MenuContextualEquiposEliminarSeleccionados.Click

        On Error Resume Next

        dgvEquiposEliminaSeleccionados()

    End Sub


    Private Sub EquiposResetearSeleccionados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEquipoResetearSeleccionados.Click, MenuContextualEquiposResetearSeleccionados.Click
        On Error Resume Next
        detenerTimers()
        For Each fila As DataGridViewRow In dgvEquipos.SelectedRows
            Dim dispositivo As STV_DLL.STV = equipos(fila.Cells(0).Value).equipo
            ' A software reset is sent only when both the asynchronous and synchronous connections
            ' report connected. Other selected devices are skipped silently.
            If dispositivo.Asinc_Connect And dispositivo.Sinc_Connect Then dispositivo.set_Software_Reset()
            dispositivo = Nothing
        Next
        reanudarTimers()

    End Sub

End Class
