<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSensadoFuente
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposing the container also disposes tmrSensado, because that timer was created
            ' with Me.components; the controls themselves are disposed by the base form through
            ' its Controls collection.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed if disposing the component
            ' container throws.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSensadoFuente))
        Me.lblEstado = New System.Windows.Forms.Label
        Me.btnActivar = New System.Windows.Forms.Button
        Me.btnFinalizar = New System.Windows.Forms.Button
        Me.tmrSensado = New System.Windows.Forms.Timer(Me.components)
        Me.btnReset = New System.Windows.Forms.Button
        Me.lbxEquipos = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn230I = New System.Windows.Forms.Button
        Me.btn230V = New System.Windows.Forms.Button
        Me.btn12Vn = New System.Windows.Forms.Button
        Me.btn12Vp = New System.Windows.Forms.Button
        Me.btn12V = New System.Windows.Forms.Button
        Me.btn75VDn = New System.Windows.Forms.Button
        Me.btn75VIn = New System.Windows.Forms.Button
        Me.btnAnalisis = New System.Windows.Forms.Button
        Me.btn75VDp = New System.Windows.Forms.Button
        Me.btn75VD = New System.Windows.Forms.Button
        Me.btn75VIp = New System.Windows.Forms.Button
        Me.btn75VI = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnVolver = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEstado
        '
        resources.ApplyResources(Me.lblEstado, "lblEstado")
        Me.lblEstado.BackColor = System.Drawing.SystemColors.Control
        Me.lblEstado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEstado.Name = "lblEstado"
        '
        'btnActivar
        '
        resources.ApplyResources(Me.btnActivar, "btnActivar")
        Me.btnActivar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnActivar.Name = "btnActivar"
        Me.btnActivar.UseVisualStyleBackColor = False
        '
        'btnFinalizar
        '
        resources.ApplyResources(Me.btnFinalizar, "btnFinalizar")
        Me.btnFinalizar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFinalizar.Name = "btnFinalizar"
        Me.btnFinalizar.UseVisualStyleBackColor = False
        '
        'tmrSensado
        '
        Me.tmrSensado.Interval = 1
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReset.Name = "btnReset"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'lbxEquipos
        '
        resources.ApplyResources(Me.lbxEquipos, "lbxEquipos")
        Me.lbxEquipos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbxEquipos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbxEquipos.FormattingEnabled = True
        Me.lbxEquipos.Name = "lbxEquipos"
        Me.lbxEquipos.Sorted = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btn230I)
        Me.GroupBox1.Controls.Add(Me.btn230V)
        Me.GroupBox1.Controls.Add(Me.btn12Vn)
        Me.GroupBox1.Controls.Add(Me.btn12Vp)
        Me.GroupBox1.Controls.Add(Me.btn12V)
        Me.GroupBox1.Controls.Add(Me.btn75VDn)
        Me.GroupBox1.Controls.Add(Me.btn75VIn)
        Me.GroupBox1.Controls.Add(Me.btnAnalisis)
        Me.GroupBox1.Controls.Add(Me.btn75VDp)
        Me.GroupBox1.Controls.Add(Me.btn75VD)
        Me.GroupBox1.Controls.Add(Me.btn75VIp)
        Me.GroupBox1.Controls.Add(Me.btn75VI)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btn230I
        '
        resources.ApplyResources(Me.btn230I, "btn230I")
        Me.btn230I.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn230I.Name = "btn230I"
        Me.btn230I.UseVisualStyleBackColor = False
        '
        'btn230V
        '
        resources.ApplyResources(Me.btn230V, "btn230V")
        Me.btn230V.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn230V.Name = "btn230V"
        Me.btn230V.UseVisualStyleBackColor = False
        '
        'btn12Vn
        '
        resources.ApplyResources(Me.btn12Vn, "btn12Vn")
        Me.btn12Vn.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn12Vn.Name = "btn12Vn"
        Me.btn12Vn.UseVisualStyleBackColor = False
        '
        'btn12Vp
        '
        resources.ApplyResources(Me.btn12Vp, "btn12Vp")
        Me.btn12Vp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn12Vp.Name = "btn12Vp"
        Me.btn12Vp.UseVisualStyleBackColor = False
        '
        'btn12V
        '
        resources.ApplyResources(Me.btn12V, "btn12V")
        Me.btn12V.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn12V.Name = "btn12V"
        Me.btn12V.UseVisualStyleBackColor = False
        '
        'btn75VDn
        '
        resources.ApplyResources(Me.btn75VDn, "btn75VDn")
        Me.btn75VDn.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn75VDn.Name = "btn75VDn"
        Me.btn75VDn.UseVisualStyleBackColor = False
        '
        'btn75VIn
        '
        resources.ApplyResources(Me.btn75VIn, "btn75VIn")
        Me.btn75VIn.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn75VIn.Name = "btn75VIn"
        Me.btn75VIn.UseVisualStyleBackColor = False
        '
        'btnAnalisis
        '
        resources.ApplyResources(Me.btnAnalisis, "btnAnalisis")
        Me.btnAnalisis.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAnalisis.Name = "btnAnalisis"
        Me.btnAnalisis.UseVisualStyleBackColor = False
        '
        'btn75VDp
        '
        resources.ApplyResources(Me.btn75VDp, "btn75VDp")
        Me.btn75VDp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn75VDp.Name = "btn75VDp"
        Me.btn75VDp.UseVisualStyleBackColor = False
        '
        'btn75VD
        '
        resources.ApplyResources(Me.btn75VD, "btn75VD")
        Me.btn75VD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn75VD.Name = "btn75VD"
        Me.btn75VD.UseVisualStyleBackColor = False
        '
        'btn75VIp
        '
        resources.ApplyResources(Me.btn75VIp, "btn75VIp")
        Me.btn75VIp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn75VIp.Name = "btn75VIp"
        Me.btn75VIp.UseVisualStyleBackColor = False
        '
        'btn75VI
        '
        resources.ApplyResources(Me.btn75VI, "btn75VI")
        Me.btn75VI.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn75VI.Name = "btn75VI"
        Me.btn75VI.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'btnVolver
        '
        resources.ApplyResources(Me.btnVolver, "btnVolver")
        Me.btnVolver.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnVolver.Name = "btnVolver"
        Me.btnVolver.UseVisualStyleBackColor = False
        '
        'frmSensadoFuente
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.btnVolver)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbxEquipos)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnFinalizar)
        Me.Controls.Add(Me.btnActivar)
        Me.Controls.Add(Me.lblEstado)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSensadoFuente"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents btnActivar As System.Windows.Forms.Button
    Friend WithEvents btnFinalizar As System.Windows.Forms.Button
    ''' <summary>
    ''' InitializeComponent sets Interval to 1 but never sets Enabled, so the timer starts stopped.
    ''' Its Tick events run on the UI thread, between other form events and never at the same time
    ''' as them.
    ''' </summary>
    Friend WithEvents tmrSensado As System.Windows.Forms.Timer
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents lbxEquipos As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn230I As System.Windows.Forms.Button
    Friend WithEvents btn230V As System.Windows.Forms.Button
    Friend WithEvents btn12Vn As System.Windows.Forms.Button
    Friend WithEvents btn12Vp As System.Windows.Forms.Button
    Friend WithEvents btn12V As System.Windows.Forms.Button
    Friend WithEvents btn75VDn As System.Windows.Forms.Button
    Friend WithEvents btn75VIn As System.Windows.Forms.Button
    Friend WithEvents btnAnalisis As System.Windows.Forms.Button
    Friend WithEvents btn75VDp As System.Windows.Forms.Button
    Friend WithEvents btn75VD As System.Windows.Forms.Button
    Friend WithEvents btn75VIp As System.Windows.Forms.Button
    Friend WithEvents btn75VI As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnVolver As System.Windows.Forms.Button

    ''' <summary>
    ''' VB sizes arrays by upper bound, so this holds 256 flags, indexes 0 through 255.
    ''' </summary>
    Private STV_Conectados(255) As Boolean
    ''' <summary>
    ''' This is the same object the constructor received, not a copy.
    ''' </summary>
    Private equipos As Collection
    Private OO_ServiceManager As Object
    Private OO_Desktop As Object
    ''' <summary>
    ''' This is created empty in New, so it is never Nothing after construction. The other OO_
    ''' fields stay Nothing until something assigns them, and because they are declared As Object,
    ''' members called on them are resolved at run time.
    ''' </summary>
    Private OO_Documents As Collection
    Private OO_Hoja As Object
    Private OO_Seleccion As Object
    Private OO_Filas As Object
    Private OO_Fila As Object
    Private OO_Columnas As Object
    Private OO_Columna As Object
    Private Linea As Integer

    ''' <summary>
    ''' The resource manager looks up the base name "ControlSTV.Textos" in this form's assembly.
    ''' Unless a culture is passed, each lookup uses the current UI culture.
    ''' </summary>
    Private rm As Resources.ResourceManager = New Resources.ResourceManager("ControlSTV.Textos", GetType(frmSensadoFuente).Assembly)   'Necesario para poder utilizar el archivo de recursos

#Region "Codigo auxiliar"

    ''' <summary>
    ''' The caller's collection is kept by reference, so later changes to it show in equipos but not
    ''' in the list box.
    ''' </summary>
    Public Sub New(ByVal eqs As Collection)

        ' Llamada requerida por el Diseñador de windows forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.equipos = eqs
        Me.OO_Documents = New Collection
        Dim eq As frmControlSTV.sEquipo
        ' Every item in the collection must be a frmControlSTV.sEquipo, or the loop fails with a
        ' cast error.
        For Each eq In equipos
            lbxEquipos.Items.Add(eq.ip)
        Next
    End Sub

#End Region

End Class
