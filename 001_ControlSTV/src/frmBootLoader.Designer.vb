<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBootLoader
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBootLoader))
        Me.fldRuta = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnCarga = New System.Windows.Forms.Button()
        Me.grbPathArchivos = New System.Windows.Forms.GroupBox()
        Me.ckLst = New System.Windows.Forms.CheckedListBox()
        Me.lblRuta = New System.Windows.Forms.Label()
        Me.lblBinarios = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dbEquipos = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.grbAcciones = New System.Windows.Forms.GroupBox()
        Me.cmdCancelarActualizacion = New System.Windows.Forms.Button()
        Me.cmdBorraEquipos = New System.Windows.Forms.Button()
        Me.cmdEliminaEquipo = New System.Windows.Forms.Button()
        Me.cmdActualizacion = New System.Windows.Forms.Button()
        Me.cmdAgregaEquipo = New System.Windows.Forms.Button()
        Me.ip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estado = New System.Windows.Forms.DataGridViewImageColumn()
        Me.estadoText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.log = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.actualizando = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grbPathArchivos.SuspendLayout()
        CType(Me.dbEquipos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'fldRuta
        '
        resources.ApplyResources(Me.fldRuta, "fldRuta")
        '
        'btnCarga
        '
        resources.ApplyResources(Me.btnCarga, "btnCarga")
        Me.btnCarga.Name = "btnCarga"
        Me.btnCarga.UseVisualStyleBackColor = True
        '
        'grbPathArchivos
        '
        resources.ApplyResources(Me.grbPathArchivos, "grbPathArchivos")
        Me.grbPathArchivos.Controls.Add(Me.ckLst)
        Me.grbPathArchivos.Controls.Add(Me.lblRuta)
        Me.grbPathArchivos.Controls.Add(Me.btnCarga)
        Me.grbPathArchivos.Controls.Add(Me.lblBinarios)
        Me.grbPathArchivos.Name = "grbPathArchivos"
        Me.grbPathArchivos.TabStop = False
        '
        'ckLst
        '
        resources.ApplyResources(Me.ckLst, "ckLst")
        Me.ckLst.CheckOnClick = True
        Me.ckLst.FormattingEnabled = True
        Me.ckLst.Name = "ckLst"
        '
        'lblRuta
        '
        resources.ApplyResources(Me.lblRuta, "lblRuta")
        Me.lblRuta.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRuta.Name = "lblRuta"
        '
        'lblBinarios
        '
        resources.ApplyResources(Me.lblBinarios, "lblBinarios")
        Me.lblBinarios.Name = "lblBinarios"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'dbEquipos
        '
        resources.ApplyResources(Me.dbEquipos, "dbEquipos")
        Me.dbEquipos.AllowUserToAddRows = False
        Me.dbEquipos.AllowUserToDeleteRows = False
        Me.dbEquipos.AllowUserToResizeColumns = False
        Me.dbEquipos.AllowUserToResizeRows = False
        Me.dbEquipos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbEquipos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ip, Me.version, Me.estado, Me.estadoText, Me.log, Me.actualizando})
        Me.dbEquipos.Name = "dbEquipos"
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'grbAcciones
        '
        resources.ApplyResources(Me.grbAcciones, "grbAcciones")
        Me.grbAcciones.Controls.Add(Me.cmdCancelarActualizacion)
        Me.grbAcciones.Controls.Add(Me.cmdBorraEquipos)
        Me.grbAcciones.Controls.Add(Me.cmdEliminaEquipo)
        Me.grbAcciones.Controls.Add(Me.cmdActualizacion)
        Me.grbAcciones.Controls.Add(Me.cmdAgregaEquipo)
        Me.grbAcciones.Name = "grbAcciones"
        Me.grbAcciones.TabStop = False
        '
        'cmdCancelarActualizacion
        '
        resources.ApplyResources(Me.cmdCancelarActualizacion, "cmdCancelarActualizacion")
        Me.cmdCancelarActualizacion.Name = "cmdCancelarActualizacion"
        Me.cmdCancelarActualizacion.UseVisualStyleBackColor = True
        '
        'cmdBorraEquipos
        '
        resources.ApplyResources(Me.cmdBorraEquipos, "cmdBorraEquipos")
        Me.cmdBorraEquipos.Name = "cmdBorraEquipos"
        Me.cmdBorraEquipos.UseVisualStyleBackColor = True
        '
        'cmdEliminaEquipo
        '
        resources.ApplyResources(Me.cmdEliminaEquipo, "cmdEliminaEquipo")
        Me.cmdEliminaEquipo.Name = "cmdEliminaEquipo"
        Me.cmdEliminaEquipo.UseVisualStyleBackColor = True
        '
        'cmdActualizacion
        '
        resources.ApplyResources(Me.cmdActualizacion, "cmdActualizacion")
        Me.cmdActualizacion.Name = "cmdActualizacion"
        Me.cmdActualizacion.UseVisualStyleBackColor = True
        '
        'cmdAgregaEquipo
        '
        resources.ApplyResources(Me.cmdAgregaEquipo, "cmdAgregaEquipo")
        Me.cmdAgregaEquipo.Name = "cmdAgregaEquipo"
        Me.cmdAgregaEquipo.UseVisualStyleBackColor = True
        '
        'ip
        '
        resources.ApplyResources(Me.ip, "ip")
        Me.ip.Name = "ip"
        '
        'version
        '
        resources.ApplyResources(Me.version, "version")
        Me.version.Name = "version"
        '
        'estado
        '
        resources.ApplyResources(Me.estado, "estado")
        Me.estado.Name = "estado"
        Me.estado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.estado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'estadoText
        '
        resources.ApplyResources(Me.estadoText, "estadoText")
        Me.estadoText.Name = "estadoText"
        '
        'log
        '
        resources.ApplyResources(Me.log, "log")
        Me.log.Name = "log"
        '
        'actualizando
        '
        resources.ApplyResources(Me.actualizando, "actualizando")
        Me.actualizando.Name = "actualizando"
        '
        'frmBootLoader
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grbAcciones)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.dbEquipos)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.grbPathArchivos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmBootLoader"
        Me.grbPathArchivos.ResumeLayout(False)
        Me.grbPathArchivos.PerformLayout()
        CType(Me.dbEquipos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAcciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fldRuta As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnCarga As System.Windows.Forms.Button
    Friend WithEvents grbPathArchivos As System.Windows.Forms.GroupBox
    Friend WithEvents lblRuta As System.Windows.Forms.Label
    Friend WithEvents lblBinarios As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ckLst As System.Windows.Forms.CheckedListBox
    Friend WithEvents dbEquipos As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grbAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBorraEquipos As System.Windows.Forms.Button
    Friend WithEvents cmdEliminaEquipo As System.Windows.Forms.Button
    Friend WithEvents cmdActualizacion As System.Windows.Forms.Button
    Friend WithEvents cmdAgregaEquipo As System.Windows.Forms.Button
    Friend WithEvents cmdCancelarActualizacion As System.Windows.Forms.Button
    Friend WithEvents ip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents version As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents estado As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents estadoText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents log As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents actualizando As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
