' Loads, merges and saves the form's data files, and finds and handshakes with a serial port. An
' opened file is split into a 4160-character flash block, a notes text and a list of distribution
' locations, each location introduced by DistributionLocationStartCharacter; saving writes
' FlashData, totalnotes and the locations back in that same order. Merge runs the open handler
' with MergeFlag set, so it keeps the current notes and overlays only non-null flash pairs and
' non-empty locations. The auto-open timer tries one port number per tick, counting down and
' wrapping to 128, and one handshake handler serves three timers, switching protocol until an "IM
' HERE" reply arrives.
Imports System.Math
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Printing

Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves both Open and Merge, and MergeFlag chooses between them; every path that passes the
    ''' save prompt ends by clearing MergeFlag and DefeatWarning.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim response As Integer, answer As Byte

        Dim txt, errmsg As String
        Dim xcount, p As Integer

        Dim nfile, ntext, tempdir As String
        Dim y, loopcount As Integer

        ' The default button is No, so pressing Enter carries on without saving and the unsaved
        ' data is replaced or merged into.
        If DataHasChanged Then
            txt = ""
            txt = txt & "Do You Wish To 'SAVE' Current Data "
            If Not MergeFlag Then
                txt = txt & "Before You 'OPEN' "
            Else
                txt = txt & "Before You 'MERGE' "
            End If
            txt = txt & "A New File?" & cr
            PlaySound("attention.wav")
            response = MessageBox.Show(txt, SystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            ' Choosing to save abandons the open or merge, so the user can save first.
            If response = Windows.Forms.DialogResult.Yes Then
                MergeFlag = False
                Exit Sub
            End If

        End If
        errmsg = ""

        ' Paired with the ShowFlatData call after loading, both for the current
        ' DistributionNumber, and done before FlashData can be replaced.
        PutFlatData(DistributionNumber)

        ' OrElse skips CheckDuplicates on a plain open; a merge goes ahead only when
        ' CheckDuplicates returns 0.
        If Not MergeFlag OrElse CheckDuplicates() = 0 Then

            DefeatWarning = True
            ' The last used folder is kept as text in the CURRENT_DIR file; if that is empty or
            ' the folder no longer exists, Door_Panel_GUI_Files under StartupDir is used, so the
            ' following check always passes.
            tempdir = OpenFile(StartupDir & "CURRENT_DIR", errmsg)
            tempdir = Trim(tempdir)
            If Not My.Computer.FileSystem.DirectoryExists(tempdir) Then tempdir = ""
            If tempdir = "" Then tempdir = StartupDir & "Door_Panel_GUI_Files\"
            If tempdir > "" Then
                dlgOPEN.InitialDirectory = tempdir
            End If
            dlgOPEN.Multiselect = False
            dlgOPEN.Filter = SystemName & " files|*.neon;*.zenlavo"
            dlgOPEN.FileName = LastFileName()

            ' The DialogResult is narrowed into a Byte, which is enough because OK is 1.
            answer = dlgOPEN.ShowDialog()
            If answer = Windows.Forms.DialogResult.OK Then
                nfile = dlgOPEN.FileName
                nfile = Trim(nfile)
                If Not IsFileNameAllowed(nfile) Then
                    PlaySound("attention.wav")
                    MsgBox("This File Name  (" & GetFileNameOnly(nfile) & ")  Is Not Allowed" & cr & cr & "Use a Different File Name", MsgBoxStyle.Information, SystemName)
                Else
                    ntext = OpenFile(nfile, errmsg)
                    If errmsg > "" Then
                        PlaySound("attention.wav")
                        MsgBox(errmsg, MsgBoxStyle.Information, SystemName)
                    ElseIf Len(ntext) < 4160 Then
                        PlaySound("attention.wav")
                        MsgBox("File Error", MsgBoxStyle.Information, SystemName)
                        If UCase(RightString(nfile, 5)) = "." & UCase(SystemName) Then
                            KillFile(nfile)
                        End If
                    Else
                        ' For example, a 5000-character file gives 4160 characters of flash data
                        ' and 840 of notes plus locations in tempText.
                        tempFlashData = LeftString(ntext, 4160)
                        Dim tempText = Mid(ntext, 4161, Len(ntext))
                        p = InStr(tempText, DistributionLocationStartCharacter)
                        ' A merge keeps the current totalnotes and leaves DistributionLocation
                        ' filled, so the parse below only overwrites entries it finds.
                        If Not MergeFlag Then
                            totalnotes = tempText
                            If p > 0 Then
                                totalnotes = LeftString(totalnotes, p - 1)
                            End If
                            ' All 256 slots are cleared, so locations from the previous file
                            ' cannot outlive a shorter list in the new one.
                            For loopcount = 0 To 255
                                DistributionLocation(loopcount) = ""
                            Next
                        End If

                        totalnotes = Trim(totalnotes)

                        ' A five-element notes text is widened to nine by appending four
                        ' Start_Notes markers, then element 5's text is moved to element 9 and
                        ' element 5 is left empty.
                        If GetNumberOfTotalNotesElements() = 5 Then
                            For loopcount = 1 To 4
                                totalnotes = totalnotes & Start_Notes
                            Next
                            ntext = ExtractTextFromTotalNotes(5)
                            InsertTextInTotalNotes("", 5)
                            InsertTextInTotalNotes(ntext, 9)
                        End If

                        totalnotes = RemoveCharacterAndReplaceWith(totalnotes, End_Notes, "")

                        ' Element 4 is emptied when it contains "COMPANY NAME:" in any letter
                        ' case.
                        ntext = ExtractTextFromTotalNotes(4)
                        ntext = UCase(ntext)
                        If InStr(ntext, "COMPANY NAME:") > 0 Then
                            InsertTextInTotalNotes("", 4)
                        End If

                        Dim tempchar As String
                        Dim locationsText As String
                        locationsText = ""
                        If p > 0 Then
                            locationsText = Trim(Mid(tempText, p, Len(tempText)))
                        End If


                        ' Each location runs from one start character up to the next one or the
                        ' end of the text, numbered from 1, so slot 0 is never filled. With S as
                        ' the start character, "SASB" stores "A" in slot 1, cuts the text to "SB",
                        ' jumps back to Main and stores "B" in slot 2. At most 255 locations are
                        ' kept; the rest is ignored.
                        p = InStr(locationsText, DistributionLocationStartCharacter)
                        If p <> 0 Then
                            xcount = 0
Main:
                            p = InStr(locationsText, DistributionLocationStartCharacter)
                            ntext = ""
                            For y = p + 1 To Len(locationsText)
                                tempchar = Mid(locationsText, y, 1)
                                If y = Len(locationsText) Then
                                    If xcount < 255 Then
                                        xcount += 1
                                        If Not MergeFlag Then
                                            DistributionLocation(xcount) = Trim(ntext & tempchar)
                                        Else
                                            ' In a merge an empty location still advances xcount,
                                            ' so later locations keep their numbers but the
                                            ' current entry in that slot is kept.
                                            If Trim(ntext & tempchar) > "" Then DistributionLocation(xcount) = Trim(ntext & tempchar)
                                        End If
                                    End If
                                    Exit For
                                ElseIf tempchar = DistributionLocationStartCharacter Then
                                    If xcount < 255 Then
                                        xcount += 1
                                        If Not MergeFlag Then
                                            DistributionLocation(xcount) = Trim(ntext)
                                        Else
                                            If Trim(ntext) > "" Then DistributionLocation(xcount) = Trim(ntext)
                                        End If
                                        locationsText = Mid(locationsText, y, Len(locationsText))
                                        GoTo Main
                                    End If
                                    Exit For
                                Else
                                    ntext = ntext & tempchar
                                End If
                            Next
                        End If

                        cmdNotes.BackColor = colorNOTES.BackColor

                        If Not MergeFlag Then
                            FlashData = tempFlashData
                        Else
                            ' The merge leaves the first 64 characters of the current FlashData
                            ' untouched and walks the rest in two-character pairs up to 4159/4160.
                            ' A pair is copied only when either character is non-null, so a pair
                            ' of two nulls in the merged file keeps the current values.
                            For loopcount = 65 To Len(tempFlashData) - 1 Step 2
                                If Mid(tempFlashData, loopcount, 1) > vbNullChar Or Mid(tempFlashData, loopcount + 1, 1) > vbNullChar Then
                                    Mid(FlashData, loopcount, 1) = Mid(tempFlashData, loopcount, 1)
                                    Mid(FlashData, loopcount + 1, 1) = Mid(tempFlashData, loopcount + 1, 1)
                                End If
                            Next
                        End If
                        lblFileName.Text = "File Name: " & nfile

                        FindFirstUnitWithData()
                        ShowFlatData(DistributionNumber)

                        ' Merged data exists only in memory, so it is marked changed and the save
                        ' prompt will fire later.
                        If Not MergeFlag Then
                            DataHasChanged = False
                        Else
                            DataHasChanged = True
                        End If

                        ' The folder of the loaded file becomes the next starting folder for both
                        ' Open and Save.
                        tempdir = GetDirName(nfile)
                        SaveFile(StartupDir & "CURRENT_DIR", tempdir, errmsg)

                        If CheckDuplicates() = 0 Then
                        End If
                    End If
                End If
            End If
        End If
        MergeFlag = False
        DefeatWarning = False
    End Sub

    ''' <summary>
    ''' PerformClick runs the open handler at once with MergeFlag set, and that handler clears the
    ''' flag before returning.
    ''' </summary>
    Private Sub cmdMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMerge.Click

        MergeFlag = True
        cmdOpen.PerformClick()
    End Sub

    ''' <summary>
    ''' Writes FlashData, then totalnotes, then the locations, which is the layout cmdOpen_Click
    ''' splits by the 4160-character offset and the start character.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim nfile, tempdir, errmsg As String
        errmsg = ""

        Dim location, lastLocation As Integer
        Dim answer As Byte
        Dim locationsText As String

        locationsText = ""

        PutFlatData(DistributionNumber)

        ' Nothing is saved while CheckDuplicates reports anything other than 0.
        If CheckDuplicates() = 0 Then
            MergeFlag = False
            tempdir = OpenFile(StartupDir & "CURRENT_DIR", errmsg)
            tempdir = Trim(tempdir)
            If Not My.Computer.FileSystem.DirectoryExists(tempdir) Then tempdir = ""
            If tempdir = "" Then tempdir = StartupDir & "Door_Panel_GUI_Files\"
            If tempdir > "" Then
                dlgSAVE.InitialDirectory = tempdir
            End If
            dlgSAVE.Filter = SystemName & " files|*.neon;*.zenlavo"
            dlgSAVE.FileName = LastFileName()


            answer = dlgSAVE.ShowDialog()
            If answer = Windows.Forms.DialogResult.OK Then
                nfile = dlgSAVE.FileName
                nfile = Trim(nfile)
                ' A trailing full stop is removed before the extension test, so "doors." becomes
                ' "doors" and then gets "." plus SystemName in lower case, rather than ending in
                ' two dots.
                nfile = RemoveFullStopFromEnd(nfile)
                If Not IsFileNameAllowed(nfile) Then
                    PlaySound("attention.wav")
                    MsgBox("This File Name  (" & GetFileNameOnly(nfile) & ")  Is Not Allowed" & cr & cr & "Use a Different File Name", MsgBoxStyle.Information, SystemName)
                    Exit Sub
                End If
                If RightString(nfile, 5) <> "." & LCase(SystemName) Then
                    nfile = nfile & "." & LCase(SystemName)
                End If
                locationsText = ""
                lastLocation = 0
                ' Scanning down finds the highest non-blank slot. Slots 1 to that one are written,
                ' so blank gaps become empty segments and reopen with the same numbers, while
                ' trailing blanks are dropped. When only slot 0 holds text, nothing is written.
                For location = 255 To 0 Step -1
                    If Trim(DistributionLocation(location)) > "" Then
                        lastLocation = location
                        Exit For
                    End If
                Next
                For location = 1 To lastLocation
                    locationsText = locationsText & DistributionLocationStartCharacter & Trim(DistributionLocation(location))
                Next
                ' The reader splits at character 4160, so FlashData has to fill exactly the flash
                ' block for totalnotes to be found again.
                SaveFile(nfile, FlashData & totalnotes & locationsText, errmsg)
                If errmsg > "" Then
                    PlaySound("attention.wav")
                    MsgBox(errmsg, MsgBoxStyle.Information, SystemName)

                    ' Any write error is followed by the administrator hint; the label, folder
                    ' memory and DataHasChanged stay as they were.
                    PlaySound("attention.wav")
                    MsgBox("Make Sure You Have Set Program To  'RUN AS ADMINISTRATOR'", MsgBoxStyle.Information, SystemName)

                    Exit Sub
                End If

                lblFileName.Text = "File Name: " & nfile
                tempdir = GetDirName(nfile)
                SaveFile(StartupDir & "CURRENT_DIR", tempdir, errmsg)

                DataHasChanged = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the digits typed, clamps them to 1 to 128 and opens that port.
    ''' </summary>
    Private Sub cmdOpenComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenComm.Click

        Dim i As Integer
        Dim tempText As String
        tempText = ""

        lblInfoWindow.Text = ""
        lblInfoWindow.BackColor = colorBLACK.BackColor

        For i = 1 To Len(txtCommNumber.Text)
            If Mid(txtCommNumber.Text, i, 1) >= "0" And Mid(txtCommNumber.Text, i, 1) <= "9" Then
                tempText = tempText & Mid(txtCommNumber.Text, i, 1)
            End If
        Next

        ' "COM300" gives 300 and is clamped to 128; text with no digits gives Val("") = 0 and
        ' becomes 1.
        If Val(tempText) > 128 Then tempText = Trim(Str(128))
        If Val(tempText) < 1 Then tempText = "1"

        Comm1PortNumber = Val(tempText)

        txtCommNumber.Text = "Wait.. " & tempText

        OpenComm1()

    End Sub

    ''' <summary>
    ''' The button caption works as the state, so one button both starts and stops the search.
    ''' </summary>
    Private Sub cmdAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAuto.Click
        Dim tempText As String
        Dim i As Integer
        tempText = ""

        lblInfoWindow.Text = ""
        lblInfoWindow.BackColor = colorBLACK.BackColor

        totalxcount = 0
        xcount = 0

        If cmdAuto.Text = "STOP Auto Open" Then
            tmrAuto.Enabled = False
            totalxcount = 0
            xcount = 0
            ' The box is cleared unless a port is open and the box still says OPEN, so a working
            ' port's text survives a stop.
            If MySerialPort1.IsOpen = False Or InStr(UCase(txtCommNumber.Text), "OPEN") = 0 Then txtCommNumber.Text = ""
            cmdAuto.Text = "Auto Open Comm"
            lblAutoOpenSearching.Visible = False
            enablecontrols()
        Else

            For i = 1 To Len(txtCommNumber.Text)
                If Mid(txtCommNumber.Text, i, 1) >= "0" And Mid(txtCommNumber.Text, i, 1) <= "9" Then
                    tempText = tempText & Mid(txtCommNumber.Text, i, 1)
                End If
            Next

            If Val(tempText) > 128 Then tempText = Trim(Str(128))
            If Val(tempText) < 1 Then tempText = 1

            xcount = Val(tempText)

            ' When a port already shows OPEN, the search starts one below it rather than retrying
            ' it; 1 minus 1 gives 0, which wraps to 128.
            If InStr(UCase(txtCommNumber.Text), "OPEN") > 0 Then

                xcount -= 1
            End If
            If xcount < 1 Then xcount = 128

            disablecontrols()
            cmdAuto.Text = "STOP Auto Open"
            lblAutoOpenSearching.Visible = True
            ' The auto button stays enabled after disablecontrols, so the search can still be
            ' stopped.
            cmdAuto.Enabled = True
            cmdAuto.BackColor = colorCANCEL.BackColor
            tmrAuto.Enabled = True
        End If
    End Sub

    Private Sub tmrAuto_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAuto.Tick

        Dim i As Integer
        ' totalxcount counts ticks, and 128 ticks try every port number from 1 to 128 once before
        ' giving up.
        totalxcount += 1

        If totalxcount > 128 Then
            tmrAuto.Enabled = False
            txtCommNumber.Text = "No Port Available"
            cmdAuto.Text = "Auto Open Comm"
            lblAutoOpenSearching.Visible = False
            enablecontrols()
            totalxcount = 0
            xcount = 0
            PlaySound("failed.wav")
            lblInfoWindow.Text = "NO RS232 Serial Comm Port Has Been Found." & cr & cr & _
            "If The Serial Port Is A USB To Serial Device, Check That It Is" & cr & _
            "Connected And That The Driver Is Installed"
            lblInfoWindow.BackColor = colorDARKRED.BackColor
            lblInfoWindow.Refresh()
            ' Three blinks between dark red and black, each phase held by delay(5).
            For i = 0 To 2
                delay(5)
                lblInfoWindow.BackColor = colorBLACK.BackColor
                lblInfoWindow.Refresh()
                delay(5)
                lblInfoWindow.BackColor = colorDARKRED.BackColor
                lblInfoWindow.Refresh()
            Next i

            MakeFocus(cmdAuto)
        Else
            txtCommNumber.Text = Trim(Str(xcount))

            Dim tempText As String
            tempText = ""

            For i = 1 To Len(txtCommNumber.Text)
                If Mid(txtCommNumber.Text, i, 1) >= "0" And Mid(txtCommNumber.Text, i, 1) <= "9" Then
                    tempText = tempText & Mid(txtCommNumber.Text, i, 1)
                End If
            Next

            Comm1PortNumber = Val(tempText)

            txtCommNumber.Text = "Port " & Trim(Str(Comm1PortNumber))

            txtCommNumber.Refresh()

            OpenComm1()

            ' Success stops the timer and resets the counters; failure moves to the next lower
            ' port, wrapping from 1 to 128.
            If MySerialPort1.IsOpen Then

                txtCommNumber.Refresh()

                cmdAuto.Text = "Auto Open Comm"
                lblAutoOpenSearching.Visible = False

                tmrAuto.Enabled = False
                enablecontrols()
                totalxcount = 0
                xcount = 0
                MakeFocus(cmdAuto)
            Else
                xcount -= 1
                If xcount < 1 Then xcount = 128

            End If
        End If

    End Sub

    ''' <summary>
    ''' Each tick resets the interval to 1000 ms. The 2000 or 100 ms set below therefore only delays
    ''' the next tick once. Test Comms handshakes on tmrHandShake and goes on handshaking; a get or a
    ''' send handshakes on its own timer first and then hands over to tmrGetData or tmrSendData.
    ''' </summary>
    Private Sub tmrHandShake_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHandShake.Tick, tmrGetDataHandshake.Tick, tmrSendHandshake.Tick
        ' sender is the timer that ticked, so the interval and enable changes below apply to
        ' whichever of the three timers raised the event.
        Dim handshakeTimer As System.Windows.Forms.Timer = sender
        ' Ticks that arrive while tmrAnimateHandshake is running are ignored.
        If tmrAnimateHandshake.Enabled Then Exit Sub
        handshakeTimer.Interval = 1000
        Dim inputData As String
        Dim cid4 As String = cmbCID.Text
        cid4 = Trim(cid4)
        ' The CID is sent only when it is exactly four characters after trimming; any other length
        ' sends "----" instead, so the request keeps a fixed length.
        If Len(cid4) <> 4 Then
            cid4 = "----"
        End If
        inputData = ReceiveData()
        Dim i As Byte
        If Start_Command = Feed1_Start_Command Then
            lblProtocol.Text = "Trying Protocol 1"
        Else
            lblProtocol.Text = "Trying Protocol 2"
        End If

        ' When CheckCIDandAutoCorrectCID returns True, the timer is restarted with a 2000 ms
        ' interval and the attempt count is reset.
        If CheckCIDandAutoCorrectCID(inputData) Then
            handshakeTimer.Enabled = False
            handshakeTimer.Interval = 2000
            attempts = 0
            handshakeTimer.Enabled = True
            Exit Sub
        End If


        ' Only the first nine characters are compared, so a match needs Start_Command and
        ' End_Command to total two characters around the seven of "IM HERE".
        If LeftString(inputData, 9) = Start_Command & "IM HERE" & End_Command Then

            inputData = ""
            WaitReceiveCount = 0
            If Start_Command = Feed1_Start_Command Then
                lblProtocol.Text = "Using Protocol 1"
            Else
                lblProtocol.Text = "Using Protocol 2"
            End If
            attempts = 0
            lblInfoWindow.Text = "Handshake Received OK" & cr & "Comms OK"
            lblInfoWindow.BackColor = colorBLACK.BackColor
            lblInfoWindow.Refresh()
            ClearCommBuffer()
            handshakeTimer.Interval = 100
            ShowHandShake(True)
            ' A get or send handshake stops its own timer and starts the data timer; tmrHandShake
            ' keeps running and handshakes again on its next tick.
            If handshakeTimer Is tmrGetDataHandshake Then
                handshakeTimer.Enabled = False
                tmrGetData.Enabled = True
            ElseIf handshakeTimer Is tmrSendHandshake Then
                handshakeTimer.Enabled = False
                tmrSendData.Enabled = True
            End If
            Exit Sub
        End If
        ' After a request, WaitReceiveCount goes 1, 2, 3 and back to 0 over three ticks without
        ' resending, so a request goes out every fourth tick, about every 4 s at 1000 ms.
        If WaitReceiveCount > 0 Then
            If WaitReceiveCount < 3 Then
                WaitReceiveCount += 1
                Exit Sub
            Else
                WaitReceiveCount = 0
                Exit Sub
            End If
        End If

        ClearCommBuffer()
        inputData = ""

        WaitReceiveCount = 1

        ' The cap keeps the counter from growing without bound during a long failed handshake.
        If attempts < 32000 Then
            attempts += 1
        End If
        ' And binds tighter than AndAlso, so this tests attempts > 1 and odd. Attempts 1 and 2 use
        ' one protocol, and at attempts 3, 5, 7 and so on the port is refreshed and the protocol
        ' switched.
        If attempts > 1 AndAlso attempts And 1 Then
            RefreshComm1Port()
            If Start_Command = Feed1_Start_Command Then
                Start_Command = Feed2_Start_Command
                End_Command = Feed2_End_Command
            Else
                Start_Command = Feed1_Start_Command
                End_Command = Feed1_End_Command
            End If
            If Start_Command = Feed1_Start_Command Then
                lblProtocol.Text = "Trying Protocol 1"
            Else
                lblProtocol.Text = "Trying Protocol 2"
            End If
        End If

        ' The request is SPUT plus the four-character CID, framed by the current protocol's start
        ' and end commands.
        SendData(Start_Command & "SPUT" & cid4 & End_Command)

        ' From the fifth failed attempt the count is shown and the window blinks red three times.
        If attempts > 4 Then
            lblInfoWindow.Text = "Handshaking ... Waiting For Response" & cr & "(" & Trim(Str(attempts)) & ") Failed Attempts - NOT Communicating." & cr & cr & "Check Comm Port Number" & cr & "Check Connections"
            lblInfoWindow.BackColor = colorDARKRED.BackColor
            lblInfoWindow.Refresh()

            For i = 0 To 2
                delay(5)
                lblInfoWindow.BackColor = colorBLACK.BackColor
                lblInfoWindow.Refresh()
                delay(5)
                lblInfoWindow.BackColor = colorDARKRED.BackColor
                lblInfoWindow.Refresh()
            Next i
        Else
            lblInfoWindow.Text = "Handshaking ... Waiting For Response"
            lblInfoWindow.BackColor = colorBLACK.BackColor
        End If


    End Sub

End Class
