' Handles entry of access codes and the serial transfer of panel data for this form. An entered
' code is cleaned and must be exactly 24 digits. It is combined with the fingerprint and matched
' against the encrypted code list to get a 4-digit number. It is then checked against the
' 8-character records already in the Ancillary1 file, appended there and selected in cmbCID.
' Sending and reading run as tick-driven state machines that share the form-level xcount,
' batchessent, ReceiveFlag, commfailcount, VerifyFlag, ConfigOnlyFlag and blankchip. A finished
' send starts a read-back through commandGetDataFromPanel, which compares what the panel returns
' with FlashData. Every path resets that shared state when it completes, fails or is cancelled.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

#Region "Comms Screen"

    Private Sub cmdEnterCIDCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnterCIDCode.Click

        Dim TempX As String = ""
        Dim tempCIDCodeString As String
        Dim TempCIDCodeStringMainCode As String
        Dim tempCIDCodeNumeric As String
        Dim tempCIDCode As String
        Dim xcount As Long

        ' Does nothing unless the button is both enabled and visible, so the handler only acts
        ' while code entry is offered; UnblockForm hides the button in Drateria modes.
        If Me.cmdEnterCIDCode.Enabled = False Then Exit Sub
        If Me.cmdEnterCIDCode.Visible = False Then Exit Sub

        tempCIDCode = ""
        TempCIDCodeStringMainCode = Me.txtCIDCode.Text
        ' The box is emptied before any check, so after a rejection the user has to type the whole
        ' code again.
        Me.txtCIDCode.Text = ""

        TempCIDCodeStringMainCode = Trim(TempCIDCodeStringMainCode)
        TempCIDCodeStringMainCode = UCase(TempCIDCodeStringMainCode)

        TempCIDCodeStringMainCode = NumbersOnly(TempCIDCodeStringMainCode)
        TempCIDCodeStringMainCode = RotateString(TempCIDCodeStringMainCode, "L", 10)

        tempCIDCodeNumeric = ""
        ' Every character left after NumbersOnly and RotateString must be a digit. The first
        ' non-digit shows the invalid message, whose wording depends on DrateriaMode, and leaves
        ' without going further.
        For xcount = 1 To Len(TempCIDCodeStringMainCode)
            If InStr("0123456789", Mid(TempCIDCodeStringMainCode, xcount, 1)) > 0 Then
                tempCIDCodeNumeric = tempCIDCodeNumeric & Mid(TempCIDCodeStringMainCode, xcount, 1)
            Else
                If DrateriaMode < 1 Then
                    PassInfo = "CID Code Is Invalid"
                Else
                    PassInfo = "Activation Code Is Invalid"
                End If
                infocount = 20
                PlaySound("errorsound.wav")
                Call frmInfo.ShowDialog()
                Call frmInfo.Dispose()
                Exit Sub
            End If
        Next
        ' When no digits remain, the input is treated as a request for the fingerprint rather than
        ' an error: FingerPrintCaption is copied to the clipboard and shown, and focus returns to
        ' the entry box.
        If tempCIDCodeNumeric = "" Then
            Clipboard.SetText(FingerPrintCaption)
            PlaySound("attention.wav")
            MsgBox("Fingerprint = " & FingerPrintCaption, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, SystemName)
            MakeFocus(Me.txtCIDCode)
            Exit Sub
        End If

        ' Exactly 24 digits are required; for example, 23 or 25 digits give the invalid message.
        If Len(tempCIDCodeNumeric) <> 24 Then
            If DrateriaMode < 1 Then
                PassInfo = "CID Code Is Invalid"
            Else
                PassInfo = "Activation Code Is Invalid"
            End If
            infocount = 20
            PlaySound("errorsound.wav")
            Call frmInfo.ShowDialog()
            Call frmInfo.Dispose()
            Exit Sub
        End If

        ' An empty result from XORwithFingerprint is taken as a failed combination and rejected
        ' the same way as a bad length.
        tempCIDCodeNumeric = XORwithFingerprint(tempCIDCodeNumeric)
        If tempCIDCodeNumeric = "" Then
            If DrateriaMode < 1 Then
                PassInfo = "CID Code Is Invalid"
            Else
                PassInfo = "Activation Code Is Invalid"
            End If
            infocount = 20
            PlaySound("errorsound.wav")
            Call frmInfo.ShowDialog()
            Call frmInfo.Dispose()
            Exit Sub
        End If

        ' Without Drateria mode, the code matching Drateria2999EncryptCode is refused with its own
        ' message.
        If DrateriaMode < 1 Then
            If tempCIDCodeNumeric = Drateria2999EncryptCode Then
                PlaySound("errorsound.wav")
                MsgBox("The CID Code You Entered" & cr & "Is For The Drateria Version Of This Software." & cr & "Please Call The Telephone Number Above" & cr & "(In The Title Bar).", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, SystemName)
                Exit Sub
            End If
        End If

        ' A code's number is its 1-based position in the encrypted list, padded to 4 digits, so
        ' position 7 becomes "0007". In DrateriaMode 2 only position 2999 is accepted, and a match
        ' elsewhere falls through to invalid.
        For xcount = 1 To Me.lstCIDencryptedcodes.Items.Count
            ' GetItemFromEncryptedList is indexed from 1, matching the loop's range of 1 to
            ' Items.Count, so the index found is the code's number.
            tempCIDCodeString = GetItemFromEncryptedList(xcount)
            If tempCIDCodeNumeric = tempCIDCodeString Then
                If DrateriaMode = 2 Then
                    If xcount <> 2999 Then
                        Exit For
                    End If
                End If
                tempCIDCode = Trim(Str(xcount))
                tempCIDCode = MakeString(4 - Len(tempCIDCode), "0") & tempCIDCode
                ' Jumps past the invalid message below, carrying the padded number in tempCIDCode.
                GoTo CIDFound
            End If
        Next

        ' Reached when no list entry matched, or when DrateriaMode is 2 and the match was not at
        ' position 2999.
        If DrateriaMode < 1 Then
            PassInfo = "CID Code Is Invalid"
        Else
            PassInfo = "Activation Code Is Invalid"
        End If
        infocount = 20
        PlaySound("errorsound.wav")
        Call frmInfo.ShowDialog()
        Call frmInfo.Dispose()
        Exit Sub

CIDFound:

        ' From here the encrypted form is what gets compared with and stored in Ancillary1, not
        ' the 24-digit value.
        tempCIDCodeNumeric = EncryptDecrypt2(tempCIDCodeNumeric, "E")

        ' Ancillary1 holds back-to-back 8-character records. Each pass takes the leading 8
        ' characters, removes them from the working copy and compares them with the encrypted
        ' code, so a code already recorded is refused.
        TempCIDCodeStringMainCode = OpenFile(StartupDir & "Ancillary1", TempX)
        Do
            tempCIDCodeString = LeftString(TempCIDCodeStringMainCode, 8)
            ' The scan stops at the first chunk shorter than 8 characters, so a trailing partial
            ' record is ignored. Once the records run out it jumps to DoCode, and an empty file
            ' goes straight there.
            If Not Len(tempCIDCodeString) < 8 Then
                TempCIDCodeStringMainCode = RightString(TempCIDCodeStringMainCode, (Len(TempCIDCodeStringMainCode) - 8))
                If tempCIDCodeNumeric = tempCIDCodeString Then
                    If DrateriaMode < 1 Then
                        PassInfo = "This CID Code Is Invalid"
                    Else
                        PassInfo = "This Activation Code Is Invalid"
                    End If
                    infocount = 20
                    PlaySound("errorsound.wav")
                    Call frmInfo.ShowDialog()
                    Call frmInfo.Dispose()
                    Exit Sub
                End If
            Else
                GoTo DoCode
            End If
        Loop

DoCode:

        ' Number 3000 runs eraseALL_CIDcodes and returns without being appended or selected.
        ' Because it is not stored, the duplicate check above will not block entering it again.
        If tempCIDCode = "3000" Then
            eraseALL_CIDcodes()
            PlaySound("pip.wav")
            Exit Sub
        End If

        ' The file is read again rather than reusing the working copy, which the scan consumed,
        ' and the new record is added at the end.
        TempCIDCodeStringMainCode = OpenFile(StartupDir & "Ancillary1", TempX)
        SaveFile(StartupDir & "Ancillary1", TempCIDCodeStringMainCode + tempCIDCodeNumeric, TempX)

        ' UpdateCIDlist rebuilds cmbCID first so the new number can be found and selected; if it
        ' is not in the rebuilt list, the selection is left as it was.
        UpdateCIDlist()
        For xcount = 0 To cmbCID.Items.Count - 1
            If cmbCID.Items(xcount) = tempCIDCode Then
                cmbCID.Text = tempCIDCode
                Exit For
            End If
        Next
        ' Every accepted number except 1000 plays the attention sound.
        If tempCIDCode <> "1000" Then
            PlaySound("attention.wav")
        End If

        ' The confirmation box appears only outside Drateria modes, and the unblock step below
        ' runs whichever mode is active.
        If DrateriaMode < 1 Then
            MsgBox("New CID Code " & tempCIDCode & " Added To Your List", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, SystemName)
        End If
        ' The form is unlocked only while the blocked label is still showing, so later codes just
        ' add to the list.
        If lblBlocked.Visible = True Then
            UnblockForm()
        End If

    End Sub

    ''' <summary>
    ''' Opens the blocked form, as the first accepted code does, and as the start does when this PC
    ''' has codes already.
    ''' </summary>
    Private Sub UnblockForm()

        ' In Drateria modes the code entry controls stay hidden after unlocking.
        If DrateriaMode > 0 Then
            ' These hidden controls are also the checks at the top of cmdEnterCIDCode_Click, so
            ' that handler stays inert afterwards.
            Me.lblCIDcodeEntry.Visible = False
            Me.txtCIDCode.Visible = False
            Me.cmdEnterCIDCode.Visible = False
        End If

        ' The blocking label and image are cleared, and the three picture sections are sent behind
        ' the data controls so those controls become usable.
        Me.lblBlocked.Visible = False
        Me.picFlatSection.Image = Nothing
        Me.picFlatSection.SendToBack()
        Me.picConfigSection.SendToBack()
        Me.picTopSection.SendToBack()
        enablecontrols()
        ' Resets the view to distribution 1 in digital mode before SetDefault and ShowFlatData
        ' fill the controls.
        DistributionNumber = 1
        Me.radDigital.Checked = True
        Me.radFunctional.Checked = False
        SetDefault()
        ShowFlatData(DistributionNumber)
        ' Cleared after the controls are filled, so anything flagged while SetDefault and
        ' ShowFlatData ran is discarded and the unlocked form starts unmodified.
        DataHasChanged = False
        MakeFocus(Me.cmdEnterCIDCode)

    End Sub

    Private Sub lblSwitch0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSwitch0.Click
    End Sub

    Private Sub chkDCNC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDCNC.CheckedChanged
        ' Changes are ignored while InhibitDataHasChanged is set. Otherwise the box marks the data
        ' as changed only when the flat data is not blank or a function number exists, so toggling
        ' it on an empty form records nothing.
        If InhibitDataHasChanged Then Exit Sub
        If FlatDataIsBlank() = False Then
            DataHasChanged = True
        End If
        If FuncFound() = True Then
            DataHasChanged = True
        End If
    End Sub

#End Region

#Region "Get And Send Data"

    Private Sub cmdGetDataFromPanel0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetDataFromPanel0.Click
        ' Both get buttons share commandGetDataFromPanel.
        commandGetDataFromPanel()
    End Sub

    Private Sub cmdSendData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendData.Click

        ' The button's caption is the send state: "Send ALL Data TO Panel" means idle and a click
        ' starts a send, while "CANCEL Send" means a send is running and a click cancels it.
        commfailcount = 0
        If Me.cmdSendData.Text = "Send ALL Data TO Panel" Then
            ' Starting needs the serial port open and the port box showing the word OPEN;
            ' blankchip is cleared on refusal so a later normal send does not write blank bytes.
            If MySerialPort1.IsOpen = False Or InStr(UCase(Me.txtCommNumber.Text), "OPEN") = False Then
                PlaySound("attention.wav")
                MsgBox("Comm Port NOT Open", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, SystemName)
                blankchip = False
                Exit Sub
            End If
        End If

        ' Runs on both the start and cancel paths, before any of the checks below.
        PutFlatData(DistributionNumber)

        If Me.cmdSendData.Text = "Send ALL Data TO Panel" Then
            ' A true result from CheckDuplicates stops the start before anything is sent.
            If CheckDuplicates() Then
                Exit Sub
            End If
        End If

        ' With blankchip set, tmrSendData_Tick sends Chr(255) in place of each FlashData byte, so
        ' the content checks are skipped.
        If Not blankchip Then
            If Me.radFunctional.Checked Then
                If FuncFound() = False Then
                    PlaySound("attention.wav")
                    MsgBox("System Set As Functional BUT There Are NO Function Button Numbers Entered", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, SystemName)
                    Exit Sub
                End If
            End If
            If FlatDataIsBlank() Then
                If Me.cmdSendData.Text = "Send ALL Data TO Panel" Then
                    Dim XMsg As String
                    XMsg = "WARNING - Flat Data Is Blank, Are You Sure You Want To Send?"
                    PlaySound("attention.wav")
                    ' No is the default button, so only an explicit Yes sends blank flat data.
                    If (MessageBox.Show(XMsg, SystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes) = False Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        Me.lblInfoWindow.Text = "Please Wait ...."
        Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor

        Me.lblInfoWindow.Refresh()

        ' Both flags are cleared so the send covers config and flat data, and VerifyFlag is set
        ' later when the final batch is acknowledged.
        ConfigOnlyFlag = False
        VerifyFlag = False

        If Me.cmdSendData.Text = "Send ALL Data TO Panel" Then
            Me.cmdSendData.Text = "CANCEL Send"
            disablecontrols()
            Me.cmdSendData.BackColor = Me.colorCANCEL.BackColor
            Me.cmdSendData.Enabled = True
            ' xcount is the byte offset into FlashData for the next batch, and batchessent counts
            ' acknowledged batches; both must start at zero.
            xcount = 0
            attempts = 0
            ReceiveFlag = False
            batchessent = 0
            WaitReceiveCount = 0
            ClearCommBuffer()
            ' The protocol label reflects whichever start command is currently in use.
            If Start_Command = Feed1_Start_Command Then
                Me.lblProtocol.Text = "Trying Protocol 1"
            Else
                Me.lblProtocol.Text = "Trying Protocol 2"
            End If
            ' Only the handshake timer is started here; tmrSendData is not enabled anywhere in
            ' this handler.
            Me.tmrSendHandshake.Interval = 1
            Me.tmrSendHandshake.Enabled = True
        Else
            ' Cancel stops both timers, resets every counter and flag, and restores the idle
            ' caption, so the next click starts a new send from batch zero.
            Me.tmrSendData.Enabled = False
            Me.tmrSendData.Interval = 1
            Me.tmrSendHandshake.Enabled = False
            Me.tmrSendHandshake.Interval = 1
            xcount = 0
            attempts = 0
            ReceiveFlag = False
            batchessent = 0
            WaitReceiveCount = 0
            Me.cmdSendData.Text = "Send ALL Data TO Panel"
            Me.lblInfoWindow.Text = "Send CANCELLED"
            Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
            PlaySound("attention.wav")
            enablecontrols()
            ConfigOnlyFlag = False
            VerifyFlag = False
            blankchip = False
            Me.lblProtocol.Text = ""

        End If

    End Sub

    Private Sub tmrGetData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrGetData.Tick

        On Error GoTo ErrorHand
        Dim tempX As String
        Dim XCh As Byte
        Dim TempCh As String
        Dim tempInfo As String
        Dim MaxX As Long
        Dim TempVal As Integer

        ' Reading waits while the handshake animation timer runs.
        If Me.tmrAnimateHandshake.Enabled = True Then
            Exit Sub
        End If
        Me.tmrGetData.Interval = 1
        ' xcount 0 means the request has not been sent yet. The first tick sends SPGD, the
        ' 4-character CID and then Chr(255) for a full read or "@" for config only, and sets
        ' xcount to 1 to mark it sent.
        If xcount = 0 Then
            xcount = 1
            tempX = Me.cmbCID.Text
            tempX = Trim(tempX)
            ' A CID such as "0007" is sent as is, while an empty or 5-character entry is replaced
            ' by "----" so the frame keeps its length.
            If Len(tempX) <> 4 Then
                tempX = "----"
            End If
            SendData(Start_Command & "SPGD" & tempX)
            If ConfigOnlyFlag = False Then
                SendData(Chr(255))
            Else
                SendData("@")
            End If
            SendData(End_Command)
        ElseIf xcount >= 1 Then
            ' Each tick drains all waiting bytes. commfailcount rises once per pass and returns to
            ' zero on each byte, so failure comes after more than 300 passes in a row without
            ' data.
            Do While True
                commfailcount = commfailcount + 1
                If commfailcount > 300 Then
                    commfailcount = 0
                    Me.tmrGetData.Enabled = False
                    Me.tmrGetData.Interval = 1
                    Me.cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel"
                    Me.cmdGetDataFromPanel1.Text = "Get CURRENT Data FROM Panel"
                    Me.lblProtocol.Text = ""
                    xcount = 0
                    attempts = 0
                    WaitReceiveCount = 0
                    Me.lblInfoWindow.Text = "Comms FAILED"
                    Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
                    PlaySound("failed.wav")
                    enablecontrols()
                    VerifyFlag = False
                    ConfigOnlyFlag = False
                    blankchip = False
                    GoTo ExitTmrGetData
                End If
                If MySerialPort1.BytesToRead > 0 Then
                    XCh = CByte(MySerialPort1.ReadByte)
                    TempCh = Chr(XCh)

                    If Len(TempCh) > 0 Then
                        commfailcount = 0
                        ' xcount runs one ahead of the byte count, so the n-th byte lands at
                        ' position n of tempFlashData, and bytes past 4160 are counted but not
                        ' stored.
                        xcount = xcount + 1
                        If xcount - 1 <= 4160 Then
                            Mid$(tempFlashData, xcount - 1, 1) = TempCh
                        End If
                        If Not VerifyFlag Then
                            ' Progress is the byte count over the expected total; for example,
                            ' 2080 of 4160 gives 50%. A plain read always divides by 4160, and
                            ' only a config-only verify divides by 64, where 32 bytes give 50%.
                            TempVal = Int((xcount - 1) / 4160 * 100)
                            tempInfo = "Reading " & Trim(Str(TempVal)) & "%"
                        Else
                            If ConfigOnlyFlag = False Then
                                TempVal = Int((xcount - 1) / 4160 * 100)
                            Else
                                TempVal = Int((xcount - 1) / 64 * 100)
                            End If
                            tempInfo = "Verifying " & Trim(Str(TempVal)) & "%"
                        End If
                        ' The label and progress bar are redrawn only when the percentage text
                        ' changes, not on every byte.
                        If UCase(Me.lblInfoWindow.Text) <> UCase(tempInfo) Then
                            ShowProgressBar1(TempVal)
                            Me.lblInfoWindow.Text = tempInfo
                            Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
                        End If
                    End If
                Else
                    Exit Do
                End If
            Loop
            If ConfigOnlyFlag = False Then
                MaxX = 4160
            Else
                MaxX = 64
            End If
            ' The transfer is complete once 4160 bytes arrive, or 64 for config only, and any
            ' surplus is ignored.
            If xcount - 1 >= MaxX Then
                ShowHandShake(False)
                Me.cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel"
                Me.cmdGetDataFromPanel1.Text = "Get CURRENT Data FROM Panel"
                Me.tmrGetData.Enabled = False
                Me.tmrGetData.Interval = 1
                Me.lblProtocol.Text = ""
                xcount = 0
                enablecontrols()
                xcount = 0
                If VerifyFlag = False Then
                    Me.lblInfoWindow.Text = "Get Data Results From Panel" & cr & cr
                    Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Data From Panel Successful"
                    Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
                    ' On a plain read, 4160 bytes of Chr(255) are reported as an unconfigured
                    ' panel; the buffer is zeroed and shown with defaults instead of being kept as
                    ' Chr(255).
                    If LeftString(tempFlashData, 4160) = MakeString(4160, Chr(255)) Then
                        Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & cr & cr & "PANEL Has NEVER Been Configured"
                        Mid$(tempFlashData, 1, 4160) = MakeString(4160, Chr(0))
                        FlashData = tempFlashData
                        ShowFlatData(1)
                        SetDefault()
                        PlaySound("attention.wav")
                        MsgBox("DOOR PANEL Data Is BLANK - DOOR PANEL has Never Been Configured", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, SystemName)
                    Else
                        ' Otherwise the panel's bytes replace FlashData and are marked changed.
                        FlashData = tempFlashData
                        DataHasChanged = True
                        PlaySound("success.wav")
                    End If
                    ' DefeatWarning is held true only while the first unit with data is located
                    ' and shown.
                    DefeatWarning = True
                    FindFirstUnitWithData()
                    ShowFlatData(DistributionNumber)
                    DefeatWarning = False
                Else
                    ' A blank-chip verify checks that config, the first 64 bytes, and flat data,
                    ' from byte 65 on, are all Chr(255). The colour and sound follow whether any
                    ' line in the label contains FAILED.
                    If blankchip Then
                        Me.lblInfoWindow.Text = "Verify Results For Config And Flat Data BLANK" & cr & cr
                        If LeftString(tempFlashData, 64) = MakeString(64, Chr(255)) Then
                            Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Config BLANK OK" & cr
                        End If
                        If LeftString(tempFlashData, 64) <> MakeString(64, Chr(255)) Then
                            Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Config BLANK FAILED" & cr
                        End If
                        If Mid(tempFlashData, 65, 4160) = MakeString(4096, Chr(255)) Then
                            Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Flat Data BLANK OK" & cr
                        End If
                        If Mid(tempFlashData, 65, 4160) <> MakeString(4096, Chr(255)) Then
                            Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Flat Data BLANK FAILED" & cr
                        End If
                        If InStr(UCase(Me.lblInfoWindow.Text), "FAILED") = 0 Then
                            Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
                            PlaySound("success.wav")
                        Else
                            Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
                            PlaySound("failed.wav")
                        End If
                        VerifyFlag = False
                        ConfigOnlyFlag = False
                        blankchip = False
                    Else
                        ' A full verify compares the same two regions against FlashData, the data
                        ' that was sent.
                        If ConfigOnlyFlag = False Then
                            Me.lblInfoWindow.Text = "Verify Results For Config And Flat Data" & cr & cr
                            If LeftString(FlashData, 64) = LeftString(tempFlashData, 64) Then
                                Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Config OK" & cr
                            End If
                            If LeftString(FlashData, 64) <> LeftString(tempFlashData, 64) Then
                                Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Config FAILED" & cr
                            End If
                            If Mid(FlashData, 65, 4160) = Mid(tempFlashData, 65, 4160) Then
                                Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Flat Data OK" & cr
                            End If
                            If Mid(FlashData, 65, 4160) <> Mid(tempFlashData, 65, 4160) Then
                                Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Flat Data FAILED" & cr
                            End If
                            If InStr(UCase(Me.lblInfoWindow.Text), "FAILED") = 0 Then
                                Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
                                PlaySound("success.wav")
                            Else
                                Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
                                PlaySound("failed.wav")
                            End If
                        End If
                        ' A config-only verify compares only the first 64 bytes.
                        If ConfigOnlyFlag Then
                            Me.lblInfoWindow.Text = "Verify Results For Config-Only" & cr & cr
                            If LeftString(FlashData, 64) = LeftString(tempFlashData, 64) Then
                                Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Config OK"
                                Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
                                PlaySound("success.wav")
                            Else
                                Me.lblInfoWindow.Text = Me.lblInfoWindow.Text & "Verify Config FAILED"
                                Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
                                PlaySound("failed.wav")
                            End If
                        End If
                        ' Flags are cleared so the next send or read starts fresh.
                        VerifyFlag = False
                        ConfigOnlyFlag = False
                        blankchip = False
                    End If
                End If
            End If
        End If
ExitTmrGetData:
        On Error GoTo 0
        Exit Sub

ErrorHand:
        ' Any run-time error resets the same state as the timeout and reports Comms FAILED.
        Me.tmrGetData.Enabled = False
        Me.tmrGetData.Interval = 1
        Me.cmdGetDataFromPanel0.Text = "Get CURRENT Data FROM Panel"
        Me.cmdGetDataFromPanel1.Text = "Get CURRENT Data FROM Panel"
        Me.lblProtocol.Text = ""
        xcount = 0
        attempts = 0
        WaitReceiveCount = 0
        Me.lblInfoWindow.Text = "Comms FAILED"
        Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
        PlaySound("failed.wav")
        enablecontrols()
        VerifyFlag = False
        ConfigOnlyFlag = False
        blankchip = False
        Resume ExitTmrGetData


    End Sub

    Private Sub tmrSendData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSendData.Tick

        On Error GoTo ErrorHand
        Dim XCh As Byte
        Dim TempCh As String
        Dim tempX As String
        Dim tempInfo As String
        Dim ycount As Integer

        If Me.tmrAnimateHandshake.Enabled = True Then
            Exit Sub
        End If

        Me.tmrSendData.Interval = 1
        ' ReceiveFlag switches between two phases: when false the tick sends the next batch, and
        ' when true it waits for the panel's acknowledgement.
        If ReceiveFlag = False Then
            commfailcount = 0
            Dim TempVal As Integer
            If ConfigOnlyFlag = False Then
                ' Progress counts the batch being sent; for example, with 32 batches already sent
                ' this shows 33/65, or 50%. A config-only send is one batch and shows 100%.
                TempVal = Int(((batchessent + 1) / 65) * 100)
            Else
                TempVal = Int(((batchessent + 1) / 1) * 100)
            End If
            tempInfo = "Sending " & Trim(Str(TempVal)) & "%"
            If UCase(Me.lblInfoWindow.Text) <> UCase(tempInfo) Then
                ShowProgressBar1(TempVal)
                Me.lblInfoWindow.Text = tempInfo
                Me.lblInfoWindow.BackColor = Me.colorBLACK.BackColor
            End If
            tempX = Me.cmbCID.Text
            tempX = Trim(tempX)
            If Len(tempX) <> 4 Then
                tempX = "----"
            End If
            ' Each batch is framed as SPSD, the 4-character CID or "----", "@", 64 data bytes and
            ' End_Command.
            SendData(Start_Command & "SPSD" & tempX)
            SendData("@")
            For ycount = 1 To 64
                If blankchip = False Then
                    ' xcount advances by 64 per batch, so the first batch sends FlashData bytes 1
                    ' to 64 (config) and 65 batches cover 4160 bytes.
                    TempCh = Mid(FlashData, ycount + xcount, 1)
                    SendData(TempCh)
                Else
                    SendData(Chr(255))
                End If
            Next
            SendData(End_Command)
            batchessent = batchessent + 1
            xcount = xcount + 64
            ReceiveFlag = True
        ElseIf ReceiveFlag = True Then
            If MySerialPort1.BytesToRead > 0 Then
                XCh = CByte(MySerialPort1.ReadByte)
                TempCh = Chr(XCh)

                ' Only one byte is read per tick, and only "=" counts as an acknowledgement. Any
                ' other byte, or none, adds to commfailcount.
                If TempCh = "=" Then
                    commfailcount = 0
                    ' After the last acknowledgement (batch 65, or batch 1 for config only),
                    ' VerifyFlag is set and a read-back begins. The get buttons are enabled with
                    ' the cancel colour while that read runs.
                    If (batchessent = 65 And ConfigOnlyFlag = False) Or (batchessent = 1 And ConfigOnlyFlag = True) Then
                        Me.tmrSendData.Enabled = False
                        Me.tmrSendData.Interval = 1
                        ReceiveFlag = False
                        batchessent = 0
                        Me.cmdSendData.Text = "Send ALL Data TO Panel"
                        Me.cmdSendConfig.Text = "Send Config Data ONLY"
                        VerifyFlag = True
                        disablecontrols()
                        Me.cmdGetDataFromPanel0.Enabled = True
                        Me.cmdGetDataFromPanel1.Enabled = True
                        Me.cmdGetDataFromPanel0.BackColor = Me.colorCANCEL.BackColor
                        Me.cmdGetDataFromPanel1.BackColor = Me.colorCANCEL.BackColor
                        commandGetDataFromPanel()
                        Me.lblProtocol.Text = ""
                    Else
                        ' Any earlier acknowledgement lets the next tick send the following batch.
                        ReceiveFlag = False
                    End If
                    Exit Sub
                End If
            End If
            commfailcount = commfailcount + 1
            ' More than 300 ticks in a row without an acknowledgement abandon the send and restore
            ' the idle captions.
            If commfailcount > 300 Then
                commfailcount = 0
                Me.tmrSendData.Enabled = False
                Me.tmrSendData.Interval = 1
                ReceiveFlag = False
                batchessent = 0
                Me.cmdSendData.Text = "Send ALL Data TO Panel"
                Me.cmdSendConfig.Text = "Send Config Data ONLY"
                enablecontrols()
                VerifyFlag = False
                ConfigOnlyFlag = False
                blankchip = False
                Me.lblInfoWindow.Text = "Comms FAILED"
                Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
                PlaySound("failed.wav")
            End If

        End If

ExitTmrSendData:
        On Error GoTo 0
        Exit Sub

ErrorHand:
        ' Any run-time error resets the send state the same way as the timeout.
        Me.tmrSendData.Enabled = False
        Me.tmrSendData.Interval = 1
        ReceiveFlag = False
        batchessent = 0
        Me.cmdSendData.Text = "Send ALL Data TO Panel"
        Me.cmdSendConfig.Text = "Send Config Data ONLY"
        enablecontrols()
        VerifyFlag = False
        ConfigOnlyFlag = False
        blankchip = False
        Me.lblInfoWindow.Text = "Comms FAILED"
        Me.lblInfoWindow.BackColor = Me.colorDARKRED.BackColor
        PlaySound("failed.wav")
        Resume ExitTmrSendData


    End Sub

#End Region

#Region "General Functions"

    Private Sub cmdGetDataFromPanel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetDataFromPanel1.Click
        ' Same action as the other get button.
        commandGetDataFromPanel()
    End Sub

#End Region

End Class
