Partial Class frmSensadoModulos2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar mediante el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSensadoModulos2))
        Me.btIniciar = New System.Windows.Forms.Button()
        Me.btParar = New System.Windows.Forms.Button()
        Me.lblConectado = New System.Windows.Forms.Label()
        Me.tmrConexion = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPregunta = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxIP = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbxEquipo = New System.Windows.Forms.TextBox()
        Me.rbtMod1 = New System.Windows.Forms.RadioButton()
        Me.rbtMod2 = New System.Windows.Forms.RadioButton()
        Me.btnVolver = New System.Windows.Forms.Button()
        Me.tpSensadoMods = New System.Windows.Forms.TabControl()
        Me.tpDatos = New System.Windows.Forms.TabPage()
        Me.tpTensionesC1 = New System.Windows.Forms.TabPage()
        Me.tpTensionesC2 = New System.Windows.Forms.TabPage()
        Me.tpIntensidadesC1 = New System.Windows.Forms.TabPage()
        Me.tpIntensidadesC2 = New System.Windows.Forms.TabPage()
        Me.tpTodos = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Vp_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ip_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLIPp_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vn_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.In_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLIPn_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V_VPP_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.I_VPP_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DC_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VUM_E_RMS_C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpSensadoMods.SuspendLayout()
        Me.tpDatos.SuspendLayout()
        Me.tpTensionesC1.SuspendLayout()
        Me.tpTensionesC2.SuspendLayout()
        Me.tpIntensidadesC1.SuspendLayout()
        Me.tpIntensidadesC2.SuspendLayout()
        Me.tpTodos.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btIniciar
        '
        Me.btIniciar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btIniciar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btIniciar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btIniciar.Location = New System.Drawing.Point(453, 6)
        Me.btIniciar.Name = "btIniciar"
        Me.btIniciar.Size = New System.Drawing.Size(134, 25)
        Me.btIniciar.TabIndex = 0
        Me.btIniciar.Text = "Iniciar Captura"
        Me.btIniciar.UseVisualStyleBackColor = False
        '
        'btParar
        '
        Me.btParar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btParar.Enabled = False
        Me.btParar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btParar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btParar.Location = New System.Drawing.Point(593, 6)
        Me.btParar.Name = "btParar"
        Me.btParar.Size = New System.Drawing.Size(134, 25)
        Me.btParar.TabIndex = 1
        Me.btParar.Text = "Finalizar Captura"
        Me.btParar.UseVisualStyleBackColor = False
        '
        'lblConectado
        '
        Me.lblConectado.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblConectado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConectado.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConectado.ForeColor = System.Drawing.Color.White
        Me.lblConectado.Location = New System.Drawing.Point(733, 8)
        Me.lblConectado.Name = "lblConectado"
        Me.lblConectado.Size = New System.Drawing.Size(44, 21)
        Me.lblConectado.TabIndex = 3
        Me.lblConectado.Text = "     "
        Me.lblConectado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(170, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "IP:"
        '
        'tbxIP
        '
        Me.tbxIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxIP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxIP.Location = New System.Drawing.Point(201, 8)
        Me.tbxIP.Name = "tbxIP"
        Me.tbxIP.Size = New System.Drawing.Size(89, 21)
        Me.tbxIP.TabIndex = 5
        Me.tbxIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(310, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Módulo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Equipo:"
        '
        'tbxEquipo
        '
        Me.tbxEquipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxEquipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxEquipo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxEquipo.Location = New System.Drawing.Point(69, 8)
        Me.tbxEquipo.Name = "tbxEquipo"
        Me.tbxEquipo.Size = New System.Drawing.Size(89, 21)
        Me.tbxEquipo.TabIndex = 9
        Me.tbxEquipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbtMod1
        '
        Me.rbtMod1.AutoSize = True
        Me.rbtMod1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtMod1.Checked = True
        Me.rbtMod1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtMod1.Location = New System.Drawing.Point(369, 10)
        Me.rbtMod1.Name = "rbtMod1"
        Me.rbtMod1.Size = New System.Drawing.Size(32, 17)
        Me.rbtMod1.TabIndex = 10
        Me.rbtMod1.TabStop = True
        Me.rbtMod1.Text = "1"
        Me.rbtMod1.UseVisualStyleBackColor = True
        '
        'rbtMod2
        '
        Me.rbtMod2.AutoSize = True
        Me.rbtMod2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtMod2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtMod2.Location = New System.Drawing.Point(406, 10)
        Me.rbtMod2.Name = "rbtMod2"
        Me.rbtMod2.Size = New System.Drawing.Size(32, 17)
        Me.rbtMod2.TabIndex = 11
        Me.rbtMod2.Text = "2"
        Me.rbtMod2.UseVisualStyleBackColor = True
        '
        'btnVolver
        '
        Me.btnVolver.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnVolver.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVolver.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVolver.Location = New System.Drawing.Point(783, 8)
        Me.btnVolver.Name = "btnVolver"
        Me.btnVolver.Size = New System.Drawing.Size(81, 21)
        Me.btnVolver.TabIndex = 13
        Me.btnVolver.Text = "Volver ->"
        Me.btnVolver.UseVisualStyleBackColor = False
        '
        'tpSensadoMods
        '
        Me.tpSensadoMods.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tpSensadoMods.Controls.Add(Me.tpDatos)
        Me.tpSensadoMods.Controls.Add(Me.tpTensionesC1)
        Me.tpSensadoMods.Controls.Add(Me.tpTensionesC2)
        Me.tpSensadoMods.Controls.Add(Me.tpIntensidadesC1)
        Me.tpSensadoMods.Controls.Add(Me.tpIntensidadesC2)
        Me.tpSensadoMods.Controls.Add(Me.tpTodos)
        Me.tpSensadoMods.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tpSensadoMods.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpSensadoMods.Location = New System.Drawing.Point(0, 37)
        Me.tpSensadoMods.Name = "tpSensadoMods"
        Me.tpSensadoMods.SelectedIndex = 0
        Me.tpSensadoMods.Size = New System.Drawing.Size(870, 444)
        Me.tpSensadoMods.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tpSensadoMods.TabIndex = 14
        '
        'tpDatos
        '
        Me.tpDatos.Controls.Add(Me.DataGridView1)
        Me.tpDatos.Location = New System.Drawing.Point(4, 25)
        Me.tpDatos.Name = "tpDatos"
        Me.tpDatos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDatos.Size = New System.Drawing.Size(862, 415)
        Me.tpDatos.TabIndex = 0
        Me.tpDatos.Text = "Datos"
        Me.tpDatos.UseVisualStyleBackColor = True
        '
        'tpTensionesC1
        '
        Me.tpTensionesC1.Controls.Add(Me.Chart1)
        Me.tpTensionesC1.Location = New System.Drawing.Point(4, 25)
        Me.tpTensionesC1.Name = "tpTensionesC1"
        Me.tpTensionesC1.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTensionesC1.Size = New System.Drawing.Size(862, 415)
        Me.tpTensionesC1.TabIndex = 1
        Me.tpTensionesC1.Text = "Tensiones C1"
        Me.tpTensionesC1.UseVisualStyleBackColor = True
        '
        'tpTensionesC2
        '
        Me.tpTensionesC2.Controls.Add(Me.Chart2)
        Me.tpTensionesC2.Location = New System.Drawing.Point(4, 25)
        Me.tpTensionesC2.Name = "tpTensionesC2"
        Me.tpTensionesC2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTensionesC2.Size = New System.Drawing.Size(862, 415)
        Me.tpTensionesC2.TabIndex = 2
        Me.tpTensionesC2.Text = "Tensiones C2"
        Me.tpTensionesC2.UseVisualStyleBackColor = True
        '
        'tpIntensidadesC1
        '
        Me.tpIntensidadesC1.Controls.Add(Me.Chart3)
        Me.tpIntensidadesC1.Location = New System.Drawing.Point(4, 25)
        Me.tpIntensidadesC1.Name = "tpIntensidadesC1"
        Me.tpIntensidadesC1.Padding = New System.Windows.Forms.Padding(3)
        Me.tpIntensidadesC1.Size = New System.Drawing.Size(862, 415)
        Me.tpIntensidadesC1.TabIndex = 3
        Me.tpIntensidadesC1.Text = "Intensidades C1"
        Me.tpIntensidadesC1.UseVisualStyleBackColor = True
        '
        'tpIntensidadesC2
        '
        Me.tpIntensidadesC2.Controls.Add(Me.Chart4)
        Me.tpIntensidadesC2.Location = New System.Drawing.Point(4, 25)
        Me.tpIntensidadesC2.Name = "tpIntensidadesC2"
        Me.tpIntensidadesC2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpIntensidadesC2.Size = New System.Drawing.Size(862, 415)
        Me.tpIntensidadesC2.TabIndex = 4
        Me.tpIntensidadesC2.Text = "Intensidades C2"
        Me.tpIntensidadesC2.UseVisualStyleBackColor = True
        '
        'tpTodos
        '
        Me.tpTodos.Controls.Add(Me.Chart5)
        Me.tpTodos.Location = New System.Drawing.Point(4, 25)
        Me.tpTodos.Name = "tpTodos"
        Me.tpTodos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTodos.Size = New System.Drawing.Size(862, 415)
        Me.tpTodos.TabIndex = 5
        Me.tpTodos.Text = "Todos"
        Me.tpTodos.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Vp_C1, Me.Ip_C1, Me.CLIPp_C1, Me.Vn_C1, Me.In_C1, Me.CLIPn_C1, Me.V_VPP_C1, Me.I_VPP_C1, Me.DC_C1, Me.VUM_E_RMS_C1})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(856, 409)
        Me.DataGridView1.TabIndex = 0
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(3, 3)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(856, 409)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'Chart2
        '
        ChartArea6.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea6)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend6.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend6)
        Me.Chart2.Location = New System.Drawing.Point(3, 3)
        Me.Chart2.Name = "Chart2"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart2.Series.Add(Series2)
        Me.Chart2.Size = New System.Drawing.Size(856, 409)
        Me.Chart2.TabIndex = 1
        Me.Chart2.Text = "Chart2"
        '
        'Chart3
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea2)
        Me.Chart3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend2)
        Me.Chart3.Location = New System.Drawing.Point(3, 3)
        Me.Chart3.Name = "Chart3"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.Chart3.Series.Add(Series3)
        Me.Chart3.Size = New System.Drawing.Size(856, 409)
        Me.Chart3.TabIndex = 1
        Me.Chart3.Text = "Chart3"
        '
        'Chart4
        '
        ChartArea3.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea3)
        Me.Chart4.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend3)
        Me.Chart4.Location = New System.Drawing.Point(3, 3)
        Me.Chart4.Name = "Chart4"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.Chart4.Series.Add(Series4)
        Me.Chart4.Size = New System.Drawing.Size(856, 409)
        Me.Chart4.TabIndex = 1
        Me.Chart4.Text = "Chart4"
        '
        'Chart5
        '
        ChartArea4.Name = "ChartArea1"
        Me.Chart5.ChartAreas.Add(ChartArea4)
        Me.Chart5.Dock = System.Windows.Forms.DockStyle.Fill
        Legend4.Name = "Legend1"
        Me.Chart5.Legends.Add(Legend4)
        Me.Chart5.Location = New System.Drawing.Point(3, 3)
        Me.Chart5.Name = "Chart5"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.Chart5.Series.Add(Series5)
        Me.Chart5.Size = New System.Drawing.Size(856, 409)
        Me.Chart5.TabIndex = 1
        Me.Chart5.Text = "Chart5"
        '
        'Vp_C1
        '
        Me.Vp_C1.HeaderText = "V+ C1"
        Me.Vp_C1.Name = "Vp_C1"
        Me.Vp_C1.ReadOnly = True
        '
        'Ip_C1
        '
        Me.Ip_C1.HeaderText = "I+ C1"
        Me.Ip_C1.Name = "Ip_C1"
        Me.Ip_C1.ReadOnly = True
        '
        'CLIPp_C1
        '
        Me.CLIPp_C1.HeaderText = "Clip+ C1"
        Me.CLIPp_C1.Name = "CLIPp_C1"
        Me.CLIPp_C1.ReadOnly = True
        '
        'Vn_C1
        '
        Me.Vn_C1.HeaderText = "V- C1"
        Me.Vn_C1.Name = "Vn_C1"
        Me.Vn_C1.ReadOnly = True
        '
        'In_C1
        '
        Me.In_C1.HeaderText = "I- C1"
        Me.In_C1.Name = "In_C1"
        Me.In_C1.ReadOnly = True
        '
        'CLIPn_C1
        '
        Me.CLIPn_C1.HeaderText = "Clip- C1"
        Me.CLIPn_C1.Name = "CLIPn_C1"
        Me.CLIPn_C1.ReadOnly = True
        '
        'V_VPP_C1
        '
        Me.V_VPP_C1.HeaderText = "V_VPP C1"
        Me.V_VPP_C1.Name = "V_VPP_C1"
        Me.V_VPP_C1.ReadOnly = True
        '
        'I_VPP_C1
        '
        Me.I_VPP_C1.HeaderText = "I_VPP C1"
        Me.I_VPP_C1.Name = "I_VPP_C1"
        Me.I_VPP_C1.ReadOnly = True
        '
        'DC_C1
        '
        Me.DC_C1.HeaderText = "DC C1"
        Me.DC_C1.Name = "DC_C1"
        Me.DC_C1.ReadOnly = True
        '
        'VUM_E_RMS_C1
        '
        Me.VUM_E_RMS_C1.HeaderText = "VUM_E RMS C1"
        Me.VUM_E_RMS_C1.Name = "VUM_E_RMS_C1"
        Me.VUM_E_RMS_C1.ReadOnly = True
        '
        'frmSensadoModulos2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(870, 481)
        Me.ControlBox = False
        Me.Controls.Add(Me.tpSensadoMods)
        Me.Controls.Add(Me.btnVolver)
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
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSensadoModulos2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Control STV - Sensado Módulos Amplificación"
        Me.TopMost = True
        Me.tpSensadoMods.ResumeLayout(False)
        Me.tpDatos.ResumeLayout(False)
        Me.tpTensionesC1.ResumeLayout(False)
        Me.tpTensionesC2.ResumeLayout(False)
        Me.tpIntensidadesC1.ResumeLayout(False)
        Me.tpIntensidadesC2.ResumeLayout(False)
        Me.tpTodos.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btIniciar As System.Windows.Forms.Button
    Friend WithEvents btParar As System.Windows.Forms.Button
    Friend WithEvents lblConectado As System.Windows.Forms.Label
    Friend WithEvents tmrConexion As System.Windows.Forms.Timer

End Class
