Partial Class frmControlSTV
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlSTV))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.spContenedor = New System.Windows.Forms.SplitContainer()
        Me.cbxRangoIPs = New System.Windows.Forms.CheckBox()
        Me.ibxIP2 = New ipTextbox.ipTextBox()
        Me.ibxIP1 = New ipTextbox.ipTextBox()
        Me.dgvEquipos = New System.Windows.Forms.DataGridView()
        Me.IP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Equipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Firmware = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Logo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmnEquipos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuContextualEquiposSeleccionarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContextualEquiposDeseleccionarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuContextualEquiposEliminarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContextualEquiposEliminarSeleccionados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuContextualEquiposResetearTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContextualEquiposResetearSeleccionados = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddEquipos = New System.Windows.Forms.Button()
        Me.tbcSTV = New System.Windows.Forms.TabControl()
        Me.tbcSTVgeneral = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbPowerOn = New System.Windows.Forms.RadioButton()
        Me.rbStandby = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbAnalogica = New System.Windows.Forms.RadioButton()
        Me.rbDigital = New System.Windows.Forms.RadioButton()
        Me.btngenValoresFab = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.btnGenReset = New System.Windows.Forms.Button()
        Me.pnlModeloSTV = New System.Windows.Forms.Panel()
        Me.ckEnableEtherNet = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.rb4400 = New System.Windows.Forms.RadioButton()
        Me.chkCobraNet = New System.Windows.Forms.CheckBox()
        Me.rb4200 = New System.Windows.Forms.RadioButton()
        Me.rb2800 = New System.Windows.Forms.RadioButton()
        Me.rb2400 = New System.Windows.Forms.RadioButton()
        Me.rb2200 = New System.Windows.Forms.RadioButton()
        Me.pnlSTVGeneral = New System.Windows.Forms.Panel()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.tbxGenVNominal = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.tbxGenINominal = New System.Windows.Forms.TextBox()
        Me.tbxGenCNominal = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cbxLogoGen = New System.Windows.Forms.CheckBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.cbxVentEtx = New System.Windows.Forms.CheckBox()
        Me.tbxTempEtx = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbxIdiomaGen = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbxClaveGen = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbxTraseraGen = New System.Windows.Forms.CheckBox()
        Me.tbxVersionGen = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbxIPgen = New System.Windows.Forms.TextBox()
        Me.tbxEquipoGen = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbcSTVmedidas = New System.Windows.Forms.TabPage()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.btnSensadoFuente = New System.Windows.Forms.Button()
        Me.btnSensadoMods = New System.Windows.Forms.Button()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.pnlMedCh4 = New System.Windows.Forms.Panel()
        Me.cbxMedDCCh4 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipNCh4 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipPCh4 = New System.Windows.Forms.CheckBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.tbxMedInCh4 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.tbxMedIpCh4 = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.tbxMedVnCh4 = New System.Windows.Forms.TextBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.tbxMedZCh4 = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.tbxMedICh4 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.tbxMedVpCh4 = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.tbxMedPCh4 = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.tbxMedVCh4 = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.tbxMedVumECh4 = New System.Windows.Forms.TextBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.pnlMedCh3 = New System.Windows.Forms.Panel()
        Me.cbxMedDCCh3 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipNCh3 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipPCh3 = New System.Windows.Forms.CheckBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.tbxMedInCh3 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.tbxMedIpCh3 = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.tbxMedVnCh3 = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.tbxMedZCh3 = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.tbxMedICh3 = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.tbxMedVpCh3 = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.tbxMedPCh3 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.tbxMedVCh3 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.tbxMedVumECh3 = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.pnlMedCh2 = New System.Windows.Forms.Panel()
        Me.cbxMedDCCh2 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipNCh2 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipPCh2 = New System.Windows.Forms.CheckBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.tbxMedInCh2 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.tbxMedIpCh2 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.tbxMedVnCh2 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.tbxMedZCh2 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.tbxMedICh2 = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.tbxMedVpCh2 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.tbxMedPCh2 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.tbxMedVCh2 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.tbxMedVumECh2 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.pnlMedCh1 = New System.Windows.Forms.Panel()
        Me.cbxMedDCCh1 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipNCh1 = New System.Windows.Forms.CheckBox()
        Me.cbxMedClipPCh1 = New System.Windows.Forms.CheckBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.tbxMedInCh1 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.tbxMedIpCh1 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.tbxMedVnCh1 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.tbxMedZCh1 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.tbxMedICh1 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.tbxMedVpCh1 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.tbxMedPCh1 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.tbxMedVCh1 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.tbxMedVumECh1 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.pnlMedFA = New System.Windows.Forms.Panel()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.tbxFA75Vdn = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.tbxFA75Vdp = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tbxFA75Vin = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tbxFA75Vip = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.tbxFA230V = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tbxFA230i = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tbxFA12vn = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbxFA12vp = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbcSTVcanales = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkGLineal = New System.Windows.Forms.CheckBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.tkbGainLinearInput1 = New System.Windows.Forms.TrackBar()
        Me.lblGainLinearInput1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnChCargaFabrica = New System.Windows.Forms.Button()
        Me.btnChCargaPreset = New System.Windows.Forms.Button()
        Me.btnChGuardaPreset = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.chkLoudness = New System.Windows.Forms.CheckBox()
        Me.chkMute = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tbxChLimThreshold = New System.Windows.Forms.TextBox()
        Me.rbtChLim100v = New System.Windows.Forms.RadioButton()
        Me.tbxChLimDecay = New System.Windows.Forms.TextBox()
        Me.tbxChLimTC = New System.Windows.Forms.TextBox()
        Me.rbtChLim70v = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.tbxTempAmbChs = New System.Windows.Forms.TextBox()
        Me.tbxTempPlacaChs = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tbxTempCanalChs = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.chkDC = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tkbDC1 = New System.Windows.Forms.TrackBar()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lblDC1 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cbxClpChs = New System.Windows.Forms.CheckBox()
        Me.cbxCAchs = New System.Windows.Forms.CheckBox()
        Me.cbxCCchs = New System.Windows.Forms.CheckBox()
        Me.cbxVentiladorChs = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.tkbGainTono = New System.Windows.Forms.TrackBar()
        Me.lblTono = New System.Windows.Forms.Label()
        Me.lblGainTone1 = New System.Windows.Forms.Label()
        Me.chkTono = New System.Windows.Forms.CheckBox()
        Me.lblGainTonoTxt = New System.Windows.Forms.Label()
        Me.lblFreqTono = New System.Windows.Forms.Label()
        Me.nudFreqTono = New System.Windows.Forms.NumericUpDown()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.tkbGainFilter1 = New System.Windows.Forms.TrackBar()
        Me.lblFiltro = New System.Windows.Forms.Label()
        Me.lblGainFilter1 = New System.Windows.Forms.Label()
        Me.chkFiltro = New System.Windows.Forms.CheckBox()
        Me.lblGainFiltroTxt = New System.Windows.Forms.Label()
        Me.lblFreqFiltro = New System.Windows.Forms.Label()
        Me.nudFreqFilter = New System.Windows.Forms.NumericUpDown()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tkbGainOutput1 = New System.Windows.Forms.TrackBar()
        Me.lblGainOutput1 = New System.Windows.Forms.Label()
        Me.pbxVUMout = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.tkbGainInput1 = New System.Windows.Forms.TrackBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblGainInput1 = New System.Windows.Forms.Label()
        Me.pbxVUMin = New System.Windows.Forms.PictureBox()
        Me.pnlChEq = New System.Windows.Forms.Panel()
        Me.lblEqInputGain1 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.nudEqInputBand1 = New System.Windows.Forms.NumericUpDown()
        Me.chkEQ = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nudEqInputBoost1 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.nudEqInputFreq1 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nudEqInputQ_Slope1 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tkbEqInputGain1 = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbtCanal1 = New System.Windows.Forms.RadioButton()
        Me.rbtCanal2 = New System.Windows.Forms.RadioButton()
        Me.rbtCanal3 = New System.Windows.Forms.RadioButton()
        Me.rbtCanal4 = New System.Windows.Forms.RadioButton()
        Me.tbcSTVprioridad = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.chkGLinealPrio = New System.Windows.Forms.CheckBox()
        Me.tkbGainLinearInputPrio = New System.Windows.Forms.TrackBar()
        Me.lblGainLinearInputPrio = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.pnlPrioPresets = New System.Windows.Forms.Panel()
        Me.btnPrioCargaFabrica = New System.Windows.Forms.Button()
        Me.btnPrioCargaPreset = New System.Windows.Forms.Button()
        Me.btnPrioGuardaPreset = New System.Windows.Forms.Button()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.pnlPrioConfig = New System.Windows.Forms.Panel()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.chkManiobra5vPrio = New System.Windows.Forms.CheckBox()
        Me.chkPuertaRuidoPrio = New System.Windows.Forms.CheckBox()
        Me.nudUmbralPuertaRuido = New System.Windows.Forms.NumericUpDown()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.pnlPrioFilter = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.nudFilterPrioBoost = New System.Windows.Forms.NumericUpDown()
        Me.nudFilterPrioFreq = New System.Windows.Forms.NumericUpDown()
        Me.nudFilterPrioQ_Slope = New System.Windows.Forms.NumericUpDown()
        Me.tkbFilterPrioGain = New System.Windows.Forms.TrackBar()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lblFilterPrioGain = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.pnlPrioGain = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.tkbGainInputPrio = New System.Windows.Forms.TrackBar()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lblGainInputPrio = New System.Windows.Forms.Label()
        Me.tbcSTVcobranet = New System.Windows.Forms.TabPage()
        Me.pnlCobC4 = New System.Windows.Forms.Panel()
        Me.btnBdC4cob = New System.Windows.Forms.Button()
        Me.btnKnC4cob = New System.Windows.Forms.Button()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.btnZnC4cob = New System.Windows.Forms.Button()
        Me.btnFnC4cob = New System.Windows.Forms.Button()
        Me.tbxZnC4cob = New System.Windows.Forms.TextBox()
        Me.tbxFnC4cob = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.tbxBdC4cob = New System.Windows.Forms.TextBox()
        Me.tbxChC4cob = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.pnlCobC3 = New System.Windows.Forms.Panel()
        Me.btnBdC3cob = New System.Windows.Forms.Button()
        Me.btnKnC3cob = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.btnZnC3cob = New System.Windows.Forms.Button()
        Me.btnFnC3cob = New System.Windows.Forms.Button()
        Me.tbxZnC3cob = New System.Windows.Forms.TextBox()
        Me.tbxFnC3cob = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbxBdC3cob = New System.Windows.Forms.TextBox()
        Me.tbxChC3cob = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.pnlCobC2 = New System.Windows.Forms.Panel()
        Me.btnBdC2cob = New System.Windows.Forms.Button()
        Me.btnKnC2cob = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.btnZnC2cob = New System.Windows.Forms.Button()
        Me.btnFnC2cob = New System.Windows.Forms.Button()
        Me.tbxZnC2cob = New System.Windows.Forms.TextBox()
        Me.tbxFnC2cob = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbxBdC2cob = New System.Windows.Forms.TextBox()
        Me.tbxChC2cob = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.pnlCobC1 = New System.Windows.Forms.Panel()
        Me.btnBdC1cob = New System.Windows.Forms.Button()
        Me.btnKnC1cob = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.btnZnC1cob = New System.Windows.Forms.Button()
        Me.btnFnC1cob = New System.Windows.Forms.Button()
        Me.tbxZnC1cob = New System.Windows.Forms.TextBox()
        Me.tbxFnC1cob = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbxBdC1cob = New System.Windows.Forms.TextBox()
        Me.tbxChC1cob = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlCobPrio = New System.Windows.Forms.Panel()
        Me.btnBdCPcob = New System.Windows.Forms.Button()
        Me.btnKnCPcob = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.tbxBdPrioNet = New System.Windows.Forms.TextBox()
        Me.cbxPrioNETact = New System.Windows.Forms.CheckBox()
        Me.tbxChPrioNet = New System.Windows.Forms.TextBox()
        Me.cbxPrioNEThab = New System.Windows.Forms.CheckBox()
        Me.lblCobPrioBd = New System.Windows.Forms.Label()
        Me.lblCobPrioCh = New System.Windows.Forms.Label()
        Me.tbcSTVlogs = New System.Windows.Forms.TabPage()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.tbxLogComMdl2 = New System.Windows.Forms.TextBox()
        Me.lblLogComMdl2 = New System.Windows.Forms.Label()
        Me.tbxLogComMdl1 = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.lblLogComMdl1 = New System.Windows.Forms.Label()
        Me.pnlErrores = New System.Windows.Forms.Panel()
        Me.gbxErrChans = New System.Windows.Forms.GroupBox()
        Me.cbxExRotoC4 = New System.Windows.Forms.CheckBox()
        Me.cbxExRotoC3 = New System.Windows.Forms.CheckBox()
        Me.cbxClipC4 = New System.Windows.Forms.CheckBox()
        Me.cbxClipC3 = New System.Windows.Forms.CheckBox()
        Me.cbxTestDerivC4 = New System.Windows.Forms.CheckBox()
        Me.cbxTestDerivC3 = New System.Windows.Forms.CheckBox()
        Me.cbxTestSimC4 = New System.Windows.Forms.CheckBox()
        Me.cbxTestSimC3 = New System.Windows.Forms.CheckBox()
        Me.cbxTestGanC4 = New System.Windows.Forms.CheckBox()
        Me.cbxTestGanC3 = New System.Windows.Forms.CheckBox()
        Me.cbxProtC4 = New System.Windows.Forms.CheckBox()
        Me.cbxProtC3 = New System.Windows.Forms.CheckBox()
        Me.cbxExRotoC2 = New System.Windows.Forms.CheckBox()
        Me.cbxExRotoC1 = New System.Windows.Forms.CheckBox()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.cbxClipC2 = New System.Windows.Forms.CheckBox()
        Me.cbxClipC1 = New System.Windows.Forms.CheckBox()
        Me.cbxTestDerivC2 = New System.Windows.Forms.CheckBox()
        Me.cbxTestDerivC1 = New System.Windows.Forms.CheckBox()
        Me.cbxTestSimC2 = New System.Windows.Forms.CheckBox()
        Me.cbxTestSimC1 = New System.Windows.Forms.CheckBox()
        Me.cbxTestGanC2 = New System.Windows.Forms.CheckBox()
        Me.cbxTestGanC1 = New System.Windows.Forms.CheckBox()
        Me.cbxProtC2 = New System.Windows.Forms.CheckBox()
        Me.cbxProtC1 = New System.Windows.Forms.CheckBox()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.gbxErrMods = New System.Windows.Forms.GroupBox()
        Me.cbxErrWrPresetEepromM2 = New System.Windows.Forms.CheckBox()
        Me.cbxErrWrPresetEepromM1 = New System.Windows.Forms.CheckBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.cbxErrMpcM2 = New System.Windows.Forms.CheckBox()
        Me.cbxErrMpcM1 = New System.Windows.Forms.CheckBox()
        Me.cbxErrPresetAdauM2 = New System.Windows.Forms.CheckBox()
        Me.cbxErrPresetAdauM1 = New System.Windows.Forms.CheckBox()
        Me.cbxErrRunAdauM2 = New System.Windows.Forms.CheckBox()
        Me.cbxErrRunAdauM1 = New System.Windows.Forms.CheckBox()
        Me.cbxErrWrAdauM2 = New System.Windows.Forms.CheckBox()
        Me.cbxErrWrAdauM1 = New System.Windows.Forms.CheckBox()
        Me.cbxErrEepromM2 = New System.Windows.Forms.CheckBox()
        Me.cbxErrEepromM1 = New System.Windows.Forms.CheckBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.gbxErrFuente = New System.Windows.Forms.GroupBox()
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
        Me.pnlIncidencias = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btBorraIncidencias = New System.Windows.Forms.Button()
        Me.lstIncidencias = New System.Windows.Forms.ListBox()
        Me.pnlLog = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbxLogLog = New System.Windows.Forms.TextBox()
        Me.tmrConectado = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.sfdListaIPs = New System.Windows.Forms.SaveFileDialog()
        Me.ofdListaIPs = New System.Windows.Forms.OpenFileDialog()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tmrVumetros = New System.Windows.Forms.Timer(Me.components)
        Me.mnuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarIPsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargarIPsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEquipoGuardarPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEquipoCargarPreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEquipoSeleccionarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEquipoDeseleccionarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEquipoEliminarSeleccionados = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEquipoEliminarTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEquipoResetearSeleccionados = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEquipoResetearTodos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SensadoDeFuenteAliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoPersonalizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoLogoPersonalizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarLogoDeTodosLosEquiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdiomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sfdPresetEquipo = New System.Windows.Forms.SaveFileDialog()
        Me.ofdPresetEquipo = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.spContenedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spContenedor.Panel1.SuspendLayout()
        Me.spContenedor.Panel2.SuspendLayout()
        Me.spContenedor.SuspendLayout()
        CType(Me.dgvEquipos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnEquipos.SuspendLayout()
        Me.tbcSTV.SuspendLayout()
        Me.tbcSTVgeneral.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlModeloSTV.SuspendLayout()
        Me.pnlSTVGeneral.SuspendLayout()
        Me.tbcSTVmedidas.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.pnlMedCh4.SuspendLayout()
        Me.pnlMedCh3.SuspendLayout()
        Me.pnlMedCh2.SuspendLayout()
        Me.pnlMedCh1.SuspendLayout()
        Me.pnlMedFA.SuspendLayout()
        Me.tbcSTVcanales.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.tkbGainLinearInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.tkbDC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.tkbGainTono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFreqTono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.tkbGainFilter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFreqFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.tkbGainOutput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxVUMout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.tkbGainInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxVUMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChEq.SuspendLayout()
        CType(Me.nudEqInputBand1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputBoost1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputFreq1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEqInputQ_Slope1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbEqInputGain1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.tbcSTVprioridad.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.tkbGainLinearInputPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrioPresets.SuspendLayout()
        Me.pnlPrioConfig.SuspendLayout()
        CType(Me.nudUmbralPuertaRuido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrioFilter.SuspendLayout()
        CType(Me.nudFilterPrioBoost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilterPrioFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilterPrioQ_Slope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbFilterPrioGain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrioGain.SuspendLayout()
        CType(Me.tkbGainInputPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbcSTVcobranet.SuspendLayout()
        Me.pnlCobC4.SuspendLayout()
        Me.pnlCobC3.SuspendLayout()
        Me.pnlCobC2.SuspendLayout()
        Me.pnlCobC1.SuspendLayout()
        Me.pnlCobPrio.SuspendLayout()
        Me.tbcSTVlogs.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.pnlErrores.SuspendLayout()
        Me.gbxErrChans.SuspendLayout()
        Me.gbxErrMods.SuspendLayout()
        Me.gbxErrFuente.SuspendLayout()
        Me.pnlIncidencias.SuspendLayout()
        Me.pnlLog.SuspendLayout()
        Me.mnuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'spContenedor
        '
        resources.ApplyResources(Me.spContenedor, "spContenedor")
        Me.spContenedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spContenedor.Name = "spContenedor"
        '
        'spContenedor.Panel1
        '
        resources.ApplyResources(Me.spContenedor.Panel1, "spContenedor.Panel1")
        Me.spContenedor.Panel1.Controls.Add(Me.cbxRangoIPs)
        Me.spContenedor.Panel1.Controls.Add(Me.ibxIP2)
        Me.spContenedor.Panel1.Controls.Add(Me.ibxIP1)
        Me.spContenedor.Panel1.Controls.Add(Me.dgvEquipos)
        Me.spContenedor.Panel1.Controls.Add(Me.btnAddEquipos)
        Me.ToolTip1.SetToolTip(Me.spContenedor.Panel1, resources.GetString("spContenedor.Panel1.ToolTip"))
        '
        'spContenedor.Panel2
        '
        resources.ApplyResources(Me.spContenedor.Panel2, "spContenedor.Panel2")
        Me.spContenedor.Panel2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.spContenedor.Panel2.Controls.Add(Me.tbcSTV)
        Me.ToolTip1.SetToolTip(Me.spContenedor.Panel2, resources.GetString("spContenedor.Panel2.ToolTip"))
        Me.ToolTip1.SetToolTip(Me.spContenedor, resources.GetString("spContenedor.ToolTip"))
        '
        'cbxRangoIPs
        '
        resources.ApplyResources(Me.cbxRangoIPs, "cbxRangoIPs")
        Me.cbxRangoIPs.Name = "cbxRangoIPs"
        Me.ToolTip1.SetToolTip(Me.cbxRangoIPs, resources.GetString("cbxRangoIPs.ToolTip"))
        Me.cbxRangoIPs.UseVisualStyleBackColor = True
        '
        'ibxIP2
        '
        resources.ApplyResources(Me.ibxIP2, "ibxIP2")
        Me.ibxIP2.BackColor = System.Drawing.SystemColors.Window
        Me.ibxIP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ibxIP2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibxIP2.IPaddress = "192.168.0.3"
        Me.ibxIP2.Name = "ibxIP2"
        Me.ibxIP2.rangeAEnabled = False
        Me.ibxIP2.rangeAMaximun = 255
        Me.ibxIP2.rangeAMininum = 0
        Me.ibxIP2.RangeAValue = 192
        Me.ibxIP2.rangeBEnabled = False
        Me.ibxIP2.rangeBMaximun = 255
        Me.ibxIP2.rangeBMininum = 0
        Me.ibxIP2.RangeBValue = 168
        Me.ibxIP2.rangeCEnabled = True
        Me.ibxIP2.rangeCMaximun = 255
        Me.ibxIP2.rangeCMininum = 0
        Me.ibxIP2.RangeCValue = 0
        Me.ibxIP2.rangeDEnabled = True
        Me.ibxIP2.rangeDMaximun = 255
        Me.ibxIP2.rangeDMininum = 0
        Me.ibxIP2.RangeDValue = 3
        Me.ToolTip1.SetToolTip(Me.ibxIP2, resources.GetString("ibxIP2.ToolTip"))
        '
        'ibxIP1
        '
        resources.ApplyResources(Me.ibxIP1, "ibxIP1")
        Me.ibxIP1.BackColor = System.Drawing.SystemColors.Window
        Me.ibxIP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ibxIP1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ibxIP1.IPaddress = "192.168.0.3"
        Me.ibxIP1.Name = "ibxIP1"
        Me.ibxIP1.rangeAEnabled = True
        Me.ibxIP1.rangeAMaximun = 255
        Me.ibxIP1.rangeAMininum = 0
        Me.ibxIP1.RangeAValue = 192
        Me.ibxIP1.rangeBEnabled = True
        Me.ibxIP1.rangeBMaximun = 255
        Me.ibxIP1.rangeBMininum = 0
        Me.ibxIP1.RangeBValue = 168
        Me.ibxIP1.rangeCEnabled = True
        Me.ibxIP1.rangeCMaximun = 255
        Me.ibxIP1.rangeCMininum = 0
        Me.ibxIP1.RangeCValue = 0
        Me.ibxIP1.rangeDEnabled = True
        Me.ibxIP1.rangeDMaximun = 255
        Me.ibxIP1.rangeDMininum = 0
        Me.ibxIP1.RangeDValue = 3
        Me.ToolTip1.SetToolTip(Me.ibxIP1, resources.GetString("ibxIP1.ToolTip"))
        '
        'dgvEquipos
        '
        resources.ApplyResources(Me.dgvEquipos, "dgvEquipos")
        Me.dgvEquipos.AllowUserToAddRows = False
        Me.dgvEquipos.AllowUserToDeleteRows = False
        Me.dgvEquipos.AllowUserToResizeColumns = False
        Me.dgvEquipos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.dgvEquipos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEquipos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEquipos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEquipos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEquipos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IP, Me.Equipo, Me.Firmware, Me.Estado, Me.Logo})
        Me.dgvEquipos.ContextMenuStrip = Me.cmnEquipos
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEquipos.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEquipos.EnableHeadersVisualStyles = False
        Me.dgvEquipos.Name = "dgvEquipos"
        Me.dgvEquipos.ReadOnly = True
        Me.dgvEquipos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEquipos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEquipos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvEquipos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEquipos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEquipos.ShowEditingIcon = False
        Me.ToolTip1.SetToolTip(Me.dgvEquipos, resources.GetString("dgvEquipos.ToolTip"))
        '
        'IP
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.Format = "###.###.###.###"
        DataGridViewCellStyle6.NullValue = "000.000.000.000"
        Me.IP.DefaultCellStyle = DataGridViewCellStyle6
        Me.IP.Frozen = True
        resources.ApplyResources(Me.IP, "IP")
        Me.IP.Name = "IP"
        Me.IP.ReadOnly = True
        Me.IP.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Equipo
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Equipo.DefaultCellStyle = DataGridViewCellStyle7
        Me.Equipo.Frozen = True
        resources.ApplyResources(Me.Equipo, "Equipo")
        Me.Equipo.Name = "Equipo"
        Me.Equipo.ReadOnly = True
        Me.Equipo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Firmware
        '
        Me.Firmware.Frozen = True
        resources.ApplyResources(Me.Firmware, "Firmware")
        Me.Firmware.Name = "Firmware"
        Me.Firmware.ReadOnly = True
        Me.Firmware.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Estado
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Estado.DefaultCellStyle = DataGridViewCellStyle8
        Me.Estado.Frozen = True
        resources.ApplyResources(Me.Estado, "Estado")
        Me.Estado.Image = My.Resources.Resources.stv_off
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Estado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Logo
        '
        Me.Logo.Frozen = True
        resources.ApplyResources(Me.Logo, "Logo")
        Me.Logo.Name = "Logo"
        Me.Logo.ReadOnly = True
        Me.Logo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'cmnEquipos
        '
        resources.ApplyResources(Me.cmnEquipos, "cmnEquipos")
        Me.cmnEquipos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuContextualEquiposSeleccionarTodos, Me.MenuContextualEquiposDeseleccionarTodos, Me.ToolStripSeparator2, Me.MenuContextualEquiposEliminarTodos, Me.MenuContextualEquiposEliminarSeleccionados, Me.ToolStripSeparator3, Me.MenuContextualEquiposResetearTodos, Me.MenuContextualEquiposResetearSeleccionados})
        Me.cmnEquipos.Name = "cmnEquipos"
        Me.ToolTip1.SetToolTip(Me.cmnEquipos, resources.GetString("cmnEquipos.ToolTip"))
        '
        'MenuContextualEquiposSeleccionarTodos
        '
        resources.ApplyResources(Me.MenuContextualEquiposSeleccionarTodos, "MenuContextualEquiposSeleccionarTodos")
        Me.MenuContextualEquiposSeleccionarTodos.Name = "MenuContextualEquiposSeleccionarTodos"
        '
        'MenuContextualEquiposDeseleccionarTodos
        '
        resources.ApplyResources(Me.MenuContextualEquiposDeseleccionarTodos, "MenuContextualEquiposDeseleccionarTodos")
        Me.MenuContextualEquiposDeseleccionarTodos.Name = "MenuContextualEquiposDeseleccionarTodos"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'MenuContextualEquiposEliminarTodos
        '
        resources.ApplyResources(Me.MenuContextualEquiposEliminarTodos, "MenuContextualEquiposEliminarTodos")
        Me.MenuContextualEquiposEliminarTodos.Name = "MenuContextualEquiposEliminarTodos"
        '
        'MenuContextualEquiposEliminarSeleccionados
        '
        resources.ApplyResources(Me.MenuContextualEquiposEliminarSeleccionados, "MenuContextualEquiposEliminarSeleccionados")
        Me.MenuContextualEquiposEliminarSeleccionados.Name = "MenuContextualEquiposEliminarSeleccionados"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'MenuContextualEquiposResetearTodos
        '
        resources.ApplyResources(Me.MenuContextualEquiposResetearTodos, "MenuContextualEquiposResetearTodos")
        Me.MenuContextualEquiposResetearTodos.Name = "MenuContextualEquiposResetearTodos"
        '
        'MenuContextualEquiposResetearSeleccionados
        '
        resources.ApplyResources(Me.MenuContextualEquiposResetearSeleccionados, "MenuContextualEquiposResetearSeleccionados")
        Me.MenuContextualEquiposResetearSeleccionados.Name = "MenuContextualEquiposResetearSeleccionados"
        '
        'btnAddEquipos
        '
        resources.ApplyResources(Me.btnAddEquipos, "btnAddEquipos")
        Me.btnAddEquipos.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAddEquipos.Name = "btnAddEquipos"
        Me.ToolTip1.SetToolTip(Me.btnAddEquipos, resources.GetString("btnAddEquipos.ToolTip"))
        Me.btnAddEquipos.UseVisualStyleBackColor = False
        '
        'tbcSTV
        '
        resources.ApplyResources(Me.tbcSTV, "tbcSTV")
        Me.tbcSTV.Controls.Add(Me.tbcSTVgeneral)
        Me.tbcSTV.Controls.Add(Me.tbcSTVmedidas)
        Me.tbcSTV.Controls.Add(Me.tbcSTVcanales)
        Me.tbcSTV.Controls.Add(Me.tbcSTVprioridad)
        Me.tbcSTV.Controls.Add(Me.tbcSTVcobranet)
        Me.tbcSTV.Controls.Add(Me.tbcSTVlogs)
        Me.tbcSTV.Name = "tbcSTV"
        Me.tbcSTV.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbcSTV, resources.GetString("tbcSTV.ToolTip"))
        '
        'tbcSTVgeneral
        '
        resources.ApplyResources(Me.tbcSTVgeneral, "tbcSTVgeneral")
        Me.tbcSTVgeneral.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.tbcSTVgeneral.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcSTVgeneral.Controls.Add(Me.Panel13)
        Me.tbcSTVgeneral.Controls.Add(Me.pnlModeloSTV)
        Me.tbcSTVgeneral.Controls.Add(Me.pnlSTVGeneral)
        Me.tbcSTVgeneral.Name = "tbcSTVgeneral"
        Me.ToolTip1.SetToolTip(Me.tbcSTVgeneral, resources.GetString("tbcSTVgeneral.ToolTip"))
        '
        'Panel13
        '
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.GroupBox2)
        Me.Panel13.Controls.Add(Me.GroupBox1)
        Me.Panel13.Controls.Add(Me.btngenValoresFab)
        Me.Panel13.Controls.Add(Me.Label76)
        Me.Panel13.Controls.Add(Me.btnGenReset)
        Me.Panel13.Name = "Panel13"
        Me.ToolTip1.SetToolTip(Me.Panel13, resources.GetString("Panel13.ToolTip"))
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.rbPowerOn)
        Me.GroupBox2.Controls.Add(Me.rbStandby)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'rbPowerOn
        '
        resources.ApplyResources(Me.rbPowerOn, "rbPowerOn")
        Me.rbPowerOn.Checked = True
        Me.rbPowerOn.Name = "rbPowerOn"
        Me.rbPowerOn.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rbPowerOn, resources.GetString("rbPowerOn.ToolTip"))
        Me.rbPowerOn.UseVisualStyleBackColor = True
        '
        'rbStandby
        '
        resources.ApplyResources(Me.rbStandby, "rbStandby")
        Me.rbStandby.Name = "rbStandby"
        Me.ToolTip1.SetToolTip(Me.rbStandby, resources.GetString("rbStandby.ToolTip"))
        Me.rbStandby.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.rbAnalogica)
        Me.GroupBox1.Controls.Add(Me.rbDigital)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'rbAnalogica
        '
        resources.ApplyResources(Me.rbAnalogica, "rbAnalogica")
        Me.rbAnalogica.Checked = True
        Me.rbAnalogica.Name = "rbAnalogica"
        Me.rbAnalogica.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rbAnalogica, resources.GetString("rbAnalogica.ToolTip"))
        Me.rbAnalogica.UseVisualStyleBackColor = True
        '
        'rbDigital
        '
        resources.ApplyResources(Me.rbDigital, "rbDigital")
        Me.rbDigital.Name = "rbDigital"
        Me.ToolTip1.SetToolTip(Me.rbDigital, resources.GetString("rbDigital.ToolTip"))
        Me.rbDigital.UseVisualStyleBackColor = True
        '
        'btngenValoresFab
        '
        resources.ApplyResources(Me.btngenValoresFab, "btngenValoresFab")
        Me.btngenValoresFab.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btngenValoresFab.Name = "btngenValoresFab"
        Me.ToolTip1.SetToolTip(Me.btngenValoresFab, resources.GetString("btngenValoresFab.ToolTip"))
        Me.btngenValoresFab.UseVisualStyleBackColor = False
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.ForeColor = System.Drawing.Color.Red
        Me.Label76.Name = "Label76"
        Me.ToolTip1.SetToolTip(Me.Label76, resources.GetString("Label76.ToolTip"))
        '
        'btnGenReset
        '
        resources.ApplyResources(Me.btnGenReset, "btnGenReset")
        Me.btnGenReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnGenReset.Name = "btnGenReset"
        Me.ToolTip1.SetToolTip(Me.btnGenReset, resources.GetString("btnGenReset.ToolTip"))
        Me.btnGenReset.UseVisualStyleBackColor = False
        '
        'pnlModeloSTV
        '
        resources.ApplyResources(Me.pnlModeloSTV, "pnlModeloSTV")
        Me.pnlModeloSTV.BackColor = System.Drawing.SystemColors.Control
        Me.pnlModeloSTV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlModeloSTV.Controls.Add(Me.ckEnableEtherNet)
        Me.pnlModeloSTV.Controls.Add(Me.Label75)
        Me.pnlModeloSTV.Controls.Add(Me.rb4400)
        Me.pnlModeloSTV.Controls.Add(Me.chkCobraNet)
        Me.pnlModeloSTV.Controls.Add(Me.rb4200)
        Me.pnlModeloSTV.Controls.Add(Me.rb2800)
        Me.pnlModeloSTV.Controls.Add(Me.rb2400)
        Me.pnlModeloSTV.Controls.Add(Me.rb2200)
        Me.pnlModeloSTV.Name = "pnlModeloSTV"
        Me.ToolTip1.SetToolTip(Me.pnlModeloSTV, resources.GetString("pnlModeloSTV.ToolTip"))
        '
        'ckEnableEtherNet
        '
        resources.ApplyResources(Me.ckEnableEtherNet, "ckEnableEtherNet")
        Me.ckEnableEtherNet.BackColor = System.Drawing.SystemColors.Control
        Me.ckEnableEtherNet.Name = "ckEnableEtherNet"
        Me.ToolTip1.SetToolTip(Me.ckEnableEtherNet, resources.GetString("ckEnableEtherNet.ToolTip"))
        Me.ckEnableEtherNet.UseVisualStyleBackColor = False
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.ForeColor = System.Drawing.Color.Red
        Me.Label75.Name = "Label75"
        Me.ToolTip1.SetToolTip(Me.Label75, resources.GetString("Label75.ToolTip"))
        '
        'rb4400
        '
        resources.ApplyResources(Me.rb4400, "rb4400")
        Me.rb4400.BackColor = System.Drawing.SystemColors.Control
        Me.rb4400.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ButtonHighlight
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
