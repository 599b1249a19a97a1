<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSensadoModulos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSensadoModulos))
        Me.btIniciar = New System.Windows.Forms.Button
        Me.btParar = New System.Windows.Forms.Button
        Me.lblConectado = New System.Windows.Forms.Label
        Me.tmrConexion = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPregunta = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbxIP = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbxEquipo = New System.Windows.Forms.TextBox
        Me.rbtMod1 = New System.Windows.Forms.RadioButton
        Me.rbtMod2 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAnalisis = New System.Windows.Forms.Button
        Me.btnTodos = New System.Windows.Forms.Button
        Me.btnIC2 = New System.Windows.Forms.Button
        Me.btnIC1 = New System.Windows.Forms.Button
        Me.btnTC2 = New System.Windows.Forms.Button
        Me.btnTC1 = New System.Windows.Forms.Button
        Me.btnVolver = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btIniciar
        '
        resources.ApplyResources(Me.btIniciar, "btIniciar")
        Me.btIniciar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btIniciar.Name = "btIniciar"
        Me.btIniciar.UseVisualStyleBackColor = False
        '
        'btParar
        '
        resources.ApplyResources(Me.btParar, "btParar")
        Me.btParar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btParar.Name = "btParar"
        Me.btParar.UseVisualStyleBackColor = False
        '
        'lblConectado
        '
        resources.ApplyResources(Me.lblConectado, "lblConectado")
        Me.lblConectado.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblConectado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConectado.ForeColor = System.Drawing.Color.White
        Me.lblConectado.Name = "lblConectado"
        '
        'tmrConexion
        '
        Me.tmrConexion.Enabled = True
        Me.tmrConexion.Interval = 500
        '
        'tmrPregunta
        '
        Me.tmrPregunta.Interval = 1
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'tbxIP
        '
        resources.ApplyResources(Me.tbxIP, "tbxIP")
        Me.tbxIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxIP.Name = "tbxIP"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'tbxEquipo
        '
        resources.ApplyResources(Me.tbxEquipo, "tbxEquipo")
        Me.tbxEquipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxEquipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxEquipo.Name = "tbxEquipo"
        '
        'rbtMod1
        '
        resources.ApplyResources(Me.rbtMod1, "rbtMod1")
        Me.rbtMod1.Checked = True
        Me.rbtMod1.Name = "rbtMod1"
        Me.rbtMod1.TabStop = True
        Me.rbtMod1.UseVisualStyleBackColor = True
        '
        'rbtMod2
        '
        resources.ApplyResources(Me.rbtMod2, "rbtMod2")
        Me.rbtMod2.Name = "rbtMod2"
        Me.rbtMod2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btnAnalisis)
        Me.GroupBox1.Controls.Add(Me.btnTodos)
        Me.GroupBox1.Controls.Add(Me.btnIC2)
        Me.GroupBox1.Controls.Add(Me.btnIC1)
        Me.GroupBox1.Controls.Add(Me.btnTC2)
        Me.GroupBox1.Controls.Add(Me.btnTC1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnAnalisis
        '
        resources.ApplyResources(Me.btnAnalisis, "btnAnalisis")
        Me.btnAnalisis.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAnalisis.Name = "btnAnalisis"
        Me.btnAnalisis.UseVisualStyleBackColor = False
        '
        'btnTodos
        '
        resources.ApplyResources(Me.btnTodos, "btnTodos")
        Me.btnTodos.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnTodos.Name = "btnTodos"
        Me.btnTodos.UseVisualStyleBackColor = False
        '
        'btnIC2
        '
        resources.ApplyResources(Me.btnIC2, "btnIC2")
        Me.btnIC2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnIC2.Name = "btnIC2"
        Me.btnIC2.UseVisualStyleBackColor = False
        '
        'btnIC1
        '
        resources.ApplyResources(Me.btnIC1, "btnIC1")
        Me.btnIC1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnIC1.Name = "btnIC1"
        Me.btnIC1.UseVisualStyleBackColor = False
        '
        'btnTC2
        '
        resources.ApplyResources(Me.btnTC2, "btnTC2")
        Me.btnTC2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnTC2.Name = "btnTC2"
        Me.btnTC2.UseVisualStyleBackColor = False
        '
        'btnTC1
        '
        resources.ApplyResources(Me.btnTC1, "btnTC1")
        Me.btnTC1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnTC1.Name = "btnTC1"
        Me.btnTC1.UseVisualStyleBackColor = False
        '
        'btnVolver
        '
        resources.ApplyResources(Me.btnVolver, "btnVolver")
        Me.btnVolver.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnVolver.Name = "btnVolver"
        Me.btnVolver.UseVisualStyleBackColor = False
        '
        'frmSensadoModulos
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = False
        Me.Controls.Add(Me.btnVolver)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rbtMod2)
        Me.Controls.Add(Me.rbtMod1)
        Me.Controls.Add(Me.tbxEquipo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbxIP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblConectado)
        Me.Controls.Add(Me.btParar)
        Me.Controls.Add(Me.btIniciar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSensadoModulos"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btIniciar As System.Windows.Forms.Button
    Friend WithEvents btParar As System.Windows.Forms.Button
    Friend WithEvents lblConectado As System.Windows.Forms.Label
    Friend WithEvents tmrConexion As System.Windows.Forms.Timer
    Friend WithEvents tmrPregunta As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbxIP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbxEquipo As System.Windows.Forms.TextBox
    Friend WithEvents rbtMod1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMod2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTC1 As System.Windows.Forms.Button
    Friend WithEvents btnTC2 As System.Windows.Forms.Button
    Friend WithEvents btnTodos As System.Windows.Forms.Button
    Friend WithEvents btnIC2 As System.Windows.Forms.Button
    Friend WithEvents btnIC1 As System.Windows.Forms.Button
    Friend WithEvents btnAnalisis As System.Windows.Forms.Button
    Friend WithEvents btnVolver As System.Windows.Forms.Button

End Class
