Partial Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializePictureLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNeonFlatData))
        Me.colorTEXTFORECOLOR.Name = "colorTEXTFORECOLOR"
        Me.colorTEXTFORECOLOR.Size = New System.Drawing.Size(20, 23)
        Me.colorTEXTFORECOLOR.TabIndex = 268
        Me.colorTEXTFORECOLOR.Visible = False
        '
        'tmrAnimateHandshake
        '
        Me.tmrAnimateHandshake.Interval = 600
        '
        'lblRecomend3
        '
        Me.lblRecomend3.AutoSize = True
        Me.lblRecomend3.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend3.ForeColor = System.Drawing.Color.White
        Me.lblRecomend3.Location = New System.Drawing.Point(619, 150)
        Me.lblRecomend3.Name = "lblRecomend3"
        Me.lblRecomend3.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend3.TabIndex = 278
        Me.lblRecomend3.Text = "(X)"
        Me.lblRecomend3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecomend2
        '
        Me.lblRecomend2.AutoSize = True
        Me.lblRecomend2.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend2.ForeColor = System.Drawing.Color.White
        Me.lblRecomend2.Location = New System.Drawing.Point(662, 178)
        Me.lblRecomend2.Name = "lblRecomend2"
        Me.lblRecomend2.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend2.TabIndex = 279
        Me.lblRecomend2.Text = "(X)"
        Me.lblRecomend2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecomend0
        '
        Me.lblRecomend0.AutoSize = True
        Me.lblRecomend0.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend0.ForeColor = System.Drawing.Color.White
        Me.lblRecomend0.Location = New System.Drawing.Point(628, 206)
        Me.lblRecomend0.Name = "lblRecomend0"
        Me.lblRecomend0.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend0.TabIndex = 280
        Me.lblRecomend0.Text = "(X)"
        Me.lblRecomend0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecomend1
        '
        Me.lblRecomend1.AutoSize = True
        Me.lblRecomend1.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend1.ForeColor = System.Drawing.Color.White
        Me.lblRecomend1.Location = New System.Drawing.Point(650, 230)
        Me.lblRecomend1.Name = "lblRecomend1"
        Me.lblRecomend1.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend1.TabIndex = 281
        Me.lblRecomend1.Text = "(X)"
        Me.lblRecomend1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecomend4
        '
        Me.lblRecomend4.AutoSize = True
        Me.lblRecomend4.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend4.ForeColor = System.Drawing.Color.White
        Me.lblRecomend4.Location = New System.Drawing.Point(624, 264)
        Me.lblRecomend4.Name = "lblRecomend4"
        Me.lblRecomend4.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend4.TabIndex = 282
        Me.lblRecomend4.Text = "(X)"
        Me.lblRecomend4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecomend6
        '
        Me.lblRecomend6.AutoSize = True
        Me.lblRecomend6.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend6.ForeColor = System.Drawing.Color.White
        Me.lblRecomend6.Location = New System.Drawing.Point(662, 298)
        Me.lblRecomend6.Name = "lblRecomend6"
        Me.lblRecomend6.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend6.TabIndex = 283
        Me.lblRecomend6.Text = "(X)"
        Me.lblRecomend6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecomend5
        '
        Me.lblRecomend5.AutoSize = True
        Me.lblRecomend5.BackColor = System.Drawing.Color.Transparent
        Me.lblRecomend5.ForeColor = System.Drawing.Color.White
        Me.lblRecomend5.Location = New System.Drawing.Point(655, 332)
        Me.lblRecomend5.Name = "lblRecomend5"
        Me.lblRecomend5.Size = New System.Drawing.Size(20, 13)
        Me.lblRecomend5.TabIndex = 284
        Me.lblRecomend5.Text = "(X)"
        Me.lblRecomend5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrNotesExist
        '
        Me.tmrNotesExist.Enabled = True
        Me.tmrNotesExist.Interval = 750
        '
        'colorBRIGHTYELLOW
        '
        Me.colorBRIGHTYELLOW.BackColor = System.Drawing.Color.Yellow
        Me.colorBRIGHTYELLOW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorBRIGHTYELLOW.Location = New System.Drawing.Point(975, 86)
        Me.colorBRIGHTYELLOW.Name = "colorBRIGHTYELLOW"
        Me.colorBRIGHTYELLOW.Size = New System.Drawing.Size(20, 23)
        Me.colorBRIGHTYELLOW.TabIndex = 285
        Me.colorBRIGHTYELLOW.Visible = False
        '
        'MarkerTopLeft
        '
        Me.MarkerTopLeft.AutoSize = True
        Me.MarkerTopLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarkerTopLeft.ForeColor = System.Drawing.Color.White
        Me.MarkerTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.MarkerTopLeft.Name = "MarkerTopLeft"
        Me.MarkerTopLeft.Size = New System.Drawing.Size(40, 13)
        Me.MarkerTopLeft.TabIndex = 332
        Me.MarkerTopLeft.Text = "Marker"
        '
        'chkSingleButton
        '
        Me.chkSingleButton.BackColor = System.Drawing.Color.Transparent
        Me.chkSingleButton.Enabled = False
        Me.chkSingleButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkSingleButton.Location = New System.Drawing.Point(710, 410)
        Me.chkSingleButton.Name = "chkSingleButton"
        Me.chkSingleButton.Size = New System.Drawing.Size(211, 22)
        Me.chkSingleButton.TabIndex = 333
        Me.chkSingleButton.TabStop = False
        Me.chkSingleButton.Text = "Single Dwelling Door Panel"
        Me.chkSingleButton.UseVisualStyleBackColor = False
        Me.chkSingleButton.Visible = False
        '
        'tmrSingleButton
        '
        Me.tmrSingleButton.Enabled = True
        Me.tmrSingleButton.Interval = 1
        '
        'lblSingleButton
        '
        Me.lblSingleButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblSingleButton.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSingleButton.ForeColor = System.Drawing.Color.Yellow
        Me.lblSingleButton.Location = New System.Drawing.Point(59, 260)
        Me.lblSingleButton.Name = "lblSingleButton"
        Me.lblSingleButton.Size = New System.Drawing.Size(287, 135)
        Me.lblSingleButton.TabIndex = 334
        Me.lblSingleButton.Text = "Single Dwelling Door Panel Mode"
        Me.lblSingleButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSingleButton.Visible = False
        '
        'colorOPTIONSa
        '
        Me.colorOPTIONSa.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.colorOPTIONSa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorOPTIONSa.Location = New System.Drawing.Point(1002, 85)
        Me.colorOPTIONSa.Name = "colorOPTIONSa"
        Me.colorOPTIONSa.Size = New System.Drawing.Size(20, 23)
        Me.colorOPTIONSa.TabIndex = 335
        Me.colorOPTIONSa.Visible = False
        '
        'colorDARKRED
        '
        Me.colorDARKRED.BackColor = System.Drawing.Color.DarkRed
        Me.colorDARKRED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorDARKRED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.colorDARKRED.Location = New System.Drawing.Point(767, 83)
        Me.colorDARKRED.Name = "colorDARKRED"
        Me.colorDARKRED.Size = New System.Drawing.Size(20, 23)
        Me.colorDARKRED.TabIndex = 336
        Me.colorDARKRED.Visible = False
        '
        'lblAutoOpenSearching
        '
        Me.lblAutoOpenSearching.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAutoOpenSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAutoOpenSearching.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoOpenSearching.ForeColor = System.Drawing.Color.White
        Me.lblAutoOpenSearching.Location = New System.Drawing.Point(598, 39)
        Me.lblAutoOpenSearching.Name = "lblAutoOpenSearching"
        Me.lblAutoOpenSearching.Size = New System.Drawing.Size(106, 29)
        Me.lblAutoOpenSearching.TabIndex = 337
        Me.lblAutoOpenSearching.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAutoOpenSearching.Visible = False
        '
        'lblSingleNumberEntryPrompt
        '
        Me.lblSingleNumberEntryPrompt.AutoSize = True
        Me.lblSingleNumberEntryPrompt.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblSingleNumberEntryPrompt.ForeColor = System.Drawing.Color.White
        Me.lblSingleNumberEntryPrompt.Location = New System.Drawing.Point(17, 139)
        Me.lblSingleNumberEntryPrompt.Name = "lblSingleNumberEntryPrompt"
        Me.lblSingleNumberEntryPrompt.Size = New System.Drawing.Size(128, 13)
        Me.lblSingleNumberEntryPrompt.TabIndex = 338
        Me.lblSingleNumberEntryPrompt.Text = "Enter Flat/House Number"
        Me.lblSingleNumberEntryPrompt.Visible = False
        '
        'tmrCancelGoToEndOfText
        '
        Me.tmrCancelGoToEndOfText.Interval = 1000
        '
        'tmrAutosize
        '
        Me.tmrAutosize.Enabled = True
        Me.tmrAutosize.Interval = 2000
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Image = My.Resources.Resources.Close_Very_Small
        Me.cmdClose.Location = New System.Drawing.Point(1106, 9)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(42, 43)
        Me.cmdClose.TabIndex = 340
        Me.cmdClose.TabStop = False
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'picXmas
        '
        Me.picXmas.Image = CType(resources.GetObject("picXmas.Image"), System.Drawing.Image)
        Me.picXmas.Location = New System.Drawing.Point(3, 112)
        Me.picXmas.Name = "picXmas"
        Me.picXmas.Size = New System.Drawing.Size(44, 40)
        Me.picXmas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picXmas.TabIndex = 255
        Me.picXmas.TabStop = False
        '
        'picHalloween
        '
        Me.picHalloween.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHalloween.Image = CType(resources.GetObject("picHalloween.Image"), System.Drawing.Image)
        Me.picHalloween.Location = New System.Drawing.Point(3, 112)
        Me.picHalloween.Name = "picHalloween"
        Me.picHalloween.Size = New System.Drawing.Size(52, 36)
        Me.picHalloween.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHalloween.TabIndex = 256
        Me.picHalloween.TabStop = False
        '
        'picHandshake2
        '
        Me.picHandshake2.Image = My.Resources.Resources.Handshake2
        Me.picHandshake2.Location = New System.Drawing.Point(187, 473)
        Me.picHandshake2.Name = "picHandshake2"
        Me.picHandshake2.Size = New System.Drawing.Size(50, 60)
        Me.picHandshake2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHandshake2.TabIndex = 274
        Me.picHandshake2.TabStop = False
        Me.picHandshake2.Visible = False
        '
        'picHandshake1
        '
        Me.picHandshake1.Image = My.Resources.Resources.Handshake1
        Me.picHandshake1.Location = New System.Drawing.Point(131, 472)
        Me.picHandshake1.Name = "picHandshake1"
        Me.picHandshake1.Size = New System.Drawing.Size(50, 60)
        Me.picHandshake1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHandshake1.TabIndex = 273
        Me.picHandshake1.TabStop = False
        Me.picHandshake1.Visible = False
        '
        'picShowHandshake
        '
        Me.picShowHandshake.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picShowHandshake.Image = My.Resources.Resources.Handshake1
        Me.picShowHandshake.Location = New System.Drawing.Point(408, 8)
        Me.picShowHandshake.Name = "picShowHandshake"
        Me.picShowHandshake.Size = New System.Drawing.Size(79, 81)
        Me.picShowHandshake.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picShowHandshake.TabIndex = 272
        Me.picShowHandshake.TabStop = False
        '
        'picCompanyLogoForPrinting
        '
        Me.picCompanyLogoForPrinting.BackColor = System.Drawing.Color.Transparent
        Me.picCompanyLogoForPrinting.Location = New System.Drawing.Point(40, 464)
        Me.picCompanyLogoForPrinting.Name = "picCompanyLogoForPrinting"
        Me.picCompanyLogoForPrinting.Size = New System.Drawing.Size(100, 50)
        Me.picCompanyLogoForPrinting.TabIndex = 270
        Me.picCompanyLogoForPrinting.TabStop = False
        Me.picCompanyLogoForPrinting.Visible = False
        '
        'picCompanyLogoStore
        '
        Me.picCompanyLogoStore.BackColor = System.Drawing.Color.Transparent
        Me.picCompanyLogoStore.Image = My.Resources.Resources.logo0
        Me.picCompanyLogoStore.Location = New System.Drawing.Point(20, 453)
        Me.picCompanyLogoStore.Name = "picCompanyLogoStore"
        Me.picCompanyLogoStore.Size = New System.Drawing.Size(87, 86)
        Me.picCompanyLogoStore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCompanyLogoStore.TabIndex = 269
        Me.picCompanyLogoStore.TabStop = False
        Me.picCompanyLogoStore.Visible = False
        '
        'picDrateria
        '
        Me.picDrateria.BackColor = System.Drawing.Color.White
        Me.picDrateria.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picDrateria.ErrorImage = Nothing
        Me.picDrateria.Image = My.Resources.Resources.Calberix
        Me.picDrateria.Location = New System.Drawing.Point(182, 459)
        Me.picDrateria.Name = "picDrateria"
        Me.picDrateria.Size = New System.Drawing.Size(148, 79)
        Me.picDrateria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDrateria.TabIndex = 228
        Me.picDrateria.TabStop = False
        '
        'picShowCartoon
        '
        Me.picShowCartoon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picShowCartoon.Image = CType(resources.GetObject("picShowCartoon.Image"), System.Drawing.Image)
        Me.picShowCartoon.Location = New System.Drawing.Point(12, 9)
        Me.picShowCartoon.Name = "picShowCartoon"
        Me.picShowCartoon.Size = New System.Drawing.Size(91, 90)
        Me.picShowCartoon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picShowCartoon.TabIndex = 10
        Me.picShowCartoon.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(287, 466)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 50)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 9
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(250, 466)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(31, 50)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 8
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(212, 466)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 50)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(175, 466)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(31, 50)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 6
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(139, 466)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(105, 466)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(28, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(70, 466)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox0
        '
        Me.PictureBox0.Image = CType(resources.GetObject("PictureBox0.Image"), System.Drawing.Image)
        Me.PictureBox0.Location = New System.Drawing.Point(33, 466)
        Me.PictureBox0.Name = "PictureBox0"
        Me.PictureBox0.Size = New System.Drawing.Size(31, 50)
        Me.PictureBox0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox0.TabIndex = 2
        Me.PictureBox0.TabStop = False
        Me.PictureBox0.Visible = False
        '
        'picBinarySwitches
        '
        Me.picBinarySwitches.Image = My.Resources.Resources._3D_Dil_Switch_red
        Me.picBinarySwitches.Location = New System.Drawing.Point(59, 329)
        Me.picBinarySwitches.Name = "picBinarySwitches"
        Me.picBinarySwitches.Size = New System.Drawing.Size(144, 66)
        Me.picBinarySwitches.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBinarySwitches.TabIndex = 76
        Me.picBinarySwitches.TabStop = False
        '
        'picTopSection
        '
        Me.picTopSection.BackColor = System.Drawing.Color.DarkKhaki
        Me.picTopSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTopSection.Location = New System.Drawing.Point(1, 1)
        Me.picTopSection.Name = "picTopSection"
        Me.picTopSection.Size = New System.Drawing.Size(1175, 108)
        Me.picTopSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTopSection.TabIndex = 231
        Me.picTopSection.TabStop = False
        '
        'picSearchSection
        '
        Me.picSearchSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.picSearchSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSearchSection.Location = New System.Drawing.Point(223, 369)
        Me.picSearchSection.Name = "picSearchSection"
        Me.picSearchSection.Size = New System.Drawing.Size(66, 68)
        Me.picSearchSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSearchSection.TabIndex = 248
        Me.picSearchSection.TabStop = False
        '
        'picAutoFillSection
        '
        Me.picAutoFillSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.picAutoFillSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picAutoFillSection.Location = New System.Drawing.Point(294, 313)
        Me.picAutoFillSection.Name = "picAutoFillSection"
        Me.picAutoFillSection.Size = New System.Drawing.Size(106, 124)
        Me.picAutoFillSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAutoFillSection.TabIndex = 249
        Me.picAutoFillSection.TabStop = False
        '
        'picPortSection
        '
        Me.picPortSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.picPortSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPortSection.Location = New System.Drawing.Point(10, 140)
        Me.picPortSection.Name = "picPortSection"
        Me.picPortSection.Size = New System.Drawing.Size(277, 156)
        Me.picPortSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPortSection.TabIndex = 265
        Me.picPortSection.TabStop = False
        '
        'picFlatSection
        '
        Me.picFlatSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.picFlatSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFlatSection.Location = New System.Drawing.Point(1, 110)
        Me.picFlatSection.Name = "picFlatSection"
        Me.picFlatSection.Size = New System.Drawing.Size(409, 435)
        Me.picFlatSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFlatSection.TabIndex = 229
        Me.picFlatSection.TabStop = False
        '
        'picConfigSection
        '
        Me.picConfigSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.picConfigSection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picConfigSection.Location = New System.Drawing.Point(411, 110)
        Me.picConfigSection.Name = "picConfigSection"
        Me.picConfigSection.Size = New System.Drawing.Size(765, 435)
        Me.picConfigSection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picConfigSection.TabIndex = 232
        Me.picConfigSection.TabStop = False
        '
        'picSizeRatio
        '
        Me.picSizeRatio.Location = New System.Drawing.Point(0, 0)
        Me.picSizeRatio.Name = "picSizeRatio"
        Me.picSizeRatio.Size = New System.Drawing.Size(1175, 539)
        Me.picSizeRatio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSizeRatio.TabIndex = 275
        Me.picSizeRatio.TabStop = False
        '
        'bar1
        '
        Me.bar1.BackColor = System.Drawing.SystemColors.Control
        Me.bar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bar1.Location = New System.Drawing.Point(100, 446)
        Me.bar1.Name = "bar1"
        Me.bar1.Size = New System.Drawing.Size(297, 16)
        Me.bar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.bar1.TabIndex = 344
        Me.bar1.Visible = False
        '
        'tmrShowProgressBar1
        '
        Me.tmrShowProgressBar1.Interval = 5000
        '
        'lblProgressBar1
        '
        Me.lblProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblProgressBar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProgressBar1.Location = New System.Drawing.Point(99, 445)
        Me.lblProgressBar1.Name = "lblProgressBar1"
        Me.lblProgressBar1.Size = New System.Drawing.Size(299, 18)
        Me.lblProgressBar1.TabIndex = 345
        Me.lblProgressBar1.Visible = False
        '
        'pnlTradesDivertBox
        '
        Me.pnlTradesDivertBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlTradesDivertBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTradesDivertBox.Controls.Add(Me.txtTradesDivertNumber)
        Me.pnlTradesDivertBox.Controls.Add(Me.lblTradesDivertNumber)
        Me.pnlTradesDivertBox.Enabled = False
        Me.pnlTradesDivertBox.Location = New System.Drawing.Point(949, 511)
        Me.pnlTradesDivertBox.Name = "pnlTradesDivertBox"
        Me.pnlTradesDivertBox.Size = New System.Drawing.Size(222, 31)
        Me.pnlTradesDivertBox.TabIndex = 339
        '
        'txtTradesDivertNumber
        '
        Me.txtTradesDivertNumber.BackColor = System.Drawing.Color.White
        Me.txtTradesDivertNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTradesDivertNumber.Enabled = False
        Me.txtTradesDivertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTradesDivertNumber.ForeColor = System.Drawing.Color.Black
        Me.txtTradesDivertNumber.Location = New System.Drawing.Point(11, 2)
        Me.txtTradesDivertNumber.MaxLength = 4
        Me.txtTradesDivertNumber.Multiline = True
        Me.txtTradesDivertNumber.Name = "txtTradesDivertNumber"
        Me.txtTradesDivertNumber.Size = New System.Drawing.Size(41, 23)
        Me.txtTradesDivertNumber.TabIndex = 344
        Me.txtTradesDivertNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTradesDivertNumber
        '
        Me.lblTradesDivertNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTradesDivertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTradesDivertNumber.ForeColor = System.Drawing.Color.White
        Me.lblTradesDivertNumber.Location = New System.Drawing.Point(67, 2)
        Me.lblTradesDivertNumber.Name = "lblTradesDivertNumber"
        Me.lblTradesDivertNumber.Size = New System.Drawing.Size(131, 23)
        Me.lblTradesDivertNumber.TabIndex = 343
        Me.lblTradesDivertNumber.Text = "Trades Divert Number"
        Me.lblTradesDivertNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProtocol
        '
        Me.lblProtocol.BackColor = System.Drawing.Color.DarkKhaki
        Me.lblProtocol.ForeColor = System.Drawing.Color.Black
        Me.lblProtocol.Location = New System.Drawing.Point(598, 70)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(106, 13)
        Me.lblProtocol.TabIndex = 346
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrSendHandshake
        '
        Me.tmrSendHandshake.Interval = 1
        '
        'tmrGetDataHandshake
        '
        Me.tmrGetDataHandshake.Interval = 1
        '
        'frmNeonFlatData
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1176, 545)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblProtocol)
        Me.Controls.Add(Me.lblBlocked)
        Me.Controls.Add(Me.pnlTradesDivertBox)
        Me.Controls.Add(Me.bar1)
        Me.Controls.Add(Me.lblProgressBar1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSetPanelCID)
        Me.Controls.Add(Me.lblSingleNumberEntryPrompt)
        Me.Controls.Add(Me.txtCommNumber)
        Me.Controls.Add(Me.lblCommPortNumber)
        Me.Controls.Add(Me.lblAutoOpenSearching)
        Me.Controls.Add(Me.colorDARKRED)
        Me.Controls.Add(Me.colorOPTIONSa)
        Me.Controls.Add(Me.picXmas)
        Me.Controls.Add(Me.picHalloween)
        Me.Controls.Add(Me.lblSingleButton)
        Me.Controls.Add(Me.chkSingleButton)
        Me.Controls.Add(Me.MarkerTopLeft)
        Me.Controls.Add(Me.colorBRIGHTYELLOW)
        Me.Controls.Add(Me.lblRecomend5)
        Me.Controls.Add(Me.lblRecomend6)
        Me.Controls.Add(Me.lblRecomend4)
        Me.Controls.Add(Me.lblRecomend1)
        Me.Controls.Add(Me.lblRecomend0)
        Me.Controls.Add(Me.lblRecomend2)
        Me.Controls.Add(Me.lblRecomend3)
        Me.Controls.Add(Me.pnlCodesSection)
        Me.Controls.Add(Me.picHandshake2)
        Me.Controls.Add(Me.picHandshake1)
        Me.Controls.Add(Me.picShowHandshake)
        Me.Controls.Add(Me.picCompanyLogoForPrinting)
        Me.Controls.Add(Me.picCompanyLogoStore)
        Me.Controls.Add(Me.colorTEXTFORECOLOR)
        Me.Controls.Add(Me.pnlFunctionalSection)
        Me.Controls.Add(Me.lblDistributionLocation)
        Me.Controls.Add(Me.txtDistributionLocation)
        Me.Controls.Add(Me.colorNOTES)
        Me.Controls.Add(Me.color_PANEL_HAS_NO_DISPLAY)
        Me.Controls.Add(Me.color_PANEL_HAS_DISPLAY)
        Me.Controls.Add(Me.colorSTEP_THRU_FUNCTIONAL_TYPE)
        Me.Controls.Add(Me.colorSTANDARD_FUNCTIONAL)
        Me.Controls.Add(Me.lblDrateria)
        Me.Controls.Add(Me.lblDemoRestriction)
        Me.Controls.Add(Me.lblDemoMode)
        Me.Controls.Add(Me.pnlDoorPanelType)
        Me.Controls.Add(Me.picDrateria)
        Me.Controls.Add(Me.colorPALE_AQUA)
        Me.Controls.Add(Me.colorSENDCONFIG)
        Me.Controls.Add(Me.colorSETDEFAULT)
        Me.Controls.Add(Me.lstCIDencryptedcodes)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.colorTEXTBACKCOLOR)
        Me.Controls.Add(Me.colorRED)
        Me.Controls.Add(Me.colorBLACK)
        Me.Controls.Add(Me.colorWHITE)
        Me.Controls.Add(Me.colorTEXTDISABLED)
        Me.Controls.Add(Me.colorCANCEL)
        Me.Controls.Add(Me.colorGETDATA)
        Me.Controls.Add(Me.colorSENDDATA)
        Me.Controls.Add(Me.colorCONTROLS)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.cmdNotes)
        Me.Controls.Add(Me.cmdSendConfig)
        Me.Controls.Add(Me.cmdGetDataFromPanel1)
        Me.Controls.Add(Me.chkLdetectsOff)
        Me.Controls.Add(Me.chkBusy)
        Me.Controls.Add(Me.chkApartment)
        Me.Controls.Add(Me.chkAntiSystemHog)
        Me.Controls.Add(Me.chkPhoneOffDefeat)
        Me.Controls.Add(Me.chkClearStartLoc)
        Me.Controls.Add(Me.chkDCNC)
        Me.Controls.Add(Me.chkDIO)
        Me.Controls.Add(Me.chkAltRing)
        Me.Controls.Add(Me.chkAntiTailGate)
        Me.Controls.Add(Me.chkAutoCall)
        Me.Controls.Add(Me.chkAlphaStepThru)
        Me.Controls.Add(Me.lblAlpha)
        Me.Controls.Add(Me.txtAlpha)
        Me.Controls.Add(Me.lblConfig5)
        Me.Controls.Add(Me.txtConfig5)
        Me.Controls.Add(Me.chkUseOffRestAsTransferSwitch)
        Me.Controls.Add(Me.lblTrans)
        Me.Controls.Add(Me.txtTrans)
        Me.Controls.Add(Me.lblConfig6)
        Me.Controls.Add(Me.txtConfig6)
        Me.Controls.Add(Me.lblConfig7)
        Me.Controls.Add(Me.txtConfig7)
        Me.Controls.Add(Me.lblConfig4)
        Me.Controls.Add(Me.txtConfig4)
        Me.Controls.Add(Me.lblConfig1)
        Me.Controls.Add(Me.txtConfig1)
        Me.Controls.Add(Me.lblConfig0)
        Me.Controls.Add(Me.txtConfig0)
        Me.Controls.Add(Me.lblConfig2)
        Me.Controls.Add(Me.txtConfig2)
        Me.Controls.Add(Me.lblConfig3)
        Me.Controls.Add(Me.txtConfig3)
        Me.Controls.Add(Me.lblSwitch7)
        Me.Controls.Add(Me.lblSwitch6)
        Me.Controls.Add(Me.lblSwitch5)
        Me.Controls.Add(Me.lblSwitch4)
        Me.Controls.Add(Me.lblSwitch3)
        Me.Controls.Add(Me.lblSwitch2)
        Me.Controls.Add(Me.lblSwitch1)
        Me.Controls.Add(Me.lblSwitch0)
        Me.Controls.Add(Me.lblDistributionUnit)
        Me.Controls.Add(Me.lblDistribution)
        Me.Controls.Add(Me.lblPort7)
        Me.Controls.Add(Me.lblPort6)
        Me.Controls.Add(Me.lblPort5)
        Me.Controls.Add(Me.lblPort4)
        Me.Controls.Add(Me.lblPort3)
        Me.Controls.Add(Me.lblPort2)
        Me.Controls.Add(Me.lblPort1)
        Me.Controls.Add(Me.lblPort0)
        Me.Controls.Add(Me.lblCB2)
        Me.Controls.Add(Me.lblCB1)
        Me.Controls.Add(Me.lblFlatPort7)
        Me.Controls.Add(Me.lblFlatPort6)
        Me.Controls.Add(Me.lblFlatPort5)
        Me.Controls.Add(Me.lblFlatPort4)
        Me.Controls.Add(Me.txtFlatPort7)
        Me.Controls.Add(Me.txtFlatPort6)
        Me.Controls.Add(Me.txtFlatPort5)
        Me.Controls.Add(Me.txtFlatPort4)
        Me.Controls.Add(Me.lblFlatPort3)
        Me.Controls.Add(Me.lblFlatPort2)
        Me.Controls.Add(Me.txtFlatPort3)
        Me.Controls.Add(Me.txtFlatPort2)
        Me.Controls.Add(Me.txtFlatPort1)
        Me.Controls.Add(Me.lblFlatPort1)
        Me.Controls.Add(Me.lblFlatPort0)
        Me.Controls.Add(Me.txtFlatPort0)
        Me.Controls.Add(Me.lblIncrementFill)
        Me.Controls.Add(Me.lblEndFill)
        Me.Controls.Add(Me.lblStartFill)
        Me.Controls.Add(Me.txtIncrement)
        Me.Controls.Add(Me.txtEndNumber)
        Me.Controls.Add(Me.txtStartNumber)
        Me.Controls.Add(Me.lblAutoFill)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.cmdAutoFill)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdNumberOfEntries)
        Me.Controls.Add(Me.cmdVerify)
        Me.Controls.Add(Me.cmdSendData)
        Me.Controls.Add(Me.cmdGetDataFromPanel0)
        Me.Controls.Add(Me.lblConfigurationData)
        Me.Controls.Add(Me.lblFlatNumberingData)
        Me.Controls.Add(Me.lblCIDnumber)
        Me.Controls.Add(Me.lblCIDCODEs)
        Me.Controls.Add(Me.cmbCID)
        Me.Controls.Add(Me.lblCIDcodeEntry)
        Me.Controls.Add(Me.txtCIDCode)
        Me.Controls.Add(Me.cmdEnterCIDCode)
        Me.Controls.Add(Me.lblSave)
        Me.Controls.Add(Me.lblOpenMerge)
        Me.Controls.Add(Me.cmdMerge)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdHandShake)
        Me.Controls.Add(Me.cmdOpenComm)
        Me.Controls.Add(Me.cmdAuto)
        Me.Controls.Add(Me.picShowCartoon)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox0)
        Me.Controls.Add(Me.lblInfoWindow)
        Me.Controls.Add(Me.lblSwitchShadow0)
        Me.Controls.Add(Me.lblSwitchShadow1)
        Me.Controls.Add(Me.lblSwitchShadow2)
        Me.Controls.Add(Me.lblSwitchShadow3)
        Me.Controls.Add(Me.lblSwitchShadow4)
        Me.Controls.Add(Me.lblSwitchShadow5)
        Me.Controls.Add(Me.lblSwitchShadow6)
        Me.Controls.Add(Me.lblSwitchShadow7)
        Me.Controls.Add(Me.picBinarySwitches)
        Me.Controls.Add(Me.lblInfoSection)
        Me.Controls.Add(Me.lblSaveSection)
        Me.Controls.Add(Me.lblCommPortSection)
        Me.Controls.Add(Me.lblCidSection)
        Me.Controls.Add(Me.picTopSection)
        Me.Controls.Add(Me.picSearchSection)
        Me.Controls.Add(Me.picAutoFillSection)
        Me.Controls.Add(Me.picPortSection)
        Me.Controls.Add(Me.picFlatSection)
        Me.Controls.Add(Me.picConfigSection)
        Me.Controls.Add(Me.picSizeRatio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1182, 573)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1182, 573)
        Me.Name = "frmNeonFlatData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.pnlDoorPanelType.ResumeLayout(False)
        Me.pnlCodesSection.ResumeLayout(False)
        Me.pnlCodesSection.PerformLayout()
        CType(Me.pic24CodeSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFunctionalSection.ResumeLayout(False)
        Me.pnlFunctionalSection.PerformLayout()
        Me.pnlDoorPanelHasDisplaySurround.ResumeLayout(False)
        Me.pnlShowFuctionalNumbers.ResumeLayout(False)
        Me.pnlFunctionalType.ResumeLayout(False)
        Me.pnlFunctionalType.PerformLayout()
        CType(Me.picXmas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHalloween, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHandshake2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHandshake1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShowHandshake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogoForPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogoStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDrateria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShowCartoon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBinarySwitches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTopSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAutoFillSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPortSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlatSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConfigSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTradesDivertBox.ResumeLayout(False)
        Me.pnlTradesDivertBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
