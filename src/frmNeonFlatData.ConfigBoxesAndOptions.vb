' Event handlers for the configuration text boxes and option check boxes of the flat-data form.
' Key filters limit what each box accepts. Each TextChanged or CheckedChanged handler sets
' DataHasChanged, unless InhibitDataHasChanged is set, when the screen holds data or function
' numbers. Some options ask for confirmation before they take effect; on a No answer the handler
' unticks the box and clears that option's bit in the second character of FlashData. Other shared
' state is DefeatWarning, which skips those prompts, and GoToEndOfText, which GotFocus sets and
' the MouseUp handlers follow with StartAtEndOfText.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    Private Sub txtConfig5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfig5.KeyPress
        ' Upper-casing has no effect on the digits this box accepts, but it keeps the filter in
        ' the same form as the hex boxes below.
        e.KeyChar = UCase(e.KeyChar)

        ' InStr returns 0 when the key is not in the allowed set. Backspace is added to the set so
        ' deleting still works.
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        ' Only the first character is checked, not the caret position. While the text starts with
        ' 0, every further 0 is refused, for example typing 0 after "05".
        If e.KeyChar = "0" Then
            If LeftString(txtConfig5.Text, 1) = "0" Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtConfig5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig5.LostFocus
        ' Same colour call that the GotFocus handlers make before painting their own box pale
        ' aqua.
        SetAlltxtBackColor()
    End Sub

    Private Sub txtConfig5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConfig5.MouseUp

        StartAtEndOfText()

    End Sub

    Private Sub txtConfig5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfig5.TextChanged

        ' The two tests act as an OR: the edit is marked as a change if the screen is not blank or
        ' if any function number is present. While InhibitDataHasChanged is True nothing is
        ' marked.
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

        ' Strips leading zeros but keeps at least one character, so "007" becomes "7" and "00"
        ' becomes "0". Each Text assignment raises TextChanged again. The nested call strips
        ' further, and this loop then rechecks the result.
        Do While Len(txtConfig5.Text) > 1 AndAlso LeftString(txtConfig5.Text, 1) = "0"
            txtConfig5.Text = Mid(txtConfig5.Text, 2, Len(txtConfig5.Text))
            ' A SelectionStart past the end of the text puts the caret after the last character,
            ' so typing goes on at the end after a zero is removed.
            txtConfig5.SelectionStart = 50
        Loop


    End Sub


    'NOTE: Don't be too concerned about these text box things. They are mostly to prevent the 
    'function buttons from being changed. It is possible to get through, but really hard. If a 
    'user has a hard time getting through, they usually give up. Don't forget that one warning can 
    'catch most errors. Make a mistake clicking too much on the select function button and the 
    'computer will issue a warning about a function button needing to be selected etc. 
    Private Sub txtTrans_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrans.GotFocus
        SetAlltxtBackColor()
        txtTrans.BackColor = colorPALE_AQUA.BackColor
        ' Turning the timer off and then on restarts its interval from zero, so a new focus gets a
        ' full window rather than the rest of an earlier countdown.
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        ' Raised here on focus and followed by StartAtEndOfText in the MouseUp handler once the
        ' click that gave focus ends.
        GoToEndOfText = True
    End Sub

    Private Sub txtTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTrans.KeyPress
        ' Upper-casing lets lower-case a–f count as the hex digits A–F.
        e.KeyChar = UCase(e.KeyChar)

        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        ' A 0 is refused only as the first character of a blank box. For example, "1" followed by
        ' 0 gives "10", but 0 typed into an empty box is dropped.
        If e.KeyChar = "0" Then
            If Trim(txtTrans.Text) = "" Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txtTrans_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrans.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtTrans_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTrans.MouseUp

        StartAtEndOfText()

    End Sub

    Private Sub txtTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrans.TextChanged
        ' Same dirty-flag rule as txtConfig5.
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If
    End Sub

    Private Sub txtAlpha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlpha.GotFocus
        SetAlltxtBackColor()
        txtAlpha.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub txtAlpha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlpha.KeyPress
        e.KeyChar = UCase(e.KeyChar)

        ' Only A to F and backspace pass.
        If InStr("ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If

        ' A letter already in the box is refused, so each of A to F appears at most once, for
        ' example "ACE" cannot take a second C. Backspace is never in the text, so this test does
        ' not block it.
        If InStr(txtAlpha.Text, e.KeyChar) > 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtAlpha_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlpha.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub txtAlpha_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAlpha.MouseUp

        StartAtEndOfText()

    End Sub

    Private Sub txtAlpha_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlpha.TextChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If
    End Sub


    Private Sub chkUseOffRestAsTransferSwitch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseOffRestAsTransferSwitch.CheckedChanged


        Dim strTemp As String
        Dim intAns As Integer
        Dim temp1 As Byte
        Dim strmsg As String

        ' The dirty flag is set before any check below, so it is raised even when the box is
        ' disabled, hidden or unticked.
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If


        ' A disabled or hidden box, or DefeatWarning, skips the transfer-number check and the
        ' prompt altogether.
        If chkUseOffRestAsTransferSwitch.Enabled = False Then
            GoTo done
        End If
        If chkUseOffRestAsTransferSwitch.Visible = False Then
            GoTo done
        End If

        If DefeatWarning = True Then GoTo done

        ' Only ticking goes on. PutFlatData runs first so FlashData reflects the screen with this
        ' box ticked before the transfer number is examined.
        If chkUseOffRestAsTransferSwitch.Checked = True Then
            PutFlatData(DistributionNumber)
        Else
            GoTo done
        End If

        strTemp = txtTrans.Text
        strTemp = AllowValidHex(strTemp)
        ' "FFFF" counts as no transfer number, the same as an empty result.
        If strTemp = "FFFF" Then strTemp = ""
        If strTemp = "" Then
            ' The box is emptied so the screen agrees with the rejected number.
            txtTrans.Text = ""
            PlaySound("attention.wav")
            MsgBox("NO Transfer Number Set", MsgBoxStyle.Exclamation, SystemName)
            ' Unticking here raises CheckedChanged again. That nested call takes the Else branch
            ' and exits, so the prompt never runs twice. Storing the screen again clears bit &H40,
            ' which PutFlatData above set from the ticked box.
            chkUseOffRestAsTransferSwitch.Checked = False
            PutFlatData(DistributionNumber)
            GoTo done
        End If


        strmsg = "WARNING - Are You Sure You Want To Use Taking The Phone OFF REST " & _
            "As The Transfer Switch?" & cr & cr & "THIS OPTION SHOULD ONLY BE USED ON " & _
            "SYSTEMS WITHOUT TRANSFER SWITCHES ON THE PHONES!"

        PlaySound("attention.wav")
        intAns = MessageBox.Show(strmsg, SystemName, MessageBoxButtons.YesNo, _
MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' Any answer but Yes counts as No, and Button2 (No) is the default, so pressing Enter
        ' declines.
        If intAns <> Windows.Forms.DialogResult.Yes Then
            chkUseOffRestAsTransferSwitch.Checked = False
            ' Or followed by Xor clears bit &H40 whatever its state. &H65 Or &H40 = &H65, then Xor
            ' gives &H25; &H25 Or &H40 = &H65, then Xor again gives &H25.
            temp1 = Asc(Mid(FlashData, 2, 1))
            temp1 = temp1 Or &H40
            temp1 = temp1 Xor &H40
            ' The Mid$ statement replaces the second character in place without changing the
            ' string's length.
            Mid$(FlashData, 2, 1) = Chr(temp1)
            GoTo done
        End If


done:
    End Sub

    Private Sub chkUseOffRestAsTransferSwitch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseOffRestAsTransferSwitch.Click

    End Sub

    Private Sub cmdDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefault.Click


        Dim strmsg As String
        Dim intResp As Integer

        ' Button2 (No) is the default, and any answer but Yes leaves the boxes as they are.
        PlaySound("attention.wav")
        strmsg = "Do You Wish To Set Default Values?"
        intResp = MessageBox.Show(strmsg, SystemName, MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If intResp <> Windows.Forms.DialogResult.Yes Then Exit Sub


        SetDefault()

    End Sub

    ''' <summary>
    ''' Puts the recommended value of each config setting in its box and in the lblRecomend label
    ''' beside it, then stores them in FlashData. lblRecomend5 stands beside box 6 and
    ''' lblRecomend6 beside box 7; box 5, the speech panel I.D., has no label.
    ''' </summary>
    Private Sub SetDefault()
        ' Values are in box order 0 to 7, so box 2 gets 60 and box 3 gets 8.
        Dim recommended() As Integer = {5, 0, 60, 8, 5, 0, 0, 0}
        Dim recommendLabel() As Label = {lblRecomend0, lblRecomend1, lblRecomend2, lblRecomend3, lblRecomend4, Nothing, lblRecomend5, lblRecomend6}
        Dim counter As Integer
        For counter = 0 To 7
            ' Str puts a leading space before a non-negative number and Trim removes it: Str(60)
            ' is " 60", which becomes "60". The label then shows "(60)".
            txtConfig(counter).Text = Trim(Str(recommended(counter)))
            If recommendLabel(counter) IsNot Nothing Then recommendLabel(counter).Text = "(" & Trim(Str(recommended(counter))) & ")"
        Next
        PutFlatData(DistributionNumber)
    End Sub

    Private Sub chkAlphaStepThru_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlphaStepThru.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

        ' txtAlpha can only be edited while this option is ticked. The label colours come from the
        ' BackColor of the colour swatch controls.
        If chkAlphaStepThru.Checked = True Then
            txtAlpha.Enabled = True
            lblAlpha.ForeColor = colorPALE_AQUA.BackColor
        Else
            txtAlpha.Enabled = False
            lblAlpha.ForeColor = colorTEXTDISABLED.BackColor
        End If

    End Sub

    Private Sub chkAlphaStepThru_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAlphaStepThru.Click

    End Sub

    Private Sub chkAutoCall_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoCall.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

    End Sub

    Private Sub chkAutoCall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoCall.Click

    End Sub

    Private Sub chkPhoneOffDefeat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPhoneOffDefeat.CheckedChanged

        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

        ' Ticking this unticks chkLdetectsOff; unticking leaves it alone. Only this direction is
        ' set here, since chkLdetectsOff_CheckedChanged does not touch this box.
        If chkPhoneOffDefeat.Checked = True Then
            chkLdetectsOff.Checked = False
        End If


    End Sub

    Private Sub chkPhoneOffDefeat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPhoneOffDefeat.Click

    End Sub

    Private Sub chkAntiSystemHog_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAntiSystemHog.CheckedChanged
        ' A disabled or hidden box is forced unticked before anything else. The nested
        ' CheckedChanged this raises finds the box already unticked, so it does not go on raising
        ' events.
        If chkAntiSystemHog.Enabled = False Then
            chkAntiSystemHog.Checked = False
            GoTo done
        End If
        If chkAntiSystemHog.Visible = False Then
            chkAntiSystemHog.Checked = False
            GoTo done
        End If


        Dim strmsg As String
        Dim intAns As Integer
        Dim temp1 As Byte


        ' With DefeatWarning set the handler returns before either dirty-flag block, so toggling
        ' the box here does not mark a change.
        If DefeatWarning = True Then GoTo done

        If chkAntiSystemHog.Checked = True Then
            strmsg = "WARNING - THIS OPTION SHOULD ONLY BE USED ON " & _
            "MULTI DOOR-PANEL SYSTEMS!" & cr & cr & _
            "Do You Want To Use ANTI SYSTEM HOG?"

            PlaySound("attention.wav")
            intAns = MessageBox.Show(strmsg, SystemName, MessageBoxButtons.YesNo, _
                MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            ' On a decline the untick re-enters this handler through the Else branch, which sets
            ' the dirty flag. Bit &H20 is then cleared by the same Or/Xor pair used for &H40
            ' above.
            If intAns <> Windows.Forms.DialogResult.Yes Then
                chkAntiSystemHog.Checked = False
                temp1 = Asc(Mid(FlashData, 2, 1))
                temp1 = temp1 Or &H20
                temp1 = temp1 Xor &H20
                Mid$(FlashData, 2, 1) = Chr(temp1)
                GoTo done
            Else 'yes
                If InhibitDataHasChanged = False Then
                    If FlatDataIsBlank() = False Then
                        DataHasChanged = True
                    End If
                    If FuncFound() = True Then
                        DataHasChanged = True
                    End If
                End If
                ' Accepting also ticks chkClearStartLoc, whose own handler then applies the
                ' dirty-flag rule.
                chkClearStartLoc.Checked = True
            End If
        Else
            If InhibitDataHasChanged = False Then
                If FlatDataIsBlank() = False Then
                    DataHasChanged = True
                End If
                If FuncFound() = True Then
                    DataHasChanged = True
                End If
            End If
        End If


done:

    End Sub

    Private Sub chkAntiSystemHog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAntiSystemHog.Click

    End Sub

    Private Sub chkApartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApartment.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

        ' Unlike the anti-hog box, the dirty flag here is set before a disabled or hidden box is
        ' forced unticked.
        If chkApartment.Enabled = False Then
            chkApartment.Checked = False
            GoTo done
        End If
        If chkApartment.Visible = False Then
            chkApartment.Checked = False
            GoTo done
        End If

        Dim strmsg As String
        Dim intAns As Integer
        Dim temp1 As Byte


        If DefeatWarning = True Then GoTo done

        If chkApartment.Checked = True Then
            strmsg = "WARNING - Are You Sure You Want To Select APARTMENT UNITS?"

            PlaySound("attention.wav")
            intAns = MessageBox.Show(strmsg, SystemName, MessageBoxButtons.YesNo, _
    MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            ' Clears bit &H1 of the second character. For example, &H03 Or &H01 = &H03, then Xor
            ' gives &H02. The untick re-enters this handler and ends through the empty Else.
            If intAns <> Windows.Forms.DialogResult.Yes Then
                chkApartment.Checked = False
                temp1 = Asc(Mid(FlashData, 2, 1))
                temp1 = temp1 Or &H1
                temp1 = temp1 Xor &H1
                Mid$(FlashData, 2, 1) = Chr(temp1)
                GoTo done
            Else 'yes
            End If
        Else
        End If


done:

    End Sub

    Private Sub chkBusy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBusy.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

        ' A disabled or hidden box is forced off. The nested event this raises sees it already
        ' unticked and changes nothing more.
        If chkBusy.Enabled = False Then
            chkBusy.Checked = False
            GoTo done
        End If
        If chkBusy.Visible = False Then
            chkBusy.Checked = False
            GoTo done
        End If

done:

    End Sub

    Private Sub chkBusy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBusy.Click

    End Sub

    Private Sub chkLdetectsOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLdetectsOff.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

        ' Same forcing as chkBusy. Ticking chkPhoneOffDefeat also unticks this box, through the
        ' handler above.
        If chkLdetectsOff.Enabled = False Then
            chkLdetectsOff.Checked = False
            GoTo done
        End If
        If chkLdetectsOff.Visible = False Then
            chkLdetectsOff.Checked = False
            GoTo done
        End If

done:

    End Sub

    Private Sub chkLdetectsOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLdetectsOff.Click

    End Sub

    ''' <summary>
    ''' One handler serves three boxes through its Handles list. Any of them only applies the
    ''' dirty-flag rule.
    ''' </summary>
    Private Sub chkAntiTailGate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAntiTailGate.CheckedChanged, chkFuncNumbersDisplayed.CheckedChanged, chkSingleButton.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If
    End Sub

    Private Sub chkAltRing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAltRing.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If
    End Sub

    Private Sub chkApartment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApartment.Click

    End Sub

    Private Sub cmdClearFunc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClearFunc.Click

        ' Runs before any check or prompt, so it happens even when the user answers No.
        PutFlatData(DistributionNumber)


        Dim strmsg As String
        Dim intResp As Integer
        Dim x As Integer

        ' The nothing-to-clear test is made only in functional mode. In any other mode the prompt
        ' always appears.
        If radFunctional.Checked = True Then
            If FuncFound() = False Then
                PlaySound("attention.wav")
                MsgBox("There Are NO Function Button Numbers To Clear", _
                 MsgBoxStyle.Information, SystemName)
                GoTo Done
            End If
        End If

        PlaySound("attention.wav")
        strmsg = "Do You Wish To Clear ALL Function Button Numbers?"
        intResp = MessageBox.Show(strmsg, SystemName, MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If intResp <> Windows.Forms.DialogResult.Yes Then GoTo Done

        ' Clearing resets the verify, config-only and blank-chip flags and empties the file name
        ' label.
        VerifyFlag = False
        ConfigOnlyFlag = False
        blankchip = False
        lblFileName.Text = ""

        ' Mid positions are 1-based, so characters 33 to 64, 32 in all, are set to Chr(0) in both
        ' buffers. The strings keep their length.
        For x = 33 To 64
            Mid$(FlashData, x, 1) = Chr(0)
            Mid$(tempFlashData, x, 1) = Chr(0)
        Next x

        'just reshow the funciton buttons (no more beep)
        DistributionNumber = 1
        ' Shows distribution 1, whichever one was on screen before.
        ShowFlatData(DistributionNumber)

Done:

    End Sub

    Private Sub chkDIO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDIO.CheckedChanged
        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If
    End Sub

    Private Sub chkClearStartLoc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClearStartLoc.CheckedChanged

        If InhibitDataHasChanged = False Then
            If FlatDataIsBlank() = False Then
                DataHasChanged = True
            End If
            If FuncFound() = True Then
                DataHasChanged = True
            End If
        End If

    End Sub


    Private Sub tmrKeyBlankChip_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrKeyBlankChip.Tick
        ' Turns itself off on the first tick, so the timer fires once each time it is enabled.
        tmrKeyBlankChip.Enabled = False

    End Sub

    Private Sub cmdSetPanelCID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetPanelCID.Click
        Dim strmsg As String

        ' Each of these guards exits silently: no master, a disabled or hidden button, fewer than
        ' five CID entries, a system name other than NEON in any letter case, or a non-zero
        ' DrateriaMode.
        If Master = 0 Then Exit Sub
        If cmdSetPanelCID.Enabled = False Then Exit Sub
        If cmdSetPanelCID.Visible = False Then Exit Sub
        If cmbCID.Items.Count < 5 Then Exit Sub
        If UCase(SystemName) <> "NEON" Then Exit Sub

        If DrateriaMode > 0 Then Exit Sub

        ' Both the port and the text of txtCommNumber must show it open. The text test is
        ' case-insensitive and looks for "OPEN" anywhere in it.
        If MySerialPort1.IsOpen = False Or InStr(UCase(txtCommNumber.Text), "OPEN") = 0 Then
            PlaySound("attention.wav")
            strmsg = "Comm Port NOT Open"
            MsgBox(strmsg, MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If

        ' The info window is blanked and set to black before the dialog opens.
        lblInfoWindow.Text = ""
        lblInfoWindow.BackColor = colorBLACK.BackColor


        ' ShowDialog is modal, so Dispose runs only after the dialog is closed.
        frmSetCID.ShowDialog()
        frmSetCID.Dispose()

    End Sub

End Class
