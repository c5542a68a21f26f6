' Event handlers for a form that edits a string, FlashData, holding 255 nodes of eight
' two-character port entries from position 65 on. The form can search that data for a four-digit
' number, fill ports with a run of numbers, step the shown node with press-and-hold repeat, and
' limit the eight config boxes to digits. DistributionNumber selects the shown node and is shared
' by all of these. PutFlatData is called before the node changes or FlashData is scanned or
' written, and ShowFlatData is called once the node or data has changed. InhibitDataHasChanged
' stops the config boxes from setting DataHasChanged while timer ticks clear the display.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds every entry equal to the typed number, moving to each entry's node and flashing the
    ''' matching port box. With several matches it steps through them, asking the user after each
    ''' one.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        If txtSearch.Text = "" Then
            PlaySound("attention.wav")
            MsgBox("No Flat Number Entered", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If

        ' portIndex and flash are Byte counters; portIndex indexes txtFlatPort, which has eight
        ' boxes, 0 to 7.
        Dim searchKey, fullString As String, unit As Integer, unitPort As Integer, portIndex, flash As Byte, WorkingMatchNumber As Integer, matchcount As Integer

        WorkingMatchNumber = 0
        ' Called before the scan below reads FlashData and before DistributionNumber can change.
        PutFlatData(DistributionNumber)
        ' Two-character placeholder whose characters are replaced by the two encoded digit pairs
        ' below.
        searchKey = "  "
        ' These start values make the first entry at 65 node 1, port 1 after the first increment
        ' in the second loop.
        unitPort = 0
        unit = 1

        fullString = Trim(txtSearch.Text)
        ' Left-pads to four digits so the text splits into two pairs. Example: "123" becomes
        ' "0123", giving pairs "01" and "23", each turned into one character by Convert2DigToByte.
        fullString = MakeString(4 - Len(fullString), "0") & fullString
        Dim digitPair As String = Mid$(fullString, 1, 2)
        Dim pairByte As Byte = Convert2DigToByte(digitPair)
        Mid$(searchKey, 1, 1) = Chr(pairByte)
        digitPair = Mid$(fullString, 3, 2)
        pairByte = Convert2DigToByte(digitPair)
        Mid$(searchKey, 2, 1) = Chr(pairByte)

        txtSearch.Text = ""
        For digit As Byte = 1 To 4
            If Mid$(fullString, digit, 1) > "0" Then
                txtSearch.Text = Mid$(fullString, digit, 4)
                Exit For
            End If
        Next

        'count matches
        matchcount = 0
        ' From 65 to 4143 in steps of 2 is 2040 entries, which is 255 nodes of eight ports, 16
        ' characters per node.
        For flashPosition As Integer = 65 To 4143 Step 2
            If searchKey = Mid$(FlashData, flashPosition, 2) Then
                matchcount += 1
            End If
        Next


        ' The total is reported up front; WorkingMatchNumber then counts which of these matches is
        ' being shown.
        If matchcount > 1 Then
            PlaySound("attention.wav")
            MsgBox("Multiple Matches (" & Trim(Str(matchcount)) & ")", MsgBoxStyle.Information, SystemName)
        End If

        ' unitPort counts ports 1 to 8 within a node and unit is the node of the entry at
        ' flashPosition. unit moves on every eighth entry and is held at 255.
        For flashPosition As Integer = 65 To 4143 Step 2
            If unitPort > 7 Then
                unitPort = 0
                If unit < 255 Then
                    unit += 1
                End If
            End If
            unitPort += 1


            ' The second loop repeats the match test so each match is handled in FlashData order,
            ' with unit and unitPort giving its place.
            If searchKey = Mid$(FlashData, flashPosition, 2) Then
                ' The node is redisplayed only when the match lies in another node. Several
                ' matches in one node therefore keep the red marks left by earlier matches.
                If DistributionNumber <> unit Then
                    DistributionNumber = unit

                    ShowFlatData(DistributionNumber)
                    Refresh()
                End If

                For portIndex = 0 To 7

                    ' A port already shown red is skipped, so a later match in the same node moves
                    ' on to the next box with the same number instead of flashing the first one
                    ' again.
                    If txtFlatPort(portIndex).BackColor <> colorRED.BackColor Then
                        If txtFlatPort(portIndex).Text = txtSearch.Text Then
                            ' Six cycles of normal colours then red, each held by delay(8),
                            ' leaving the box red with white text to mark the match.
                            For flash = 1 To 6
                                txtFlatPort(portIndex).BackColor = colorTEXTBACKCOLOR.BackColor
                                txtFlatPort(portIndex).ForeColor = colorTEXTFORECOLOR.BackColor
                                txtFlatPort(portIndex).Refresh()
                                delay(8)
                                txtFlatPort(portIndex).BackColor = colorRED.BackColor
                                txtFlatPort(portIndex).ForeColor = colorWHITE.BackColor
                                txtFlatPort(portIndex).Refresh()
                                delay(8)
                            Next

                            If matchcount > 1 Then
                                WorkingMatchNumber += 1
                                ' The last of several matches is reported, and the search stops
                                ' without asking about a next one.
                                If WorkingMatchNumber = matchcount Then
                                    PlaySound("attention.wav")
                                    MsgBox("Match (" & Trim(Str(WorkingMatchNumber)) & " Of " & Trim(Str(matchcount)) & ")", MsgBoxStyle.Information, SystemName)
                                    Exit Sub
                                Else
                                    PlaySound("attention.wav")
                                    Dim prompt As String = "Match (" & _
                                                          Trim(Str(WorkingMatchNumber)) & _
                                                          " Of " & _
                                                          Trim(Str(matchcount)) & _
                                                          ")" & cr & cr & "Do You Want To See Next Match?"

                                    ' Button2, No, is the default, so pressing Enter ends the
                                    ' search.
                                    Dim answer As Integer = MessageBox.Show(prompt, _
                                                                         SystemName, _
                                                      System.Windows.Forms.MessageBoxButtons.YesNo, _
                                                      System.Windows.Forms.MessageBoxIcon.Question, _
                                                      System.Windows.Forms.MessageBoxDefaultButton.Button2)

                                    If answer <> DialogResult.Yes Then
                                        Exit Sub
                                    End If
                                    ' Leaves only the port loop; the scan goes on at the next
                                    ' FlashData entry. The next match in this node is then found
                                    ' when that entry is reached.
                                    Exit For
                                End If

                            Else
                                ' With a single match the search ends as soon as its port has
                                ' flashed.
                                If matchcount < 2 Then
                                    Exit Sub
                                End If
                            End If

                        End If
                    End If

                Next

                ' A single match also ends the search here, even when no port box held matching
                ' text.
                If matchcount < 2 Then
                    Exit Sub
                End If
            End If


            ' Reaching the last entry without an earlier exit means no match was shown. Example:
            ' with matchcount 0 every entry is tested, then "NOT found" is reported.
            If flashPosition >= 4143 Then
                fullString = txtSearch.Text
                fullString = Trim(fullString)
                PlaySound("attention.wav")
                MsgBox(fullString & " NOT Found", MsgBoxStyle.Information, SystemName)
                Exit Sub
            End If

        Next
    End Sub


    ''' <summary>
    ''' Writes a rising run of numbers into FlashData, starting at the first port of the shown node
    ''' whose text is FFFF. The run can continue into the nodes that follow.
    ''' </summary>
    Private Sub cmdAutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAutoFill.Click
        Dim increment, number, endNumber As Integer
        Dim flashPosition As Integer, fullString As String, startPosition As Integer, digitPair As String, pairByte As Byte
        startPosition = 0


        ' A DistributionNumber of 0 or less is set to node 1 and shown before the port boxes are
        ' read.
        If DistributionNumber < 1 Then
            DistributionNumber = 1
            ShowFlatData(DistributionNumber)
        End If


        Dim portIndex As Integer

        For portIndex = 0 To 7
            If txtFlatPort(portIndex).Text = "FFFF" Then
                ' Start position of the first FFFF port, using the same layout as the search.
                ' Example: node 3, port 2 gives 16*2 + 65 + 4 = 101. Any found position is at
                ' least 65, so startPosition = 0 means no FFFF port.
                startPosition = 16 * (DistributionNumber - 1) 'data before current distribution
                startPosition += 65
                startPosition += (portIndex * 2) 'data before current element
                Exit For
            End If
        Next
        If startPosition = 0 Then
            PlaySound("attention.wav")
            MsgBox("Type FFFF in the port output text box" & cr & "where you would like Auto Fill to start", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If


        ' Runs before the loop writes FlashData, and ShowFlatData only after it, so the display
        ' ends up showing the filled values.
        PutFlatData(DistributionNumber)

        ' Val returns 0 for empty or non-numeric text, and the checks below raise that to 1.
        ' Increment has a lower bound only.
        increment = Val(txtIncrement.Text)
        number = Val(txtStartNumber.Text)
        endNumber = Val(txtEndNumber.Text)

        If number < 1 Then number = 1
        If endNumber < 1 Then endNumber = 1
        If increment < 1 Then increment = 1
        If number > 9999 Then number = 9999
        If endNumber > 9999 Then endNumber = 9999

        ' The clamped values are written back, so the boxes show what was actually used.
        txtIncrement.Text = Trim(Str(increment))
        txtStartNumber.Text = Trim(Str(number))
        txtEndNumber.Text = Trim(Str(endNumber))

        ' The loop is not limited to the shown node. Example: starting at node 3 port 2 with 20
        ' numbers fills ports 2 to 8 of node 3, all of node 4, then ports 1 to 5 of node 5.
        For flashPosition = 65 To 4143 Step 2
            If flashPosition >= startPosition Then
                ' Str$ adds a leading space for positive numbers, which Trim removes. The number
                ' is then padded to four digits and encoded as two characters, the same way the
                ' search key is built.
                fullString = Str$(number)
                fullString = Trim(fullString)
                fullString = MakeString(4 - Len(fullString), "0") & fullString
                digitPair = Mid$(fullString, 1, 2)
                pairByte = Convert2DigToByte(digitPair)
                Mid$(FlashData, flashPosition, 1) = Chr(pairByte)
                digitPair = Mid$(fullString, 3, 2)
                pairByte = Convert2DigToByte(digitPair)
                Mid$(FlashData, flashPosition + 1, 1) = Chr(pairByte)
                ' The current value is written before this test, so at least one number is always
                ' written, even when start exceeds end. Example: start 101, increment 2, end 105
                ' writes 101, 103, 105. number only grows when number + increment is at most
                ' endNumber, so it never passes 9999.
                If number + increment > endNumber Then
                    Exit For
                End If
                number += increment
            End If
        Next
        ' Redisplays the shown node; only it is visible, though later nodes may also have changed.
        ShowFlatData(DistributionNumber)
        xcount = 0
    End Sub

    ''' <summary>
    ''' Stepping runs on MouseDown and MouseUp, so the Click handler has nothing to do.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
    End Sub

    ''' <summary>
    ''' Repeat step to the previous node while cmdPrevious is held. MouseDown arms this timer with
    ''' an interval of 1000, so the first tick comes after one second and later ticks every 30 ms.
    ''' </summary>
    Private Sub tmrPrevious_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPrevious.Tick
        ' Keeps the TextChanged handlers from setting DataHasChanged while boxes are cleared and
        ' the node changes.
        InhibitDataHasChanged = True
        ' Only the first tick, still at 1000, clears the port and config boxes. Later fast ticks
        ' leave them empty and do not reload them; MouseUp shows the final node's data.
        If tmrPrevious.Interval = 1000 Then
            ClearPortsText()
            ClearCBtext()
        End If


        If DistributionNumber > 1 Then
            DistributionNumber -= 1
        Else
            ' Wraps from node 1 to node 255, with a beep to mark the wrap.
            DistributionNumber = 255
            Beep()
        End If

        lblDistributionUnit.Text = Trim(Str(DistributionNumber))

        SetDILswitchesValue(DistributionNumber)

        ' Later ticks repeat every 30 ms until MouseUp stops the timer.
        tmrPrevious.Interval = 30

        InhibitDataHasChanged = False
    End Sub

    ''' <summary>
    ''' Same as tmrPrevious_Tick but steps upward, wrapping from 255 to 1. The first tick also
    ''' clears the distribution location text.
    ''' </summary>
    Private Sub tmrNext_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNext.Tick
        InhibitDataHasChanged = True
        If tmrNext.Interval = 1000 Then
            ClearPortsText()
            ClearCBtext()
            ClearDistributionLocationText()
        End If


        If DistributionNumber < 255 Then
            DistributionNumber += 1
        Else
            DistributionNumber = 1
            Beep()
        End If

        lblDistributionUnit.Text = Trim(Str(DistributionNumber))

        SetDILswitchesValue(DistributionNumber)

        tmrNext.Interval = 30

        InhibitDataHasChanged = False
    End Sub

    ''' <summary>
    ''' Stepping runs on MouseDown and MouseUp, so the Click handler has nothing to do.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
    End Sub



    ''' <summary>
    ''' Steps back one node at once, then starts tmrPrevious for press-and-hold repeat.
    ''' </summary>
    Private Sub cmdPrevious_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPrevious.MouseDown
        ' With cmbCID set to "1000" the user may not leave node 1. The handler returns before
        ' saving, stepping or starting a timer.
        If DistributionNumber = 1 AndAlso cmbCID.Text = "1000" Then
            PlaySound("attention.wav")
            MsgBox("ONLY Distribution Node 1" & cr & _
                  "Is Available For A Door Panel" & cr & _
                  "In DEMO MODE.", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If
        ' Runs before DistributionNumber changes, so it receives the node being left.
        PutFlatData(DistributionNumber)

        If DistributionNumber > 1 Then
            DistributionNumber -= 1
        Else
            DistributionNumber = 255
            Beep()
        End If

        lblDistributionUnit.Text = Trim(Str(DistributionNumber))

        SetDILswitchesValue(DistributionNumber)

        ShowFlatData(DistributionNumber)

        ' Both timers are stopped first so only one direction repeats. Disabling and then
        ' re-enabling restarts the one-second wait from zero.
        tmrNext.Enabled = False
        tmrPrevious.Enabled = False
        tmrPrevious.Interval = 1000
        tmrPrevious.Enabled = True
    End Sub

    ''' <summary>
    ''' Ends any repeat and resets both intervals to 1000, so the next press again waits one second
    ''' before repeating.
    ''' </summary>
    Private Sub cmdPrevious_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPrevious.MouseUp
        tmrPrevious.Enabled = False
        tmrNext.Enabled = False
        tmrPrevious.Interval = 1000
        tmrNext.Interval = 1000
        ' Needed because the timer ticks change the node and clear the boxes without showing the
        ' new node's data.
        ShowFlatData(DistributionNumber)
    End Sub

    ''' <summary>
    ''' Mirror of cmdPrevious_MouseDown: steps forward one node, wrapping from 255 to 1, then starts
    ''' tmrNext.
    ''' </summary>
    Private Sub cmdNext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdNext.MouseDown
        If DistributionNumber = 1 AndAlso cmbCID.Text = "1000" Then
            PlaySound("attention.wav")
            MsgBox("ONLY Distribution Node 1" & cr & _
                   "Is Available For A Door Panel" & cr & _
                   "In DEMO MODE.", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If
        PutFlatData(DistributionNumber)

        If DistributionNumber < 255 Then
            DistributionNumber += 1
        Else
            DistributionNumber = 1
            Beep()
        End If

        lblDistributionUnit.Text = Trim(Str(DistributionNumber))

        SetDILswitchesValue(DistributionNumber)

        ShowFlatData(DistributionNumber)

        tmrPrevious.Enabled = False
        tmrNext.Enabled = False
        tmrNext.Interval = 1000
        tmrNext.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as cmdPrevious_MouseUp; either button's release stops both timers.
    ''' </summary>
    Private Sub cmdNext_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdNext.MouseUp
        tmrPrevious.Enabled = False
        tmrNext.Enabled = False
        tmrPrevious.Interval = 1000
        tmrNext.Interval = 1000
        ShowFlatData(DistributionNumber)
    End Sub

    ''' <summary>
    ''' The handler for the open dialog's FileOk event is empty.
    ''' </summary>
    Private Sub dlgOPEN_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOPEN.FileOk

    End Sub

    ''' <summary>
    ''' Highlights this box after SetAlltxtBackColor resets all boxes, then sets GoToEndOfText and
    ''' restarts tmrCancelGoToEndOfText from zero by disabling it and enabling it again.
    ''' </summary>
    Private Sub txtConfig3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig3.GotFocus
        SetAlltxtBackColor()
        txtConfig3.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    Private Sub txtConfig3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig3.KeyPress
        ' UCase has no effect on digits or backspace; only those pass the test below.
        e.KeyChar = UCase(e.KeyChar)
        ' Any other key is discarded by marking it handled.
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        ' A second zero is refused when the text already starts with "0". Example: with "0" in the
        ' box, typing 0 does nothing, but "10" then 0 gives "100".
        If e.KeyChar = "0" Then
            If LeftString(txtConfig3.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtConfig3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig3.LostFocus
        SetAlltxtBackColor()
    End Sub
    ''' <summary>
    ''' Mouse clicks in the box go to StartAtEndOfText, which the other config boxes also call.
    ''' </summary>
    Private Sub txtConfig3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig3.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Marks the data changed unless InhibitDataHasChanged is set, then removes leading zeros.
    ''' </summary>
    Private Sub txtConfig3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig3.TextChanged
        If InhibitDataHasChanged = False Then
            ' The change is flagged when FlatDataIsBlank is false or FuncFound is true; either
            ' test is enough.
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        ' Strips leading zeros one at a time but keeps a single character. Example: "007" becomes
        ' "07", then "7"; "0" alone stays. Setting Text re-enters this handler, and the loop
        ' re-checks afterwards.
        While Len(txtConfig3.Text) > 1
            If LeftString(txtConfig3.Text, 1) = "0" Then
                txtConfig3.Text = Mid$(txtConfig3.Text, 2, Len(txtConfig3.Text))
                ' 50 is past the end of an entry this short, so the caret lands after the last
                ' digit.
                txtConfig3.SelectionStart = 50
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same highlight and end-of-text setup as txtConfig3.
    ''' </summary>
    Private Sub txtConfig2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig2.GotFocus
        SetAlltxtBackColor()
        txtConfig2.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    ''' <summary>
    ''' Digits and backspace only, with no second leading zero, as for txtConfig3.
    ''' </summary>
    Private Sub txtConfig2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig2.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        If e.KeyChar = "0" Then
            If LeftString(txtConfig2.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtConfig2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig2.LostFocus
        SetAlltxtBackColor()
    End Sub
    Private Sub txtConfig2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig2.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Same change flag and leading-zero stripping as txtConfig3.
    ''' </summary>
    Private Sub txtConfig2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig2.TextChanged
        If InhibitDataHasChanged = False Then
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        While Len(txtConfig2.Text) > 1
            If LeftString(txtConfig2.Text, 1) = "0" Then
                txtConfig2.Text = Mid$(txtConfig2.Text, 2, Len(txtConfig2.Text))
                txtConfig2.SelectionStart = 50
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same highlight and end-of-text setup as the other config boxes.
    ''' </summary>
    Private Sub txtConfig0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig0.GotFocus
        SetAlltxtBackColor()
        txtConfig0.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    ''' <summary>
    ''' Same digit-only filter as the other config boxes.
    ''' </summary>
    Private Sub txtConfig0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig0.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        If e.KeyChar = "0" Then
            If LeftString(txtConfig0.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The handler for txtConfig0's LocationChanged event is empty.
    ''' </summary>
    Private Sub txtConfig0_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig0.LocationChanged

    End Sub

    Private Sub txtConfig0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig0.LostFocus
        SetAlltxtBackColor()
    End Sub
    Private Sub txtConfig0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig0.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Same change flag and leading-zero stripping as the other config boxes; "0050" ends as "50".
    ''' </summary>
    Private Sub txtConfig0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig0.TextChanged
        If InhibitDataHasChanged = False Then
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        While Len(txtConfig0.Text) > 1
            If LeftString(txtConfig0.Text, 1) = "0" Then
                txtConfig0.Text = Mid$(txtConfig0.Text, 2, Len(txtConfig0.Text))
                txtConfig0.SelectionStart = 50
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same focus handling as the other config boxes.
    ''' </summary>
    Private Sub txtConfig1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig1.GotFocus
        SetAlltxtBackColor()
        txtConfig1.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    ''' <summary>
    ''' Same key filter: digits and backspace only, and no "00" start.
    ''' </summary>
    Private Sub txtConfig1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig1.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        If e.KeyChar = "0" Then
            If LeftString(txtConfig1.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtConfig1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig1.LostFocus
        SetAlltxtBackColor()
    End Sub
    Private Sub txtConfig1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig1.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Same change flag and leading-zero stripping as the other config boxes.
    ''' </summary>
    Private Sub txtConfig1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig1.TextChanged
        If InhibitDataHasChanged = False Then
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        While Len(txtConfig1.Text) > 1
            If LeftString(txtConfig1.Text, 1) = "0" Then
                txtConfig1.Text = Mid$(txtConfig1.Text, 2, Len(txtConfig1.Text))
                txtConfig1.SelectionStart = 50
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same focus handling as the other config boxes.
    ''' </summary>
    Private Sub txtConfig4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig4.GotFocus
        SetAlltxtBackColor()
        txtConfig4.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    ''' <summary>
    ''' Same key filter as the other config boxes.
    ''' </summary>
    Private Sub txtConfig4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig4.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        If e.KeyChar = "0" Then
            If LeftString(txtConfig4.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtConfig4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig4.LostFocus
        SetAlltxtBackColor()
    End Sub
    Private Sub txtConfig4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig4.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Same change flag and leading-zero stripping as the other config boxes.
    ''' </summary>
    Private Sub txtConfig4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig4.TextChanged
        If InhibitDataHasChanged = False Then
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        While Len(txtConfig4.Text) > 1
            If LeftString(txtConfig4.Text, 1) = "0" Then
                txtConfig4.Text = Mid$(txtConfig4.Text, 2, Len(txtConfig4.Text))
                txtConfig4.SelectionStart = 50
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same focus handling as the other config boxes.
    ''' </summary>
    Private Sub txtConfig7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig7.GotFocus
        SetAlltxtBackColor()
        txtConfig7.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    ''' <summary>
    ''' Same key filter as the other config boxes.
    ''' </summary>
    Private Sub txtConfig7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig7.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        If e.KeyChar = "0" Then
            If LeftString(txtConfig7.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtConfig7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig7.LostFocus
        SetAlltxtBackColor()
    End Sub
    Private Sub txtConfig7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig7.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Same change flag and leading-zero stripping as the other config boxes.
    ''' </summary>
    Private Sub txtConfig7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig7.TextChanged
        If InhibitDataHasChanged = False Then
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        While Len(txtConfig7.Text) > 1
            If LeftString(txtConfig7.Text, 1) = "0" Then
                txtConfig7.Text = Mid$(txtConfig7.Text, 2, Len(txtConfig7.Text))
                txtConfig7.SelectionStart = 50
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Same focus handling as the other config boxes.
    ''' </summary>
    Private Sub txtConfig6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig6.GotFocus
        SetAlltxtBackColor()
        txtConfig6.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub
    ''' <summary>
    ''' Same key filter as the other config boxes.
    ''' </summary>
    Private Sub txtConfig6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig6.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        If e.KeyChar = "0" Then
            If LeftString(txtConfig6.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtConfig6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig6.LostFocus
        SetAlltxtBackColor()
    End Sub
    Private Sub txtConfig6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig6.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' Same change flag and leading-zero stripping as the other config boxes.
    ''' </summary>
    Private Sub txtConfig6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfig6.TextChanged
        If InhibitDataHasChanged = False Then
            If Not FlatDataIsBlank() Then
                DataHasChanged = True
            End If
            If FuncFound() Then
                DataHasChanged = True
            End If
        End If
        While Len(txtConfig6.Text) > 1
            If LeftString(txtConfig6.Text, 1) = "0" Then
                txtConfig6.Text = Mid$(txtConfig6.Text, 2, Len(txtConfig6.Text))
                txtConfig6.SelectionStart = 50
            Else
                Exit While
            End If
        End While

    End Sub

    ''' <summary>
    ''' Same focus handling as the other config boxes: this box is highlighted and the end-of-text
    ''' timer is restarted.
    ''' </summary>
    Private Sub txtConfig5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig5.GotFocus
        SetAlltxtBackColor()
        txtConfig5.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

End Class
