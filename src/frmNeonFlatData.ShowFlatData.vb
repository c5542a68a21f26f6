' Loads one distribution unit's settings from the FlashData string into the form's controls, and
' supplies helpers that filter typed text and pack two characters into one byte. ShowFlatData
' reads FlashData by 1-based character position. Bytes 1 to 3 drive the check boxes and radio
' buttons, bytes 5 to 12 fill txtConfig, and bytes 16 to 18 give the alpha text. Two-character
' digit pairs hold the entry codes, trans number, function numbers and divert number, and each
' unit's eight ports sit from position 65 onward. InhibitDataHasChanged is held True for the whole
' load, and the only direct write to FlashData in that method clears the functional bit when the
' single-button bit is set. The two converters put the first character in the high nibble and the
' second in the low nibble, but they map letters differently.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' pass is the 1-based unit number; it picks only the port block, port labels, unit label, DIL
    ''' switches and location, while flags, config, codes and function numbers come from fixed
    ''' positions whatever pass is.
    ''' </summary>
    Private Sub ShowFlatData(ByVal pass As Integer)
        Dim j As Integer
        Dim port As Integer
        Dim Temp As String

        Dim i As Byte
        Dim bytevalue As Byte
        Dim index As Integer = 0
        Dim portLabel As String
        Dim Temp1 As String
        Dim Temp2 As String
        Dim bytevalue1, bytevalue2 As Byte


        ' Stays True through every control update below and is reset only at the method's last
        ' line.
        InhibitDataHasChanged = True

        Remove_FFFF_FromFlashData()

        Temp1 = "  "
        Temp2 = "  "

        ' port = pass*8-7 and index = pass*16+49, so pass 2 shows ports 9 to 16 read from
        ' positions 81 to 96, right after unit 1's block at 65 to 80.
        port = pass
        port = port * 8
        port = port - 7
        index = (pass * 16) - 15
        index = index + 64

        ClearPortsText()

        For j = 0 To 14

            txtFunc(j).BackColor = colorTEXTBACKCOLOR.BackColor
            txtFunc(j).ForeColor = colorTEXTFORECOLOR.BackColor

        Next


        For j = 0 To 7

            txtFlatPort(j).BackColor = colorTEXTBACKCOLOR.BackColor
            txtFlatPort(j).ForeColor = colorTEXTFORECOLOR.BackColor


            ' Each character becomes two digits through ConvertByteTo2Dig, and the pair joins into
            ' a four-character number.
            bytevalue1 = Asc(Mid$(FlashData, index, 1))
            ConvertByteTo2Dig(bytevalue1, Temp1)
            bytevalue2 = Asc(Mid$(FlashData, index + 1, 1))
            ConvertByteTo2Dig(bytevalue2, Temp2)

            Temp = Temp1 & Temp2

            ' Drops leading characters that do not compare above "0", so "0123" shows as "123"; if
            ' all four are zeros the loop never assigns Text, and the box keeps what it had
            ' before.
            For i = 1 To Len(Temp)
                If Mid(Temp, i, 1) > "0" Then
                    Temp = Mid$(Temp, i, Len(Temp))
                    txtFlatPort(j).Text = Temp
                    Exit For
                End If
            Next


            ' The label is the port number wrapped in brackets after MakeString adds 4 - Len
            ' leading "0" characters.
            portLabel = Trim(Str(port))
            portLabel = MakeString(4 - Len(portLabel), "0") & portLabel
            portLabel = "(" & portLabel & ")"
            lblPort(j).Text = portLabel
            port = port + 1
            index = index + 2

        Next

        lblDistributionUnit.Text = Trim(Str(pass))

        SetDILswitchesValue(pass)


        txtDistributionLocation.BackColor = colorTEXTBACKCOLOR.BackColor
        txtDistributionLocation.ForeColor = colorTEXTFORECOLOR.BackColor
        txtDistributionLocation.Text = Trim(DistributionLocation(pass))


        ' Entry codes run backwards: j=0 reads positions 29-30 and j=5 reads 19-20, as index falls
        ' by 2 each time.
        index = 29
        For j = 0 To 5

            bytevalue1 = Asc(Mid$(FlashData, index, 1))
            ConvertByteTo2Dig(bytevalue1, Temp1)
            bytevalue2 = Asc(Mid$(FlashData, index + 1, 1))
            ConvertByteTo2Dig(bytevalue2, Temp2)

            Temp = Temp1 & Temp2

            ' Cleared first so an all-zero code shows as an empty box rather than a stale value.
            txtEntryCode(j).Text = ""

            For i = 1 To Len(Temp)
                If Mid(Temp, i, 1) > "0" Then
                    Temp = Mid$(Temp, i, Len(Temp))
                    txtEntryCode(j).Text = Temp
                    Exit For
                End If
            Next

            index = index - 2

        Next


        ' When bit value 2 of byte 3 (shown later as chkSingleButton) is set, bit 0 of byte 1 is
        ' cleared in FlashData itself: Or 1 then Xor 1 turns 7 into 6 and leaves 6 as 6, so
        ' radFunctional ends unchecked both on screen and in the stored data.
        bytevalue = Asc(Mid$(FlashData, 3, 1))
        If (bytevalue And 2) > 0 Then
            bytevalue = Asc(Mid$(FlashData, 1, 1))
            bytevalue = bytevalue Or 1
            bytevalue = bytevalue Xor 1
            Mid$(FlashData, 1, 1) = Chr(bytevalue)
        End If

        ' Byte 1 holds eight flags, one per bit value from 1 to 128, each mapped to one control
        ' below.
        bytevalue = Asc(Mid$(FlashData, 1, 1))
        If (bytevalue And 1) > 0 Then

            radFunctional.Checked = True

        Else

            radFunctional.Checked = False

        End If


        If radFunctional.Checked = True Then

            For j = 0 To 5


            Next

        End If

        If (bytevalue And 2) > 0 Then

            chkDCNC.Checked = True

        Else

            chkDCNC.Checked = False

        End If


        If (bytevalue And 4) > 0 Then

            chkDIO.Checked = True

        Else

            chkDIO.Checked = False

        End If


        If (bytevalue And 8) > 0 Then

            chkAutoCall.Checked = True

        Else

            chkAutoCall.Checked = False

        End If


        If (bytevalue And 16) > 0 Then

            chkBusy.Checked = True

        Else

            chkBusy.Checked = False

        End If


        If (bytevalue And 32) > 0 Then

            chkClearStartLoc.Checked = True

        Else

            chkClearStartLoc.Checked = False

        End If

        If (bytevalue And 64) > 0 Then

            chkFuncNumbersDisplayed.Checked = True

        Else

            chkFuncNumbersDisplayed.Checked = False

        End If


        If (bytevalue And 128) > 0 Then

            chkLdetectsOff.Checked = True

        Else

            chkLdetectsOff.Checked = False

        End If

        ' Byte 2 holds a second set of eight flags in the same bit order.
        bytevalue = Asc(Mid$(FlashData, 2, 1))


        If (bytevalue And 1) > 0 Then

            chkApartment.Checked = True

        Else

            chkApartment.Checked = False

        End If

        If (bytevalue And 2) > 0 Then

            chkPhoneOffDefeat.Checked = True

        Else

            chkPhoneOffDefeat.Checked = False

        End If


        If (bytevalue And 4) > 0 Then

            chkAltRing.Checked = True

        Else

            chkAltRing.Checked = False

        End If


        ' Dial step-through forces function numbers and panel display on and disables those
        ' controls; the Else branch leaves their Enabled state as it finds it.
        If (bytevalue And 8) > 0 Then

            radDialStepThru.Checked = True
            radStandardFunctional.Checked = False
            chkFuncNumbersDisplayed.Checked = True
            chkFuncNumbersDisplayed.Enabled = False

            radPanelHasDisplay.Checked = True
            radPanelHasDisplay.Enabled = False
            radPanelNoDisplay.Checked = False
            radPanelNoDisplay.Enabled = False

        Else

            radStandardFunctional.Checked = True
            radDialStepThru.Checked = False

        End If


        If (bytevalue And 16) > 0 Then

            chkAntiTailGate.Checked = True

        Else

            chkAntiTailGate.Checked = False

        End If


        If (bytevalue And 32) > 0 Then

            chkAntiSystemHog.Checked = True

        Else

            chkAntiSystemHog.Checked = False

        End If


        If (bytevalue And 64) > 0 Then

            chkUseOffRestAsTransferSwitch.Checked = True

        Else

            chkUseOffRestAsTransferSwitch.Checked = False

        End If

        If (bytevalue And 128) > 0 Then

            chkAlphaStepThru.Checked = True

        Else

            chkAlphaStepThru.Checked = False

        End If

        ' Byte 3 is read after the step-through block, so its bit 1 still sets which panel radio
        ' is Checked even when those radios were forced and disabled above.
        bytevalue = Asc(Mid$(FlashData, 3, 1))

        If (bytevalue And 1) = 0 Then

            radPanelHasDisplay.Checked = True
            radPanelNoDisplay.Checked = False

        Else

            radPanelNoDisplay.Checked = True
            radPanelHasDisplay.Checked = False

        End If

        If (bytevalue And 2) = 0 Then

            chkSingleButton.Checked = False

        Else

            chkSingleButton.Checked = True

        End If


        ' The trans number sits at positions 31-32, between the entry codes and the function
        ' numbers.
        index = 31
        bytevalue1 = Asc(Mid$(FlashData, index, 1))
        ConvertByteTo2Dig(bytevalue1, Temp1)
        bytevalue2 = Asc(Mid$(FlashData, index + 1, 1))
        ConvertByteTo2Dig(bytevalue2, Temp2)

        Temp = Temp1 & Temp2


        txtTrans.Text = ""


        For i = 1 To Len(Temp)
            If Mid(Temp, i, 1) > "0" Then
                Temp = Mid$(Temp, i, Len(Temp))
                txtTrans.Text = Temp
                Exit For
            End If
        Next


        ' Fifteen function numbers fill positions 33 to 62, two characters each, ending just
        ' before the divert number at 63-64.
        index = 33


        For j = 0 To 14

            bytevalue1 = Asc(Mid$(FlashData, index, 1))
            ConvertByteTo2Dig(bytevalue1, Temp1)
            bytevalue2 = Asc(Mid$(FlashData, index + 1, 1))
            ConvertByteTo2Dig(bytevalue2, Temp2)

            Temp = Temp1 & Temp2


            txtFunc(j).Text = ""



            For i = 1 To Len(Temp)
                If Mid(Temp, i, 1) > "0" Then
                    Temp = Mid$(Temp, i, Len(Temp))
                    txtFunc(j).Text = Temp
                    Exit For
                End If
            Next

            index = index + 2

        Next

        index = 63

        bytevalue1 = Asc(Mid$(FlashData, index, 1))
        ConvertByteTo2Dig(bytevalue1, Temp1)
        bytevalue2 = Asc(Mid$(FlashData, index + 1, 1))
        ConvertByteTo2Dig(bytevalue2, Temp2)

        Temp = Temp1 & Temp2


        txtTradesDivertNumber.Text = ""

        For i = 1 To Len(Temp)
            If Mid(Temp, i, 1) > "0" Then
                Temp = Mid$(Temp, i, Len(Temp))
                txtTradesDivertNumber.Text = Temp
                Exit For
            End If
        Next

        ' Config values come one character each from positions 5 to 12 and are clamped to a
        ' per-slot range for display only, leaving FlashData unchanged; a stored 10 in slot 2
        ' shows as 15 and a stored 20 in slot 3 shows as 16.
        For j = 0 To 7


            bytevalue = Asc(Mid$(FlashData, j + 5, 1))


            If j = 0 Then ' T4r   T5  T4s

                If bytevalue > 30 Then bytevalue = 30
                If bytevalue < 0 Then bytevalue = 0

            End If


            If j = 1 Then ' grass

                If bytevalue > 60 Then bytevalue = 60
                If bytevalue < 0 Then bytevalue = 0

            End If


            If j = 2 Then ' R1

                If bytevalue > 70 Then bytevalue = 70
                If bytevalue < 15 Then bytevalue = 15

            End If


            If j = 3 Then ' TOR rest v 3.27

                If bytevalue > 16 Then bytevalue = 16
                If bytevalue < 4 Then bytevalue = 4

            End If


            If j = 4 Then ' OHB major

                If bytevalue > 120 Then bytevalue = 120
                If bytevalue < 1 Then bytevalue = 1

            End If

            If j = 5 Then ' OHB minor

                If bytevalue > 255 Then bytevalue = 255
                If bytevalue < 0 Then bytevalue = 0

            End If


            If j = 6 Then ' TOR outbound away from home V 3.27

                If bytevalue > 120 Then bytevalue = 120
                If bytevalue < 0 Then bytevalue = 0

            End If


            If j = 7 Then ' TOR outbound returning home v 3.27

                If bytevalue > 120 Then bytevalue = 120
                If bytevalue < 0 Then bytevalue = 0

            End If


            txtConfig(j).Text = Trim(Str(bytevalue))

        Next

        ' Alpha characters

        txtAlpha.Text = ""

        For j = 0 To 2

            ' Positions 16, 17 and 18 each expand to two characters through
            ' ConvertByteTo2AlphaCharacters, and the joined text is trimmed afterward.
            bytevalue = Asc(Mid$(FlashData, j + 16, 1))

            txtAlpha.Text = txtAlpha.Text & ConvertByteTo2AlphaCharacters(bytevalue)

        Next

        txtAlpha.Text = Trim(txtAlpha.Text)
        SetSel()


        InhibitDataHasChanged = False


    End Sub


    ''' <summary>
    ''' Packs two letters into one character: A to F count as 1 to 6 and any other character,
    ''' including padding, counts as 0; "BD" gives 2*16+4 = 36, "A" gives 16, and "FF" gives the
    ''' largest value, 102.
    ''' </summary>
    Private Function Convert2AlphaCharactersToChar(ByVal pass As String) As String

        Dim returnValue As String
        Dim i As Byte
        Dim k As Byte
        Dim num1 As Byte
        Dim num2 As Byte


        ' Only the first two characters count; after trimming, the text is padded with spaces so a
        ' one-letter entry reads as that letter followed by a zero low nibble.
        pass = LeftString(pass, 2)

        pass = Trim(pass)

        pass = pass & MakeString(2 - Len(pass), " ")


        num1 = Asc(Mid$(pass, 1, 1))

        If Chr(num1) > "F" Or Chr(num1) < "A" Then

            num1 = 0

        End If

        k = 0

        If num1 > 0 Then

            num1 = num1 - 64

            ' Four doublings multiply the first letter's value by 16, placing it in the high
            ' nibble.
            For i = 1 To 4

                num1 = num1 * 2

            Next

            k = num1

        End If


        num2 = Asc(Mid$(pass, 2, 1))

        If Chr(num2) > "F" Or Chr(num2) < "A" Then

            num2 = 0

        End If


        If num2 > 0 Then

            num2 = num2 - 64
            k = k + num2

        End If 'If num2 > 0 Then


        returnValue = Chr(k)


        Convert2AlphaCharactersToChar = returnValue


    End Function ' Private Function Convert2AlphaCharactersToChar(ByVal pass As String) As String


    ''' <summary>
    ''' Trims the input, keeps its first six characters, and returns the letters A to F among them
    ''' in first-seen order with repeats dropped; "CABBAGE" becomes "CABBAG" and then "CAB".
    ''' </summary>
    Private Function AllowValidAlpha(ByVal pass As String) As String

        Dim returnValue As String
        Dim i As Byte
        Dim stringhold As String

        stringhold = ""

        pass = Trim(pass)

        pass = LeftString(pass, 6)


        For i = 1 To Len(pass)

            If (InStr("ABCDEF", Mid(pass, i, 1)) > 0) Then

                If InStr(stringhold, Mid(pass, i, 1)) = 0 Then

                    stringhold = stringhold & Mid(pass, i, 1)

                End If

            End If

        Next

        returnValue = stringhold

        AllowValidAlpha = returnValue

    End Function ' Private Function AllowValidAlpha(ByVal pass As String) As String

    ' allows only 0123456789
    Private Function AllowValidNumericOnly(ByVal pass As String) As String

        ' Trims the input and keeps only the digits, in order, with no length cap; "12-34 5" gives
        ' "12345", and input with no digits gives "".
        Dim returnValue As String
        Dim i As Byte
        Dim stringhold As String
        Dim char1 As String

        stringhold = ""

        pass = Trim(pass)

        For i = 1 To Len(pass)

            char1 = Mid(pass, i, 1)

            If (InStr("0123456789", char1) > 0) Then


                stringhold = stringhold & char1


            End If

        Next

        returnValue = stringhold

        AllowValidNumericOnly = returnValue

    End Function ' Private Function AllowValidNumericOnly(ByVal pass As String) As String


    ' allow valid hex chars 0123456789ABCDEF
    Private Function AllowValidHex(ByVal pass As String) As String

        ' Works like AllowValidNumericOnly but also keeps A to F; "3C-0G" gives "3C0".
        Dim returnValue As String
        Dim i As Byte
        Dim stringhold As String
        Dim char1 As String

        stringhold = ""

        pass = Trim(pass)

        For i = 1 To Len(pass)

            char1 = Mid(pass, i, 1)

            If (InStr("0123456789ABCDEF", char1) > 0) Then


                stringhold = stringhold & char1


            End If

        Next

        returnValue = stringhold

        AllowValidHex = returnValue

    End Function ' Private Function AllowValidHex(ByVal pass As String) As String


    'limit to chars 0123456789ABCDEF
    Private Function Convert2DigToByte(ByVal passString As String) As Byte

        ' Reads two hex digits as a byte, with A meaning 10 as in normal hex rather than the 1
        ' used by Convert2AlphaCharactersToChar; "3C" gives 3*16+12 = 60, and a single "7" is
        ' padded to "07" and gives 7.
        Dim returnValue As Byte
        Dim i As Byte
        Dim num1, num2 As Byte
        Dim pass As String

        pass = passString


        pass = Trim(pass)

        pass = MakeString(2 - Len(pass), "0") & pass


        num1 = Asc(LeftString(pass, 1))
        ' Codes above 57, the character "9", count as letters, so "A" (65) becomes 10 and "F"
        ' becomes 15.
        If num1 > 57 Then

            num1 = num1 - 55

        Else

            num1 = num1 - 48

        End If


        ' Four self-additions multiply the first digit by 16 before the second digit is added.
        For i = 1 To 4

            num1 = num1 + num1

        Next


        returnValue = num1

        num2 = Asc(RightString(pass, 1))
        If num2 > 57 Then

            num2 = num2 - 55

        Else

            num2 = num2 - 48

        End If

        returnValue = returnValue + num2

        Convert2DigToByte = returnValue


    End Function ' Private Function Convert2DigToByte(ByVal passString As String) As Byte


End Class
