' Declares part of a Windows Forms window: designer-style disposal of its component container,
' grid and filter controls declared WithEvents, one STV instance, two status flags, and a
' constructor that builds the controls.
Imports System.Threading
Imports STV_DLL.STV
Imports STV_DLL.Clases

Imports System.IO.File
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Globalization.CultureInfo
Imports STV_DLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure base disposal still runs if disposing the container throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched;
            ' components stays Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls' events.
    ''' </summary>
    Friend WithEvents btnCollapseAll As Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents IP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Equipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Firmware As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fuente As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents lblGainFilter1 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents nudEnableFilter1 As NumericUpDown
    Friend WithEvents Label39 As Label
    Friend WithEvents tkbGainFilter1 As TrackBar
    Friend WithEvents Label38 As Label
    Friend WithEvents nudFreqFilter1 As NumericUpDown
    Friend WithEvents Label37 As Label

    ''' <summary>
    ''' Field initializers run before the constructor body, so this instance exists before
    ''' InitializeComponent.
    ''' </summary>
    Dim etapa As New STV
    Dim Automatico As Boolean = False 'control de actualizacion automatica del equipo
    Dim Conectado As Boolean = False 'control de status de conexión

    ''' <summary>
    ''' Control fields stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
