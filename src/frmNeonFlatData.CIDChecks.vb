Imports System.Windows
Imports System.IO
Imports System.Xml.Serialization
Imports System.Threading
Imports System.IO.Ports
Imports System.Drawing.Printing


Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

#Region "Arrays Dim"

#End Region

#Region "Door Panel Read Stream Functions"

    ''' <summary>
    ''' Scrambles or unscrambles an 8-character string one position at a time. Encrypting XORs each
    ''' character code with a fixed constant for that position and then adds 33. Decrypting reverses
    ''' this: it subtracts 33 and then XORs with the same constant, so a "D" call restores what an
    ''' "E" call produced. For example, "A" (65) in position 1 gives 65 Xor 59 = 122, plus 33 = 155;
    ''' decrypting 155 gives 122, and 122 Xor 59 = 65. Any ED other than E or D returns the trimmed
    ''' input unchanged.
    ''' </summary>
    Private Function EncryptDecrypt1(ByVal pass As String, ByVal ED As String) As String
        'pass - Is The Password String To Scramble (8 Characters)
        'ED - Lets The Function Know Whether To Encrypt Or
        'Decrypt The String (Pass) Passed To It.
        On Error GoTo ErrorOut

        ' Byte arithmetic is checked, so an error is raised by a code above 222 when adding 33, a
        ' code below 33 when subtracting, or a character above 255. ErrorOut then beeps and
        ' returns the string with only the positions handled before the error changed.
        Dim sCharacter As Byte

        ' Trimming happens before the length check, so surrounding spaces don't count toward the
        ' eight characters.
        pass = Trim(pass)

        If Len(pass) <> 8 Then
            EncryptDecrypt1 = ""
            GoTo ExitOut
        End If

        ' Upper-casing lets "e" and "d" select the same branches as "E" and "D".
        ED = UCase(ED)

        If ED = "E" Then

            sCharacter = Asc(Mid$(pass, 1, 1))
            sCharacter = sCharacter Xor 59
            sCharacter = sCharacter + 33
            Mid$(pass, 1, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 2, 1))
            sCharacter = sCharacter Xor 125
            sCharacter = sCharacter + 33
            Mid$(pass, 2, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 3, 1))
            sCharacter = sCharacter Xor 13
            sCharacter = sCharacter + 33
            Mid$(pass, 3, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 4, 1))
            sCharacter = sCharacter Xor 10
            sCharacter = sCharacter + 33
            Mid$(pass, 4, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 5, 1))
            sCharacter = sCharacter Xor 89
            sCharacter = sCharacter + 33
            Mid$(pass, 5, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 6, 1))
            sCharacter = sCharacter Xor 62
            sCharacter = sCharacter + 33
            Mid$(pass, 6, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 7, 1))
            sCharacter = sCharacter Xor 102
            sCharacter = sCharacter + 33
            Mid$(pass, 7, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 8, 1))
            sCharacter = sCharacter Xor 92
            sCharacter = sCharacter + 33
            Mid$(pass, 8, 1) = Chr(sCharacter)

        End If

        If ED = "D" Then

            sCharacter = Asc(Mid$(pass, 1, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 59
            Mid$(pass, 1, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 2, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 125
            Mid$(pass, 2, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 3, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 13
            Mid$(pass, 3, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 4, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 10
            Mid$(pass, 4, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 5, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 89
            Mid$(pass, 5, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 6, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 62
            Mid$(pass, 6, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 7, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 102
            Mid$(pass, 7, 1) = Chr(sCharacter)

            sCharacter = Asc(Mid$(pass, 8, 1))
            sCharacter = sCharacter - 33
            sCharacter = sCharacter Xor 92
            Mid$(pass, 8, 1) = Chr(sCharacter)

        End If

ExitOut:
        On Error GoTo 0
        EncryptDecrypt1 = pass
        Exit Function

ErrorOut:
        Beep()
        Resume ExitOut

    End Function

    ''' <summary>
    ''' Turns a 24-digit string made of eight 3-digit decimal codes into eight characters. It then
    ''' XORs each character with the one at the same position of Fingerprint. For example,
    ''' "065066..." decodes to "AB..." before the XOR. A group above 255 makes the whole result
    ''' empty.
    ''' </summary>
    Private Function XORwithFingerprint(ByVal pass As String) As String

        Dim result As String
        Dim decoded As String
        Dim sCharacter As Integer
        Dim charCode As Integer
        Dim index As Byte

        ' Resets the shared xcount to 1 on every call, whatever the input.
        xcount = 1

        result = ""
        decoded = ""

        index = 1

        Do While (True)

            ' Val reads a group with no digits, such as one past the end of a short string, as 0,
            ' which decodes to Chr(0).
            charCode = Val(Mid(pass, index, 3))
            If charCode > 255 Then
                result = ""
                GoTo ExitOut
            End If
            decoded = decoded & Chr(charCode)
            ' Groups start at 1, 4, ..., 22. After the eighth group, index reaches 25 and the loop
            ' stops, so characters beyond position 24 are ignored.
            index = index + 3
            If index > 23 Then Exit Do
        Loop

        For index = 1 To Len(decoded)
            sCharacter = Asc(Mid(decoded, index, 1))
            ' Fingerprint must have at least as many characters as were decoded, since each
            ' position is paired with the same position in it.
            charCode = sCharacter Xor (Asc(Mid(Fingerprint, index, 1)))
            result = result & Chr(charCode)
        Next

ExitOut:
        XORwithFingerprint = result

    End Function

    ''' <summary>
    ''' Position is 1-based: pass = 1 returns the first item of lstCIDencryptedcodes, and a value
    ''' outside 1 to Count raises an error from the list.
    ''' </summary>
    Private Function GetItemFromEncryptedList(ByVal pass As Long) As String


        GetItemFromEncryptedList = lstCIDencryptedcodes.Items(pass - 1)


    End Function

    ''' <summary>
    ''' Folds each character code into 0 to 127 by subtracting 127 until it fits. For example, 200
    ''' becomes 73, 255 becomes 128 and then 1, and 127 stays unchanged. A character whose code
    ''' exceeds 255 can't fit the Byte and raises an error.
    ''' </summary>
    Private Function ReduceCharatersBelow128(ByVal pass As String) As String


        Dim result As String
        Dim sCharacter As Byte
        Dim i As Integer


        result = ""

        For i = 1 To Len(pass)
            sCharacter = Asc(Mid(pass, i, 1))
            While (sCharacter > 127)
                sCharacter = sCharacter - 127

            End While


            result = result & Chr(sCharacter)
        Next

        ReduceCharatersBelow128 = result


    End Function

    ''' <summary>
    ''' Returns True whenever the reply is framed as Start_Command, "X", then End_Command at the
    ''' end, whether or not its CID matched. The UI messages, not the result, tell the user when the
    ''' CID was unknown.
    ''' </summary>
    Private Function CheckCIDandAutoCorrectCID(ByVal pass As String) As Boolean

        Dim result As Boolean
        Dim i As Byte
        Dim x As Long
        Dim currentCID As String

        result = False

        currentCID = cmbCID.Text

        ' Comparing two characters to Start_Command & "X" can only match when Start_Command is a
        ' single character.
        If LeftString(pass, 2) = Start_Command & "X" Then
            If RightString(pass, 1) = End_Command Then
                result = True
                ' The panel's CID is the four characters that follow the two-character header.
                Dim temppass As String = Mid(pass, 3, 4)
                ClearCommBuffer()

                ' Items are 0-based, so x runs from 1 to Count and indexes x - 1. On a match, the
                ' combo box is switched to the panel's CID and the label flashes aqua and black
                ' three times before jumping past the error path.
                For x = 1 To cmbCID.Items.Count
                    If temppass = cmbCID.Items(x - 1) Then

                        cmbCID.Text = cmbCID.Items(x - 1)


                        lblInfoWindow.Text = "Changing CID Code Selection From " & currentCID & " To " & temppass
                        For i = 0 To 2
                            delay(5)

                            lblInfoWindow.BackColor = colorPALE_AQUA.BackColor
                            lblInfoWindow.Refresh()

                            delay(5)

                            lblInfoWindow.BackColor = colorBLACK.BackColor
                            lblInfoWindow.Refresh()

                        Next
                        GoTo moveon

                    End If

                Next


                ' Reached only when no list item matched. If cmbCID.Text already equals the
                ' panel's CID, for example typed but not listed, no message is shown.
                If temppass <> cmbCID.Text Then

                    ' The Drateria_CID_Number gets its own message. Otherwise, with DrateriaMode
                    ' below 1, "0000" means the panel's CID was never set and any other value is
                    ' reported as a wrong code; with DrateriaMode above 0, a non-Drateria panel is
                    ' reported.
                    If temppass = Drateria_CID_Number Then
                        lblInfoWindow.Text = "This Door Panel Is A Drateria Version Powered By Contoso" & cr & cr & "Requires CID Code " & temppass & cr & cr & "Contact Contoso Entry Systems For Assistance."
                        lblInfoWindow.BackColor = colorBLACK.BackColor

                    Else


                        If DrateriaMode < 1 Then

                            If temppass = "0000" Then
                                lblInfoWindow.Text = "Door Panel CID Has NOT Been Set." & cr & "Contact Contoso Entry Systems For Assistance."
                                lblInfoWindow.BackColor = colorBLACK.BackColor

                            Else
                                lblInfoWindow.Text = "Wrong CID Code" & cr & cr & "Requires CID Code " & temppass & cr & cr & "Contact Contoso Entry Systems For Assistance."
                                lblInfoWindow.BackColor = colorBLACK.BackColor
                            End If
                        End If
                        If DrateriaMode > 0 Then
                            lblInfoWindow.Text = "This is NOT A Drateria Door Panel" & cr & cr & "Contact Contoso Entry Systems For Assistance."
                            lblInfoWindow.BackColor = colorBLACK.BackColor

                        End If
                    End If

                    ' The black backgrounds set above are replaced here by dark red, and the three
                    ' flashes end on dark red so the error stays highlighted.
                    PlaySound("errorsound.wav")
                    lblInfoWindow.BackColor = colorDARKRED.BackColor
                    lblInfoWindow.Refresh()
                    For i = 0 To 2
                        delay(5)
                        lblInfoWindow.BackColor = colorBLACK.BackColor
                        lblInfoWindow.Refresh()
                        delay(5)
                        lblInfoWindow.BackColor = colorDARKRED.BackColor
                        lblInfoWindow.Refresh()

                    Next

                End If
moveon:
            End If
        End If

        CheckCIDandAutoCorrectCID = result

    End Function


#End Region

#Region "Data Entry Controls Actions"
    ''' <summary>
    ''' Locks the form's inputs. It records the focused control in LastActiveControl, clears the
    ''' shared ControlsEnabled flag and stops the logo timer with the full logo shown. It then
    ''' disables every entry field, option and command button listed here.
    ''' </summary>
    Private Sub disablecontrols()

        LastActiveControl = Me.ActiveControl

        ControlsEnabled = False

        tmrLogo.Enabled = False
        SetLogoFULL()

        pnlFunctionalSection.Enabled = False
        pnlCodesSection.Enabled = False

        Dim i As Byte
        ' The control arrays are indexed 0 to 7, so each must hold at least eight elements.
        For i = 0 To 7
            txtFlatPort(i).Enabled = False
            lblSwitch(i).Enabled = False
            lblSwitchShadow(i).Enabled = False
        Next

        txtDistributionLocation.Enabled = False


        txtCommNumber.Enabled = False

        txtSearch.Enabled = False
        txtAlpha.Enabled = False


        For i = 0 To 7
            txtConfig(i).Enabled = False
        Next

        txtStartNumber.Enabled = False
        txtEndNumber.Enabled = False

        txtIncrement.Enabled = False
        txtTrans.Enabled = False
        txtTradesDivertNumber.Enabled = False
        pnlTradesDivertBox.Enabled = False

        cmbCID.Enabled = False
        txtCIDCode.Enabled = False

        cmdEnterCIDCode.Enabled = False
        cmdOpen.Enabled = False
        cmdSave.Enabled = False
        cmdPrevious.Enabled = False
        cmdNext.Enabled = False

        cmdOpenComm.Enabled = False
        cmdAuto.Enabled = False
        cmdSendData.Enabled = False
        cmdGetDataFromPanel0.Enabled = False
        cmdGetDataFromPanel1.Enabled = False
        cmdClear.Enabled = False
        cmdAutoFill.Enabled = False
        cmdVerify.Enabled = False
        cmdHandShake.Enabled = False
        cmdMerge.Enabled = False

        cmdDefault.Enabled = False
        cmdNotes.Enabled = False
        cmdSendConfig.Enabled = False

        cmdSearch.Enabled = False
        cmdSetPanelCID.Enabled = False
        cmdNumberOfEntries.Enabled = False
        cmdClose.Enabled = False

        pnlDoorPanelType.Enabled = False
        radFunctional.Enabled = False
        radDigital.Enabled = False

        chkAutoCall.Enabled = False
        chkDIO.Enabled = False
        chkDCNC.Enabled = False
        chkAntiTailGate.Enabled = False
        chkAntiSystemHog.Enabled = False
        chkSingleButton.Enabled = False
        chkBusy.Enabled = False
        chkClearStartLoc.Enabled = False
        chkLdetectsOff.Enabled = False
        chkApartment.Enabled = False
        chkUseOffRestAsTransferSwitch.Enabled = False
        chkAlphaStepThru.Enabled = False
        chkPhoneOffDefeat.Enabled = False
        chkAltRing.Enabled = False


        radPanelHasDisplay.Enabled = False
        radPanelNoDisplay.Enabled = False


        ' Resets these command buttons' background to colorCONTROLS, so any colour they had before
        ' is cleared while they are disabled.
        cmdAuto.BackColor = colorCONTROLS.BackColor
        cmdSendData.BackColor = colorCONTROLS.BackColor
        cmdGetDataFromPanel0.BackColor = colorCONTROLS.BackColor
        cmdGetDataFromPanel1.BackColor = colorCONTROLS.BackColor
        cmdHandShake.BackColor = colorCONTROLS.BackColor
        cmdDefault.BackColor = colorCONTROLS.BackColor
        cmdNotes.BackColor = colorCONTROLS.BackColor
        cmdSendConfig.BackColor = colorCONTROLS.BackColor


    End Sub

#End Region

End Class
