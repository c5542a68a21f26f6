Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

#Region " UI ELEMENTS "

    ''' <summary>
    ''' Shows the notes dialog, then runs one of three print jobs chosen by NotesToPrint: the
    ''' distribution map, the commissioning sheets, or the map, config settings and notes together.
    ''' Any other value prints nothing.
    ''' </summary>
    Private Sub cmdNotes_Click(sender As System.Object, e As System.EventArgs) Handles cmdNotes.Click
        Dim txtStartLoc As String
        Dim TempTxt1 As String
        Dim TempTxt2 As String
        Dim TempNum1 As Integer
        Dim txt1 As String
        Dim cr As String
        Dim lp As Integer
        Dim lp1 As Integer
        Dim txtFlats(2040) As String
        Dim txtModules(2040) As String
        Dim txt2 As String
        Dim lp2 As Integer
        Dim FlashByte As Byte
        Dim txtCodes As String
        Dim txtFlatFunctionCodes As String
        Dim BytCodes As Byte
        Dim temp1 As Integer
        Dim temp2 As Integer
        Dim NumberOfPages As Integer
        Dim PageNumberCount As Integer
        Dim TempTxt3 As String
        Dim TempNum2 As Integer
        Dim SwapIndex As Integer
        Dim LeftNumber As Integer
        Dim txtCompanyHeading As String
        Dim txtCodesFromFlash(8) As String
        Dim bytResp As Integer
        Dim txtPortNo(8) As String
        Dim HeaderText As String

        cr = ""
        ' cr is Module1.cr repeated once. The loop count sets how many line breaks each cr in the
        ' printouts gives.
        For lp1 = 1 To 1
            cr = cr & Module1.cr
        Next

        txtCodes = ""
        TextToPrint = ""

        'Checking for duplicate entries on one flat. 
        ' The duplicate entry created a conflict as it makes the flats code unrecognisable
        If CheckDuplicates() <> 0 Then Exit Sub

        txt1 = ""
        ' Cleared before the dialog so a flag left over from an earlier call cannot start a print
        ' job.
        NotesToPrint = ""
        txtFlatFunctionCodes = ""

        temp2 = 0
        'Show notes form
        '*************************************************************************************
        frmNotes.ShowDialog()
        ' NotesToPrint is cleared before the dialog and tested after it closes, so its value at
        ' that point selects the print job.
        frmNotes.Dispose()
        '*************************************************************************************

        'Redraw the form after the notes form is closed/disposed
        SetSel()

        HeaderText = "Neon"
        ' HeaderText is used only in the commissioning sheet heading.
        If DrateriaMode > 0 Then HeaderText = "Drateria"

        'Catch if the user wants to print the door panel distribution contained in the list box called Flat-CB Configuration
        '----------------------------------------------------------------------------------------------------------------------
        If NotesToPrint = Flag_Print_Distribution_Map Then
            '*****************************************************************

            'Clear the print flags
            NotesToPrint = ""

            '********************************************************************************************************
            Do 'Print the list box drawing
                ' The print dialog is shown again until a printer other than a file is chosen.
                ' PrintToFile is reset so the next showing does not come up ticked. Cancel clears
                ' NotesToPrint and prints nothing.
                If PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    NotesToPrint = ""
                    Exit Sub
                End If

                If PrintDialog1.PrintToFile = True Then
                    PrintDialog1.PrintToFile = False
                    PlaySound("attention.wav")
                    MsgBox("Print To File NOT ALLOWED", MsgBoxStyle.Information, SystemName)
                Else
                    Exit Do
                End If
            Loop
            '********************************************************************************************************

            'Set the Do not create a page header flag for text printing
            TextToPrint = Flag_Print_Distribution_Map
            'Print the info
            PrintTheDocument()
            '*****************************************************************
            'Exit as there is no need to proceed
            Exit Sub
            '*****************************************************************
        End If


        'Catch if the user wants to print the commissioning sheets
        '----------------------------------------------------------------------------------------------------------------------
        If NotesToPrint = Flag_Print_Commissioning_Sheets Then
            '*****************************************************************

            'Clear the print flags
            NotesToPrint = ""

            ' TempNum1 counts the used slots and is the 1-based fill index of txtFlats and
            ' txtModules. Index 0 is never filled.
            TempNum1 = 0
            TempTxt1 = ""
            TempTxt2 = ""

            'Initliase the string
            For lp = 0 To 2040
                txtFlats(lp) = ""
                txtModules(lp) = ""
            Next lp

            'Find all flats that are being used
            lp1 = 0
            ' The flat table holds 2040 two-byte slots at FlashData positions 65 to 4144, since
            ' (4143 - 65) / 2 + 1 = 2040. That is why txtFlats and txtModules are sized 2040 and
            ' lp1 counts 1 to 2040.
            For lp = 65 To 4143 Step 2
                'Count the flat positions
                lp1 = lp1 + 1
                'Get the flat number and the port number
                FlashByte = Asc(Mid$(FlashData, lp, 1))
                ConvertByteTo2Dig(FlashByte, TempTxt1)
                'Get the button number 
                FlashByte = Asc(Mid$(FlashData, lp + 1, 1))
                ' The flat and port digits and the button digits make a four-character code. A
                ' code of "0000" is an unused slot and is skipped.
                ConvertByteTo2Dig(FlashByte, TempTxt2)
                'Combine the button number with the flat
                txt1 = TempTxt1 & TempTxt2

                'Determine if this is a valid flat number
                If Trim$(txt1) > "0000" Then

                    'Increment the counter
                    TempNum1 = TempNum1 + 1

                    'Get the actual flat number.
                    txt1 = Trim$(txt1)
                    'Assign the actual flat number to a string
                    txtFlats(TempNum1) = txt1

                    'Determine the module number
                    TempNum2 = Int(((lp1 + 7) / 8))
                    ' Eight slots make one distribution unit. TempNum2 is the unit and BytCodes is
                    ' the 1-based button within it. For example, lp1 = 9 gives unit Int(16 / 8) =
                    ' 2 and button 9 + 1 - (16 - 7) = 1, and lp1 = 16 gives unit 2, button 8.
                    BytCodes = lp1 + 1 - ((TempNum2 * 8) - 7)

                    'Get the Module number
                    txt1 = Str(TempNum2) : txt1 = Trim$(txt1) : txt1 = "(" & txt1 & ")"
                    ' The unit "(n)" is right-aligned to 5 characters, so "(12)" becomes " (12)".
                    ' The button is at most "(8)", which already fills its 3 characters.
                    txt1 = MakeString(5 - Len(txt1), " ") & txt1
                    txtModules(TempNum1) = txt1

                    'Get the button number
                    txt1 = Str(BytCodes) : txt1 = Trim$(txt1) : txt1 = "(" & txt1 & ")"
                    txt1 = MakeString(3 - Len(txt1), " ") & txt1
                    txtModules(TempNum1) = txtModules(TempNum1) & "   " & txt1

                End If
            Next lp 'Get the next flat

            'Check that there was at least one flat (could be the first flat is in error and all other flats are OK or the Flash is empty)
            If TempNum1 < 1 Then
                PlaySound("attention.wav")
                MsgBox("There Is NO Flat Data To Print", MsgBoxStyle.Information, SystemName)
                ' With no used slot nothing is printed. NotesToPrint is already cleared, so the
                ' next call starts fresh.
                Exit Sub
            End If

            '**********************************************************************************************
            CommissioningNumberOfPages = Trim$(Str$(GetNumberOfPagesFromLines(TempNum1, 40)))
            ' The flat count appears in the heading of every commissioning page.
            CommissioningNumberOfFlats = "Number Of Flats = " & Trim$(Str$(TempNum1))
            '**********************************************************************************************

            'Get the number of copies to be printed
            '****************************************************
            txtCompanyHeading = ""
            txtCompanyHeading = txtCompanyHeading & "Number Of Pages To Be Printed = " & CommissioningNumberOfPages & cr & cr
            txtCompanyHeading = txtCompanyHeading & "Do You Want To Print" & cr
            If NumberOfCopiesToBePrinted = 1 Then
                txtCompanyHeading = txtCompanyHeading & Trim$(Str$(NumberOfCopiesToBePrinted)) & " Copy Of Commissioning Sheet(s)?"
            Else
                txtCompanyHeading = txtCompanyHeading & Trim$(Str$(NumberOfCopiesToBePrinted)) & " Copies Of Commissioning Sheet(s)?"
            End If

            PlaySound("attention.wav")
            ' Button2 makes No the default, so pressing Enter does not print. Any answer but Yes
            ' ends without printing.
            bytResp = MessageBox.Show(txtCompanyHeading, SystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            '****************************************************

            If bytResp <> Windows.Forms.DialogResult.Yes Then Exit Sub

            ' Selection sort in ascending order of the digits in each flat code. Each pass finds
            ' the smallest entry from lp1 + 1 onwards and swaps it into lp1.
            For lp1 = 1 To TempNum1 - 1

                'Sort the extension numbers
                TempNum2 = Val(NumbersOnly(txtFlats(lp1)))
                txt1 = txtFlats(lp1)
                ' SwapIndex = 0 means no later flat sorts before the one already at lp1.
                SwapIndex = 0

                For lp2 = lp1 + 1 To TempNum1
                    temp1 = Val(NumbersOnly(txtFlats(lp2)))

                    If (temp1 < TempNum2) Then
                        TempNum2 = temp1
                        txt1 = txtFlats(lp2)
                        SwapIndex = lp2
                    ElseIf temp1 = TempNum2 Then 'If the flat numbers are equal then check for the text after the flats. Make sure the flat numbers with Z as a suffix are not printed in the wrong sequence.
                        ' Equal numeric values fall back to ordinary string order.
                        If txtFlats(lp2) < txt1 Then
                            TempNum2 = temp1
                            txt1 = txtFlats(lp2)
                            SwapIndex = lp2
                        End If
                    End If
                Next lp2

                If SwapIndex > 0 Then
                    'Swap the flats
                    txtCodes = txtFlats(SwapIndex)
                    ' txtModules is swapped with txtFlats so each flat keeps its own unit and
                    ' button text.
                    txtFlats(SwapIndex) = txtFlats(lp1)
                    txtFlats(lp1) = txtCodes

                    'Swap the modules and the button numbers
                    txtCodes = txtModules(SwapIndex)
                    txtModules(SwapIndex) = txtModules(lp1)
                    txtModules(lp1) = txtCodes
                End If

            Next lp1

            '*****************************************************************
            'Print the info
            '*****************************************************************

            '********************************************************************************************************
            Do 'Start the printing
                ' Same printer choice loop as for the distribution map.
                If PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    NotesToPrint = ""
                    Exit Sub
                End If

                If PrintDialog1.PrintToFile = True Then
                    PrintDialog1.PrintToFile = False
                    PlaySound("attention.wav")
                    MsgBox("Print To File NOT ALLOWED", MsgBoxStyle.Information, SystemName)
                Else
                    Exit Do
                End If
            Loop
            '********************************************************************************************************

            temp2 = 0
            PageNumberCount = 0
            TextToPrint = ""

            ' 40 flats per printed page, two lines each (the flat row and its rule).
            NumberOfPages = GetNumberOfPagesFromLines(TempNum1, 40)

            Do
                ' temp2 carries on across pages as the running index into txtFlats.
                PageNumberCount = PageNumberCount + 1

                'Construct the blaock name, address etc. heading
                TempTxt3 = HeaderText & " Door Entry Commissioning Sheet(s)          " & _
                                                "Date: " & Space(26) & _
                                                CommissioningNumberOfFlats
                ' Pads the heading so "Page" starts at column 110. Space fails on a negative
                ' count, so the text before it must stay within 109 characters.
                TempTxt3 = TempTxt3 & Space(109 - Len(TempTxt3)) & _
                                                "Page " & Trim$(Str$(PageNumberCount)) & " Of " & Trim$(Str$(NumberOfPages))


                'Print the heading
                TextToPrint = TextToPrint & cr & TempTxt3 & Module1.cr

                TextToPrint = TextToPrint & cr & "Block Name: " & CommissioningBlockName & cr
                TextToPrint = TextToPrint & cr & "Block Address: " & CommissioningAddress & cr
                TextToPrint = TextToPrint & cr & "Company: " & CommissioningCompany & cr
                TextToPrint = TextToPrint & cr & "Engineer(s): " & CommissioningEngineer & cr
                TextToPrint = TextToPrint & cr & "System Type: " & CommissioningSystemType & cr
                TextToPrint = TextToPrint & cr & "Trade Time(s): " & CommissioningTradeTimes & cr

                TextToPrint = TextToPrint & cr & MakeString(125, "-") & txt2 & cr

                TextToPrint = TextToPrint & "     (Dist)         Access     Call       Audio      Lock     Privacy  Door Open" & Module1.cr
                TextToPrint = TextToPrint & "Flat (" & Unit_Node & ") (Port)  To Flat    Tone      Up : Dn    Release   Button   Indicator   Video                Comments" & Module1.cr
                TextToPrint = TextToPrint & "------------------|---------|---------|-----------|---------|---------|---------|---------|----------------------------------" & txt2 & Module1.cr

                'Get the flats and print a page worth of flats
                For lp1 = 1 To 40

                    'Increment the line counter
                    temp2 = temp2 + 1
                    'Make sure that the current line is less than or equal to the total amount of lines to be printed that were counted
                    If temp2 > TempNum1 Then
                        ' The flats ran out part way through a page, so the page is closed here.
                        ' Exit Do skips the footer at the end of the loop body, so it is not added
                        ' twice.
                        TextToPrint = TextToPrint & cr & "Comments and General Notes:"
                        TextToPrint = TextToPrint & vbFormFeed
                        Exit Do
                    End If

                    'Get the actual flat number
                    txtStartLoc = txtFlats(temp2)

                    'Sort the flat number by removing preceding zeros
                    txtStartLoc = RemoveLeadingZeros(txtStartLoc)

                    'Start the print string
                    txtStartLoc = MakeString(4 - Len(txtStartLoc), " ") & txtStartLoc
                    ' The flat is 4 wide, then 2 spaces, then the unit and button text of 5 + 3 +
                    ' 3 = 11 characters. This puts the first " |" at column 19, under the "|" that
                    ' ends the 18 dashes of the rule.
                    txtStartLoc = txtStartLoc & "  " & txtModules(temp2) & " |         |         |     :     |         |         |         |         |"
                    TextToPrint = TextToPrint & txtStartLoc & Module1.cr
                    TextToPrint = TextToPrint & "------------------|---------|---------|-----------|---------|---------|---------|---------|----------------------------------" & txt2 & Module1.cr

                Next lp1  'Get the next flat

                ' A full page of 40 flats is closed here. When the flat count is an exact multiple
                ' of 40, the Loop While test ends the loop now, so no empty page follows.
                TextToPrint = TextToPrint & cr & "Comments and General Notes:"
                TextToPrint = TextToPrint & vbFormFeed

            Loop While (temp2 < TempNum1)

            ' The whole commissioning job goes to the printer in one call, and TextToPrint is
            ' cleared afterwards.
            PrintTheDocument()
            TextToPrint = ""
            '*****************************************************************

            Exit Sub

        End If

        'Catch if the user wants to print the notes along with the configuration settings
        '----------------------------------------------------------------------------------------------------------------------

        'Nothing else to print if the notes flag is not set
        If RightString(NotesToPrint, 1) <> Flag_Notes_To_Print Then
            ' The notes job runs only when NotesToPrint ends in Flag_Notes_To_Print. That last
            ' character is removed before the notes are printed.
            NotesToPrint = ""
            Exit Sub
        End If

        '********************************************************************************************************
        Do 'Print the notes and the configuration settings
            ' Same printer choice loop as for the other print jobs.
            If PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                NotesToPrint = ""
                Exit Sub
            End If

            If PrintDialog1.PrintToFile = True Then
                PrintDialog1.PrintToFile = False
                PlaySound("attention.wav")
                MsgBox("Print To File NOT ALLOWED", MsgBoxStyle.Information, SystemName)
            Else
                Exit Do
            End If
        Loop
        '********************************************************************************************************

        'Str the terminating character from The notes
        NotesToPrint = LeftString(NotesToPrint, Len(NotesToPrint) - 1)

        '*****************************************************************
        'Set the notes text up for printing
        'Find the last line in the characters that will fit on a single line
        NotesToPrint = TextForPrinting(NotesToPrint, 110)
        ' The notes are wrapped to 110 characters per line before this trim.
        NotesToPrint = Trim$(NotesToPrint)
        'Find the last line that can be printed for the current line length
        For lp1 = Len(NotesToPrint) To 1 Step -1
            ' Trim$ removes only spaces, so this steps back over trailing characters with codes up
            ' to vbCr, such as line feeds and tabs. The notes are then closed with exactly one cr,
            ' which the line-feed pagination below needs to print their last page. Empty notes
            ' skip the loop.
            If Mid$(NotesToPrint, lp1, 1) > vbCr Then
                'Make sure that the last character is a line feed (new line)
                NotesToPrint = LeftString(NotesToPrint, lp1) & cr
                Exit For
            End If

        Next

        '*****************************************************************


        'Print the flats and the Flat-CBs in the Flat-CB Configuration List Box
        '----------------------------------------------------------------------------------------------------------------------
        For lp1 = 1 To 255

            'Le'ts get the next 8 flats
            TempNum1 = (lp1 * 16) - 15 'This provides the starting position

            'Add an offset to the give us the first flat in the module
            '*********************************************************************
            TempNum1 = TempNum1 + 64

            ' Unit lp1 starts at FlashData position lp1 * 16 + 49, so unit 1 reads 65 to 80 and
            ' unit 255 reads 4129 to 4144. These are the same slots the commissioning sheet loop
            ' reads, so FlashData must be at least 4144 characters long.
            For lp2 = 0 To 7
                'Initialise the flats
                txtCodesFromFlash(lp2) = "    "

                'Add any flats (leave the text box empty if no flat i.e. = "    "
                '****************************************************************
                TempTxt1 = ""
                TempTxt2 = ""

                'Get the flat number and port number
                '***********************************
                FlashByte = Asc(Mid$(FlashData, TempNum1, 1))
                ConvertByteTo2Dig(FlashByte, TempTxt1)
                'Get the button number 
                TempNum1 = TempNum1 + 1
                FlashByte = Asc(Mid$(FlashData, TempNum1, 1))
                ConvertByteTo2Dig(FlashByte, TempTxt2)
                'Combine the button number with the flat
                txtCodes = TempTxt1 & TempTxt2
                '***********************************

                'Let's get the flat number only i.e. remove the redundant zero
                For lp = 1 To Len(txtCodes)
                    ' The first character above "0" starts the flat text, so "0102" becomes "102"
                    ' and is right-aligned to " 102". An all-zero code matches nothing, so the
                    ' slot stays "    " and is marked "----" below.
                    If Mid$(txtCodes, lp, 1) > "0" Then
                        txtCodes = Mid$(txtCodes, lp, Len(txtCodes))
                        txtCodesFromFlash(lp2) = txtCodes

                        'Just realigning the text i.e left the flats numbers will be sorted as follows:
                        '  10
                        ' 100
                        '1001
                        '1002
                        txtCodesFromFlash(lp2) = Space(4 - Len(Trim$(txtCodesFromFlash(lp2)))) & txtCodesFromFlash(lp2)

                        Exit For
                    End If
                Next lp

                'Go to the next flat
                TempNum1 = TempNum1 + 1

                'Check that there is a flat number in the text box for this position
                If Trim$(txtCodesFromFlash(lp2)) = "" Then
                    txtCodesFromFlash(lp2) = "----"
                End If

            Next lp2

            'Print the module contents only if the module has at least one flat. If there are no flats, then don't print it at all.
            For lp2 = 0 To 7
                'If the string is not empty then save and print the Flat-CB info
                If txtCodesFromFlash(lp2) > "    " And txtCodesFromFlash(lp2) <> "----" Then

                    'Print the flats and the Flat-CB Info
                    '*************************************
                    txtStartLoc = DistributionLocation(lp1) 'This contains the text in the list box containing the flats

                    'Start the print string
                    '**********************
                    txtStartLoc = Trim$(txtStartLoc)
                    txtStartLoc = LeftString(txtStartLoc, 30)
                    ' The location is cut to 30 characters so the centring pad 16 - Int(Len / 2)
                    ' never drops below 1. A 30-character location gets 1 space and an empty one
                    ' gets 16.
                    txtStartLoc = Space(16 - Int(Len(txtStartLoc) / 2)) & txtStartLoc
                    '**********************

                    'Let's construct the Flat-CB info lines we want to print
                    '*******************************************************

                    'Construct the Flat-CB heading
                    TempTxt1 = "    " & Space(3 - Len(Trim$(Str$(lp1)))) & Trim$(Str$(lp1))
                    TempTxt1 = TempTxt1 & "     " & txtCodesFromFlash(0) _
                                    & "     " & txtCodesFromFlash(1) _
                                    & "     " & txtCodesFromFlash(2) _
                                    & "     " & txtCodesFromFlash(3) _
                                    & "     " & txtCodesFromFlash(4) _
                                    & "     " & txtCodesFromFlash(5) _
                                    & "     " & txtCodesFromFlash(6) _
                                    & "     " & txtCodesFromFlash(7) & _
                                    "       " _
                                    & txtStartLoc & cr

                    'Construct the Flat-CB port numbers 1 to 8
                    For lp = 0 To 7
                        ' Port numbers are the slot numbers across the whole table, zero padded to
                        ' four digits. Unit 2 gives 0009 to 0016 and unit 255 gives 2033 to 2040.
                        txtPortNo(lp) = Str$((lp1 * 8) - (7 - lp))
                        txtPortNo(lp) = Trim$(txtPortNo(lp))
                        txtPortNo(lp) = MakeString(4 - Len(txtPortNo(lp)), "0") & txtPortNo(lp)
                    Next
                    TempTxt1 = TempTxt1 & "    (CB)   (" & txtPortNo(0) & ")   (" & txtPortNo(1) & ")   (" & txtPortNo(2) & ")   (" & txtPortNo(3) & ")   (" & txtPortNo(4) & ")   (" & txtPortNo(5) & ")   (" & txtPortNo(6) & ")   (" & txtPortNo(7) & ")" & cr
                    TempTxt1 = TempTxt1 & "    ---------------------------------------------------------------------------------------------------------------------" & cr

                    'Add it into the string we are about to print
                    '********************************************
                    txtFlatFunctionCodes = txtFlatFunctionCodes & TempTxt1

                    ' One flat is enough to print the unit. The block is added once and the
                    ' remaining slots are not checked.
                    Exit For
                End If
            Next lp2 'Next flat in the module to be printed

        Next lp1 ' Next module in the config Flat-CB list box to be printed

        ' The map, config and notes pages all append to TextToPrint and go to the printer together
        ' in the single call at the end.
        TextToPrint = ""
        PageNumberCount = 0
        ' Each unit block is three lines (heading, ports, rule), so 90 lines per page keeps whole
        ' units together as long as cr is a single line break. That gives 30 units per page and at
        ' most 9 pages for 255 units.
        LeftNumber = 90
        NumberOfPages = GetNumberOfPages(txtFlatFunctionCodes, LeftNumber)
        Do

            'Now get the flats and their function codes for each Flat-CB and print a page worth of flat-CBs
            '****************************************************************************************
            temp2 = 0
            ' Pages are cut after the LeftNumber-th line feed, or at a line feed that is the last
            ' character. The page gets a header and a form feed, and Continue Do rescans what is
            ' left from its start. The loop ends when a scan finds no cut point, so a last page is
            ' only emitted when the text ends with a line feed.
            For lp1 = 1 To Len(txtFlatFunctionCodes)
                If Mid$(txtFlatFunctionCodes, lp1, 1) = vbLf Then
                    temp2 = temp2 + 1
                    If temp2 = LeftNumber Or lp1 = Len(txtFlatFunctionCodes) Then
                        'Increment the page counter
                        PageNumberCount = PageNumberCount + 1

                        'Print the heading

                        TempTxt3 = "Page " & Trim$(Str$(PageNumberCount)) & " Of " & Trim$(Str$(NumberOfPages))

                        'Print the heading
                        TextToPrint = TextToPrint & cr & "    Door Panel GUI Distribution " & Unit_Node & " Flat Mapping And Location Data                                       " & TempTxt3 & cr & cr
                        TextToPrint = TextToPrint & "    ---------------------------------------------------------------------------------------------------------------------" & cr
                        TextToPrint = TextToPrint & Space(4) & "Dist" & cr
                        TextToPrint = TextToPrint & Space(4) & Unit_Node & "   Port 1   Port 2   Port 3   Port 4   Port 5   Port 6   Port 7   Port 8                  Location" & Module1.cr
                        TextToPrint = TextToPrint & "    ---------------------------------------------------------------------------------------------------------------------" & cr
                        ' The cut includes the line feed at lp1, so each page ends on a complete
                        ' line and the remainder starts on a new one.
                        TextToPrint = TextToPrint & LeftString(txtFlatFunctionCodes, lp1)
                        txtFlatFunctionCodes = Mid$(txtFlatFunctionCodes, lp1 + 1, Len(txtFlatFunctionCodes))



                        TextToPrint = TextToPrint & vbFormFeed
                        Continue Do

                    End If

                End If
            Next lp1
            Exit Do
        Loop

        'Show the Config settings in a text string
        '**************************************************************************************************************
        txt1 = txt1 & "Selected Door Panel Mode = "
        If radFunctional.Checked = True Then
            txt1 = txt1 & "Fuctional In "
            If radDialStepThru.Checked = True Then
                txt1 = txt1 & "Step Thru Functional Mode (Full Details Further Down Page)" & cr & cr
            Else
                txt1 = txt1 & "Standard Functional Mode (Full Details Further Down Page)" & cr & cr
            End If
        Else
            txt1 = txt1 & "Digital" & cr & cr
        End If

        txt1 = txt1 & lblConfig3.Text & " = " & txtConfig3.Text & cr & cr

        txt1 = txt1 & lblConfig2.Text & " = " & txtConfig2.Text & cr & cr
        txt1 = txt1 & lblConfig0.Text & " = " & txtConfig0.Text & cr & cr
        txt1 = txt1 & lblConfig1.Text & " = " & txtConfig1.Text & cr & cr


        txt1 = txt1 & lblConfig4.Text & " = " & txtConfig4.Text & cr & cr
        txt1 = txt1 & lblConfig7.Text & " = " & txtConfig7.Text & cr & cr

        txt1 = txt1 & lblConfig6.Text & " = " & txtConfig6.Text & cr & cr

        ' Blank values print as "----" so every setting still gets a line.
        If Trim$(txtTrans.Text) > "" Then
            txt1 = txt1 & lblTrans.Text & " = " & txtTrans.Text & cr & cr
        Else
            txt1 = txt1 & lblTrans.Text & " = ----" & cr & cr
        End If

        If Trim$(txtTradesDivertNumber.Text) > "" Then
            txt1 = txt1 & lblTradesDivertNumber.Text & " = " & txtTradesDivertNumber.Text & cr & cr
        Else
            txt1 = txt1 & lblTradesDivertNumber.Text & " = ----" & cr & cr
        End If

        ' The transfer switch line appears only when Master > 0 and not in Drateria mode.
        If Master > 0 Then
            If DrateriaMode < 1 Then
                txt1 = txt1 & chkUseOffRestAsTransferSwitch.Text & " = "
                If chkUseOffRestAsTransferSwitch.Checked = False Then
                    txt1 = txt1 & "No" & cr & cr
                Else
                    txt1 = txt1 & "Yes" & cr & cr
                End If
            End If
        End If

        txt1 = txt1 & lblConfig5.Text & " = " & txtConfig5.Text & cr & cr

        'Let's get the status of the button fields that are selected
        '*****************************************************************************
        'Coding buttons
        If chkAlphaStepThru.Checked = True Then

            If Trim$(txtAlpha.Text) > "" Then
                txt1 = txt1 & lblAlpha.Text & " = " & txtAlpha.Text & cr & cr
            Else
                txt1 = txt1 & lblAlpha.Text & " = ----" & cr & cr
            End If
        Else
            txt1 = txt1 & "Alpha A-D Keypad Mode = Yes" & cr & cr
        End If

        'Show the codes entered by the return
        txt1 = txt1 & "Coded Entry Numbers:" & cr
        ' Entry codes are listed only for a digital panel. txtEntryCode(0) to (2) print as Code 1
        ' to 3 and txtEntryCode(3) to (5) as Trades Code 4 to 6.
        If radFunctional.Checked = False Then
            For BytCodes = 1 To 6
                If Trim$(txtEntryCode(BytCodes - 1).Text) > "" Then
                    If BytCodes < 4 Then
                        txt1 = txt1 & "Code " & Trim$(Str$(BytCodes)) & " = " & txtEntryCode(BytCodes - 1).Text & cr
                    Else
                        txt1 = txt1 & "Trades Code " & Trim$(Str$(BytCodes)) & " = " & txtEntryCode(BytCodes - 1).Text & cr
                    End If
                Else
                    If BytCodes < 4 Then
                        txt1 = txt1 & "Code " & Trim$(Str$(BytCodes)) & " = ----" & cr
                    Else
                        txt1 = txt1 & "Trades Code " & Trim$(Str$(BytCodes)) & " = ----" & cr
                    End If
                End If
            Next BytCodes
        Else
            txt1 = txt1 & "N/A As Door Panel Is Functional" & cr
        End If

        txt1 = txt1 & cr

        txt1 = txt1 & chkAutoCall.Text & " = "
        If radFunctional.Checked = False Then
            If chkAutoCall.Checked = False Then
                txt1 = txt1 & "No" & cr & cr
            Else
                txt1 = txt1 & "Yes" & cr & cr
            End If
        Else
            txt1 = txt1 & "N/A As Door Panel Is Functional" & cr & cr
        End If

        txt1 = txt1 & chkAntiTailGate.Text & " = "
        If chkAntiTailGate.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        txt1 = txt1 & chkAltRing.Text & " = "
        If chkAltRing.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        txt1 = txt1 & chkDIO.Text & " = "
        If chkDIO.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        txt1 = txt1 & chkDCNC.Text & " = "
        If chkDCNC.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        txt1 = txt1 & chkClearStartLoc.Text & " = "
        If chkClearStartLoc.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        txt1 = txt1 & chkPhoneOffDefeat.Text & " = "
        If chkPhoneOffDefeat.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        txt1 = txt1 & chkAntiSystemHog.Text & " = "
        If chkAntiSystemHog.Checked = False Then
            txt1 = txt1 & "No" & cr & cr
        Else
            txt1 = txt1 & "Yes" & cr & cr
        End If

        If radFunctional.Checked = True Then
            txt1 = txt1 & cr & cr & "Functional Door Panel Details:" & cr
            txt1 = txt1 & "Type = "
            ' Single Dwelling Mode is reported only when the checkbox is both checked and visible.
            ' A hidden checked box falls through to the functional mode.
            If chkSingleButton.Checked = True And chkSingleButton.Visible = True Then
                txt1 = txt1 & "Single Dwelling Mode" & cr & cr
            Else
                If radDialStepThru.Checked = False Then
                    txt1 = txt1 & "Standard Functional Mode" & cr & cr
                Else
                    txt1 = txt1 & "Step Thru Functional Mode" & cr & cr
                End If
            End If

            txt1 = txt1 & chkFuncNumbersDisplayed.Text & " = "
            If chkFuncNumbersDisplayed.Checked = False Then
                txt1 = txt1 & "No" & cr & cr
            Else
                txt1 = txt1 & "Yes" & cr & cr
            End If

            txt1 = txt1 & radPanelHasDisplay.Text & " = "
            If radPanelHasDisplay.Checked = False Then
                txt1 = txt1 & "No" & cr & cr
            Else
                txt1 = txt1 & "Yes" & cr & cr
            End If

            txt1 = txt1 & "Function Button Numbers:" & cr
            ' Fifteen function buttons, each named by the lblFuncButton entry with the same index
            ' as its txtFunc box.
            For BytCodes = 1 To 15
                If Trim$(txtFunc(BytCodes - 1).Text) > "" Then
                    txt1 = txt1 & "Function " & Trim$(lblFuncButton(BytCodes - 1).Text) & " = " & txtFunc(BytCodes - 1).Text & cr
                Else
                    txt1 = txt1 & "Function " & Trim$(lblFuncButton(BytCodes - 1).Text) & " = ----" & cr
                End If
            Next BytCodes
            txt1 = txt1 & cr
        End If


        '**********************************************************************************************************

        'Print the Config Setting
        '******************************
        PageNumberCount = 0
        ' Config settings and notes both use 100 lines per page.
        LeftNumber = 100
        NumberOfPages = GetNumberOfPages(txt1, LeftNumber)
        Do

            temp2 = 0
            For lp1 = 1 To Len(txt1)
                If Mid$(txt1, lp1, 1) = vbLf Then
                    temp2 = temp2 + 1
                    If temp2 = LeftNumber Or lp1 = Len(txt1) Then

                        'Increment the page count
                        PageNumberCount = PageNumberCount + 1

                        'Print the heading

                        TempTxt3 = "Page " & Trim$(Str$(PageNumberCount)) & " Of " & Trim$(Str$(NumberOfPages))

                        'Print the heading
                        TextToPrint = TextToPrint & cr & "Door Panel GUI Config Settings                                                                               " & TempTxt3 & cr
                        TextToPrint = TextToPrint & MakeString(125, "-") & txt2 & cr
                        TextToPrint = TextToPrint & cr & LeftString(txt1, lp1)

                        txt1 = Mid$(txt1, lp1 + 1, Len(txt1))

                        TextToPrint = TextToPrint & vbFormFeed
                        Continue Do
                    End If
                End If
            Next lp1
            Exit Do
        Loop

        'Print the notes
        '******************************
        PageNumberCount = 0
        LeftNumber = 100
        ' Empty notes produce no notes pages.
        If Trim$(NotesToPrint) > "" Then
            NumberOfPages = GetNumberOfPages(NotesToPrint, LeftNumber)
            Do

                temp2 = 0
                For lp1 = 1 To Len(NotesToPrint)
                    If Mid$(NotesToPrint, lp1, 1) = vbLf Then
                        temp2 = temp2 + 1
                        If temp2 = LeftNumber Or lp1 = Len(NotesToPrint) Then

                            'Increment the page count
                            PageNumberCount = PageNumberCount + 1

                            'Print the heading

                            TempTxt3 = "Page " & Trim$(Str$(PageNumberCount)) & " Of " & Trim$(Str$(NumberOfPages))

                            'Print the heading
                            TextToPrint = TextToPrint & cr & "Door Panel GUI Notes                                                                                         " & TempTxt3 & cr
                            TextToPrint = TextToPrint & MakeString(125, "-") & txt2 & cr
                            TextToPrint = TextToPrint & cr & LeftString(NotesToPrint, lp1)

                            NotesToPrint = Mid$(NotesToPrint, lp1 + 1, Len(NotesToPrint))

                            TextToPrint = TextToPrint & vbFormFeed
                            Continue Do
                        End If
                    End If
                Next lp1
                Exit Do
            Loop
        End If

        'Do not print the company logo
        '**********************
        PrintCompanyLogo = False 'The printer reject this logo - perhaps it's too large.

        PrintTheDocument()
        '*************************************************************************************************************
        txt1 = ""
        ' The shared strings are cleared so the next call starts with nothing queued.
        NotesToPrint = ""
        txtFlatFunctionCodes = ""
        TextToPrint = ""
    End Sub

#End Region

End Class
