<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambiaZFCB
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
    Friend WithEvents btnAceptarZFCB As System.Windows.Forms.Button
    Friend WithEvents btnCancelarZFCB As System.Windows.Forms.Button
    Friend WithEvents tbxValorZFCB As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambiaZFCB))
        Me.btnAceptarZFCB = New System.Windows.Forms.Button()
        Me.btnCancelarZFCB = New System.Windows.Forms.Button()
        Me.tbxValorZFCB = New System.Windows.Forms.TextBox()
        Me.lblAccion = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnAceptarZFCB
        '
        resources.ApplyResources(Me.btnAceptarZFCB, "btnAceptarZFCB")
        Me.btnAceptarZFCB.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAceptarZFCB.Name = "btnAceptarZFCB"
        Me.btnAceptarZFCB.Tag = "1"
        Me.btnAceptarZFCB.UseVisualStyleBackColor = False
        '
        'btnCancelarZFCB
        '
        resources.ApplyResources(Me.btnCancelarZFCB, "btnCancelarZFCB")
        Me.btnCancelarZFCB.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancelarZFCB.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelarZFCB.Name = "btnCancelarZFCB"
        Me.btnCancelarZFCB.Tag = "1"
        Me.btnCancelarZFCB.UseVisualStyleBackColor = False
        '
        'tbxValorZFCB
        '
        resources.ApplyResources(Me.tbxValorZFCB, "tbxValorZFCB")
        Me.tbxValorZFCB.BackColor = System.Drawing.SystemColors.Window
        Me.tbxValorZFCB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxValorZFCB.Name = "tbxValorZFCB"
        '
        'lblAccion
        '
        resources.ApplyResources(Me.lblAccion, "lblAccion")
        Me.lblAccion.Name = "lblAccion"
        '
        'frmCambiaZFCB
        '
        Me.AcceptButton = Me.btnAceptarZFCB
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelarZFCB
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAccion)
        Me.Controls.Add(Me.tbxValorZFCB)
        Me.Controls.Add(Me.btnCancelarZFCB)
        Me.Controls.Add(Me.btnAceptarZFCB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambiaZFCB"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAccion As System.Windows.Forms.Label
End Class
