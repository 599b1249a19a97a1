Partial Class frmControlSTV
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlSTV))
        Me.rb4400.Name = "rb4400"
        Me.rb4400.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb4400, resources.GetString("rb4400.ToolTip"))
        Me.rb4400.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.chkCobraNet, "chkCobraNet")
        Me.chkCobraNet.BackColor = System.Drawing.SystemColors.Control
        Me.chkCobraNet.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.chkCobraNet.Name = "chkCobraNet"
        Me.ToolTip1.SetToolTip(Me.chkCobraNet, resources.GetString("chkCobraNet.ToolTip"))
        Me.chkCobraNet.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.rb4200, "rb4200")
        Me.rb4200.BackColor = System.Drawing.SystemColors.Control
        Me.rb4200.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rb4200.Name = "rb4200"
        Me.rb4200.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb4200, resources.GetString("rb4200.ToolTip"))
        Me.rb4200.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.rb2800, "rb2800")
        Me.rb2800.BackColor = System.Drawing.SystemColors.Control
        Me.rb2800.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rb2800.Name = "rb2800"
        Me.rb2800.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb2800, resources.GetString("rb2800.ToolTip"))
        Me.rb2800.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.rb2400, "rb2400")
        Me.rb2400.BackColor = System.Drawing.SystemColors.Control
        Me.rb2400.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rb2400.Name = "rb2400"
        Me.rb2400.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb2400, resources.GetString("rb2400.ToolTip"))
        Me.rb2400.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.rb2200, "rb2200")
        Me.rb2200.BackColor = System.Drawing.SystemColors.Control
        Me.rb2200.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.rb2200.Name = "rb2200"
        Me.rb2200.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb2200, resources.GetString("rb2200.ToolTip"))
        Me.rb2200.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.pnlSTVGeneral, "pnlSTVGeneral")
        Me.pnlSTVGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSTVGeneral.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSTVGeneral.Controls.Add(Me.Label139)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxGenVNominal)
        Me.pnlSTVGeneral.Controls.Add(Me.Label138)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxGenINominal)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxGenCNominal)
        Me.pnlSTVGeneral.Controls.Add(Me.Label80)
        Me.pnlSTVGeneral.Controls.Add(Me.cbxLogoGen)
        Me.pnlSTVGeneral.Controls.Add(Me.Label79)
        Me.pnlSTVGeneral.Controls.Add(Me.cbxVentEtx)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxTempEtx)
        Me.pnlSTVGeneral.Controls.Add(Me.Label18)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxIdiomaGen)
        Me.pnlSTVGeneral.Controls.Add(Me.Label15)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxClaveGen)
        Me.pnlSTVGeneral.Controls.Add(Me.Label10)
        Me.pnlSTVGeneral.Controls.Add(Me.cbxTraseraGen)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxVersionGen)
        Me.pnlSTVGeneral.Controls.Add(Me.Label9)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxIPgen)
        Me.pnlSTVGeneral.Controls.Add(Me.tbxEquipoGen)
        Me.pnlSTVGeneral.Controls.Add(Me.Label8)
        Me.pnlSTVGeneral.Controls.Add(Me.Label3)
        Me.pnlSTVGeneral.Name = "pnlSTVGeneral"
        Me.ToolTip1.SetToolTip(Me.pnlSTVGeneral, resources.GetString("pnlSTVGeneral.ToolTip"))
        '
        'Label139
        '
        resources.ApplyResources(Me.Label139, "Label139")
        Me.Label139.ForeColor = System.Drawing.Color.Red
        Me.Label139.Name = "Label139"
        Me.ToolTip1.SetToolTip(Me.Label139, resources.GetString("Label139.ToolTip"))
        '
        'tbxGenVNominal
        '
        resources.ApplyResources(Me.tbxGenVNominal, "tbxGenVNominal")
        Me.tbxGenVNominal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxGenVNominal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxGenVNominal.Name = "tbxGenVNominal"
        Me.tbxGenVNominal.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxGenVNominal, resources.GetString("tbxGenVNominal.ToolTip"))
        '
        'Label138
        '
        resources.ApplyResources(Me.Label138, "Label138")
        Me.Label138.Name = "Label138"
        Me.ToolTip1.SetToolTip(Me.Label138, resources.GetString("Label138.ToolTip"))
        '
        'tbxGenINominal
        '
        resources.ApplyResources(Me.tbxGenINominal, "tbxGenINominal")
        Me.tbxGenINominal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxGenINominal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxGenINominal.Name = "tbxGenINominal"
        Me.tbxGenINominal.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxGenINominal, resources.GetString("tbxGenINominal.ToolTip"))
        '
        'tbxGenCNominal
        '
        resources.ApplyResources(Me.tbxGenCNominal, "tbxGenCNominal")
        Me.tbxGenCNominal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxGenCNominal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxGenCNominal.Name = "tbxGenCNominal"
        Me.tbxGenCNominal.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxGenCNominal, resources.GetString("tbxGenCNominal.ToolTip"))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        Me.ToolTip1.SetToolTip(Me.Label80, resources.GetString("Label80.ToolTip"))
        '
        'cbxLogoGen
        '
        resources.ApplyResources(Me.cbxLogoGen, "cbxLogoGen")
        Me.cbxLogoGen.AutoCheck = False
        Me.cbxLogoGen.Name = "cbxLogoGen"
        Me.ToolTip1.SetToolTip(Me.cbxLogoGen, resources.GetString("cbxLogoGen.ToolTip"))
        Me.cbxLogoGen.UseVisualStyleBackColor = True
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.ToolTip1.SetToolTip(Me.Label79, resources.GetString("Label79.ToolTip"))
        '
        'cbxVentEtx
        '
        resources.ApplyResources(Me.cbxVentEtx, "cbxVentEtx")
        Me.cbxVentEtx.AutoCheck = False
        Me.cbxVentEtx.Name = "cbxVentEtx"
        Me.ToolTip1.SetToolTip(Me.cbxVentEtx, resources.GetString("cbxVentEtx.ToolTip"))
        Me.cbxVentEtx.UseVisualStyleBackColor = True
        '
        'tbxTempEtx
        '
        resources.ApplyResources(Me.tbxTempEtx, "tbxTempEtx")
        Me.tbxTempEtx.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxTempEtx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxTempEtx.Name = "tbxTempEtx"
        Me.tbxTempEtx.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxTempEtx, resources.GetString("tbxTempEtx.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'tbxIdiomaGen
        '
        resources.ApplyResources(Me.tbxIdiomaGen, "tbxIdiomaGen")
        Me.tbxIdiomaGen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxIdiomaGen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxIdiomaGen.Name = "tbxIdiomaGen"
        Me.tbxIdiomaGen.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxIdiomaGen, resources.GetString("tbxIdiomaGen.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'tbxClaveGen
        '
        resources.ApplyResources(Me.tbxClaveGen, "tbxClaveGen")
        Me.tbxClaveGen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxClaveGen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxClaveGen.Name = "tbxClaveGen"
        Me.tbxClaveGen.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxClaveGen, resources.GetString("tbxClaveGen.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'cbxTraseraGen
        '
        resources.ApplyResources(Me.cbxTraseraGen, "cbxTraseraGen")
        Me.cbxTraseraGen.AutoCheck = False
        Me.cbxTraseraGen.Name = "cbxTraseraGen"
        Me.ToolTip1.SetToolTip(Me.cbxTraseraGen, resources.GetString("cbxTraseraGen.ToolTip"))
        Me.cbxTraseraGen.UseVisualStyleBackColor = True
        '
        'tbxVersionGen
        '
        resources.ApplyResources(Me.tbxVersionGen, "tbxVersionGen")
        Me.tbxVersionGen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxVersionGen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxVersionGen.Name = "tbxVersionGen"
        Me.tbxVersionGen.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxVersionGen, resources.GetString("tbxVersionGen.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'tbxIPgen
        '
        resources.ApplyResources(Me.tbxIPgen, "tbxIPgen")
        Me.tbxIPgen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxIPgen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxIPgen.Name = "tbxIPgen"
        Me.tbxIPgen.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxIPgen, resources.GetString("tbxIPgen.ToolTip"))
        '
        'tbxEquipoGen
        '
        resources.ApplyResources(Me.tbxEquipoGen, "tbxEquipoGen")
        Me.tbxEquipoGen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxEquipoGen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxEquipoGen.Name = "tbxEquipoGen"
        Me.tbxEquipoGen.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxEquipoGen, resources.GetString("tbxEquipoGen.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'tbcSTVmedidas
        '
        resources.ApplyResources(Me.tbcSTVmedidas, "tbcSTVmedidas")
        Me.tbcSTVmedidas.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.tbcSTVmedidas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcSTVmedidas.Controls.Add(Me.Panel15)
        Me.tbcSTVmedidas.Controls.Add(Me.pnlMedCh4)
        Me.tbcSTVmedidas.Controls.Add(Me.pnlMedCh3)
        Me.tbcSTVmedidas.Controls.Add(Me.pnlMedCh2)
        Me.tbcSTVmedidas.Controls.Add(Me.pnlMedCh1)
        Me.tbcSTVmedidas.Controls.Add(Me.pnlMedFA)
        Me.tbcSTVmedidas.Name = "tbcSTVmedidas"
        Me.ToolTip1.SetToolTip(Me.tbcSTVmedidas, resources.GetString("tbcSTVmedidas.ToolTip"))
        '
        'Panel15
        '
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.BackColor = System.Drawing.SystemColors.Control
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.btnSensadoFuente)
        Me.Panel15.Controls.Add(Me.btnSensadoMods)
        Me.Panel15.Controls.Add(Me.Label142)
        Me.Panel15.Name = "Panel15"
        Me.ToolTip1.SetToolTip(Me.Panel15, resources.GetString("Panel15.ToolTip"))
        '
        'btnSensadoFuente
        '
        resources.ApplyResources(Me.btnSensadoFuente, "btnSensadoFuente")
        Me.btnSensadoFuente.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSensadoFuente.Name = "btnSensadoFuente"
        Me.ToolTip1.SetToolTip(Me.btnSensadoFuente, resources.GetString("btnSensadoFuente.ToolTip"))
        Me.btnSensadoFuente.UseVisualStyleBackColor = False
        '
        'btnSensadoMods
        '
        resources.ApplyResources(Me.btnSensadoMods, "btnSensadoMods")
        Me.btnSensadoMods.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSensadoMods.Name = "btnSensadoMods"
        Me.ToolTip1.SetToolTip(Me.btnSensadoMods, resources.GetString("btnSensadoMods.ToolTip"))
        Me.btnSensadoMods.UseVisualStyleBackColor = False
        '
        'Label142
        '
        resources.ApplyResources(Me.Label142, "Label142")
        Me.Label142.ForeColor = System.Drawing.Color.Red
        Me.Label142.Name = "Label142"
        Me.ToolTip1.SetToolTip(Me.Label142, resources.GetString("Label142.ToolTip"))
        '
        'pnlMedCh4
        '
        resources.ApplyResources(Me.pnlMedCh4, "pnlMedCh4")
        Me.pnlMedCh4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMedCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMedCh4.Controls.Add(Me.cbxMedDCCh4)
        Me.pnlMedCh4.Controls.Add(Me.cbxMedClipNCh4)
        Me.pnlMedCh4.Controls.Add(Me.cbxMedClipPCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label181)
        Me.pnlMedCh4.Controls.Add(Me.Label182)
        Me.pnlMedCh4.Controls.Add(Me.Label183)
        Me.pnlMedCh4.Controls.Add(Me.Label184)
        Me.pnlMedCh4.Controls.Add(Me.Label185)
        Me.pnlMedCh4.Controls.Add(Me.Label186)
        Me.pnlMedCh4.Controls.Add(Me.Label187)
        Me.pnlMedCh4.Controls.Add(Me.Label188)
        Me.pnlMedCh4.Controls.Add(Me.Label189)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedInCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label128)
        Me.pnlMedCh4.Controls.Add(Me.Label129)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedIpCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label130)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedVnCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label131)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedZCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label132)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedICh4)
        Me.pnlMedCh4.Controls.Add(Me.Label133)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedVpCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label134)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedPCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label135)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedVCh4)
        Me.pnlMedCh4.Controls.Add(Me.Label136)
        Me.pnlMedCh4.Controls.Add(Me.tbxMedVumECh4)
        Me.pnlMedCh4.Controls.Add(Me.Label137)
        Me.pnlMedCh4.Name = "pnlMedCh4"
        Me.ToolTip1.SetToolTip(Me.pnlMedCh4, resources.GetString("pnlMedCh4.ToolTip"))
        '
        'cbxMedDCCh4
        '
        resources.ApplyResources(Me.cbxMedDCCh4, "cbxMedDCCh4")
        Me.cbxMedDCCh4.AutoCheck = False
        Me.cbxMedDCCh4.Name = "cbxMedDCCh4"
        Me.ToolTip1.SetToolTip(Me.cbxMedDCCh4, resources.GetString("cbxMedDCCh4.ToolTip"))
        Me.cbxMedDCCh4.UseVisualStyleBackColor = True
        '
        'cbxMedClipNCh4
        '
        resources.ApplyResources(Me.cbxMedClipNCh4, "cbxMedClipNCh4")
        Me.cbxMedClipNCh4.AutoCheck = False
        Me.cbxMedClipNCh4.Name = "cbxMedClipNCh4"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipNCh4, resources.GetString("cbxMedClipNCh4.ToolTip"))
        Me.cbxMedClipNCh4.UseVisualStyleBackColor = True
        '
        'cbxMedClipPCh4
        '
        resources.ApplyResources(Me.cbxMedClipPCh4, "cbxMedClipPCh4")
        Me.cbxMedClipPCh4.AutoCheck = False
        Me.cbxMedClipPCh4.Name = "cbxMedClipPCh4"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipPCh4, resources.GetString("cbxMedClipPCh4.ToolTip"))
        Me.cbxMedClipPCh4.UseVisualStyleBackColor = True
        '
        'Label181
        '
        resources.ApplyResources(Me.Label181, "Label181")
        Me.Label181.Name = "Label181"
        Me.ToolTip1.SetToolTip(Me.Label181, resources.GetString("Label181.ToolTip"))
        '
        'Label182
        '
        resources.ApplyResources(Me.Label182, "Label182")
        Me.Label182.Name = "Label182"
        Me.ToolTip1.SetToolTip(Me.Label182, resources.GetString("Label182.ToolTip"))
        '
        'Label183
        '
        resources.ApplyResources(Me.Label183, "Label183")
        Me.Label183.Name = "Label183"
        Me.ToolTip1.SetToolTip(Me.Label183, resources.GetString("Label183.ToolTip"))
        '
        'Label184
        '
        resources.ApplyResources(Me.Label184, "Label184")
        Me.Label184.Name = "Label184"
        Me.ToolTip1.SetToolTip(Me.Label184, resources.GetString("Label184.ToolTip"))
        '
        'Label185
        '
        resources.ApplyResources(Me.Label185, "Label185")
        Me.Label185.Name = "Label185"
        Me.ToolTip1.SetToolTip(Me.Label185, resources.GetString("Label185.ToolTip"))
        '
        'Label186
        '
        resources.ApplyResources(Me.Label186, "Label186")
        Me.Label186.Name = "Label186"
        Me.ToolTip1.SetToolTip(Me.Label186, resources.GetString("Label186.ToolTip"))
        '
        'Label187
        '
        resources.ApplyResources(Me.Label187, "Label187")
        Me.Label187.Name = "Label187"
        Me.ToolTip1.SetToolTip(Me.Label187, resources.GetString("Label187.ToolTip"))
        '
        'Label188
        '
        resources.ApplyResources(Me.Label188, "Label188")
        Me.Label188.Name = "Label188"
        Me.ToolTip1.SetToolTip(Me.Label188, resources.GetString("Label188.ToolTip"))
        '
        'Label189
        '
        resources.ApplyResources(Me.Label189, "Label189")
        Me.Label189.Name = "Label189"
        Me.ToolTip1.SetToolTip(Me.Label189, resources.GetString("Label189.ToolTip"))
        '
        'tbxMedInCh4
        '
        resources.ApplyResources(Me.tbxMedInCh4, "tbxMedInCh4")
        Me.tbxMedInCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedInCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedInCh4.Name = "tbxMedInCh4"
        Me.tbxMedInCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedInCh4, resources.GetString("tbxMedInCh4.ToolTip"))
        '
        'Label128
        '
        resources.ApplyResources(Me.Label128, "Label128")
        Me.Label128.Name = "Label128"
        Me.ToolTip1.SetToolTip(Me.Label128, resources.GetString("Label128.ToolTip"))
        '
        'Label129
        '
        resources.ApplyResources(Me.Label129, "Label129")
        Me.Label129.ForeColor = System.Drawing.Color.Red
        Me.Label129.Name = "Label129"
        Me.ToolTip1.SetToolTip(Me.Label129, resources.GetString("Label129.ToolTip"))
        '
        'tbxMedIpCh4
        '
        resources.ApplyResources(Me.tbxMedIpCh4, "tbxMedIpCh4")
        Me.tbxMedIpCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedIpCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedIpCh4.Name = "tbxMedIpCh4"
        Me.tbxMedIpCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedIpCh4, resources.GetString("tbxMedIpCh4.ToolTip"))
        '
        'Label130
        '
        resources.ApplyResources(Me.Label130, "Label130")
        Me.Label130.Name = "Label130"
        Me.ToolTip1.SetToolTip(Me.Label130, resources.GetString("Label130.ToolTip"))
        '
        'tbxMedVnCh4
        '
        resources.ApplyResources(Me.tbxMedVnCh4, "tbxMedVnCh4")
        Me.tbxMedVnCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVnCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVnCh4.Name = "tbxMedVnCh4"
        Me.tbxMedVnCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVnCh4, resources.GetString("tbxMedVnCh4.ToolTip"))
        '
        'Label131
        '
        resources.ApplyResources(Me.Label131, "Label131")
        Me.Label131.Name = "Label131"
        Me.ToolTip1.SetToolTip(Me.Label131, resources.GetString("Label131.ToolTip"))
        '
        'tbxMedZCh4
        '
        resources.ApplyResources(Me.tbxMedZCh4, "tbxMedZCh4")
        Me.tbxMedZCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedZCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedZCh4.Name = "tbxMedZCh4"
        Me.tbxMedZCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedZCh4, resources.GetString("tbxMedZCh4.ToolTip"))
        '
        'Label132
        '
        resources.ApplyResources(Me.Label132, "Label132")
        Me.Label132.Name = "Label132"
        Me.ToolTip1.SetToolTip(Me.Label132, resources.GetString("Label132.ToolTip"))
        '
        'tbxMedICh4
        '
        resources.ApplyResources(Me.tbxMedICh4, "tbxMedICh4")
        Me.tbxMedICh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedICh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedICh4.Name = "tbxMedICh4"
        Me.tbxMedICh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedICh4, resources.GetString("tbxMedICh4.ToolTip"))
        '
        'Label133
        '
        resources.ApplyResources(Me.Label133, "Label133")
        Me.Label133.Name = "Label133"
        Me.ToolTip1.SetToolTip(Me.Label133, resources.GetString("Label133.ToolTip"))
        '
        'tbxMedVpCh4
        '
        resources.ApplyResources(Me.tbxMedVpCh4, "tbxMedVpCh4")
        Me.tbxMedVpCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVpCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVpCh4.Name = "tbxMedVpCh4"
        Me.tbxMedVpCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVpCh4, resources.GetString("tbxMedVpCh4.ToolTip"))
        '
        'Label134
        '
        resources.ApplyResources(Me.Label134, "Label134")
        Me.Label134.Name = "Label134"
        Me.ToolTip1.SetToolTip(Me.Label134, resources.GetString("Label134.ToolTip"))
        '
        'tbxMedPCh4
        '
        resources.ApplyResources(Me.tbxMedPCh4, "tbxMedPCh4")
        Me.tbxMedPCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedPCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedPCh4.Name = "tbxMedPCh4"
        Me.tbxMedPCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedPCh4, resources.GetString("tbxMedPCh4.ToolTip"))
        '
        'Label135
        '
        resources.ApplyResources(Me.Label135, "Label135")
        Me.Label135.Name = "Label135"
        Me.ToolTip1.SetToolTip(Me.Label135, resources.GetString("Label135.ToolTip"))
        '
        'tbxMedVCh4
        '
        resources.ApplyResources(Me.tbxMedVCh4, "tbxMedVCh4")
        Me.tbxMedVCh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVCh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVCh4.Name = "tbxMedVCh4"
        Me.tbxMedVCh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVCh4, resources.GetString("tbxMedVCh4.ToolTip"))
        '
        'Label136
        '
        resources.ApplyResources(Me.Label136, "Label136")
        Me.Label136.Name = "Label136"
        Me.ToolTip1.SetToolTip(Me.Label136, resources.GetString("Label136.ToolTip"))
        '
        'tbxMedVumECh4
        '
        resources.ApplyResources(Me.tbxMedVumECh4, "tbxMedVumECh4")
        Me.tbxMedVumECh4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVumECh4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVumECh4.Name = "tbxMedVumECh4"
        Me.tbxMedVumECh4.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVumECh4, resources.GetString("tbxMedVumECh4.ToolTip"))
        '
        'Label137
        '
        resources.ApplyResources(Me.Label137, "Label137")
        Me.Label137.Name = "Label137"
        Me.ToolTip1.SetToolTip(Me.Label137, resources.GetString("Label137.ToolTip"))
        '
        'pnlMedCh3
        '
        resources.ApplyResources(Me.pnlMedCh3, "pnlMedCh3")
        Me.pnlMedCh3.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMedCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMedCh3.Controls.Add(Me.cbxMedDCCh3)
        Me.pnlMedCh3.Controls.Add(Me.cbxMedClipNCh3)
        Me.pnlMedCh3.Controls.Add(Me.cbxMedClipPCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label172)
        Me.pnlMedCh3.Controls.Add(Me.Label173)
        Me.pnlMedCh3.Controls.Add(Me.Label174)
        Me.pnlMedCh3.Controls.Add(Me.Label175)
        Me.pnlMedCh3.Controls.Add(Me.Label176)
        Me.pnlMedCh3.Controls.Add(Me.Label177)
        Me.pnlMedCh3.Controls.Add(Me.Label178)
        Me.pnlMedCh3.Controls.Add(Me.Label179)
        Me.pnlMedCh3.Controls.Add(Me.Label180)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedInCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label115)
        Me.pnlMedCh3.Controls.Add(Me.Label116)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedIpCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label117)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedVnCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label118)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedZCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label119)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedICh3)
        Me.pnlMedCh3.Controls.Add(Me.Label120)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedVpCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label121)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedPCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label122)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedVCh3)
        Me.pnlMedCh3.Controls.Add(Me.Label123)
        Me.pnlMedCh3.Controls.Add(Me.tbxMedVumECh3)
        Me.pnlMedCh3.Controls.Add(Me.Label124)
        Me.pnlMedCh3.Name = "pnlMedCh3"
        Me.ToolTip1.SetToolTip(Me.pnlMedCh3, resources.GetString("pnlMedCh3.ToolTip"))
        '
        'cbxMedDCCh3
        '
        resources.ApplyResources(Me.cbxMedDCCh3, "cbxMedDCCh3")
        Me.cbxMedDCCh3.AutoCheck = False
        Me.cbxMedDCCh3.Name = "cbxMedDCCh3"
        Me.ToolTip1.SetToolTip(Me.cbxMedDCCh3, resources.GetString("cbxMedDCCh3.ToolTip"))
        Me.cbxMedDCCh3.UseVisualStyleBackColor = True
        '
        'cbxMedClipNCh3
        '
        resources.ApplyResources(Me.cbxMedClipNCh3, "cbxMedClipNCh3")
        Me.cbxMedClipNCh3.AutoCheck = False
        Me.cbxMedClipNCh3.Name = "cbxMedClipNCh3"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipNCh3, resources.GetString("cbxMedClipNCh3.ToolTip"))
        Me.cbxMedClipNCh3.UseVisualStyleBackColor = True
        '
        'cbxMedClipPCh3
        '
        resources.ApplyResources(Me.cbxMedClipPCh3, "cbxMedClipPCh3")
        Me.cbxMedClipPCh3.AutoCheck = False
        Me.cbxMedClipPCh3.Name = "cbxMedClipPCh3"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipPCh3, resources.GetString("cbxMedClipPCh3.ToolTip"))
        Me.cbxMedClipPCh3.UseVisualStyleBackColor = True
        '
        'Label172
        '
        resources.ApplyResources(Me.Label172, "Label172")
        Me.Label172.Name = "Label172"
        Me.ToolTip1.SetToolTip(Me.Label172, resources.GetString("Label172.ToolTip"))
        '
        'Label173
        '
        resources.ApplyResources(Me.Label173, "Label173")
        Me.Label173.Name = "Label173"
        Me.ToolTip1.SetToolTip(Me.Label173, resources.GetString("Label173.ToolTip"))
        '
        'Label174
        '
        resources.ApplyResources(Me.Label174, "Label174")
        Me.Label174.Name = "Label174"
        Me.ToolTip1.SetToolTip(Me.Label174, resources.GetString("Label174.ToolTip"))
        '
        'Label175
        '
        resources.ApplyResources(Me.Label175, "Label175")
        Me.Label175.Name = "Label175"
        Me.ToolTip1.SetToolTip(Me.Label175, resources.GetString("Label175.ToolTip"))
        '
        'Label176
        '
        resources.ApplyResources(Me.Label176, "Label176")
        Me.Label176.Name = "Label176"
        Me.ToolTip1.SetToolTip(Me.Label176, resources.GetString("Label176.ToolTip"))
        '
        'Label177
        '
        resources.ApplyResources(Me.Label177, "Label177")
        Me.Label177.Name = "Label177"
        Me.ToolTip1.SetToolTip(Me.Label177, resources.GetString("Label177.ToolTip"))
        '
        'Label178
        '
        resources.ApplyResources(Me.Label178, "Label178")
        Me.Label178.Name = "Label178"
        Me.ToolTip1.SetToolTip(Me.Label178, resources.GetString("Label178.ToolTip"))
        '
        'Label179
        '
        resources.ApplyResources(Me.Label179, "Label179")
        Me.Label179.Name = "Label179"
        Me.ToolTip1.SetToolTip(Me.Label179, resources.GetString("Label179.ToolTip"))
        '
        'Label180
        '
        resources.ApplyResources(Me.Label180, "Label180")
        Me.Label180.Name = "Label180"
        Me.ToolTip1.SetToolTip(Me.Label180, resources.GetString("Label180.ToolTip"))
        '
        'tbxMedInCh3
        '
        resources.ApplyResources(Me.tbxMedInCh3, "tbxMedInCh3")
        Me.tbxMedInCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedInCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedInCh3.Name = "tbxMedInCh3"
        Me.tbxMedInCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedInCh3, resources.GetString("tbxMedInCh3.ToolTip"))
        '
        'Label115
        '
        resources.ApplyResources(Me.Label115, "Label115")
        Me.Label115.Name = "Label115"
        Me.ToolTip1.SetToolTip(Me.Label115, resources.GetString("Label115.ToolTip"))
        '
        'Label116
        '
        resources.ApplyResources(Me.Label116, "Label116")
        Me.Label116.ForeColor = System.Drawing.Color.Red
        Me.Label116.Name = "Label116"
        Me.ToolTip1.SetToolTip(Me.Label116, resources.GetString("Label116.ToolTip"))
        '
        'tbxMedIpCh3
        '
        resources.ApplyResources(Me.tbxMedIpCh3, "tbxMedIpCh3")
        Me.tbxMedIpCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedIpCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedIpCh3.Name = "tbxMedIpCh3"
        Me.tbxMedIpCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedIpCh3, resources.GetString("tbxMedIpCh3.ToolTip"))
        '
        'Label117
        '
        resources.ApplyResources(Me.Label117, "Label117")
        Me.Label117.Name = "Label117"
        Me.ToolTip1.SetToolTip(Me.Label117, resources.GetString("Label117.ToolTip"))
        '
        'tbxMedVnCh3
        '
        resources.ApplyResources(Me.tbxMedVnCh3, "tbxMedVnCh3")
        Me.tbxMedVnCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVnCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVnCh3.Name = "tbxMedVnCh3"
        Me.tbxMedVnCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVnCh3, resources.GetString("tbxMedVnCh3.ToolTip"))
        '
        'Label118
        '
        resources.ApplyResources(Me.Label118, "Label118")
        Me.Label118.Name = "Label118"
        Me.ToolTip1.SetToolTip(Me.Label118, resources.GetString("Label118.ToolTip"))
        '
        'tbxMedZCh3
        '
        resources.ApplyResources(Me.tbxMedZCh3, "tbxMedZCh3")
        Me.tbxMedZCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedZCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedZCh3.Name = "tbxMedZCh3"
        Me.tbxMedZCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedZCh3, resources.GetString("tbxMedZCh3.ToolTip"))
        '
        'Label119
        '
        resources.ApplyResources(Me.Label119, "Label119")
        Me.Label119.Name = "Label119"
        Me.ToolTip1.SetToolTip(Me.Label119, resources.GetString("Label119.ToolTip"))
        '
        'tbxMedICh3
        '
        resources.ApplyResources(Me.tbxMedICh3, "tbxMedICh3")
        Me.tbxMedICh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedICh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedICh3.Name = "tbxMedICh3"
        Me.tbxMedICh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedICh3, resources.GetString("tbxMedICh3.ToolTip"))
        '
        'Label120
        '
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.Name = "Label120"
        Me.ToolTip1.SetToolTip(Me.Label120, resources.GetString("Label120.ToolTip"))
        '
        'tbxMedVpCh3
        '
        resources.ApplyResources(Me.tbxMedVpCh3, "tbxMedVpCh3")
        Me.tbxMedVpCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVpCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVpCh3.Name = "tbxMedVpCh3"
        Me.tbxMedVpCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVpCh3, resources.GetString("tbxMedVpCh3.ToolTip"))
        '
        'Label121
        '
        resources.ApplyResources(Me.Label121, "Label121")
        Me.Label121.Name = "Label121"
        Me.ToolTip1.SetToolTip(Me.Label121, resources.GetString("Label121.ToolTip"))
        '
        'tbxMedPCh3
        '
        resources.ApplyResources(Me.tbxMedPCh3, "tbxMedPCh3")
        Me.tbxMedPCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedPCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedPCh3.Name = "tbxMedPCh3"
        Me.tbxMedPCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedPCh3, resources.GetString("tbxMedPCh3.ToolTip"))
        '
        'Label122
        '
        resources.ApplyResources(Me.Label122, "Label122")
        Me.Label122.Name = "Label122"
        Me.ToolTip1.SetToolTip(Me.Label122, resources.GetString("Label122.ToolTip"))
        '
        'tbxMedVCh3
        '
        resources.ApplyResources(Me.tbxMedVCh3, "tbxMedVCh3")
        Me.tbxMedVCh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVCh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVCh3.Name = "tbxMedVCh3"
        Me.tbxMedVCh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVCh3, resources.GetString("tbxMedVCh3.ToolTip"))
        '
        'Label123
        '
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.Name = "Label123"
        Me.ToolTip1.SetToolTip(Me.Label123, resources.GetString("Label123.ToolTip"))
        '
        'tbxMedVumECh3
        '
        resources.ApplyResources(Me.tbxMedVumECh3, "tbxMedVumECh3")
        Me.tbxMedVumECh3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVumECh3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVumECh3.Name = "tbxMedVumECh3"
        Me.tbxMedVumECh3.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVumECh3, resources.GetString("tbxMedVumECh3.ToolTip"))
        '
        'Label124
        '
        resources.ApplyResources(Me.Label124, "Label124")
        Me.Label124.Name = "Label124"
        Me.ToolTip1.SetToolTip(Me.Label124, resources.GetString("Label124.ToolTip"))
        '
        'pnlMedCh2
        '
        resources.ApplyResources(Me.pnlMedCh2, "pnlMedCh2")
        Me.pnlMedCh2.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMedCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMedCh2.Controls.Add(Me.cbxMedDCCh2)
        Me.pnlMedCh2.Controls.Add(Me.cbxMedClipNCh2)
        Me.pnlMedCh2.Controls.Add(Me.cbxMedClipPCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label163)
        Me.pnlMedCh2.Controls.Add(Me.Label164)
        Me.pnlMedCh2.Controls.Add(Me.Label165)
        Me.pnlMedCh2.Controls.Add(Me.Label166)
        Me.pnlMedCh2.Controls.Add(Me.Label167)
        Me.pnlMedCh2.Controls.Add(Me.Label168)
        Me.pnlMedCh2.Controls.Add(Me.Label169)
        Me.pnlMedCh2.Controls.Add(Me.Label170)
        Me.pnlMedCh2.Controls.Add(Me.Label171)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedInCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label102)
        Me.pnlMedCh2.Controls.Add(Me.Label103)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedIpCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label104)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedVnCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label105)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedZCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label106)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedICh2)
        Me.pnlMedCh2.Controls.Add(Me.Label107)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedVpCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label108)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedPCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label109)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedVCh2)
        Me.pnlMedCh2.Controls.Add(Me.Label110)
        Me.pnlMedCh2.Controls.Add(Me.tbxMedVumECh2)
        Me.pnlMedCh2.Controls.Add(Me.Label111)
        Me.pnlMedCh2.Name = "pnlMedCh2"
        Me.ToolTip1.SetToolTip(Me.pnlMedCh2, resources.GetString("pnlMedCh2.ToolTip"))
        '
        'cbxMedDCCh2
        '
        resources.ApplyResources(Me.cbxMedDCCh2, "cbxMedDCCh2")
        Me.cbxMedDCCh2.AutoCheck = False
        Me.cbxMedDCCh2.Name = "cbxMedDCCh2"
        Me.ToolTip1.SetToolTip(Me.cbxMedDCCh2, resources.GetString("cbxMedDCCh2.ToolTip"))
        Me.cbxMedDCCh2.UseVisualStyleBackColor = True
        '
        'cbxMedClipNCh2
        '
        resources.ApplyResources(Me.cbxMedClipNCh2, "cbxMedClipNCh2")
        Me.cbxMedClipNCh2.AutoCheck = False
        Me.cbxMedClipNCh2.Name = "cbxMedClipNCh2"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipNCh2, resources.GetString("cbxMedClipNCh2.ToolTip"))
        Me.cbxMedClipNCh2.UseVisualStyleBackColor = True
        '
        'cbxMedClipPCh2
        '
        resources.ApplyResources(Me.cbxMedClipPCh2, "cbxMedClipPCh2")
        Me.cbxMedClipPCh2.AutoCheck = False
        Me.cbxMedClipPCh2.Name = "cbxMedClipPCh2"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipPCh2, resources.GetString("cbxMedClipPCh2.ToolTip"))
        Me.cbxMedClipPCh2.UseVisualStyleBackColor = True
        '
        'Label163
        '
        resources.ApplyResources(Me.Label163, "Label163")
        Me.Label163.Name = "Label163"
        Me.ToolTip1.SetToolTip(Me.Label163, resources.GetString("Label163.ToolTip"))
        '
        'Label164
        '
        resources.ApplyResources(Me.Label164, "Label164")
        Me.Label164.Name = "Label164"
        Me.ToolTip1.SetToolTip(Me.Label164, resources.GetString("Label164.ToolTip"))
        '
        'Label165
        '
        resources.ApplyResources(Me.Label165, "Label165")
        Me.Label165.Name = "Label165"
        Me.ToolTip1.SetToolTip(Me.Label165, resources.GetString("Label165.ToolTip"))
        '
        'Label166
        '
        resources.ApplyResources(Me.Label166, "Label166")
        Me.Label166.Name = "Label166"
        Me.ToolTip1.SetToolTip(Me.Label166, resources.GetString("Label166.ToolTip"))
        '
        'Label167
        '
        resources.ApplyResources(Me.Label167, "Label167")
        Me.Label167.Name = "Label167"
        Me.ToolTip1.SetToolTip(Me.Label167, resources.GetString("Label167.ToolTip"))
        '
        'Label168
        '
        resources.ApplyResources(Me.Label168, "Label168")
        Me.Label168.Name = "Label168"
        Me.ToolTip1.SetToolTip(Me.Label168, resources.GetString("Label168.ToolTip"))
        '
        'Label169
        '
        resources.ApplyResources(Me.Label169, "Label169")
        Me.Label169.Name = "Label169"
        Me.ToolTip1.SetToolTip(Me.Label169, resources.GetString("Label169.ToolTip"))
        '
        'Label170
        '
        resources.ApplyResources(Me.Label170, "Label170")
        Me.Label170.Name = "Label170"
        Me.ToolTip1.SetToolTip(Me.Label170, resources.GetString("Label170.ToolTip"))
        '
        'Label171
        '
        resources.ApplyResources(Me.Label171, "Label171")
        Me.Label171.Name = "Label171"
        Me.ToolTip1.SetToolTip(Me.Label171, resources.GetString("Label171.ToolTip"))
        '
        'tbxMedInCh2
        '
        resources.ApplyResources(Me.tbxMedInCh2, "tbxMedInCh2")
        Me.tbxMedInCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedInCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedInCh2.Name = "tbxMedInCh2"
        Me.tbxMedInCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedInCh2, resources.GetString("tbxMedInCh2.ToolTip"))
        '
        'Label102
        '
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.Name = "Label102"
        Me.ToolTip1.SetToolTip(Me.Label102, resources.GetString("Label102.ToolTip"))
        '
        'Label103
        '
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.ForeColor = System.Drawing.Color.Red
        Me.Label103.Name = "Label103"
        Me.ToolTip1.SetToolTip(Me.Label103, resources.GetString("Label103.ToolTip"))
        '
        'tbxMedIpCh2
        '
        resources.ApplyResources(Me.tbxMedIpCh2, "tbxMedIpCh2")
        Me.tbxMedIpCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedIpCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedIpCh2.Name = "tbxMedIpCh2"
        Me.tbxMedIpCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedIpCh2, resources.GetString("tbxMedIpCh2.ToolTip"))
        '
        'Label104
        '
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        Me.ToolTip1.SetToolTip(Me.Label104, resources.GetString("Label104.ToolTip"))
        '
        'tbxMedVnCh2
        '
        resources.ApplyResources(Me.tbxMedVnCh2, "tbxMedVnCh2")
        Me.tbxMedVnCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVnCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVnCh2.Name = "tbxMedVnCh2"
        Me.tbxMedVnCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVnCh2, resources.GetString("tbxMedVnCh2.ToolTip"))
        '
        'Label105
        '
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.Name = "Label105"
        Me.ToolTip1.SetToolTip(Me.Label105, resources.GetString("Label105.ToolTip"))
        '
        'tbxMedZCh2
        '
        resources.ApplyResources(Me.tbxMedZCh2, "tbxMedZCh2")
        Me.tbxMedZCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedZCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedZCh2.Name = "tbxMedZCh2"
        Me.tbxMedZCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedZCh2, resources.GetString("tbxMedZCh2.ToolTip"))
        '
        'Label106
        '
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        Me.ToolTip1.SetToolTip(Me.Label106, resources.GetString("Label106.ToolTip"))
        '
        'tbxMedICh2
        '
        resources.ApplyResources(Me.tbxMedICh2, "tbxMedICh2")
        Me.tbxMedICh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedICh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedICh2.Name = "tbxMedICh2"
        Me.tbxMedICh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedICh2, resources.GetString("tbxMedICh2.ToolTip"))
        '
        'Label107
        '
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        Me.ToolTip1.SetToolTip(Me.Label107, resources.GetString("Label107.ToolTip"))
        '
        'tbxMedVpCh2
        '
        resources.ApplyResources(Me.tbxMedVpCh2, "tbxMedVpCh2")
        Me.tbxMedVpCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVpCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVpCh2.Name = "tbxMedVpCh2"
        Me.tbxMedVpCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVpCh2, resources.GetString("tbxMedVpCh2.ToolTip"))
        '
        'Label108
        '
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.Name = "Label108"
        Me.ToolTip1.SetToolTip(Me.Label108, resources.GetString("Label108.ToolTip"))
        '
        'tbxMedPCh2
        '
        resources.ApplyResources(Me.tbxMedPCh2, "tbxMedPCh2")
        Me.tbxMedPCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedPCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedPCh2.Name = "tbxMedPCh2"
        Me.tbxMedPCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedPCh2, resources.GetString("tbxMedPCh2.ToolTip"))
        '
        'Label109
        '
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.Name = "Label109"
        Me.ToolTip1.SetToolTip(Me.Label109, resources.GetString("Label109.ToolTip"))
        '
        'tbxMedVCh2
        '
        resources.ApplyResources(Me.tbxMedVCh2, "tbxMedVCh2")
        Me.tbxMedVCh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVCh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVCh2.Name = "tbxMedVCh2"
        Me.tbxMedVCh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVCh2, resources.GetString("tbxMedVCh2.ToolTip"))
        '
        'Label110
        '
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.Name = "Label110"
        Me.ToolTip1.SetToolTip(Me.Label110, resources.GetString("Label110.ToolTip"))
        '
        'tbxMedVumECh2
        '
        resources.ApplyResources(Me.tbxMedVumECh2, "tbxMedVumECh2")
        Me.tbxMedVumECh2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVumECh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVumECh2.Name = "tbxMedVumECh2"
        Me.tbxMedVumECh2.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVumECh2, resources.GetString("tbxMedVumECh2.ToolTip"))
        '
        'Label111
        '
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
        Me.ToolTip1.SetToolTip(Me.Label111, resources.GetString("Label111.ToolTip"))
        '
        'pnlMedCh1
        '
        resources.ApplyResources(Me.pnlMedCh1, "pnlMedCh1")
        Me.pnlMedCh1.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMedCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMedCh1.Controls.Add(Me.cbxMedDCCh1)
        Me.pnlMedCh1.Controls.Add(Me.cbxMedClipNCh1)
        Me.pnlMedCh1.Controls.Add(Me.cbxMedClipPCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label162)
        Me.pnlMedCh1.Controls.Add(Me.Label161)
        Me.pnlMedCh1.Controls.Add(Me.Label160)
        Me.pnlMedCh1.Controls.Add(Me.Label159)
        Me.pnlMedCh1.Controls.Add(Me.Label158)
        Me.pnlMedCh1.Controls.Add(Me.Label157)
        Me.pnlMedCh1.Controls.Add(Me.Label156)
        Me.pnlMedCh1.Controls.Add(Me.Label155)
        Me.pnlMedCh1.Controls.Add(Me.Label154)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedInCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label98)
        Me.pnlMedCh1.Controls.Add(Me.Label71)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedIpCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label72)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedVnCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label88)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedZCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label89)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedICh1)
        Me.pnlMedCh1.Controls.Add(Me.Label90)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedVpCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label91)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedPCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label92)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedVCh1)
        Me.pnlMedCh1.Controls.Add(Me.Label93)
        Me.pnlMedCh1.Controls.Add(Me.tbxMedVumECh1)
        Me.pnlMedCh1.Controls.Add(Me.Label94)
        Me.pnlMedCh1.Name = "pnlMedCh1"
        Me.ToolTip1.SetToolTip(Me.pnlMedCh1, resources.GetString("pnlMedCh1.ToolTip"))
        '
        'cbxMedDCCh1
        '
        resources.ApplyResources(Me.cbxMedDCCh1, "cbxMedDCCh1")
        Me.cbxMedDCCh1.AutoCheck = False
        Me.cbxMedDCCh1.Name = "cbxMedDCCh1"
        Me.ToolTip1.SetToolTip(Me.cbxMedDCCh1, resources.GetString("cbxMedDCCh1.ToolTip"))
        Me.cbxMedDCCh1.UseVisualStyleBackColor = True
        '
        'cbxMedClipNCh1
        '
        resources.ApplyResources(Me.cbxMedClipNCh1, "cbxMedClipNCh1")
        Me.cbxMedClipNCh1.AutoCheck = False
        Me.cbxMedClipNCh1.Name = "cbxMedClipNCh1"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipNCh1, resources.GetString("cbxMedClipNCh1.ToolTip"))
        Me.cbxMedClipNCh1.UseVisualStyleBackColor = True
        '
        'cbxMedClipPCh1
        '
        resources.ApplyResources(Me.cbxMedClipPCh1, "cbxMedClipPCh1")
        Me.cbxMedClipPCh1.AutoCheck = False
        Me.cbxMedClipPCh1.Name = "cbxMedClipPCh1"
        Me.ToolTip1.SetToolTip(Me.cbxMedClipPCh1, resources.GetString("cbxMedClipPCh1.ToolTip"))
        Me.cbxMedClipPCh1.UseVisualStyleBackColor = True
        '
        'Label162
        '
        resources.ApplyResources(Me.Label162, "Label162")
        Me.Label162.Name = "Label162"
        Me.ToolTip1.SetToolTip(Me.Label162, resources.GetString("Label162.ToolTip"))
        '
        'Label161
        '
        resources.ApplyResources(Me.Label161, "Label161")
        Me.Label161.Name = "Label161"
        Me.ToolTip1.SetToolTip(Me.Label161, resources.GetString("Label161.ToolTip"))
        '
        'Label160
        '
        resources.ApplyResources(Me.Label160, "Label160")
        Me.Label160.Name = "Label160"
        Me.ToolTip1.SetToolTip(Me.Label160, resources.GetString("Label160.ToolTip"))
        '
        'Label159
        '
        resources.ApplyResources(Me.Label159, "Label159")
        Me.Label159.Name = "Label159"
        Me.ToolTip1.SetToolTip(Me.Label159, resources.GetString("Label159.ToolTip"))
        '
        'Label158
        '
        resources.ApplyResources(Me.Label158, "Label158")
        Me.Label158.Name = "Label158"
        Me.ToolTip1.SetToolTip(Me.Label158, resources.GetString("Label158.ToolTip"))
        '
        'Label157
        '
        resources.ApplyResources(Me.Label157, "Label157")
        Me.Label157.Name = "Label157"
        Me.ToolTip1.SetToolTip(Me.Label157, resources.GetString("Label157.ToolTip"))
        '
        'Label156
        '
        resources.ApplyResources(Me.Label156, "Label156")
        Me.Label156.Name = "Label156"
        Me.ToolTip1.SetToolTip(Me.Label156, resources.GetString("Label156.ToolTip"))
        '
        'Label155
        '
        resources.ApplyResources(Me.Label155, "Label155")
        Me.Label155.Name = "Label155"
        Me.ToolTip1.SetToolTip(Me.Label155, resources.GetString("Label155.ToolTip"))
        '
        'Label154
        '
        resources.ApplyResources(Me.Label154, "Label154")
        Me.Label154.Name = "Label154"
        Me.ToolTip1.SetToolTip(Me.Label154, resources.GetString("Label154.ToolTip"))
        '
        'tbxMedInCh1
        '
        resources.ApplyResources(Me.tbxMedInCh1, "tbxMedInCh1")
        Me.tbxMedInCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedInCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedInCh1.Name = "tbxMedInCh1"
        Me.tbxMedInCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedInCh1, resources.GetString("tbxMedInCh1.ToolTip"))
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        Me.ToolTip1.SetToolTip(Me.Label98, resources.GetString("Label98.ToolTip"))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.ForeColor = System.Drawing.Color.Red
        Me.Label71.Name = "Label71"
        Me.ToolTip1.SetToolTip(Me.Label71, resources.GetString("Label71.ToolTip"))
        '
        'tbxMedIpCh1
        '
        resources.ApplyResources(Me.tbxMedIpCh1, "tbxMedIpCh1")
        Me.tbxMedIpCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedIpCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedIpCh1.Name = "tbxMedIpCh1"
        Me.tbxMedIpCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedIpCh1, resources.GetString("tbxMedIpCh1.ToolTip"))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.ToolTip1.SetToolTip(Me.Label72, resources.GetString("Label72.ToolTip"))
        '
        'tbxMedVnCh1
        '
        resources.ApplyResources(Me.tbxMedVnCh1, "tbxMedVnCh1")
        Me.tbxMedVnCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVnCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVnCh1.Name = "tbxMedVnCh1"
        Me.tbxMedVnCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVnCh1, resources.GetString("tbxMedVnCh1.ToolTip"))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.ToolTip1.SetToolTip(Me.Label88, resources.GetString("Label88.ToolTip"))
        '
        'tbxMedZCh1
        '
        resources.ApplyResources(Me.tbxMedZCh1, "tbxMedZCh1")
        Me.tbxMedZCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedZCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedZCh1.Name = "tbxMedZCh1"
        Me.tbxMedZCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedZCh1, resources.GetString("tbxMedZCh1.ToolTip"))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        Me.ToolTip1.SetToolTip(Me.Label89, resources.GetString("Label89.ToolTip"))
        '
        'tbxMedICh1
        '
        resources.ApplyResources(Me.tbxMedICh1, "tbxMedICh1")
        Me.tbxMedICh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedICh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedICh1.Name = "tbxMedICh1"
        Me.tbxMedICh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedICh1, resources.GetString("tbxMedICh1.ToolTip"))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.ToolTip1.SetToolTip(Me.Label90, resources.GetString("Label90.ToolTip"))
        '
        'tbxMedVpCh1
        '
        resources.ApplyResources(Me.tbxMedVpCh1, "tbxMedVpCh1")
        Me.tbxMedVpCh1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxMedVpCh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxMedVpCh1.Name = "tbxMedVpCh1"
        Me.tbxMedVpCh1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.tbxMedVpCh1, resources.GetString("tbxMedVpCh1.ToolTip"))
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        Me.ToolTip1.SetToolTip(Me.Label91, resources.GetString("Label91.ToolTip"))
    End Sub
End Class
