Option Explicit On
#Region "Imports"
Imports System
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Threading
Imports System.Threading.Thread
Imports System.Globalization
Imports System.Resources
#End Region

Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

#Region "Variables y constantes"
#End Region

#Region "TEXTBOX Y LISTBOX"
    'Tras definir esta rutina, añadirla a los eventos Click de los botones que estan en el form y ya
    'debe funcionar para todos, en función del nombre del botón:
    '   Zn     Zona Cob
    '   Fn     Fuente CB
    '   Kn     Canal CB
    '   Bd     Band CB
    'Así nos evitamos tener un evento click para cada botón con su rutina de tratamiento
    Private Sub btnZnFnCNcob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFnC1cob.Click, btnFnC2cob.Click, btnFnC3cob.Click, btnFnC4cob.Click, btnZnC1cob.Click, btnZnC2cob.Click, btnZnC3cob.Click, btnZnC4cob.Click, btnBdC1cob.Click, btnBdC2cob.Click, btnBdC3cob.Click, btnBdC4cob.Click, btnBdCPcob.Click, btnKnC1cob.Click, btnKnC2cob.Click, btnKnC3cob.Click, btnKnC4cob.Click, btnKnCPcob.Click
        ' A failed CByte or CUShort conversion does not end the handler. Execution goes on, so
        ' reanudarTimers and frm.Dispose still run after detenerTimers.
        On Error Resume Next    'Para pillar los errores de conversión
        Dim btn As Button
        Dim valorString1 As String
        Dim valorString2 As String
        btn = CType(sender, Button)
        'Asignar el valor anterior a un String que se pasa al formulario de cambio
        valorString1 = ""
        valorString2 = ""
        Dim frm As frmCambiaZFCB
        Dim valorNuevo As String
        Dim Prio As Boolean = False     ' no es el particular de Prio
        Dim tipo As Byte
        ' The first matching prefix wins, checked in the order Zn, Fn, Kn, Bd. The Kn buttons edit
        ' the values shown in the tbxCh boxes.
        If btn.Name.Contains("Zn") Then
            tipo = 0                  ' ZONA
            ' The suffix is read from the first capital "C" in the button name, so the prefix
            ' before the channel marker must not contain a capital "C". For example, "btnBdCPcob"
            ' gives "CP"; the lowercase "cob" is not matched.
            Select Case btn.Name.Substring(btn.Name.IndexOf("C"), 2)
                Case "C1"
                    valorString1 = Me.tbxZnC1cob.Text
                Case "C2"
                    valorString1 = Me.tbxZnC2cob.Text
                Case "C3"
                    valorString1 = Me.tbxZnC3cob.Text
                Case "C4"
                    valorString1 = Me.tbxZnC4cob.Text
                Case Else
                    valorString1 = ""
            End Select
        ElseIf btn.Name.Contains("Fn") Then
            tipo = 1                  ' FUENTE
            Select Case btn.Name.Substring(btn.Name.IndexOf("C"), 2)
                Case "C1"
                    valorString1 = Me.tbxFnC1cob.Text
                Case "C2"
                    valorString1 = Me.tbxFnC2cob.Text
                Case "C3"
                    valorString1 = Me.tbxFnC3cob.Text
                Case "C4"
                    valorString1 = Me.tbxFnC4cob.Text
                Case Else
                    valorString1 = ""
            End Select
        ElseIf btn.Name.Contains("Kn") Then
            tipo = 2                  ' CANAL
            Select Case btn.Name.Substring(btn.Name.IndexOf("C"), 2)
                Case "C1"
                    valorString1 = Me.tbxChC1cob.Text
                    valorString2 = Me.tbxBdC1cob.Text
                Case "C2"
                    valorString1 = Me.tbxChC2cob.Text
                    valorString2 = Me.tbxBdC2cob.Text
                Case "C3"
                    valorString1 = Me.tbxChC3cob.Text
                    valorString2 = Me.tbxBdC3cob.Text
                Case "C4"
                    valorString1 = Me.tbxChC4cob.Text
                    valorString2 = Me.tbxBdC4cob.Text
                ' Only the channel and bundle buttons have a "CP" variant. The priority setting
                ' has no zone or source name.
                Case "CP"    ' Only Prio Net
                    valorString1 = Me.tbxChPrioNet.Text
                    valorString2 = Me.tbxBdPrioNet.Text
                    Prio = True
                Case Else
                    valorString1 = ""
            End Select
        ElseIf btn.Name.Contains("Bd") Then
            tipo = 3                  ' BAND
            Select Case btn.Name.Substring(btn.Name.IndexOf("C"), 2)
                Case "C1"
                    valorString1 = Me.tbxBdC1cob.Text
                    valorString2 = Me.tbxChC1cob.Text
                Case "C2"
                    valorString1 = Me.tbxBdC2cob.Text
                    valorString2 = Me.tbxChC2cob.Text
                Case "C3"
                    valorString1 = Me.tbxBdC3cob.Text
                    valorString2 = Me.tbxChC3cob.Text
                Case "C4"
                    valorString1 = Me.tbxBdC4cob.Text
                    valorString2 = Me.tbxChC4cob.Text
                Case "CP"    ' Only Prio Net
                    valorString1 = Me.tbxBdPrioNet.Text
                    valorString2 = Me.tbxChPrioNet.Text
                    Prio = True
                Case Else
                    valorString1 = ""
            End Select
        End If

        ' btn.Tag must convert to a Byte. It is the channel index passed to the dialog and to the
        ' set calls. The priority buttons (Tag "P") have no channel and pass 0 to the dialog.
        frm = New frmCambiaZFCB(tipo, If(Prio, 0, CByte(btn.Tag)), valorString1)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            valorNuevo = CStr(frm.valor)
            ' Every write sits between detenerTimers and reanudarTimers. Any new branch must stay
            ' inside that pair.
            detenerTimers()
            If tipo = 0 Then       ' ZONA
                ' A return value of 2 means the name was rejected as too long. Other values show
                ' no message.
                If stvActiva.equipo.set_CobraNet_Nombre_Zona(CByte(btn.Tag), valorNuevo) = STV_DLL.STV.STV_ERR_PARAM Then
                    MsgBox(rm.GetString("ZoneNameTooLong", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", CultureInfo.CurrentCulture))
                End If
            ElseIf tipo = 1 Then   ' FUENTE
                If stvActiva.equipo.set_CobraNet_Nombre_Fuente(CByte(btn.Tag), valorNuevo) = STV_DLL.STV.STV_ERR_PARAM Then
                    MsgBox(rm.GetString("SourceNameTooLong", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", CultureInfo.CurrentCulture))
                End If
            ElseIf tipo = 2 Then   ' CANAL
                'Como lo de prioNet es diferente, llamo a una de estas funciones o a la otra...
                If Prio Then
                    ' The priority setting takes no channel index, only (bundle, channel).
                    If stvActiva.equipo.set_Amp_CobraNet_Prio(CUShort(valorString2), CByte(valorNuevo)) = STV_DLL.STV.STV_ERR_PARAM Then
                        MsgBox(rm.GetString("InvalidValue", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", CultureInfo.CurrentCulture))
                    End If
                Else
                    ' set_CobraNet takes (index, bundle as UShort, channel as Byte). Here the new
                    ' channel comes from the dialog and the bundle from its text box. For example,
                    ' channel 3 with bundle box "250" calls set_CobraNet(Tag, 250, 3).
                    If stvActiva.equipo.set_CobraNet(CByte(btn.Tag), CUShort(valorString2), CByte(valorNuevo)) = STV_DLL.STV.STV_ERR_PARAM Then
                        MsgBox(rm.GetString("InvalidValue", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", CultureInfo.CurrentCulture))
                    End If
                End If
            ElseIf tipo = 3 Then   ' BAND
                'Como lo de prioNet es diferente, llamo a una de estas funciones o a la otra...
                If Prio Then
                    If stvActiva.equipo.set_Amp_CobraNet_Prio(CUShort(valorNuevo), CByte(valorString2)) = STV_DLL.STV.STV_ERR_PARAM Then
                        MsgBox(rm.GetString("InvalidValue", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", CultureInfo.CurrentCulture))
                    End If
                Else
                    ' Same argument order as the channel case, but here the dialog supplies the
                    ' bundle and the text box supplies the channel.
                    If stvActiva.equipo.set_CobraNet(CByte(btn.Tag), CUShort(valorNuevo), CByte(valorString2)) = STV_DLL.STV.STV_ERR_PARAM Then
                        MsgBox(rm.GetString("InvalidValue", CultureInfo.CurrentCulture), MsgBoxStyle.Exclamation, rm.GetString("MsgBoxError", CultureInfo.CurrentCulture))
                    End If
                End If
            End If
            reanudarTimers()
        End If
        ' The dialog is disposed whether it was accepted or cancelled.
        frm.Dispose()
        frm = Nothing
    End Sub


    '------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------
    'Cambiar el método de activar/desactivar Prio Net
    '------------------------------------------------------------------------------------------------------------
    Private Sub cbxPrioNEThab_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxPrioNEThab.CheckedChanged
        On Error Resume Next
        ' The change is sent only while Automatico is True, and only when rbDigital is checked.
        ' The timers are still paused and resumed even when nothing is sent.
        If Not Automatico Then
            Exit Sub
        End If
        detenerTimers()
        If rbDigital.Checked Then
            stvActiva.equipo.set_Amp_Mode_Enable_CobraNet_Prio(cbxPrioNEThab.Checked)
        End If
        reanudarTimers()
    End Sub

    Private Sub btBorraIncidencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBorraIncidencias.Click
        ' This clears both the active unit's stored list and the list on screen, so the log does
        ' not come back when the unit is selected again.
        stvActiva.incidencias.Items.Clear()
        lstIncidencias.Items.Clear()
    End Sub

    ''' <summary>
    ''' Rutina que se ejecuta con un timer y que comprueba qué STV están activos en la 
    ''' conexión TCP/IP de Control STV (para el actualizador de firmware). También se usa para
    ''' actualizar los datos del grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub comprobarConectados()
        ' An exception on any row ends this pass for the remaining rows, with no message shown.
        Try
            Dim i As Integer
            Dim fila As DataGridViewRow
            Dim equipo As sEquipo
            For i = 0 To dgvEquipos.RowCount - 1
                fila = dgvEquipos.Rows(i)
                ' Cells(0).Value is the key into equipos. Each row must hold a key that exists in
                ' that collection.
                equipo = CType(equipos.Item(fila.Cells(0).Value), sEquipo)
                ' A unit counts as connected only when both the asynchronous and the synchronous
                ' links are up. And evaluates both properties.
                If equipo.equipo.Asinc_Connect And equipo.equipo.Sinc_Connect Then
                    'Si no estaba conectado antes, lo reseteo todo y pongo la info del STV. Si ya lo estaba,
                    'solo cargo la info que vuelca del STV
                    If String.Compare(CType(fila.Cells(3).Tag, String), "off") = 0 Then     'No estaba conectado
                        ' Inserting at index 0 keeps the newest event at the top of the list.
                        equipo.incidencias.Items.Insert(0, Date.Now.ToString() & " -> " & rm.GetString("STVeventCon", CultureInfo.CurrentCulture))
                    End If
                    If equipo.equipo.Info.Power_On Then
                        fila.Cells(3).Value = My.Resources.stv_on
                        fila.Cells(3).Tag = "on"
                    Else
                        fila.Cells(3).Value = My.Resources.stv_standby
                        fila.Cells(3).Tag = "standby"
                    End If
                    fila.Cells(2).Value = equipo.equipo.Info.Version
                    ' The model name joins the channel count, the per-channel power and "00". For
                    ' example, 4 and 5 give "STV-4500".
                    fila.Cells(1).Value = "STV-" & equipo.equipo.Info.num_canales & equipo.equipo.Info.pot_canal & "00"
                    fila.Cells(4).Value = equipo.equipo.Info.Hay_Logo
                Else        'No está conectado
                    ' A row whose Tag was never set compares unequal to "off". If that unit is
                    ' offline on the first pass, a disconnect event is logged without a prior
                    ' connect.
                    If String.Compare(CType(fila.Cells(3).Tag, String), "off") <> 0 Then     'Antes estaba conectado
                        equipo.incidencias.Items.Insert(0, Date.Now.ToString() & " -> " & rm.GetString("STVeventDisc", CultureInfo.CurrentCulture))
                    End If
                    fila.Cells(3).Value = My.Resources.stv_off
                    fila.Cells(3).Tag = "off"
                End If
            Next i
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
