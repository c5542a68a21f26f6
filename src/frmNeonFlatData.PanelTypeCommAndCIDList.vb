Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the door panel option controls to match the panel type chosen by radFunctional.
    ''' Functional panels get the functional option set and lose the auto-call and alpha controls.
    ''' Any other choice is treated as digital: it loads the code option set and forces auto-call, a
    ''' display and displayed function numbers on.
    ''' </summary>
    Private Sub DoorPanelType()

        If radFunctional.Checked = True Then

            radDigital.Checked = False

            BringOutFunctional()

            chkAutoCall.Enabled = False
            txtAlpha.Enabled = False
            chkAlphaStepThru.Enabled = False

            lblAlpha.ForeColor = colorTEXTDISABLED.BackColor

            ' Bit value 8 of the second FlashData character picks the functional sub-mode. For
            ' example, a character code of 12 has that bit set and selects dial step-through,
            ' while 4 selects standard functional. FlashData must hold at least two characters,
            ' because Asc fails on the empty string that Mid$ returns past the end.
            If Asc(Mid$(FlashData, 2, 1)) And 8 Then
                radDialStepThru.Checked = True
                radStandardFunctional.Checked = False
            Else
                radStandardFunctional.Checked = True
                radDialStepThru.Checked = False
            End If

        Else

            radDigital.Checked = True

            BringOutCodes()

            chkAutoCall.Enabled = True
            chkAutoCall.Checked = True

            chkAlphaStepThru.Enabled = True

            ' The alpha text box and the colour of its label follow the step-through check box, so
            ' both stay consistent with whatever that box held before.
            If chkAlphaStepThru.Checked = False Then
                txtAlpha.Enabled = False
                lblAlpha.ForeColor = colorTEXTDISABLED.BackColor
            Else
                txtAlpha.Enabled = True
                lblAlpha.ForeColor = colorPALE_AQUA.BackColor
            End If

            chkAntiSystemHog.Enabled = True

            radPanelHasDisplay.Checked = True
            radPanelNoDisplay.Checked = False
            chkFuncNumbersDisplayed.Checked = True

        End If

        ' The surround colour is set after both branches. In the digital branch it always becomes
        ' the has-display colour. In the functional branch it keeps following the display option
        ' button as it was left.
        If radPanelHasDisplay.Checked = False Then
            pnlDoorPanelHasDisplaySurround.BackColor = color_PANEL_HAS_NO_DISPLAY.BackColor
        Else
            pnlDoorPanelHasDisplaySurround.BackColor = color_PANEL_HAS_DISPLAY.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the trimmed name, compared case-insensitively, matches a name from
    ''' SerialPort.GetPortNames or names an existing file. Any error after the handler is set makes
    ''' the function return False.
    ''' </summary>
    Private Function DoesPortExist(ByVal pass As String) As Boolean

        Dim s() As String
        Dim i As Integer
        Dim tempI As Byte
        Dim doesItExist As Boolean

        s = System.IO.Ports.SerialPort.GetPortNames()

        doesItExist = False

        On Error GoTo DPE_Fault
        ' tempI is a Byte, so more than 255 port names overflows it. That error jumps to the
        ' handler and the function reports False.
        tempI = s.Count()
        pass = Trim$(pass)
        pass = UCase(pass)
        For i = 1 To tempI
            If pass = UCase(s(i - 1)) Then
                doesItExist = True
                Exit For
            End If
        Next i
        ' Mono lists /dev paths and opens a port name as a path, so COMn is there as a link in the
        ' working folder.
        If Not doesItExist Then doesItExist = IO.File.Exists(pass)
DoneDPE:
        On Error GoTo 0
        DoesPortExist = doesItExist
        Exit Function

DPE_Fault:
        Resume DoneDPE
    End Function


    ''' <summary>
    ''' Builds the port name "COM" plus Comm1PortNumber and reopens MySerialPort1 at 1200 baud, 8
    ''' data bits, no parity, one stop bit and no handshake. The outcome is shown in txtCommNumber
    ''' as Open, Phantom or Error.
    ''' </summary>
    Private Sub OpenComm1()
        '******************************************************
        'Opens COM1 according to your menu selection
        'DISABLES error trapping
        '******************************************************
        On Error GoTo Comm1Not_OK
        Dim temp As String
        Dim start As Integer
        ' Str$ puts a leading space before a positive number, so it is trimmed before "COM" is
        ' added. For example, 3 becomes "COM3".
        temp = Str$(Comm1PortNumber)
        temp = Trim$(temp)
        temp = "COM" & temp


        ' The port is closed first so its PortName and settings can be changed; they cannot be set
        ' while the port is open.
        If MySerialPort1.IsOpen Then MySerialPort1.Close()

        If DoesPortExist(temp) = False Then
            txtCommNumber.Text = "Port " & Trim$(Str$(Comm1PortNumber)) & " Error"
            GoTo DoneOpeningComm1
        Else
            MySerialPort1.PortName = temp
            MySerialPort1.BaudRate = 1200
            MySerialPort1.DataBits = 8
            MySerialPort1.Parity = IO.Ports.Parity.None
            MySerialPort1.StopBits = IO.Ports.StopBits.One
            MySerialPort1.Handshake = IO.Ports.Handshake.None
            start = GetTimerCount()
            MySerialPort1.Open() ' open serial port

            ' If Open took more than 1500 GetTimerCount units, the port is reported as Phantom and
            ' closed again even though it opened. The Refresh makes that text show before the
            ' sound and delay run.
            If GetTimerCount() - start > 1500 Then
                txtCommNumber.Text = "Port " & Trim$(Str$(Comm1PortNumber)) & " Phantom"
                txtCommNumber.Refresh()
                PlaySound("phantom.wav")
                delay(100)
                If MySerialPort1.IsOpen Then MySerialPort1.Close()
            Else
                txtCommNumber.Text = "Port " & Trim$(Str$(Comm1PortNumber)) & " Open"
            End If
        End If

DoneOpeningComm1:
        On Error GoTo 0

        Exit Sub
' Any failure while setting up or opening the port ends here. The port is closed if it did open,
' and the result is reported as Error.
Comm1Not_OK:

        If MySerialPort1.IsOpen Then MySerialPort1.Close()
        txtCommNumber.Text = "Port " & Trim$(Str$(Comm1PortNumber)) & " Error"

        Resume DoneOpeningComm1

    End Sub

    Private Function LastFileName() As String
        '************************************
        'returns the last filename 
        'Returns filename bare without path
        '************************************

        Dim temp As String
        Dim cnt As Long

        temp = lblFileName.Text
        temp = Trim$(temp)

        If temp > "" Then
            ' Scans backwards for the last backslash or forward slash and keeps only the text
            ' after it. For example, "C:\data\site.dat" gives "site.dat". A name ending in a
            ' separator, such as "C:\data\", is returned whole, and a name with no separator is
            ' also unchanged.
            For cnt = Len(temp) To 1 Step -1
                If (Mid$(temp, cnt, 1) = "\" Or Mid$(temp, cnt, 1) = "/") Then
                    If cnt >= Len(temp) Then Exit For ' if / last char then don't strip
                    temp = Mid$(temp, cnt + 1, Len(temp))
                    Exit For
                End If
            Next cnt
        End If

        LastFileName = temp

    End Function

    Private Sub ShowNumberOfEntries()

        ' Load flat numbers
        PutFlatData(DistributionNumber)

        Dim flatIndex As Integer
        Dim entries As Integer

        entries = 0

        ' Reads two-byte flat entries starting at byte 65. A pair counts when either byte is
        ' nonzero. With the limit of 4143, the loop covers (4143 - 65) / 2 + 1 = 2040 pairs, bytes
        ' 65 through 4144. Positions past the end of FlashData read as empty and are not counted.
        flatIndex = 65
        Do While flatIndex <= 4143
            If Mid$(FlashData, flatIndex, 1) > Chr(0) Or Mid$(FlashData, flatIndex + 1, 1) > Chr(0) Then
                entries = entries + 1
            End If
            flatIndex = flatIndex + 2
        Loop


        PlaySound("attention.wav")
        If entries > 0 Then
            MsgBox("Flat Numbers Entered = " & Trim$(Str$(entries)), vbOKOnly + vbInformation, SystemName)
        Else
            MsgBox("NO Flat Numbers Entered", vbOKOnly + vbInformation, SystemName)
        End If

    End Sub

    ''' <summary>
    ''' Returns True as soon as any of txtFunc(0) to txtFunc(14) holds non-blank text. An error
    ''' while reading the controls ends the search and returns whatever was found up to that point.
    ''' </summary>
    Private Function FuncFound() As Boolean

        On Error GoTo Uh_Oh_MyFault
        Dim temp As Boolean
        Dim cnt As Byte

        temp = False

        For cnt = 0 To 14
            If Trim$(txtFunc(cnt).Text) > "" Then
                temp = True
                Exit For
            End If
        Next

DoneFuncFound:
        On Error GoTo 0
        FuncFound = temp
        Exit Function

Uh_Oh_MyFault:
        Resume DoneFuncFound
    End Function

    Private Function DistributionLocationDataIsBlank() As Boolean
        '***************************************************
        'returns TRUE if no data in DistributionLocation array
        '***************************************************
        Dim Idx As Integer
        Dim locationData As Boolean
        locationData = True
        ' Checks entries 0 to 255. An entry set to Nothing compares equal to "" in Visual Basic,
        ' so it counts as blank along with empty strings.
        For Idx = 0 To 255
            If DistributionLocation(Idx) > "" Then
                locationData = False
                Exit For
            End If
        Next
        DistributionLocationDataIsBlank = locationData
    End Function

    Private Function FlatDataIsBlank() As Boolean
        '*************************************************************
        ' Returns TRUE if no flat numbers entered
        '*************************************************************
        'bottom of FlashData variable is byte 65
        '       2 bytes per flat number
        Dim flatIndex As Integer
        Dim isBlank As Boolean

        isBlank = True

        'look at 2048 two-byte numbers--bottom of FlashData variable is byte 65
        '  if both bytes of a number have 0 then equal to no flat for that position
        '     and continue looking
        ' once a nonzero character is found then exit FOR-loop 
        For flatIndex = 65 To (65 + 2048 * 2 - 1)
            If Mid$(FlashData, flatIndex, 1) > Chr(0) Then
                isBlank = False
                Exit For
            End If
        Next

        FlatDataIsBlank = isBlank

    End Function

    ''' <summary>
    ''' Rebuilds the Ancillary1 file so that it keeps only the records that are found in
    ''' lstCIDencryptedcodes. The combo box is filled with their list positions and the selection is
    ''' restored from Ancillary2. DrateriaMode then narrows the list: mode 1 always shows only
    ''' Drateria_CID_Number, and mode 2 keeps it only if the file held it.
    ''' </summary>
    Private Sub UpdateCIDlist()
        '*********************************************************************
        '*Enters sequential CID and translates them into encrypted codes.    *
        '*Expects CID input file codes to come in encrypted.                 *
        '*Resets CIDnumber to last one in list.                              *
        '*********************************************************************

        Dim EncBuffer As String
        Dim LD As String
        Dim alpha As Long
        Dim CID As String
        Dim CurrentFlat As String
        Dim CID4digit As String
        Dim CIDencrypted As String
        Dim temp As Long
        Dim CIDnumber As String

        CIDnumber = ""
        CIDencrypted = ""
        cmbCID.Items.Clear()

        If DrateriaMode <> 1 Then
            Call KillFile(StartupDir & "Ancillary1temp") ' MAKE BRAND NEW FILE

            EncBuffer = OpenFile(StartupDir & "Ancillary1", CIDnumber) ' Open Ancillary db file
            ' If OpenFile leaves CIDnumber non-empty, the rebuild and the selection restore are
            ' both skipped. The method goes straight to the DrateriaMode handling with an empty
            ' combo box.
            If CIDnumber > "" Then GoTo DoneUpdatingCIDlist

GetCID:
            ' Each record is 8 characters long. Once fewer than 8 remain, the records kept so far
            ' are written to Ancillary1temp, so a trailing fragment is dropped.
            CID = LeftString(EncBuffer, 8)
            If Len(CID) < 8 Then
                Call SaveFile(StartupDir & "Ancillary1temp", CIDencrypted, CIDnumber)
                GoTo DoneGettingCID
            End If
            EncBuffer = RightString(EncBuffer, Len(EncBuffer) - 8)

            ' The original encrypted record is kept in LD. It is the encrypted form, not the
            ' decrypted CID, that gets written back to the file.
            LD = CID
            CID = EncryptDecrypt2(CID, "D")

            CID4digit = ""
            ' Only the first matching list position is used. A record with no match is neither
            ' added to the combo box nor written back, so the rebuild discards it. A match at
            ' position 7, for example, becomes "0007".
            For alpha = 1 To lstCIDencryptedcodes.Items.Count
                If CID = GetItemFromEncryptedList(alpha) Then
                    CID4digit = Str$(alpha)
                    CID4digit = Trim$(CID4digit)
                    CID4digit = MakeString(4 - Len(CID4digit), "0") & CID4digit

                    'If CID4digit = 0000, don't save to Ancillary1temp file.
                    If CID4digit = "0000" Then
                        GoTo GetCID
                    End If

                    cmbCID.Items.Add(CID4digit)

                    CIDencrypted = CIDencrypted & LD
                    GoTo GetCID
                End If
            Next alpha
            GoTo GetCID

DoneGettingCID:

            'Wipe out original file "Anciliary1" original CID file. Turn Ancillary1temp into Ancillary1
            '  Ancillarytemp is the acceptable good data.
            Call KillFile(StartupDir & "Ancillary1")
            Call RenameFile(StartupDir & "Ancillary1temp", "Ancillary1", CIDnumber)

            CurrentFlat = "0"
            CurrentFlat = OpenFile(StartupDir & "Ancillary2", CIDnumber)

            'Current Flat Number saved in Ancillary2 flat file.
            'Temp is used as the CurrentFlat number from Ancillary2 file.
            temp = Val(CurrentFlat)

            If temp = 0 Then 'Number got trashed
                If (cmbCID.Items.Count > 0) Then temp = 1
            End If

            'If Number Of flat is bigger than what is available then Trunk Down flat to what is there
            If cmbCID.Items.Count < temp Then temp = cmbCID.Items.Count

            'If number of flats are greater then zero then Set CID text to temp which is set to flat Ancillary2.
            If temp > 0 Then cmbCID.Text = cmbCID.Items.Item(temp - 1)
        End If

DoneUpdatingCIDlist:
        ' Mode 1 never reads the file and always shows Drateria_CID_Number as the only entry. Mode
        ' 2 shows that single entry only if the rebuilt list contained it; otherwise the list is
        ' left empty.
        If DrateriaMode = 1 Then
            cmbCID.Items.Clear()
            cmbCID.Items.Add(Drateria_CID_Number)
            cmbCID.Text = cmbCID.Items.Item(0)
        ElseIf DrateriaMode = 2 Then
            For alpha = 1 To cmbCID.Items.Count
                If cmbCID.Items.Item(alpha - 1) = Drateria_CID_Number Then
                    cmbCID.Items.Clear()
                    cmbCID.Items.Add(Drateria_CID_Number)
                    cmbCID.Text = cmbCID.Items.Item(0)
                    GoTo CIDEntryOK
                End If
            Next
            cmbCID.Items.Clear()

        End If
CIDEntryOK:


        lblCIDnumber.Text = "(" & Trim$(Str$(cmbCID.Items.Count)) & ")"
        cmdSetPanelCID.Visible = True

        chkSingleButton.Visible = True

        If Master > 0 Then chkApartment.Visible = True
        If Master = 2 Then chkLdetectsOff.Visible = True

        ' The set-panel-CID button stays visible only when the list holds 500 or more entries.
        If cmbCID.Items.Count < 500 Then
            cmdSetPanelCID.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each of the 8 characters is changed on its own using the matching ED2offset entry. "E"
    ''' applies XOR and then adds 33, and "D" subtracts 33 and then applies XOR, so "D" undoes "E".
    ''' Any mode other than E or D returns the text unchanged, and a length other than 8 returns "".
    ''' </summary>
    Private Function EncryptDecrypt2(ByVal pass As String, ByVal ED As String) As String

        ' Call EncryptDecrypt2(pass,"E") to ENCRYPT
        ' Call EncryptDecrypt2(pass,"D") to DECRYPT
        '
        ' NOTE: password [ pass ] MUST be 8 bytes long

        Dim L As Byte

        On Error GoTo Uh_Oh_MyFault

        If Len(pass) <> 8 Then
            EncryptDecrypt2 = ""
            Exit Function
        End If

        ED = UCase(ED)

        If ED = "E" Then
            L = Asc(Mid$(pass, 1, 1))
            L = L Xor ED2offset(0)
            ' L is a Byte, so a result above 255 here, or below 0 on the decrypt side, raises an
            ' overflow error. The handler then beeps and returns the text with only the characters
            ' before the failing one converted.
            L = L + 33
            Mid$(pass, 1, 1) = Chr(L)
            L = Asc(Mid$(pass, 2, 1))
            L = L Xor ED2offset(1)
            L = L + 33
            Mid$(pass, 2, 1) = Chr(L)
            L = Asc(Mid$(pass, 3, 1))
            L = L Xor ED2offset(2)
            L = L + 33
            Mid$(pass, 3, 1) = Chr(L)
            L = Asc(Mid$(pass, 4, 1))
            L = L Xor ED2offset(3)
            L = L + 33
            Mid$(pass, 4, 1) = Chr(L)
            L = Asc(Mid$(pass, 5, 1))
            L = L Xor ED2offset(4)
            L = L + 33
            Mid$(pass, 5, 1) = Chr(L)
            L = Asc(Mid$(pass, 6, 1))
            L = L Xor ED2offset(5)
            L = L + 33
            Mid$(pass, 6, 1) = Chr(L)
            L = Asc(Mid$(pass, 7, 1))
            L = L Xor ED2offset(6)
            L = L + 33
            Mid$(pass, 7, 1) = Chr(L)
            L = Asc(Mid$(pass, 8, 1))
            L = L Xor ED2offset(7)
            L = L + 33
            Mid$(pass, 8, 1) = Chr(L)
        End If

        If ED = "D" Then
            L = Asc(Mid$(pass, 1, 1))
            L = L - 33
            L = L Xor ED2offset(0)
            Mid$(pass, 1, 1) = Chr(L)
            L = Asc(Mid$(pass, 2, 1))
            L = L - 33
            L = L Xor ED2offset(1)
            Mid$(pass, 2, 1) = Chr(L)
            L = Asc(Mid$(pass, 3, 1))
            L = L - 33
            L = L Xor ED2offset(2)
            Mid$(pass, 3, 1) = Chr(L)
            L = Asc(Mid$(pass, 4, 1))
            L = L - 33
            L = L Xor ED2offset(3)
            Mid$(pass, 4, 1) = Chr(L)
            L = Asc(Mid$(pass, 5, 1))
            L = L - 33
            L = L Xor ED2offset(4)
            Mid$(pass, 5, 1) = Chr(L)
            L = Asc(Mid$(pass, 6, 1))
            L = L - 33
            L = L Xor ED2offset(5)
            Mid$(pass, 6, 1) = Chr(L)
            L = Asc(Mid$(pass, 7, 1))
            L = L - 33
            L = L Xor ED2offset(6)
            Mid$(pass, 7, 1) = Chr(L)
            L = Asc(Mid$(pass, 8, 1))
            L = L - 33
            L = L Xor ED2offset(7)
            Mid$(pass, 8, 1) = Chr(L)
        End If

The_End:
        On Error GoTo 0
        EncryptDecrypt2 = pass
        Exit Function

Uh_Oh_MyFault:
        Beep()
        Resume The_End

    End Function

    ''' <summary>
    ''' XORs each of the 8 characters with a fixed value for its position. Applying it twice gives
    ''' back the input, since XOR with the same value undoes itself. There is no error handler, so a
    ''' character code above 255 raises an error to the caller.
    ''' </summary>
    Private Function EncryptDecrypt3(ByVal pass As String) As String
        Dim L As Byte

        If Len(pass) <> 8 Then
            EncryptDecrypt3 = ""
            Exit Function
        End If

        L = Asc(Mid$(pass, 1, 1))
        L = L Xor 33
        Mid$(pass, 1, 1) = Chr(L)
        L = Asc(Mid$(pass, 2, 1))
        L = L Xor 194
        Mid$(pass, 2, 1) = Chr(L)
        L = Asc(Mid$(pass, 3, 1))
        L = L Xor 140
        Mid$(pass, 3, 1) = Chr(L)
        L = Asc(Mid$(pass, 4, 1))
        L = L Xor 223
        Mid$(pass, 4, 1) = Chr(L)
        L = Asc(Mid$(pass, 5, 1))
        L = L Xor (43)
        Mid$(pass, 5, 1) = Chr(L)
        L = Asc(Mid$(pass, 6, 1))
        L = L Xor 89
        Mid$(pass, 6, 1) = Chr(L)
        L = Asc(Mid$(pass, 7, 1))
        L = L Xor 199
        Mid$(pass, 7, 1) = Chr(L)
        L = Asc(Mid$(pass, 8, 1))
        L = L Xor 21
        Mid$(pass, 8, 1) = Chr(L)
        EncryptDecrypt3 = pass

    End Function

    ''' <summary>
    ''' Deletes the CID record file, the current-flat file and any leftover rebuild file. The next
    ''' UpdateCIDlist then starts from whatever OpenFile returns for files that are missing.
    ''' </summary>
    Private Sub eraseALL_CIDcodes()

        Call KillFile(StartupDir & "Ancillary1")
        Call KillFile(StartupDir & "Ancillary2")
        Call KillFile(StartupDir & "Ancillary1temp")

    End Sub

End Class
