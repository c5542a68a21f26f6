Partial Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeCodeAndFunctionalLayout()
        'lstCIDencryptedcodes
        '
        Me.lstCIDencryptedcodes.Location = New System.Drawing.Point(273, 124)
        Me.lstCIDencryptedcodes.Name = "lstCIDencryptedcodes"
        Me.lstCIDencryptedcodes.Size = New System.Drawing.Size(120, 95)
        Me.lstCIDencryptedcodes.TabIndex = 0
        Me.lstCIDencryptedcodes.Visible = False
        '
        'lblSaveSection
        '
        Me.lblSaveSection.BackColor = System.Drawing.Color.DarkKhaki
        Me.lblSaveSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaveSection.ForeColor = System.Drawing.Color.White
        Me.lblSaveSection.Location = New System.Drawing.Point(116, 8)
        Me.lblSaveSection.Name = "lblSaveSection"
        Me.lblSaveSection.Size = New System.Drawing.Size(286, 81)
        Me.lblSaveSection.TabIndex = 0
        '
        'lblCommPortSection
        '
        Me.lblCommPortSection.BackColor = System.Drawing.Color.DarkKhaki
        Me.lblCommPortSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCommPortSection.ForeColor = System.Drawing.Color.White
        Me.lblCommPortSection.Location = New System.Drawing.Point(493, 8)
        Me.lblCommPortSection.Name = "lblCommPortSection"
        Me.lblCommPortSection.Size = New System.Drawing.Size(331, 81)
        Me.lblCommPortSection.TabIndex = 0
        '
        'lblCidSection
        '
        Me.lblCidSection.BackColor = System.Drawing.Color.DarkKhaki
        Me.lblCidSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCidSection.ForeColor = System.Drawing.Color.White
        Me.lblCidSection.Location = New System.Drawing.Point(914, 8)
        Me.lblCidSection.Name = "lblCidSection"
        Me.lblCidSection.Size = New System.Drawing.Size(165, 81)
        Me.lblCidSection.TabIndex = 0
        '
        'colorSETDEFAULT
        '
        Me.colorSETDEFAULT.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.colorSETDEFAULT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorSETDEFAULT.Location = New System.Drawing.Point(639, 84)
        Me.colorSETDEFAULT.Name = "colorSETDEFAULT"
        Me.colorSETDEFAULT.Size = New System.Drawing.Size(20, 23)
        Me.colorSETDEFAULT.TabIndex = 0
        Me.colorSETDEFAULT.Visible = False
        '
        'colorSENDCONFIG
        '
        Me.colorSENDCONFIG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.colorSENDCONFIG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorSENDCONFIG.Location = New System.Drawing.Point(791, 83)
        Me.colorSENDCONFIG.Name = "colorSENDCONFIG"
        Me.colorSENDCONFIG.Size = New System.Drawing.Size(20, 23)
        Me.colorSENDCONFIG.TabIndex = 0
        Me.colorSENDCONFIG.Visible = False
        '
        'tmrGetData
        '
        Me.tmrGetData.Interval = 1
        '
        'tmrSendData
        '
        Me.tmrSendData.Interval = 1
        '
        'tmrPrevious
        '
        Me.tmrPrevious.Interval = 1000
        '
        'tmrNext
        '
        Me.tmrNext.Interval = 1000
        '
        'colorPALE_AQUA
        '
        Me.colorPALE_AQUA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colorPALE_AQUA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPALE_AQUA.Location = New System.Drawing.Point(819, 84)
        Me.colorPALE_AQUA.Name = "colorPALE_AQUA"
        Me.colorPALE_AQUA.Size = New System.Drawing.Size(20, 23)
        Me.colorPALE_AQUA.TabIndex = 0
        Me.colorPALE_AQUA.Visible = False
        '
        'tmrKeyBlankChip
        '
        Me.tmrKeyBlankChip.Interval = 1000
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'lblBlocked
        '
        Me.lblBlocked.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblBlocked.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlocked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBlocked.Location = New System.Drawing.Point(-4, 209)
        Me.lblBlocked.Name = "lblBlocked"
        Me.lblBlocked.Size = New System.Drawing.Size(724, 263)
        Me.lblBlocked.TabIndex = 0
        Me.lblBlocked.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoorPanelType
        '
        Me.pnlDoorPanelType.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.pnlDoorPanelType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDoorPanelType.Controls.Add(Me.lblSetDoorPanelType)
        Me.pnlDoorPanelType.Controls.Add(Me.radFunctional)
        Me.pnlDoorPanelType.Controls.Add(Me.radDigital)
        Me.pnlDoorPanelType.ForeColor = System.Drawing.Color.Black
        Me.pnlDoorPanelType.Location = New System.Drawing.Point(710, 145)
        Me.pnlDoorPanelType.Name = "pnlDoorPanelType"
        Me.pnlDoorPanelType.Size = New System.Drawing.Size(200, 48)
        Me.pnlDoorPanelType.TabIndex = 243
        '
        'lblSetDoorPanelType
        '
        Me.lblSetDoorPanelType.BackColor = System.Drawing.Color.Transparent
        Me.lblSetDoorPanelType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetDoorPanelType.ForeColor = System.Drawing.Color.Yellow
        Me.lblSetDoorPanelType.Location = New System.Drawing.Point(4, 1)
        Me.lblSetDoorPanelType.Name = "lblSetDoorPanelType"
        Me.lblSetDoorPanelType.Size = New System.Drawing.Size(189, 19)
        Me.lblSetDoorPanelType.TabIndex = 0
        Me.lblSetDoorPanelType.Text = "Set Door Panel Mode"
        Me.lblSetDoorPanelType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radFunctional
        '
        Me.radFunctional.BackColor = System.Drawing.Color.Transparent
        Me.radFunctional.Enabled = False
        Me.radFunctional.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radFunctional.ForeColor = System.Drawing.Color.Cyan
        Me.radFunctional.Location = New System.Drawing.Point(89, 17)
        Me.radFunctional.Name = "radFunctional"
        Me.radFunctional.Size = New System.Drawing.Size(110, 29)
        Me.radFunctional.TabIndex = 0
        Me.radFunctional.Text = "Functional"
        Me.radFunctional.UseVisualStyleBackColor = False
        '
        'radDigital
        '
        Me.radDigital.BackColor = System.Drawing.Color.Transparent
        Me.radDigital.Enabled = False
        Me.radDigital.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radDigital.ForeColor = System.Drawing.Color.Cyan
        Me.radDigital.Location = New System.Drawing.Point(10, 17)
        Me.radDigital.Name = "radDigital"
        Me.radDigital.Size = New System.Drawing.Size(79, 29)
        Me.radDigital.TabIndex = 0
        Me.radDigital.Text = "Digital"
        Me.radDigital.UseVisualStyleBackColor = False
        '
        'lblDemoMode
        '
        Me.lblDemoMode.BackColor = System.Drawing.Color.Red
        Me.lblDemoMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDemoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemoMode.ForeColor = System.Drawing.Color.White
        Me.lblDemoMode.Location = New System.Drawing.Point(827, 21)
        Me.lblDemoMode.Name = "lblDemoMode"
        Me.lblDemoMode.Size = New System.Drawing.Size(83, 51)
        Me.lblDemoMode.TabIndex = 0
        Me.lblDemoMode.Text = "CID 1000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Demo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Door Panel"
        Me.lblDemoMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDemoRestriction
        '
        Me.lblDemoRestriction.BackColor = System.Drawing.Color.Red
        Me.lblDemoRestriction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDemoRestriction.ForeColor = System.Drawing.Color.White
        Me.lblDemoRestriction.Location = New System.Drawing.Point(408, 8)
        Me.lblDemoRestriction.Name = "lblDemoRestriction"
        Me.lblDemoRestriction.Size = New System.Drawing.Size(79, 81)
        Me.lblDemoRestriction.TabIndex = 0
        Me.lblDemoRestriction.Text = "Only Distribution Unit 1 Is Useable On A Demo Door Panel"
        Me.lblDemoRestriction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrFlashDemoRestriction
        '
        Me.tmrFlashDemoRestriction.Interval = 1
        '
        'lblDrateria
        '
        Me.lblDrateria.BackColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblDrateria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrateria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrateria.ForeColor = System.Drawing.Color.White
        Me.lblDrateria.Location = New System.Drawing.Point(827, 21)
        Me.lblDrateria.Name = "lblDrateria"
        Me.lblDrateria.Size = New System.Drawing.Size(83, 51)
        Me.lblDrateria.TabIndex = 0
        Me.lblDrateria.Text = "CID 2999" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Drateria" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Door Panel"
        Me.lblDrateria.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrTimeOfYear
        '
        Me.tmrTimeOfYear.Enabled = True
        '
        'colorSTANDARD_FUNCTIONAL
        '
        Me.colorSTANDARD_FUNCTIONAL.BackColor = System.Drawing.Color.Black
        Me.colorSTANDARD_FUNCTIONAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorSTANDARD_FUNCTIONAL.Location = New System.Drawing.Point(845, 85)
        Me.colorSTANDARD_FUNCTIONAL.Name = "colorSTANDARD_FUNCTIONAL"
        Me.colorSTANDARD_FUNCTIONAL.Size = New System.Drawing.Size(20, 23)
        Me.colorSTANDARD_FUNCTIONAL.TabIndex = 0
        Me.colorSTANDARD_FUNCTIONAL.Visible = False
        '
        'colorSTEP_THRU_FUNCTIONAL_TYPE
        '
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.BackColor = System.Drawing.Color.Blue
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.ForeColor = System.Drawing.Color.White
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.Location = New System.Drawing.Point(871, 85)
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.Name = "colorSTEP_THRU_FUNCTIONAL_TYPE"
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.Size = New System.Drawing.Size(20, 23)
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.TabIndex = 0
        Me.colorSTEP_THRU_FUNCTIONAL_TYPE.Visible = False
        '
        'color_PANEL_HAS_DISPLAY
        '
        Me.color_PANEL_HAS_DISPLAY.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.color_PANEL_HAS_DISPLAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.color_PANEL_HAS_DISPLAY.Location = New System.Drawing.Point(897, 85)
        Me.color_PANEL_HAS_DISPLAY.Name = "color_PANEL_HAS_DISPLAY"
        Me.color_PANEL_HAS_DISPLAY.Size = New System.Drawing.Size(20, 23)
        Me.color_PANEL_HAS_DISPLAY.TabIndex = 0
        Me.color_PANEL_HAS_DISPLAY.Visible = False
        '
        'color_PANEL_HAS_NO_DISPLAY
        '
        Me.color_PANEL_HAS_NO_DISPLAY.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.color_PANEL_HAS_NO_DISPLAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.color_PANEL_HAS_NO_DISPLAY.Location = New System.Drawing.Point(923, 85)
        Me.color_PANEL_HAS_NO_DISPLAY.Name = "color_PANEL_HAS_NO_DISPLAY"
        Me.color_PANEL_HAS_NO_DISPLAY.Size = New System.Drawing.Size(20, 23)
        Me.color_PANEL_HAS_NO_DISPLAY.TabIndex = 0
        Me.color_PANEL_HAS_NO_DISPLAY.Visible = False
        '
        'colorNOTES
        '
        Me.colorNOTES.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.colorNOTES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorNOTES.Location = New System.Drawing.Point(949, 85)
        Me.colorNOTES.Name = "colorNOTES"
        Me.colorNOTES.Size = New System.Drawing.Size(20, 23)
        Me.colorNOTES.TabIndex = 0
        Me.colorNOTES.Visible = False
        '
        'txtDistributionLocation
        '
        Me.txtDistributionLocation.BackColor = System.Drawing.Color.White
        Me.txtDistributionLocation.Enabled = False
        Me.txtDistributionLocation.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistributionLocation.ForeColor = System.Drawing.Color.Black
        Me.txtDistributionLocation.Location = New System.Drawing.Point(62, 268)
        Me.txtDistributionLocation.MaxLength = 30
        Me.txtDistributionLocation.Multiline = True
        Me.txtDistributionLocation.Name = "txtDistributionLocation"
        Me.txtDistributionLocation.Size = New System.Drawing.Size(217, 16)
        Me.txtDistributionLocation.TabIndex = 10
        '
        'lblDistributionLocation
        '
        Me.lblDistributionLocation.AutoSize = True
        Me.lblDistributionLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblDistributionLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistributionLocation.ForeColor = System.Drawing.Color.White
        Me.lblDistributionLocation.Location = New System.Drawing.Point(13, 268)
        Me.lblDistributionLocation.Name = "lblDistributionLocation"
        Me.lblDistributionLocation.Size = New System.Drawing.Size(48, 13)
        Me.lblDistributionLocation.TabIndex = 263
        Me.lblDistributionLocation.Text = "Location"
        '
        'pnlCodesSection
        '
        Me.pnlCodesSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.pnlCodesSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCodesSection.Controls.Add(Me.lblTradeCodeInlay)
        Me.pnlCodesSection.Controls.Add(Me.lbl24CodeInlay)
        Me.pnlCodesSection.Controls.Add(Me.lblCODES)
        Me.pnlCodesSection.Controls.Add(Me.txtEntryCode5)
        Me.pnlCodesSection.Controls.Add(Me.txtEntryCode4)
        Me.pnlCodesSection.Controls.Add(Me.txtEntryCode3)
        Me.pnlCodesSection.Controls.Add(Me.txtEntryCode2)
        Me.pnlCodesSection.Controls.Add(Me.txtEntryCode1)
        Me.pnlCodesSection.Controls.Add(Me.txtEntryCode0)
        Me.pnlCodesSection.Controls.Add(Me.lblTradesCodes)
        Me.pnlCodesSection.Controls.Add(Me.lblCode5)
        Me.pnlCodesSection.Controls.Add(Me.lblCode4)
        Me.pnlCodesSection.Controls.Add(Me.lblCode3)
        Me.pnlCodesSection.Controls.Add(Me.lblCode2)
        Me.pnlCodesSection.Controls.Add(Me.lblCode1)
        Me.pnlCodesSection.Controls.Add(Me.lblCode0)
        Me.pnlCodesSection.Controls.Add(Me.lblCodedEntry)
        Me.pnlCodesSection.Controls.Add(Me.lblCodeInstructions2)
        Me.pnlCodesSection.Controls.Add(Me.lblCodeInstructions1)
        Me.pnlCodesSection.Controls.Add(Me.lblHowToUse)
        Me.pnlCodesSection.Controls.Add(Me.pic24CodeSection)
        Me.pnlCodesSection.Controls.Add(Me.PictureBox8)
        Me.pnlCodesSection.Enabled = False
        Me.pnlCodesSection.Location = New System.Drawing.Point(949, 130)
        Me.pnlCodesSection.Name = "pnlCodesSection"
        Me.pnlCodesSection.Size = New System.Drawing.Size(222, 365)
        Me.pnlCodesSection.TabIndex = 266
        '
        'lblTradeCodeInlay
        '
        Me.lblTradeCodeInlay.AutoSize = True
        Me.lblTradeCodeInlay.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTradeCodeInlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTradeCodeInlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTradeCodeInlay.Location = New System.Drawing.Point(14, 189)
        Me.lblTradeCodeInlay.Name = "lblTradeCodeInlay"
        Me.lblTradeCodeInlay.Size = New System.Drawing.Size(189, 13)
        Me.lblTradeCodeInlay.TabIndex = 338
        Me.lblTradeCodeInlay.Text = "Initiated By Pressing TRADE '0' Button"
        '
        'lbl24CodeInlay
        '
        Me.lbl24CodeInlay.AutoSize = True
        Me.lbl24CodeInlay.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl24CodeInlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl24CodeInlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl24CodeInlay.Location = New System.Drawing.Point(26, 95)
        Me.lbl24CodeInlay.Name = "lbl24CodeInlay"
        Me.lbl24CodeInlay.Size = New System.Drawing.Size(165, 13)
        Me.lbl24CodeInlay.TabIndex = 336
        Me.lbl24CodeInlay.Text = "Initiated By Pressing CALL Button"
        '
        'lblCODES
        '
        Me.lblCODES.AutoSize = True
        Me.lblCODES.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCODES.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCODES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCODES.Location = New System.Drawing.Point(54, 46)
        Me.lblCODES.Name = "lblCODES"
        Me.lblCODES.Size = New System.Drawing.Size(110, 16)
        Me.lblCODES.TabIndex = 56
        Me.lblCODES.Text = "24 Hour Codes"
        '
        'txtEntryCode5
        '
        Me.txtEntryCode5.BackColor = System.Drawing.Color.White
        Me.txtEntryCode5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntryCode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryCode5.Location = New System.Drawing.Point(157, 161)
        Me.txtEntryCode5.MaxLength = 4
        Me.txtEntryCode5.Multiline = True
        Me.txtEntryCode5.Name = "txtEntryCode5"
        Me.txtEntryCode5.Size = New System.Drawing.Size(41, 23)
        Me.txtEntryCode5.TabIndex = 43
        Me.txtEntryCode5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEntryCode4
        '
        Me.txtEntryCode4.BackColor = System.Drawing.Color.White
        Me.txtEntryCode4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntryCode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryCode4.Location = New System.Drawing.Point(92, 161)
        Me.txtEntryCode4.MaxLength = 4
        Me.txtEntryCode4.Multiline = True
        Me.txtEntryCode4.Name = "txtEntryCode4"
        Me.txtEntryCode4.Size = New System.Drawing.Size(41, 23)
        Me.txtEntryCode4.TabIndex = 42
        Me.txtEntryCode4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEntryCode3
        '
        Me.txtEntryCode3.BackColor = System.Drawing.Color.White
        Me.txtEntryCode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntryCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryCode3.Location = New System.Drawing.Point(27, 161)
        Me.txtEntryCode3.MaxLength = 4
        Me.txtEntryCode3.Multiline = True
        Me.txtEntryCode3.Name = "txtEntryCode3"
        Me.txtEntryCode3.Size = New System.Drawing.Size(41, 23)
        Me.txtEntryCode3.TabIndex = 41
        Me.txtEntryCode3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEntryCode2
        '
        Me.txtEntryCode2.BackColor = System.Drawing.Color.White
        Me.txtEntryCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntryCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryCode2.Location = New System.Drawing.Point(157, 67)
        Me.txtEntryCode2.MaxLength = 4
        Me.txtEntryCode2.Multiline = True
        Me.txtEntryCode2.Name = "txtEntryCode2"
        Me.txtEntryCode2.Size = New System.Drawing.Size(41, 23)
        Me.txtEntryCode2.TabIndex = 40
        Me.txtEntryCode2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEntryCode1
        '
        Me.txtEntryCode1.BackColor = System.Drawing.Color.White
        Me.txtEntryCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntryCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryCode1.Location = New System.Drawing.Point(92, 67)
        Me.txtEntryCode1.MaxLength = 4
        Me.txtEntryCode1.Multiline = True
        Me.txtEntryCode1.Name = "txtEntryCode1"
        Me.txtEntryCode1.Size = New System.Drawing.Size(41, 23)
        Me.txtEntryCode1.TabIndex = 39
        Me.txtEntryCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEntryCode0
        '
        Me.txtEntryCode0.BackColor = System.Drawing.Color.White
        Me.txtEntryCode0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntryCode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryCode0.Location = New System.Drawing.Point(27, 67)
        Me.txtEntryCode0.MaxLength = 4
        Me.txtEntryCode0.Multiline = True
        Me.txtEntryCode0.Name = "txtEntryCode0"
        Me.txtEntryCode0.Size = New System.Drawing.Size(41, 23)
        Me.txtEntryCode0.TabIndex = 38
        Me.txtEntryCode0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTradesCodes
        '
        Me.lblTradesCodes.AutoSize = True
        Me.lblTradesCodes.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTradesCodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTradesCodes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTradesCodes.Location = New System.Drawing.Point(54, 140)
        Me.lblTradesCodes.Name = "lblTradesCodes"
        Me.lblTradesCodes.Size = New System.Drawing.Size(107, 16)
        Me.lblTradesCodes.TabIndex = 54
        Me.lblTradesCodes.Text = "Trades Codes"
        '
        'lblCode5
        '
        Me.lblCode5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCode5.Location = New System.Drawing.Point(146, 165)
        Me.lblCode5.Name = "lblCode5"
        Me.lblCode5.Size = New System.Drawing.Size(10, 13)
        Me.lblCode5.TabIndex = 53
        Me.lblCode5.Text = "6"
        Me.lblCode5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode4
        '
        Me.lblCode4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCode4.Location = New System.Drawing.Point(81, 165)
        Me.lblCode4.Name = "lblCode4"
        Me.lblCode4.Size = New System.Drawing.Size(10, 13)
        Me.lblCode4.TabIndex = 46
        Me.lblCode4.Text = "5"
        Me.lblCode4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode3
        '
        Me.lblCode3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCode3.Location = New System.Drawing.Point(16, 165)
        Me.lblCode3.Name = "lblCode3"
        Me.lblCode3.Size = New System.Drawing.Size(10, 13)
        Me.lblCode3.TabIndex = 47
        Me.lblCode3.Text = "4"
        Me.lblCode3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode2
        '
        Me.lblCode2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCode2.Location = New System.Drawing.Point(146, 71)
        Me.lblCode2.Name = "lblCode2"
        Me.lblCode2.Size = New System.Drawing.Size(10, 13)
        Me.lblCode2.TabIndex = 44
        Me.lblCode2.Text = "3"
        Me.lblCode2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode1
        '
        Me.lblCode1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCode1.Location = New System.Drawing.Point(81, 71)
        Me.lblCode1.Name = "lblCode1"
        Me.lblCode1.Size = New System.Drawing.Size(10, 13)
        Me.lblCode1.TabIndex = 45
        Me.lblCode1.Text = "2"
        Me.lblCode1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode0
        '
        Me.lblCode0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCode0.Location = New System.Drawing.Point(16, 71)
        Me.lblCode0.Name = "lblCode0"
        Me.lblCode0.Size = New System.Drawing.Size(10, 13)
        Me.lblCode0.TabIndex = 50
        Me.lblCode0.Text = "1"
        Me.lblCode0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCodedEntry
        '
        Me.lblCodedEntry.AutoSize = True
        Me.lblCodedEntry.BackColor = System.Drawing.Color.Transparent
        Me.lblCodedEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodedEntry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCodedEntry.Location = New System.Drawing.Point(44, 4)
        Me.lblCodedEntry.Name = "lblCodedEntry"
        Me.lblCodedEntry.Size = New System.Drawing.Size(126, 24)
        Me.lblCodedEntry.TabIndex = 51
        Me.lblCodedEntry.Text = "Coded Entry"
        '
        'lblCodeInstructions2
        '
        Me.lblCodeInstructions2.BackColor = System.Drawing.Color.Transparent
        Me.lblCodeInstructions2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeInstructions2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCodeInstructions2.Location = New System.Drawing.Point(11, 287)
        Me.lblCodeInstructions2.Name = "lblCodeInstructions2"
        Me.lblCodeInstructions2.Size = New System.Drawing.Size(194, 68)
        Me.lblCodeInstructions2.TabIndex = 48
        Me.lblCodeInstructions2.Text = "How to use instructions here"
        Me.lblCodeInstructions2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCodeInstructions1
        '
        Me.lblCodeInstructions1.BackColor = System.Drawing.Color.Transparent
        Me.lblCodeInstructions1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeInstructions1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCodeInstructions1.Location = New System.Drawing.Point(13, 240)
        Me.lblCodeInstructions1.Name = "lblCodeInstructions1"
        Me.lblCodeInstructions1.Size = New System.Drawing.Size(191, 43)
        Me.lblCodeInstructions1.TabIndex = 49
        Me.lblCodeInstructions1.Text = "How to use instructions here"
        Me.lblCodeInstructions1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHowToUse
        '
        Me.lblHowToUse.AutoSize = True
        Me.lblHowToUse.BackColor = System.Drawing.Color.Transparent
        Me.lblHowToUse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHowToUse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHowToUse.Location = New System.Drawing.Point(54, 219)
        Me.lblHowToUse.Name = "lblHowToUse"
        Me.lblHowToUse.Size = New System.Drawing.Size(104, 16)
        Me.lblHowToUse.TabIndex = 52
        Me.lblHowToUse.Text = "HOW TO USE"
        '
        'pic24CodeSection
        '
        Me.pic24CodeSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pic24CodeSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic24CodeSection.Location = New System.Drawing.Point(11, 42)
        Me.pic24CodeSection.Name = "pic24CodeSection"
        Me.pic24CodeSection.Size = New System.Drawing.Size(196, 70)
        Me.pic24CodeSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic24CodeSection.TabIndex = 335
        Me.pic24CodeSection.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox8.Location = New System.Drawing.Point(11, 136)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(196, 70)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 337
        Me.PictureBox8.TabStop = False
        '
        'pnlFunctionalSection
        '
        Me.pnlFunctionalSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.pnlFunctionalSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFunctionalSection.Controls.Add(Me.pnlDoorPanelHasDisplaySurround)
        Me.pnlFunctionalSection.Controls.Add(Me.pnlShowFuctionalNumbers)
        Me.pnlFunctionalSection.Controls.Add(Me.pnlFunctionalType)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFunctionalHeader)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton0)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton1)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton2)
        Me.pnlFunctionalSection.Controls.Add(Me.cmdClearFunc)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton3)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton4)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton5)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton6)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton7)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton8)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton9)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton10)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton11)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton12)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton13)
        Me.pnlFunctionalSection.Controls.Add(Me.lblFuncButton14)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc13)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc12)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc11)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc10)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc9)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc8)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc7)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc6)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc5)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc4)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc3)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc2)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc1)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc0)
        Me.pnlFunctionalSection.Controls.Add(Me.txtFunc14)
        Me.pnlFunctionalSection.Enabled = False
        Me.pnlFunctionalSection.Location = New System.Drawing.Point(949, 113)
        Me.pnlFunctionalSection.Name = "pnlFunctionalSection"
        Me.pnlFunctionalSection.Size = New System.Drawing.Size(222, 397)
        Me.pnlFunctionalSection.TabIndex = 267
        '
        'pnlDoorPanelHasDisplaySurround
        '
        Me.pnlDoorPanelHasDisplaySurround.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.pnlDoorPanelHasDisplaySurround.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDoorPanelHasDisplaySurround.Controls.Add(Me.radPanelNoDisplay)
        Me.pnlDoorPanelHasDisplaySurround.Controls.Add(Me.radPanelHasDisplay)
        Me.pnlDoorPanelHasDisplaySurround.Location = New System.Drawing.Point(9, 212)
        Me.pnlDoorPanelHasDisplaySurround.Name = "pnlDoorPanelHasDisplaySurround"
        Me.pnlDoorPanelHasDisplaySurround.Size = New System.Drawing.Size(106, 72)
        Me.pnlDoorPanelHasDisplaySurround.TabIndex = 273
        '
        'radPanelNoDisplay
        '
        Me.radPanelNoDisplay.BackColor = System.Drawing.Color.Transparent
        Me.radPanelNoDisplay.ForeColor = System.Drawing.Color.White
        Me.radPanelNoDisplay.Location = New System.Drawing.Point(4, 34)
        Me.radPanelNoDisplay.Name = "radPanelNoDisplay"
        Me.radPanelNoDisplay.Size = New System.Drawing.Size(105, 31)
        Me.radPanelNoDisplay.TabIndex = 63
        Me.radPanelNoDisplay.Text = "Door Panel Has NO Display"
        Me.radPanelNoDisplay.UseVisualStyleBackColor = False
        '
        'radPanelHasDisplay
        '
        Me.radPanelHasDisplay.BackColor = System.Drawing.Color.Transparent
        Me.radPanelHasDisplay.ForeColor = System.Drawing.Color.White
        Me.radPanelHasDisplay.Location = New System.Drawing.Point(4, 2)
        Me.radPanelHasDisplay.Name = "radPanelHasDisplay"
        Me.radPanelHasDisplay.Size = New System.Drawing.Size(97, 31)
        Me.radPanelHasDisplay.TabIndex = 62
        Me.radPanelHasDisplay.Text = "Door Panel Has A Display"
        Me.radPanelHasDisplay.UseVisualStyleBackColor = False
        '
        'pnlShowFuctionalNumbers
        '
        Me.pnlShowFuctionalNumbers.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.pnlShowFuctionalNumbers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShowFuctionalNumbers.Controls.Add(Me.chkFuncNumbersDisplayed)
        Me.pnlShowFuctionalNumbers.Location = New System.Drawing.Point(9, 130)
        Me.pnlShowFuctionalNumbers.Name = "pnlShowFuctionalNumbers"
        Me.pnlShowFuctionalNumbers.Size = New System.Drawing.Size(106, 67)
        Me.pnlShowFuctionalNumbers.TabIndex = 272
        '
        'chkFuncNumbersDisplayed
        '
        Me.chkFuncNumbersDisplayed.BackColor = System.Drawing.Color.Transparent
        Me.chkFuncNumbersDisplayed.ForeColor = System.Drawing.Color.White
        Me.chkFuncNumbersDisplayed.Location = New System.Drawing.Point(4, -2)
        Me.chkFuncNumbersDisplayed.Name = "chkFuncNumbersDisplayed"
        Me.chkFuncNumbersDisplayed.Size = New System.Drawing.Size(96, 65)
        Me.chkFuncNumbersDisplayed.TabIndex = 61
        Me.chkFuncNumbersDisplayed.Text = "Show Functional Numbers On Display"
        Me.chkFuncNumbersDisplayed.UseVisualStyleBackColor = False
        '
        'pnlFunctionalType
        '
        Me.pnlFunctionalType.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.pnlFunctionalType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFunctionalType.Controls.Add(Me.radDialStepThru)
        Me.pnlFunctionalType.Controls.Add(Me.lblFunctionalType)
        Me.pnlFunctionalType.Controls.Add(Me.radStandardFunctional)
        Me.pnlFunctionalType.Location = New System.Drawing.Point(9, 30)
        Me.pnlFunctionalType.Name = "pnlFunctionalType"
        Me.pnlFunctionalType.Size = New System.Drawing.Size(106, 85)
        Me.pnlFunctionalType.TabIndex = 271
        '
        'radDialStepThru
        '
        Me.radDialStepThru.BackColor = System.Drawing.Color.Transparent
        Me.radDialStepThru.ForeColor = System.Drawing.Color.White
        Me.radDialStepThru.Location = New System.Drawing.Point(4, 46)
        Me.radDialStepThru.Name = "radDialStepThru"
        Me.radDialStepThru.Size = New System.Drawing.Size(73, 31)
        Me.radDialStepThru.TabIndex = 60
        Me.radDialStepThru.Text = """DIAL"" Step Thru Mode"
        Me.radDialStepThru.UseVisualStyleBackColor = False
        '
        'lblFunctionalType
        '
        Me.lblFunctionalType.AutoSize = True
        Me.lblFunctionalType.BackColor = System.Drawing.Color.Transparent
        Me.lblFunctionalType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunctionalType.ForeColor = System.Drawing.Color.Yellow
        Me.lblFunctionalType.Location = New System.Drawing.Point(2, 2)
        Me.lblFunctionalType.Name = "lblFunctionalType"
        Me.lblFunctionalType.Size = New System.Drawing.Size(98, 13)
        Me.lblFunctionalType.TabIndex = 3
        Me.lblFunctionalType.Text = "Functional Type"
        '
        'radStandardFunctional
        '
        Me.radStandardFunctional.BackColor = System.Drawing.Color.Transparent
        Me.radStandardFunctional.ForeColor = System.Drawing.Color.White
        Me.radStandardFunctional.Location = New System.Drawing.Point(4, 14)
        Me.radStandardFunctional.Name = "radStandardFunctional"
        Me.radStandardFunctional.Size = New System.Drawing.Size(87, 31)
        Me.radStandardFunctional.TabIndex = 59
        Me.radStandardFunctional.Text = "Standard Functional"
        Me.radStandardFunctional.UseVisualStyleBackColor = False
        '
        'txtFunc13
        '
        Me.txtFunc13.BackColor = System.Drawing.Color.White
        Me.txtFunc13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc13.ForeColor = System.Drawing.Color.Black
        Me.txtFunc13.Location = New System.Drawing.Point(174, 344)
        Me.txtFunc13.MaxLength = 4
        Me.txtFunc13.Multiline = True
        Me.txtFunc13.Name = "txtFunc13"
        Me.txtFunc13.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc13.TabIndex = 57
        Me.txtFunc13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc12
        '
        Me.txtFunc12.BackColor = System.Drawing.Color.White
        Me.txtFunc12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc12.ForeColor = System.Drawing.Color.Black
        Me.txtFunc12.Location = New System.Drawing.Point(174, 319)
        Me.txtFunc12.MaxLength = 4
        Me.txtFunc12.Multiline = True
        Me.txtFunc12.Name = "txtFunc12"
        Me.txtFunc12.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc12.TabIndex = 56
        Me.txtFunc12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc11
        '
        Me.txtFunc11.BackColor = System.Drawing.Color.White
        Me.txtFunc11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc11.ForeColor = System.Drawing.Color.Black
        Me.txtFunc11.Location = New System.Drawing.Point(174, 294)
        Me.txtFunc11.MaxLength = 4
        Me.txtFunc11.Multiline = True
        Me.txtFunc11.Name = "txtFunc11"
        Me.txtFunc11.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc11.TabIndex = 55
        Me.txtFunc11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc10
        '
        Me.txtFunc10.BackColor = System.Drawing.Color.White
        Me.txtFunc10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc10.ForeColor = System.Drawing.Color.Black
        Me.txtFunc10.Location = New System.Drawing.Point(174, 269)
        Me.txtFunc10.MaxLength = 4
        Me.txtFunc10.Multiline = True
        Me.txtFunc10.Name = "txtFunc10"
        Me.txtFunc10.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc10.TabIndex = 54
        Me.txtFunc10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc9
        '
        Me.txtFunc9.BackColor = System.Drawing.Color.White
        Me.txtFunc9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc9.ForeColor = System.Drawing.Color.Black
        Me.txtFunc9.Location = New System.Drawing.Point(174, 244)
        Me.txtFunc9.MaxLength = 4
        Me.txtFunc9.Multiline = True
        Me.txtFunc9.Name = "txtFunc9"
        Me.txtFunc9.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc9.TabIndex = 53
        Me.txtFunc9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc8
        '
        Me.txtFunc8.BackColor = System.Drawing.Color.White
        Me.txtFunc8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc8.ForeColor = System.Drawing.Color.Black
        Me.txtFunc8.Location = New System.Drawing.Point(174, 219)
        Me.txtFunc8.MaxLength = 4
        Me.txtFunc8.Multiline = True
        Me.txtFunc8.Name = "txtFunc8"
        Me.txtFunc8.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc8.TabIndex = 52
        Me.txtFunc8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc7
        '
        Me.txtFunc7.BackColor = System.Drawing.Color.White
        Me.txtFunc7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc7.ForeColor = System.Drawing.Color.Black
        Me.txtFunc7.Location = New System.Drawing.Point(174, 194)
        Me.txtFunc7.MaxLength = 4
        Me.txtFunc7.Multiline = True
        Me.txtFunc7.Name = "txtFunc7"
        Me.txtFunc7.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc7.TabIndex = 51
        Me.txtFunc7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc6
        '
        Me.txtFunc6.BackColor = System.Drawing.Color.White
        Me.txtFunc6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc6.ForeColor = System.Drawing.Color.Black
        Me.txtFunc6.Location = New System.Drawing.Point(174, 169)
        Me.txtFunc6.MaxLength = 4
        Me.txtFunc6.Multiline = True
        Me.txtFunc6.Name = "txtFunc6"
        Me.txtFunc6.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc6.TabIndex = 50
        Me.txtFunc6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc5
        '
        Me.txtFunc5.BackColor = System.Drawing.Color.White
        Me.txtFunc5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc5.ForeColor = System.Drawing.Color.Black
        Me.txtFunc5.Location = New System.Drawing.Point(174, 144)
        Me.txtFunc5.MaxLength = 4
        Me.txtFunc5.Multiline = True
        Me.txtFunc5.Name = "txtFunc5"
        Me.txtFunc5.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc5.TabIndex = 49
        Me.txtFunc5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc4
        '
        Me.txtFunc4.BackColor = System.Drawing.Color.White
        Me.txtFunc4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc4.ForeColor = System.Drawing.Color.Black
        Me.txtFunc4.Location = New System.Drawing.Point(174, 119)
        Me.txtFunc4.MaxLength = 4
        Me.txtFunc4.Multiline = True
        Me.txtFunc4.Name = "txtFunc4"
        Me.txtFunc4.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc4.TabIndex = 48
        Me.txtFunc4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc3
        '
        Me.txtFunc3.BackColor = System.Drawing.Color.White
        Me.txtFunc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc3.ForeColor = System.Drawing.Color.Black
        Me.txtFunc3.Location = New System.Drawing.Point(174, 94)
        Me.txtFunc3.MaxLength = 4
        Me.txtFunc3.Multiline = True
        Me.txtFunc3.Name = "txtFunc3"
        Me.txtFunc3.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc3.TabIndex = 47
        Me.txtFunc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc2
        '
        Me.txtFunc2.BackColor = System.Drawing.Color.White
        Me.txtFunc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc2.ForeColor = System.Drawing.Color.Black
        Me.txtFunc2.Location = New System.Drawing.Point(174, 69)
        Me.txtFunc2.MaxLength = 4
        Me.txtFunc2.Multiline = True
        Me.txtFunc2.Name = "txtFunc2"
        Me.txtFunc2.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc2.TabIndex = 46
        Me.txtFunc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc1
        '
        Me.txtFunc1.BackColor = System.Drawing.Color.White
        Me.txtFunc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc1.ForeColor = System.Drawing.Color.Black
        Me.txtFunc1.Location = New System.Drawing.Point(174, 44)
        Me.txtFunc1.MaxLength = 4
        Me.txtFunc1.Multiline = True
        Me.txtFunc1.Name = "txtFunc1"
        Me.txtFunc1.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc1.TabIndex = 45
        Me.txtFunc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc0
        '
        Me.txtFunc0.BackColor = System.Drawing.Color.White
        Me.txtFunc0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc0.ForeColor = System.Drawing.Color.Black
        Me.txtFunc0.Location = New System.Drawing.Point(174, 19)
        Me.txtFunc0.MaxLength = 4
        Me.txtFunc0.Multiline = True
        Me.txtFunc0.Name = "txtFunc0"
        Me.txtFunc0.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc0.TabIndex = 44
        Me.txtFunc0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFunc14
        '
        Me.txtFunc14.BackColor = System.Drawing.Color.White
        Me.txtFunc14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFunc14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunc14.ForeColor = System.Drawing.Color.Black
        Me.txtFunc14.Location = New System.Drawing.Point(174, 369)
        Me.txtFunc14.MaxLength = 4
        Me.txtFunc14.Multiline = True
        Me.txtFunc14.Name = "txtFunc14"
        Me.txtFunc14.Size = New System.Drawing.Size(41, 23)
        Me.txtFunc14.TabIndex = 58
        Me.txtFunc14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'colorTEXTFORECOLOR
        '
        Me.colorTEXTFORECOLOR.BackColor = System.Drawing.Color.Black
        Me.colorTEXTFORECOLOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorTEXTFORECOLOR.Location = New System.Drawing.Point(1032, 86)
    End Sub

End Class
