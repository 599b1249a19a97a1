Partial Class frmControlSTV
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlSTV))
        nudUmbralPuertaRuido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        nudUmbralPuertaRuido.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        nudUmbralPuertaRuido.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        nudUmbralPuertaRuido.Name = "nudUmbralPuertaRuido"
        Me.ToolTip1.SetToolTip(Me.nudUmbralPuertaRuido, resources.GetString("nudUmbralPuertaRuido.ToolTip"))
        nudUmbralPuertaRuido.Value = New Decimal(New Integer() {20, 0, 0, 0})
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.ToolTip1.SetToolTip(Me.Label67, resources.GetString("Label67.ToolTip"))
        resources.ApplyResources(Me.pnlPrioFilter, "pnlPrioFilter")
        Me.pnlPrioFilter.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPrioFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrioFilter.Controls.Add(Me.Label65)
        Me.pnlPrioFilter.Controls.Add(Me.nudFilterPrioBoost)
        Me.pnlPrioFilter.Controls.Add(Me.nudFilterPrioFreq)
        Me.pnlPrioFilter.Controls.Add(Me.nudFilterPrioQ_Slope)
        Me.pnlPrioFilter.Controls.Add(Me.tkbFilterPrioGain)
        Me.pnlPrioFilter.Controls.Add(Me.Label64)
        Me.pnlPrioFilter.Controls.Add(Me.Label63)
        Me.pnlPrioFilter.Controls.Add(Me.lblFilterPrioGain)
        Me.pnlPrioFilter.Controls.Add(Me.Label62)
        Me.pnlPrioFilter.Controls.Add(Me.Label61)
        Me.pnlPrioFilter.Name = "pnlPrioFilter"
        Me.ToolTip1.SetToolTip(Me.pnlPrioFilter, resources.GetString("pnlPrioFilter.ToolTip"))
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Name = "Label65"
        Me.ToolTip1.SetToolTip(Me.Label65, resources.GetString("Label65.ToolTip"))
        resources.ApplyResources(Me.nudFilterPrioBoost, "nudFilterPrioBoost")
        Me.nudFilterPrioBoost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudFilterPrioBoost.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudFilterPrioBoost.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nudFilterPrioBoost.Name = "nudFilterPrioBoost"
        Me.ToolTip1.SetToolTip(Me.nudFilterPrioBoost, resources.GetString("nudFilterPrioBoost.ToolTip"))
        resources.ApplyResources(Me.nudFilterPrioFreq, "nudFilterPrioFreq")
        Me.nudFilterPrioFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudFilterPrioFreq.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudFilterPrioFreq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudFilterPrioFreq.Name = "nudFilterPrioFreq"
        Me.ToolTip1.SetToolTip(Me.nudFilterPrioFreq, resources.GetString("nudFilterPrioFreq.ToolTip"))
        Me.nudFilterPrioFreq.Value = New Decimal(New Integer() {3, 0, 0, 0})
        resources.ApplyResources(Me.nudFilterPrioQ_Slope, "nudFilterPrioQ_Slope")
        Me.nudFilterPrioQ_Slope.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudFilterPrioQ_Slope.Maximum = New Decimal(New Integer() {5100, 0, 0, 0})
        Me.nudFilterPrioQ_Slope.Name = "nudFilterPrioQ_Slope"
        Me.ToolTip1.SetToolTip(Me.nudFilterPrioQ_Slope, resources.GetString("nudFilterPrioQ_Slope.ToolTip"))
        Me.nudFilterPrioQ_Slope.Value = New Decimal(New Integer() {141, 0, 0, 0})
        resources.ApplyResources(Me.tkbFilterPrioGain, "tkbFilterPrioGain")
        Me.tkbFilterPrioGain.Maximum = 15
        Me.tkbFilterPrioGain.Minimum = -15
        Me.tkbFilterPrioGain.Name = "tkbFilterPrioGain"
        Me.ToolTip1.SetToolTip(Me.tkbFilterPrioGain, resources.GetString("tkbFilterPrioGain.ToolTip"))
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.ToolTip1.SetToolTip(Me.Label64, resources.GetString("Label64.ToolTip"))
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.ToolTip1.SetToolTip(Me.Label63, resources.GetString("Label63.ToolTip"))
        resources.ApplyResources(Me.lblFilterPrioGain, "lblFilterPrioGain")
        Me.lblFilterPrioGain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFilterPrioGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFilterPrioGain.Name = "lblFilterPrioGain"
        Me.ToolTip1.SetToolTip(Me.lblFilterPrioGain, resources.GetString("lblFilterPrioGain.ToolTip"))
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.ToolTip1.SetToolTip(Me.Label62, resources.GetString("Label62.ToolTip"))
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.ToolTip1.SetToolTip(Me.Label61, resources.GetString("Label61.ToolTip"))
        resources.ApplyResources(Me.pnlPrioGain, "pnlPrioGain")
        Me.pnlPrioGain.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPrioGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrioGain.Controls.Add(Me.Label56)
        Me.pnlPrioGain.Controls.Add(Me.tkbGainInputPrio)
        Me.pnlPrioGain.Controls.Add(Me.Label60)
        Me.pnlPrioGain.Controls.Add(Me.lblGainInputPrio)
        Me.pnlPrioGain.Name = "pnlPrioGain"
        Me.ToolTip1.SetToolTip(Me.pnlPrioGain, resources.GetString("pnlPrioGain.ToolTip"))
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.Red
        Me.Label56.Name = "Label56"
        Me.ToolTip1.SetToolTip(Me.Label56, resources.GetString("Label56.ToolTip"))
        resources.ApplyResources(Me.tkbGainInputPrio, "tkbGainInputPrio")
        Me.tkbGainInputPrio.Maximum = 0
        Me.tkbGainInputPrio.Minimum = -100
        Me.tkbGainInputPrio.Name = "tkbGainInputPrio"
        Me.tkbGainInputPrio.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.tkbGainInputPrio, resources.GetString("tkbGainInputPrio.ToolTip"))
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.ToolTip1.SetToolTip(Me.Label60, resources.GetString("Label60.ToolTip"))
        resources.ApplyResources(Me.lblGainInputPrio, "lblGainInputPrio")
        Me.lblGainInputPrio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainInputPrio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainInputPrio.Name = "lblGainInputPrio"
        Me.ToolTip1.SetToolTip(Me.lblGainInputPrio, resources.GetString("lblGainInputPrio.ToolTip"))
        resources.ApplyResources(Me.tbcSTVcobranet, "tbcSTVcobranet")
        Me.tbcSTVcobranet.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.tbcSTVcobranet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcSTVcobranet.Controls.Add(Me.pnlCobC4)
        Me.tbcSTVcobranet.Controls.Add(Me.pnlCobC3)
        Me.tbcSTVcobranet.Controls.Add(Me.pnlCobC2)
        Me.tbcSTVcobranet.Controls.Add(Me.pnlCobC1)
        Me.tbcSTVcobranet.Controls.Add(Me.pnlCobPrio)
        Me.tbcSTVcobranet.Name = "tbcSTVcobranet"
        Me.ToolTip1.SetToolTip(Me.tbcSTVcobranet, resources.GetString("tbcSTVcobranet.ToolTip"))
        resources.ApplyResources(Me.pnlCobC4, "pnlCobC4")
        Me.pnlCobC4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCobC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCobC4.Controls.Add(Me.btnBdC4cob)
        Me.pnlCobC4.Controls.Add(Me.btnKnC4cob)
        Me.pnlCobC4.Controls.Add(Me.Label73)
        Me.pnlCobC4.Controls.Add(Me.btnZnC4cob)
        Me.pnlCobC4.Controls.Add(Me.btnFnC4cob)
        Me.pnlCobC4.Controls.Add(Me.tbxZnC4cob)
        Me.pnlCobC4.Controls.Add(Me.tbxFnC4cob)
        Me.pnlCobC4.Controls.Add(Me.Label38)
        Me.pnlCobC4.Controls.Add(Me.Label39)
        Me.pnlCobC4.Controls.Add(Me.tbxBdC4cob)
        Me.pnlCobC4.Controls.Add(Me.tbxChC4cob)
        Me.pnlCobC4.Controls.Add(Me.Label40)
        Me.pnlCobC4.Controls.Add(Me.Label41)
        Me.pnlCobC4.Name = "pnlCobC4"
        Me.ToolTip1.SetToolTip(Me.pnlCobC4, resources.GetString("pnlCobC4.ToolTip"))
        resources.ApplyResources(Me.btnBdC4cob, "btnBdC4cob")
        Me.btnBdC4cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBdC4cob.Name = "btnBdC4cob"
        Me.btnBdC4cob.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.btnBdC4cob, resources.GetString("btnBdC4cob.ToolTip"))
        Me.btnBdC4cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnKnC4cob, "btnKnC4cob")
        Me.btnKnC4cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnKnC4cob.Name = "btnKnC4cob"
        Me.btnKnC4cob.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.btnKnC4cob, resources.GetString("btnKnC4cob.ToolTip"))
        Me.btnKnC4cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.ForeColor = System.Drawing.Color.Red
        Me.Label73.Name = "Label73"
        Me.ToolTip1.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        resources.ApplyResources(Me.btnZnC4cob, "btnZnC4cob")
        Me.btnZnC4cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnZnC4cob.Name = "btnZnC4cob"
        Me.btnZnC4cob.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.btnZnC4cob, resources.GetString("btnZnC4cob.ToolTip"))
        Me.btnZnC4cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnFnC4cob, "btnFnC4cob")
        Me.btnFnC4cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFnC4cob.Name = "btnFnC4cob"
        Me.btnFnC4cob.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.btnFnC4cob, resources.GetString("btnFnC4cob.ToolTip"))
        Me.btnFnC4cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.tbxZnC4cob, "tbxZnC4cob")
        Me.tbxZnC4cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxZnC4cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxZnC4cob.Name = "tbxZnC4cob"
        Me.tbxZnC4cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxZnC4cob, resources.GetString("tbxZnC4cob.ToolTip"))
        resources.ApplyResources(Me.tbxFnC4cob, "tbxFnC4cob")
        Me.tbxFnC4cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFnC4cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFnC4cob.Name = "tbxFnC4cob"
        Me.tbxFnC4cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFnC4cob, resources.GetString("tbxFnC4cob.ToolTip"))
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        Me.ToolTip1.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        Me.ToolTip1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        resources.ApplyResources(Me.tbxBdC4cob, "tbxBdC4cob")
        Me.tbxBdC4cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxBdC4cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxBdC4cob.Name = "tbxBdC4cob"
        Me.tbxBdC4cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxBdC4cob, resources.GetString("tbxBdC4cob.ToolTip"))
        resources.ApplyResources(Me.tbxChC4cob, "tbxChC4cob")
        Me.tbxChC4cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChC4cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChC4cob.Name = "tbxChC4cob"
        Me.tbxChC4cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChC4cob, resources.GetString("tbxChC4cob.ToolTip"))
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.ToolTip1.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.ToolTip1.SetToolTip(Me.Label41, resources.GetString("Label41.ToolTip"))
        resources.ApplyResources(Me.pnlCobC3, "pnlCobC3")
        Me.pnlCobC3.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCobC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCobC3.Controls.Add(Me.btnBdC3cob)
        Me.pnlCobC3.Controls.Add(Me.btnKnC3cob)
        Me.pnlCobC3.Controls.Add(Me.Label70)
        Me.pnlCobC3.Controls.Add(Me.btnZnC3cob)
        Me.pnlCobC3.Controls.Add(Me.btnFnC3cob)
        Me.pnlCobC3.Controls.Add(Me.tbxZnC3cob)
        Me.pnlCobC3.Controls.Add(Me.tbxFnC3cob)
        Me.pnlCobC3.Controls.Add(Me.Label34)
        Me.pnlCobC3.Controls.Add(Me.Label35)
        Me.pnlCobC3.Controls.Add(Me.tbxBdC3cob)
        Me.pnlCobC3.Controls.Add(Me.tbxChC3cob)
        Me.pnlCobC3.Controls.Add(Me.Label36)
        Me.pnlCobC3.Controls.Add(Me.Label37)
        Me.pnlCobC3.Name = "pnlCobC3"
        Me.ToolTip1.SetToolTip(Me.pnlCobC3, resources.GetString("pnlCobC3.ToolTip"))
        resources.ApplyResources(Me.btnBdC3cob, "btnBdC3cob")
        Me.btnBdC3cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBdC3cob.Name = "btnBdC3cob"
        Me.btnBdC3cob.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.btnBdC3cob, resources.GetString("btnBdC3cob.ToolTip"))
        Me.btnBdC3cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnKnC3cob, "btnKnC3cob")
        Me.btnKnC3cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnKnC3cob.Name = "btnKnC3cob"
        Me.btnKnC3cob.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.btnKnC3cob, resources.GetString("btnKnC3cob.ToolTip"))
        Me.btnKnC3cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Name = "Label70"
        Me.ToolTip1.SetToolTip(Me.Label70, resources.GetString("Label70.ToolTip"))
        resources.ApplyResources(Me.btnZnC3cob, "btnZnC3cob")
        Me.btnZnC3cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnZnC3cob.Name = "btnZnC3cob"
        Me.btnZnC3cob.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.btnZnC3cob, resources.GetString("btnZnC3cob.ToolTip"))
        Me.btnZnC3cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnFnC3cob, "btnFnC3cob")
        Me.btnFnC3cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFnC3cob.Name = "btnFnC3cob"
        Me.btnFnC3cob.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.btnFnC3cob, resources.GetString("btnFnC3cob.ToolTip"))
        Me.btnFnC3cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.tbxZnC3cob, "tbxZnC3cob")
        Me.tbxZnC3cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxZnC3cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxZnC3cob.Name = "tbxZnC3cob"
        Me.tbxZnC3cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxZnC3cob, resources.GetString("tbxZnC3cob.ToolTip"))
        resources.ApplyResources(Me.tbxFnC3cob, "tbxFnC3cob")
        Me.tbxFnC3cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFnC3cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFnC3cob.Name = "tbxFnC3cob"
        Me.tbxFnC3cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFnC3cob, resources.GetString("tbxFnC3cob.ToolTip"))
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.ToolTip1.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.ToolTip1.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        resources.ApplyResources(Me.tbxBdC3cob, "tbxBdC3cob")
        Me.tbxBdC3cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxBdC3cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxBdC3cob.Name = "tbxBdC3cob"
        Me.tbxBdC3cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxBdC3cob, resources.GetString("tbxBdC3cob.ToolTip"))
        resources.ApplyResources(Me.tbxChC3cob, "tbxChC3cob")
        Me.tbxChC3cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChC3cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChC3cob.Name = "tbxChC3cob"
        Me.tbxChC3cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChC3cob, resources.GetString("tbxChC3cob.ToolTip"))
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.ToolTip1.SetToolTip(Me.Label36, resources.GetString("Label36.ToolTip"))
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.ToolTip1.SetToolTip(Me.Label37, resources.GetString("Label37.ToolTip"))
        resources.ApplyResources(Me.pnlCobC2, "pnlCobC2")
        Me.pnlCobC2.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCobC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCobC2.Controls.Add(Me.btnBdC2cob)
        Me.pnlCobC2.Controls.Add(Me.btnKnC2cob)
        Me.pnlCobC2.Controls.Add(Me.Label69)
        Me.pnlCobC2.Controls.Add(Me.btnZnC2cob)
        Me.pnlCobC2.Controls.Add(Me.btnFnC2cob)
        Me.pnlCobC2.Controls.Add(Me.tbxZnC2cob)
        Me.pnlCobC2.Controls.Add(Me.tbxFnC2cob)
        Me.pnlCobC2.Controls.Add(Me.Label25)
        Me.pnlCobC2.Controls.Add(Me.Label26)
        Me.pnlCobC2.Controls.Add(Me.tbxBdC2cob)
        Me.pnlCobC2.Controls.Add(Me.tbxChC2cob)
        Me.pnlCobC2.Controls.Add(Me.Label32)
        Me.pnlCobC2.Controls.Add(Me.Label33)
        Me.pnlCobC2.Name = "pnlCobC2"
        Me.ToolTip1.SetToolTip(Me.pnlCobC2, resources.GetString("pnlCobC2.ToolTip"))
        resources.ApplyResources(Me.btnBdC2cob, "btnBdC2cob")
        Me.btnBdC2cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBdC2cob.Name = "btnBdC2cob"
        Me.btnBdC2cob.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.btnBdC2cob, resources.GetString("btnBdC2cob.ToolTip"))
        Me.btnBdC2cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnKnC2cob, "btnKnC2cob")
        Me.btnKnC2cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnKnC2cob.Name = "btnKnC2cob"
        Me.btnKnC2cob.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.btnKnC2cob, resources.GetString("btnKnC2cob.ToolTip"))
        Me.btnKnC2cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.ForeColor = System.Drawing.Color.Red
        Me.Label69.Name = "Label69"
        Me.ToolTip1.SetToolTip(Me.Label69, resources.GetString("Label69.ToolTip"))
        resources.ApplyResources(Me.btnZnC2cob, "btnZnC2cob")
        Me.btnZnC2cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnZnC2cob.Name = "btnZnC2cob"
        Me.btnZnC2cob.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.btnZnC2cob, resources.GetString("btnZnC2cob.ToolTip"))
        Me.btnZnC2cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnFnC2cob, "btnFnC2cob")
        Me.btnFnC2cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFnC2cob.Name = "btnFnC2cob"
        Me.btnFnC2cob.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.btnFnC2cob, resources.GetString("btnFnC2cob.ToolTip"))
        Me.btnFnC2cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.tbxZnC2cob, "tbxZnC2cob")
        Me.tbxZnC2cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxZnC2cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxZnC2cob.Name = "tbxZnC2cob"
        Me.tbxZnC2cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxZnC2cob, resources.GetString("tbxZnC2cob.ToolTip"))
        resources.ApplyResources(Me.tbxFnC2cob, "tbxFnC2cob")
        Me.tbxFnC2cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFnC2cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFnC2cob.Name = "tbxFnC2cob"
        Me.tbxFnC2cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFnC2cob, resources.GetString("tbxFnC2cob.ToolTip"))
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.ToolTip1.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        resources.ApplyResources(Me.tbxBdC2cob, "tbxBdC2cob")
        Me.tbxBdC2cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxBdC2cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxBdC2cob.Name = "tbxBdC2cob"
        Me.tbxBdC2cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxBdC2cob, resources.GetString("tbxBdC2cob.ToolTip"))
        resources.ApplyResources(Me.tbxChC2cob, "tbxChC2cob")
        Me.tbxChC2cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChC2cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChC2cob.Name = "tbxChC2cob"
        Me.tbxChC2cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChC2cob, resources.GetString("tbxChC2cob.ToolTip"))
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.ToolTip1.SetToolTip(Me.Label32, resources.GetString("Label32.ToolTip"))
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.ToolTip1.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        resources.ApplyResources(Me.pnlCobC1, "pnlCobC1")
        Me.pnlCobC1.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCobC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCobC1.Controls.Add(Me.btnBdC1cob)
        Me.pnlCobC1.Controls.Add(Me.btnKnC1cob)
        Me.pnlCobC1.Controls.Add(Me.Label52)
        Me.pnlCobC1.Controls.Add(Me.btnZnC1cob)
        Me.pnlCobC1.Controls.Add(Me.btnFnC1cob)
        Me.pnlCobC1.Controls.Add(Me.tbxZnC1cob)
        Me.pnlCobC1.Controls.Add(Me.tbxFnC1cob)
        Me.pnlCobC1.Controls.Add(Me.Label23)
        Me.pnlCobC1.Controls.Add(Me.Label24)
        Me.pnlCobC1.Controls.Add(Me.tbxBdC1cob)
        Me.pnlCobC1.Controls.Add(Me.tbxChC1cob)
        Me.pnlCobC1.Controls.Add(Me.Label22)
        Me.pnlCobC1.Controls.Add(Me.Label21)
        Me.pnlCobC1.Name = "pnlCobC1"
        Me.ToolTip1.SetToolTip(Me.pnlCobC1, resources.GetString("pnlCobC1.ToolTip"))
        resources.ApplyResources(Me.btnBdC1cob, "btnBdC1cob")
        Me.btnBdC1cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBdC1cob.Name = "btnBdC1cob"
        Me.btnBdC1cob.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.btnBdC1cob, resources.GetString("btnBdC1cob.ToolTip"))
        Me.btnBdC1cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnKnC1cob, "btnKnC1cob")
        Me.btnKnC1cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnKnC1cob.Name = "btnKnC1cob"
        Me.btnKnC1cob.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.btnKnC1cob, resources.GetString("btnKnC1cob.ToolTip"))
        Me.btnKnC1cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.Red
        Me.Label52.Name = "Label52"
        Me.ToolTip1.SetToolTip(Me.Label52, resources.GetString("Label52.ToolTip"))
        resources.ApplyResources(Me.btnZnC1cob, "btnZnC1cob")
        Me.btnZnC1cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnZnC1cob.Name = "btnZnC1cob"
        Me.btnZnC1cob.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.btnZnC1cob, resources.GetString("btnZnC1cob.ToolTip"))
        Me.btnZnC1cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnFnC1cob, "btnFnC1cob")
        Me.btnFnC1cob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFnC1cob.Name = "btnFnC1cob"
        Me.btnFnC1cob.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.btnFnC1cob, resources.GetString("btnFnC1cob.ToolTip"))
        Me.btnFnC1cob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.tbxZnC1cob, "tbxZnC1cob")
        Me.tbxZnC1cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxZnC1cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxZnC1cob.Name = "tbxZnC1cob"
        Me.tbxZnC1cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxZnC1cob, resources.GetString("tbxZnC1cob.ToolTip"))
        resources.ApplyResources(Me.tbxFnC1cob, "tbxFnC1cob")
        Me.tbxFnC1cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFnC1cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFnC1cob.Name = "tbxFnC1cob"
        Me.tbxFnC1cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFnC1cob, resources.GetString("tbxFnC1cob.ToolTip"))
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        resources.ApplyResources(Me.tbxBdC1cob, "tbxBdC1cob")
        Me.tbxBdC1cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxBdC1cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxBdC1cob.Name = "tbxBdC1cob"
        Me.tbxBdC1cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxBdC1cob, resources.GetString("tbxBdC1cob.ToolTip"))
        resources.ApplyResources(Me.tbxChC1cob, "tbxChC1cob")
        Me.tbxChC1cob.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChC1cob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChC1cob.Name = "tbxChC1cob"
        Me.tbxChC1cob.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChC1cob, resources.GetString("tbxChC1cob.ToolTip"))
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        resources.ApplyResources(Me.pnlCobPrio, "pnlCobPrio")
        Me.pnlCobPrio.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCobPrio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCobPrio.Controls.Add(Me.btnBdCPcob)
        Me.pnlCobPrio.Controls.Add(Me.btnKnCPcob)
        Me.pnlCobPrio.Controls.Add(Me.Label50)
        Me.pnlCobPrio.Controls.Add(Me.tbxBdPrioNet)
        Me.pnlCobPrio.Controls.Add(Me.cbxPrioNETact)
        Me.pnlCobPrio.Controls.Add(Me.tbxChPrioNet)
        Me.pnlCobPrio.Controls.Add(Me.cbxPrioNEThab)
        Me.pnlCobPrio.Controls.Add(Me.lblCobPrioBd)
        Me.pnlCobPrio.Controls.Add(Me.lblCobPrioCh)
        Me.pnlCobPrio.Name = "pnlCobPrio"
        Me.ToolTip1.SetToolTip(Me.pnlCobPrio, resources.GetString("pnlCobPrio.ToolTip"))
        resources.ApplyResources(Me.btnBdCPcob, "btnBdCPcob")
        Me.btnBdCPcob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBdCPcob.Name = "btnBdCPcob"
        Me.btnBdCPcob.Tag = "P"
        Me.ToolTip1.SetToolTip(Me.btnBdCPcob, resources.GetString("btnBdCPcob.ToolTip"))
        Me.btnBdCPcob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnKnCPcob, "btnKnCPcob")
        Me.btnKnCPcob.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnKnCPcob.Name = "btnKnCPcob"
        Me.btnKnCPcob.Tag = "P"
        Me.ToolTip1.SetToolTip(Me.btnKnCPcob, resources.GetString("btnKnCPcob.ToolTip"))
        Me.btnKnCPcob.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.Red
        Me.Label50.Name = "Label50"
        Me.ToolTip1.SetToolTip(Me.Label50, resources.GetString("Label50.ToolTip"))
        resources.ApplyResources(Me.tbxBdPrioNet, "tbxBdPrioNet")
        Me.tbxBdPrioNet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxBdPrioNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxBdPrioNet.Name = "tbxBdPrioNet"
        Me.tbxBdPrioNet.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxBdPrioNet, resources.GetString("tbxBdPrioNet.ToolTip"))
        resources.ApplyResources(Me.cbxPrioNETact, "cbxPrioNETact")
        Me.cbxPrioNETact.AutoCheck = False
        Me.cbxPrioNETact.Name = "cbxPrioNETact"
        Me.ToolTip1.SetToolTip(Me.cbxPrioNETact, resources.GetString("cbxPrioNETact.ToolTip"))
        Me.cbxPrioNETact.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.tbxChPrioNet, "tbxChPrioNet")
        Me.tbxChPrioNet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChPrioNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChPrioNet.Name = "tbxChPrioNet"
        Me.tbxChPrioNet.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChPrioNet, resources.GetString("tbxChPrioNet.ToolTip"))
        resources.ApplyResources(Me.cbxPrioNEThab, "cbxPrioNEThab")
        Me.cbxPrioNEThab.Name = "cbxPrioNEThab"
        Me.ToolTip1.SetToolTip(Me.cbxPrioNEThab, resources.GetString("cbxPrioNEThab.ToolTip"))
        Me.cbxPrioNEThab.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lblCobPrioBd, "lblCobPrioBd")
        Me.lblCobPrioBd.Name = "lblCobPrioBd"
        Me.ToolTip1.SetToolTip(Me.lblCobPrioBd, resources.GetString("lblCobPrioBd.ToolTip"))
        resources.ApplyResources(Me.lblCobPrioCh, "lblCobPrioCh")
        Me.lblCobPrioCh.Name = "lblCobPrioCh"
        Me.ToolTip1.SetToolTip(Me.lblCobPrioCh, resources.GetString("lblCobPrioCh.ToolTip"))
        resources.ApplyResources(Me.tbcSTVlogs, "tbcSTVlogs")
        Me.tbcSTVlogs.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.tbcSTVlogs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcSTVlogs.Controls.Add(Me.Panel16)
        Me.tbcSTVlogs.Controls.Add(Me.pnlErrores)
        Me.tbcSTVlogs.Controls.Add(Me.pnlIncidencias)
        Me.tbcSTVlogs.Controls.Add(Me.pnlLog)
        Me.tbcSTVlogs.Name = "tbcSTVlogs"
        Me.ToolTip1.SetToolTip(Me.tbcSTVlogs, resources.GetString("tbcSTVlogs.ToolTip"))
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.BackColor = System.Drawing.SystemColors.Control
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.tbxLogComMdl2)
        Me.Panel16.Controls.Add(Me.lblLogComMdl2)
        Me.Panel16.Controls.Add(Me.tbxLogComMdl1)
        Me.Panel16.Controls.Add(Me.Label140)
        Me.Panel16.Controls.Add(Me.lblLogComMdl1)
        Me.Panel16.Name = "Panel16"
        Me.ToolTip1.SetToolTip(Me.Panel16, resources.GetString("Panel16.ToolTip"))
        resources.ApplyResources(Me.tbxLogComMdl2, "tbxLogComMdl2")
        Me.tbxLogComMdl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxLogComMdl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxLogComMdl2.Name = "tbxLogComMdl2"
        Me.tbxLogComMdl2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxLogComMdl2, resources.GetString("tbxLogComMdl2.ToolTip"))
        resources.ApplyResources(Me.lblLogComMdl2, "lblLogComMdl2")
        Me.lblLogComMdl2.Name = "lblLogComMdl2"
        Me.ToolTip1.SetToolTip(Me.lblLogComMdl2, resources.GetString("lblLogComMdl2.ToolTip"))
        resources.ApplyResources(Me.tbxLogComMdl1, "tbxLogComMdl1")
        Me.tbxLogComMdl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxLogComMdl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxLogComMdl1.Name = "tbxLogComMdl1"
        Me.tbxLogComMdl1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxLogComMdl1, resources.GetString("tbxLogComMdl1.ToolTip"))
        resources.ApplyResources(Me.Label140, "Label140")
        Me.Label140.ForeColor = System.Drawing.Color.Red
        Me.Label140.Name = "Label140"
        Me.ToolTip1.SetToolTip(Me.Label140, resources.GetString("Label140.ToolTip"))
        resources.ApplyResources(Me.lblLogComMdl1, "lblLogComMdl1")
        Me.lblLogComMdl1.Name = "lblLogComMdl1"
        Me.ToolTip1.SetToolTip(Me.lblLogComMdl1, resources.GetString("lblLogComMdl1.ToolTip"))
        resources.ApplyResources(Me.pnlErrores, "pnlErrores")
        Me.pnlErrores.BackColor = System.Drawing.SystemColors.Control
        Me.pnlErrores.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlErrores.Controls.Add(Me.gbxErrChans)
        Me.pnlErrores.Controls.Add(Me.gbxErrMods)
        Me.pnlErrores.Controls.Add(Me.Label74)
        Me.pnlErrores.Controls.Add(Me.gbxErrFuente)
        Me.pnlErrores.Controls.Add(Me.chkErrSobreTempETX)
        Me.pnlErrores.Controls.Add(Me.ChkErrFrontal)
        Me.pnlErrores.Controls.Add(Me.chkErrMod2)
        Me.pnlErrores.Controls.Add(Me.chkErrMod1)
        Me.pnlErrores.Controls.Add(Me.chkErrTempETX)
        Me.pnlErrores.Controls.Add(Me.chkErr3008)
        Me.pnlErrores.Controls.Add(Me.chkErrCobraNet)
        Me.pnlErrores.Controls.Add(Me.chkErrRAM)
        Me.pnlErrores.Name = "pnlErrores"
        Me.ToolTip1.SetToolTip(Me.pnlErrores, resources.GetString("pnlErrores.ToolTip"))
        resources.ApplyResources(Me.gbxErrChans, "gbxErrChans")
        Me.gbxErrChans.Controls.Add(Me.cbxExRotoC4)
        Me.gbxErrChans.Controls.Add(Me.cbxExRotoC3)
        Me.gbxErrChans.Controls.Add(Me.cbxClipC4)
        Me.gbxErrChans.Controls.Add(Me.cbxClipC3)
        Me.gbxErrChans.Controls.Add(Me.cbxTestDerivC4)
        Me.gbxErrChans.Controls.Add(Me.cbxTestDerivC3)
        Me.gbxErrChans.Controls.Add(Me.cbxTestSimC4)
        Me.gbxErrChans.Controls.Add(Me.cbxTestSimC3)
        Me.gbxErrChans.Controls.Add(Me.cbxTestGanC4)
        Me.gbxErrChans.Controls.Add(Me.cbxTestGanC3)
        Me.gbxErrChans.Controls.Add(Me.cbxProtC4)
        Me.gbxErrChans.Controls.Add(Me.cbxProtC3)
        Me.gbxErrChans.Controls.Add(Me.cbxExRotoC2)
        Me.gbxErrChans.Controls.Add(Me.cbxExRotoC1)
        Me.gbxErrChans.Controls.Add(Me.Label152)
        Me.gbxErrChans.Controls.Add(Me.cbxClipC2)
        Me.gbxErrChans.Controls.Add(Me.cbxClipC1)
        Me.gbxErrChans.Controls.Add(Me.cbxTestDerivC2)
        Me.gbxErrChans.Controls.Add(Me.cbxTestDerivC1)
        Me.gbxErrChans.Controls.Add(Me.cbxTestSimC2)
        Me.gbxErrChans.Controls.Add(Me.cbxTestSimC1)
        Me.gbxErrChans.Controls.Add(Me.cbxTestGanC2)
        Me.gbxErrChans.Controls.Add(Me.cbxTestGanC1)
        Me.gbxErrChans.Controls.Add(Me.cbxProtC2)
        Me.gbxErrChans.Controls.Add(Me.cbxProtC1)
        Me.gbxErrChans.Controls.Add(Me.Label147)
        Me.gbxErrChans.Controls.Add(Me.Label148)
        Me.gbxErrChans.Controls.Add(Me.Label149)
        Me.gbxErrChans.Controls.Add(Me.Label150)
        Me.gbxErrChans.Controls.Add(Me.Label151)
        Me.gbxErrChans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxErrChans.ForeColor = System.Drawing.Color.Red
        Me.gbxErrChans.Name = "gbxErrChans"
        Me.gbxErrChans.TabStop = False
        Me.ToolTip1.SetToolTip(Me.gbxErrChans, resources.GetString("gbxErrChans.ToolTip"))
        resources.ApplyResources(Me.cbxExRotoC4, "cbxExRotoC4")
        Me.cbxExRotoC4.AutoCheck = False
        Me.cbxExRotoC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxExRotoC4.Name = "cbxExRotoC4"
        Me.cbxExRotoC4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cbxExRotoC4, resources.GetString("cbxExRotoC4.ToolTip"))
        Me.cbxExRotoC4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxExRotoC3, "cbxExRotoC3")
        Me.cbxExRotoC3.AutoCheck = False
        Me.cbxExRotoC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxExRotoC3.Name = "cbxExRotoC3"
        Me.cbxExRotoC3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cbxExRotoC3, resources.GetString("cbxExRotoC3.ToolTip"))
        Me.cbxExRotoC3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxClipC4, "cbxClipC4")
        Me.cbxClipC4.AutoCheck = False
        Me.cbxClipC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxClipC4.Name = "cbxClipC4"
        Me.cbxClipC4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cbxClipC4, resources.GetString("cbxClipC4.ToolTip"))
        Me.cbxClipC4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxClipC3, "cbxClipC3")
        Me.cbxClipC3.AutoCheck = False
        Me.cbxClipC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxClipC3.Name = "cbxClipC3"
        Me.cbxClipC3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cbxClipC3, resources.GetString("cbxClipC3.ToolTip"))
        Me.cbxClipC3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestDerivC4, "cbxTestDerivC4")
        Me.cbxTestDerivC4.AutoCheck = False
        Me.cbxTestDerivC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestDerivC4.Name = "cbxTestDerivC4"
        Me.cbxTestDerivC4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cbxTestDerivC4, resources.GetString("cbxTestDerivC4.ToolTip"))
        Me.cbxTestDerivC4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestDerivC3, "cbxTestDerivC3")
        Me.cbxTestDerivC3.AutoCheck = False
        Me.cbxTestDerivC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestDerivC3.Name = "cbxTestDerivC3"
        Me.cbxTestDerivC3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cbxTestDerivC3, resources.GetString("cbxTestDerivC3.ToolTip"))
        Me.cbxTestDerivC3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestSimC4, "cbxTestSimC4")
        Me.cbxTestSimC4.AutoCheck = False
        Me.cbxTestSimC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestSimC4.Name = "cbxTestSimC4"
        Me.cbxTestSimC4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cbxTestSimC4, resources.GetString("cbxTestSimC4.ToolTip"))
        Me.cbxTestSimC4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestSimC3, "cbxTestSimC3")
        Me.cbxTestSimC3.AutoCheck = False
        Me.cbxTestSimC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestSimC3.Name = "cbxTestSimC3"
        Me.cbxTestSimC3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cbxTestSimC3, resources.GetString("cbxTestSimC3.ToolTip"))
        Me.cbxTestSimC3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestGanC4, "cbxTestGanC4")
        Me.cbxTestGanC4.AutoCheck = False
        Me.cbxTestGanC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestGanC4.Name = "cbxTestGanC4"
        Me.cbxTestGanC4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cbxTestGanC4, resources.GetString("cbxTestGanC4.ToolTip"))
        Me.cbxTestGanC4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestGanC3, "cbxTestGanC3")
        Me.cbxTestGanC3.AutoCheck = False
        Me.cbxTestGanC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestGanC3.Name = "cbxTestGanC3"
        Me.cbxTestGanC3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cbxTestGanC3, resources.GetString("cbxTestGanC3.ToolTip"))
        Me.cbxTestGanC3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxProtC4, "cbxProtC4")
        Me.cbxProtC4.AutoCheck = False
        Me.cbxProtC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxProtC4.Name = "cbxProtC4"
        Me.cbxProtC4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cbxProtC4, resources.GetString("cbxProtC4.ToolTip"))
        Me.cbxProtC4.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxProtC3, "cbxProtC3")
        Me.cbxProtC3.AutoCheck = False
        Me.cbxProtC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxProtC3.Name = "cbxProtC3"
        Me.cbxProtC3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cbxProtC3, resources.GetString("cbxProtC3.ToolTip"))
        Me.cbxProtC3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxExRotoC2, "cbxExRotoC2")
        Me.cbxExRotoC2.AutoCheck = False
        Me.cbxExRotoC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxExRotoC2.Name = "cbxExRotoC2"
        Me.cbxExRotoC2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxExRotoC2, resources.GetString("cbxExRotoC2.ToolTip"))
        Me.cbxExRotoC2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxExRotoC1, "cbxExRotoC1")
        Me.cbxExRotoC1.AutoCheck = False
        Me.cbxExRotoC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxExRotoC1.Name = "cbxExRotoC1"
        Me.cbxExRotoC1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxExRotoC1, resources.GetString("cbxExRotoC1.ToolTip"))
        Me.cbxExRotoC1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label152, "Label152")
        Me.Label152.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label152.Name = "Label152"
        Me.ToolTip1.SetToolTip(Me.Label152, resources.GetString("Label152.ToolTip"))
        resources.ApplyResources(Me.cbxClipC2, "cbxClipC2")
        Me.cbxClipC2.AutoCheck = False
        Me.cbxClipC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxClipC2.Name = "cbxClipC2"
        Me.cbxClipC2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxClipC2, resources.GetString("cbxClipC2.ToolTip"))
        Me.cbxClipC2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxClipC1, "cbxClipC1")
        Me.cbxClipC1.AutoCheck = False
        Me.cbxClipC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxClipC1.Name = "cbxClipC1"
        Me.cbxClipC1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxClipC1, resources.GetString("cbxClipC1.ToolTip"))
        Me.cbxClipC1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestDerivC2, "cbxTestDerivC2")
        Me.cbxTestDerivC2.AutoCheck = False
        Me.cbxTestDerivC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestDerivC2.Name = "cbxTestDerivC2"
        Me.cbxTestDerivC2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxTestDerivC2, resources.GetString("cbxTestDerivC2.ToolTip"))
        Me.cbxTestDerivC2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestDerivC1, "cbxTestDerivC1")
        Me.cbxTestDerivC1.AutoCheck = False
        Me.cbxTestDerivC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestDerivC1.Name = "cbxTestDerivC1"
        Me.cbxTestDerivC1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxTestDerivC1, resources.GetString("cbxTestDerivC1.ToolTip"))
        Me.cbxTestDerivC1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestSimC2, "cbxTestSimC2")
        Me.cbxTestSimC2.AutoCheck = False
        Me.cbxTestSimC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestSimC2.Name = "cbxTestSimC2"
        Me.cbxTestSimC2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxTestSimC2, resources.GetString("cbxTestSimC2.ToolTip"))
        Me.cbxTestSimC2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestSimC1, "cbxTestSimC1")
        Me.cbxTestSimC1.AutoCheck = False
        Me.cbxTestSimC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestSimC1.Name = "cbxTestSimC1"
        Me.cbxTestSimC1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxTestSimC1, resources.GetString("cbxTestSimC1.ToolTip"))
        Me.cbxTestSimC1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestGanC2, "cbxTestGanC2")
        Me.cbxTestGanC2.AutoCheck = False
        Me.cbxTestGanC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestGanC2.Name = "cbxTestGanC2"
        Me.cbxTestGanC2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxTestGanC2, resources.GetString("cbxTestGanC2.ToolTip"))
        Me.cbxTestGanC2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxTestGanC1, "cbxTestGanC1")
        Me.cbxTestGanC1.AutoCheck = False
        Me.cbxTestGanC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxTestGanC1.Name = "cbxTestGanC1"
        Me.cbxTestGanC1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxTestGanC1, resources.GetString("cbxTestGanC1.ToolTip"))
        Me.cbxTestGanC1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxProtC2, "cbxProtC2")
        Me.cbxProtC2.AutoCheck = False
        Me.cbxProtC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxProtC2.Name = "cbxProtC2"
        Me.cbxProtC2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cbxProtC2, resources.GetString("cbxProtC2.ToolTip"))
        Me.cbxProtC2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxProtC1, "cbxProtC1")
        Me.cbxProtC1.AutoCheck = False
        Me.cbxProtC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxProtC1.Name = "cbxProtC1"
        Me.cbxProtC1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cbxProtC1, resources.GetString("cbxProtC1.ToolTip"))
        Me.cbxProtC1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label147, "Label147")
        Me.Label147.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label147.Name = "Label147"
        Me.ToolTip1.SetToolTip(Me.Label147, resources.GetString("Label147.ToolTip"))
        resources.ApplyResources(Me.Label148, "Label148")
        Me.Label148.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label148.Name = "Label148"
        Me.ToolTip1.SetToolTip(Me.Label148, resources.GetString("Label148.ToolTip"))
        resources.ApplyResources(Me.Label149, "Label149")
        Me.Label149.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label149.Name = "Label149"
        Me.ToolTip1.SetToolTip(Me.Label149, resources.GetString("Label149.ToolTip"))
        resources.ApplyResources(Me.Label150, "Label150")
        Me.Label150.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label150.Name = "Label150"
        Me.ToolTip1.SetToolTip(Me.Label150, resources.GetString("Label150.ToolTip"))
        resources.ApplyResources(Me.Label151, "Label151")
        Me.Label151.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label151.Name = "Label151"
        Me.ToolTip1.SetToolTip(Me.Label151, resources.GetString("Label151.ToolTip"))
        resources.ApplyResources(Me.gbxErrMods, "gbxErrMods")
        Me.gbxErrMods.Controls.Add(Me.cbxErrWrPresetEepromM2)
        Me.gbxErrMods.Controls.Add(Me.cbxErrWrPresetEepromM1)
        Me.gbxErrMods.Controls.Add(Me.Label153)
        Me.gbxErrMods.Controls.Add(Me.cbxErrMpcM2)
        Me.gbxErrMods.Controls.Add(Me.cbxErrMpcM1)
        Me.gbxErrMods.Controls.Add(Me.cbxErrPresetAdauM2)
        Me.gbxErrMods.Controls.Add(Me.cbxErrPresetAdauM1)
        Me.gbxErrMods.Controls.Add(Me.cbxErrRunAdauM2)
        Me.gbxErrMods.Controls.Add(Me.cbxErrRunAdauM1)
        Me.gbxErrMods.Controls.Add(Me.cbxErrWrAdauM2)
        Me.gbxErrMods.Controls.Add(Me.cbxErrWrAdauM1)
        Me.gbxErrMods.Controls.Add(Me.cbxErrEepromM2)
        Me.gbxErrMods.Controls.Add(Me.cbxErrEepromM1)
        Me.gbxErrMods.Controls.Add(Me.Label146)
        Me.gbxErrMods.Controls.Add(Me.Label145)
        Me.gbxErrMods.Controls.Add(Me.Label144)
        Me.gbxErrMods.Controls.Add(Me.Label143)
        Me.gbxErrMods.Controls.Add(Me.Label141)
        Me.gbxErrMods.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxErrMods.ForeColor = System.Drawing.Color.Red
        Me.gbxErrMods.Name = "gbxErrMods"
        Me.gbxErrMods.TabStop = False
        Me.ToolTip1.SetToolTip(Me.gbxErrMods, resources.GetString("gbxErrMods.ToolTip"))
        resources.ApplyResources(Me.cbxErrWrPresetEepromM2, "cbxErrWrPresetEepromM2")
        Me.cbxErrWrPresetEepromM2.AutoCheck = False
        Me.cbxErrWrPresetEepromM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxErrWrPresetEepromM2.Name = "cbxErrWrPresetEepromM2"
        Me.cbxErrWrPresetEepromM2.Tag = "2"
    End Sub

End Class
