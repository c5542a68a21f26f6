' Helper routines for the door panel data form: they restyle the text boxes and move their carets,
' start or cancel a read or verify of panel data, relabel the functional button section to match
' the chosen panel type, drive the handshake animation, print text, and switch between the
' functional and codes panels. The Get Data button's caption doubles as the read state, so the
' same routine starts a read when it shows the idle caption and cancels one otherwise. Shared
' flags link the routines: GoToEndOfText gates the caret reset, DefeatWarning set when a read
' starts silences the functional-panel warning, and inhibitSetFunctionalOptions is raised while
' the functional options are rewritten.
Option Strict Off
Option Explicit On
Partial Public Class frmNeonFlatData
    Inherits Form
#Region "Subs, Functions & Methods For This Form"
    ''' <summary>
    ''' Applies the shared text colours to each listed text box; the colours are read from the
    ''' BackColor of two swatch controls, colorTEXTBACKCOLOR for the background and
    ''' colorTEXTFORECOLOR for the text, so changing a swatch's BackColor and calling this again
    ''' restyles them all. A new text box must be added here, and to StartAtEndOfText and SetSel as
    ''' well, to behave like the others.
    ''' </summary>
    Private Sub SetAlltxtBackColor()
        txtAlpha.BackColor = colorTEXTBACKCOLOR.BackColor
        txtAlpha.ForeColor = colorTEXTFORECOLOR.BackColor

        txtCIDCode.BackColor = colorTEXTBACKCOLOR.BackColor
        txtCIDCode.ForeColor = colorTEXTFORECOLOR.BackColor

        txtCommNumber.BackColor = colorTEXTBACKCOLOR.BackColor
        txtCommNumber.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig0.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig0.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig1.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig1.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig2.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig2.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig3.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig3.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig4.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig4.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig5.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig5.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig6.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig6.ForeColor = colorTEXTFORECOLOR.BackColor

        txtConfig7.BackColor = colorTEXTBACKCOLOR.BackColor
        txtConfig7.ForeColor = colorTEXTFORECOLOR.BackColor

        txtDistributionLocation.BackColor = colorTEXTBACKCOLOR.BackColor
        txtDistributionLocation.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEndNumber.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEndNumber.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEntryCode0.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEntryCode0.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEntryCode1.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEntryCode1.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEntryCode2.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEntryCode2.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEntryCode3.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEntryCode3.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEntryCode4.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEntryCode4.ForeColor = colorTEXTFORECOLOR.BackColor

        txtEntryCode5.BackColor = colorTEXTBACKCOLOR.BackColor
        txtEntryCode5.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort0.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort0.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort1.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort1.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort2.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort2.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort3.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort3.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort4.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort4.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort5.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort5.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort6.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort6.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFlatPort7.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFlatPort7.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc0.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc0.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc1.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc1.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc2.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc2.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc3.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc3.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc4.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc4.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc5.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc5.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc6.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc6.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc7.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc7.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc8.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc8.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc9.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc9.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc10.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc10.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc11.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc11.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc12.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc12.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc13.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc13.ForeColor = colorTEXTFORECOLOR.BackColor

        txtFunc14.BackColor = colorTEXTBACKCOLOR.BackColor
        txtFunc14.ForeColor = colorTEXTFORECOLOR.BackColor

        txtIncrement.BackColor = colorTEXTBACKCOLOR.BackColor
        txtIncrement.ForeColor = colorTEXTFORECOLOR.BackColor

        txtSearch.BackColor = colorTEXTBACKCOLOR.BackColor
        txtSearch.ForeColor = colorTEXTFORECOLOR.BackColor

        txtStartNumber.BackColor = colorTEXTBACKCOLOR.BackColor
        txtStartNumber.ForeColor = colorTEXTFORECOLOR.BackColor

        txtTrans.BackColor = colorTEXTBACKCOLOR.BackColor
        txtTrans.ForeColor = colorTEXTFORECOLOR.BackColor

        txtTradesDivertNumber.BackColor = colorTEXTBACKCOLOR.BackColor
        txtTradesDivertNumber.ForeColor = colorTEXTFORECOLOR.BackColor

    End Sub
    ''' <summary>
    ''' Clears any selection and puts the caret after the last character of each listed box; for
    ''' example a box holding "1234" gets SelectionStart 4, and an empty box gets 0. It does nothing
    ''' unless GoToEndOfText is True, and it clears that flag before doing the work, so each request
    ''' runs it once.
    ''' </summary>
    Private Sub StartAtEndOfText()
        'This will set the cursor to the far right of each text field and take away any selection
        If Not GoToEndOfText Then Exit Sub
        GoToEndOfText = False
        ' With Resume Next, a box that rejects an assignment is skipped and the remaining boxes
        ' are still processed; normal error handling is restored on the last line.
        On Error Resume Next
        ' SelectionLength is zeroed before SelectionStart is moved, so the old highlight is not
        ' carried to the new caret position.
        txtAlpha.SelectionLength = 0
        txtAlpha.SelectionStart = Len(txtAlpha.Text)

        txtCIDCode.SelectionLength = 0
        txtCIDCode.SelectionStart = Len(txtCIDCode.Text)

        txtCommNumber.SelectionLength = 0
        txtCommNumber.SelectionStart = Len(txtCommNumber.Text)

        txtConfig0.SelectionLength = 0
        txtConfig0.SelectionStart = Len(txtConfig0.Text)


        txtConfig1.SelectionLength = 0
        txtConfig1.SelectionStart = Len(txtConfig1.Text)


        txtConfig2.SelectionLength = 0
        txtConfig2.SelectionStart = Len(txtConfig2.Text)


        txtConfig3.SelectionLength = 0
        txtConfig3.SelectionStart = Len(txtConfig3.Text)


        txtConfig4.SelectionLength = 0
        txtConfig4.SelectionStart = Len(txtConfig4.Text)


        txtConfig5.SelectionLength = 0
        txtConfig5.SelectionStart = Len(txtConfig5.Text)


        txtConfig6.SelectionLength = 0
        txtConfig6.SelectionStart = Len(txtConfig6.Text)


        txtConfig7.SelectionLength = 0
        txtConfig7.SelectionStart = Len(txtConfig7.Text)


        txtDistributionLocation.SelectionLength = 0
        txtDistributionLocation.SelectionStart = Len(txtDistributionLocation.Text)


        txtEndNumber.SelectionLength = 0
        txtEndNumber.SelectionStart = Len(txtEndNumber.Text)


        txtEntryCode0.SelectionLength = 0
        txtEntryCode0.SelectionStart = Len(txtEntryCode0.Text)


        txtEntryCode1.SelectionLength = 0
        txtEntryCode1.SelectionStart = Len(txtEntryCode1.Text)


        txtEntryCode2.SelectionLength = 0
        txtEntryCode2.SelectionStart = Len(txtEntryCode2.Text)


        txtEntryCode3.SelectionLength = 0
        txtEntryCode3.SelectionStart = Len(txtEntryCode3.Text)


        txtEntryCode4.SelectionLength = 0
        txtEntryCode4.SelectionStart = Len(txtEntryCode4.Text)


        txtEntryCode5.SelectionLength = 0
        txtEntryCode5.SelectionStart = Len(txtEntryCode5.Text)


        txtFlatPort0.SelectionLength = 0
        txtFlatPort0.SelectionStart = Len(txtFlatPort0.Text)


        txtFlatPort1.SelectionLength = 0
        txtFlatPort1.SelectionStart = Len(txtFlatPort1.Text)


        txtFlatPort2.SelectionLength = 0
        txtFlatPort2.SelectionStart = Len(txtFlatPort2.Text)


        txtFlatPort3.SelectionLength = 0
        txtFlatPort3.SelectionStart = Len(txtFlatPort3.Text)


        txtFlatPort4.SelectionLength = 0
        txtFlatPort4.SelectionStart = Len(txtFlatPort4.Text)


        txtFlatPort5.SelectionLength = 0
        txtFlatPort5.SelectionStart = Len(txtFlatPort5.Text)


        txtFlatPort6.SelectionLength = 0
        txtFlatPort6.SelectionStart = Len(txtFlatPort6.Text)


        txtFlatPort7.SelectionLength = 0
        txtFlatPort7.SelectionStart = Len(txtFlatPort7.Text)


        txtFunc0.SelectionLength = 0
        txtFunc0.SelectionStart = Len(txtFunc0.Text)


        txtFunc1.SelectionLength = 0
        txtFunc1.SelectionStart = Len(txtFunc1.Text)


        txtFunc2.SelectionLength = 0
        txtFunc2.SelectionStart = Len(txtFunc2.Text)


        txtFunc3.SelectionLength = 0
        txtFunc3.SelectionStart = Len(txtFunc3.Text)


        txtFunc4.SelectionLength = 0
        txtFunc4.SelectionStart = Len(txtFunc4.Text)


        txtFunc5.SelectionLength = 0
        txtFunc5.SelectionStart = Len(txtFunc5.Text)


        txtFunc6.SelectionLength = 0
        txtFunc6.SelectionStart = Len(txtFunc6.Text)


        txtFunc7.SelectionLength = 0
        txtFunc7.SelectionStart = Len(txtFunc7.Text)


        txtFunc8.SelectionLength = 0
        txtFunc8.SelectionStart = Len(txtFunc8.Text)


        txtFunc9.SelectionLength = 0
        txtFunc9.SelectionStart = Len(txtFunc9.Text)


        txtFunc10.SelectionLength = 0
        txtFunc10.SelectionStart = Len(txtFunc10.Text)


        txtFunc11.SelectionLength = 0
        txtFunc11.SelectionStart = Len(txtFunc11.Text)


        txtFunc12.SelectionLength = 0
        txtFunc12.SelectionStart = Len(txtFunc12.Text)


        txtFunc13.SelectionLength = 0
        txtFunc13.SelectionStart = Len(txtFunc13.Text)


        txtFunc14.SelectionLength = 0
        txtFunc14.SelectionStart = Len(txtFunc14.Text)


        txtIncrement.SelectionLength = 0
        txtIncrement.SelectionStart = Len(txtIncrement.Text)


        txtSearch.SelectionLength = 0
        txtSearch.SelectionStart = Len(txtSearch.Text)


        txtStartNumber.SelectionLength = 0
        txtStartNumber.SelectionStart = Len(txtStartNumber.Text)


        txtTrans.SelectionLength = 0
        txtTrans.SelectionStart = Len(txtTrans.Text)


        txtTradesDivertNumber.SelectionLength = 0
        txtTradesDivertNumber.SelectionStart = Len(txtTradesDivertNumber.Text)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Starts or cancels a read, or a verify when VerifyFlag is set, depending on the caption of
    ''' cmdGetDataFromPanel0: the exact text "Get CURRENT Data FROM Panel" means idle, and any other
    ''' caption means a transfer is running, so the click cancels it. Starting changes both buttons'
    ''' captions, which is what sends the next click into the cancel branch.
    ''' </summary>
    Private Sub commandGetDataFromPanel()
        'This will Start The Process Of Getting Data From The Neon Flat Door Panel
        commfailcount = 0
        ' The save prompt appears only for a fresh read with unsaved edits (DataHasChanged), never
        ' for a verify or for a cancel click.
        If VerifyFlag = False AndAlso cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel" Then
            If DataHasChanged Then
                Dim buildString As String = ""
                buildString = buildString & "Do You Wish To 'SAVE' Current Data "
                buildString = buildString & "Before You 'Get CURRENT Data FROM Panel'"
                PlaySound("attention.wav")
                Dim answer As Integer = MessageBox.Show(buildString, SystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                ' Answering Yes stops the read so the user can save first. No, which is the default
                ' button, carries on and overwrites the current data.
                If answer = Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
        End If

        ' Both checks must pass: the serial port object has to be open and the comm number box has
        ' to contain "OPEN" in any letter case; if either fails, the read is refused. A cancel
        ' click skips this check because the caption no longer matches.
        If cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel" AndAlso (Not MySerialPort1.IsOpen = True Or InStr(UCase(txtCommNumber.Text), "OPEN") = 0) Then
            PlaySound("attention.wav")
            MsgBox("Comm Port NOT Open", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If
        ' A verify keeps the file name label as it is; a fresh read blanks it.
        If VerifyFlag = False Then lblFileName.Text = ""
        lblInfoWindow.Text = "Please Wait ...."
        lblInfoWindow.BackColor = colorBLACK.BackColor
        ' Refresh repaints the label at once, so the wait message is visible before the timers
        ' take over.
        lblInfoWindow.Refresh()

        If cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel" Then
            ' The transfer counters restart from zero for each new read or verify; the cancel
            ' branch resets them as well.
            xcount = 0
            attempts = 0
            WaitReceiveCount = 0

            If VerifyFlag = False Then
                cmdGetDataFromPanel0.Text = "CANCEL Get Data"
                cmdGetDataFromPanel1.Text = "CANCEL Get Data"
                ClearCommBuffer()
            Else
                cmdGetDataFromPanel0.Text = "CANCEL Verify"
                cmdGetDataFromPanel1.Text = "CANCEL Verify"
                ClearCommBuffer()
            End If

            ' All controls are disabled and then the two Get Data buttons are re-enabled, leaving
            ' them as the only way to cancel while the transfer runs.
            disablecontrols()
            cmdGetDataFromPanel0.Enabled = True
            cmdGetDataFromPanel1.Enabled = True
            cmdGetDataFromPanel0.BackColor = colorCANCEL.BackColor
            cmdGetDataFromPanel1.BackColor = colorCANCEL.BackColor

            'Setup everything before the reading takes place, So that all unused bytes are set to 0 before reading
            tempFlashData = MakeString(4160, Chr(0))
            ' tempFlashData starts as 4160 Chr(0) characters. Setting DefeatWarning here stops
            ' BringOutFunctional from showing its factory-data warning, since a read has already
            ' been started.
            DefeatWarning = True

            ' The label reports which start command is active: Protocol 1 when Start_Command
            ' equals Feed1_Start_Command, and Protocol 2 for any other value.
            If Start_Command = Feed1_Start_Command Then
                lblProtocol.Text = "Trying Protocol 1"
            Else
                lblProtocol.Text = "Trying Protocol 2"
            End If

            ' A 1 ms interval makes the first tick come almost at once, on the UI thread after
            ' this routine has returned.
            tmrGetDataHandshake.Interval = 1 'this will turn on very fast
            'This timer will begin the process of handshake and start a free path receive
            tmrGetDataHandshake.Enabled = True
        Else

            ' Cancel branch: restoring the idle caption on both buttons makes the next click start
            ' a new read.
            cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel"
            cmdGetDataFromPanel1.Text = "Get CURRENT Data FROM Panel"

            ' Stopping both timers halts the transfer in whichever phase it has reached, handshake
            ' or data.
            tmrGetData.Enabled = False
            tmrGetData.Interval = 1
            tmrGetDataHandshake.Enabled = False
            tmrGetDataHandshake.Interval = 1
            lblProtocol.Text = ""

            xcount = 0
            attempts = 0
            WaitReceiveCount = 0
            If VerifyFlag = False Then
                lblInfoWindow.Text = "Get Data CANCELLED"
                lblInfoWindow.BackColor = colorBLACK.BackColor
            Else
                lblInfoWindow.Text = "Verify CANCELLED"
                lblInfoWindow.BackColor = colorBLACK.BackColor
            End If
            PlaySound("attention.wav")
            enablecontrols()
            ' The mode flags are cleared only after the cancel message has been chosen, because
            ' that message still reads VerifyFlag for its wording; clearing them keeps a cancelled
            ' verify or config-only run from affecting the next click.
            VerifyFlag = False
            ConfigOnlyFlag = False
            blankchip = False
        End If

    End Sub


    ''' <summary>
    ''' Brings the functional section into line with the functional type radios and the display
    ''' radios, then relabels the fifteen button captions and recolours two panels to match.
    ''' </summary>
    Private Sub SetFunctionalOptions()

        inhibitSetFunctionalOptions = True 'Now we can make changes to the items in this sub without causing recursion

        ' Standard functional re-enables the three display options; with no display fitted, button
        ' numbers are forced on and locked because nothing else can show them. With a display, the
        ' numbers box keeps whatever state the user gave it.
        If radStandardFunctional.Checked = True Then
            chkFuncNumbersDisplayed.Enabled = True
            radPanelHasDisplay.Enabled = True
            radPanelNoDisplay.Enabled = True
            If radPanelNoDisplay.Checked = True Then
                chkFuncNumbersDisplayed.Checked = True
                chkFuncNumbersDisplayed.Enabled = False  'since the display does not exist the numbers MUST show on the button face
            End If
        End If

        ' Step-through forces both the numbers box and Panel Has Display on and locks all three
        ' controls, so none of them can be changed while step-through is selected.
        If radDialStepThru.Checked = True Then
            chkFuncNumbersDisplayed.Checked = True
            chkFuncNumbersDisplayed.Enabled = False  'since the display does not exist the numbers MUST show on the button face
            radPanelHasDisplay.Checked = True
            radPanelHasDisplay.Enabled = False
            radPanelNoDisplay.Enabled = False
        End If

        ' Standard mode labels the rows in keypad order 1-9, A-D, STAR, HASH; the Else covers
        ' every other state, not only step-through, and numbers the same fifteen rows as steps.
        If radStandardFunctional.Checked = True Then
            lblFuncButton0.Text = "1 Button"
            lblFuncButton1.Text = "2 Button"
            lblFuncButton2.Text = "3 Button"
            lblFuncButton3.Text = "4 Button"
            lblFuncButton4.Text = "5 Button"
            lblFuncButton5.Text = "6 Button"
            lblFuncButton6.Text = "7 Button"
            lblFuncButton7.Text = "8 Button"
            lblFuncButton8.Text = "9 Button"
            lblFuncButton9.Text = "A Button"
            lblFuncButton10.Text = "B Button"
            lblFuncButton11.Text = "C Button"
            lblFuncButton12.Text = "D Button"
            lblFuncButton13.Text = "STAR Button"
            lblFuncButton14.Text = "HASH Button"

            pnlFunctionalType.BackColor = colorSTANDARD_FUNCTIONAL.BackColor
        Else
            lblFuncButton0.Text = "1st Step"
            lblFuncButton1.Text = "2nd Step"
            lblFuncButton2.Text = "3rd Step"
            lblFuncButton3.Text = "4th Step"
            lblFuncButton4.Text = "5th Step"
            lblFuncButton5.Text = "6th Step"
            lblFuncButton6.Text = "7th Step"
            lblFuncButton7.Text = "8th Step"
            lblFuncButton8.Text = "9th Step"
            lblFuncButton9.Text = "10th Step"
            lblFuncButton10.Text = "11th Step"
            lblFuncButton11.Text = "12th Step"
            lblFuncButton12.Text = "13th Step"
            lblFuncButton13.Text = "14th Step"
            lblFuncButton14.Text = "15th Step"

            pnlFunctionalType.BackColor = colorSTEP_THRU_FUNCTIONAL_TYPE.BackColor
        End If


        ' The surround colour follows the no-display radio; step-through has just forced Has
        ' Display on, so that mode always gets the has-display colour.
        If radPanelNoDisplay.Checked Then
            pnlDoorPanelHasDisplaySurround.BackColor = color_PANEL_HAS_NO_DISPLAY.BackColor
        Else
            pnlDoorPanelHasDisplaySurround.BackColor = color_PANEL_HAS_DISPLAY.BackColor
        End If

        inhibitSetFunctionalOptions = False 'not set done we can now turn on this routine
    End Sub
    ''' <summary>
    ''' Moves the caret to the end of each listed box without touching SelectionLength and without
    ''' an error handler, so an exception from any line stops the rest. Unlike StartAtEndOfText, it
    ''' runs every time it is called rather than waiting on GoToEndOfText.
    ''' </summary>
    Private Sub SetSel()
        txtFlatPort0.SelectionStart = Len(txtFlatPort0.Text)
        txtFlatPort1.SelectionStart = Len(txtFlatPort1.Text)
        txtFlatPort2.SelectionStart = Len(txtFlatPort2.Text)
        txtFlatPort3.SelectionStart = Len(txtFlatPort3.Text)
        txtFlatPort4.SelectionStart = Len(txtFlatPort4.Text)
        txtFlatPort5.SelectionStart = Len(txtFlatPort5.Text)
        txtFlatPort6.SelectionStart = Len(txtFlatPort6.Text)
        txtFlatPort7.SelectionStart = Len(txtFlatPort7.Text)
        txtDistributionLocation.SelectionStart = Len(txtDistributionLocation.Text)
        txtAlpha.SelectionStart = Len(txtAlpha.Text)
        txtEntryCode0.SelectionStart = Len(txtEntryCode0.Text)
        txtEntryCode1.SelectionStart = Len(txtEntryCode1.Text)
        txtEntryCode2.SelectionStart = Len(txtEntryCode2.Text)
        txtEntryCode3.SelectionStart = Len(txtEntryCode3.Text)
        txtEntryCode4.SelectionStart = Len(txtEntryCode4.Text)
        txtEntryCode5.SelectionStart = Len(txtEntryCode5.Text)
        txtEndNumber.SelectionStart = Len(txtEndNumber.Text)
        txtStartNumber.SelectionStart = Len(txtStartNumber.Text)
        txtEndNumber.SelectionStart = Len(txtEndNumber.Text)
        txtIncrement.SelectionStart = Len(txtIncrement.Text)
        txtSearch.SelectionStart = Len(txtSearch.Text)
        txtFunc0.SelectionStart = Len(txtFunc0.Text)
        txtFunc1.SelectionStart = Len(txtFunc1.Text)
        txtFunc2.SelectionStart = Len(txtFunc2.Text)
        txtFunc3.SelectionStart = Len(txtFunc3.Text)
        txtFunc4.SelectionStart = Len(txtFunc4.Text)
        txtFunc5.SelectionStart = Len(txtFunc5.Text)
        txtFunc6.SelectionStart = Len(txtFunc6.Text)
        txtFunc7.SelectionStart = Len(txtFunc7.Text)
        txtFunc8.SelectionStart = Len(txtFunc8.Text)
        txtFunc9.SelectionStart = Len(txtFunc9.Text)
        txtFunc10.SelectionStart = Len(txtFunc10.Text)
        txtFunc11.SelectionStart = Len(txtFunc11.Text)
        txtFunc12.SelectionStart = Len(txtFunc12.Text)
        txtFunc13.SelectionStart = Len(txtFunc13.Text)
        txtFunc14.SelectionStart = Len(txtFunc14.Text)
        txtCIDCode.SelectionStart = Len(txtCIDCode.Text)
        txtCommNumber.SelectionStart = Len(txtCommNumber.Text)
        txtConfig0.SelectionStart = Len(txtConfig0.Text)
        txtConfig1.SelectionStart = Len(txtConfig1.Text)
        txtConfig2.SelectionStart = Len(txtConfig2.Text)
        txtConfig3.SelectionStart = Len(txtConfig3.Text)
        txtConfig4.SelectionStart = Len(txtConfig4.Text)
        txtConfig5.SelectionStart = Len(txtConfig5.Text)
        txtConfig6.SelectionStart = Len(txtConfig6.Text)
        txtConfig7.SelectionStart = Len(txtConfig7.Text)
        txtTrans.SelectionStart = Len(txtTrans.Text)
        txtTradesDivertNumber.SelectionStart = Len(txtTradesDivertNumber.Text)
    End Sub
    ''' <summary>
    ''' Stops or starts the handshake indicator. With pass False the timer is stopped, the picture
    ''' hidden and the counter reset to 0; with pass True the counter is set to 8 and the timer
    ''' restarted on its 600 ms interval, followed by the handshake sound.
    ''' </summary>
    Private Sub ShowHandShake(ByVal pass As Boolean)
        If pass = False Then
            tmrAnimateHandshake.Enabled = False
            tmrAnimateHandshake.Interval = 600
            HandshakeAnimationCount = 0
            picShowHandshake.Visible = False
            Exit Sub
        End If

        HandshakeAnimationCount = 8 '8 is the special number that will keep animation running

        ' Disabling before enabling restarts the timer, so the first tick comes a full interval
        ' after this call even if the timer was already running.
        tmrAnimateHandshake.Enabled = False
        tmrAnimateHandshake.Interval = 600 'about a half second
        tmrAnimateHandshake.Enabled = True
        PlaySound("HandShake.wav")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sends TextToPrint to PrintDocument1 by copying it into MasterTextToPrint for the length of
    ''' the Print call; PrintDocument.Print raises its page events before returning, so the copy is
    ''' emptied only after printing has finished or failed.
    ''' </summary>
    Private Sub PrintTheDocument()
        'This will simulate a standard VB6 Printer object.
        MasterTextToPrint = TextToPrint
        Dim sx As String = ""
        ' Any error while printing jumps to L1, which shows it and resumes at L0. MasterTextToPrint
        ' is then cleared on both the success and the error path.
        On Error GoTo L1
        Me.PrintDocument1.Print()
L0:
        On Error GoTo 0
        MasterTextToPrint = ""
        Exit Sub

L1:
        ' ErrorToString with no argument returns the message of the current error; Resume L0
        ' clears that error before the cleanup lines run.
        sx = ErrorToString()
        PlaySound("attention.wav")
        MsgBox(sx, MsgBoxStyle.Exclamation, SystemName)
        Resume L0
    End Sub
    ''' <summary>
    ''' Switches the configuration area to the functional section. The factory-data warning shows
    ''' only when DefeatWarning is False and the section is not already visible, so selecting
    ''' functional mode again while it is open, or after a read has begun, gives no message.
    ''' </summary>
    Private Sub BringOutFunctional()
        '~~~~~~~~ Bring Out Functional Section
        If DefeatWarning = False AndAlso pnlFunctionalSection.Visible = False Then 'Not DefeatWarning = TRUE when the warning message was displayed
            Dim sx As String = ""
            sx = sx & "A Functional Door Panel May Already Have "
            sx = sx & "The FUNCTIONAL BUTTON NUMBER Information "
            sx = sx & "Pre Programmed At The Factory." & cr & cr
            sx = sx & "If You Click The 'Get CURRENT Data FROM Panel' Button "
            sx = sx & "First Before You Setup The Panel, "
            sx = sx & "Then You Will Preserve The Factory Data."
            PlaySound("attention.wav")
            MsgBox(sx, MsgBoxStyle.Information, SystemName)
        End If

        ' The codes panel is hidden, disabled and repainted before SetFunctionalOptions rewrites
        ' labels and colours, and only then is the functional panel shown and brought to the
        ' front.
        pnlCodesSection.Visible = False
        pnlCodesSection.Enabled = False
        Refresh()

        '<<<<<<<<<<< Lines Only For This Form >>>>>>>>>>>>>>>>>>>>>>>>
        SetFunctionalOptions()
        '<<<<<<<<<<<<<<<  End Of Lines Only For This Form >>>>>>>>>>>>>

        pnlFunctionalSection.Visible = True
        pnlFunctionalSection.Enabled = True
        pnlFunctionalSection.BringToFront()
        lblConfigurationData.Text = "Configuration Data - Functional Door Panel Mode Selected"
    End Sub
    ''' <summary>
    ''' Mirror of BringOutFunctional for the digital codes section: it hides and disables the
    ''' functional panel, repaints, then shows, enables and raises the codes panel, with no warning
    ''' and no call to SetFunctionalOptions.
    ''' </summary>
    Private Sub BringOutCodes()
        '~~~~~~~~ Bring Out Codes Section
        pnlFunctionalSection.Visible = False
        pnlFunctionalSection.Enabled = False
        Refresh()

        pnlCodesSection.Visible = True
        pnlCodesSection.Enabled = True
        pnlCodesSection.BringToFront()
        lblConfigurationData.Text = "Configuration Data - Digital Door Panel Mode Selected"
    End Sub

#End Region

End Class
