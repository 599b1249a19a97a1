Partial Class frmControlSTV
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlSTV))
        Me.ToolTip1.SetToolTip(Me.cbxErrWrPresetEepromM2, resources.GetString("cbxErrWrPresetEepromM2.ToolTip"))
        Me.cbxErrWrPresetEepromM2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrWrPresetEepromM1, "cbxErrWrPresetEepromM1")
        Me.cbxErrWrPresetEepromM1.AutoCheck = False
        Me.cbxErrWrPresetEepromM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrWrPresetEepromM1.Name = "cbxErrWrPresetEepromM1"
        Me.cbxErrWrPresetEepromM1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxErrWrPresetEepromM1, resources.GetString("cbxErrWrPresetEepromM1.ToolTip"))
        Me.cbxErrWrPresetEepromM1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label153, "Label153")
        Me.Label153.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label153.Name = "Label153"
        Me.ToolTip1.SetToolTip(Me.Label153, resources.GetString("Label153.ToolTip"))
        resources.ApplyResources(Me.cbxErrMpcM2, "cbxErrMpcM2")
        Me.cbxErrMpcM2.AutoCheck = False
        Me.cbxErrMpcM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrMpcM2.Name = "cbxErrMpcM2"
        Me.cbxErrMpcM2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxErrMpcM2, resources.GetString("cbxErrMpcM2.ToolTip"))
        Me.cbxErrMpcM2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrMpcM1, "cbxErrMpcM1")
        Me.cbxErrMpcM1.AutoCheck = False
        Me.cbxErrMpcM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrMpcM1.Name = "cbxErrMpcM1"
        Me.cbxErrMpcM1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxErrMpcM1, resources.GetString("cbxErrMpcM1.ToolTip"))
        Me.cbxErrMpcM1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrPresetAdauM2, "cbxErrPresetAdauM2")
        Me.cbxErrPresetAdauM2.AutoCheck = False
        Me.cbxErrPresetAdauM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrPresetAdauM2.Name = "cbxErrPresetAdauM2"
        Me.cbxErrPresetAdauM2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxErrPresetAdauM2, resources.GetString("cbxErrPresetAdauM2.ToolTip"))
        Me.cbxErrPresetAdauM2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrPresetAdauM1, "cbxErrPresetAdauM1")
        Me.cbxErrPresetAdauM1.AutoCheck = False
        Me.cbxErrPresetAdauM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrPresetAdauM1.Name = "cbxErrPresetAdauM1"
        Me.cbxErrPresetAdauM1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxErrPresetAdauM1, resources.GetString("cbxErrPresetAdauM1.ToolTip"))
        Me.cbxErrPresetAdauM1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrRunAdauM2, "cbxErrRunAdauM2")
        Me.cbxErrRunAdauM2.AutoCheck = False
        Me.cbxErrRunAdauM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrRunAdauM2.Name = "cbxErrRunAdauM2"
        Me.cbxErrRunAdauM2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxErrRunAdauM2, resources.GetString("cbxErrRunAdauM2.ToolTip"))
        Me.cbxErrRunAdauM2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrRunAdauM1, "cbxErrRunAdauM1")
        Me.cbxErrRunAdauM1.AutoCheck = False
        Me.cbxErrRunAdauM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrRunAdauM1.Name = "cbxErrRunAdauM1"
        Me.cbxErrRunAdauM1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxErrRunAdauM1, resources.GetString("cbxErrRunAdauM1.ToolTip"))
        Me.cbxErrRunAdauM1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrWrAdauM2, "cbxErrWrAdauM2")
        Me.cbxErrWrAdauM2.AutoCheck = False
        Me.cbxErrWrAdauM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrWrAdauM2.Name = "cbxErrWrAdauM2"
        Me.cbxErrWrAdauM2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxErrWrAdauM2, resources.GetString("cbxErrWrAdauM2.ToolTip"))
        Me.cbxErrWrAdauM2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrWrAdauM1, "cbxErrWrAdauM1")
        Me.cbxErrWrAdauM1.AutoCheck = False
        Me.cbxErrWrAdauM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrWrAdauM1.Name = "cbxErrWrAdauM1"
        Me.cbxErrWrAdauM1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxErrWrAdauM1, resources.GetString("cbxErrWrAdauM1.ToolTip"))
        Me.cbxErrWrAdauM1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrEepromM2, "cbxErrEepromM2")
        Me.cbxErrEepromM2.AutoCheck = False
        Me.cbxErrEepromM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrEepromM2.Name = "cbxErrEepromM2"
        Me.cbxErrEepromM2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxErrEepromM2, resources.GetString("cbxErrEepromM2.ToolTip"))
        Me.cbxErrEepromM2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxErrEepromM1, "cbxErrEepromM1")
        Me.cbxErrEepromM1.AutoCheck = False
        Me.cbxErrEepromM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrEepromM1.Name = "cbxErrEepromM1"
        Me.cbxErrEepromM1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxErrEepromM1, resources.GetString("cbxErrEepromM1.ToolTip"))
        Me.cbxErrEepromM1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label146, "Label146")
        Me.Label146.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label146.Name = "Label146"
        Me.ToolTip1.SetToolTip(Me.Label146, resources.GetString("Label146.ToolTip"))
        resources.ApplyResources(Me.Label145, "Label145")
        Me.Label145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label145.Name = "Label145"
        Me.ToolTip1.SetToolTip(Me.Label145, resources.GetString("Label145.ToolTip"))
        resources.ApplyResources(Me.Label144, "Label144")
        Me.Label144.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label144.Name = "Label144"
        Me.ToolTip1.SetToolTip(Me.Label144, resources.GetString("Label144.ToolTip"))
        resources.ApplyResources(Me.Label143, "Label143")
        Me.Label143.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label143.Name = "Label143"
        Me.ToolTip1.SetToolTip(Me.Label143, resources.GetString("Label143.ToolTip"))
        resources.ApplyResources(Me.Label141, "Label141")
        Me.Label141.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label141.Name = "Label141"
        Me.ToolTip1.SetToolTip(Me.Label141, resources.GetString("Label141.ToolTip"))
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.ForeColor = System.Drawing.Color.Red
        Me.Label74.Name = "Label74"
        Me.ToolTip1.SetToolTip(Me.Label74, resources.GetString("Label74.ToolTip"))
        resources.ApplyResources(Me.gbxErrFuente, "gbxErrFuente")
        Me.gbxErrFuente.Controls.Add(Me.chkErrComunicacion)
        Me.gbxErrFuente.Controls.Add(Me.chkErrCarga)
        Me.gbxErrFuente.Controls.Add(Me.chkErr12V)
        Me.gbxErrFuente.Controls.Add(Me.chkErrVP2)
        Me.gbxErrFuente.Controls.Add(Me.chkErrVP1)
        Me.gbxErrFuente.Controls.Add(Me.chkErr230I)
        Me.gbxErrFuente.Controls.Add(Me.chkErr230V)
        Me.gbxErrFuente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxErrFuente.ForeColor = System.Drawing.Color.Red
        Me.gbxErrFuente.Name = "gbxErrFuente"
        Me.gbxErrFuente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.gbxErrFuente, resources.GetString("gbxErrFuente.ToolTip"))
        resources.ApplyResources(Me.chkErrComunicacion, "chkErrComunicacion")
        Me.chkErrComunicacion.AutoCheck = False
        Me.chkErrComunicacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrComunicacion.Name = "chkErrComunicacion"
        Me.ToolTip1.SetToolTip(Me.chkErrComunicacion, resources.GetString("chkErrComunicacion.ToolTip"))
        Me.chkErrComunicacion.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrCarga, "chkErrCarga")
        Me.chkErrCarga.AutoCheck = False
        Me.chkErrCarga.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrCarga.Name = "chkErrCarga"
        Me.ToolTip1.SetToolTip(Me.chkErrCarga, resources.GetString("chkErrCarga.ToolTip"))
        Me.chkErrCarga.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErr12V, "chkErr12V")
        Me.chkErr12V.AutoCheck = False
        Me.chkErr12V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErr12V.Name = "chkErr12V"
        Me.ToolTip1.SetToolTip(Me.chkErr12V, resources.GetString("chkErr12V.ToolTip"))
        Me.chkErr12V.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrVP2, "chkErrVP2")
        Me.chkErrVP2.AutoCheck = False
        Me.chkErrVP2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrVP2.Name = "chkErrVP2"
        Me.ToolTip1.SetToolTip(Me.chkErrVP2, resources.GetString("chkErrVP2.ToolTip"))
        Me.chkErrVP2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrVP1, "chkErrVP1")
        Me.chkErrVP1.AutoCheck = False
        Me.chkErrVP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrVP1.Name = "chkErrVP1"
        Me.ToolTip1.SetToolTip(Me.chkErrVP1, resources.GetString("chkErrVP1.ToolTip"))
        Me.chkErrVP1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErr230I, "chkErr230I")
        Me.chkErr230I.AutoCheck = False
        Me.chkErr230I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErr230I.Name = "chkErr230I"
        Me.ToolTip1.SetToolTip(Me.chkErr230I, resources.GetString("chkErr230I.ToolTip"))
        Me.chkErr230I.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErr230V, "chkErr230V")
        Me.chkErr230V.AutoCheck = False
        Me.chkErr230V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErr230V.Name = "chkErr230V"
        Me.ToolTip1.SetToolTip(Me.chkErr230V, resources.GetString("chkErr230V.ToolTip"))
        Me.chkErr230V.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrSobreTempETX, "chkErrSobreTempETX")
        Me.chkErrSobreTempETX.AutoCheck = False
        Me.chkErrSobreTempETX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrSobreTempETX.Name = "chkErrSobreTempETX"
        Me.ToolTip1.SetToolTip(Me.chkErrSobreTempETX, resources.GetString("chkErrSobreTempETX.ToolTip"))
        Me.chkErrSobreTempETX.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkErrFrontal, "ChkErrFrontal")
        Me.ChkErrFrontal.AutoCheck = False
        Me.ChkErrFrontal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkErrFrontal.Name = "ChkErrFrontal"
        Me.ToolTip1.SetToolTip(Me.ChkErrFrontal, resources.GetString("ChkErrFrontal.ToolTip"))
        Me.ChkErrFrontal.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrMod2, "chkErrMod2")
        Me.chkErrMod2.AutoCheck = False
        Me.chkErrMod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrMod2.Name = "chkErrMod2"
        Me.ToolTip1.SetToolTip(Me.chkErrMod2, resources.GetString("chkErrMod2.ToolTip"))
        Me.chkErrMod2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrMod1, "chkErrMod1")
        Me.chkErrMod1.AutoCheck = False
        Me.chkErrMod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrMod1.Name = "chkErrMod1"
        Me.ToolTip1.SetToolTip(Me.chkErrMod1, resources.GetString("chkErrMod1.ToolTip"))
        Me.chkErrMod1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrTempETX, "chkErrTempETX")
        Me.chkErrTempETX.AutoCheck = False
        Me.chkErrTempETX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrTempETX.Name = "chkErrTempETX"
        Me.ToolTip1.SetToolTip(Me.chkErrTempETX, resources.GetString("chkErrTempETX.ToolTip"))
        Me.chkErrTempETX.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErr3008, "chkErr3008")
        Me.chkErr3008.AutoCheck = False
        Me.chkErr3008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErr3008.Name = "chkErr3008"
        Me.ToolTip1.SetToolTip(Me.chkErr3008, resources.GetString("chkErr3008.ToolTip"))
        Me.chkErr3008.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrCobraNet, "chkErrCobraNet")
        Me.chkErrCobraNet.AutoCheck = False
        Me.chkErrCobraNet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrCobraNet.Name = "chkErrCobraNet"
        Me.ToolTip1.SetToolTip(Me.chkErrCobraNet, resources.GetString("chkErrCobraNet.ToolTip"))
        Me.chkErrCobraNet.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkErrRAM, "chkErrRAM")
        Me.chkErrRAM.AutoCheck = False
        Me.chkErrRAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkErrRAM.Name = "chkErrRAM"
        Me.ToolTip1.SetToolTip(Me.chkErrRAM, resources.GetString("chkErrRAM.ToolTip"))
        Me.chkErrRAM.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.pnlIncidencias, "pnlIncidencias")
        Me.pnlIncidencias.BackColor = System.Drawing.SystemColors.Control
        Me.pnlIncidencias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlIncidencias.Controls.Add(Me.Label20)
        Me.pnlIncidencias.Controls.Add(Me.btBorraIncidencias)
        Me.pnlIncidencias.Controls.Add(Me.lstIncidencias)
        Me.pnlIncidencias.Name = "pnlIncidencias"
        Me.ToolTip1.SetToolTip(Me.pnlIncidencias, resources.GetString("pnlIncidencias.ToolTip"))
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Name = "Label20"
        Me.ToolTip1.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        resources.ApplyResources(Me.btBorraIncidencias, "btBorraIncidencias")
        Me.btBorraIncidencias.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btBorraIncidencias.Name = "btBorraIncidencias"
        Me.ToolTip1.SetToolTip(Me.btBorraIncidencias, resources.GetString("btBorraIncidencias.ToolTip"))
        Me.btBorraIncidencias.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.lstIncidencias, "lstIncidencias")
        Me.lstIncidencias.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstIncidencias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstIncidencias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstIncidencias.FormattingEnabled = True
        Me.lstIncidencias.Name = "lstIncidencias"
        Me.ToolTip1.SetToolTip(Me.lstIncidencias, resources.GetString("lstIncidencias.ToolTip"))
        resources.ApplyResources(Me.pnlLog, "pnlLog")
        Me.pnlLog.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLog.Controls.Add(Me.Label19)
        Me.pnlLog.Controls.Add(Me.tbxLogLog)
        Me.pnlLog.Name = "pnlLog"
        Me.ToolTip1.SetToolTip(Me.pnlLog, resources.GetString("pnlLog.ToolTip"))
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        resources.ApplyResources(Me.tbxLogLog, "tbxLogLog")
        Me.tbxLogLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxLogLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxLogLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbxLogLog.Name = "tbxLogLog"
        Me.ToolTip1.SetToolTip(Me.tbxLogLog, resources.GetString("tbxLogLog.ToolTip"))
        Me.tmrConectado.Enabled = True
        Me.tmrConectado.Interval = TMR_CON
        Me.tmrRefresco.Enabled = True
        Me.tmrRefresco.Interval = 500
        resources.ApplyResources(Me.sfdListaIPs, "sfdListaIPs")
        Me.ofdListaIPs.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.ofdListaIPs, "ofdListaIPs")
        Me.DataGridViewImageColumn1.Frozen = True
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.stv_off
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.tmrVumetros.Enabled = True
        Me.tmrVumetros.Interval = 1
        resources.ApplyResources(Me.mnuPrincipal, "mnuPrincipal")
        Me.mnuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem5, Me.ToolStripMenuItem12, Me.ToolStripMenuItem2, Me.LogoPersonalizadoToolStripMenuItem, Me.IdiomaToolStripMenuItem})
        Me.mnuPrincipal.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.mnuPrincipal.Name = "mnuPrincipal"
        Me.ToolTip1.SetToolTip(Me.mnuPrincipal, resources.GetString("mnuPrincipal.ToolTip"))
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarIPsToolStripMenuItem, Me.CargarIPsToolStripMenuItem, Me.ToolStripSeparator4, Me.SalirToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.GuardarIPsToolStripMenuItem, "GuardarIPsToolStripMenuItem")
        Me.GuardarIPsToolStripMenuItem.Name = "GuardarIPsToolStripMenuItem"
        resources.ApplyResources(Me.CargarIPsToolStripMenuItem, "CargarIPsToolStripMenuItem")
        Me.CargarIPsToolStripMenuItem.Name = "CargarIPsToolStripMenuItem"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.SalirToolStripMenuItem, "SalirToolStripMenuItem")
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEquipoGuardarPreset, Me.MenuEquipoCargarPreset, Me.ToolStripSeparator5, Me.MenuEquipoSeleccionarTodos, Me.MenuEquipoDeseleccionarTodos, Me.ToolStripSeparator6, Me.MenuEquipoEliminarSeleccionados, Me.MenuEquipoEliminarTodos, Me.ToolStripSeparator7, Me.MenuEquipoResetearSeleccionados, Me.MenuEquipoResetearTodos})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.MenuEquipoGuardarPreset, "MenuEquipoGuardarPreset")
        Me.MenuEquipoGuardarPreset.Name = "MenuEquipoGuardarPreset"
        resources.ApplyResources(Me.MenuEquipoCargarPreset, "MenuEquipoCargarPreset")
        Me.MenuEquipoCargarPreset.Name = "MenuEquipoCargarPreset"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.MenuEquipoSeleccionarTodos, "MenuEquipoSeleccionarTodos")
        Me.MenuEquipoSeleccionarTodos.Name = "MenuEquipoSeleccionarTodos"
        resources.ApplyResources(Me.MenuEquipoDeseleccionarTodos, "MenuEquipoDeseleccionarTodos")
        Me.MenuEquipoDeseleccionarTodos.Name = "MenuEquipoDeseleccionarTodos"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.MenuEquipoEliminarSeleccionados, "MenuEquipoEliminarSeleccionados")
        Me.MenuEquipoEliminarSeleccionados.Name = "MenuEquipoEliminarSeleccionados"
        resources.ApplyResources(Me.MenuEquipoEliminarTodos, "MenuEquipoEliminarTodos")
        Me.MenuEquipoEliminarTodos.Name = "MenuEquipoEliminarTodos"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.MenuEquipoResetearSeleccionados, "MenuEquipoResetearSeleccionados")
        Me.MenuEquipoResetearSeleccionados.Name = "MenuEquipoResetearSeleccionados"
        resources.ApplyResources(Me.MenuEquipoResetearTodos, "MenuEquipoResetearTodos")
        Me.MenuEquipoResetearTodos.Name = "MenuEquipoResetearTodos"
        resources.ApplyResources(Me.ToolStripMenuItem12, "ToolStripMenuItem12")
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem, Me.ToolStripSeparator8, Me.SensadoDeFuenteAliToolStripMenuItem, Me.SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        resources.ApplyResources(Me.SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem, "SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem")
        Me.SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem.Name = "SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.SensadoDeFuenteAliToolStripMenuItem, "SensadoDeFuenteAliToolStripMenuItem")
        Me.SensadoDeFuenteAliToolStripMenuItem.Name = "SensadoDeFuenteAliToolStripMenuItem"
        resources.ApplyResources(Me.SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem, "SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem")
        Me.SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem.Name = "SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem, Me.ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem, "ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem")
        Me.ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem.Name = "ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem"
        resources.ApplyResources(Me.ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem, "ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem")
        Me.ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem.Name = "ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem"
        resources.ApplyResources(Me.LogoPersonalizadoToolStripMenuItem, "LogoPersonalizadoToolStripMenuItem")
        Me.LogoPersonalizadoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoLogoPersonalizadoToolStripMenuItem, Me.ToolStripSeparator9, Me.BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem, Me.BorrarLogoDeTodosLosEquiposToolStripMenuItem})
        Me.LogoPersonalizadoToolStripMenuItem.Name = "LogoPersonalizadoToolStripMenuItem"
        resources.ApplyResources(Me.NuevoLogoPersonalizadoToolStripMenuItem, "NuevoLogoPersonalizadoToolStripMenuItem")
        Me.NuevoLogoPersonalizadoToolStripMenuItem.Name = "NuevoLogoPersonalizadoToolStripMenuItem"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem, "BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem")
        Me.BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem.Name = "BorrarLogoDeLosEquiposSeleccionadosToolStripMenuItem"
        resources.ApplyResources(Me.BorrarLogoDeTodosLosEquiposToolStripMenuItem, "BorrarLogoDeTodosLosEquiposToolStripMenuItem")
        Me.BorrarLogoDeTodosLosEquiposToolStripMenuItem.Name = "BorrarLogoDeTodosLosEquiposToolStripMenuItem"
        resources.ApplyResources(Me.IdiomaToolStripMenuItem, "IdiomaToolStripMenuItem")
        Me.IdiomaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.IdiomaToolStripMenuItem.Name = "IdiomaToolStripMenuItem"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        Me.ToolStripMenuItem3.Checked = True
        Me.ToolStripMenuItem3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.sfdPresetEquipo, "sfdPresetEquipo")
        Me.ofdPresetEquipo.FileName = "OpenFileDialog2"
        resources.ApplyResources(Me.ofdPresetEquipo, "ofdPresetEquipo")
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.mnuPrincipal)
        Me.Controls.Add(Me.spContenedor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.mnuPrincipal
        Me.MaximizeBox = False
        Me.Name = "frmControlSTV"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.spContenedor.Panel1.ResumeLayout(False)
        Me.spContenedor.Panel1.PerformLayout()
        Me.spContenedor.Panel2.ResumeLayout(False)
        CType(Me.spContenedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spContenedor.ResumeLayout(False)
        CType(Me.dgvEquipos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnEquipos.ResumeLayout(False)
        Me.tbcSTV.ResumeLayout(False)
        Me.tbcSTVgeneral.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlModeloSTV.ResumeLayout(False)
        Me.pnlModeloSTV.PerformLayout()
        Me.pnlSTVGeneral.ResumeLayout(False)
        Me.pnlSTVGeneral.PerformLayout()
        Me.tbcSTVmedidas.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.pnlMedCh4.ResumeLayout(False)
        Me.pnlMedCh4.PerformLayout()
        Me.pnlMedCh3.ResumeLayout(False)
        Me.pnlMedCh3.PerformLayout()
        Me.pnlMedCh2.ResumeLayout(False)
        Me.pnlMedCh2.PerformLayout()
        Me.pnlMedCh1.ResumeLayout(False)
        Me.pnlMedCh1.PerformLayout()
        Me.pnlMedFA.ResumeLayout(False)
        Me.pnlMedFA.PerformLayout()
        Me.tbcSTVcanales.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tkbGainLinearInput1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.tkbDC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.tkbGainTono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFreqTono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.tkbGainFilter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFreqFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.tkbGainOutput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxVUMout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.tkbGainInput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxVUMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlChEq.ResumeLayout(False)
        Me.pnlChEq.PerformLayout()
        CType(Me.nudEqInputBand1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputBoost1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputFreq1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEqInputQ_Slope1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbEqInputGain1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tbcSTVprioridad.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.tkbGainLinearInputPrio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrioPresets.ResumeLayout(False)
        Me.pnlPrioPresets.PerformLayout()
        Me.pnlPrioConfig.ResumeLayout(False)
        Me.pnlPrioConfig.PerformLayout()
        CType(Me.nudUmbralPuertaRuido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrioFilter.ResumeLayout(False)
        Me.pnlPrioFilter.PerformLayout()
        CType(Me.nudFilterPrioBoost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilterPrioFreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilterPrioQ_Slope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbFilterPrioGain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrioGain.ResumeLayout(False)
        Me.pnlPrioGain.PerformLayout()
        CType(Me.tkbGainInputPrio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbcSTVcobranet.ResumeLayout(False)
        Me.pnlCobC4.ResumeLayout(False)
        Me.pnlCobC4.PerformLayout()
        Me.pnlCobC3.ResumeLayout(False)
        Me.pnlCobC3.PerformLayout()
        Me.pnlCobC2.ResumeLayout(False)
        Me.pnlCobC2.PerformLayout()
        Me.pnlCobC1.ResumeLayout(False)
        Me.pnlCobC1.PerformLayout()
        Me.pnlCobPrio.ResumeLayout(False)
        Me.pnlCobPrio.PerformLayout()
        Me.tbcSTVlogs.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.pnlErrores.ResumeLayout(False)
        Me.pnlErrores.PerformLayout()
        Me.gbxErrChans.ResumeLayout(False)
        Me.gbxErrChans.PerformLayout()
        Me.gbxErrMods.ResumeLayout(False)
        Me.gbxErrMods.PerformLayout()
        Me.gbxErrFuente.ResumeLayout(False)
        Me.gbxErrFuente.PerformLayout()
        Me.pnlIncidencias.ResumeLayout(False)
        Me.pnlIncidencias.PerformLayout()
        Me.pnlLog.ResumeLayout(False)
        Me.pnlLog.PerformLayout()
        Me.mnuPrincipal.ResumeLayout(False)
        Me.mnuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
