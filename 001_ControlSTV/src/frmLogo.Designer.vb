<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogo))
        Me.btnCargarLogo = New System.Windows.Forms.Button()
        Me.tbxRutaLogo = New System.Windows.Forms.TextBox()
        Me.btnBuscarLogo = New System.Windows.Forms.Button()
        Me.rbtLogoTodos = New System.Windows.Forms.RadioButton()
        Me.rbtLogoSeleccionados = New System.Windows.Forms.RadioButton()
        Me.pbxLogo = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ofdLogo = New System.Windows.Forms.OpenFileDialog()
        Me.btnCancelarLogo = New System.Windows.Forms.Button()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCargarLogo
        '
        resources.ApplyResources(Me.btnCargarLogo, "btnCargarLogo")
        Me.btnCargarLogo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCargarLogo.Name = "btnCargarLogo"
        Me.btnCargarLogo.UseVisualStyleBackColor = False
        '
        'tbxRutaLogo
        '
        resources.ApplyResources(Me.tbxRutaLogo, "tbxRutaLogo")
        Me.tbxRutaLogo.BackColor = System.Drawing.SystemColors.Window
        Me.tbxRutaLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxRutaLogo.Name = "tbxRutaLogo"
        '
        'btnBuscarLogo
        '
        resources.ApplyResources(Me.btnBuscarLogo, "btnBuscarLogo")
        Me.btnBuscarLogo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBuscarLogo.Name = "btnBuscarLogo"
        Me.btnBuscarLogo.UseVisualStyleBackColor = False
        '
        'rbtLogoTodos
        '
        resources.ApplyResources(Me.rbtLogoTodos, "rbtLogoTodos")
        Me.rbtLogoTodos.Checked = True
        Me.rbtLogoTodos.Name = "rbtLogoTodos"
        Me.rbtLogoTodos.TabStop = True
        Me.rbtLogoTodos.UseVisualStyleBackColor = True
        '
        'rbtLogoSeleccionados
        '
        resources.ApplyResources(Me.rbtLogoSeleccionados, "rbtLogoSeleccionados")
        Me.rbtLogoSeleccionados.Name = "rbtLogoSeleccionados"
        Me.rbtLogoSeleccionados.UseVisualStyleBackColor = True
        '
        'pbxLogo
        '
        resources.ApplyResources(Me.pbxLogo, "pbxLogo")
        Me.pbxLogo.BackColor = System.Drawing.Color.Black
        Me.pbxLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxLogo.Image = Global.ControlSTV.My.Resources.Resources.prohibido
        Me.pbxLogo.InitialImage = Global.ControlSTV.My.Resources.Resources.prohibido
        Me.pbxLogo.Name = "pbxLogo"
        Me.pbxLogo.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ofdLogo
        '
        Me.ofdLogo.FileName = "OpenFileDialog2"
        resources.ApplyResources(Me.ofdLogo, "ofdLogo")
        '
        'btnCancelarLogo
        '
        resources.ApplyResources(Me.btnCancelarLogo, "btnCancelarLogo")
        Me.btnCancelarLogo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancelarLogo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelarLogo.Name = "btnCancelarLogo"
        Me.btnCancelarLogo.Tag = "1"
        Me.btnCancelarLogo.UseVisualStyleBackColor = False
        '
        'frmLogo
        '
        Me.AcceptButton = Me.btnCargarLogo
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelarLogo
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancelarLogo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pbxLogo)
        Me.Controls.Add(Me.rbtLogoSeleccionados)
        Me.Controls.Add(Me.rbtLogoTodos)
        Me.Controls.Add(Me.btnCargarLogo)
        Me.Controls.Add(Me.tbxRutaLogo)
        Me.Controls.Add(Me.btnBuscarLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogo"
        Me.ShowInTaskbar = False
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCargarLogo As System.Windows.Forms.Button
    Friend WithEvents tbxRutaLogo As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarLogo As System.Windows.Forms.Button
    Friend WithEvents rbtLogoTodos As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLogoSeleccionados As System.Windows.Forms.RadioButton
    Friend WithEvents pbxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ofdLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCancelarLogo As System.Windows.Forms.Button
End Class
