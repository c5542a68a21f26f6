Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializePortAndConfigLayout()
        '
        'lblFlatPort6
        '
        Me.lblFlatPort6.TabIndex = 0
        Me.lblFlatPort6.Text = "Port 7"
        '
        'lblFlatPort7
        '
        Me.lblFlatPort7.AutoSize = True
        Me.lblFlatPort7.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblFlatPort7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlatPort7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFlatPort7.Location = New System.Drawing.Point(152, 237)
        Me.lblFlatPort7.Name = "lblFlatPort7"
        Me.lblFlatPort7.Size = New System.Drawing.Size(48, 16)
        Me.lblFlatPort7.TabIndex = 0
        Me.lblFlatPort7.Text = "Port 8"
        '
        'lblCB1
        '
        Me.lblCB1.AutoSize = True
        Me.lblCB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblCB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCB1.ForeColor = System.Drawing.Color.White
        Me.lblCB1.Location = New System.Drawing.Point(112, 144)
        Me.lblCB1.Name = "lblCB1"
        Me.lblCB1.Size = New System.Drawing.Size(21, 13)
        Me.lblCB1.TabIndex = 0
        Me.lblCB1.Text = "CB"
        '
        'lblCB2
        '
        Me.lblCB2.AutoSize = True
        Me.lblCB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblCB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCB2.ForeColor = System.Drawing.Color.White
        Me.lblCB2.Location = New System.Drawing.Point(250, 144)
        Me.lblCB2.Name = "lblCB2"
        Me.lblCB2.Size = New System.Drawing.Size(21, 13)
        Me.lblCB2.TabIndex = 0
        Me.lblCB2.Text = "CB"
        '
        'lblPort0
        '
        Me.lblPort0.AutoSize = True
        Me.lblPort0.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort0.ForeColor = System.Drawing.Color.White
        Me.lblPort0.Location = New System.Drawing.Point(104, 163)
        Me.lblPort0.Name = "lblPort0"
        Me.lblPort0.Size = New System.Drawing.Size(18, 13)
        Me.lblPort0.TabIndex = 0
        Me.lblPort0.Text = "(x)"
        '
        'lblPort1
        '
        Me.lblPort1.AutoSize = True
        Me.lblPort1.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort1.ForeColor = System.Drawing.Color.White
        Me.lblPort1.Location = New System.Drawing.Point(104, 188)
        Me.lblPort1.Name = "lblPort1"
        Me.lblPort1.Size = New System.Drawing.Size(18, 13)
        Me.lblPort1.TabIndex = 0
        Me.lblPort1.Text = "(x)"
        '
        'lblPort2
        '
        Me.lblPort2.AutoSize = True
        Me.lblPort2.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort2.ForeColor = System.Drawing.Color.White
        Me.lblPort2.Location = New System.Drawing.Point(104, 213)
        Me.lblPort2.Name = "lblPort2"
        Me.lblPort2.Size = New System.Drawing.Size(18, 13)
        Me.lblPort2.TabIndex = 0
        Me.lblPort2.Text = "(x)"
        '
        'lblPort3
        '
        Me.lblPort3.AutoSize = True
        Me.lblPort3.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort3.ForeColor = System.Drawing.Color.White
        Me.lblPort3.Location = New System.Drawing.Point(104, 238)
        Me.lblPort3.Name = "lblPort3"
        Me.lblPort3.Size = New System.Drawing.Size(18, 13)
        Me.lblPort3.TabIndex = 0
        Me.lblPort3.Text = "(x)"
        '
        'lblPort7
        '
        Me.lblPort7.AutoSize = True
        Me.lblPort7.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort7.ForeColor = System.Drawing.Color.White
        Me.lblPort7.Location = New System.Drawing.Point(242, 238)
        Me.lblPort7.Name = "lblPort7"
        Me.lblPort7.Size = New System.Drawing.Size(18, 13)
        Me.lblPort7.TabIndex = 0
        Me.lblPort7.Text = "(x)"
        '
        'lblPort6
        '
        Me.lblPort6.AutoSize = True
        Me.lblPort6.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort6.ForeColor = System.Drawing.Color.White
        Me.lblPort6.Location = New System.Drawing.Point(242, 213)
        Me.lblPort6.Name = "lblPort6"
        Me.lblPort6.Size = New System.Drawing.Size(18, 13)
        Me.lblPort6.TabIndex = 0
        Me.lblPort6.Text = "(x)"
        '
        'lblPort5
        '
        Me.lblPort5.AutoSize = True
        Me.lblPort5.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort5.ForeColor = System.Drawing.Color.White
        Me.lblPort5.Location = New System.Drawing.Point(242, 188)
        Me.lblPort5.Name = "lblPort5"
        Me.lblPort5.Size = New System.Drawing.Size(18, 13)
        Me.lblPort5.TabIndex = 0
        Me.lblPort5.Text = "(x)"
        '
        'lblPort4
        '
        Me.lblPort4.AutoSize = True
        Me.lblPort4.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblPort4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort4.ForeColor = System.Drawing.Color.White
        Me.lblPort4.Location = New System.Drawing.Point(242, 163)
        Me.lblPort4.Name = "lblPort4"
        Me.lblPort4.Size = New System.Drawing.Size(18, 13)
        Me.lblPort4.TabIndex = 0
        Me.lblPort4.Text = "(x)"
        '
        'lblDistribution
        '
        Me.lblDistribution.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblDistribution.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistribution.ForeColor = System.Drawing.Color.White
        Me.lblDistribution.Location = New System.Drawing.Point(22, 303)
        Me.lblDistribution.Name = "lblDistribution"
        Me.lblDistribution.Size = New System.Drawing.Size(183, 22)
        Me.lblDistribution.TabIndex = 0
        Me.lblDistribution.Text = "Distribution Unit"
        Me.lblDistribution.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDistributionUnit
        '
        Me.lblDistributionUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.lblDistributionUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistributionUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDistributionUnit.Location = New System.Drawing.Point(202, 302)
        Me.lblDistributionUnit.Name = "lblDistributionUnit"
        Me.lblDistributionUnit.Size = New System.Drawing.Size(66, 24)
        Me.lblDistributionUnit.TabIndex = 0
        Me.lblDistributionUnit.Text = "X"
        Me.lblDistributionUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSwitch0
        '
        Me.lblSwitch0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch0.Enabled = False
        Me.lblSwitch0.Location = New System.Drawing.Point(67, 346)
        Me.lblSwitch0.Name = "lblSwitch0"
        Me.lblSwitch0.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch0.TabIndex = 0
        '
        'lblSwitch1
        '
        Me.lblSwitch1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch1.Enabled = False
        Me.lblSwitch1.Location = New System.Drawing.Point(83, 359)
        Me.lblSwitch1.Name = "lblSwitch1"
        Me.lblSwitch1.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch1.TabIndex = 0
        '
        'lblSwitch2
        '
        Me.lblSwitch2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch2.Enabled = False
        Me.lblSwitch2.Location = New System.Drawing.Point(99, 359)
        Me.lblSwitch2.Name = "lblSwitch2"
        Me.lblSwitch2.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch2.TabIndex = 0
        '
        'lblSwitch3
        '
        Me.lblSwitch3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch3.Enabled = False
        Me.lblSwitch3.Location = New System.Drawing.Point(115, 359)
        Me.lblSwitch3.Name = "lblSwitch3"
        Me.lblSwitch3.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch3.TabIndex = 0
        '
        'lblSwitch4
        '
        Me.lblSwitch4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch4.Enabled = False
        Me.lblSwitch4.Location = New System.Drawing.Point(131, 359)
        Me.lblSwitch4.Name = "lblSwitch4"
        Me.lblSwitch4.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch4.TabIndex = 0
        '
        'lblSwitch5
        '
        Me.lblSwitch5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch5.Enabled = False
        Me.lblSwitch5.Location = New System.Drawing.Point(147, 359)
        Me.lblSwitch5.Name = "lblSwitch5"
        Me.lblSwitch5.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch5.TabIndex = 0
        '
        'lblSwitch6
        '
        Me.lblSwitch6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch6.Enabled = False
        Me.lblSwitch6.Location = New System.Drawing.Point(163, 359)
        Me.lblSwitch6.Name = "lblSwitch6"
        Me.lblSwitch6.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch6.TabIndex = 0
        '
        'lblSwitch7
        '
        Me.lblSwitch7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSwitch7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSwitch7.Enabled = False
        Me.lblSwitch7.Location = New System.Drawing.Point(179, 359)
        Me.lblSwitch7.Name = "lblSwitch7"
        Me.lblSwitch7.Size = New System.Drawing.Size(8, 14)
        Me.lblSwitch7.TabIndex = 0
        '
        'lblSwitchShadow0
        '
        Me.lblSwitchShadow0.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow0.Enabled = False
        Me.lblSwitchShadow0.Location = New System.Drawing.Point(67, 346)
        Me.lblSwitchShadow0.Name = "lblSwitchShadow0"
        Me.lblSwitchShadow0.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow0.TabIndex = 0
        '
        'lblSwitchShadow1
        '
        Me.lblSwitchShadow1.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow1.Enabled = False
        Me.lblSwitchShadow1.Location = New System.Drawing.Point(83, 346)
        Me.lblSwitchShadow1.Name = "lblSwitchShadow1"
        Me.lblSwitchShadow1.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow1.TabIndex = 0
        '
        'lblSwitchShadow2
        '
        Me.lblSwitchShadow2.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow2.Enabled = False
        Me.lblSwitchShadow2.Location = New System.Drawing.Point(99, 346)
        Me.lblSwitchShadow2.Name = "lblSwitchShadow2"
        Me.lblSwitchShadow2.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow2.TabIndex = 0
        '
        'lblSwitchShadow3
        '
        Me.lblSwitchShadow3.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow3.Enabled = False
        Me.lblSwitchShadow3.Location = New System.Drawing.Point(115, 346)
        Me.lblSwitchShadow3.Name = "lblSwitchShadow3"
        Me.lblSwitchShadow3.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow3.TabIndex = 0
        '
        'lblSwitchShadow4
        '
        Me.lblSwitchShadow4.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow4.Enabled = False
        Me.lblSwitchShadow4.Location = New System.Drawing.Point(131, 346)
        Me.lblSwitchShadow4.Name = "lblSwitchShadow4"
        Me.lblSwitchShadow4.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow4.TabIndex = 0
        '
        'lblSwitchShadow5
        '
        Me.lblSwitchShadow5.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow5.Enabled = False
        Me.lblSwitchShadow5.Location = New System.Drawing.Point(147, 346)
        Me.lblSwitchShadow5.Name = "lblSwitchShadow5"
        Me.lblSwitchShadow5.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow5.TabIndex = 0
        '
        'lblSwitchShadow6
        '
        Me.lblSwitchShadow6.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow6.Enabled = False
        Me.lblSwitchShadow6.Location = New System.Drawing.Point(163, 346)
        Me.lblSwitchShadow6.Name = "lblSwitchShadow6"
        Me.lblSwitchShadow6.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow6.TabIndex = 0
        '
        'lblSwitchShadow7
        '
        Me.lblSwitchShadow7.BackColor = System.Drawing.Color.Black
        Me.lblSwitchShadow7.Enabled = False
        Me.lblSwitchShadow7.Location = New System.Drawing.Point(179, 346)
        Me.lblSwitchShadow7.Name = "lblSwitchShadow7"
        Me.lblSwitchShadow7.Size = New System.Drawing.Size(8, 27)
        Me.lblSwitchShadow7.TabIndex = 0
        '
        'txtConfig3
        '
        Me.txtConfig3.BackColor = System.Drawing.Color.White
        Me.txtConfig3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig3.Enabled = False
        Me.txtConfig3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig3.ForeColor = System.Drawing.Color.Black
        Me.txtConfig3.Location = New System.Drawing.Point(430, 145)
        Me.txtConfig3.MaxLength = 2
        Me.txtConfig3.Multiline = True
        Me.txtConfig3.Name = "txtConfig3"
        Me.txtConfig3.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig3.TabIndex = 15
        Me.txtConfig3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig3
        '
        Me.lblConfig3.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblConfig3.Location = New System.Drawing.Point(474, 145)
        Me.lblConfig3.Name = "lblConfig3"
        Me.lblConfig3.Size = New System.Drawing.Size(147, 22)
        Me.lblConfig3.TabIndex = 0
        Me.lblConfig3.Text = "Number Of Ring Cycles (4-16)"
        Me.lblConfig3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConfig2
        '
        Me.txtConfig2.BackColor = System.Drawing.Color.White
        Me.txtConfig2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig2.Enabled = False
        Me.txtConfig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig2.ForeColor = System.Drawing.Color.Black
        Me.txtConfig2.Location = New System.Drawing.Point(430, 174)
        Me.txtConfig2.MaxLength = 2
        Me.txtConfig2.Multiline = True
        Me.txtConfig2.Name = "txtConfig2"
        Me.txtConfig2.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig2.TabIndex = 16
        Me.txtConfig2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig2
        '
        Me.lblConfig2.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblConfig2.Location = New System.Drawing.Point(474, 173)
        Me.lblConfig2.Name = "lblConfig2"
        Me.lblConfig2.Size = New System.Drawing.Size(189, 22)
        Me.lblConfig2.TabIndex = 0
        Me.lblConfig2.Text = "Conversation (Chat) Time (15-70 Secs)"
        Me.lblConfig2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConfig0
        '
        Me.txtConfig0.BackColor = System.Drawing.Color.White
        Me.txtConfig0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig0.Enabled = False
        Me.txtConfig0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig0.ForeColor = System.Drawing.Color.Black
        Me.txtConfig0.Location = New System.Drawing.Point(430, 203)
        Me.txtConfig0.MaxLength = 2
        Me.txtConfig0.Multiline = True
        Me.txtConfig0.Name = "txtConfig0"
        Me.txtConfig0.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig0.TabIndex = 17
        Me.txtConfig0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig0
        '
        Me.lblConfig0.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblConfig0.Location = New System.Drawing.Point(474, 202)
        Me.lblConfig0.Name = "lblConfig0"
        Me.lblConfig0.Size = New System.Drawing.Size(156, 22)
        Me.lblConfig0.TabIndex = 0
        Me.lblConfig0.Text = "Lock Release Time (0-30 Secs)"
        Me.lblConfig0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConfig1
        '
        Me.txtConfig1.BackColor = System.Drawing.Color.White
        Me.txtConfig1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig1.Enabled = False
        Me.txtConfig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig1.ForeColor = System.Drawing.Color.Black
        Me.txtConfig1.Location = New System.Drawing.Point(430, 234)
        Me.txtConfig1.MaxLength = 2
        Me.txtConfig1.Multiline = True
        Me.txtConfig1.Name = "txtConfig1"
        Me.txtConfig1.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig1.TabIndex = 18
        Me.txtConfig1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig1
        '
        Me.lblConfig1.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblConfig1.Location = New System.Drawing.Point(474, 231)
        Me.lblConfig1.Name = "lblConfig1"
        Me.lblConfig1.Size = New System.Drawing.Size(180, 26)
        Me.lblConfig1.TabIndex = 0
        Me.lblConfig1.Text = "Soft Close Delay (0-60 Secs) (0=Off) Only Use On Magna Type Locks"
        Me.lblConfig1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConfig4
        '
        Me.txtConfig4.BackColor = System.Drawing.Color.White
        Me.txtConfig4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig4.Enabled = False
        Me.txtConfig4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig4.ForeColor = System.Drawing.Color.Black
        Me.txtConfig4.Location = New System.Drawing.Point(430, 268)
        Me.txtConfig4.MaxLength = 3
        Me.txtConfig4.Multiline = True
        Me.txtConfig4.Name = "txtConfig4"
        Me.txtConfig4.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig4.TabIndex = 19
        Me.txtConfig4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConfig7
        '
        Me.txtConfig7.BackColor = System.Drawing.Color.White
        Me.txtConfig7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig7.Enabled = False
        Me.txtConfig7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig7.ForeColor = System.Drawing.Color.Black
        Me.txtConfig7.Location = New System.Drawing.Point(430, 302)
        Me.txtConfig7.MaxLength = 3
        Me.txtConfig7.Multiline = True
        Me.txtConfig7.Name = "txtConfig7"
        Me.txtConfig7.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig7.TabIndex = 20
        Me.txtConfig7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig7
        '
        Me.lblConfig7.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblConfig7.Location = New System.Drawing.Point(474, 299)
        Me.lblConfig7.Name = "lblConfig7"
        Me.lblConfig7.Size = New System.Drawing.Size(199, 26)
        Me.lblConfig7.TabIndex = 0
        Me.lblConfig7.Text = "Time Before Door Left Open On Phone Indicates (0-120 Mins) (0=Off)"
        Me.lblConfig7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConfig6
        '
        Me.txtConfig6.BackColor = System.Drawing.Color.White
        Me.txtConfig6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig6.Enabled = False
        Me.txtConfig6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig6.ForeColor = System.Drawing.Color.Black
        Me.txtConfig6.Location = New System.Drawing.Point(430, 336)
        Me.txtConfig6.MaxLength = 3
        Me.txtConfig6.Multiline = True
        Me.txtConfig6.Name = "txtConfig6"
        Me.txtConfig6.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig6.TabIndex = 21
        Me.txtConfig6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig6
        '
        Me.lblConfig6.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblConfig6.Location = New System.Drawing.Point(474, 333)
        Me.lblConfig6.Name = "lblConfig6"
        Me.lblConfig6.Size = New System.Drawing.Size(219, 26)
        Me.lblConfig6.TabIndex = 0
        Me.lblConfig6.Text = "Time Before Door Left Open Sounder (DLOS) At Panel Active (0-120 Mins) (0=Off)"
        Me.lblConfig6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTrans
        '
        Me.txtTrans.BackColor = System.Drawing.Color.White
        Me.txtTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTrans.Enabled = False
        Me.txtTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrans.ForeColor = System.Drawing.Color.Black
        Me.txtTrans.Location = New System.Drawing.Point(430, 366)
        Me.txtTrans.MaxLength = 4
        Me.txtTrans.Multiline = True
        Me.txtTrans.Name = "txtTrans"
        Me.txtTrans.Size = New System.Drawing.Size(41, 23)
        Me.txtTrans.TabIndex = 22
        Me.txtTrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTrans
        '
        Me.lblTrans.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrans.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTrans.Location = New System.Drawing.Point(474, 365)
        Me.lblTrans.Name = "lblTrans"
        Me.lblTrans.Size = New System.Drawing.Size(145, 22)
        Me.lblTrans.TabIndex = 0
        Me.lblTrans.Text = "Transfer Call Number (TRAN)"
        Me.lblTrans.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkUseOffRestAsTransferSwitch
        '
        Me.chkUseOffRestAsTransferSwitch.BackColor = System.Drawing.Color.Transparent
        Me.chkUseOffRestAsTransferSwitch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkUseOffRestAsTransferSwitch.Location = New System.Drawing.Point(458, 390)
        Me.chkUseOffRestAsTransferSwitch.Name = "chkUseOffRestAsTransferSwitch"
        Me.chkUseOffRestAsTransferSwitch.Size = New System.Drawing.Size(249, 22)
        Me.chkUseOffRestAsTransferSwitch.TabIndex = 23
        Me.chkUseOffRestAsTransferSwitch.TabStop = False
        Me.chkUseOffRestAsTransferSwitch.Text = "Use Phone OFF REST As Transfer Switch"
        Me.chkUseOffRestAsTransferSwitch.UseVisualStyleBackColor = False
        '
        'txtConfig5
        '
        Me.txtConfig5.BackColor = System.Drawing.Color.White
        Me.txtConfig5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfig5.Enabled = False
        Me.txtConfig5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfig5.ForeColor = System.Drawing.Color.Black
        Me.txtConfig5.Location = New System.Drawing.Point(430, 419)
        Me.txtConfig5.MaxLength = 3
        Me.txtConfig5.Multiline = True
        Me.txtConfig5.Name = "txtConfig5"
        Me.txtConfig5.Size = New System.Drawing.Size(41, 23)
        Me.txtConfig5.TabIndex = 24
        Me.txtConfig5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConfig5
        '
        Me.lblConfig5.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblConfig5.Location = New System.Drawing.Point(474, 416)
        Me.lblConfig5.Name = "lblConfig5"
        Me.lblConfig5.Size = New System.Drawing.Size(189, 26)
        Me.lblConfig5.TabIndex = 0
        Me.lblConfig5.Text = "Speech Panel I.D. (Optional, Used For Video Systems) (0-255) (0=No I.D.)"
        Me.lblConfig5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAlpha
        '
        Me.txtAlpha.BackColor = System.Drawing.Color.White
        Me.txtAlpha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlpha.Enabled = False
        Me.txtAlpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlpha.ForeColor = System.Drawing.Color.Black
        Me.txtAlpha.Location = New System.Drawing.Point(418, 449)
        Me.txtAlpha.MaxLength = 6
        Me.txtAlpha.Multiline = True
        Me.txtAlpha.Name = "txtAlpha"
        Me.txtAlpha.Size = New System.Drawing.Size(53, 23)
        Me.txtAlpha.TabIndex = 25
        Me.txtAlpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAlpha
        '
        Me.lblAlpha.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblAlpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlpha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAlpha.Location = New System.Drawing.Point(474, 448)
        Me.lblAlpha.Name = "lblAlpha"
        Me.lblAlpha.Size = New System.Drawing.Size(206, 22)
        Me.lblAlpha.TabIndex = 0
        Me.lblAlpha.Text = "Alpha Step Thru Button Character(s)  A - F"
        Me.lblAlpha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAlphaStepThru
        '
        Me.chkAlphaStepThru.BackColor = System.Drawing.Color.Transparent
        Me.chkAlphaStepThru.Enabled = False
        Me.chkAlphaStepThru.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkAlphaStepThru.Location = New System.Drawing.Point(458, 473)
        Me.chkAlphaStepThru.Name = "chkAlphaStepThru"
        Me.chkAlphaStepThru.Size = New System.Drawing.Size(249, 22)
        Me.chkAlphaStepThru.TabIndex = 26
        Me.chkAlphaStepThru.TabStop = False
        Me.chkAlphaStepThru.Text = "Tick=Alpha Step Thru.  Un-Tick=Alpha Keypad"
        Me.chkAlphaStepThru.UseVisualStyleBackColor = False
        '
        'chkAutoCall
        '
        Me.chkAutoCall.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoCall.Enabled = False
        Me.chkAutoCall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkAutoCall.Location = New System.Drawing.Point(710, 202)
        Me.chkAutoCall.Name = "chkAutoCall"
        Me.chkAutoCall.Size = New System.Drawing.Size(223, 31)
        Me.chkAutoCall.TabIndex = 27
        Me.chkAutoCall.TabStop = False
        Me.chkAutoCall.UseVisualStyleBackColor = False
        '
        'cmdSetPanelCID
        '
        Me.cmdSetPanelCID.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetPanelCID.Enabled = False
        Me.cmdSetPanelCID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSetPanelCID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetPanelCID.Location = New System.Drawing.Point(1096, 70)
        Me.cmdSetPanelCID.Name = "cmdSetPanelCID"
        Me.cmdSetPanelCID.Size = New System.Drawing.Size(65, 26)
        Me.cmdSetPanelCID.TabIndex = 0
        Me.cmdSetPanelCID.TabStop = False
        Me.cmdSetPanelCID.Text = "Set CID"
        Me.cmdSetPanelCID.UseVisualStyleBackColor = False
        Me.cmdSetPanelCID.Visible = False
        '
        'chkAntiTailGate
        '
        Me.chkAntiTailGate.BackColor = System.Drawing.Color.Transparent
        Me.chkAntiTailGate.Enabled = False
        Me.chkAntiTailGate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkAntiTailGate.Location = New System.Drawing.Point(710, 235)
        Me.chkAntiTailGate.Name = "chkAntiTailGate"
        Me.chkAntiTailGate.Size = New System.Drawing.Size(124, 22)
        Me.chkAntiTailGate.TabIndex = 28
        Me.chkAntiTailGate.TabStop = False
        Me.chkAntiTailGate.Text = "ATG  (Anti Tail-Gate)"
        Me.chkAntiTailGate.UseVisualStyleBackColor = False
        '
        'chkAltRing
        '
        Me.chkAltRing.BackColor = System.Drawing.Color.Transparent
        Me.chkAltRing.Enabled = False
        Me.chkAltRing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkAltRing.Location = New System.Drawing.Point(710, 260)
        Me.chkAltRing.Name = "chkAltRing"
        Me.chkAltRing.Size = New System.Drawing.Size(129, 22)
        Me.chkAltRing.TabIndex = 29
        Me.chkAltRing.TabStop = False
        Me.chkAltRing.Text = "Alternative Ring Tone"
        Me.chkAltRing.UseVisualStyleBackColor = False
        '
        'chkDIO
        '
        Me.chkDIO.BackColor = System.Drawing.Color.Transparent
        Me.chkDIO.Enabled = False
        Me.chkDIO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkDIO.Location = New System.Drawing.Point(710, 285)
        Me.chkDIO.Name = "chkDIO"
        Me.chkDIO.Size = New System.Drawing.Size(175, 22)
        Me.chkDIO.TabIndex = 30
        Me.chkDIO.TabStop = False
        Me.chkDIO.Text = "Door Is Still Open Alert At Panel"
        Me.chkDIO.UseVisualStyleBackColor = False
        '
        'chkDCNC
        '
        Me.chkDCNC.BackColor = System.Drawing.Color.Transparent
        Me.chkDCNC.Enabled = False
        Me.chkDCNC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkDCNC.Location = New System.Drawing.Point(710, 310)
        Me.chkDCNC.Name = "chkDCNC"
        Me.chkDCNC.Size = New System.Drawing.Size(233, 22)
        Me.chkDCNC.TabIndex = 31
        Me.chkDCNC.TabStop = False
        Me.chkDCNC.Text = "Door Contacts Closed When Door Is Closed"
        Me.chkDCNC.UseVisualStyleBackColor = False
        '
        'chkClearStartLoc
        '
        Me.chkClearStartLoc.BackColor = System.Drawing.Color.Transparent
        Me.chkClearStartLoc.Enabled = False
        Me.chkClearStartLoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkClearStartLoc.Location = New System.Drawing.Point(710, 335)
        Me.chkClearStartLoc.Name = "chkClearStartLoc"
        Me.chkClearStartLoc.Size = New System.Drawing.Size(178, 22)
        Me.chkClearStartLoc.TabIndex = 32
        Me.chkClearStartLoc.TabStop = False
        Me.chkClearStartLoc.Text = "Clear Call At Start Of Lock Cycle"
        Me.chkClearStartLoc.UseVisualStyleBackColor = False
        '
        'chkPhoneOffDefeat
        '
        Me.chkPhoneOffDefeat.BackColor = System.Drawing.Color.Transparent
        Me.chkPhoneOffDefeat.Enabled = False
        Me.chkPhoneOffDefeat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkPhoneOffDefeat.Location = New System.Drawing.Point(710, 360)
        Me.chkPhoneOffDefeat.Name = "chkPhoneOffDefeat"
        Me.chkPhoneOffDefeat.Size = New System.Drawing.Size(211, 22)
        Me.chkPhoneOffDefeat.TabIndex = 33
        Me.chkPhoneOffDefeat.TabStop = False
        Me.chkPhoneOffDefeat.Text = "Defeat Phone Switched Off Information"
        Me.chkPhoneOffDefeat.UseVisualStyleBackColor = False
        '
        'chkAntiSystemHog
        '
        Me.chkAntiSystemHog.BackColor = System.Drawing.Color.Transparent
        Me.chkAntiSystemHog.Enabled = False
        Me.chkAntiSystemHog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkAntiSystemHog.Location = New System.Drawing.Point(710, 385)
        Me.chkAntiSystemHog.Name = "chkAntiSystemHog"
        Me.chkAntiSystemHog.Size = New System.Drawing.Size(223, 22)
        Me.chkAntiSystemHog.TabIndex = 34
        Me.chkAntiSystemHog.TabStop = False
        Me.chkAntiSystemHog.Text = "Anti System Hog  (Multi Door-Panels Only)"
        Me.chkAntiSystemHog.UseVisualStyleBackColor = False
        '
        'chkApartment
        '
        Me.chkApartment.BackColor = System.Drawing.Color.Transparent
        Me.chkApartment.Enabled = False
        Me.chkApartment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkApartment.Location = New System.Drawing.Point(710, 435)
        Me.chkApartment.Name = "chkApartment"
        Me.chkApartment.Size = New System.Drawing.Size(101, 22)
        Me.chkApartment.TabIndex = 35
        Me.chkApartment.TabStop = False
        Me.chkApartment.Text = "Apartment Units"
        Me.chkApartment.UseVisualStyleBackColor = False
        '
        'chkBusy
        '
        Me.chkBusy.BackColor = System.Drawing.Color.Transparent
        Me.chkBusy.Enabled = False
        Me.chkBusy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkBusy.Location = New System.Drawing.Point(710, 459)
        Me.chkBusy.Name = "chkBusy"
        Me.chkBusy.Size = New System.Drawing.Size(200, 17)
        Me.chkBusy.TabIndex = 36
        Me.chkBusy.TabStop = False
        Me.chkBusy.Text = "Display If BUSY Even Before Dialling"
        Me.chkBusy.UseVisualStyleBackColor = False
        '
        'chkLdetectsOff
        '
        Me.chkLdetectsOff.BackColor = System.Drawing.Color.Transparent
        Me.chkLdetectsOff.Enabled = False
        Me.chkLdetectsOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkLdetectsOff.Location = New System.Drawing.Point(710, 479)
        Me.chkLdetectsOff.Name = "chkLdetectsOff"
        Me.chkLdetectsOff.Size = New System.Drawing.Size(155, 17)
        Me.chkLdetectsOff.TabIndex = 37
        Me.chkLdetectsOff.TabStop = False
        Me.chkLdetectsOff.Text = "L  Line Detects Phone OFF"
        Me.chkLdetectsOff.UseVisualStyleBackColor = False
        '
        'cmdClearFunc
        '
        Me.cmdClearFunc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearFunc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdClearFunc.Location = New System.Drawing.Point(9, 328)
        Me.cmdClearFunc.Name = "cmdClearFunc"
        Me.cmdClearFunc.Size = New System.Drawing.Size(77, 62)
        Me.cmdClearFunc.TabIndex = 0
        Me.cmdClearFunc.TabStop = False
        Me.cmdClearFunc.Text = "Clear Function Button Numbers"
        Me.cmdClearFunc.UseVisualStyleBackColor = False
        '
        'lblConfig4
        '
        Me.lblConfig4.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.lblConfig4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfig4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblConfig4.Location = New System.Drawing.Point(474, 265)
        Me.lblConfig4.Name = "lblConfig4"
        Me.lblConfig4.Size = New System.Drawing.Size(156, 26)
        Me.lblConfig4.TabIndex = 0
        Me.lblConfig4.Text = "Panel PTE Lock Release Time (1-120 Secs)"
        Me.lblConfig4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFuncButton0
        '
        Me.lblFuncButton0.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton0.Location = New System.Drawing.Point(120, 24)
        Me.lblFuncButton0.Name = "lblFuncButton0"
        Me.lblFuncButton0.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton0.TabIndex = 0
        Me.lblFuncButton0.Text = "1"
        Me.lblFuncButton0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton1
        '
        Me.lblFuncButton1.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton1.Location = New System.Drawing.Point(120, 49)
        Me.lblFuncButton1.Name = "lblFuncButton1"
        Me.lblFuncButton1.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton1.TabIndex = 0
        Me.lblFuncButton1.Text = "2"
        Me.lblFuncButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton2
        '
        Me.lblFuncButton2.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton2.Location = New System.Drawing.Point(120, 74)
        Me.lblFuncButton2.Name = "lblFuncButton2"
        Me.lblFuncButton2.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton2.TabIndex = 0
        Me.lblFuncButton2.Text = "3"
        Me.lblFuncButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton3
        '
        Me.lblFuncButton3.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton3.Location = New System.Drawing.Point(120, 99)
        Me.lblFuncButton3.Name = "lblFuncButton3"
        Me.lblFuncButton3.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton3.TabIndex = 0
        Me.lblFuncButton3.Text = "4"
        Me.lblFuncButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton4
        '
        Me.lblFuncButton4.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton4.Location = New System.Drawing.Point(120, 124)
        Me.lblFuncButton4.Name = "lblFuncButton4"
        Me.lblFuncButton4.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton4.TabIndex = 0
        Me.lblFuncButton4.Text = "5"
        Me.lblFuncButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton5
        '
        Me.lblFuncButton5.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton5.Location = New System.Drawing.Point(120, 149)
        Me.lblFuncButton5.Name = "lblFuncButton5"
        Me.lblFuncButton5.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton5.TabIndex = 0
        Me.lblFuncButton5.Text = "6"
        Me.lblFuncButton5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton6
        '
        Me.lblFuncButton6.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton6.Location = New System.Drawing.Point(120, 174)
        Me.lblFuncButton6.Name = "lblFuncButton6"
        Me.lblFuncButton6.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton6.TabIndex = 0
        Me.lblFuncButton6.Text = "7"
        Me.lblFuncButton6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton7
        '
        Me.lblFuncButton7.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton7.Location = New System.Drawing.Point(120, 199)
        Me.lblFuncButton7.Name = "lblFuncButton7"
        Me.lblFuncButton7.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton7.TabIndex = 0
        Me.lblFuncButton7.Text = "8"
        Me.lblFuncButton7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton8
        '
        Me.lblFuncButton8.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton8.Location = New System.Drawing.Point(120, 224)
        Me.lblFuncButton8.Name = "lblFuncButton8"
        Me.lblFuncButton8.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton8.TabIndex = 0
        Me.lblFuncButton8.Text = "9"
        Me.lblFuncButton8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton9
        '
        Me.lblFuncButton9.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton9.Location = New System.Drawing.Point(120, 249)
        Me.lblFuncButton9.Name = "lblFuncButton9"
        Me.lblFuncButton9.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton9.TabIndex = 0
        Me.lblFuncButton9.Text = "A"
        Me.lblFuncButton9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton10
        '
        Me.lblFuncButton10.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton10.Location = New System.Drawing.Point(120, 274)
        Me.lblFuncButton10.Name = "lblFuncButton10"
        Me.lblFuncButton10.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton10.TabIndex = 0
        Me.lblFuncButton10.Text = "B"
        Me.lblFuncButton10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton11
        '
        Me.lblFuncButton11.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton11.Location = New System.Drawing.Point(120, 299)
        Me.lblFuncButton11.Name = "lblFuncButton11"
        Me.lblFuncButton11.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton11.TabIndex = 0
        Me.lblFuncButton11.Text = "C"
        Me.lblFuncButton11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton12
        '
        Me.lblFuncButton12.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton12.Location = New System.Drawing.Point(120, 324)
        Me.lblFuncButton12.Name = "lblFuncButton12"
        Me.lblFuncButton12.Size = New System.Drawing.Size(53, 13)
        Me.lblFuncButton12.TabIndex = 0
        Me.lblFuncButton12.Text = "D"
        Me.lblFuncButton12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton13
        '
        Me.lblFuncButton13.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton13.Location = New System.Drawing.Point(95, 350)
        Me.lblFuncButton13.Name = "lblFuncButton13"
        Me.lblFuncButton13.Size = New System.Drawing.Size(78, 13)
        Me.lblFuncButton13.TabIndex = 0
        Me.lblFuncButton13.Text = "STAR"
        Me.lblFuncButton13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuncButton14
        '
        Me.lblFuncButton14.BackColor = System.Drawing.Color.Transparent
        Me.lblFuncButton14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuncButton14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblFuncButton14.Location = New System.Drawing.Point(92, 374)
        Me.lblFuncButton14.Name = "lblFuncButton14"
        Me.lblFuncButton14.Size = New System.Drawing.Size(81, 13)
        Me.lblFuncButton14.TabIndex = 0
        Me.lblFuncButton14.Text = "HASH"
        Me.lblFuncButton14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdGetDataFromPanel1
        '
        Me.cmdGetDataFromPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetDataFromPanel1.Enabled = False
        Me.cmdGetDataFromPanel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdGetDataFromPanel1.Location = New System.Drawing.Point(423, 506)
        Me.cmdGetDataFromPanel1.Name = "cmdGetDataFromPanel1"
        Me.cmdGetDataFromPanel1.Size = New System.Drawing.Size(104, 35)
        Me.cmdGetDataFromPanel1.TabIndex = 0
        Me.cmdGetDataFromPanel1.TabStop = False
        Me.cmdGetDataFromPanel1.Text = "Get CURRENT Data FROM Panel"
        Me.cmdGetDataFromPanel1.UseVisualStyleBackColor = False
        '
        'cmdSendConfig
        '
        Me.cmdSendConfig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSendConfig.Enabled = False
        Me.cmdSendConfig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSendConfig.Location = New System.Drawing.Point(529, 506)
    End Sub

End Class
