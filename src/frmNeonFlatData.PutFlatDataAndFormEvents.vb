' Turns the form's controls into the FlashData string image and handles the form's lifecycle and
' key events. PutFlatData reads the check boxes, radio buttons and text boxes, clamps or pads each
' value, and writes it as one character at a fixed 1-based position in FlashData; the eight port
' values go to a block chosen by the node number. It then calls ShowFlatData to redraw the form.
' SwitchClick and the two DIL helpers treat the eight lblSwitch labels as an 8-bit node number,
' read by comparing each label's Top with a threshold that Load computes. enablecontrols turns the
' editing controls on and then calls DisabledControlsList. FormClosing saves the selected CID
' position and ends the process.
Option Explicit On

Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' pass is the node number, and it picks the port block: pass 1 writes characters 65 to 80
    ''' (1*16 - 15 + 64 = 65), pass 2 writes 81 to 96, and each node takes 16 characters for eight
    ''' four-digit hex ports.
    ''' </summary>
    Private Sub PutFlatData(ByVal pass As Integer)
        Dim index As Integer
        Dim alphaIndex As Byte
        Dim counter As Integer
        Dim temp As Byte
        Dim pad As String
        Dim digitPair As String

        ' Nothing is written while the controls are disabled, so a blocked form never changes
        ' FlashData.
        If ControlsEnabled = False Then Exit Sub

        ' The flag stays raised while the controls are rewritten below and is lowered only at the
        ' end of the routine.
        InhibitDataHasChanged = True

        'disable the controls if required
        If chkLdetectsOff.Enabled = False Then chkLdetectsOff.Checked = False
        If chkApartment.Enabled = False Then chkApartment.Checked = False
        If chkBusy.Enabled = False Then chkBusy.Checked = False
        If chkPhoneOffDefeat.Enabled = False Then chkPhoneOffDefeat.Checked = False
        If chkAltRing.Enabled = False Then chkAltRing.Checked = False

        ' When step-through is disabled, the panel falls back to standard functional mode, which
        ' keeps bit &H8 of byte 2 clear.
        If radDialStepThru.Enabled = False Then
            radStandardFunctional.Checked = True
            radDialStepThru.Checked = False
        End If
        If chkAutoCall.Enabled = False Then
        End If
        If chkBusy.Enabled = False Then chkBusy.Checked = False
        If chkClearStartLoc.Enabled = False Then chkClearStartLoc.Checked = False
        If radFunctional.Enabled = False Then radFunctional.Checked = False
        If chkDIO.Enabled = False Then chkDIO.Checked = False
        If chkAntiSystemHog.Enabled = False Then chkAntiSystemHog.Checked = False
        If chkSingleButton.Enabled = False Then chkSingleButton.Checked = False
        If chkSingleButton.Visible = False Then chkSingleButton.Checked = False

        If chkUseOffRestAsTransferSwitch.Enabled = False Then

        End If

        If chkAlphaStepThru.Enabled = False Then

        End If

        ' When the display choice is hidden, the panel counts as having a display, which keeps bit
        ' &H1 of byte 3 clear.
        If radPanelHasDisplay.Visible = False Then
            radPanelHasDisplay.Checked = True
            radPanelNoDisplay.Checked = False
        End If

        ' Byte 1 is a bit field: functional &H1, DCNC &H2, DIO &H4, auto call &H8, busy &H10,
        ' clear start &H20, function numbers shown &H40, detects off &H80. For example, functional
        ' plus busy gives &H11.
        temp = 0
        If radFunctional.Checked Then
            temp = temp Or &H1S
            For counter = 0 To 5
            Next
        Else
            ' The display radio is forced on in the non-functional branch, so only a functional
            ' panel can set the no-display bit in byte 3.
            radPanelHasDisplay.Checked = True
            radPanelNoDisplay.Checked = False
        End If
        If chkDCNC.Checked Then temp = temp Or &H2S
        If chkDIO.Checked Then temp = temp Or &H4S
        If chkAutoCall.Checked Then temp = temp Or &H8S
        If chkBusy.Checked Then temp = temp Or &H10S
        If chkClearStartLoc.Checked Then temp = temp Or &H20S
        If chkFuncNumbersDisplayed.Checked Then temp = temp Or &H40S
        If chkLdetectsOff.Checked Then temp = temp Or &H80S
        Mid(FlashData, 1, 1) = Chr(temp)

        ' Byte 2 holds the second group of flags. Its transfer-switch bit &H40 is kept only when
        ' txtTrans holds a non-zero hex number.
        temp = 0
        If chkApartment.Checked Then temp = temp Or &H1S
        If chkPhoneOffDefeat.Checked Then temp = temp Or &H2S
        If chkAltRing.Checked Then temp = temp Or &H4S
        If radDialStepThru.Checked Then temp = temp Or &H8S
        If chkAntiTailGate.Checked Then temp = temp Or &H10S
        If chkAntiSystemHog.Checked Then temp = temp + &H20S
        pad = txtTrans.Text
        pad = AllowValidHex(pad)
        pad = MakeString((4 - Len(pad)), "0") & pad
        ' txtTrans is first padded to four hex digits, so an empty box reads as "0000" and unticks
        ' the transfer-switch box on screen as well as in the data.
        If Val("&H" & pad) = 0 Then chkUseOffRestAsTransferSwitch.Checked = False
        If chkUseOffRestAsTransferSwitch.Checked Then temp = temp + &H40S

        If chkAlphaStepThru.Checked Then temp = temp + &H80S

        Mid(FlashData, 2, 1) = Chr(temp)


        temp = 0
        If radPanelHasDisplay.Checked = False Then temp = temp Or &H1S
        If chkSingleButton.Checked Then temp = temp Or &H2S
        Mid(FlashData, 3, 1) = Chr(temp)

        ' The six entry codes are written backwards, two characters each: code 0 goes to 29-30 and
        ' code 5 to 19-20, because index drops by 2 on each pass.
        temp = 0
        index = 29

        For counter = 0 To 5
            pad = txtEntryCode(counter).Text
            pad = AllowValidHex(pad)
            ' The value is left-padded with zeros, so "7A" becomes "007A" and is stored as the
            ' bytes &H00 then &H7A.
            pad = MakeString((4 - Len(pad)), "0") & pad
            digitPair = Mid(pad, 1, 2)
            temp = Convert2DigToByte(digitPair)
            Mid(FlashData, index, 1) = Chr(temp)

            digitPair = Mid(pad, 3, 2)
            temp = Convert2DigToByte(digitPair)
            Mid(FlashData, index + 1, 1) = Chr(temp)
            index = index - 2
        Next

        ' The eight config values go to characters 5 to 12, one byte each, clamped per slot to
        ' 0-30, 0-60, 15-70, 4-16, 1-120, 0-255, 0-120 and 0-120. For example, "90" typed in slot
        ' 2 is stored as 70.
        For counter = 0 To 7
            pad = txtConfig(counter).Text
            pad = AllowValidNumericOnly(pad)
            If counter = 0 Then
                If Val(pad) > 30 Then pad = "30"
                If Val(pad) < 0 Then pad = ""
            End If
            If counter = 1 Then
                If Val(pad) > 60 Then pad = "60"
                If Val(pad) < 0 Then pad = "0"
            End If
            If counter = 2 Then
                If Val(pad) > 70 Then pad = "70"
                If Val(pad) < 15 Then pad = "15"
            End If
            If counter = 3 Then
                If Val(pad) > 16 Then pad = "16"
                If Val(pad) < 4 Then pad = "4"
            End If

            If counter = 4 Then
                If Val(pad) > 120 Then pad = "120"
                If Val(pad) < 1 Then pad = "1"
            End If
            If counter = 5 Then
                If Val(pad) > 255 Then pad = "255"
                If Val(pad) < 0 Then pad = "0"
            End If
            If counter = 6 Then
                If Val(pad) > 120 Then pad = "120"
                If Val(pad) < 0 Then pad = "0"
            End If
            If counter = 7 Then
                If Val(pad) > 120 Then pad = "120"
                If Val(pad) < 0 Then pad = "0"
            End If

            ' Val of an empty box is 0, so a blank field is stored as zero unless a lower limit
            ' raises it; a blank slot 3, for example, is stored as 4.
            Mid(FlashData, counter + 5, 1) = Chr(CInt(Val(pad)))

        Next

        pad = txtAlpha.Text
        pad = AllowValidAlpha(pad)
        ' Characters 16 to 18 are zeroed first, so a shorter alpha entry leaves nothing behind
        ' from an earlier, longer one.
        For counter = 16 To 18
            Mid(FlashData, counter, 1) = vbNullChar
        Next

        alphaIndex = 16
        ' Each pair of alpha characters is packed into one character, starting at 16, so six
        ' letters fill 16 to 18. An odd trailing letter is passed alone to the converter.
        For counter = 1 To Len(pad) Step 2
            Mid(FlashData, alphaIndex, 1) = Convert2AlphaCharactersToChar(Mid(pad, counter, 2))
            alphaIndex = alphaIndex + 1
        Next

        ' The transfer number takes characters 31 and 32, directly after the entry codes.
        index = 31
        pad = txtTrans.Text
        pad = AllowValidHex(pad)
        pad = MakeString((4 - Len(pad)), "0") & pad
        digitPair = Mid(pad, 1, 2)
        temp = Convert2DigToByte(digitPair)
        Mid(FlashData, index, 1) = Chr(temp)
        digitPair = Mid(pad, 3, 2)
        temp = Convert2DigToByte(digitPair)
        Mid(FlashData, index + 1, 1) = Chr(temp)

        ' The fifteen function numbers fill characters 33 to 62 in order, two characters each.
        index = 33
        For counter = 0 To 14
            pad = txtFunc(counter).Text
            pad = AllowValidHex(pad)
            pad = MakeString((4 - Len(pad)), "0") & pad
            digitPair = Mid(pad, 1, 2)
            temp = Convert2DigToByte(digitPair)
            Mid(FlashData, index, 1) = Chr(temp)
            digitPair = Mid(pad, 3, 2)
            temp = Convert2DigToByte(digitPair)
            Mid(FlashData, index + 1, 1) = Chr(temp)
            index = index + 2
        Next

        ' The trades divert number takes 63 and 64, so the per-node port blocks begin at 65.
        index = 63
        pad = txtTradesDivertNumber.Text
        pad = AllowValidHex(pad)
        pad = MakeString((4 - Len(pad)), "0") & pad
        digitPair = Mid(pad, 1, 2)
        temp = Convert2DigToByte(digitPair)
        Mid(FlashData, index, 1) = Chr(temp)
        digitPair = Mid(pad, 3, 2)
        temp = Convert2DigToByte(digitPair)
        Mid(FlashData, index + 1, 1) = Chr(temp)


        index = (pass * 16) - 15
        index = (index + 64)
        For counter = 0 To 7
            ' Each port box gets its normal colours back as its value is stored.
            txtFlatPort(counter).BackColor = colorTEXTBACKCOLOR.BackColor
            txtFlatPort(counter).ForeColor = colorTEXTFORECOLOR.BackColor

            pad = txtFlatPort(counter).Text
            pad = AllowValidHex(pad)
            pad = MakeString((4 - Len(pad)), "0") & pad
            digitPair = Mid(pad, 1, 2)
            temp = Convert2DigToByte(digitPair)
            Mid(FlashData, index, 1) = Chr(temp)
            digitPair = Mid(pad, 3, 2)
            temp = Convert2DigToByte(digitPair)
            Mid(FlashData, index + 1, 1) = Chr(temp)
            index = index + 2
        Next

        txtCommNumber.BackColor = colorTEXTBACKCOLOR.BackColor
        txtCommNumber.ForeColor = colorTEXTFORECOLOR.BackColor
        txtCommNumber.Text = AsciiOnly_CommaForCarriageReturns(txtCommNumber.Text)

        txtDistributionLocation.BackColor = colorTEXTBACKCOLOR.BackColor
        txtDistributionLocation.ForeColor = colorTEXTFORECOLOR.BackColor
        txtDistributionLocation.Text = AsciiOnly_CommaForCarriageReturns(txtDistributionLocation.Text)

        ' The location text is kept per node in DistributionLocation, not in FlashData.
        DistributionLocation(pass) = Trim(txtDistributionLocation.Text)

        ' The form is redrawn from the data just written, so it shows the clamped and padded
        ' values.
        ShowFlatData(pass)

        InhibitDataHasChanged = False

    End Sub
    ''' <summary>
    ''' Runs at the end of enablecontrols, so the hides and disables here override the enables made
    ''' there. chkBusy ends up disabled, which makes PutFlatData untick busy and clear its &amp;H10
    ''' bit on every save.
    ''' </summary>
    Private Sub DisabledControlsList()

        ' The button is hidden first, so it reappears only when every condition below holds.
        cmdSetPanelCID.Visible = False

        ' The set-CID button only shows when Master is above 0, the system is NEON, DrateriaMode is
        ' below 1 and there are at least five CID entries.
        If Master > 0 And UCase(SystemName) = "NEON" Then
            If DrateriaMode < 1 Then
                If cmbCID.Items.Count >= 5 Then cmdSetPanelCID.Visible = True
            End If
        End If

        'reinstate the disable system -----------------------------------

        chkBusy.Enabled = False

    End Sub

    Private Sub enablecontrols()

        ' Setting this first stops PutFlatData from returning early.
        ControlsEnabled = True

        cmdOpen.Enabled = True
        cmdSave.Enabled = True
        cmdPrevious.Enabled = True
        cmdNext.Enabled = True
        cmdOpenComm.Enabled = True
        cmdAuto.Enabled = True
        cmdSendData.Enabled = True
        cmdGetDataFromPanel0.Enabled = True
        cmdGetDataFromPanel1.Enabled = True
        cmdClear.Enabled = True
        cmdAutoFill.Enabled = True
        cmdVerify.Enabled = True
        cmdHandShake.Enabled = True
        cmdMerge.Enabled = True
        cmdDefault.Enabled = True
        cmdNotes.Enabled = True
        cmdSendConfig.Enabled = True
        cmdSearch.Enabled = True
        cmbCID.Enabled = True
        txtCIDCode.Enabled = True
        cmdEnterCIDCode.Enabled = True
        cmdSetPanelCID.Enabled = True
        cmdNumberOfEntries.Enabled = True
        cmdClose.Enabled = True


        cmdNotes.BackColor = colorNOTES.BackColor
        txtCommNumber.Enabled = True

        txtSearch.Enabled = True

        pnlDoorPanelType.Enabled = True
        radFunctional.Enabled = True
        radDigital.Enabled = True
        ' Step-through dialling locks "function numbers displayed" on and selects a panel with a
        ' display; otherwise standard functional mode is selected.
        If radDialStepThru.Checked Then
            radStandardFunctional.Checked = False
            chkFuncNumbersDisplayed.Checked = True
            chkFuncNumbersDisplayed.Enabled = False
            radPanelHasDisplay.Checked = True
            radPanelNoDisplay.Checked = False
        Else
            radStandardFunctional.Checked = True
        End If

        ' Auto call and alpha step-through are offered only when radFunctional is unchecked. The
        ' alpha box and its label follow the alpha step-through tick.
        If radFunctional.Checked = False Then
            chkAutoCall.Enabled = True
            chkAlphaStepThru.Enabled = True
            If chkAlphaStepThru.Checked Then
                txtAlpha.Enabled = True
                lblAlpha.ForeColor = colorPALE_AQUA.BackColor
            Else
                txtAlpha.Enabled = False
                lblAlpha.ForeColor = colorTEXTDISABLED.BackColor
            End If
        Else
            chkAutoCall.Enabled = False
            chkAlphaStepThru.Enabled = False
        End If

        chkDIO.Enabled = True
        chkDCNC.Enabled = True
        chkAntiTailGate.Enabled = True
        chkAntiSystemHog.Enabled = True
        chkSingleButton.Enabled = True
        chkBusy.Enabled = True
        chkClearStartLoc.Enabled = True
        chkLdetectsOff.Enabled = True
        ' Apartment is enabled only when Master is above 0; otherwise it keeps its earlier state,
        ' and PutFlatData unticks it whenever it is disabled.
        If Master > 0 Then
            chkApartment.Enabled = True
        End If

        If Master = 2 Then
            chkLdetectsOff.Enabled = True
        End If
        'check box
        chkUseOffRestAsTransferSwitch.Enabled = True

        chkPhoneOffDefeat.Enabled = True
        chkAltRing.Enabled = True


        radPanelHasDisplay.Enabled = True
        radPanelNoDisplay.Enabled = True

        Dim counter As Byte

        For counter = 0 To 7
            txtFlatPort(counter).Enabled = True
            lblSwitch(counter).Enabled = True
            lblSwitchShadow(counter).Enabled = True
        Next


        txtDistributionLocation.Enabled = True

        For counter = 0 To 7
            txtConfig(counter).Enabled = True
        Next

        txtStartNumber.Enabled = True
        txtEndNumber.Enabled = True
        txtIncrement.Enabled = True

        txtTrans.Enabled = True
        txtTradesDivertNumber.Enabled = True

        pnlTradesDivertBox.Enabled = True

        ' The layout for the current panel type is brought out before DisabledControlsList applies
        ' its overrides.
        If radFunctional.Checked Then
            BringOutFunctional()
        Else
            BringOutCodes()
        End If

        ' This must stay after the enables above, so that its disables take effect.
        DisabledControlsList()

        cmdNotes.BackColor = colorNOTES.BackColor

        cmdSendData.BackColor = colorSENDDATA.BackColor
        cmdGetDataFromPanel0.BackColor = colorGETDATA.BackColor
        cmdGetDataFromPanel1.BackColor = colorGETDATA.BackColor
        cmdDefault.BackColor = colorSETDEFAULT.BackColor
        cmdSendConfig.BackColor = colorSENDCONFIG.BackColor
        cmdHandShake.BackColor = colorCONTROLS.BackColor
        cmdAuto.BackColor = colorCONTROLS.BackColor

        tmrLogo.Enabled = True

        DefeatWarning = False
        MakeFocus(LastActiveControl)

    End Sub

    Private Sub FlatPorttxtColour(ByVal pass As Control)
        pass.BackColor = colorTEXTBACKCOLOR.BackColor
        pass.ForeColor = colorTEXTFORECOLOR.BackColor
    End Sub

    Private Sub SetLogoFULL()
        picShowCartoon.Image = picCartoon(0).Image
        logocount = 0
    End Sub


    ''' <summary>
    ''' The current node is saved before the switch moves, so any edits go to the old node. The new
    ''' node number is then read from the switches and that node's data is shown.
    ''' </summary>
    Private Sub SwitchClick(ByVal pass As Byte)

        If lblSwitch(pass).Enabled = False Then Exit Sub

        Dim counter As Byte
        Dim rememberNode As Integer

        ' With CID "1000" selected and node 1 current, every switch click is refused, which keeps
        ' demo use on node 1.
        If DistributionNumber = 1 Then
            If cmbCID.Text = "1000" Then
                PlaySound("attention.wav")
                MsgBox("ONLY Distribution Node 1" & cr & "Is Available For A Door Panel" & cr & "In DEMO MODE.", MsgBoxStyle.Information, SystemName)
                Exit Sub
            End If

        End If

        rememberNode = DistributionNumber
        PutFlatData(DistributionNumber)

        ' A label above the threshold is on, so it moves to the off position, and the other way
        ' round.
        If lblSwitch(pass).Top < (BinarySwitchThreshold + MarkerTopLeft.Top) Then
            lblSwitch(pass).Top = BinarySwitchOff + MarkerTopLeft.Top
        Else
            lblSwitch(pass).Top = BinarySwitchOn + MarkerTopLeft.Top
        End If

        ' Switches 0 and 2 on give 1 + 4 = 5.
        DistributionNumber = GetDILswitchesValue()

        ' Node 0 is refused: the ports are cleared, a message is shown, and DistributionNumber
        ' goes back to the previous node, whose data is then shown.
        If DistributionNumber < 1 Then
            lblDistributionUnit.Text = "0"
            For counter = 0 To 7
                If counter = pass Then lblSwitch(pass).BackColor = colorCANCEL.BackColor
            Next
            InhibitDataHasChanged = True
            ClearPortsText()
            ClearCBtext()
            PlaySound("attention.wav")
            MsgBox("DISTRIBUTION " & UCase(Unit_Node) & " NUMBER ZERO IS NOT VALID." & cr & "SWITCH  ON  ANOTHER SWITCH FIRST" & cr & "THEN YOU CAN TURN SWITCH  " & Trim(Str(pass + 1)) & "  OFF", MsgBoxStyle.Information, SystemName)
            For counter = 0 To 7
                lblSwitch(pass).BackColor = colorWHITE.BackColor
            Next
            DistributionNumber = rememberNode
        End If

        ShowFlatData(DistributionNumber)


        InhibitDataHasChanged = False

    End Sub

    ''' <summary>
    ''' Places the switches for a byte, starting from the top bit. A value of 5 puts switches 0 and
    ''' 2 on and the rest off, matching what GetDILswitchesValue reads back.
    ''' </summary>
    Private Sub SetDILswitchesValue(ByVal pass As Byte)
        Dim Counter As Integer
        Dim index As Byte

        index = 128 '&H80S
        For Counter = 7 To 0 Step -1
            If pass >= index Then
                lblSwitch(Counter).Top = BinarySwitchOn + MarkerTopLeft.Top
                pass = pass - index
            Else
                lblSwitch(Counter).Top = BinarySwitchOff + MarkerTopLeft.Top
            End If
            index = index / 2
        Next Counter
    End Sub

    ''' <summary>
    ''' Switch n adds 2^n when its label sits above the threshold. index stops doubling at 128
    ''' because 256 would overflow a Byte.
    ''' </summary>
    Private Function GetDILswitchesValue() As Byte
        Dim Counter As Byte
        Dim index As Byte
        Dim value As Byte


        value = 0
        index = 1
        For Counter = 0 To 7
            If lblSwitch(Counter).Top < (BinarySwitchThreshold + MarkerTopLeft.Top) Then
                value = value + index
            End If
            If index < 128 Then index = index + index
        Next Counter
        GetDILswitchesValue = value
    End Function


    ''' <summary>
    ''' Sets up the state every job reads, then opens the form when this PC has CID codes, or leaves it
    ''' blocked for a code to be entered.
    ''' </summary>
    Private Sub frmNeonFlatData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim counter As Integer

        ' Fills the control arrays by name; every other routine indexes these arrays, so this must
        ' run first. Find(...)(0) throws if a named control is absent.
        For counter = 0 To 7
            txtFlatPort(counter) = Controls.Find("txtFlatPort" & counter, True)(0)
            lblPort(counter) = Controls.Find("lblPort" & counter, True)(0)
            lblSwitch(counter) = Controls.Find("lblSwitch" & counter, True)(0)
            lblSwitchShadow(counter) = Controls.Find("lblSwitchShadow" & counter, True)(0)
            txtConfig(counter) = Controls.Find("txtConfig" & counter, True)(0)
            picCartoon(counter) = Controls.Find("PictureBox" & counter, True)(0)
        Next
        For counter = 0 To 5
            txtEntryCode(counter) = Controls.Find("txtEntryCode" & counter, True)(0)
        Next
        For counter = 0 To 14
            txtFunc(counter) = Controls.Find("txtFunc" & counter, True)(0)
            lblFuncButton(counter) = Controls.Find("lblFuncButton" & counter, True)(0)
        Next

        StartupDir = AppDomain.CurrentDomain.BaseDirectory
        ' A trailing separator is added so that later concatenations form valid paths.
        If RightString(StartupDir, 1) <> IO.Path.DirectorySeparatorChar Then StartupDir = StartupDir & IO.Path.DirectorySeparatorChar
        MakeDirectory(StartupDir & "Door_Panel_GUI_Files\")

        SystemName = "Neon"
        Unit_Node = "Unit"
        ' FlashData starts as 4160 zero characters. The Mid statement only replaces characters
        ' inside an existing string and never lengthens it, so the buffer must already be full
        ' size.
        FlashData = MakeString(4160, Chr(0))
        tempFlashData = MakeString(4160, Chr(0))
        FormatNotes()
        Start_Command = Feed1_Start_Command
        End_Command = Feed1_End_Command

        ' The designer draws switch 0 on and the rest off; a shadow spans both positions.
        BinarySwitchOn = lblSwitchShadow(0).Top - MarkerTopLeft.Top
        BinarySwitchOff = lblSwitchShadow(0).Bottom - lblSwitch(0).Height - MarkerTopLeft.Top
        ' The threshold lies midway between the two positions: with On at 10 and Off at 30 it is
        ' 20, and any label above 20 counts as on.
        BinarySwitchThreshold = (BinarySwitchOn + BinarySwitchOff) \ 2

        ' Called directly so that both offsets are set before Activated checks them for the first
        ' time.
        tmrAutosize_Tick(sender, e)

        Drateria_CID_Number = NumbersOnly(lblDrateria.Text)
        Drateria2999EncryptCode = GetItemFromEncryptedList(Val(Drateria_CID_Number))

        ' XORwithFingerprint reads eight characters of Fingerprint; Enter Code shows and copies the
        ' same value for the user.
        Fingerprint = GetPCfingerprint()
        FingerPrintCaption = Fingerprint

        tmrFlashDemoRestriction.Enabled = True

        UpdateCIDlist()
        ' The form is unblocked only when cmbCID holds at least one CID code; otherwise only the
        ' code box and the Enter Code button work.
        If cmbCID.Items.Count > 0 Then
            UnblockForm()
        Else
            lblBlocked.Text = "Enter A CID Code To Use This Program" & cr & cr & "Click 'Enter Code' With The Code Box Empty To See This PC's Fingerprint"
            lblBlocked.Visible = True
            txtCIDCode.Enabled = True
            cmdEnterCIDCode.Enabled = True
            ActiveControl = txtCIDCode
        End If

    End Sub

    ''' <summary>
    ''' picSizeRatio fills the form at its design size, so both offsets stay near 1 unless the form
    ''' has been scaled against its controls.
    ''' </summary>
    Private Sub tmrAutosize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutosize.Tick
        ' A 500-wide picture in a 400-wide client area gives 1.25, which is outside the 0.9 to 1.1
        ' band that Activated tests.
        WidthOffSet = picSizeRatio.Width / ClientSize.Width
        HeightOffSet = picSizeRatio.Height / ClientSize.Height
    End Sub

    Private Sub frmNeonFlatData_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        GoToEndOfText = False

        ' stopactivate makes the first activation run only once; later activations just refocus
        ' the code box while the form is blocked.
        If stopactivate Then
            If lblBlocked.Visible Then
                MakeFocus(txtCIDCode)
            End If
        Else
            stopactivate = True
            MakeFocus(cmdGetDataFromPanel0)

            DefeatWarning = False

            If WidthOffSet > 1.1 Or HeightOffSet > 1.1 Or WidthOffSet < 0.9 Or HeightOffSet < 0.9 Then
                PlaySound("attention.wav")
                MsgBox("Your PC DPI Setting" & cr & "Is NOT In DEFAULT Mode" & cr & cr & "If You Have Any Problems" & cr & "With The Way This Application" & cr & "Is Displayed, Set The DPI To Defaut" & cr & "(96 DPI)", MsgBoxStyle.Information, SystemName)
            End If
        End If
    End Sub

    Private Sub frmNeonFlatData_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

    End Sub

    Private Sub frmNeonFlatData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim reply As String
        Dim count As Long
        Dim tempper As Long
        Dim response As Integer

        ' Yes cancels the close so the user can save; No goes on to exit.
        If DataHasChanged Then
            reply = ""
            reply = reply & "Do You Wish To 'SAVE' Current Data "
            reply = reply & "Before You 'EXIT' "
            reply = reply & "This Application?"
            PlaySound("attention.wav")
            response = MessageBox.Show(reply, SystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If response = Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        Me.Hide()

        ' Any error from here on jumps to L1, which resumes at L0, so the process still reaches
        ' End.
        On Error GoTo L1

        reply = ""
        tempper = 0
        ' Stores the 1-based position of the selected CID, or 0 when the text matches no item.
        For count = 0 To cmbCID.Items.Count - 1
            If cmbCID.Text = cmbCID.Items(count) Then
                tempper = count + 1
                Exit For
            End If
        Next

        ' reply is passed in empty and tested afterwards; any text it holds is shown as an error.
        SaveFile(StartupDir & "Ancillary2", Trim(Str(tempper)), reply)

        If reply > "" Then
            PlaySound("attention.wav")
            MsgBox("ERROR > " & reply & cr & cr & " Make Sure You Have Set Program To  'RUN AS ADMINISTRATOR'", MsgBoxStyle.Information, SystemName)
        End If
        reply = ""

        ' The port is closed before End, because End stops the process without running further
        ' form events.
        If MySerialPort1.IsOpen Then MySerialPort1.Close()
L0:
        On Error GoTo 0
        End
L1:
        Resume L0
    End Sub

    Private Sub frmNeonFlatData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


    End Sub

    Private Sub frmNeonFlatData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Chr(3) Then
            PlaySound("attention.wav")
            MsgBox("Copyright J. Smith 2010" & cr & "Example Systems Co.", MsgBoxStyle.Information, SystemName)
        End If

        ' Char 20 (Ctrl+T) sends a fixed command for any user, before the Master check below.
        If e.KeyChar = Chr(20) Then
            SendData("[CB0010001]")
            Exit Sub
        End If

        ' The keys below work only for Master 2 or higher, and only while sending is enabled.
        If Master < 2 Then Exit Sub

        If cmdSendData.Enabled = False Then Exit Sub

        ' Ctrl+S (char 19) restarts tmrKeyBlankChip. Ctrl+B (char 2) counts only while that timer
        ' is still enabled; it then sets blankchip and clicks send. Once blankchip is set, the
        ' sequence is ignored.
        If blankchip = False Then
            If e.KeyChar = Chr(19) Then
                tmrKeyBlankChip.Enabled = False
                tmrKeyBlankChip.Enabled = True
            End If
            If e.KeyChar = Chr(2) Then
                If tmrKeyBlankChip.Enabled Then

                    tmrKeyBlankChip.Enabled = False
                    blankchip = True
                    cmdSendData.PerformClick()

                End If
            End If
        End If

    End Sub

End Class
