Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

#Region " EDIT BOXES "

    ''' <summary>
    ''' The code, function, trades divert, comm port, location and CID boxes follow the flat port
    ''' boxes: the focused box is highlighted and the next mouse up puts the caret at its end.
    ''' </summary>
    Private Sub EditBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCIDCode.GotFocus, txtCommNumber.GotFocus, txtDistributionLocation.GotFocus, txtEntryCode0.GotFocus, txtEntryCode1.GotFocus, txtEntryCode2.GotFocus, txtEntryCode3.GotFocus, txtEntryCode4.GotFocus, txtEntryCode5.GotFocus, txtFunc0.GotFocus, txtFunc1.GotFocus, txtFunc2.GotFocus, txtFunc3.GotFocus, txtFunc4.GotFocus, txtFunc5.GotFocus, txtFunc6.GotFocus, txtFunc7.GotFocus, txtFunc8.GotFocus, txtFunc9.GotFocus, txtFunc10.GotFocus, txtFunc11.GotFocus, txtFunc12.GotFocus, txtFunc13.GotFocus, txtFunc14.GotFocus, txtTradesDivertNumber.GotFocus
        SetAlltxtBackColor()
        sender.BackColor = colorPALE_AQUA.BackColor
        tmrCancelGoToEndOfText.Enabled = False
        tmrCancelGoToEndOfText.Enabled = True
        GoToEndOfText = True
    End Sub

    Private Sub EditBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCIDCode.LostFocus, txtCommNumber.LostFocus, txtDistributionLocation.LostFocus, txtEntryCode0.LostFocus, txtEntryCode1.LostFocus, txtEntryCode2.LostFocus, txtEntryCode3.LostFocus, txtEntryCode4.LostFocus, txtEntryCode5.LostFocus, txtFunc0.LostFocus, txtFunc1.LostFocus, txtFunc2.LostFocus, txtFunc3.LostFocus, txtFunc4.LostFocus, txtFunc5.LostFocus, txtFunc6.LostFocus, txtFunc7.LostFocus, txtFunc8.LostFocus, txtFunc9.LostFocus, txtFunc10.LostFocus, txtFunc11.LostFocus, txtFunc12.LostFocus, txtFunc13.LostFocus, txtFunc14.LostFocus, txtTradesDivertNumber.LostFocus
        SetAlltxtBackColor()
    End Sub

    Private Sub EditBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCIDCode.MouseUp, txtCommNumber.MouseUp, txtDistributionLocation.MouseUp, txtEntryCode0.MouseUp, txtEntryCode1.MouseUp, txtEntryCode2.MouseUp, txtEntryCode3.MouseUp, txtEntryCode4.MouseUp, txtEntryCode5.MouseUp, txtFunc0.MouseUp, txtFunc1.MouseUp, txtFunc2.MouseUp, txtFunc3.MouseUp, txtFunc4.MouseUp, txtFunc5.MouseUp, txtFunc6.MouseUp, txtFunc7.MouseUp, txtFunc8.MouseUp, txtFunc9.MouseUp, txtFunc10.MouseUp, txtFunc11.MouseUp, txtFunc12.MouseUp, txtFunc13.MouseUp, txtFunc14.MouseUp, txtTradesDivertNumber.MouseUp
        StartAtEndOfText()
    End Sub

    ''' <summary>
    ''' The boxes saved with the data mark it changed. The CID code and comm port boxes are not
    ''' data, like the search box.
    ''' </summary>
    Private Sub DataBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistributionLocation.TextChanged, txtEntryCode0.TextChanged, txtEntryCode1.TextChanged, txtEntryCode2.TextChanged, txtEntryCode3.TextChanged, txtEntryCode4.TextChanged, txtEntryCode5.TextChanged, txtFunc0.TextChanged, txtFunc1.TextChanged, txtFunc2.TextChanged, txtFunc3.TextChanged, txtFunc4.TextChanged, txtFunc5.TextChanged, txtFunc6.TextChanged, txtFunc7.TextChanged, txtFunc8.TextChanged, txtFunc9.TextChanged, txtFunc10.TextChanged, txtFunc11.TextChanged, txtFunc12.TextChanged, txtFunc13.TextChanged, txtFunc14.TextChanged, txtTradesDivertNumber.TextChanged
        If InhibitDataHasChanged = False Then
            DataHasChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Function numbers, entry codes and the trades divert number are read with AllowValidHex:
    ''' hex digits only, upper case, and not starting with a zero.
    ''' </summary>
    Private Sub HexBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntryCode0.KeyPress, txtEntryCode1.KeyPress, txtEntryCode2.KeyPress, txtEntryCode3.KeyPress, txtEntryCode4.KeyPress, txtEntryCode5.KeyPress, txtFunc0.KeyPress, txtFunc1.KeyPress, txtFunc2.KeyPress, txtFunc3.KeyPress, txtFunc4.KeyPress, txtFunc5.KeyPress, txtFunc6.KeyPress, txtFunc7.KeyPress, txtFunc8.KeyPress, txtFunc9.KeyPress, txtFunc10.KeyPress, txtFunc11.KeyPress, txtFunc12.KeyPress, txtFunc13.KeyPress, txtFunc14.KeyPress, txtTradesDivertNumber.KeyPress
        e.KeyChar = UCase(e.KeyChar)
        If InStr("1234567890ABCDEF" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If
        If e.KeyChar = "0" AndAlso Trim(sender.Text) = "" Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The CID code is read with NumbersOnly and the comm port by its digits.
    ''' </summary>
    Private Sub DigitBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCIDCode.KeyPress, txtCommNumber.KeyPress
        If InStr("1234567890" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A location is kept as plain printable ASCII, which also keeps out the marker that starts
    ''' each location in a saved file.
    ''' </summary>
    Private Sub txtDistributionLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDistributionLocation.KeyPress
        If e.KeyChar <> vbBack AndAlso (e.KeyChar < " " Or AscW(e.KeyChar) > 126) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A label's click puts the focus in the box it labels.
    ''' </summary>
    Private Sub BoxLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblConfig0.Click, lblConfig1.Click, lblConfig2.Click, lblConfig3.Click, lblConfig4.Click, lblConfig5.Click, lblConfig6.Click, lblConfig7.Click, lblFlatPort0.Click, lblFlatPort1.Click, lblFlatPort2.Click, lblFlatPort3.Click, lblFlatPort4.Click, lblFlatPort5.Click, lblFlatPort6.Click, lblFlatPort7.Click, lblFuncButton0.Click, lblFuncButton10.Click, lblAlpha.Click, lblTrans.Click, lblTradesDivertNumber.Click
        MakeFocus(Controls.Find(Replace(Replace(sender.Name, "lblFuncButton", "txtFunc"), "lbl", "txt"), True)(0))
    End Sub

    Private Sub lbl24CodeInlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl24CodeInlay.Click
        MakeFocus(txtEntryCode0)
    End Sub

    Private Sub lblTradeCodeInlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTradeCodeInlay.Click
        MakeFocus(txtEntryCode3)
    End Sub

    Private Sub lblBlocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBlocked.Click
        MakeFocus(txtCIDCode)
    End Sub

#End Region

#Region " SWITCHES AND PANEL MODE "

    ''' <summary>
    ''' A switch, or its shadow, moves on mouse down.
    ''' </summary>
    Private Sub Switch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSwitch0.MouseDown, lblSwitch1.MouseDown, lblSwitch2.MouseDown, lblSwitch3.MouseDown, lblSwitch4.MouseDown, lblSwitch5.MouseDown, lblSwitch6.MouseDown, lblSwitch7.MouseDown, lblSwitchShadow0.MouseDown, lblSwitchShadow1.MouseDown, lblSwitchShadow2.MouseDown, lblSwitchShadow3.MouseDown, lblSwitchShadow4.MouseDown, lblSwitchShadow5.MouseDown, lblSwitchShadow6.MouseDown, lblSwitchShadow7.MouseDown
        SwitchClick(Val(RightString(sender.Name, 1)))
    End Sub

    Private Sub radFunctional_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radFunctional.CheckedChanged, radDigital.CheckedChanged
        DoorPanelType()
    End Sub

    Private Sub FunctionalOption_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radStandardFunctional.CheckedChanged, radDialStepThru.CheckedChanged, radPanelHasDisplay.CheckedChanged, radPanelNoDisplay.CheckedChanged
        If inhibitSetFunctionalOptions Then Exit Sub
        SetFunctionalOptions()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#End Region

#Region " COMMS "

    ''' <summary>
    ''' Test Comms: handshakes with the panel on tmrHandShake until clicked again.
    ''' </summary>
    Private Sub cmdHandShake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHandShake.Click
        If tmrHandShake.Enabled Then
            tmrHandShake.Enabled = False
            ShowHandShake(False)
            lblProtocol.Text = ""
            enablecontrols()
            Exit Sub
        End If
        If MySerialPort1.IsOpen = False Or InStr(UCase(txtCommNumber.Text), "OPEN") = 0 Then
            PlaySound("attention.wav")
            MsgBox("Comm Port NOT Open", MsgBoxStyle.Information, SystemName)
            Exit Sub
        End If
        disablecontrols()
        cmdHandShake.Enabled = True
        cmdHandShake.BackColor = colorCANCEL.BackColor
        attempts = 0
        WaitReceiveCount = 0
        ClearCommBuffer()
        tmrHandShake.Interval = 1
        tmrHandShake.Enabled = True
    End Sub

    ''' <summary>
    ''' Alternates the two handshake pictures for the count ShowHandShake(True) sets, then ends the
    ''' animation that tmrGetData and tmrSendData wait for.
    ''' </summary>
    Private Sub tmrAnimateHandshake_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAnimateHandshake.Tick
        HandshakeAnimationCount = HandshakeAnimationCount - 1
        If HandshakeAnimationCount < 1 Then
            ShowHandShake(False)
            Exit Sub
        End If
        If HandshakeAnimationCount And 1 Then
            picShowHandshake.Image = picHandshake1.Image
        Else
            picShowHandshake.Image = picHandshake2.Image
        End If
        picShowHandshake.Visible = True
    End Sub

#End Region

#Region " PRINTING "

    ''' <summary>
    ''' Prints MasterTextToPrint a page at a time: fixed-pitch text whose lines end in cr, each page
    ''' ended by vbFormFeed. Flag_Print_Distribution_Map, the job that has no page header, asks for
    ''' the distribution map instead.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The page is drawn in points, with fonts sized in page units: Mono's printer surface draws
        ' text in points whatever the page unit. The margins come in hundredths of an inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        If PrintCompanyLogo Then e.Graphics.DrawImage(picCompanyLogoForPrinting.Image, LogoXpos, LogoYpos)
        If MasterTextToPrint = Flag_Print_Distribution_Map Then
            e.HasMorePages = PrintDistributionMap(e.Graphics, area)
            Exit Sub
        End If

        Dim pageEnd As Integer = InStr(MasterTextToPrint, vbFormFeed)
        If pageEnd = 0 Then pageEnd = Len(MasterTextToPrint) + 1
        Dim page As String = LeftString(MasterTextToPrint, pageEnd - 1)
        MasterTextToPrint = Mid(MasterTextToPrint, pageEnd + 1)

        ' The page gets the largest monospaced font, up to 10 points, in which it fits the margins.
        Dim fitted As SizeF
        Using probe As New Font(FontFamily.GenericMonospace, 10, FontStyle.Regular, GraphicsUnit.World)
            fitted = e.Graphics.MeasureString(page, probe)
        End Using
        Using pageFont As New Font(FontFamily.GenericMonospace, 10 * Math.Min(1, Math.Min(area.Width / fitted.Width, area.Height / fitted.Height)), FontStyle.Regular, GraphicsUnit.World)
            e.Graphics.DrawString(page, pageFont, Brushes.Black, area.Location)
        End Using
        e.HasMorePages = Trim(Replace(Replace(MasterTextToPrint, cr, ""), vbFormFeed, "")) > ""
    End Sub

    ''' <summary>
    ''' Draws the units that hold flats as a map: the door panel feeds a bus, and each unit hangs
    ''' off it with its location and the flats on its eight ports. A page full of units asks for
    ''' another, which goes on from the next unit.
    ''' </summary>
    Private Function PrintDistributionMap(ByVal page As Graphics, ByVal area As RectangleF) As Boolean
        Static firstUnit As Integer = 1
        Const RowHeight As Single = 32
        Dim unit, port As Integer
        Dim high, low, flat As String
        Dim top As Single = area.Top
        Dim cellWidth As Single = (area.Width - 115) / 8
        Dim cell As RectangleF
        Dim centred As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}

        Using titleFont As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold, GraphicsUnit.World), textFont As New Font(FontFamily.GenericSansSerif, 7, FontStyle.Regular, GraphicsUnit.World)
            page.DrawString("Door Panel Distribution " & Unit_Node & " Map", titleFont, Brushes.Black, area.Left, top)
            top = top + 24
            page.DrawRectangle(Pens.Black, area.Left, top, 65, 18)
            page.DrawString("Door Panel", textFont, Brushes.Black, New RectangleF(area.Left, top, 65, 18), centred)
            top = top + 18
            For unit = firstUnit To 255
                If Mid(FlashData, unit * 16 + 49, 16) = MakeString(16, Chr(0)) Then Continue For
                If top + RowHeight > area.Bottom Then
                    firstUnit = unit
                    Return True
                End If
                page.DrawLine(Pens.Black, area.Left + 7, top, area.Left + 7, top + RowHeight / 2)
                page.DrawLine(Pens.Black, area.Left + 7, top + RowHeight / 2, area.Left + 14, top + RowHeight / 2)
                page.DrawString(Unit_Node & " " & unit & cr & LeftString(Trim(DistributionLocation(unit)), 30), textFont, Brushes.Black, New RectangleF(area.Left + 16, top + 4, 97, RowHeight - 8))
                For port = 0 To 7
                    ConvertByteTo2Dig(Asc(Mid(FlashData, unit * 16 + 49 + port * 2, 1)), high)
                    ConvertByteTo2Dig(Asc(Mid(FlashData, unit * 16 + 50 + port * 2, 1)), low)
                    cell = New RectangleF(area.Left + 115 + port * cellWidth, top + 7, cellWidth, RowHeight - 14)
                    page.DrawRectangle(Pens.Black, cell.X, cell.Y, cell.Width, cell.Height)
                    flat = RemoveLeadingZeros(high & low)
                    page.DrawString(If(flat > "", flat, "----"), textFont, Brushes.Black, cell, centred)
                Next
                top = top + RowHeight
            Next
        End Using
        firstUnit = 1
        Return False
    End Function

#End Region

#Region " TIMERS "

    ''' <summary>
    ''' Steps the logo through the eight frames; logocount wraps before it can overflow.
    ''' </summary>
    Private Sub tmrLogo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLogo.Tick
        logocount = (logocount + 1) Mod 8
        picShowCartoon.Image = picCartoon(logocount).Image
    End Sub

    Private Sub tmrTimeOfYear_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeOfYear.Tick
        Dim timeOfYear As Byte = WhatTimeOfYearIsIt()
        picXmas.Visible = (timeOfYear = 1)
        picHalloween.Visible = (timeOfYear = 2)
    End Sub

    ''' <summary>
    ''' CID 1000 is the demo panel: its label shows and the restriction flashes.
    ''' </summary>
    Private Sub tmrFlashDemoRestriction_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFlashDemoRestriction.Tick
        tmrFlashDemoRestriction.Interval = 500
        lblDemoMode.Visible = (cmbCID.Text = "1000")
        lblDemoRestriction.Visible = lblDemoMode.Visible And Not lblDemoRestriction.Visible
    End Sub

    ''' <summary>
    ''' Notes exist when totalnotes holds more than its nine empty slot markers; cmdNotes then
    ''' flashes.
    ''' </summary>
    Private Sub tmrNotesExist_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNotesExist.Tick
        If cmdNotes.Enabled = False Then Exit Sub
        If TotalNotesLength() > 9 AndAlso cmdNotes.BackColor = colorNOTES.BackColor Then
            cmdNotes.BackColor = colorBRIGHTYELLOW.BackColor
        Else
            cmdNotes.BackColor = colorNOTES.BackColor
        End If
    End Sub

    Private Sub tmrSingleButton_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSingleButton.Tick
        lblSingleButton.Visible = chkSingleButton.Checked And chkSingleButton.Visible
        lblSingleNumberEntryPrompt.Visible = lblSingleButton.Visible
    End Sub

    Private Sub tmrCancelGoToEndOfText_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCancelGoToEndOfText.Tick
        tmrCancelGoToEndOfText.Enabled = False
        GoToEndOfText = False
    End Sub

    Private Sub tmrShowProgressBar1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrShowProgressBar1.Tick
        tmrShowProgressBar1.Enabled = False
        bar1.Visible = False
        lblProgressBar1.Visible = False
    End Sub

#End Region

End Class
