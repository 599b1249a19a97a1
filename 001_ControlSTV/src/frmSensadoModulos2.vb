' Holds the designer-declared part of a Windows Forms form and its form-level state. Its controls
' are a polling timer, IP and equipment text boxes, two module radio buttons, and a tab control
' whose pages hold a data grid and five charts. The state is an STV object from STV_DLL with its
' equipment, IP and module values, untyped spreadsheet handles, and a line counter for file
' recording. Dispose frees the designer's component container before handing off to the base form.
Imports STV_DLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSensadoModulos2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own handle is still released.
        Try
            ' disposing is False when called from the finalizer, where other managed objects must
            ' not be touched; components stays Nothing if the designer added no container-owned
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls, and
    ''' assigning a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents tmrPregunta As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbxIP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbxEquipo As System.Windows.Forms.TextBox
    Friend WithEvents rbtMod1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMod2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnVolver As System.Windows.Forms.Button
    Friend WithEvents tpSensadoMods As System.Windows.Forms.TabControl
    Friend WithEvents tpDatos As System.Windows.Forms.TabPage
    Friend WithEvents tpTensionesC1 As System.Windows.Forms.TabPage
    Friend WithEvents tpTensionesC2 As System.Windows.Forms.TabPage
    Friend WithEvents tpIntensidadesC1 As System.Windows.Forms.TabPage
    Friend WithEvents tpIntensidadesC2 As System.Windows.Forms.TabPage
    Friend WithEvents tpTodos As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart5 As System.Windows.Forms.DataVisualization.Charting.Chart
    ''' <summary>
    ''' These ten grid columns all end in _C1, and each is a field so code can address it by name.
    ''' </summary>
    Friend WithEvents Vp_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ip_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLIPp_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vn_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents In_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLIPn_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents V_VPP_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents I_VPP_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DC_C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUM_E_RMS_C1 As System.Windows.Forms.DataGridViewTextBoxColumn

    '******************************************************************************
    '********            DECLARACION DE VARIABLES GLOBALES DEL FORMULARIO     *****
    '******************************************************************************

    'Variables dedicadas a la clase para comunicarse con el SENSOR
    Private STV As STV_DLL.STV
    Private stv_equipo As String     'Variable para almacenar los datos enviados al dispositivo
    Private stv_ip As String     'Variable para almacenar los datos enviados al dispositivo
    ''' <summary>
    ''' A Byte holds only 0 to 255, so a larger module count would overflow on assignment.
    ''' </summary>
    Private stv_modulos As Byte

    'Variable Hoja de Calculo 
    Private OO_ServiceManager, OO_Desktop, OO_Document, OO_Hoja As Object, OO_Seleccion As Object
    ''' <summary>
    ''' Because these are typed As Object, member calls on them bind late, so a wrong member name
    ''' fails only at run time and compiles only with Option Strict Off.
    ''' </summary>
    Private OO_Filas As Object, OO_Fila As Object, OO_Columnas As Object, OO_Columna As Object

    'Variable Control Grabacion en fichero
    Private Linea As Integer

End Class
