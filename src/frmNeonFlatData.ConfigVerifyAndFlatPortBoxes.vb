' Handles the send-config, verify, clear and entry-count buttons, plus the focus, key, mouse and
' text events of the flat-port, search and number-range text boxes on the flat data form. The
' send-config button's caption is its only state: the first click validates and starts
' tmrSendHandshake, whose tick carries on the transfer, and a click while the caption reads
' "CANCEL Send" stops both send timers and restores the controls. Verify and send-config both call
' PutFlatData for the current DistributionNumber and set VerifyFlag and ConfigOnlyFlag in opposite
' ways before the serial work begins. Clear blanks the stored flat data and distribution locations
' after a confirmation prompt. Each text box repeats one pattern: GotFocus highlights the box and
' arms the end-of-text timer, KeyPress filters characters, LostFocus resets the colours, and
' TextChanged marks the data dirty unless InhibitDataHasChanged is set.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

#Region "          CONFIG DATA / VERIFY                                                                                             "


    ''' <summary>
    ''' Start and cancel share this handler, and the branch taken depends on the button caption.
    ''' Both paths still pass the port, functional and duplicate checks below.
    ''' </summary>
    Private Sub cmdSendConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSendConfig.Click

        ' A hidden button does nothing, so neither a start nor a cancel can run while it is not
        ' shown.
        If Not cmdSendConfig.Visible Then
            Exit Sub
        End If

        ' The failure counter is reset before any check, so even an attempt that is rejected below
        ' clears it.
        commfailcount = 0 ' case 5689 VERIFY or CONFIG data was originally being sent on the comm port while other data main still open

        ' The port check applies only when starting, because it tests for the start caption. Or is
        ' not short-circuit, so both tests run, and the port must be open and txtCommNumber must
        ' contain "OPEN" in any letter case.
        If cmdSendConfig.Text = "Send Config Data ONLY" AndAlso (Not MySerialPort1.IsOpen Or InStr(UCase(txtCommNumber.Text), "OPEN") = 0) Then
            PlaySound("attention.wav")
            MsgBox("Comm Port NOT Open", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If

        ' This call runs on the start path and the cancel path alike, before FuncFound and
        ' CheckDuplicates are evaluated.
        PutFlatData(DistributionNumber)

        ' In functional mode at least one function button number must be entered, or the send
        ' stops here with a warning.
        If radFunctional.Checked Then
            If FuncFound() = False Then
                PlaySound("attention.wav")
                MsgBox("System Set As Functional BUT There Are NO Function Button Numbers Entered", MsgBoxStyle.Exclamation, SystemName)
                Exit Sub
            End If
        End If

        ' CheckDuplicates sits ahead of the caption test, so a True result ends a cancel click
        ' too, and the timers then keep running.
        If CheckDuplicates() Then
            Return
        End If

        lblInfoWindow.Text = "Please Wait ...."
        lblInfoWindow.BackColor = colorBLACK.BackColor
        ' Refresh repaints the label at once, because the handler keeps working on the UI thread
        ' before it returns.
        lblInfoWindow.Refresh()

        ' Both flags are set here for the send. The cancel branch below clears ConfigOnlyFlag
        ' again.
        ConfigOnlyFlag = True
        VerifyFlag = False
        If cmdSendConfig.Text = "Send Config Data ONLY" Then
            cmdSendConfig.Text = "CANCEL Send"
            ' disablecontrols also covers this button, so it is re-enabled straight after in its
            ' cancel colour to stay clickable as the cancel.
            disablecontrols()
            cmdSendConfig.BackColor = colorCANCEL.BackColor
            cmdSendConfig.Enabled = True
            ' The counters used by the timer-driven transfer start at zero for each new send.
            xcount = 0
            attempts = 0
            ReceiveFlag = False
            batchessent = 0
            WaitReceiveCount = 0
            ' The receive buffer is cleared before the handshake so that leftover bytes are not
            ' read as a reply.
            ClearCommBuffer()
            ' The protocol label follows Start_Command: it shows protocol 1 when Start_Command
            ' equals Feed1_Start_Command, and protocol 2 otherwise.
            If Start_Command = Feed1_Start_Command Then
                lblProtocol.Text = "Trying Protocol 1"
            Else
                lblProtocol.Text = "Trying Protocol 2"
            End If

            ' A 1 ms interval makes the handshake timer fire on the next tick. From there the
            ' transfer goes on in the timer handlers, not here.
            tmrSendHandshake.Interval = 1
            tmrSendHandshake.Enabled = True
        Else
            ' Cancel disables both timers first, so no tick runs during the reset, and puts their
            ' intervals back to 1 for the next start.
            tmrSendData.Enabled = False
            tmrSendData.Interval = 1
            tmrSendHandshake.Enabled = False
            tmrSendHandshake.Interval = 1
            xcount = 0
            ' Restoring the start caption returns the button to its idle state, so the next click
            ' takes the start branch again.
            cmdSendConfig.Text = "Send Config Data ONLY"
            lblInfoWindow.Text = "Send CANCELLED"
            lblInfoWindow.BackColor = colorBLACK.BackColor
            PlaySound("attention.wav")
            enablecontrols()
            ' ConfigOnlyFlag, VerifyFlag and blankchip all end False after a cancel, matching the
            ' state before any send.
            ConfigOnlyFlag = False
            VerifyFlag = False
            blankchip = False
            lblProtocol.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Verify has no cancel branch of its own. The two get-data buttons act as the cancel controls
    ''' while the read runs.
    ''' </summary>
    Private Sub cmdVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerify.Click

        ' The same two-part port test as send-config, but applied every time, because this handler
        ' only starts work.
        If Not MySerialPort1.IsOpen Or InStr(UCase(txtCommNumber.Text), "OPEN") = 0 Then
            PlaySound("attention.wav")
            MsgBox("Comm Port NOT Open", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If

        ' The current distribution goes through PutFlatData before the panel is read for
        ' comparison.
        PutFlatData(DistributionNumber)

        disablecontrols()

        ' disablecontrols is followed by re-enabling the two get-data buttons in the cancel
        ' colour, so the user can still stop the read.
        cmdGetDataFromPanel0.Enabled = True
        cmdGetDataFromPanel1.Enabled = True

        cmdGetDataFromPanel0.BackColor = colorCANCEL.BackColor
        cmdGetDataFromPanel1.BackColor = colorCANCEL.BackColor

        ' These flag values are in place before commandGetDataFromPanel runs: verify on,
        ' config-only off, blankchip off.
        VerifyFlag = True
        ConfigOnlyFlag = False
        blankchip = False

        commandGetDataFromPanel()

    End Sub

#End Region


#Region "          INFO BAR SEARCH DATA                                                                                             "

    ''' <summary>
    ''' A True from CheckDuplicates stops the count. Otherwise the view jumps to the first unit with
    ''' data, redisplays the current distribution and then shows the entry count.
    ''' </summary>
    Private Sub cmdNumberOfEntries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNumberOfEntries.Click
        If CheckDuplicates() Then
            Return
        End If
        FindFirstUnitWithData()
        ShowFlatData(DistributionNumber)
        ShowNumberOfEntries()
    End Sub

    ''' <summary>
    ''' Clear asks for confirmation and then wipes the flat data and every distribution location,
    ''' leaving the other data alone.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click

        ' PutFlatData runs first, so the blank tests below are evaluated after it for the current
        ' DistributionNumber.
        PutFlatData(DistributionNumber)
        ' And is not short-circuit, so both blank tests run. The "nothing to clear" message
        ' appears only when both kinds of data are blank.
        If FlatDataIsBlank() And DistributionLocationDataIsBlank() Then
            PlaySound("attention.wav")
            MsgBox("There Is NO Flat Data To Clear", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If

        PlaySound("attention.wav")
        Dim a As Integer
        ' Button2 is the default, so pressing Enter answers No and clears nothing.
        Select Case MessageBox.Show("Do You Wish To Clear ALL Flat And Distribution Location Data?", SystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            Case DialogResult.Yes
                ' All three mode flags are reset so that no later send or verify starts in a stale
                ' mode.
                VerifyFlag = False
                ConfigOnlyFlag = False ' first time this was set to false since config only data is not cleared  - previously this was not necessary since the form is not closed
                blankchip = False
                lblFileName.Text = ""
                txtSearch.Text = ""
                ' The start, end and increment boxes go back to "1", which their KeyPress filters
                ' would accept as typed input.
                txtStartNumber.Text = "1"
                txtEndNumber.Text = "1"
                txtIncrement.Text = "1"

                ' &H41 is 65, so positions 65 through 4160 are nulled: 4096 characters in each
                ' buffer. Positions 1 to 64 are kept, and the Mid statement overwrites in place,
                ' so both strings must already be at least 4160 characters long.
                For a = &H41 To 4160
                    Mid(FlashData, a, 1) = vbNullChar
                    Mid(tempFlashData, a, 1) = vbNullChar
                Next

                ' The view goes back to distribution 1, and all 256 location entries (indexes 0 to
                ' 255) are emptied.
                DistributionNumber = 1

                For a = 0 To 255
                    DistributionLocation(a) = ""
                Next

                ' The redisplay after clearing shows the now-empty distribution 1.
                ShowFlatData(DistributionNumber)

                PlaySound("attention.wav")
                MsgBox("Flat Data Cleared." & cr & "Distribution Location Data Cleared." & cr & cr & _
                       "Remember, ALL Other Data, i.e. Config Data And Any Notes Are Unchanged.", MsgBoxStyle.Information, SystemName)

            ' Answering No leaves every value unchanged.
            Case DialogResult.No

        End Select

    End Sub

#End Region


#Region " TEXT BOXES                                                                      "

    ''' <summary>
    ''' Every box on the form is reset to its normal colour before this one is highlighted, so only
    ''' one box is ever highlighted.
    ''' </summary>
    Private Sub txtFlatPort0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort0.GotFocus
        SetAlltxtBackColor()

        txtFlatPort0.BackColor = colorPALE_AQUA.BackColor
        ' Switching the timer off and on again restarts its countdown, so each new focus gets a
        ' full interval. GoToEndOfText is the flag that the MouseUp handler's StartAtEndOfText
        ' call works alongside.
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    ''' <summary>
    ''' The key is upper-cased first, so lowercase a to f are accepted and stored as capitals.
    ''' </summary>
    Private Sub txtFlatPort0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort0.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        ' InStr returns 0 when the key is absent, and the key is then swallowed. Backspace is in
        ' the allowed set so that deleting still works.
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' A zero is refused only while the trimmed text is empty. For example, typing "0" into
            ' an empty box does nothing, while "1" then "0" gives "10". The test looks at the
            ' whole text and not the caret, so a zero typed in front of existing digits is still
            ' accepted.
            If Trim(txtFlatPort(0).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Losing focus resets all the colours, which removes this box's highlight.
    ''' </summary>
    Private Sub txtFlatPort0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort0.LostFocus
        SetAlltxtBackColor()
    End Sub

    ''' <summary>
    ''' A mouse click inside the box calls StartAtEndOfText, which pairs with the flag and timer set
    ''' on focus.
    ''' </summary>
    Private Sub txtFlatPort0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort0.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Edits mark the data as changed only while InhibitDataHasChanged is False. Code that sets the
    ''' inhibit flag can fill the box without setting DataHasChanged.
    ''' </summary>
    Private Sub txtFlatPort0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort0.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub

    '----------------------------------------------------------------------------------------------1

    Private Sub txtFlatPort1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort1.GotFocus
        ' Port 1 follows the port 0 handlers exactly: highlight, timer restart and end-of-text
        ' flag.
        SetAlltxtBackColor()

        txtFlatPort1.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort1.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test reads txtFlatPort(1), the indexed entry for this box.
            If Trim(txtFlatPort(1).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtFlatPort1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort1.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort1.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    Private Sub txtFlatPort1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort1.TextChanged
        ' The dirty-flag rule is the same as for port 0.
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub


    '----------------------------------------------------------------------------------------------2

    Private Sub txtFlatPort2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort2.KeyPress

        ' Port 2 uses the same hex filter. Its handlers are declared in a different order but
        ' behave like port 0's.
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test for port 2 reads txtFlatPort(2).
            If Trim(txtFlatPort(2).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtFlatPort2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort2.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort2.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    Private Sub txtFlatPort2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort2.GotFocus
        SetAlltxtBackColor()
        ' Focus handling for port 2 matches port 0.
        txtFlatPort2.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort2.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub


    '----------------------------------------------------------------------------------------------3

    Private Sub txtFlatPort3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort3.GotFocus
        ' Port 3 repeats the port 0 focus pattern.
        SetAlltxtBackColor()
        txtFlatPort3.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort3.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test for port 3 reads txtFlatPort(3).
            If Trim(txtFlatPort(3).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtFlatPort3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort3.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort3.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    Private Sub txtFlatPort3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort3.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub


    '----------------------------------------------------------------------------------------------4

    Private Sub txtFlatPort4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort4.GotFocus
        ' Port 4 repeats the port 0 focus pattern.
        SetAlltxtBackColor()
        txtFlatPort4.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort4.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test for port 4 reads txtFlatPort(4).
            If Trim(txtFlatPort(4).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtFlatPort4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort4.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort4.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    Private Sub txtFlatPort4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort4.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub

    '----------------------------------------------------------------------------------------------5

    Private Sub txtFlatPort5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort5.GotFocus
        ' Port 5 repeats the port 0 focus pattern.
        SetAlltxtBackColor()
        txtFlatPort5.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort5.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test for port 5 reads txtFlatPort(5).
            If Trim(txtFlatPort(5).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub


    Private Sub txtFlatPort5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort5.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort5.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    Private Sub txtFlatPort5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort5.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub

    '----------------------------------------------------------------------------------------------6

    Private Sub txtFlatPort6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort6.GotFocus
        ' Port 6 repeats the port 0 focus pattern.
        SetAlltxtBackColor()
        txtFlatPort6.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort6.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test for port 6 reads txtFlatPort(6).
            If Trim(txtFlatPort(6).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtFlatPort6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort6.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort6.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub


    Private Sub txtFlatPort6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort6.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub
    '----------------------------------------------------------------------------------------------7


    Private Sub txtFlatPort7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort7.GotFocus
        ' Port 7 is the last flat-port box and repeats the port 0 focus pattern.
        SetAlltxtBackColor()
        txtFlatPort7.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtFlatPort7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatPort7.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' The leading-zero test for port 7 reads txtFlatPort(7).
            If Trim(txtFlatPort(7).Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub


    Private Sub txtFlatPort7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort7.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtFlatPort7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlatPort7.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    Private Sub txtFlatPort7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlatPort7.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub

    '----------------------------------------------------------------------------------------------8

    Private Sub txtSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus
        ' The search box gets the same highlight and end-of-text handling as the port boxes.
        SetAlltxtBackColor()
        txtSearch.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress

        ' Search accepts the same hex digits as the port boxes, with no leading zero.
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            If Trim(txtSearch.Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub


    Private Sub txtSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtSearch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSearch.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' The handler is empty, so editing the search text never sets DataHasChanged.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub

    '----------------------------------------------------------------------------------------------9

    Private Sub txtStartNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartNumber.GotFocus
        ' The start, end and increment boxes share the focus pattern of the boxes above.
        SetAlltxtBackColor()
        txtStartNumber.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtStartNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStartNumber.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        ' These range boxes accept only decimal digits and backspace, so A to F are refused even
        ' after upper-casing.
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            ' Refusing a leading zero keeps a typed start value at 1 or more. Pasted text is not
            ' filtered.
            If Trim(txtStartNumber.Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub


    Private Sub txtStartNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartNumber.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtStartNumber_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtStartNumber.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub


    ''' <summary>
    ''' Changing the start number does not mark the data as changed.
    ''' </summary>
    Private Sub txtStartNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartNumber.TextChanged

    End Sub


    '----------------------------------------------------------------------------------------------10

    Private Sub txtEndNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndNumber.GotFocus
        SetAlltxtBackColor()
        txtEndNumber.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtEndNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEndNumber.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        ' The end number uses the same decimal-only, no-leading-zero rule as the start number.
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            If Trim(txtEndNumber.Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtEndNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndNumber.LostFocus
        SetAlltxtBackColor()
    End Sub


    Private Sub txtEndNumber_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEndNumber.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' The empty handler leaves DataHasChanged untouched for end-number edits.
    ''' </summary>
    Private Sub txtEndNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndNumber.TextChanged

    End Sub

    '----------------------------------------------------------------------------------------------11

    Private Sub txtIncrement_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncrement.GotFocus
        SetAlltxtBackColor()
        txtIncrement.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtIncrement_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncrement.KeyPress

        e.KeyChar = UCase(e.KeyChar)
        ' The increment is decimal only, and a typed value cannot start with zero, so it can never
        ' be typed as 0.
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        'disallow the first digit to be a zero
        If e.KeyChar = "0" Then
            If Trim(txtIncrement.Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtIncrement_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncrement.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtIncrement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIncrement.MouseUp 'Case 5774 10/22/2014
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Increment edits, like the other range boxes, leave the dirty flag alone.
    ''' </summary>
    Private Sub txtIncrement_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncrement.TextChanged

    End Sub

#End Region

End Class
