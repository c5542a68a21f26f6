Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.txtCommNumber = New System.Windows.Forms.TextBox()
		Me.tmrLogo = New System.Windows.Forms.Timer(Me.components)
		Me.cmdAuto = New System.Windows.Forms.Button()
		Me.cmdOpenComm = New System.Windows.Forms.Button()
		Me.cmdHandShake = New System.Windows.Forms.Button()
		Me.lblCommPortNumber = New System.Windows.Forms.Label()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdMerge = New System.Windows.Forms.Button()
		Me.cmdOpen = New System.Windows.Forms.Button()
		Me.lblOpenMerge = New System.Windows.Forms.Label()
		Me.lblSave = New System.Windows.Forms.Label()
		Me.cmdEnterCIDCode = New System.Windows.Forms.Button()
		Me.txtCIDCode = New System.Windows.Forms.TextBox()
		Me.lblCIDcodeEntry = New System.Windows.Forms.Label()
		Me.cmbCID = New System.Windows.Forms.ComboBox()
		Me.lblCIDCODEs = New System.Windows.Forms.Label()
		Me.lblCIDnumber = New System.Windows.Forms.Label()
		Me.lblFlatNumberingData = New System.Windows.Forms.Label()
		Me.lblConfigurationData = New System.Windows.Forms.Label()
		Me.cmdGetDataFromPanel0 = New System.Windows.Forms.Button()
		Me.cmdSendData = New System.Windows.Forms.Button()
		Me.cmdVerify = New System.Windows.Forms.Button()
		Me.cmdNumberOfEntries = New System.Windows.Forms.Button()
		Me.cmdClear = New System.Windows.Forms.Button()
		Me.cmdPrevious = New System.Windows.Forms.Button()
		Me.cmdNext = New System.Windows.Forms.Button()
		Me.lblInfoWindow = New System.Windows.Forms.Label()
		Me.cmdSearch = New System.Windows.Forms.Button()
		Me.cmdAutoFill = New System.Windows.Forms.Button()
		Me.txtSearch = New System.Windows.Forms.TextBox()
		Me.lblAutoFill = New System.Windows.Forms.Label()
		Me.txtStartNumber = New System.Windows.Forms.TextBox()
		Me.txtEndNumber = New System.Windows.Forms.TextBox()
		Me.txtIncrement = New System.Windows.Forms.TextBox()
		Me.lblStartFill = New System.Windows.Forms.Label()
		Me.lblEndFill = New System.Windows.Forms.Label()
		Me.lblIncrementFill = New System.Windows.Forms.Label()
		Me.txtFlatPort0 = New System.Windows.Forms.TextBox()
		Me.lblFlatPort0 = New System.Windows.Forms.Label()
		Me.lblFlatPort1 = New System.Windows.Forms.Label()
		Me.txtFlatPort1 = New System.Windows.Forms.TextBox()
		Me.txtFlatPort2 = New System.Windows.Forms.TextBox()
		Me.txtFlatPort3 = New System.Windows.Forms.TextBox()
		Me.lblFlatPort2 = New System.Windows.Forms.Label()
		Me.lblFlatPort3 = New System.Windows.Forms.Label()
		Me.txtFlatPort4 = New System.Windows.Forms.TextBox()
		Me.txtFlatPort5 = New System.Windows.Forms.TextBox()
		Me.txtFlatPort6 = New System.Windows.Forms.TextBox()
		Me.txtFlatPort7 = New System.Windows.Forms.TextBox()
		Me.lblFlatPort4 = New System.Windows.Forms.Label()
		Me.lblFlatPort5 = New System.Windows.Forms.Label()
		Me.lblFlatPort6 = New System.Windows.Forms.Label()
		Me.lblFlatPort7 = New System.Windows.Forms.Label()
		Me.lblCB1 = New System.Windows.Forms.Label()
		Me.lblCB2 = New System.Windows.Forms.Label()
		Me.lblPort0 = New System.Windows.Forms.Label()
		Me.lblPort1 = New System.Windows.Forms.Label()
		Me.lblPort2 = New System.Windows.Forms.Label()
		Me.lblPort3 = New System.Windows.Forms.Label()
		Me.lblPort7 = New System.Windows.Forms.Label()
		Me.lblPort6 = New System.Windows.Forms.Label()
		Me.lblPort5 = New System.Windows.Forms.Label()
		Me.lblPort4 = New System.Windows.Forms.Label()
		Me.lblDistribution = New System.Windows.Forms.Label()
		Me.lblDistributionUnit = New System.Windows.Forms.Label()
		Me.lblSwitch0 = New System.Windows.Forms.Label()
		Me.lblSwitch1 = New System.Windows.Forms.Label()
		Me.lblSwitch2 = New System.Windows.Forms.Label()
		Me.lblSwitch3 = New System.Windows.Forms.Label()
		Me.lblSwitch4 = New System.Windows.Forms.Label()
		Me.lblSwitch5 = New System.Windows.Forms.Label()
		Me.lblSwitch6 = New System.Windows.Forms.Label()
		Me.lblSwitch7 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow0 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow1 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow2 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow3 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow4 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow5 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow6 = New System.Windows.Forms.Label()
		Me.lblSwitchShadow7 = New System.Windows.Forms.Label()
		Me.txtConfig3 = New System.Windows.Forms.TextBox()
		Me.lblConfig3 = New System.Windows.Forms.Label()
		Me.txtConfig2 = New System.Windows.Forms.TextBox()
		Me.lblConfig2 = New System.Windows.Forms.Label()
		Me.txtConfig0 = New System.Windows.Forms.TextBox()
		Me.lblConfig0 = New System.Windows.Forms.Label()
		Me.txtConfig1 = New System.Windows.Forms.TextBox()
		Me.lblConfig1 = New System.Windows.Forms.Label()
		Me.txtConfig4 = New System.Windows.Forms.TextBox()
		Me.txtConfig7 = New System.Windows.Forms.TextBox()
		Me.lblConfig7 = New System.Windows.Forms.Label()
		Me.txtConfig6 = New System.Windows.Forms.TextBox()
		Me.lblConfig6 = New System.Windows.Forms.Label()
		Me.txtTrans = New System.Windows.Forms.TextBox()
		Me.lblTrans = New System.Windows.Forms.Label()
		Me.chkUseOffRestAsTransferSwitch = New System.Windows.Forms.CheckBox()
		Me.txtConfig5 = New System.Windows.Forms.TextBox()
		Me.lblConfig5 = New System.Windows.Forms.Label()
		Me.txtAlpha = New System.Windows.Forms.TextBox()
		Me.lblAlpha = New System.Windows.Forms.Label()
		Me.chkAlphaStepThru = New System.Windows.Forms.CheckBox()
		Me.chkAutoCall = New System.Windows.Forms.CheckBox()
		Me.cmdSetPanelCID = New System.Windows.Forms.Button()
		Me.chkAntiTailGate = New System.Windows.Forms.CheckBox()
		Me.chkAltRing = New System.Windows.Forms.CheckBox()
		Me.chkDIO = New System.Windows.Forms.CheckBox()
		Me.chkDCNC = New System.Windows.Forms.CheckBox()
		Me.chkClearStartLoc = New System.Windows.Forms.CheckBox()
		Me.chkPhoneOffDefeat = New System.Windows.Forms.CheckBox()
		Me.chkAntiSystemHog = New System.Windows.Forms.CheckBox()
		Me.chkApartment = New System.Windows.Forms.CheckBox()
		Me.chkBusy = New System.Windows.Forms.CheckBox()
		Me.chkLdetectsOff = New System.Windows.Forms.CheckBox()
		Me.cmdClearFunc = New System.Windows.Forms.Button()
		Me.lblConfig4 = New System.Windows.Forms.Label()
		Me.lblFuncButton0 = New System.Windows.Forms.Label()
		Me.lblFuncButton1 = New System.Windows.Forms.Label()
		Me.lblFuncButton2 = New System.Windows.Forms.Label()
		Me.lblFuncButton3 = New System.Windows.Forms.Label()
		Me.lblFuncButton4 = New System.Windows.Forms.Label()
		Me.lblFuncButton5 = New System.Windows.Forms.Label()
		Me.lblFuncButton6 = New System.Windows.Forms.Label()
		Me.lblFuncButton7 = New System.Windows.Forms.Label()
		Me.lblFuncButton8 = New System.Windows.Forms.Label()
		Me.lblFuncButton9 = New System.Windows.Forms.Label()
		Me.lblFuncButton10 = New System.Windows.Forms.Label()
		Me.lblFuncButton11 = New System.Windows.Forms.Label()
		Me.lblFuncButton12 = New System.Windows.Forms.Label()
		Me.lblFuncButton13 = New System.Windows.Forms.Label()
		Me.lblFuncButton14 = New System.Windows.Forms.Label()
		Me.cmdGetDataFromPanel1 = New System.Windows.Forms.Button()
		Me.cmdSendConfig = New System.Windows.Forms.Button()
		Me.cmdNotes = New System.Windows.Forms.Button()
		Me.cmdDefault = New System.Windows.Forms.Button()
		Me.dlgOPEN = New System.Windows.Forms.OpenFileDialog()
		Me.dlgSAVE = New System.Windows.Forms.SaveFileDialog()
		Me.lblFileName = New System.Windows.Forms.Label()
		Me.lblFunctionalHeader = New System.Windows.Forms.Label()
		Me.colorCONTROLS = New System.Windows.Forms.Label()
		Me.colorSENDDATA = New System.Windows.Forms.Label()
		Me.colorGETDATA = New System.Windows.Forms.Label()
		Me.colorCANCEL = New System.Windows.Forms.Label()
		Me.colorTEXTDISABLED = New System.Windows.Forms.Label()
		Me.colorWHITE = New System.Windows.Forms.Label()
		Me.colorBLACK = New System.Windows.Forms.Label()
		Me.colorRED = New System.Windows.Forms.Label()
		Me.tmrAuto = New System.Windows.Forms.Timer(Me.components)
		Me.tmrHandShake = New System.Windows.Forms.Timer(Me.components)
		Me.colorTEXTBACKCOLOR = New System.Windows.Forms.Label()
		Me.lblInfoSection = New System.Windows.Forms.Label()
		Me.lstCIDencryptedcodes = New System.Windows.Forms.ListBox()
		Me.lblSaveSection = New System.Windows.Forms.Label()
		Me.lblCommPortSection = New System.Windows.Forms.Label()
		Me.lblCidSection = New System.Windows.Forms.Label()
		Me.colorSETDEFAULT = New System.Windows.Forms.Label()
		Me.colorSENDCONFIG = New System.Windows.Forms.Label()
		Me.tmrGetData = New System.Windows.Forms.Timer(Me.components)
		Me.tmrSendData = New System.Windows.Forms.Timer(Me.components)
		Me.tmrPrevious = New System.Windows.Forms.Timer(Me.components)
		Me.tmrNext = New System.Windows.Forms.Timer(Me.components)
		Me.colorPALE_AQUA = New System.Windows.Forms.Label()
		Me.tmrKeyBlankChip = New System.Windows.Forms.Timer(Me.components)
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.lblBlocked = New System.Windows.Forms.Label()
		Me.pnlDoorPanelType = New System.Windows.Forms.Panel()
		Me.lblSetDoorPanelType = New System.Windows.Forms.Label()
		Me.radFunctional = New System.Windows.Forms.RadioButton()
		Me.radDigital = New System.Windows.Forms.RadioButton()
		Me.lblDemoMode = New System.Windows.Forms.Label()
		Me.lblDemoRestriction = New System.Windows.Forms.Label()
		Me.tmrFlashDemoRestriction = New System.Windows.Forms.Timer(Me.components)
		Me.lblDrateria = New System.Windows.Forms.Label()
		Me.tmrTimeOfYear = New System.Windows.Forms.Timer(Me.components)
		Me.colorSTANDARD_FUNCTIONAL = New System.Windows.Forms.Label()
		Me.colorSTEP_THRU_FUNCTIONAL_TYPE = New System.Windows.Forms.Label()
		Me.color_PANEL_HAS_DISPLAY = New System.Windows.Forms.Label()
		Me.color_PANEL_HAS_NO_DISPLAY = New System.Windows.Forms.Label()
		Me.colorNOTES = New System.Windows.Forms.Label()
		Me.txtDistributionLocation = New System.Windows.Forms.TextBox()
		Me.lblDistributionLocation = New System.Windows.Forms.Label()
		Me.pnlCodesSection = New System.Windows.Forms.Panel()
		Me.lblTradeCodeInlay = New System.Windows.Forms.Label()
		Me.lbl24CodeInlay = New System.Windows.Forms.Label()
		Me.lblCODES = New System.Windows.Forms.Label()
		Me.txtEntryCode5 = New System.Windows.Forms.TextBox()
		Me.txtEntryCode4 = New System.Windows.Forms.TextBox()
		Me.txtEntryCode3 = New System.Windows.Forms.TextBox()
		Me.txtEntryCode2 = New System.Windows.Forms.TextBox()
		Me.txtEntryCode1 = New System.Windows.Forms.TextBox()
		Me.txtEntryCode0 = New System.Windows.Forms.TextBox()
		Me.lblTradesCodes = New System.Windows.Forms.Label()
		Me.lblCode5 = New System.Windows.Forms.Label()
		Me.lblCode4 = New System.Windows.Forms.Label()
		Me.lblCode3 = New System.Windows.Forms.Label()
		Me.lblCode2 = New System.Windows.Forms.Label()
		Me.lblCode1 = New System.Windows.Forms.Label()
		Me.lblCode0 = New System.Windows.Forms.Label()
		Me.lblCodedEntry = New System.Windows.Forms.Label()
		Me.lblCodeInstructions2 = New System.Windows.Forms.Label()
		Me.lblCodeInstructions1 = New System.Windows.Forms.Label()
		Me.lblHowToUse = New System.Windows.Forms.Label()
		Me.pic24CodeSection = New System.Windows.Forms.PictureBox()
		Me.PictureBox8 = New System.Windows.Forms.PictureBox()
		Me.pnlFunctionalSection = New System.Windows.Forms.Panel()
		Me.pnlDoorPanelHasDisplaySurround = New System.Windows.Forms.Panel()
		Me.radPanelNoDisplay = New System.Windows.Forms.RadioButton()
		Me.radPanelHasDisplay = New System.Windows.Forms.RadioButton()
		Me.pnlShowFuctionalNumbers = New System.Windows.Forms.Panel()
		Me.chkFuncNumbersDisplayed = New System.Windows.Forms.CheckBox()
		Me.pnlFunctionalType = New System.Windows.Forms.Panel()
		Me.radDialStepThru = New System.Windows.Forms.RadioButton()
		Me.lblFunctionalType = New System.Windows.Forms.Label()
		Me.radStandardFunctional = New System.Windows.Forms.RadioButton()
		Me.txtFunc13 = New System.Windows.Forms.TextBox()
		Me.txtFunc12 = New System.Windows.Forms.TextBox()
		Me.txtFunc11 = New System.Windows.Forms.TextBox()
		Me.txtFunc10 = New System.Windows.Forms.TextBox()
		Me.txtFunc9 = New System.Windows.Forms.TextBox()
		Me.txtFunc8 = New System.Windows.Forms.TextBox()
		Me.txtFunc7 = New System.Windows.Forms.TextBox()
		Me.txtFunc6 = New System.Windows.Forms.TextBox()
		Me.txtFunc5 = New System.Windows.Forms.TextBox()
		Me.txtFunc4 = New System.Windows.Forms.TextBox()
		Me.txtFunc3 = New System.Windows.Forms.TextBox()
		Me.txtFunc2 = New System.Windows.Forms.TextBox()
		Me.txtFunc1 = New System.Windows.Forms.TextBox()
		Me.txtFunc0 = New System.Windows.Forms.TextBox()
		Me.txtFunc14 = New System.Windows.Forms.TextBox()
		Me.colorTEXTFORECOLOR = New System.Windows.Forms.Label()
		Me.tmrAnimateHandshake = New System.Windows.Forms.Timer(Me.components)
		Me.lblRecomend3 = New System.Windows.Forms.Label()
		Me.lblRecomend2 = New System.Windows.Forms.Label()
		Me.lblRecomend0 = New System.Windows.Forms.Label()
		Me.lblRecomend1 = New System.Windows.Forms.Label()
		Me.lblRecomend4 = New System.Windows.Forms.Label()
		Me.lblRecomend6 = New System.Windows.Forms.Label()
		Me.lblRecomend5 = New System.Windows.Forms.Label()
		Me.tmrNotesExist = New System.Windows.Forms.Timer(Me.components)
		Me.colorBRIGHTYELLOW = New System.Windows.Forms.Label()
		Me.MarkerTopLeft = New System.Windows.Forms.Label()
		Me.chkSingleButton = New System.Windows.Forms.CheckBox()
		Me.tmrSingleButton = New System.Windows.Forms.Timer(Me.components)
		Me.lblSingleButton = New System.Windows.Forms.Label()
		Me.colorOPTIONSa = New System.Windows.Forms.Label()
		Me.colorDARKRED = New System.Windows.Forms.Label()
		Me.lblAutoOpenSearching = New System.Windows.Forms.Label()
		Me.lblSingleNumberEntryPrompt = New System.Windows.Forms.Label()
		Me.tmrCancelGoToEndOfText = New System.Windows.Forms.Timer(Me.components)
		Me.tmrAutosize = New System.Windows.Forms.Timer(Me.components)
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.picXmas = New System.Windows.Forms.PictureBox()
		Me.picHalloween = New System.Windows.Forms.PictureBox()
		Me.picHandshake2 = New System.Windows.Forms.PictureBox()
		Me.picHandshake1 = New System.Windows.Forms.PictureBox()
		Me.picShowHandshake = New System.Windows.Forms.PictureBox()
		Me.picCompanyLogoForPrinting = New System.Windows.Forms.PictureBox()
		Me.picCompanyLogoStore = New System.Windows.Forms.PictureBox()
		Me.picDrateria = New System.Windows.Forms.PictureBox()
		Me.picShowCartoon = New System.Windows.Forms.PictureBox()
		Me.PictureBox7 = New System.Windows.Forms.PictureBox()
		Me.PictureBox6 = New System.Windows.Forms.PictureBox()
		Me.PictureBox5 = New System.Windows.Forms.PictureBox()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.PictureBox0 = New System.Windows.Forms.PictureBox()
		Me.picBinarySwitches = New System.Windows.Forms.PictureBox()
		Me.picTopSection = New System.Windows.Forms.PictureBox()
		Me.picSearchSection = New System.Windows.Forms.PictureBox()
		Me.picAutoFillSection = New System.Windows.Forms.PictureBox()
		Me.picPortSection = New System.Windows.Forms.PictureBox()
		Me.picFlatSection = New System.Windows.Forms.PictureBox()
		Me.picConfigSection = New System.Windows.Forms.PictureBox()
		Me.picSizeRatio = New System.Windows.Forms.PictureBox()
		Me.bar1 = New System.Windows.Forms.ProgressBar()
		Me.tmrShowProgressBar1 = New System.Windows.Forms.Timer(Me.components)
		Me.lblProgressBar1 = New System.Windows.Forms.Label()
		Me.pnlTradesDivertBox = New System.Windows.Forms.Panel()
		Me.txtTradesDivertNumber = New System.Windows.Forms.TextBox()
		Me.lblTradesDivertNumber = New System.Windows.Forms.Label()
		Me.lblProtocol = New System.Windows.Forms.Label()
		Me.tmrSendHandshake = New System.Windows.Forms.Timer(Me.components)
		Me.tmrGetDataHandshake = New System.Windows.Forms.Timer(Me.components)
		Me.pnlDoorPanelType.SuspendLayout()
		Me.pnlCodesSection.SuspendLayout()
		CType(Me.pic24CodeSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlFunctionalSection.SuspendLayout()
		Me.pnlDoorPanelHasDisplaySurround.SuspendLayout()
		Me.pnlShowFuctionalNumbers.SuspendLayout()
		Me.pnlFunctionalType.SuspendLayout()
		CType(Me.picXmas, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picHalloween, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picHandshake2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picHandshake1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picShowHandshake, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picCompanyLogoForPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picCompanyLogoStore, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picDrateria, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picShowCartoon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picBinarySwitches, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picTopSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picSearchSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picAutoFillSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picPortSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picFlatSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picConfigSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picSizeRatio, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlTradesDivertBox.SuspendLayout()
		Me.SuspendLayout()
		'txtCommNumber
		Me.txtCommNumber.BackColor = System.Drawing.Color.White
		Me.txtCommNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtCommNumber.Enabled = false
		Me.txtCommNumber.ForeColor = System.Drawing.Color.Black
		Me.txtCommNumber.Location = New System.Drawing.Point(601, 42)
		Me.txtCommNumber.Multiline = true
		Me.txtCommNumber.Name = "txtCommNumber"
		Me.txtCommNumber.Size = New System.Drawing.Size(100, 23)
		Me.txtCommNumber.TabIndex = 1
		'tmrLogo
		Me.tmrLogo.Enabled = true
		Me.tmrLogo.Interval = 75
		'cmdAuto
		Me.cmdAuto.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAuto.Enabled = false
		Me.cmdAuto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAuto.Location = New System.Drawing.Point(710, 12)
		Me.cmdAuto.Name = "cmdAuto"
		Me.cmdAuto.Size = New System.Drawing.Size(105, 36)
		Me.cmdAuto.TabIndex = 0
		Me.cmdAuto.TabStop = false
		Me.cmdAuto.Text = "Auto Open Comm"
		Me.cmdAuto.UseVisualStyleBackColor = false
		'cmdOpenComm
		Me.cmdOpenComm.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOpenComm.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOpenComm.Location = New System.Drawing.Point(710, 49)
		Me.cmdOpenComm.Name = "cmdOpenComm"
		Me.cmdOpenComm.Size = New System.Drawing.Size(105, 36)
		Me.cmdOpenComm.TabIndex = 0
		Me.cmdOpenComm.TabStop = false
		Me.cmdOpenComm.Text = "Manual Open Comm"
		Me.cmdOpenComm.UseVisualStyleBackColor = false
		'cmdHandShake
		Me.cmdHandShake.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHandShake.Enabled = false
		Me.cmdHandShake.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdHandShake.Location = New System.Drawing.Point(502, 17)
		Me.cmdHandShake.Name = "cmdHandShake"
		Me.cmdHandShake.Size = New System.Drawing.Size(89, 63)
		Me.cmdHandShake.TabIndex = 0
		Me.cmdHandShake.TabStop = false
		Me.cmdHandShake.Text = "Test Comms"
		Me.cmdHandShake.UseVisualStyleBackColor = false
		'lblCommPortNumber
		Me.lblCommPortNumber.AutoSize = true
		Me.lblCommPortNumber.BackColor = System.Drawing.Color.DarkKhaki
		Me.lblCommPortNumber.ForeColor = System.Drawing.Color.Black
		Me.lblCommPortNumber.Location = New System.Drawing.Point(602, 26)
		Me.lblCommPortNumber.Name = "lblCommPortNumber"
		Me.lblCommPortNumber.Size = New System.Drawing.Size(98, 13)
		Me.lblCommPortNumber.TabIndex = 0
		Me.lblCommPortNumber.Text = "Comm Port Number"
		'cmdSave
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Enabled = false
		Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSave.Location = New System.Drawing.Point(313, 25)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(80, 57)
		Me.cmdSave.TabIndex = 0
		Me.cmdSave.TabStop = false
		Me.cmdSave.Text = "Save File"
		Me.cmdSave.UseVisualStyleBackColor = false
		'cmdMerge
		Me.cmdMerge.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMerge.Enabled = false
		Me.cmdMerge.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdMerge.Location = New System.Drawing.Point(213, 25)
		Me.cmdMerge.Name = "cmdMerge"
		Me.cmdMerge.Size = New System.Drawing.Size(80, 57)
		Me.cmdMerge.TabIndex = 0
		Me.cmdMerge.TabStop = false
		Me.cmdMerge.Text = "Merge Flat Numbering Data"
		Me.cmdMerge.UseVisualStyleBackColor = false
		'cmdOpen
		Me.cmdOpen.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOpen.Enabled = false
		Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOpen.Location = New System.Drawing.Point(125, 25)
		Me.cmdOpen.Name = "cmdOpen"
		Me.cmdOpen.Size = New System.Drawing.Size(80, 57)
		Me.cmdOpen.TabIndex = 0
		Me.cmdOpen.TabStop = false
		Me.cmdOpen.Text = "Open File"
		Me.cmdOpen.UseVisualStyleBackColor = false
		'lblOpenMerge
		Me.lblOpenMerge.AutoSize = true
		Me.lblOpenMerge.BackColor = System.Drawing.Color.DarkKhaki
		Me.lblOpenMerge.ForeColor = System.Drawing.Color.Black
		Me.lblOpenMerge.Location = New System.Drawing.Point(176, 11)
		Me.lblOpenMerge.Name = "lblOpenMerge"
		Me.lblOpenMerge.Size = New System.Drawing.Size(74, 13)
		Me.lblOpenMerge.TabIndex = 0
		Me.lblOpenMerge.Text = "Open / Merge"
		'lblSave
		Me.lblSave.AutoSize = true
		Me.lblSave.BackColor = System.Drawing.Color.DarkKhaki
		Me.lblSave.ForeColor = System.Drawing.Color.Black
		Me.lblSave.Location = New System.Drawing.Point(336, 11)
		Me.lblSave.Name = "lblSave"
		Me.lblSave.Size = New System.Drawing.Size(32, 13)
		Me.lblSave.TabIndex = 0
		Me.lblSave.Text = "Save"
		'cmdEnterCIDCode
		Me.cmdEnterCIDCode.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnterCIDCode.Enabled = false
		Me.cmdEnterCIDCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdEnterCIDCode.Location = New System.Drawing.Point(1001, 25)
		Me.cmdEnterCIDCode.Name = "cmdEnterCIDCode"
		Me.cmdEnterCIDCode.Size = New System.Drawing.Size(69, 26)
		Me.cmdEnterCIDCode.TabIndex = 0
		Me.cmdEnterCIDCode.TabStop = false
		Me.cmdEnterCIDCode.Text = "Enter Code"
		Me.cmdEnterCIDCode.UseVisualStyleBackColor = false
		'txtCIDCode
		Me.txtCIDCode.BackColor = System.Drawing.Color.White
		Me.txtCIDCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtCIDCode.Enabled = false
		Me.txtCIDCode.ForeColor = System.Drawing.Color.Black
		Me.txtCIDCode.Location = New System.Drawing.Point(921, 27)
		Me.txtCIDCode.MaxLength = 50
		Me.txtCIDCode.Multiline = true
		Me.txtCIDCode.Name = "txtCIDCode"
		Me.txtCIDCode.Size = New System.Drawing.Size(74, 23)
		Me.txtCIDCode.TabIndex = 64
		'lblCIDcodeEntry
		Me.lblCIDcodeEntry.AutoSize = true
		Me.lblCIDcodeEntry.BackColor = System.Drawing.Color.DarkKhaki
		Me.lblCIDcodeEntry.ForeColor = System.Drawing.Color.Black
		Me.lblCIDcodeEntry.Location = New System.Drawing.Point(943, 13)
		Me.lblCIDcodeEntry.Name = "lblCIDcodeEntry"
		Me.lblCIDcodeEntry.Size = New System.Drawing.Size(32, 13)
		Me.lblCIDcodeEntry.TabIndex = 0
		Me.lblCIDcodeEntry.Text = "Code"
		'cmbCID
		Me.cmbCID.BackColor = System.Drawing.SystemColors.Control
		Me.cmbCID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCID.Enabled = false
		Me.cmbCID.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmbCID.FormattingEnabled = true
		Me.cmbCID.Location = New System.Drawing.Point(979, 60)
		Me.cmbCID.Name = "cmbCID"
		Me.cmbCID.Size = New System.Drawing.Size(56, 22)
		Me.cmbCID.Sorted = true
		Me.cmbCID.TabIndex = 0
		Me.cmbCID.TabStop = false
		'lblCIDCODEs
		Me.lblCIDCODEs.AutoSize = true
		Me.lblCIDCODEs.BackColor = System.Drawing.Color.DarkKhaki
		Me.lblCIDCODEs.ForeColor = System.Drawing.Color.Black
		Me.lblCIDCODEs.Location = New System.Drawing.Point(926, 65)
		Me.lblCIDCODEs.Name = "lblCIDCODEs"
		Me.lblCIDCODEs.Size = New System.Drawing.Size(53, 13)
		Me.lblCIDCODEs.TabIndex = 0
		Me.lblCIDCODEs.Text = "CID Code"
		'lblCIDnumber
		Me.lblCIDnumber.AutoSize = true
		Me.lblCIDnumber.BackColor = System.Drawing.Color.DarkKhaki
		Me.lblCIDnumber.ForeColor = System.Drawing.Color.Black
		Me.lblCIDnumber.Location = New System.Drawing.Point(1035, 64)
		Me.lblCIDnumber.Name = "lblCIDnumber"
		Me.lblCIDnumber.Size = New System.Drawing.Size(19, 13)
		Me.lblCIDnumber.TabIndex = 0
		Me.lblCIDnumber.Text = "(0)"
		'lblFlatNumberingData
		Me.lblFlatNumberingData.AutoSize = true
		Me.lblFlatNumberingData.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatNumberingData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatNumberingData.ForeColor = System.Drawing.Color.White
		Me.lblFlatNumberingData.Location = New System.Drawing.Point(61, 116)
		Me.lblFlatNumberingData.Name = "lblFlatNumberingData"
		Me.lblFlatNumberingData.Size = New System.Drawing.Size(175, 20)
		Me.lblFlatNumberingData.TabIndex = 0
		Me.lblFlatNumberingData.Text = "Flat Numbering Data"
		'lblConfigurationData
		Me.lblConfigurationData.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(50,Byte),Integer), CType(CType(10,Byte),Integer))
		Me.lblConfigurationData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblConfigurationData.ForeColor = System.Drawing.Color.White
		Me.lblConfigurationData.Location = New System.Drawing.Point(420, 116)
		Me.lblConfigurationData.Name = "lblConfigurationData"
		Me.lblConfigurationData.Size = New System.Drawing.Size(523, 20)
		Me.lblConfigurationData.TabIndex = 0
		Me.lblConfigurationData.Text = "Configuration Data"
		Me.lblConfigurationData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'cmdGetDataFromPanel0
		Me.cmdGetDataFromPanel0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetDataFromPanel0.Enabled = false
		Me.cmdGetDataFromPanel0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdGetDataFromPanel0.Location = New System.Drawing.Point(295, 117)
		Me.cmdGetDataFromPanel0.Name = "cmdGetDataFromPanel0"
		Me.cmdGetDataFromPanel0.Size = New System.Drawing.Size(104, 35)
		Me.cmdGetDataFromPanel0.TabIndex = 0
		Me.cmdGetDataFromPanel0.TabStop = false
		Me.cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel"
		Me.cmdGetDataFromPanel0.UseVisualStyleBackColor = false
		'cmdSendData
		Me.cmdSendData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSendData.Enabled = false
		Me.cmdSendData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSendData.Location = New System.Drawing.Point(295, 156)
		Me.cmdSendData.Name = "cmdSendData"
		Me.cmdSendData.Size = New System.Drawing.Size(104, 35)
		Me.cmdSendData.TabIndex = 0
		Me.cmdSendData.TabStop = false
		Me.cmdSendData.Text = "Send ALL Data TO Panel"
		Me.cmdSendData.UseVisualStyleBackColor = false
		'cmdVerify
		Me.cmdVerify.BackColor = System.Drawing.SystemColors.Control
		Me.cmdVerify.Enabled = false
		Me.cmdVerify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdVerify.Location = New System.Drawing.Point(295, 195)
		Me.cmdVerify.Name = "cmdVerify"
		Me.cmdVerify.Size = New System.Drawing.Size(104, 35)
		Me.cmdVerify.TabIndex = 0
		Me.cmdVerify.TabStop = false
		Me.cmdVerify.Text = "Verify"
		Me.cmdVerify.UseVisualStyleBackColor = false
		'cmdNumberOfEntries
		Me.cmdNumberOfEntries.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNumberOfEntries.Enabled = false
		Me.cmdNumberOfEntries.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdNumberOfEntries.Location = New System.Drawing.Point(295, 234)
		Me.cmdNumberOfEntries.Name = "cmdNumberOfEntries"
		Me.cmdNumberOfEntries.Size = New System.Drawing.Size(104, 35)
		Me.cmdNumberOfEntries.TabIndex = 0
		Me.cmdNumberOfEntries.TabStop = false
		Me.cmdNumberOfEntries.Text = "Show Number Of Flat Entries"
		Me.cmdNumberOfEntries.UseVisualStyleBackColor = false
		'cmdClear
		Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClear.Enabled = false
		Me.cmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdClear.Location = New System.Drawing.Point(295, 273)
		Me.cmdClear.Name = "cmdClear"
		Me.cmdClear.Size = New System.Drawing.Size(104, 35)
		Me.cmdClear.TabIndex = 0
		Me.cmdClear.TabStop = false
		Me.cmdClear.Text = "Clear ALL Flat/Location Data"
		Me.cmdClear.UseVisualStyleBackColor = false
		'cmdPrevious
		Me.cmdPrevious.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrevious.Enabled = false
		Me.cmdPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdPrevious.Location = New System.Drawing.Point(40, 403)
		Me.cmdPrevious.Name = "cmdPrevious"
		Me.cmdPrevious.Size = New System.Drawing.Size(85, 33)
		Me.cmdPrevious.TabIndex = 0
		Me.cmdPrevious.TabStop = false
		Me.cmdPrevious.Text = "Previous Unit"
		Me.cmdPrevious.UseVisualStyleBackColor = false
		'cmdNext
		Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNext.Enabled = false
		Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdNext.Location = New System.Drawing.Point(131, 403)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(85, 33)
		Me.cmdNext.TabIndex = 0
		Me.cmdNext.TabStop = false
		Me.cmdNext.Text = "Next Unit"
		Me.cmdNext.UseVisualStyleBackColor = false
		'lblInfoWindow
		Me.lblInfoWindow.BackColor = System.Drawing.Color.Black
		Me.lblInfoWindow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblInfoWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblInfoWindow.ForeColor = System.Drawing.Color.Yellow
		Me.lblInfoWindow.Location = New System.Drawing.Point(11, 464)
		Me.lblInfoWindow.Name = "lblInfoWindow"
		Me.lblInfoWindow.Size = New System.Drawing.Size(388, 73)
		Me.lblInfoWindow.TabIndex = 0
		'cmdSearch
		Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSearch.Enabled = false
		Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSearch.Location = New System.Drawing.Point(231, 409)
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.Size = New System.Drawing.Size(49, 23)
		Me.cmdSearch.TabIndex = 0
		Me.cmdSearch.TabStop = false
		Me.cmdSearch.Text = "Search"
		Me.cmdSearch.UseVisualStyleBackColor = false
		'cmdAutoFill
		Me.cmdAutoFill.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAutoFill.Enabled = false
		Me.cmdAutoFill.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAutoFill.Location = New System.Drawing.Point(299, 407)
		Me.cmdAutoFill.Name = "cmdAutoFill"
		Me.cmdAutoFill.Size = New System.Drawing.Size(95, 25)
		Me.cmdAutoFill.TabIndex = 0
		Me.cmdAutoFill.TabStop = false
		Me.cmdAutoFill.Text = "Auto Fill"
		Me.cmdAutoFill.UseVisualStyleBackColor = false
		'txtSearch
		Me.txtSearch.BackColor = System.Drawing.Color.White
		Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSearch.Enabled = false
		Me.txtSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtSearch.ForeColor = System.Drawing.Color.Black
		Me.txtSearch.Location = New System.Drawing.Point(236, 379)
		Me.txtSearch.MaxLength = 4
		Me.txtSearch.Multiline = true
		Me.txtSearch.Name = "txtSearch"
		Me.txtSearch.Size = New System.Drawing.Size(41, 23)
		Me.txtSearch.TabIndex = 14
		Me.txtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'lblAutoFill
		Me.lblAutoFill.AutoSize = true
		Me.lblAutoFill.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblAutoFill.ForeColor = System.Drawing.Color.White
		Me.lblAutoFill.Location = New System.Drawing.Point(320, 315)
		Me.lblAutoFill.Name = "lblAutoFill"
		Me.lblAutoFill.Size = New System.Drawing.Size(53, 13)
		Me.lblAutoFill.TabIndex = 0
		Me.lblAutoFill.Text = "Auto Fill"
		'txtStartNumber
		Me.txtStartNumber.BackColor = System.Drawing.Color.White
		Me.txtStartNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtStartNumber.Enabled = false
		Me.txtStartNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtStartNumber.ForeColor = System.Drawing.Color.Black
		Me.txtStartNumber.Location = New System.Drawing.Point(353, 331)
		Me.txtStartNumber.MaxLength = 4
		Me.txtStartNumber.Multiline = true
		Me.txtStartNumber.Name = "txtStartNumber"
		Me.txtStartNumber.Size = New System.Drawing.Size(41, 23)
		Me.txtStartNumber.TabIndex = 11
		Me.txtStartNumber.Text = "1"
		Me.txtStartNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtEndNumber
		Me.txtEndNumber.BackColor = System.Drawing.Color.White
		Me.txtEndNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtEndNumber.Enabled = false
		Me.txtEndNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtEndNumber.ForeColor = System.Drawing.Color.Black
		Me.txtEndNumber.Location = New System.Drawing.Point(353, 356)
		Me.txtEndNumber.MaxLength = 4
		Me.txtEndNumber.Multiline = true
		Me.txtEndNumber.Name = "txtEndNumber"
		Me.txtEndNumber.Size = New System.Drawing.Size(41, 23)
		Me.txtEndNumber.TabIndex = 12
		Me.txtEndNumber.Text = "1"
		Me.txtEndNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtIncrement
		Me.txtIncrement.BackColor = System.Drawing.Color.White
		Me.txtIncrement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtIncrement.Enabled = false
		Me.txtIncrement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtIncrement.ForeColor = System.Drawing.Color.Black
		Me.txtIncrement.Location = New System.Drawing.Point(353, 381)
		Me.txtIncrement.MaxLength = 4
		Me.txtIncrement.Multiline = true
		Me.txtIncrement.Name = "txtIncrement"
		Me.txtIncrement.Size = New System.Drawing.Size(41, 23)
		Me.txtIncrement.TabIndex = 13
		Me.txtIncrement.Text = "1"
		Me.txtIncrement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'lblStartFill
		Me.lblStartFill.AutoSize = true
		Me.lblStartFill.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblStartFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblStartFill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblStartFill.Location = New System.Drawing.Point(324, 334)
		Me.lblStartFill.Name = "lblStartFill"
		Me.lblStartFill.Size = New System.Drawing.Size(29, 13)
		Me.lblStartFill.TabIndex = 0
		Me.lblStartFill.Text = "Start"
		'lblEndFill
		Me.lblEndFill.AutoSize = true
		Me.lblEndFill.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblEndFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblEndFill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblEndFill.Location = New System.Drawing.Point(327, 360)
		Me.lblEndFill.Name = "lblEndFill"
		Me.lblEndFill.Size = New System.Drawing.Size(26, 13)
		Me.lblEndFill.TabIndex = 0
		Me.lblEndFill.Text = "End"
		'lblIncrementFill
		Me.lblIncrementFill.AutoSize = true
		Me.lblIncrementFill.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblIncrementFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblIncrementFill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblIncrementFill.Location = New System.Drawing.Point(299, 384)
		Me.lblIncrementFill.Name = "lblIncrementFill"
		Me.lblIncrementFill.Size = New System.Drawing.Size(54, 13)
		Me.lblIncrementFill.TabIndex = 0
		Me.lblIncrementFill.Text = "Increment"
		'txtFlatPort0
		Me.txtFlatPort0.BackColor = System.Drawing.Color.White
		Me.txtFlatPort0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort0.Enabled = false
		Me.txtFlatPort0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort0.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort0.Location = New System.Drawing.Point(62, 160)
		Me.txtFlatPort0.MaxLength = 4
		Me.txtFlatPort0.Multiline = true
		Me.txtFlatPort0.Name = "txtFlatPort0"
		Me.txtFlatPort0.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort0.TabIndex = 2
		Me.txtFlatPort0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'lblFlatPort0
		Me.lblFlatPort0.AutoSize = true
		Me.lblFlatPort0.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort0.Location = New System.Drawing.Point(14, 162)
		Me.lblFlatPort0.Name = "lblFlatPort0"
		Me.lblFlatPort0.Size = New System.Drawing.Size(48, 16)
		Me.lblFlatPort0.TabIndex = 0
		Me.lblFlatPort0.Text = "Port 1"
		'lblFlatPort1
		Me.lblFlatPort1.AutoSize = true
		Me.lblFlatPort1.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort1.Location = New System.Drawing.Point(14, 187)
		Me.lblFlatPort1.Name = "lblFlatPort1"
		Me.lblFlatPort1.Size = New System.Drawing.Size(48, 16)
		Me.lblFlatPort1.TabIndex = 0
		Me.lblFlatPort1.Text = "Port 2"
		'txtFlatPort1
		Me.txtFlatPort1.BackColor = System.Drawing.Color.White
		Me.txtFlatPort1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort1.Enabled = false
		Me.txtFlatPort1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort1.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort1.Location = New System.Drawing.Point(62, 185)
		Me.txtFlatPort1.MaxLength = 4
		Me.txtFlatPort1.Multiline = true
		Me.txtFlatPort1.Name = "txtFlatPort1"
		Me.txtFlatPort1.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort1.TabIndex = 3
		Me.txtFlatPort1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtFlatPort2
		Me.txtFlatPort2.BackColor = System.Drawing.Color.White
		Me.txtFlatPort2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort2.Enabled = false
		Me.txtFlatPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort2.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort2.Location = New System.Drawing.Point(62, 210)
		Me.txtFlatPort2.MaxLength = 4
		Me.txtFlatPort2.Multiline = true
		Me.txtFlatPort2.Name = "txtFlatPort2"
		Me.txtFlatPort2.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort2.TabIndex = 4
		Me.txtFlatPort2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtFlatPort3
		Me.txtFlatPort3.BackColor = System.Drawing.Color.White
		Me.txtFlatPort3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort3.Enabled = false
		Me.txtFlatPort3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort3.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort3.Location = New System.Drawing.Point(62, 235)
		Me.txtFlatPort3.MaxLength = 4
		Me.txtFlatPort3.Multiline = true
		Me.txtFlatPort3.Name = "txtFlatPort3"
		Me.txtFlatPort3.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort3.TabIndex = 5
		Me.txtFlatPort3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'lblFlatPort2
		Me.lblFlatPort2.AutoSize = true
		Me.lblFlatPort2.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort2.Location = New System.Drawing.Point(14, 212)
		Me.lblFlatPort2.Name = "lblFlatPort2"
		Me.lblFlatPort2.Size = New System.Drawing.Size(48, 16)
		Me.lblFlatPort2.TabIndex = 0
		Me.lblFlatPort2.Text = "Port 3"
		'lblFlatPort3
		Me.lblFlatPort3.AutoSize = true
		Me.lblFlatPort3.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort3.Location = New System.Drawing.Point(14, 237)
		Me.lblFlatPort3.Name = "lblFlatPort3"
		Me.lblFlatPort3.Size = New System.Drawing.Size(48, 16)
		Me.lblFlatPort3.TabIndex = 0
		Me.lblFlatPort3.Text = "Port 4"
		'txtFlatPort4
		Me.txtFlatPort4.BackColor = System.Drawing.Color.White
		Me.txtFlatPort4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort4.Enabled = false
		Me.txtFlatPort4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort4.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort4.Location = New System.Drawing.Point(200, 160)
		Me.txtFlatPort4.MaxLength = 4
		Me.txtFlatPort4.Multiline = true
		Me.txtFlatPort4.Name = "txtFlatPort4"
		Me.txtFlatPort4.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort4.TabIndex = 6
		Me.txtFlatPort4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtFlatPort5
		Me.txtFlatPort5.BackColor = System.Drawing.Color.White
		Me.txtFlatPort5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort5.Enabled = false
		Me.txtFlatPort5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort5.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort5.Location = New System.Drawing.Point(200, 185)
		Me.txtFlatPort5.MaxLength = 4
		Me.txtFlatPort5.Multiline = true
		Me.txtFlatPort5.Name = "txtFlatPort5"
		Me.txtFlatPort5.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort5.TabIndex = 7
		Me.txtFlatPort5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtFlatPort6
		Me.txtFlatPort6.BackColor = System.Drawing.Color.White
		Me.txtFlatPort6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort6.Enabled = false
		Me.txtFlatPort6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort6.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort6.Location = New System.Drawing.Point(200, 210)
		Me.txtFlatPort6.MaxLength = 4
		Me.txtFlatPort6.Multiline = true
		Me.txtFlatPort6.Name = "txtFlatPort6"
		Me.txtFlatPort6.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort6.TabIndex = 8
		Me.txtFlatPort6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'txtFlatPort7
		Me.txtFlatPort7.BackColor = System.Drawing.Color.White
		Me.txtFlatPort7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtFlatPort7.Enabled = false
		Me.txtFlatPort7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtFlatPort7.ForeColor = System.Drawing.Color.Black
		Me.txtFlatPort7.Location = New System.Drawing.Point(200, 235)
		Me.txtFlatPort7.MaxLength = 4
		Me.txtFlatPort7.Multiline = true
		Me.txtFlatPort7.Name = "txtFlatPort7"
		Me.txtFlatPort7.Size = New System.Drawing.Size(41, 23)
		Me.txtFlatPort7.TabIndex = 9
		Me.txtFlatPort7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'lblFlatPort4
		Me.lblFlatPort4.AutoSize = true
		Me.lblFlatPort4.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort4.Location = New System.Drawing.Point(152, 162)
		Me.lblFlatPort4.Name = "lblFlatPort4"
		Me.lblFlatPort4.Size = New System.Drawing.Size(48, 16)
		Me.lblFlatPort4.TabIndex = 0
		Me.lblFlatPort4.Text = "Port 5"
		'lblFlatPort5
		Me.lblFlatPort5.AutoSize = true
		Me.lblFlatPort5.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort5.Location = New System.Drawing.Point(152, 187)
		Me.lblFlatPort5.Name = "lblFlatPort5"
		Me.lblFlatPort5.Size = New System.Drawing.Size(48, 16)
		Me.lblFlatPort5.TabIndex = 0
		Me.lblFlatPort5.Text = "Port 6"
		'lblFlatPort6
		Me.lblFlatPort6.AutoSize = true
		Me.lblFlatPort6.BackColor = System.Drawing.Color.FromArgb(CType(CType(10,Byte),Integer), CType(CType(10,Byte),Integer), CType(CType(70,Byte),Integer))
		Me.lblFlatPort6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblFlatPort6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.lblFlatPort6.Location = New System.Drawing.Point(152, 212)
		Me.lblFlatPort6.Name = "lblFlatPort6"
		Me.lblFlatPort6.Size = New System.Drawing.Size(48, 16)
		InitializePortAndConfigLayout()
		InitializeButtonAndColourLayout()
		InitializeCodeAndFunctionalLayout()
		InitializePictureLayout()
	End Sub
End Class
