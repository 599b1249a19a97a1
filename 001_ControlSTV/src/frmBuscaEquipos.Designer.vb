<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscaEquipos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents cmdInicia As System.Windows.Forms.Button
    Friend WithEvents cmdCancela As System.Windows.Forms.Button
    Friend WithEvents txtIpInicio As System.Windows.Forms.TextBox
    Friend WithEvents txtIpFin As System.Windows.Forms.TextBox
    Friend WithEvents grpListado As System.Windows.Forms.GroupBox
    Friend WithEvents dbListadoEquipos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscaEquipos))
        Me.cmdInicia = New System.Windows.Forms.Button()
        Me.cmdCancela = New System.Windows.Forms.Button()
        Me.txtIpInicio = New System.Windows.Forms.TextBox()
        Me.txtIpFin = New System.Windows.Forms.TextBox()
        Me.grpListado = New System.Windows.Forms.GroupBox()
        Me.cmdExporta = New System.Windows.Forms.Button()
        Me.dbListadoEquipos = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.seleccionado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpListado.SuspendLayout()
        CType(Me.dbListadoEquipos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdInicia
        '
        resources.ApplyResources(Me.cmdInicia, "cmdInicia")
        Me.cmdInicia.Name = "cmdInicia"
        Me.cmdInicia.UseVisualStyleBackColor = True
        '
        'cmdCancela
        '
        resources.ApplyResources(Me.cmdCancela, "cmdCancela")
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.UseVisualStyleBackColor = True
        '
        'txtIpInicio
        '
        resources.ApplyResources(Me.txtIpInicio, "txtIpInicio")
        Me.txtIpInicio.Name = "txtIpInicio"
        '
        'txtIpFin
        '
        resources.ApplyResources(Me.txtIpFin, "txtIpFin")
        Me.txtIpFin.Name = "txtIpFin"
        '
        'grpListado
        '
        resources.ApplyResources(Me.grpListado, "grpListado")
        Me.grpListado.Controls.Add(Me.cmdExporta)
        Me.grpListado.Controls.Add(Me.dbListadoEquipos)
        Me.grpListado.Name = "grpListado"
        Me.grpListado.TabStop = False
        '
        'cmdExporta
        '
        resources.ApplyResources(Me.cmdExporta, "cmdExporta")
        Me.cmdExporta.Name = "cmdExporta"
        Me.cmdExporta.UseVisualStyleBackColor = True
        '
        'dbListadoEquipos
        '
        resources.ApplyResources(Me.dbListadoEquipos, "dbListadoEquipos")
        Me.dbListadoEquipos.AllowUserToAddRows = False
        Me.dbListadoEquipos.AllowUserToDeleteRows = False
        Me.dbListadoEquipos.AllowUserToResizeColumns = False
        Me.dbListadoEquipos.AllowUserToResizeRows = False
        Me.dbListadoEquipos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbListadoEquipos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.seleccionado, Me.ip, Me.version})
        Me.dbListadoEquipos.Name = "dbListadoEquipos"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'seleccionado
        '
        resources.ApplyResources(Me.seleccionado, "seleccionado")
        Me.seleccionado.Name = "seleccionado"
        '
        'ip
        '
        resources.ApplyResources(Me.ip, "ip")
        Me.ip.Name = "ip"
        Me.ip.ReadOnly = True
        Me.ip.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'version
        '
        resources.ApplyResources(Me.version, "version")
        Me.version.Name = "version"
        Me.version.ReadOnly = True
        '
        'frmBuscaEquipos
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpListado)
        Me.Controls.Add(Me.txtIpFin)
        Me.Controls.Add(Me.txtIpInicio)
        Me.Controls.Add(Me.cmdCancela)
        Me.Controls.Add(Me.cmdInicia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuscaEquipos"
        Me.ShowInTaskbar = False
        Me.grpListado.ResumeLayout(False)
        CType(Me.dbListadoEquipos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdExporta As System.Windows.Forms.Button
    Friend WithEvents seleccionado As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents version As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
