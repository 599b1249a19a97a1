Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrConectado = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btBorrarLogo = New System.Windows.Forms.Button()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.lblMuestras = New System.Windows.Forms.Label()
        Me.lbltempplaca = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblTempAmbiente = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblTemp = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblclave = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ckEnableEtherNet = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.chkPower_On = New System.Windows.Forms.CheckBox()
        Me.chkConfiguracionEntradaDigital = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkSDCard = New System.Windows.Forms.CheckBox()
        Me.chkCobraNet = New System.Windows.Forms.CheckBox()
        Me.rb4400 = New System.Windows.Forms.RadioButton()
        Me.rb4200 = New System.Windows.Forms.RadioButton()
        Me.rb2800 = New System.Windows.Forms.RadioButton()
        Me.rb2400 = New System.Windows.Forms.RadioButton()
        Me.rb2200 = New System.Windows.Forms.RadioButton()
        Me.chkPresetsPrio = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.nudUmbralPuertaRuido = New System.Windows.Forms.NumericUpDown()
        Me.chkManiobra5vPrio = New System.Windows.Forms.CheckBox()
        Me.chkPuertaRuidoPrio = New System.Windows.Forms.CheckBox()
        Me.chkEnableCobraNetPrio = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnCargarFabrica = New System.Windows.Forms.Button()
        Me.btnGuardarDefault = New System.Windows.Forms.Button()
        Me.btnCargaDefault = New System.Windows.Forms.Button()
        Me.txtCobraNetNombreZona = New System.Windows.Forms.TextBox()
        Me.txtCobraNetNombreFuente = New System.Windows.Forms.TextBox()
        Me.label89 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nudInput_channel = New System.Windows.Forms.NumericUpDown()
        Me.label56 = New System.Windows.Forms.Label()
        Me.nudAddr_bundle = New System.Windows.Forms.NumericUpDown()
        Me.chkCobraNetPrio = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkMute = New System.Windows.Forms.CheckBox()
        Me.lblFilterPrioGain = New System.Windows.Forms.Label()
        Me.lblGainInputPrio = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tkbGainInputPrio = New System.Windows.Forms.TrackBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tkbFilterPrioGain = New System.Windows.Forms.TrackBar()
        Me.nudFilterPrioQ_Slope = New System.Windows.Forms.NumericUpDown()
        Me.nudFilterPrioFreq = New System.Windows.Forms.NumericUpDown()
        Me.nudFilterPrioBoost = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudChannel = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblGainInput1 = New System.Windows.Forms.Label()
        Me.lblGainLinearInput1 = New System.Windows.Forms.Label()
        Me.lblGainLinearInputPrio = New System.Windows.Forms.Label()
        Me.lblDC1 = New System.Windows.Forms.Label()
        Me.lblGainOutput1 = New System.Windows.Forms.Label()
        Me.lblGainTone1 = New System.Windows.Forms.Label()
        Me.lblGainFilter1 = New System.Windows.Forms.Label()
        Me.lblEqInputGain1 = New System.Windows.Forms.Label()
        Me.tkbGainOutput1 = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLink = New System.Windows.Forms.Label()
        Me.tkbDC1 = New System.Windows.Forms.TrackBar()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.nudEnableTone1 = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tkbGainTone1 = New System.Windows.Forms.TrackBar()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.nudFreqTone1 = New System.Windows.Forms.NumericUpDown()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.nudEnableFilter1 = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.tkbGainFilter1 = New System.Windows.Forms.TrackBar()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.nudFreqFilter1 = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.nudEnableLimiter1 = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.nudThresHoldLimiter1 = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.nudDecayLimiter1 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.nudTCLimiter1 = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.nudEnableLoudNess1 = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.nudEqInputEnable1 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tkbEqInputGain1 = New System.Windows.Forms.TrackBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nudEqInputQ_Slope1 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nudEqInputFreq1 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.nudEqInputBoost1 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nudEqInputBand1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tkbGainInput1 = New System.Windows.Forms.TrackBar()
        Me.tkbGainLinearInputPrio = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tkbGainLinearInput1 = New System.Windows.Forms.TrackBar()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.IP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Equipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Firmware = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fuente = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkErrComunicacion = New System.Windows.Forms.CheckBox()
        Me.chkErrCarga = New System.Windows.Forms.CheckBox()
        Me.chkErr12V = New System.Windows.Forms.CheckBox()
        Me.chkErrVP2 = New System.Windows.Forms.CheckBox()
        Me.chkErrVP1 = New System.Windows.Forms.CheckBox()
        Me.chkErr230I = New System.Windows.Forms.CheckBox()
        Me.chkErr230V = New System.Windows.Forms.CheckBox()
        Me.chkErrSobreTempETX = New System.Windows.Forms.CheckBox()
        Me.ChkErrFrontal = New System.Windows.Forms.CheckBox()
        Me.chkErrMod2 = New System.Windows.Forms.CheckBox()
        Me.chkErrMod1 = New System.Windows.Forms.CheckBox()
        Me.chkErrTempETX = New System.Windows.Forms.CheckBox()
        Me.chkErr3008 = New System.Windows.Forms.CheckBox()
        Me.chkErrCobraNet = New System.Windows.Forms.CheckBox()
        Me.chkErrRAM = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btBorraIncidencias = New System.Windows.Forms.Button()
        Me.lstIncidencias = New System.Windows.Forms.ListBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PresetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarPresetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargarPresetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargarDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.trvEquipos = New System.Windows.Forms.TreeView()
        Me.btnQuitarEquipo = New System.Windows.Forms.Button()
        Me.btnNuevoEquipo = New System.Windows.Forms.Button()
        Me.btnExpandAll = New System.Windows.Forms.Button()
        Me.btnCollapseAll = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudUmbralPuertaRuido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInput_channel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAddr_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainInputPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbFilterPrioGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilterPrioQ_Slope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilterPrioFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilterPrioBoost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainOutput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbDC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEnableTone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainTone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFreqTone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEnableFilter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainFilter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFreqFilter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEnableLimiter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudThresHoldLimiter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecayLimiter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTCLimiter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEnableLoudNess1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputEnable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbEqInputGain1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputQ_Slope1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputFreq1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputBoost1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputBand1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainLinearInputPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbGainLinearInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrConectado
        '
        Me.tmrConectado.Enabled = True
        Me.tmrConectado.Interval = 1000
        '
        'tmrRefresco
        '
        Me.tmrRefresco.Enabled = True
        Me.tmrRefresco.Interval = 1500
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(148, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1100, 700)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btBorrarLogo)
        Me.TabPage1.Controls.Add(Me.txtIP)
        Me.TabPage1.Controls.Add(Me.btnConnect)
        Me.TabPage1.Controls.Add(Me.lblMuestras)
        Me.TabPage1.Controls.Add(Me.lbltempplaca)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.lblTempAmbiente)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.lblTemp)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.lblclave)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.chkPresetsPrio)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.nudUmbralPuertaRuido)
        Me.TabPage1.Controls.Add(Me.chkManiobra5vPrio)
        Me.TabPage1.Controls.Add(Me.chkPuertaRuidoPrio)
        Me.TabPage1.Controls.Add(Me.chkEnableCobraNetPrio)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.btnCargarFabrica)
        Me.TabPage1.Controls.Add(Me.btnGuardarDefault)
        Me.TabPage1.Controls.Add(Me.btnCargaDefault)
        Me.TabPage1.Controls.Add(Me.txtCobraNetNombreZona)
        Me.TabPage1.Controls.Add(Me.txtCobraNetNombreFuente)
        Me.TabPage1.Controls.Add(Me.label89)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.nudInput_channel)
        Me.TabPage1.Controls.Add(Me.label56)
        Me.TabPage1.Controls.Add(Me.nudAddr_bundle)
        Me.TabPage1.Controls.Add(Me.chkCobraNetPrio)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.chkMute)
        Me.TabPage1.Controls.Add(Me.lblFilterPrioGain)
        Me.TabPage1.Controls.Add(Me.lblGainInputPrio)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.tkbGainInputPrio)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.tkbFilterPrioGain)
        Me.TabPage1.Controls.Add(Me.nudFilterPrioQ_Slope)
        Me.TabPage1.Controls.Add(Me.nudFilterPrioFreq)
        Me.TabPage1.Controls.Add(Me.nudFilterPrioBoost)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.nudChannel)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.lblGainInput1)
        Me.TabPage1.Controls.Add(Me.lblGainLinearInput1)
        Me.TabPage1.Controls.Add(Me.lblGainLinearInputPrio)
        Me.TabPage1.Controls.Add(Me.lblDC1)
        Me.TabPage1.Controls.Add(Me.lblGainOutput1)
        Me.TabPage1.Controls.Add(Me.lblGainTone1)
        Me.TabPage1.Controls.Add(Me.lblGainFilter1)
        Me.TabPage1.Controls.Add(Me.lblEqInputGain1)
        Me.TabPage1.Controls.Add(Me.tkbGainOutput1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lblLink)
        Me.TabPage1.Controls.Add(Me.tkbDC1)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.nudEnableTone1)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.tkbGainTone1)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.nudFreqTone1)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.nudEnableFilter1)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.tkbGainFilter1)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.nudFreqFilter1)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.nudEnableLimiter1)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.nudThresHoldLimiter1)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.nudDecayLimiter1)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.nudTCLimiter1)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.nudEnableLoudNess1)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.nudEqInputEnable1)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.tkbEqInputGain1)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.nudEqInputQ_Slope1)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.nudEqInputFreq1)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.nudEqInputBoost1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.nudEqInputBand1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.tkbGainInput1)
        Me.TabPage1.Controls.Add(Me.tkbGainLinearInputPrio)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.tkbGainLinearInput1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1092, 674)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fuente"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btBorrarLogo
        '
        Me.btBorrarLogo.Location = New System.Drawing.Point(974, 398)
        Me.btBorrarLogo.Name = "btBorrarLogo"
        Me.btBorrarLogo.Size = New System.Drawing.Size(101, 19)
        Me.btBorrarLogo.TabIndex = 318
        Me.btBorrarLogo.Text = "Borrar Logo"
        Me.btBorrarLogo.UseVisualStyleBackColor = True
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(854, 6)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(152, 20)
        Me.txtIP.TabIndex = 317
        Me.txtIP.Text = "192.168.0.3"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(855, 28)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 316
        Me.btnConnect.Text = "Conectar"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'lblMuestras
        '
        Me.lblMuestras.AutoSize = True
        Me.lblMuestras.Location = New System.Drawing.Point(633, 595)
        Me.lblMuestras.Name = "lblMuestras"
        Me.lblMuestras.Size = New System.Drawing.Size(120, 13)
        Me.lblMuestras.TabIndex = 315
        Me.lblMuestras.Text = "Umbral Puerta de Ruido"
        '
        'lbltempplaca
        '
        Me.lbltempplaca.AutoSize = True
        Me.lbltempplaca.Location = New System.Drawing.Point(795, 543)
        Me.lbltempplaca.Name = "lbltempplaca"
        Me.lbltempplaca.Size = New System.Drawing.Size(13, 13)
        Me.lbltempplaca.TabIndex = 313
        Me.lbltempplaca.Text = "0"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(633, 543)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(114, 13)
        Me.Label40.TabIndex = 312
        Me.Label40.Text = "Temperatura Placa"
        '
        'lblTempAmbiente
        '
        Me.lblTempAmbiente.AutoSize = True
        Me.lblTempAmbiente.Location = New System.Drawing.Point(795, 565)
        Me.lblTempAmbiente.Name = "lblTempAmbiente"
        Me.lblTempAmbiente.Size = New System.Drawing.Size(13, 13)
        Me.lblTempAmbiente.TabIndex = 311
        Me.lblTempAmbiente.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(633, 565)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 13)
        Me.Label36.TabIndex = 310
        Me.Label36.Text = "Temperatura Ambiente"
        '
        'lblTemp
        '
        Me.lblTemp.AutoSize = True
        Me.lblTemp.Location = New System.Drawing.Point(795, 522)
        Me.lblTemp.Name = "lblTemp"
        Me.lblTemp.Size = New System.Drawing.Size(13, 13)
        Me.lblTemp.TabIndex = 309
        Me.lblTemp.Text = "0"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(633, 522)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(114, 13)
        Me.Label34.TabIndex = 308
        Me.Label34.Text = "Temperatura Canal"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(493, 522)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 307
        Me.Label35.Text = "Clave"
        '
        'lblclave
        '
        Me.lblclave.AutoSize = True
        Me.lblclave.Location = New System.Drawing.Point(538, 522)
        Me.lblclave.Name = "lblclave"
        Me.lblclave.Size = New System.Drawing.Size(0, 13)
        Me.lblclave.TabIndex = 306
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckEnableEtherNet)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.btnReset)
        Me.GroupBox2.Controls.Add(Me.chkPower_On)
        Me.GroupBox2.Controls.Add(Me.chkConfiguracionEntradaDigital)
        Me.GroupBox2.Location = New System.Drawing.Point(854, 165)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(169, 104)
        Me.GroupBox2.TabIndex = 304
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Acciones"
        '
        'ckEnableEtherNet
        '
        Me.ckEnableEtherNet.AutoSize = True
        Me.ckEnableEtherNet.Location = New System.Drawing.Point(6, 52)
        Me.ckEnableEtherNet.Name = "ckEnableEtherNet"
        Me.ckEnableEtherNet.Size = New System.Drawing.Size(109, 17)
        Me.ckEnableEtherNet.TabIndex = 189
        Me.ckEnableEtherNet.Text = "Habilitar EtherNet"
        Me.ckEnableEtherNet.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(23, 71)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 13)
        Me.Label33.TabIndex = 188
        Me.Label33.Text = "Reset"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(5, 69)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(16, 16)
        Me.btnReset.TabIndex = 187
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'chkPower_On
        '
        Me.chkPower_On.AutoSize = True
        Me.chkPower_On.Location = New System.Drawing.Point(6, 19)
        Me.chkPower_On.Name = "chkPower_On"
        Me.chkPower_On.Size = New System.Drawing.Size(73, 17)
        Me.chkPower_On.TabIndex = 186
        Me.chkPower_On.Text = "Power On"
        Me.chkPower_On.UseVisualStyleBackColor = True
        '
        'chkConfiguracionEntradaDigital
        '
        Me.chkConfiguracionEntradaDigital.AutoSize = True
        Me.chkConfiguracionEntradaDigital.Location = New System.Drawing.Point(6, 36)
        Me.chkConfiguracionEntradaDigital.Name = "chkConfiguracionEntradaDigital"
        Me.chkConfiguracionEntradaDigital.Size = New System.Drawing.Size(95, 17)
        Me.chkConfiguracionEntradaDigital.TabIndex = 183
        Me.chkConfiguracionEntradaDigital.Text = "Entrada Digital"
        Me.chkConfiguracionEntradaDigital.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSDCard)
        Me.GroupBox1.Controls.Add(Me.chkCobraNet)
        Me.GroupBox1.Controls.Add(Me.rb4400)
        Me.GroupBox1.Controls.Add(Me.rb4200)
        Me.GroupBox1.Controls.Add(Me.rb2800)
        Me.GroupBox1.Controls.Add(Me.rb2400)
        Me.GroupBox1.Controls.Add(Me.rb2200)
        Me.GroupBox1.Location = New System.Drawing.Point(854, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(166, 102)
        Me.GroupBox1.TabIndex = 303
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modelo STV"
        '
        'chkSDCard
        '
        Me.chkSDCard.AutoSize = True
        Me.chkSDCard.Location = New System.Drawing.Point(93, 78)
        Me.chkSDCard.Name = "chkSDCard"
        Me.chkSDCard.Size = New System.Drawing.Size(66, 17)
        Me.chkSDCard.TabIndex = 186
        Me.chkSDCard.Text = "SD Card"
        Me.chkSDCard.UseVisualStyleBackColor = True
        '
        'chkCobraNet
        '
        Me.chkCobraNet.AutoSize = True
        Me.chkCobraNet.Location = New System.Drawing.Point(16, 78)
        Me.chkCobraNet.Name = "chkCobraNet"
        Me.chkCobraNet.Size = New System.Drawing.Size(71, 17)
        Me.chkCobraNet.TabIndex = 5
        Me.chkCobraNet.Text = "CobraNet"
        Me.chkCobraNet.UseVisualStyleBackColor = True
        '
        'rb4400
        '
        Me.rb4400.AutoSize = True
        Me.rb4400.Location = New System.Drawing.Point(91, 38)
        Me.rb4400.Name = "rb4400"
        Me.rb4400.Size = New System.Drawing.Size(60, 17)
        Me.rb4400.TabIndex = 4
        Me.rb4400.TabStop = True
        Me.rb4400.Text = "4 x 400"
        Me.rb4400.UseVisualStyleBackColor = True
        '
        'rb4200
        '
        Me.rb4200.AutoSize = True
        Me.rb4200.Location = New System.Drawing.Point(91, 19)
        Me.rb4200.Name = "rb4200"
        Me.rb4200.Size = New System.Drawing.Size(60, 17)
        Me.rb4200.TabIndex = 3
        Me.rb4200.TabStop = True
        Me.rb4200.Text = "4 x 200"
        Me.rb4200.UseVisualStyleBackColor = True
        '
        'rb2800
        '
        Me.rb2800.AutoSize = True
        Me.rb2800.Location = New System.Drawing.Point(16, 59)
        Me.rb2800.Name = "rb2800"
        Me.rb2800.Size = New System.Drawing.Size(60, 17)
        Me.rb2800.TabIndex = 2
        Me.rb2800.TabStop = True
        Me.rb2800.Text = "2 x 800"
        Me.rb2800.UseVisualStyleBackColor = True
        '
        'rb2400
        '
        Me.rb2400.AutoSize = True
        Me.rb2400.Location = New System.Drawing.Point(16, 38)
        Me.rb2400.Name = "rb2400"
        Me.rb2400.Size = New System.Drawing.Size(60, 17)
        Me.rb2400.TabIndex = 1
        Me.rb2400.TabStop = True
        Me.rb2400.Text = "2 x 400"
        Me.rb2400.UseVisualStyleBackColor = True
        '
        'rb2200
        '
        Me.rb2200.AutoSize = True
        Me.rb2200.Location = New System.Drawing.Point(16, 19)
        Me.rb2200.Name = "rb2200"
        Me.rb2200.Size = New System.Drawing.Size(60, 17)
        Me.rb2200.TabIndex = 0
        Me.rb2200.TabStop = True
        Me.rb2200.Text = "2 x 200"
        Me.rb2200.UseVisualStyleBackColor = True
        '
        'chkPresetsPrio
        '
        Me.chkPresetsPrio.AutoSize = True
        Me.chkPresetsPrio.Location = New System.Drawing.Point(145, 468)
        Me.chkPresetsPrio.Name = "chkPresetsPrio"
        Me.chkPresetsPrio.Size = New System.Drawing.Size(44, 17)
        Me.chkPresetsPrio.TabIndex = 302
        Me.chkPresetsPrio.Text = "Prio"
        Me.chkPresetsPrio.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(633, 495)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 13)
        Me.Label32.TabIndex = 301
        Me.Label32.Text = "Umbral Puerta de Ruido"
        '
        'nudUmbralPuertaRuido
        '
        Me.nudUmbralPuertaRuido.Location = New System.Drawing.Point(759, 491)
        Me.nudUmbralPuertaRuido.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudUmbralPuertaRuido.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nudUmbralPuertaRuido.Name = "nudUmbralPuertaRuido"
        Me.nudUmbralPuertaRuido.Size = New System.Drawing.Size(49, 20)
        Me.nudUmbralPuertaRuido.TabIndex = 300
        Me.nudUmbralPuertaRuido.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'chkManiobra5vPrio
        '
        Me.chkManiobra5vPrio.AutoSize = True
        Me.chkManiobra5vPrio.Location = New System.Drawing.Point(491, 494)
        Me.chkManiobra5vPrio.Name = "chkManiobra5vPrio"
        Me.chkManiobra5vPrio.Size = New System.Drawing.Size(94, 17)
        Me.chkManiobra5vPrio.TabIndex = 299
        Me.chkManiobra5vPrio.Text = "Maniobra a 5v"
        Me.chkManiobra5vPrio.UseVisualStyleBackColor = True
        '
        'chkPuertaRuidoPrio
        '
        Me.chkPuertaRuidoPrio.AutoSize = True
        Me.chkPuertaRuidoPrio.Location = New System.Drawing.Point(635, 469)
        Me.chkPuertaRuidoPrio.Name = "chkPuertaRuidoPrio"
        Me.chkPuertaRuidoPrio.Size = New System.Drawing.Size(103, 17)
        Me.chkPuertaRuidoPrio.TabIndex = 298
        Me.chkPuertaRuidoPrio.Text = "Puerta de Ruido"
        Me.chkPuertaRuidoPrio.UseVisualStyleBackColor = True
        '
        'chkEnableCobraNetPrio
        '
        Me.chkEnableCobraNetPrio.AutoSize = True
        Me.chkEnableCobraNetPrio.Location = New System.Drawing.Point(491, 469)
        Me.chkEnableCobraNetPrio.Name = "chkEnableCobraNetPrio"
        Me.chkEnableCobraNetPrio.Size = New System.Drawing.Size(133, 17)
        Me.chkEnableCobraNetPrio.TabIndex = 297
        Me.chkEnableCobraNetPrio.Text = "Habilitar Prio CobraNet"
        Me.chkEnableCobraNetPrio.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(489, 451)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(139, 13)
        Me.Label26.TabIndex = 296
        Me.Label26.Text = "Configuración Prioridad"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(38, 468)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 13)
        Me.Label23.TabIndex = 295
        Me.Label23.Text = "Presets"
        '
        'btnCargarFabrica
        '
        Me.btnCargarFabrica.Location = New System.Drawing.Point(274, 499)
        Me.btnCargarFabrica.Name = "btnCargarFabrica"
        Me.btnCargarFabrica.Size = New System.Drawing.Size(112, 36)
        Me.btnCargarFabrica.TabIndex = 294
        Me.btnCargarFabrica.Text = "Cargar Fabrica"
        Me.btnCargarFabrica.UseVisualStyleBackColor = True
        '
        'btnGuardarDefault
        '
        Me.btnGuardarDefault.Location = New System.Drawing.Point(156, 499)
        Me.btnGuardarDefault.Name = "btnGuardarDefault"
        Me.btnGuardarDefault.Size = New System.Drawing.Size(112, 36)
        Me.btnGuardarDefault.TabIndex = 293
        Me.btnGuardarDefault.Text = "Guardar Default"
        Me.btnGuardarDefault.UseVisualStyleBackColor = True
        '
        'btnCargaDefault
        '
        Me.btnCargaDefault.Location = New System.Drawing.Point(38, 499)
        Me.btnCargaDefault.Name = "btnCargaDefault"
        Me.btnCargaDefault.Size = New System.Drawing.Size(112, 36)
        Me.btnCargaDefault.TabIndex = 292
        Me.btnCargaDefault.Text = "Cargar Default"
        Me.btnCargaDefault.UseVisualStyleBackColor = True
        '
        'txtCobraNetNombreZona
        '
        Me.txtCobraNetNombreZona.Location = New System.Drawing.Point(489, 420)
        Me.txtCobraNetNombreZona.MaxLength = 19
        Me.txtCobraNetNombreZona.Name = "txtCobraNetNombreZona"
        Me.txtCobraNetNombreZona.Size = New System.Drawing.Size(229, 20)
        Me.txtCobraNetNombreZona.TabIndex = 291
        '
        'txtCobraNetNombreFuente
        '
        Me.txtCobraNetNombreFuente.Location = New System.Drawing.Point(234, 420)
        Me.txtCobraNetNombreFuente.MaxLength = 19
        Me.txtCobraNetNombreFuente.Name = "txtCobraNetNombreFuente"
        Me.txtCobraNetNombreFuente.Size = New System.Drawing.Size(229, 20)
        Me.txtCobraNetNombreFuente.TabIndex = 290
        '
        'label89
        '
        Me.label89.AutoSize = True
        Me.label89.Location = New System.Drawing.Point(489, 404)
        Me.label89.Name = "label89"
        Me.label89.Size = New System.Drawing.Size(72, 13)
        Me.label89.TabIndex = 289
        Me.label89.Text = "Nombre Zona"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(231, 404)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 13)
        Me.Label22.TabIndex = 288
        Me.Label22.Text = "Nombre Fuente"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(142, 404)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 287
        Me.Label20.Text = "Ch Bundle"
        '
        'nudInput_channel
        '
        Me.nudInput_channel.Location = New System.Drawing.Point(145, 420)
        Me.nudInput_channel.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudInput_channel.Name = "nudInput_channel"
        Me.nudInput_channel.Size = New System.Drawing.Size(67, 20)
        Me.nudInput_channel.TabIndex = 286
        '
        'label56
        '
        Me.label56.AutoSize = True
        Me.label56.Location = New System.Drawing.Point(47, 404)
        Me.label56.Name = "label56"
        Me.label56.Size = New System.Drawing.Size(65, 13)
        Me.label56.TabIndex = 285
        Me.label56.Text = "Addr Bundle"
        '
        'nudAddr_bundle
        '
        Me.nudAddr_bundle.Location = New System.Drawing.Point(50, 420)
        Me.nudAddr_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudAddr_bundle.Name = "nudAddr_bundle"
        Me.nudAddr_bundle.Size = New System.Drawing.Size(67, 20)
        Me.nudAddr_bundle.TabIndex = 284
        '
        'chkCobraNetPrio
        '
        Me.chkCobraNetPrio.AutoSize = True
        Me.chkCobraNetPrio.Location = New System.Drawing.Point(145, 383)
        Me.chkCobraNetPrio.Name = "chkCobraNetPrio"
        Me.chkCobraNetPrio.Size = New System.Drawing.Size(44, 17)
        Me.chkCobraNetPrio.TabIndex = 283
        Me.chkCobraNetPrio.Text = "Prio"
        Me.chkCobraNetPrio.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(35, 387)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 282
        Me.Label19.Text = "CobraNet"
        '
        'chkMute
        '
        Me.chkMute.AutoSize = True
        Me.chkMute.Location = New System.Drawing.Point(196, 118)
        Me.chkMute.Name = "chkMute"
        Me.chkMute.Size = New System.Drawing.Size(50, 17)
        Me.chkMute.TabIndex = 281
        Me.chkMute.Text = "Mute"
        Me.chkMute.UseVisualStyleBackColor = True
        '
        'lblFilterPrioGain
        '
        Me.lblFilterPrioGain.AutoSize = True
        Me.lblFilterPrioGain.Location = New System.Drawing.Point(391, 234)
        Me.lblFilterPrioGain.Name = "lblFilterPrioGain"
        Me.lblFilterPrioGain.Size = New System.Drawing.Size(13, 13)
        Me.lblFilterPrioGain.TabIndex = 280
        Me.lblFilterPrioGain.Text = "0"
        '
        'lblGainInputPrio
        '
        Me.lblGainInputPrio.AutoSize = True
        Me.lblGainInputPrio.Location = New System.Drawing.Point(200, 234)
        Me.lblGainInputPrio.Name = "lblGainInputPrio"
        Me.lblGainInputPrio.Size = New System.Drawing.Size(13, 13)
        Me.lblGainInputPrio.TabIndex = 279
        Me.lblGainInputPrio.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(150, 201)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 278
        Me.Label18.Text = " Gain Input Prio"
        '
        'tkbGainInputPrio
        '
        Me.tkbGainInputPrio.Location = New System.Drawing.Point(165, 218)
        Me.tkbGainInputPrio.Maximum = 0
        Me.tkbGainInputPrio.Minimum = -100
        Me.tkbGainInputPrio.Name = "tkbGainInputPrio"
        Me.tkbGainInputPrio.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbGainInputPrio.Size = New System.Drawing.Size(34, 154)
        Me.tkbGainInputPrio.TabIndex = 277
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(346, 218)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 276
        Me.Label17.Text = "Gain"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(248, 297)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 13)
        Me.Label16.TabIndex = 275
        Me.Label16.Text = "Q_Slope"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(248, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 274
        Me.Label10.Text = "Freq"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(248, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 273
        Me.Label8.Text = "Boost"
        '
        'tkbFilterPrioGain
        '
        Me.tkbFilterPrioGain.Location = New System.Drawing.Point(349, 234)
        Me.tkbFilterPrioGain.Maximum = 15
        Me.tkbFilterPrioGain.Minimum = -15
        Me.tkbFilterPrioGain.Name = "tkbFilterPrioGain"
        Me.tkbFilterPrioGain.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbFilterPrioGain.Size = New System.Drawing.Size(34, 138)
        Me.tkbFilterPrioGain.TabIndex = 272
        '
        'nudFilterPrioQ_Slope
        '
        Me.nudFilterPrioQ_Slope.Location = New System.Drawing.Point(251, 313)
        Me.nudFilterPrioQ_Slope.Maximum = New Decimal(New Integer() {5100, 0, 0, 0})
        Me.nudFilterPrioQ_Slope.Name = "nudFilterPrioQ_Slope"
        Me.nudFilterPrioQ_Slope.Size = New System.Drawing.Size(67, 20)
        Me.nudFilterPrioQ_Slope.TabIndex = 271
        Me.nudFilterPrioQ_Slope.Value = New Decimal(New Integer() {141, 0, 0, 0})
        '
        'nudFilterPrioFreq
        '
        Me.nudFilterPrioFreq.Location = New System.Drawing.Point(251, 270)
        Me.nudFilterPrioFreq.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudFilterPrioFreq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudFilterPrioFreq.Name = "nudFilterPrioFreq"
        Me.nudFilterPrioFreq.Size = New System.Drawing.Size(67, 20)
        Me.nudFilterPrioFreq.TabIndex = 270
        Me.nudFilterPrioFreq.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nudFilterPrioBoost
        '
        Me.nudFilterPrioBoost.Location = New System.Drawing.Point(251, 234)
        Me.nudFilterPrioBoost.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudFilterPrioBoost.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nudFilterPrioBoost.Name = "nudFilterPrioBoost"
        Me.nudFilterPrioBoost.Size = New System.Drawing.Size(67, 20)
        Me.nudFilterPrioBoost.TabIndex = 269
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(278, 201)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "Filter Prio"
        '
        'nudChannel
        '
        Me.nudChannel.Location = New System.Drawing.Point(38, 31)
        Me.nudChannel.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudChannel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudChannel.Name = "nudChannel"
        Me.nudChannel.Size = New System.Drawing.Size(50, 20)
        Me.nudChannel.TabIndex = 267
        Me.nudChannel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 266
        Me.Label3.Text = "Channel"
        '
        'lblGainInput1
        '
        Me.lblGainInput1.AutoSize = True
        Me.lblGainInput1.Location = New System.Drawing.Point(200, 33)
        Me.lblGainInput1.Name = "lblGainInput1"
        Me.lblGainInput1.Size = New System.Drawing.Size(13, 13)
        Me.lblGainInput1.TabIndex = 265
        Me.lblGainInput1.Text = "0"
        '
        'lblGainLinearInput1
        '
        Me.lblGainLinearInput1.AutoSize = True
        Me.lblGainLinearInput1.Location = New System.Drawing.Point(110, 117)
        Me.lblGainLinearInput1.Name = "lblGainLinearInput1"
        Me.lblGainLinearInput1.Size = New System.Drawing.Size(13, 13)
        Me.lblGainLinearInput1.TabIndex = 264
        Me.lblGainLinearInput1.Text = "0"
        '
        'lblGainLinearInputPrio
        '
        Me.lblGainLinearInputPrio.AutoSize = True
        Me.lblGainLinearInputPrio.Location = New System.Drawing.Point(110, 297)
        Me.lblGainLinearInputPrio.Name = "lblGainLinearInputPrio"
        Me.lblGainLinearInputPrio.Size = New System.Drawing.Size(13, 13)
        Me.lblGainLinearInputPrio.TabIndex = 263
        Me.lblGainLinearInputPrio.Text = "0"
        '
        'lblDC1
        '
        Me.lblDC1.AutoSize = True
        Me.lblDC1.Location = New System.Drawing.Point(820, 273)
        Me.lblDC1.Name = "lblDC1"
        Me.lblDC1.Size = New System.Drawing.Size(13, 13)
        Me.lblDC1.TabIndex = 262
        Me.lblDC1.Text = "0"
        '
        'lblGainOutput1
        '
        Me.lblGainOutput1.AutoSize = True
        Me.lblGainOutput1.Location = New System.Drawing.Point(823, 81)
        Me.lblGainOutput1.Name = "lblGainOutput1"
        Me.lblGainOutput1.Size = New System.Drawing.Size(13, 13)
        Me.lblGainOutput1.TabIndex = 261
        Me.lblGainOutput1.Text = "0"
        '
        'lblGainTone1
        '
        Me.lblGainTone1.AutoSize = True
        Me.lblGainTone1.Location = New System.Drawing.Point(676, 275)
        Me.lblGainTone1.Name = "lblGainTone1"
        Me.lblGainTone1.Size = New System.Drawing.Size(13, 13)
        Me.lblGainTone1.TabIndex = 260
        Me.lblGainTone1.Text = "0"
        '
        'lblGainFilter1
        '
        Me.lblGainFilter1.AutoSize = True
        Me.lblGainFilter1.Location = New System.Drawing.Point(535, 273)
        Me.lblGainFilter1.Name = "lblGainFilter1"
        Me.lblGainFilter1.Size = New System.Drawing.Size(13, 13)
        Me.lblGainFilter1.TabIndex = 259
        Me.lblGainFilter1.Text = "0"
        '
        'lblEqInputGain1
        '
        Me.lblEqInputGain1.AutoSize = True
        Me.lblEqInputGain1.Location = New System.Drawing.Point(390, 75)
        Me.lblEqInputGain1.Name = "lblEqInputGain1"
        Me.lblEqInputGain1.Size = New System.Drawing.Size(13, 13)
        Me.lblEqInputGain1.TabIndex = 258
        Me.lblEqInputGain1.Text = "0"
        '
        'tkbGainOutput1
        '
        Me.tkbGainOutput1.Location = New System.Drawing.Point(782, 33)
        Me.tkbGainOutput1.Maximum = 0
        Me.tkbGainOutput1.Minimum = -100
        Me.tkbGainOutput1.Name = "tkbGainOutput1"
        Me.tkbGainOutput1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbGainOutput1.Size = New System.Drawing.Size(34, 154)
        Me.tkbGainOutput1.TabIndex = 257
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(756, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 256
        Me.Label2.Text = " Gain Output Ch"
        '
        'lblLink
        '
        Me.lblLink.AutoSize = True
        Me.lblLink.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLink.ForeColor = System.Drawing.Color.Red
        Me.lblLink.Location = New System.Drawing.Point(1026, 7)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(28, 16)
        Me.lblLink.TabIndex = 254
        Me.lblLink.Text = "     "
        '
        'tkbDC1
        '
        Me.tkbDC1.Location = New System.Drawing.Point(782, 225)
        Me.tkbDC1.Maximum = 1600
        Me.tkbDC1.Minimum = -1600
        Me.tkbDC1.Name = "tkbDC1"
        Me.tkbDC1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbDC1.Size = New System.Drawing.Size(34, 147)
        Me.tkbDC1.TabIndex = 251
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(784, 201)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(43, 13)
        Me.Label53.TabIndex = 250
        Me.Label53.Text = "DC Ch"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(669, 225)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 13)
        Me.Label45.TabIndex = 249
        Me.Label45.Text = "Enable"
        '
        'nudEnableTone1
        '
        Me.nudEnableTone1.Location = New System.Drawing.Point(676, 241)
        Me.nudEnableTone1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnableTone1.Name = "nudEnableTone1"
        Me.nudEnableTone1.Size = New System.Drawing.Size(33, 20)
        Me.nudEnableTone1.TabIndex = 248
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(590, 264)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(29, 13)
        Me.Label46.TabIndex = 247
        Me.Label46.Text = "Gain"
        '
        'tkbGainTone1
        '
        Me.tkbGainTone1.Location = New System.Drawing.Point(625, 267)
        Me.tkbGainTone1.Maximum = 0
        Me.tkbGainTone1.Minimum = -100
        Me.tkbGainTone1.Name = "tkbGainTone1"
        Me.tkbGainTone1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbGainTone1.Size = New System.Drawing.Size(34, 105)
        Me.tkbGainTone1.TabIndex = 246
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Enabled = False
        Me.Label47.Location = New System.Drawing.Point(590, 225)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(28, 13)
        Me.Label47.TabIndex = 245
        Me.Label47.Text = "Freq"
        '
        'nudFreqTone1
        '
        Me.nudFreqTone1.Location = New System.Drawing.Point(593, 241)
        Me.nudFreqTone1.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.nudFreqTone1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFreqTone1.Name = "nudFreqTone1"
        Me.nudFreqTone1.Size = New System.Drawing.Size(67, 20)
        Me.nudFreqTone1.TabIndex = 244
        Me.nudFreqTone1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(590, 201)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(55, 13)
        Me.Label48.TabIndex = 243
        Me.Label48.Text = "Tone Ch"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(531, 225)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(40, 13)
        Me.Label43.TabIndex = 242
        Me.Label43.Text = "Enable"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(714, 33)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(34, 13)
        Me.Label31.TabIndex = 241
        Me.Label31.Text = "Modo"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(496, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 240
        Me.Label25.Text = "Enable"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(391, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 239
        Me.Label21.Text = "Enable"
        '
        'nudEnableFilter1
        '
        Me.nudEnableFilter1.Location = New System.Drawing.Point(538, 241)
        Me.nudEnableFilter1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnableFilter1.Name = "nudEnableFilter1"
        Me.nudEnableFilter1.Size = New System.Drawing.Size(33, 20)
        Me.nudEnableFilter1.TabIndex = 238
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(452, 264)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 13)
        Me.Label39.TabIndex = 237
        Me.Label39.Text = "Gain"
        '
        'tkbGainFilter1
        '
        Me.tkbGainFilter1.Location = New System.Drawing.Point(487, 267)
        Me.tkbGainFilter1.Maximum = 15
        Me.tkbGainFilter1.Minimum = -15
        Me.tkbGainFilter1.Name = "tkbGainFilter1"
        Me.tkbGainFilter1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbGainFilter1.Size = New System.Drawing.Size(34, 105)
        Me.tkbGainFilter1.TabIndex = 236
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(452, 225)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(28, 13)
        Me.Label38.TabIndex = 235
        Me.Label38.Text = "Freq"
        '
        'nudFreqFilter1
        '
        Me.nudFreqFilter1.Location = New System.Drawing.Point(455, 241)
        Me.nudFreqFilter1.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudFreqFilter1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudFreqFilter1.Name = "nudFreqFilter1"
        Me.nudFreqFilter1.Size = New System.Drawing.Size(67, 20)
        Me.nudFreqFilter1.TabIndex = 234
        Me.nudFreqFilter1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(452, 201)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(54, 13)
        Me.Label37.TabIndex = 233
        Me.Label37.Text = "Filter Ch"
        '
        'nudEnableLimiter1
        '
        Me.nudEnableLimiter1.Location = New System.Drawing.Point(717, 49)
        Me.nudEnableLimiter1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnableLimiter1.Name = "nudEnableLimiter1"
        Me.nudEnableLimiter1.Size = New System.Drawing.Size(33, 20)
        Me.nudEnableLimiter1.TabIndex = 232
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Enabled = False
        Me.Label28.Location = New System.Drawing.Point(633, 72)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 231
        Me.Label28.Text = "Decay"
        '
        'nudThresHoldLimiter1
        '
        Me.nudThresHoldLimiter1.Location = New System.Drawing.Point(636, 124)
        Me.nudThresHoldLimiter1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudThresHoldLimiter1.Minimum = New Decimal(New Integer() {24, 0, 0, -2147483648})
        Me.nudThresHoldLimiter1.Name = "nudThresHoldLimiter1"
        Me.nudThresHoldLimiter1.Size = New System.Drawing.Size(67, 20)
        Me.nudThresHoldLimiter1.TabIndex = 230
        Me.nudThresHoldLimiter1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(633, 33)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(21, 13)
        Me.Label29.TabIndex = 229
        Me.Label29.Text = "TC"
        '
        'nudDecayLimiter1
        '
        Me.nudDecayLimiter1.Location = New System.Drawing.Point(636, 88)
        Me.nudDecayLimiter1.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudDecayLimiter1.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDecayLimiter1.Name = "nudDecayLimiter1"
        Me.nudDecayLimiter1.Size = New System.Drawing.Size(67, 20)
        Me.nudDecayLimiter1.TabIndex = 228
        Me.nudDecayLimiter1.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(633, 111)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 13)
        Me.Label30.TabIndex = 227
        Me.Label30.Text = "ThresHold"
        '
        'nudTCLimiter1
        '
        Me.nudTCLimiter1.Location = New System.Drawing.Point(636, 49)
        Me.nudTCLimiter1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudTCLimiter1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTCLimiter1.Name = "nudTCLimiter1"
        Me.nudTCLimiter1.Size = New System.Drawing.Size(67, 20)
        Me.nudTCLimiter1.TabIndex = 226
        Me.nudTCLimiter1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(633, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 13)
        Me.Label27.TabIndex = 225
        Me.Label27.Text = "Limiter Ch"
        '
        'nudEnableLoudNess1
        '
        Me.nudEnableLoudNess1.Location = New System.Drawing.Point(499, 49)
        Me.nudEnableLoudNess1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnableLoudNess1.Name = "nudEnableLoudNess1"
        Me.nudEnableLoudNess1.Size = New System.Drawing.Size(33, 20)
        Me.nudEnableLoudNess1.TabIndex = 224
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(477, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 13)
        Me.Label24.TabIndex = 223
        Me.Label24.Text = "Loudness Ch"
        '
        'nudEqInputEnable1
        '
        Me.nudEqInputEnable1.Location = New System.Drawing.Point(394, 49)
        Me.nudEqInputEnable1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEqInputEnable1.Name = "nudEqInputEnable1"
        Me.nudEqInputEnable1.Size = New System.Drawing.Size(33, 20)
        Me.nudEqInputEnable1.TabIndex = 222
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(346, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 221
        Me.Label15.Text = "Gain"
        '
        'tkbEqInputGain1
        '
        Me.tkbEqInputGain1.Location = New System.Drawing.Point(349, 42)
        Me.tkbEqInputGain1.Maximum = 15
        Me.tkbEqInputGain1.Minimum = -15
        Me.tkbEqInputGain1.Name = "tkbEqInputGain1"
        Me.tkbEqInputGain1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbEqInputGain1.Size = New System.Drawing.Size(34, 138)
        Me.tkbEqInputGain1.TabIndex = 220
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(248, 144)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 219
        Me.Label14.Text = "Q_Slope"
        '
        'nudEqInputQ_Slope1
        '
        Me.nudEqInputQ_Slope1.Location = New System.Drawing.Point(251, 160)
        Me.nudEqInputQ_Slope1.Maximum = New Decimal(New Integer() {5100, 0, 0, 0})
        Me.nudEqInputQ_Slope1.Name = "nudEqInputQ_Slope1"
        Me.nudEqInputQ_Slope1.Size = New System.Drawing.Size(67, 20)
        Me.nudEqInputQ_Slope1.TabIndex = 218
        Me.nudEqInputQ_Slope1.Value = New Decimal(New Integer() {141, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(248, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 217
        Me.Label13.Text = "Freq"
        '
        'nudEqInputFreq1
        '
        Me.nudEqInputFreq1.Location = New System.Drawing.Point(251, 117)
        Me.nudEqInputFreq1.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudEqInputFreq1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudEqInputFreq1.Name = "nudEqInputFreq1"
        Me.nudEqInputFreq1.Size = New System.Drawing.Size(67, 20)
        Me.nudEqInputFreq1.TabIndex = 216
        Me.nudEqInputFreq1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(248, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 215
        Me.Label12.Text = "Boost"
        '
        'nudEqInputBoost1
        '
        Me.nudEqInputBoost1.Location = New System.Drawing.Point(251, 81)
        Me.nudEqInputBoost1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudEqInputBoost1.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nudEqInputBoost1.Name = "nudEqInputBoost1"
        Me.nudEqInputBoost1.Size = New System.Drawing.Size(67, 20)
        Me.nudEqInputBoost1.TabIndex = 214
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(248, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 213
        Me.Label11.Text = "Band"
        '
        'nudEqInputBand1
        '
        Me.nudEqInputBand1.Location = New System.Drawing.Point(251, 42)
        Me.nudEqInputBand1.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.nudEqInputBand1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEqInputBand1.Name = "nudEqInputBand1"
        Me.nudEqInputBand1.Size = New System.Drawing.Size(67, 20)
        Me.nudEqInputBand1.TabIndex = 212
        Me.nudEqInputBand1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(278, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 211
        Me.Label9.Text = "Eq Input Ch"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(150, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 210
        Me.Label7.Text = " Gain Input Ch"
        '
        'tkbGainInput1
        '
        Me.tkbGainInput1.Location = New System.Drawing.Point(165, 26)
        Me.tkbGainInput1.Maximum = 0
        Me.tkbGainInput1.Minimum = -100
        Me.tkbGainInput1.Name = "tkbGainInput1"
        Me.tkbGainInput1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbGainInput1.Size = New System.Drawing.Size(34, 154)
        Me.tkbGainInput1.TabIndex = 209
        '
        'tkbGainLinearInputPrio
        '
        Me.tkbGainLinearInputPrio.Location = New System.Drawing.Point(38, 265)
        Me.tkbGainLinearInputPrio.Maximum = 1200
        Me.tkbGainLinearInputPrio.Minimum = -1500
        Me.tkbGainLinearInputPrio.Name = "tkbGainLinearInputPrio"
        Me.tkbGainLinearInputPrio.Size = New System.Drawing.Size(116, 34)
        Me.tkbGainLinearInputPrio.TabIndex = 208
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(33, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 13)
        Me.Label6.TabIndex = 207
        Me.Label6.Text = " Gain Linear Input Prio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(33, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 206
        Me.Label4.Text = " Gain Linear Input Ch"
        '
        'tkbGainLinearInput1
        '
        Me.tkbGainLinearInput1.Location = New System.Drawing.Point(36, 88)
        Me.tkbGainLinearInput1.Maximum = 1200
        Me.tkbGainLinearInput1.Minimum = -1500
        Me.tkbGainLinearInput1.Name = "tkbGainLinearInput1"
        Me.tkbGainLinearInput1.Size = New System.Drawing.Size(116, 34)
        Me.tkbGainLinearInput1.TabIndex = 205
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1092, 674)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ETX"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1092, 674)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Canales"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1092, 674)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "CobraNet"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IP, Me.Equipo, Me.Firmware, Me.Estado, Me.Fuente})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(549, 210)
        Me.DataGridView1.TabIndex = 0
        '
        'IP
        '
        Me.IP.HeaderText = "IP"
        Me.IP.Name = "IP"
        Me.IP.ReadOnly = True
        '
        'Equipo
        '
        Me.Equipo.HeaderText = "Equipo"
        Me.Equipo.Name = "Equipo"
        Me.Equipo.ReadOnly = True
        '
        'Firmware
        '
        Me.Firmware.HeaderText = "Firmware"
        Me.Firmware.Name = "Firmware"
        Me.Firmware.ReadOnly = True
        '
        'Estado
        '
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        '
        'Fuente
        '
        Me.Fuente.HeaderText = "F.A."
        Me.Fuente.Name = "Fuente"
        Me.Fuente.ReadOnly = True
        Me.Fuente.Width = 30
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.btBorraIncidencias)
        Me.TabPage5.Controls.Add(Me.lstIncidencias)
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1092, 674)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Logs"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.chkErrSobreTempETX)
        Me.GroupBox3.Controls.Add(Me.ChkErrFrontal)
        Me.GroupBox3.Controls.Add(Me.chkErrMod2)
        Me.GroupBox3.Controls.Add(Me.chkErrMod1)
        Me.GroupBox3.Controls.Add(Me.chkErrTempETX)
        Me.GroupBox3.Controls.Add(Me.chkErr3008)
        Me.GroupBox3.Controls.Add(Me.chkErrCobraNet)
        Me.GroupBox3.Controls.Add(Me.chkErrRAM)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 174)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(279, 264)
        Me.GroupBox3.TabIndex = 319
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Errores"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkErrComunicacion)
        Me.GroupBox4.Controls.Add(Me.chkErrCarga)
        Me.GroupBox4.Controls.Add(Me.chkErr12V)
        Me.GroupBox4.Controls.Add(Me.chkErrVP2)
        Me.GroupBox4.Controls.Add(Me.chkErrVP1)
        Me.GroupBox4.Controls.Add(Me.chkErr230I)
        Me.GroupBox4.Controls.Add(Me.chkErr230V)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 125)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(136, 118)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Fuente de Alimentacion"
        '
        'chkErrComunicacion
        '
        Me.chkErrComunicacion.AutoSize = True
        Me.chkErrComunicacion.Location = New System.Drawing.Point(75, 65)
        Me.chkErrComunicacion.Name = "chkErrComunicacion"
        Me.chkErrComunicacion.Size = New System.Drawing.Size(59, 17)
        Me.chkErrComunicacion.TabIndex = 10
        Me.chkErrComunicacion.Text = "Control"
        Me.chkErrComunicacion.UseVisualStyleBackColor = True
        '
        'chkErrCarga
        '
        Me.chkErrCarga.AutoSize = True
        Me.chkErrCarga.Location = New System.Drawing.Point(75, 42)
        Me.chkErrCarga.Name = "chkErrCarga"
        Me.chkErrCarga.Size = New System.Drawing.Size(54, 17)
        Me.chkErrCarga.TabIndex = 9
        Me.chkErrCarga.Text = "Carga"
        Me.chkErrCarga.UseVisualStyleBackColor = True
        '
        'chkErr12V
        '
        Me.chkErr12V.AutoSize = True
        Me.chkErr12V.Location = New System.Drawing.Point(75, 19)
        Me.chkErr12V.Name = "chkErr12V"
        Me.chkErr12V.Size = New System.Drawing.Size(48, 17)
        Me.chkErr12V.TabIndex = 8
        Me.chkErr12V.Text = "12 V"
        Me.chkErr12V.UseVisualStyleBackColor = True
        '
        'chkErrVP2
        '
        Me.chkErrVP2.AutoSize = True
        Me.chkErrVP2.Location = New System.Drawing.Point(6, 88)
        Me.chkErrVP2.Name = "chkErrVP2"
        Me.chkErrVP2.Size = New System.Drawing.Size(46, 17)
        Me.chkErrVP2.TabIndex = 7
        Me.chkErrVP2.Text = "VP2"
        Me.chkErrVP2.UseVisualStyleBackColor = True
        '
        'chkErrVP1
        '
        Me.chkErrVP1.AutoSize = True
        Me.chkErrVP1.Location = New System.Drawing.Point(6, 65)
        Me.chkErrVP1.Name = "chkErrVP1"
        Me.chkErrVP1.Size = New System.Drawing.Size(46, 17)
        Me.chkErrVP1.TabIndex = 6
        Me.chkErrVP1.Text = "VP1"
        Me.chkErrVP1.UseVisualStyleBackColor = True
        '
        'chkErr230I
        '
        Me.chkErr230I.AutoSize = True
        Me.chkErr230I.Location = New System.Drawing.Point(6, 42)
        Me.chkErr230I.Name = "chkErr230I"
        Me.chkErr230I.Size = New System.Drawing.Size(50, 17)
        Me.chkErr230I.TabIndex = 5
        Me.chkErr230I.Text = "230 I"
        Me.chkErr230I.UseVisualStyleBackColor = True
        '
        'chkErr230V
        '
        Me.chkErr230V.AutoSize = True
        Me.chkErr230V.Location = New System.Drawing.Point(6, 19)
        Me.chkErr230V.Name = "chkErr230V"
        Me.chkErr230V.Size = New System.Drawing.Size(54, 17)
        Me.chkErr230V.TabIndex = 4
        Me.chkErr230V.Text = "230 V"
        Me.chkErr230V.UseVisualStyleBackColor = True
        '
        'chkErrSobreTempETX
        '
        Me.chkErrSobreTempETX.AutoSize = True
        Me.chkErrSobreTempETX.Location = New System.Drawing.Point(137, 99)
        Me.chkErrSobreTempETX.Name = "chkErrSobreTempETX"
        Me.chkErrSobreTempETX.Size = New System.Drawing.Size(138, 17)
        Me.chkErrSobreTempETX.TabIndex = 9
        Me.chkErrSobreTempETX.Text = "SobreTemperatura ETX"
        Me.chkErrSobreTempETX.UseVisualStyleBackColor = True
        '
        'ChkErrFrontal
        '
        Me.ChkErrFrontal.AutoSize = True
        Me.ChkErrFrontal.Location = New System.Drawing.Point(137, 76)
        Me.ChkErrFrontal.Name = "ChkErrFrontal"
        Me.ChkErrFrontal.Size = New System.Drawing.Size(94, 17)
        Me.ChkErrFrontal.TabIndex = 8
        Me.ChkErrFrontal.Text = "Control Frontal"
        Me.ChkErrFrontal.UseVisualStyleBackColor = True
        '
        'chkErrMod2
        '
        Me.chkErrMod2.AutoSize = True
        Me.chkErrMod2.Location = New System.Drawing.Point(137, 54)
        Me.chkErrMod2.Name = "chkErrMod2"
        Me.chkErrMod2.Size = New System.Drawing.Size(115, 17)
        Me.chkErrMod2.TabIndex = 7
        Me.chkErrMod2.Text = "Control Canal 3 y 4"
        Me.chkErrMod2.UseVisualStyleBackColor = True
        '
        'chkErrMod1
        '
        Me.chkErrMod1.AutoSize = True
        Me.chkErrMod1.Location = New System.Drawing.Point(137, 31)
        Me.chkErrMod1.Name = "chkErrMod1"
        Me.chkErrMod1.Size = New System.Drawing.Size(115, 17)
        Me.chkErrMod1.TabIndex = 6
        Me.chkErrMod1.Text = "Control Canal 1 y 2"
        Me.chkErrMod1.UseVisualStyleBackColor = True
        '
        'chkErrTempETX
        '
        Me.chkErrTempETX.AutoSize = True
        Me.chkErrTempETX.Location = New System.Drawing.Point(9, 97)
        Me.chkErrTempETX.Name = "chkErrTempETX"
        Me.chkErrTempETX.Size = New System.Drawing.Size(122, 17)
        Me.chkErrTempETX.TabIndex = 3
        Me.chkErrTempETX.Text = "Sensado Temp ETX"
        Me.chkErrTempETX.UseVisualStyleBackColor = True
        '
        'chkErr3008
        '
        Me.chkErr3008.AutoSize = True
        Me.chkErr3008.Location = New System.Drawing.Point(9, 74)
        Me.chkErr3008.Name = "chkErr3008"
        Me.chkErr3008.Size = New System.Drawing.Size(131, 17)
        Me.chkErr3008.TabIndex = 2
        Me.chkErr3008.Text = "Sensado Alimentacion"
        Me.chkErr3008.UseVisualStyleBackColor = True
        '
        'chkErrCobraNet
        '
        Me.chkErrCobraNet.AutoSize = True
        Me.chkErrCobraNet.Location = New System.Drawing.Point(9, 52)
        Me.chkErrCobraNet.Name = "chkErrCobraNet"
        Me.chkErrCobraNet.Size = New System.Drawing.Size(71, 17)
        Me.chkErrCobraNet.TabIndex = 1
        Me.chkErrCobraNet.Text = "CobraNet"
        Me.chkErrCobraNet.UseVisualStyleBackColor = True
        '
        'chkErrRAM
        '
        Me.chkErrRAM.AutoSize = True
        Me.chkErrRAM.Location = New System.Drawing.Point(9, 29)
        Me.chkErrRAM.Name = "chkErrRAM"
        Me.chkErrRAM.Size = New System.Drawing.Size(50, 17)
        Me.chkErrRAM.TabIndex = 0
        Me.chkErrRAM.Text = "RAM"
        Me.chkErrRAM.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(373, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 318
        Me.Label1.Text = "Incidencias"
        '
        'btBorraIncidencias
        '
        Me.btBorraIncidencias.Location = New System.Drawing.Point(376, 135)
        Me.btBorraIncidencias.Name = "btBorraIncidencias"
        Me.btBorraIncidencias.Size = New System.Drawing.Size(108, 19)
        Me.btBorraIncidencias.TabIndex = 317
        Me.btBorraIncidencias.Text = "Borrar Incidencias"
        Me.btBorraIncidencias.UseVisualStyleBackColor = True
        '
        'lstIncidencias
        '
        Me.lstIncidencias.FormattingEnabled = True
        Me.lstIncidencias.Location = New System.Drawing.Point(370, 25)
        Me.lstIncidencias.Name = "lstIncidencias"
        Me.lstIncidencias.Size = New System.Drawing.Size(279, 108)
        Me.lstIncidencias.TabIndex = 316
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtLog)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(347, 162)
        Me.GroupBox5.TabIndex = 315
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Log"
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(13, 19)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(323, 137)
        Me.txtLog.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PresetsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1248, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PresetsToolStripMenuItem
        '
        Me.PresetsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarPresetToolStripMenuItem, Me.CargarPresetToolStripMenuItem, Me.CargarDefaultToolStripMenuItem})
        Me.PresetsToolStripMenuItem.Name = "PresetsToolStripMenuItem"
        Me.PresetsToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.PresetsToolStripMenuItem.Text = "&Archivo"
        '
        'GuardarPresetToolStripMenuItem
        '
        Me.GuardarPresetToolStripMenuItem.Name = "GuardarPresetToolStripMenuItem"
        Me.GuardarPresetToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.GuardarPresetToolStripMenuItem.Text = "&Guardar Preset"
        '
        'CargarPresetToolStripMenuItem
        '
        Me.CargarPresetToolStripMenuItem.Name = "CargarPresetToolStripMenuItem"
        Me.CargarPresetToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CargarPresetToolStripMenuItem.Text = "&Cargar Preset"
        '
        'CargarDefaultToolStripMenuItem
        '
        Me.CargarDefaultToolStripMenuItem.Name = "CargarDefaultToolStripMenuItem"
        Me.CargarDefaultToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CargarDefaultToolStripMenuItem.Text = "Cargar &Default"
        '
        'trvEquipos
        '
        Me.trvEquipos.Location = New System.Drawing.Point(12, 82)
        Me.trvEquipos.Name = "trvEquipos"
        Me.trvEquipos.Size = New System.Drawing.Size(120, 431)
        Me.trvEquipos.TabIndex = 2
        '
        'btnQuitarEquipo
        '
        Me.btnQuitarEquipo.Location = New System.Drawing.Point(107, 519)
        Me.btnQuitarEquipo.Name = "btnQuitarEquipo"
        Me.btnQuitarEquipo.Size = New System.Drawing.Size(25, 25)
        Me.btnQuitarEquipo.TabIndex = 3
        Me.btnQuitarEquipo.Text = "-"
        Me.btnQuitarEquipo.UseVisualStyleBackColor = True
        '
        'btnNuevoEquipo
        '
        Me.btnNuevoEquipo.Location = New System.Drawing.Point(76, 519)
        Me.btnNuevoEquipo.Name = "btnNuevoEquipo"
        Me.btnNuevoEquipo.Size = New System.Drawing.Size(25, 25)
        Me.btnNuevoEquipo.TabIndex = 3
        Me.btnNuevoEquipo.Text = "+"
        Me.btnNuevoEquipo.UseVisualStyleBackColor = True
        '
        'btnExpandAll
        '
        Me.btnExpandAll.Location = New System.Drawing.Point(45, 519)
        Me.btnExpandAll.Name = "btnExpandAll"
        Me.btnExpandAll.Size = New System.Drawing.Size(25, 25)
        Me.btnExpandAll.TabIndex = 3
        Me.btnExpandAll.Text = ">"
        Me.btnExpandAll.UseVisualStyleBackColor = True
        '
        'btnCollapseAll
        '
        Me.btnCollapseAll.Location = New System.Drawing.Point(12, 519)
        Me.btnCollapseAll.Name = "btnCollapseAll"
        Me.btnCollapseAll.Size = New System.Drawing.Size(25, 25)
        Me.btnCollapseAll.TabIndex = 3
        Me.btnCollapseAll.Text = "<"
        Me.btnCollapseAll.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1248, 726)
        Me.Controls.Add(Me.btnCollapseAll)
        Me.Controls.Add(Me.btnExpandAll)
        Me.Controls.Add(Me.btnNuevoEquipo)
        Me.Controls.Add(Me.btnQuitarEquipo)
        Me.Controls.Add(Me.trvEquipos)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "STV"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudUmbralPuertaRuido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInput_channel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAddr_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainInputPrio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbFilterPrioGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilterPrioQ_Slope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilterPrioFreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilterPrioBoost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainOutput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbDC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEnableTone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainTone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFreqTone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEnableFilter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainFilter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFreqFilter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEnableLimiter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudThresHoldLimiter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecayLimiter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTCLimiter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEnableLoudNess1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputEnable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbEqInputGain1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputQ_Slope1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputFreq1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputBoost1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputBand1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainInput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainLinearInputPrio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbGainLinearInput1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
