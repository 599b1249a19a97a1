Partial Class frmControlSTV
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlSTV))
        '
        'tbxMedPCh1
        '
        resources.ApplyResources(Me.tbxMedPCh1, "tbxMedPCh1")
        Me.tbxMedPCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedPCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedPCh1.Name = "tbxMedPCh1"
        Me.tbxMedPCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedPCh1, resources.GetString("tbxMedPCh1.ToolTip"))
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.ToolTip1.SetToolTip(Me.Label92, resources.GetString("Label92.ToolTip"))
        '
        'tbxMedVCh1
        '
        resources.ApplyResources(Me.tbxMedVCh1, "tbxMedVCh1")
        Me.tbxMedVCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVCh1.Name = "tbxMedVCh1"
        Me.tbxMedVCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVCh1, resources.GetString("tbxMedVCh1.ToolTip"))
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        Me.ToolTip1.SetToolTip(Me.Label93, resources.GetString("Label93.ToolTip"))
        '
        'tbxMedVumECh1
        '
        resources.ApplyResources(Me.tbxMedVumECh1, "tbxMedVumECh1")
        Me.tbxMedVumECh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVumECh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVumECh1.Name = "tbxMedVumECh1"
        Me.tbxMedVumECh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVumECh1, resources.GetString("tbxMedVumECh1.ToolTip"))
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        Me.ToolTip1.SetToolTip(Me.Label94, resources.GetString("Label94.ToolTip"))
        '
        'pnlMedFA
        '
        resources.ApplyResources(Me.pnlMedFA, "pnlMedFA")
        Me.pnlMedFA.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMedFA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMedFA.Controls.Add(Me.Label78)
        Me.pnlMedFA.Controls.Add(Me.tbxFA75Vdn)
        Me.pnlMedFA.Controls.Add(Me.Label48)
        Me.pnlMedFA.Controls.Add(Me.tbxFA75Vdp)
        Me.pnlMedFA.Controls.Add(Me.Label49)
        Me.pnlMedFA.Controls.Add(Me.tbxFA75Vin)
        Me.pnlMedFA.Controls.Add(Me.Label46)
        Me.pnlMedFA.Controls.Add(Me.tbxFA75Vip)
        Me.pnlMedFA.Controls.Add(Me.Label47)
        Me.pnlMedFA.Controls.Add(Me.tbxFA230V)
        Me.pnlMedFA.Controls.Add(Me.Label45)
        Me.pnlMedFA.Controls.Add(Me.tbxFA230i)
        Me.pnlMedFA.Controls.Add(Me.Label44)
        Me.pnlMedFA.Controls.Add(Me.tbxFA12vn)
        Me.pnlMedFA.Controls.Add(Me.Label17)
        Me.pnlMedFA.Controls.Add(Me.tbxFA12vp)
        Me.pnlMedFA.Controls.Add(Me.Label16)
        Me.pnlMedFA.Name = "pnlMedFA"
        Me.ToolTip1.SetToolTip(Me.pnlMedFA, resources.GetString("pnlMedFA.ToolTip"))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.ForeColor = System.Drawing.Color.Red
        Me.Label78.Name = "Label78"
        Me.ToolTip1.SetToolTip(Me.Label78, resources.GetString("Label78.ToolTip"))
        '
        'tbxFA75Vdn
        '
        resources.ApplyResources(Me.tbxFA75Vdn, "tbxFA75Vdn")
        Me.tbxFA75Vdn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA75Vdn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA75Vdn.Name = "tbxFA75Vdn"
        Me.tbxFA75Vdn.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA75Vdn, resources.GetString("tbxFA75Vdn.ToolTip"))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.ToolTip1.SetToolTip(Me.Label48, resources.GetString("Label48.ToolTip"))
        '
        'tbxFA75Vdp
        '
        resources.ApplyResources(Me.tbxFA75Vdp, "tbxFA75Vdp")
        Me.tbxFA75Vdp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA75Vdp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA75Vdp.Name = "tbxFA75Vdp"
        Me.tbxFA75Vdp.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA75Vdp, resources.GetString("tbxFA75Vdp.ToolTip"))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.ToolTip1.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
        '
        'tbxFA75Vin
        '
        resources.ApplyResources(Me.tbxFA75Vin, "tbxFA75Vin")
        Me.tbxFA75Vin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA75Vin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA75Vin.Name = "tbxFA75Vin"
        Me.tbxFA75Vin.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA75Vin, resources.GetString("tbxFA75Vin.ToolTip"))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.ToolTip1.SetToolTip(Me.Label46, resources.GetString("Label46.ToolTip"))
        '
        'tbxFA75Vip
        '
        resources.ApplyResources(Me.tbxFA75Vip, "tbxFA75Vip")
        Me.tbxFA75Vip.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA75Vip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA75Vip.Name = "tbxFA75Vip"
        Me.tbxFA75Vip.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA75Vip, resources.GetString("tbxFA75Vip.ToolTip"))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.ToolTip1.SetToolTip(Me.Label47, resources.GetString("Label47.ToolTip"))
        '
        'tbxFA230V
        '
        resources.ApplyResources(Me.tbxFA230V, "tbxFA230V")
        Me.tbxFA230V.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA230V.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA230V.Name = "tbxFA230V"
        Me.tbxFA230V.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA230V, resources.GetString("tbxFA230V.ToolTip"))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.ToolTip1.SetToolTip(Me.Label45, resources.GetString("Label45.ToolTip"))
        '
        'tbxFA230i
        '
        resources.ApplyResources(Me.tbxFA230i, "tbxFA230i")
        Me.tbxFA230i.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA230i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA230i.Name = "tbxFA230i"
        Me.tbxFA230i.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA230i, resources.GetString("tbxFA230i.ToolTip"))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.ToolTip1.SetToolTip(Me.Label44, resources.GetString("Label44.ToolTip"))
        '
        'tbxFA12vn
        '
        resources.ApplyResources(Me.tbxFA12vn, "tbxFA12vn")
        Me.tbxFA12vn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA12vn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA12vn.Name = "tbxFA12vn"
        Me.tbxFA12vn.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA12vn, resources.GetString("tbxFA12vn.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'tbxFA12vp
        '
        resources.ApplyResources(Me.tbxFA12vp, "tbxFA12vp")
        Me.tbxFA12vp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxFA12vp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxFA12vp.Name = "tbxFA12vp"
        Me.tbxFA12vp.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxFA12vp, resources.GetString("tbxFA12vp.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'tbcSTVcanales
        '
        resources.ApplyResources(Me.tbcSTVcanales, "tbcSTVcanales")
        Me.tbcSTVcanales.BackColor = System.Drawing.SystemColors.ControlDark
        Me.tbcSTVcanales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcSTVcanales.Controls.Add(Me.Panel1)
        Me.tbcSTVcanales.Controls.Add(Me.Panel3)
        Me.tbcSTVcanales.Controls.Add(Me.Panel12)
        Me.tbcSTVcanales.Controls.Add(Me.Panel11)
        Me.tbcSTVcanales.Controls.Add(Me.Panel9)
        Me.tbcSTVcanales.Controls.Add(Me.Panel10)
        Me.tbcSTVcanales.Controls.Add(Me.Panel8)
        Me.tbcSTVcanales.Controls.Add(Me.Panel7)
        Me.tbcSTVcanales.Controls.Add(Me.Panel6)
        Me.tbcSTVcanales.Controls.Add(Me.Panel5)
        Me.tbcSTVcanales.Controls.Add(Me.Panel4)
        Me.tbcSTVcanales.Controls.Add(Me.pnlChEq)
        Me.tbcSTVcanales.Controls.Add(Me.Panel2)
        Me.tbcSTVcanales.Name = "tbcSTVcanales"
        Me.ToolTip1.SetToolTip(Me.tbcSTVcanales, resources.GetString("tbcSTVcanales.ToolTip"))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkGLineal)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.Label77)
        Me.Panel1.Controls.Add(Me.tkbGainLinearInput1)
        Me.Panel1.Controls.Add(Me.lblGainLinearInput1)
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'chkGLineal
        '
        resources.ApplyResources(Me.chkGLineal, "chkGLineal")
        Me.chkGLineal.Name = "chkGLineal"
        Me.ToolTip1.SetToolTip(Me.chkGLineal, resources.GetString("chkGLineal.ToolTip"))
        Me.chkGLineal.UseVisualStyleBackColor = True
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.BackColor = System.Drawing.Color.Red
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Name = "Label95"
        Me.ToolTip1.SetToolTip(Me.Label95, resources.GetString("Label95.ToolTip"))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.ForeColor = System.Drawing.Color.Red
        Me.Label77.Name = "Label77"
        Me.ToolTip1.SetToolTip(Me.Label77, resources.GetString("Label77.ToolTip"))
        '
        'tkbGainLinearInput1
        '
        resources.ApplyResources(Me.tkbGainLinearInput1, "tkbGainLinearInput1")
        Me.tkbGainLinearInput1.Maximum = 1200
        Me.tkbGainLinearInput1.Minimum = -1500
        Me.tkbGainLinearInput1.Name = "tkbGainLinearInput1"
        Me.ToolTip1.SetToolTip(Me.tkbGainLinearInput1, resources.GetString("tkbGainLinearInput1.ToolTip"))
        '
        'lblGainLinearInput1
        '
        resources.ApplyResources(Me.lblGainLinearInput1, "lblGainLinearInput1")
        Me.lblGainLinearInput1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainLinearInput1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainLinearInput1.Name = "lblGainLinearInput1"
        Me.ToolTip1.SetToolTip(Me.lblGainLinearInput1, resources.GetString("lblGainLinearInput1.ToolTip"))
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnChCargaFabrica)
        Me.Panel3.Controls.Add(Me.btnChCargaPreset)
        Me.Panel3.Controls.Add(Me.btnChGuardaPreset)
        Me.Panel3.Controls.Add(Me.Label55)
        Me.Panel3.Name = "Panel3"
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        '
        'btnChCargaFabrica
        '
        resources.ApplyResources(Me.btnChCargaFabrica, "btnChCargaFabrica")
        Me.btnChCargaFabrica.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnChCargaFabrica.Name = "btnChCargaFabrica"
        Me.ToolTip1.SetToolTip(Me.btnChCargaFabrica, resources.GetString("btnChCargaFabrica.ToolTip"))
        Me.btnChCargaFabrica.UseVisualStyleBackColor = False
        '
        'btnChCargaPreset
        '
        resources.ApplyResources(Me.btnChCargaPreset, "btnChCargaPreset")
        Me.btnChCargaPreset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnChCargaPreset.Name = "btnChCargaPreset"
        Me.ToolTip1.SetToolTip(Me.btnChCargaPreset, resources.GetString("btnChCargaPreset.ToolTip"))
        Me.btnChCargaPreset.UseVisualStyleBackColor = False
        '
        'btnChGuardaPreset
        '
        resources.ApplyResources(Me.btnChGuardaPreset, "btnChGuardaPreset")
        Me.btnChGuardaPreset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnChGuardaPreset.Name = "btnChGuardaPreset"
        Me.ToolTip1.SetToolTip(Me.btnChGuardaPreset, resources.GetString("btnChGuardaPreset.ToolTip"))
        Me.btnChGuardaPreset.UseVisualStyleBackColor = False
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Name = "Label55"
        Me.ToolTip1.SetToolTip(Me.Label55, resources.GetString("Label55.ToolTip"))
        '
        'Panel12
        '
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.chkLoudness)
        Me.Panel12.Controls.Add(Me.chkMute)
        Me.Panel12.Name = "Panel12"
        Me.ToolTip1.SetToolTip(Me.Panel12, resources.GetString("Panel12.ToolTip"))
        '
        'chkLoudness
        '
        resources.ApplyResources(Me.chkLoudness, "chkLoudness")
        Me.chkLoudness.Name = "chkLoudness"
        Me.ToolTip1.SetToolTip(Me.chkLoudness, resources.GetString("chkLoudness.ToolTip"))
        Me.chkLoudness.UseVisualStyleBackColor = True
        '
        'chkMute
        '
        resources.ApplyResources(Me.chkMute, "chkMute")
        Me.chkMute.Name = "chkMute"
        Me.ToolTip1.SetToolTip(Me.chkMute, resources.GetString("chkMute.ToolTip"))
        Me.chkMute.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label57)
        Me.Panel11.Controls.Add(Me.Label31)
        Me.Panel11.Controls.Add(Me.tbxChLimThreshold)
        Me.Panel11.Controls.Add(Me.rbtChLim100v)
        Me.Panel11.Controls.Add(Me.tbxChLimDecay)
        Me.Panel11.Controls.Add(Me.tbxChLimTC)
        Me.Panel11.Controls.Add(Me.rbtChLim70v)
        Me.Panel11.Controls.Add(Me.Label30)
        Me.Panel11.Controls.Add(Me.Label29)
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Name = "Panel11"
        Me.ToolTip1.SetToolTip(Me.Panel11, resources.GetString("Panel11.ToolTip"))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.ForeColor = System.Drawing.Color.Red
        Me.Label57.Name = "Label57"
        Me.ToolTip1.SetToolTip(Me.Label57, resources.GetString("Label57.ToolTip"))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.ToolTip1.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
        '
        'tbxChLimThreshold
        '
        resources.ApplyResources(Me.tbxChLimThreshold, "tbxChLimThreshold")
        Me.tbxChLimThreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChLimThreshold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChLimThreshold.Name = "tbxChLimThreshold"
        Me.tbxChLimThreshold.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChLimThreshold, resources.GetString("tbxChLimThreshold.ToolTip"))
        '
        'rbtChLim100v
        '
        resources.ApplyResources(Me.rbtChLim100v, "rbtChLim100v")
        Me.rbtChLim100v.Name = "rbtChLim100v"
        Me.rbtChLim100v.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rbtChLim100v, resources.GetString("rbtChLim100v.ToolTip"))
        Me.rbtChLim100v.UseVisualStyleBackColor = True
        '
        'tbxChLimDecay
        '
        resources.ApplyResources(Me.tbxChLimDecay, "tbxChLimDecay")
        Me.tbxChLimDecay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChLimDecay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChLimDecay.Name = "tbxChLimDecay"
        Me.tbxChLimDecay.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChLimDecay, resources.GetString("tbxChLimDecay.ToolTip"))
        '
        'tbxChLimTC
        '
        resources.ApplyResources(Me.tbxChLimTC, "tbxChLimTC")
        Me.tbxChLimTC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxChLimTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxChLimTC.Name = "tbxChLimTC"
        Me.tbxChLimTC.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxChLimTC, resources.GetString("tbxChLimTC.ToolTip"))
        '
        'rbtChLim70v
        '
        resources.ApplyResources(Me.rbtChLim70v, "rbtChLim70v")
        Me.rbtChLim70v.Name = "rbtChLim70v"
        Me.rbtChLim70v.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rbtChLim70v, resources.GetString("rbtChLim70v.ToolTip"))
        Me.rbtChLim70v.UseVisualStyleBackColor = True
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.ToolTip1.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.ToolTip1.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'Panel9
        '
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label51)
        Me.Panel9.Controls.Add(Me.tbxTempAmbChs)
        Me.Panel9.Controls.Add(Me.tbxTempPlacaChs)
        Me.Panel9.Controls.Add(Me.Label27)
        Me.Panel9.Controls.Add(Me.tbxTempCanalChs)
        Me.Panel9.Controls.Add(Me.Label43)
        Me.Panel9.Controls.Add(Me.Label42)
        Me.Panel9.Name = "Panel9"
        Me.ToolTip1.SetToolTip(Me.Panel9, resources.GetString("Panel9.ToolTip"))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Name = "Label51"
        Me.ToolTip1.SetToolTip(Me.Label51, resources.GetString("Label51.ToolTip"))
        '
        'tbxTempAmbChs
        '
        resources.ApplyResources(Me.tbxTempAmbChs, "tbxTempAmbChs")
        Me.tbxTempAmbChs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxTempAmbChs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxTempAmbChs.Name = "tbxTempAmbChs"
        Me.tbxTempAmbChs.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxTempAmbChs, resources.GetString("tbxTempAmbChs.ToolTip"))
        '
        'tbxTempPlacaChs
        '
        resources.ApplyResources(Me.tbxTempPlacaChs, "tbxTempPlacaChs")
        Me.tbxTempPlacaChs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxTempPlacaChs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxTempPlacaChs.Name = "tbxTempPlacaChs"
        Me.tbxTempPlacaChs.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxTempPlacaChs, resources.GetString("tbxTempPlacaChs.ToolTip"))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.ToolTip1.SetToolTip(Me.Label27, resources.GetString("Label27.ToolTip"))
        '
        'tbxTempCanalChs
        '
        resources.ApplyResources(Me.tbxTempCanalChs, "tbxTempCanalChs")
        Me.tbxTempCanalChs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxTempCanalChs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxTempCanalChs.Name = "tbxTempCanalChs"
        Me.tbxTempCanalChs.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxTempCanalChs, resources.GetString("tbxTempCanalChs.ToolTip"))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.ToolTip1.SetToolTip(Me.Label43, resources.GetString("Label43.ToolTip"))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.ToolTip1.SetToolTip(Me.Label42, resources.GetString("Label42.ToolTip"))
        '
        'Panel10
        '
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.chkDC)
        Me.Panel10.Controls.Add(Me.Label4)
        Me.Panel10.Controls.Add(Me.tkbDC1)
        Me.Panel10.Controls.Add(Me.Label58)
        Me.Panel10.Controls.Add(Me.lblDC1)
        Me.Panel10.Name = "Panel10"
        Me.ToolTip1.SetToolTip(Me.Panel10, resources.GetString("Panel10.ToolTip"))
        '
        'chkDC
        '
        resources.ApplyResources(Me.chkDC, "chkDC")
        Me.chkDC.Name = "chkDC"
        Me.ToolTip1.SetToolTip(Me.chkDC, resources.GetString("chkDC.ToolTip"))
        Me.chkDC.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'tkbDC1
        '
        resources.ApplyResources(Me.tkbDC1, "tkbDC1")
        Me.tkbDC1.Maximum = 1600
        Me.tkbDC1.Minimum = -1600
        Me.tkbDC1.Name = "tkbDC1"
        Me.ToolTip1.SetToolTip(Me.tkbDC1, resources.GetString("tkbDC1.ToolTip"))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Name = "Label58"
        Me.ToolTip1.SetToolTip(Me.Label58, resources.GetString("Label58.ToolTip"))
        '
        'lblDC1
        '
        resources.ApplyResources(Me.lblDC1, "lblDC1")
        Me.lblDC1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDC1.Name = "lblDC1"
        Me.ToolTip1.SetToolTip(Me.lblDC1, resources.GetString("lblDC1.ToolTip"))
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.cbxClpChs)
        Me.Panel8.Controls.Add(Me.cbxCAchs)
        Me.Panel8.Controls.Add(Me.cbxCCchs)
        Me.Panel8.Controls.Add(Me.cbxVentiladorChs)
        Me.Panel8.Name = "Panel8"
        Me.ToolTip1.SetToolTip(Me.Panel8, resources.GetString("Panel8.ToolTip"))
        '
        'cbxClpChs
        '
        resources.ApplyResources(Me.cbxClpChs, "cbxClpChs")
        Me.cbxClpChs.AutoCheck = False
        Me.cbxClpChs.Name = "cbxClpChs"
        Me.ToolTip1.SetToolTip(Me.cbxClpChs, resources.GetString("cbxClpChs.ToolTip"))
        Me.cbxClpChs.UseVisualStyleBackColor = True
        '
        'cbxCAchs
        '
        resources.ApplyResources(Me.cbxCAchs, "cbxCAchs")
        Me.cbxCAchs.AutoCheck = False
        Me.cbxCAchs.Name = "cbxCAchs"
        Me.ToolTip1.SetToolTip(Me.cbxCAchs, resources.GetString("cbxCAchs.ToolTip"))
        Me.cbxCAchs.UseVisualStyleBackColor = True
        '
        'cbxCCchs
        '
        resources.ApplyResources(Me.cbxCCchs, "cbxCCchs")
        Me.cbxCCchs.AutoCheck = False
        Me.cbxCCchs.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCCchs.Name = "cbxCCchs"
        Me.ToolTip1.SetToolTip(Me.cbxCCchs, resources.GetString("cbxCCchs.ToolTip"))
        Me.cbxCCchs.UseVisualStyleBackColor = False
        '
        'cbxVentiladorChs
        '
        resources.ApplyResources(Me.cbxVentiladorChs, "cbxVentiladorChs")
        Me.cbxVentiladorChs.AutoCheck = False
        Me.cbxVentiladorChs.Name = "cbxVentiladorChs"
        Me.ToolTip1.SetToolTip(Me.cbxVentiladorChs, resources.GetString("cbxVentiladorChs.ToolTip"))
        Me.cbxVentiladorChs.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.tkbGainTono)
        Me.Panel7.Controls.Add(Me.lblTono)
        Me.Panel7.Controls.Add(Me.lblGainTone1)
        Me.Panel7.Controls.Add(Me.chkTono)
        Me.Panel7.Controls.Add(Me.lblGainTonoTxt)
        Me.Panel7.Controls.Add(Me.lblFreqTono)
        Me.Panel7.Controls.Add(Me.nudFreqTono)
        Me.Panel7.Name = "Panel7"
        Me.ToolTip1.SetToolTip(Me.Panel7, resources.GetString("Panel7.ToolTip"))
        '
        'tkbGainTono
        '
        resources.ApplyResources(Me.tkbGainTono, "tkbGainTono")
        Me.tkbGainTono.Maximum = 0
        Me.tkbGainTono.Minimum = -100
        Me.tkbGainTono.Name = "tkbGainTono"
        Me.ToolTip1.SetToolTip(Me.tkbGainTono, resources.GetString("tkbGainTono.ToolTip"))
        '
        'lblTono
        '
        resources.ApplyResources(Me.lblTono, "lblTono")
        Me.lblTono.ForeColor = System.Drawing.Color.Red
        Me.lblTono.Name = "lblTono"
        Me.ToolTip1.SetToolTip(Me.lblTono, resources.GetString("lblTono.ToolTip"))
        '
        'lblGainTone1
        '
        resources.ApplyResources(Me.lblGainTone1, "lblGainTone1")
        Me.lblGainTone1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainTone1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainTone1.Name = "lblGainTone1"
        Me.ToolTip1.SetToolTip(Me.lblGainTone1, resources.GetString("lblGainTone1.ToolTip"))
        '
        'chkTono
        '
        resources.ApplyResources(Me.chkTono, "chkTono")
        Me.chkTono.Name = "chkTono"
        Me.ToolTip1.SetToolTip(Me.chkTono, resources.GetString("chkTono.ToolTip"))
        Me.chkTono.UseVisualStyleBackColor = True
        '
        'lblGainTonoTxt
        '
        resources.ApplyResources(Me.lblGainTonoTxt, "lblGainTonoTxt")
        Me.lblGainTonoTxt.Name = "lblGainTonoTxt"
        Me.ToolTip1.SetToolTip(Me.lblGainTonoTxt, resources.GetString("lblGainTonoTxt.ToolTip"))
        '
        'lblFreqTono
        '
        resources.ApplyResources(Me.lblFreqTono, "lblFreqTono")
        Me.lblFreqTono.Name = "lblFreqTono"
        Me.ToolTip1.SetToolTip(Me.lblFreqTono, resources.GetString("lblFreqTono.ToolTip"))
        '
        'nudFreqTono
        '
        resources.ApplyResources(Me.nudFreqTono, "nudFreqTono")
        Me.nudFreqTono.BackColor = System.Drawing.SystemColors.Window
        Me.nudFreqTono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudFreqTono.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudFreqTono.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudFreqTono.Name = "nudFreqTono"
        Me.ToolTip1.SetToolTip(Me.nudFreqTono, resources.GetString("nudFreqTono.ToolTip"))
        Me.nudFreqTono.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.tkbGainFilter1)
        Me.Panel6.Controls.Add(Me.lblFiltro)
        Me.Panel6.Controls.Add(Me.lblGainFilter1)
        Me.Panel6.Controls.Add(Me.chkFiltro)
        Me.Panel6.Controls.Add(Me.lblGainFiltroTxt)
        Me.Panel6.Controls.Add(Me.lblFreqFiltro)
        Me.Panel6.Controls.Add(Me.nudFreqFilter)
        Me.Panel6.Name = "Panel6"
        Me.ToolTip1.SetToolTip(Me.Panel6, resources.GetString("Panel6.ToolTip"))
        '
        'tkbGainFilter1
        '
        resources.ApplyResources(Me.tkbGainFilter1, "tkbGainFilter1")
        Me.tkbGainFilter1.Maximum = 15
        Me.tkbGainFilter1.Minimum = -15
        Me.tkbGainFilter1.Name = "tkbGainFilter1"
        Me.ToolTip1.SetToolTip(Me.tkbGainFilter1, resources.GetString("tkbGainFilter1.ToolTip"))
        '
        'lblFiltro
        '
        resources.ApplyResources(Me.lblFiltro, "lblFiltro")
        Me.lblFiltro.ForeColor = System.Drawing.Color.Red
        Me.lblFiltro.Name = "lblFiltro"
        Me.ToolTip1.SetToolTip(Me.lblFiltro, resources.GetString("lblFiltro.ToolTip"))
        '
        'lblGainFilter1
        '
        resources.ApplyResources(Me.lblGainFilter1, "lblGainFilter1")
        Me.lblGainFilter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainFilter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainFilter1.Name = "lblGainFilter1"
        Me.ToolTip1.SetToolTip(Me.lblGainFilter1, resources.GetString("lblGainFilter1.ToolTip"))
        '
        'chkFiltro
        '
        resources.ApplyResources(Me.chkFiltro, "chkFiltro")
        Me.chkFiltro.Name = "chkFiltro"
        Me.ToolTip1.SetToolTip(Me.chkFiltro, resources.GetString("chkFiltro.ToolTip"))
        Me.chkFiltro.UseVisualStyleBackColor = True
        '
        'lblGainFiltroTxt
        '
        resources.ApplyResources(Me.lblGainFiltroTxt, "lblGainFiltroTxt")
        Me.lblGainFiltroTxt.Name = "lblGainFiltroTxt"
        Me.ToolTip1.SetToolTip(Me.lblGainFiltroTxt, resources.GetString("lblGainFiltroTxt.ToolTip"))
        '
        'lblFreqFiltro
        '
        resources.ApplyResources(Me.lblFreqFiltro, "lblFreqFiltro")
        Me.lblFreqFiltro.Name = "lblFreqFiltro"
        Me.ToolTip1.SetToolTip(Me.lblFreqFiltro, resources.GetString("lblFreqFiltro.ToolTip"))
        '
        'nudFreqFilter
        '
        resources.ApplyResources(Me.nudFreqFilter, "nudFreqFilter")
        Me.nudFreqFilter.BackColor = System.Drawing.SystemColors.Window
        Me.nudFreqFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudFreqFilter.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudFreqFilter.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudFreqFilter.Name = "nudFreqFilter"
        Me.ToolTip1.SetToolTip(Me.nudFreqFilter, resources.GetString("nudFreqFilter.ToolTip"))
        Me.nudFreqFilter.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label84)
        Me.Panel5.Controls.Add(Me.Label85)
        Me.Panel5.Controls.Add(Me.Label86)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.tkbGainOutput1)
        Me.Panel5.Controls.Add(Me.lblGainOutput1)
        Me.Panel5.Controls.Add(Me.pbxVUMout)
        Me.Panel5.Name = "Panel5"
        Me.ToolTip1.SetToolTip(Me.Panel5, resources.GetString("Panel5.ToolTip"))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        Me.ToolTip1.SetToolTip(Me.Label84, resources.GetString("Label84.ToolTip"))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        Me.ToolTip1.SetToolTip(Me.Label85, resources.GetString("Label85.ToolTip"))
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.ToolTip1.SetToolTip(Me.Label86, resources.GetString("Label86.ToolTip"))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.Red
        Me.Label54.Name = "Label54"
        Me.ToolTip1.SetToolTip(Me.Label54, resources.GetString("Label54.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'tkbGainOutput1
        '
        resources.ApplyResources(Me.tkbGainOutput1, "tkbGainOutput1")
        Me.tkbGainOutput1.Maximum = 0
        Me.tkbGainOutput1.Minimum = -100
        Me.tkbGainOutput1.Name = "tkbGainOutput1"
        Me.tkbGainOutput1.TickFrequency = 2
        Me.ToolTip1.SetToolTip(Me.tkbGainOutput1, resources.GetString("tkbGainOutput1.ToolTip"))
        '
        'lblGainOutput1
        '
        resources.ApplyResources(Me.lblGainOutput1, "lblGainOutput1")
        Me.lblGainOutput1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainOutput1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainOutput1.Name = "lblGainOutput1"
        Me.ToolTip1.SetToolTip(Me.lblGainOutput1, resources.GetString("lblGainOutput1.ToolTip"))
        '
        'pbxVUMout
        '
        resources.ApplyResources(Me.pbxVUMout, "pbxVUMout")
        Me.pbxVUMout.BackColor = System.Drawing.Color.Black
        Me.pbxVUMout.Name = "pbxVUMout"
        Me.pbxVUMout.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxVUMout, resources.GetString("pbxVUMout.ToolTip"))
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label83)
        Me.Panel4.Controls.Add(Me.Label82)
        Me.Panel4.Controls.Add(Me.Label81)
        Me.Panel4.Controls.Add(Me.Label53)
        Me.Panel4.Controls.Add(Me.tkbGainInput1)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.lblGainInput1)
        Me.Panel4.Controls.Add(Me.pbxVUMin)
        Me.Panel4.Name = "Panel4"
        Me.ToolTip1.SetToolTip(Me.Panel4, resources.GetString("Panel4.ToolTip"))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.ToolTip1.SetToolTip(Me.Label83, resources.GetString("Label83.ToolTip"))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.ToolTip1.SetToolTip(Me.Label82, resources.GetString("Label82.ToolTip"))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        Me.ToolTip1.SetToolTip(Me.Label81, resources.GetString("Label81.ToolTip"))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Name = "Label53"
        Me.ToolTip1.SetToolTip(Me.Label53, resources.GetString("Label53.ToolTip"))
        '
        'tkbGainInput1
        '
        resources.ApplyResources(Me.tkbGainInput1, "tkbGainInput1")
        Me.tkbGainInput1.Maximum = 0
        Me.tkbGainInput1.Minimum = -100
        Me.tkbGainInput1.Name = "tkbGainInput1"
        Me.tkbGainInput1.TickFrequency = 2
        Me.tkbGainInput1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.tkbGainInput1, resources.GetString("tkbGainInput1.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'lblGainInput1
        '
        resources.ApplyResources(Me.lblGainInput1, "lblGainInput1")
        Me.lblGainInput1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainInput1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainInput1.Name = "lblGainInput1"
        Me.ToolTip1.SetToolTip(Me.lblGainInput1, resources.GetString("lblGainInput1.ToolTip"))
        '
        'pbxVUMin
        '
        resources.ApplyResources(Me.pbxVUMin, "pbxVUMin")
        Me.pbxVUMin.BackColor = System.Drawing.Color.Black
        Me.pbxVUMin.Name = "pbxVUMin"
        Me.pbxVUMin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxVUMin, resources.GetString("pbxVUMin.ToolTip"))
        '
        'pnlChEq
        '
        resources.ApplyResources(Me.pnlChEq, "pnlChEq")
        Me.pnlChEq.BackColor = System.Drawing.SystemColors.Control
        Me.pnlChEq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlChEq.Controls.Add(Me.lblEqInputGain1)
        Me.pnlChEq.Controls.Add(Me.Label59)
        Me.pnlChEq.Controls.Add(Me.nudEqInputBand1)
        Me.pnlChEq.Controls.Add(Me.chkEQ)
        Me.pnlChEq.Controls.Add(Me.Label11)
        Me.pnlChEq.Controls.Add(Me.nudEqInputBoost1)
        Me.pnlChEq.Controls.Add(Me.Label12)
        Me.pnlChEq.Controls.Add(Me.nudEqInputFreq1)
        Me.pnlChEq.Controls.Add(Me.Label13)
        Me.pnlChEq.Controls.Add(Me.nudEqInputQ_Slope1)
        Me.pnlChEq.Controls.Add(Me.Label14)
        Me.pnlChEq.Controls.Add(Me.tkbEqInputGain1)
        Me.pnlChEq.Controls.Add(Me.Label6)
        Me.pnlChEq.Controls.Add(Me.Label5)
        Me.pnlChEq.Name = "pnlChEq"
        Me.ToolTip1.SetToolTip(Me.pnlChEq, resources.GetString("pnlChEq.ToolTip"))
        '
        'lblEqInputGain1
        '
        resources.ApplyResources(Me.lblEqInputGain1, "lblEqInputGain1")
        Me.lblEqInputGain1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEqInputGain1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEqInputGain1.Name = "lblEqInputGain1"
        Me.ToolTip1.SetToolTip(Me.lblEqInputGain1, resources.GetString("lblEqInputGain1.ToolTip"))
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.ForeColor = System.Drawing.Color.Red
        Me.Label59.Name = "Label59"
        Me.ToolTip1.SetToolTip(Me.Label59, resources.GetString("Label59.ToolTip"))
        '
        'nudEqInputBand1
        '
        resources.ApplyResources(Me.nudEqInputBand1, "nudEqInputBand1")
        Me.nudEqInputBand1.BackColor = System.Drawing.SystemColors.Window
        Me.nudEqInputBand1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudEqInputBand1.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.nudEqInputBand1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEqInputBand1.Name = "nudEqInputBand1"
        Me.ToolTip1.SetToolTip(Me.nudEqInputBand1, resources.GetString("nudEqInputBand1.ToolTip"))
        Me.nudEqInputBand1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkEQ
        '
        resources.ApplyResources(Me.chkEQ, "chkEQ")
        Me.chkEQ.Name = "chkEQ"
        Me.ToolTip1.SetToolTip(Me.chkEQ, resources.GetString("chkEQ.ToolTip"))
        Me.chkEQ.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'nudEqInputBoost1
        '
        resources.ApplyResources(Me.nudEqInputBoost1, "nudEqInputBoost1")
        Me.nudEqInputBoost1.BackColor = System.Drawing.SystemColors.Window
        Me.nudEqInputBoost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudEqInputBoost1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudEqInputBoost1.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nudEqInputBoost1.Name = "nudEqInputBoost1"
        Me.ToolTip1.SetToolTip(Me.nudEqInputBoost1, resources.GetString("nudEqInputBoost1.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'nudEqInputFreq1
        '
        resources.ApplyResources(Me.nudEqInputFreq1, "nudEqInputFreq1")
        Me.nudEqInputFreq1.BackColor = System.Drawing.SystemColors.Window
        Me.nudEqInputFreq1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudEqInputFreq1.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudEqInputFreq1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudEqInputFreq1.Name = "nudEqInputFreq1"
        Me.ToolTip1.SetToolTip(Me.nudEqInputFreq1, resources.GetString("nudEqInputFreq1.ToolTip"))
        Me.nudEqInputFreq1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'nudEqInputQ_Slope1
        '
        resources.ApplyResources(Me.nudEqInputQ_Slope1, "nudEqInputQ_Slope1")
        Me.nudEqInputQ_Slope1.BackColor = System.Drawing.SystemColors.Window
        Me.nudEqInputQ_Slope1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudEqInputQ_Slope1.Maximum = New Decimal(New Integer() {5100, 0, 0, 0})
        Me.nudEqInputQ_Slope1.Name = "nudEqInputQ_Slope1"
        Me.ToolTip1.SetToolTip(Me.nudEqInputQ_Slope1, resources.GetString("nudEqInputQ_Slope1.ToolTip"))
        Me.nudEqInputQ_Slope1.Value = New Decimal(New Integer() {141, 0, 0, 0})
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'tkbEqInputGain1
        '
        resources.ApplyResources(Me.tkbEqInputGain1, "tkbEqInputGain1")
        Me.tkbEqInputGain1.Minimum = -10
        Me.tkbEqInputGain1.Name = "tkbEqInputGain1"
        Me.tkbEqInputGain1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip1.SetToolTip(Me.tkbEqInputGain1, resources.GetString("tkbEqInputGain1.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.rbtCanal1)
        Me.Panel2.Controls.Add(Me.rbtCanal2)
        Me.Panel2.Controls.Add(Me.rbtCanal3)
        Me.Panel2.Controls.Add(Me.rbtCanal4)
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'rbtCanal1
        '
        resources.ApplyResources(Me.rbtCanal1, "rbtCanal1")
        Me.rbtCanal1.Tag = "1"
        Me.rbtCanal1.Checked = True
        Me.rbtCanal1.Name = "rbtCanal1"
        Me.rbtCanal1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rbtCanal1, resources.GetString("rbtCanal1.ToolTip"))
        Me.rbtCanal1.UseVisualStyleBackColor = True
        '
        'rbtCanal2
        '
        resources.ApplyResources(Me.rbtCanal2, "rbtCanal2")
        Me.rbtCanal2.Name = "rbtCanal2"
        Me.rbtCanal2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.rbtCanal2, resources.GetString("rbtCanal2.ToolTip"))
        Me.rbtCanal2.UseVisualStyleBackColor = True
        '
        'rbtCanal3
        '
        resources.ApplyResources(Me.rbtCanal3, "rbtCanal3")
        Me.rbtCanal3.Name = "rbtCanal3"
        Me.rbtCanal3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.rbtCanal3, resources.GetString("rbtCanal3.ToolTip"))
        Me.rbtCanal3.UseVisualStyleBackColor = True
        '
        'rbtCanal4
        '
        resources.ApplyResources(Me.rbtCanal4, "rbtCanal4")
        Me.rbtCanal4.Name = "rbtCanal4"
        Me.rbtCanal4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.rbtCanal4, resources.GetString("rbtCanal4.ToolTip"))
        Me.rbtCanal4.UseVisualStyleBackColor = True
        '
        'tbcSTVprioridad
        '
        resources.ApplyResources(Me.tbcSTVprioridad, "tbcSTVprioridad")
        Me.tbcSTVprioridad.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.tbcSTVprioridad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcSTVprioridad.Controls.Add(Me.Panel14)
        Me.tbcSTVprioridad.Controls.Add(Me.pnlPrioPresets)
        Me.tbcSTVprioridad.Controls.Add(Me.pnlPrioConfig)
        Me.tbcSTVprioridad.Controls.Add(Me.pnlPrioFilter)
        Me.tbcSTVprioridad.Controls.Add(Me.pnlPrioGain)
        Me.tbcSTVprioridad.Name = "tbcSTVprioridad"
        Me.ToolTip1.SetToolTip(Me.tbcSTVprioridad, resources.GetString("tbcSTVprioridad.ToolTip"))
        '
        'Panel14
        '
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.BackColor = System.Drawing.SystemColors.Control
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.chkGLinealPrio)
        Me.Panel14.Controls.Add(Me.tkbGainLinearInputPrio)
        Me.Panel14.Controls.Add(Me.lblGainLinearInputPrio)
        Me.Panel14.Controls.Add(Me.Label96)
        Me.Panel14.Controls.Add(Me.Label97)
        Me.Panel14.Name = "Panel14"
        Me.ToolTip1.SetToolTip(Me.Panel14, resources.GetString("Panel14.ToolTip"))
        '
        'chkGLinealPrio
        '
        resources.ApplyResources(Me.chkGLinealPrio, "chkGLinealPrio")
        Me.chkGLinealPrio.Name = "chkGLinealPrio"
        Me.ToolTip1.SetToolTip(Me.chkGLinealPrio, resources.GetString("chkGLinealPrio.ToolTip"))
        Me.chkGLinealPrio.UseVisualStyleBackColor = True
        '
        'tkbGainLinearInputPrio
        '
        resources.ApplyResources(Me.tkbGainLinearInputPrio, "tkbGainLinearInputPrio")
        Me.tkbGainLinearInputPrio.Maximum = 1200
        Me.tkbGainLinearInputPrio.Minimum = -1500
        Me.tkbGainLinearInputPrio.Name = "tkbGainLinearInputPrio"
        Me.ToolTip1.SetToolTip(Me.tkbGainLinearInputPrio, resources.GetString("tkbGainLinearInputPrio.ToolTip"))
        '
        'lblGainLinearInputPrio
        '
        resources.ApplyResources(Me.lblGainLinearInputPrio, "lblGainLinearInputPrio")
        Me.lblGainLinearInputPrio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGainLinearInputPrio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGainLinearInputPrio.Name = "lblGainLinearInputPrio"
        Me.ToolTip1.SetToolTip(Me.lblGainLinearInputPrio, resources.GetString("lblGainLinearInputPrio.ToolTip"))
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.BackColor = System.Drawing.Color.Red
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Name = "Label96"
        Me.ToolTip1.SetToolTip(Me.Label96, resources.GetString("Label96.ToolTip"))
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.ForeColor = System.Drawing.Color.Red
        Me.Label97.Name = "Label97"
        Me.ToolTip1.SetToolTip(Me.Label97, resources.GetString("Label97.ToolTip"))
        '
        'pnlPrioPresets
        '
        resources.ApplyResources(Me.pnlPrioPresets, "pnlPrioPresets")
        Me.pnlPrioPresets.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPrioPresets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrioPresets.Controls.Add(Me.btnPrioCargaFabrica)
        Me.pnlPrioPresets.Controls.Add(Me.btnPrioCargaPreset)
        Me.pnlPrioPresets.Controls.Add(Me.btnPrioGuardaPreset)
        Me.pnlPrioPresets.Controls.Add(Me.Label87)
        Me.pnlPrioPresets.Name = "pnlPrioPresets"
        Me.ToolTip1.SetToolTip(Me.pnlPrioPresets, resources.GetString("pnlPrioPresets.ToolTip"))
        '
        'btnPrioCargaFabrica
        '
        resources.ApplyResources(Me.btnPrioCargaFabrica, "btnPrioCargaFabrica")
        Me.btnPrioCargaFabrica.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrioCargaFabrica.Name = "btnPrioCargaFabrica"
        Me.ToolTip1.SetToolTip(Me.btnPrioCargaFabrica, resources.GetString("btnPrioCargaFabrica.ToolTip"))
        Me.btnPrioCargaFabrica.UseVisualStyleBackColor = False
        '
        'btnPrioCargaPreset
        '
        resources.ApplyResources(Me.btnPrioCargaPreset, "btnPrioCargaPreset")
        Me.btnPrioCargaPreset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrioCargaPreset.Name = "btnPrioCargaPreset"
        Me.ToolTip1.SetToolTip(Me.btnPrioCargaPreset, resources.GetString("btnPrioCargaPreset.ToolTip"))
        Me.btnPrioCargaPreset.UseVisualStyleBackColor = False
        '
        'btnPrioGuardaPreset
        '
        resources.ApplyResources(Me.btnPrioGuardaPreset, "btnPrioGuardaPreset")
        Me.btnPrioGuardaPreset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrioGuardaPreset.Name = "btnPrioGuardaPreset"
        Me.ToolTip1.SetToolTip(Me.btnPrioGuardaPreset, resources.GetString("btnPrioGuardaPreset.ToolTip"))
        Me.btnPrioGuardaPreset.UseVisualStyleBackColor = False
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.ForeColor = System.Drawing.Color.Red
        Me.Label87.Name = "Label87"
        Me.ToolTip1.SetToolTip(Me.Label87, resources.GetString("Label87.ToolTip"))
        '
        'pnlPrioConfig
        '
        resources.ApplyResources(Me.pnlPrioConfig, "pnlPrioConfig")
        Me.pnlPrioConfig.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPrioConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrioConfig.Controls.Add(Me.Label68)
        Me.pnlPrioConfig.Controls.Add(Me.chkManiobra5vPrio)
        Me.pnlPrioConfig.Controls.Add(Me.chkPuertaRuidoPrio)
        Me.pnlPrioConfig.Controls.Add(Me.nudUmbralPuertaRuido)
        Me.pnlPrioConfig.Controls.Add(Me.Label67)
        Me.pnlPrioConfig.Name = "pnlPrioConfig"
        Me.ToolTip1.SetToolTip(Me.pnlPrioConfig, resources.GetString("pnlPrioConfig.ToolTip"))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.ForeColor = System.Drawing.Color.Red
        Me.Label68.Name = "Label68"
        Me.ToolTip1.SetToolTip(Me.Label68, resources.GetString("Label68.ToolTip"))
        '
        'chkManiobra5vPrio
        '
        resources.ApplyResources(Me.chkManiobra5vPrio, "chkManiobra5vPrio")
        Me.chkManiobra5vPrio.Name = "chkManiobra5vPrio"
        Me.ToolTip1.SetToolTip(Me.chkManiobra5vPrio, resources.GetString("chkManiobra5vPrio.ToolTip"))
        Me.chkManiobra5vPrio.UseVisualStyleBackColor = True
        '
        'chkPuertaRuidoPrio
        '
        resources.ApplyResources(Me.chkPuertaRuidoPrio, "chkPuertaRuidoPrio")
        Me.chkPuertaRuidoPrio.Name = "chkPuertaRuidoPrio"
        Me.ToolTip1.SetToolTip(Me.chkPuertaRuidoPrio, resources.GetString("chkPuertaRuidoPrio.ToolTip"))
        Me.chkPuertaRuidoPrio.UseVisualStyleBackColor = True
        '
        'nudUmbralPuertaRuido
        '
        resources.ApplyResources(Me.nudUmbralPuertaRuido, "nudUmbralPuertaRuido")
    End Sub

End Class
