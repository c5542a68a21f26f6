' Validates and tidies a FlashData string laid out as two-byte slots: a transfer call number at
' 31, functional numbers at 33 to 61, a trades divert number at 63, and flat port data from 65 to
' 4143, read as 255 distributions of eight slots each. A slot whose two bytes are both zero counts
' as empty. CheckDuplicates rejects repeated or malformed numbers and numbers that no flat port
' carries; it returns 255 and clears blankchip on any failure. FindFirstUnitWithData sets
' DistributionNumber to the first distribution that holds port data. Remove_FFFF_FromFlashData
' turns FF FF pairs into empty slots, and the Clear helpers blank the eight port controls and the
' location box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 when every check passes and 255 otherwise, after playing a sound and showing a
    ''' message. Most failures stop at the first problem found. The transfer and trades divert
    ''' checks at the end both run, so either or both of their messages can appear.
    ''' </summary>
    Private Function CheckDuplicates() As Byte
        Dim Temp2 As String
        Dim DataByte As Byte
        Dim FunctionalNumber As String
        Dim ItemIndex As Integer
        Dim FuncDup As Boolean
        Dim SearchIndex As Integer
        Dim FuncButtonIndex As Byte
        Dim FuncDataIndex As Byte
        Dim FlatButtonIndex As Byte
        Dim FunctionTxt As String
        Dim FlatButtonData As String
        Dim FlatDataByte As String
        Dim TrimLeadingZeros As String

        TrimLeadingZeros = ""
        Temp2 = ""
        ' Stays 0 unless one of the checks below sets it to 255.
        CheckDuplicates = 0
        ' An empty slot is two zero bytes. Under the default binary string comparison, any
        ' two-character slot with a nonzero byte sorts above this value, so "> FlatDataByte" skips
        ' only empty slots.
        FlatDataByte = Chr(0) & Chr(0)

        ' This is called before any of the FlashData scans below run.
        PutFlatData(DistributionNumber)

        ' The functional checks apply only in functional mode. The flat duplicate scan and the
        ' transfer and divert checks run in either mode.
        If radFunctional.Checked = True Then
            'Check For Duplicate Functional Numbers In FlashData
            SearchIndex = 33
            ' The outer slot runs from 33 to 59, and 61 is reached only as a comparison partner.
            ' Each pair of slots is therefore compared once.
            Do
                FunctionTxt = Mid(FlashData, SearchIndex, 2)
                If FunctionTxt > FlatDataByte Then
                    'See if any Flat Ports on the Distribution is connected to this functional number
                    ConvertByteTo2Dig(Asc(LeftString(FunctionTxt, 1)), TrimLeadingZeros)
                    ConvertByteTo2Dig(Asc(RightString(FunctionTxt, 1)), Temp2)
                    FunctionalNumber = TrimLeadingZeros & Temp2
                    FuncDataIndex = 0
                    ' Counts characters that sort above "9", which are the letters in the number.
                    For ItemIndex = 1 To Len(FunctionalNumber)
                        If Mid(FunctionalNumber, ItemIndex, 1) > "9" Then FuncDataIndex = FuncDataIndex + 1
                    Next ItemIndex
                    ' One letter per number is allowed. Two or more are rejected.
                    If FuncDataIndex > 1 Then
                        ' Strips leading zeros by stopping at the first character above "0", so a
                        ' letter also stops it. For example, "0012" stops at index 3 and gives
                        ' "12". For "0000" the loop runs out at index 5, which is greater than 4,
                        ' so "????" is used.
                        For FuncButtonIndex = 1 To Len(FunctionalNumber)
                            If Mid(FunctionalNumber, FuncButtonIndex, 1) > "0" Then Exit For
                        Next FuncButtonIndex
                        If FuncButtonIndex > Len(FunctionalNumber) Then
                            FunctionalNumber = "????"
                        Else
                            FunctionalNumber = Mid(FunctionalNumber, FuncButtonIndex, Len(FunctionalNumber))
                        End If
                        PlaySound("attention.wav")
                        MsgBox("MULTI LETTERS IN FUNCTION BUTTON NUMBER ENTRY" & cr & cr & "Functional Number (" & FunctionalNumber & ")", MsgBoxStyle.Exclamation, SystemName)
                        CheckDuplicates = 255
                        'Place Duplicate Function Data in a Flashing Red Color
                        For DataByte = 0 To 8
                            For FlatButtonIndex = 0 To 14
                                If txtFunc(FlatButtonIndex).Text = FunctionalNumber Then
                                    txtFunc(FlatButtonIndex).BackColor = colorTEXTBACKCOLOR.BackColor
                                    txtFunc(FlatButtonIndex).ForeColor = colorTEXTFORECOLOR.BackColor
                                    txtFunc(FlatButtonIndex).Refresh()
                                End If
                            Next FlatButtonIndex
                            delay(8)
                            For FlatButtonIndex = 0 To 14
                                If txtFunc(FlatButtonIndex).Text = FunctionalNumber Then
                                    txtFunc(FlatButtonIndex).BackColor = colorRED.BackColor
                                    txtFunc(FlatButtonIndex).ForeColor = colorWHITE.BackColor
                                    txtFunc(FlatButtonIndex).Refresh()
                                End If
                            Next FlatButtonIndex
                            delay(8)
                        Next DataByte
                        ' Set here because Exit Function skips the blankchip check at the end.
                        blankchip = False
                        Exit Function
                    End If
                    ' Compares the raw two bytes, not the trimmed text, against every later
                    ' functional slot up to 61.
                    For ItemIndex = (SearchIndex + 2) To 61 Step 2
                        If FunctionTxt = Mid(FlashData, ItemIndex, 2) Then
                            For FuncButtonIndex = 1 To Len(FunctionalNumber)
                                If Mid(FunctionalNumber, FuncButtonIndex, 1) > "0" Then Exit For
                            Next FuncButtonIndex
                            If FuncButtonIndex > Len(FunctionalNumber) Then
                                FunctionalNumber = "????"
                            Else
                                FunctionalNumber = Mid(FunctionalNumber, FuncButtonIndex, Len(FunctionalNumber))
                            End If
                            PlaySound("attention.wav")
                            MsgBox("DUPLICATE FUNCTION BUTTON NUMBER ENTRIES" & cr & cr & "Functional Number (" & FunctionalNumber & ") Is Duplicated", MsgBoxStyle.Exclamation, SystemName)
                            CheckDuplicates = 255
                            'Place Duplicate Function Data in a Flashing Red Color
                            For DataByte = 0 To 8
                                For FlatButtonIndex = 0 To 14
                                    If txtFunc(FlatButtonIndex).Text = FunctionalNumber Then
                                        txtFunc(FlatButtonIndex).BackColor = colorTEXTBACKCOLOR.BackColor
                                        txtFunc(FlatButtonIndex).ForeColor = colorTEXTFORECOLOR.BackColor
                                        txtFunc(FlatButtonIndex).Refresh()
                                    End If
                                Next FlatButtonIndex
                                delay(8)
                                For FlatButtonIndex = 0 To 14
                                    If txtFunc(FlatButtonIndex).Text = FunctionalNumber Then
                                        txtFunc(FlatButtonIndex).BackColor = colorRED.BackColor
                                        txtFunc(FlatButtonIndex).ForeColor = colorWHITE.BackColor
                                        txtFunc(FlatButtonIndex).Refresh()
                                    End If
                                Next FlatButtonIndex
                                delay(8)
                            Next DataByte
                            blankchip = False
                            Exit Function
                        End If
                    Next ItemIndex
                End If
                SearchIndex = SearchIndex + 2
            Loop Until SearchIndex > 59
        End If

        'Check For Duplicate Flat Numbers In FlashData
        SearchIndex = 65
        ' Covers the 2040 flat port slots. Outer slots run from 65 to 4141, and 4143 is checked
        ' only as a partner.
        Do
            FunctionTxt = Mid(FlashData, SearchIndex, 2)
            If FunctionTxt > FlatDataByte Then
                'See if any Flat Ports on the Distribution is connected to this functional number
                ConvertByteTo2Dig(Asc(LeftString(FunctionTxt, 1)), TrimLeadingZeros)
                ConvertByteTo2Dig(Asc(RightString(FunctionTxt, 1)), Temp2)
                FunctionalNumber = TrimLeadingZeros & Temp2
                FuncDataIndex = 0
                For ItemIndex = 1 To Len(FunctionalNumber)
                    If Mid(FunctionalNumber, ItemIndex, 1) > "9" Then FuncDataIndex = FuncDataIndex + 1
                Next ItemIndex
                If FuncDataIndex > 1 Then
                    For FuncButtonIndex = 1 To Len(FunctionalNumber)
                        If Mid(FunctionalNumber, FuncButtonIndex, 1) > "0" Then Exit For
                    Next FuncButtonIndex
                    If FuncButtonIndex > Len(FunctionalNumber) Then
                        FunctionalNumber = "????"
                    Else
                        FunctionalNumber = Mid(FunctionalNumber, FuncButtonIndex, Len(FunctionalNumber))
                    End If
                    ' Flat slots are not matched against on-screen boxes. The number goes into
                    ' txtSearch, and only that box flashes.
                    txtSearch.Text = FunctionalNumber
                    PlaySound("attention.wav")
                    MsgBox("MULTI LETTERS IN FLAT NUMBER ENTRY" & cr & cr & "Flat Number (" & FunctionalNumber & ")" & cr & cr & "Flat Number (" & FunctionalNumber & ") Has Been Placed In The ""Search"" Text Box" & cr & cr & "Click The Search Button To Find (" & FunctionalNumber & ")", MsgBoxStyle.Exclamation, SystemName)
                    CheckDuplicates = 255
                    'Place Duplicate Flat Data in a Flashing Red Color
                    For DataByte = 1 To 8
                        txtSearch.BackColor = colorRED.BackColor
                        txtSearch.ForeColor = colorTEXTBACKCOLOR.BackColor
                        txtSearch.Refresh()
                        delay(8)
                        txtSearch.BackColor = colorTEXTBACKCOLOR.BackColor
                        txtSearch.ForeColor = colorTEXTFORECOLOR.BackColor
                        txtSearch.Refresh()
                        delay(8)
                    Next DataByte
                    blankchip = False
                    Exit Function
                End If

                ' Each nonempty flat slot is compared with every later slot. With all 2040 slots
                ' filled, that is about two million two-character comparisons.
                For ItemIndex = SearchIndex + 2 To 4143 Step 2
                    If FunctionTxt = Mid(FlashData, ItemIndex, 2) Then
                        ' Trims leading zeros the same way as above, giving "????" when every
                        ' character is "0".
                        For FlatButtonIndex = 1 To Len(FunctionalNumber)
                            If Mid(FunctionalNumber, FlatButtonIndex, 1) > "0" Then Exit For
                        Next FlatButtonIndex
                        If FlatButtonIndex > Len(FunctionalNumber) Then
                            FunctionalNumber = "????"
                        Else
                            FunctionalNumber = Mid(FunctionalNumber, FlatButtonIndex, Len(FunctionalNumber))
                        End If
                        txtSearch.Text = FunctionalNumber
                        PlaySound("attention.wav")
                        MsgBox("DUPLICATE FLAT NUMBER ENTRIES" & cr & cr & "Flat Number (" & FunctionalNumber & ") Is Duplicated" & cr & cr & "Flat Number (" & FunctionalNumber & ") Has Been Placed In The ""Search"" Text Box" & cr & cr & "Click The Search Button To Find All Instances of Flat Number (" & FunctionalNumber & ")", MsgBoxStyle.Exclamation, SystemName)
                        CheckDuplicates = 255
                        'Place Duplicate Flat Data in a Flashing Red Color
                        For DataByte = 1 To 8
                            txtSearch.BackColor = colorRED.BackColor
                            txtSearch.ForeColor = colorTEXTBACKCOLOR.BackColor
                            txtSearch.Refresh()
                            delay(8)
                            txtSearch.BackColor = colorTEXTBACKCOLOR.BackColor
                            txtSearch.ForeColor = colorTEXTFORECOLOR.BackColor
                            txtSearch.Refresh()
                            delay(8)
                        Next DataByte
                        ' Set here because Exit Function skips the blankchip check at the end.
                        blankchip = False
                        Exit Function
                    End If
                Next ItemIndex
            End If
            SearchIndex = SearchIndex + 2
        Loop Until SearchIndex > 4141

        ' In functional mode, every nonempty functional slot from 33 to 61 must also appear in
        ' some flat port slot. Otherwise no port is tied to that number.
        If radFunctional.Checked = True Then
            For SearchIndex = 33 To 61 Step 2
                FuncDup = False
                FunctionTxt = Mid(FlashData, SearchIndex, 2)
                If FunctionTxt > FlatDataByte Then
                    'Check if this Functional Number Is in the Flat Numbering
                    For ItemIndex = 65 To 4143 Step 2
                        FlatButtonData = Mid(FlashData, ItemIndex, 2)
                        ' Empty flat slots are skipped before the byte-for-byte comparison.
                        If FlatButtonData > FlatDataByte Then
                            If FunctionTxt = FlatButtonData Then
                                FuncDup = True
                                Exit For
                            End If
                        End If
                    Next ItemIndex
                    ' An unmatched functional number only triggers a message, with no flashing,
                    ' and stops the whole validation.
                    If FuncDup = False Then
                        ConvertByteTo2Dig(Asc(LeftString(FunctionTxt, 1)), TrimLeadingZeros)
                        ConvertByteTo2Dig(Asc(RightString(FunctionTxt, 1)), Temp2)
                        FunctionalNumber = TrimLeadingZeros & Temp2
                        'strip leading zeros is this is a number
                        For FuncButtonIndex = 1 To Len(FunctionalNumber)
                            If Mid(FunctionalNumber, FuncButtonIndex, 1) > "0" Then Exit For
                        Next FuncButtonIndex
                        If FuncButtonIndex > Len(FunctionalNumber) Then
                            FunctionalNumber = "????"
                        Else
                            FunctionalNumber = Mid(FunctionalNumber, FuncButtonIndex, Len(FunctionalNumber))
                        End If

                        PlaySound("attention.wav")
                        MsgBox("Functional Number (" & FunctionalNumber & "), Has NOT Been Entered Into" & cr & _
                               "The Distrubtion " & Unit_Node & " Flat Numbering Data." & cr & cr & _
                               "i.e. You Need To Specify Which Port On Which Distribution " & Unit_Node & cr & _
                               "That (" & FunctionalNumber & ") Is Connected To.", MsgBoxStyle.Exclamation, SystemName)
                        CheckDuplicates = 255
                        blankchip = False
                        Exit Function
                    End If
                End If
            Next SearchIndex
        End If

        'check for transfered call numbers (functional button programming)

        FunctionTxt = Mid(FlashData, 31, 2)
        ' The transfer call number at slot 31 is checked in either mode. This branch has no Exit
        ' Function, so the trades divert check still runs afterwards.
        If FunctionTxt > FlatDataByte Then
            'Check if this Transfered Number Is in the Flat Numbering
            FuncDup = False
            For SearchIndex = 65 To 4143 Step 2
                FlatButtonData = Mid(FlashData, SearchIndex, 2)
                ' The functional slot is nonempty here, so an empty flat slot can never equal it,
                ' and no separate empty test is needed.
                If FunctionTxt = FlatButtonData Then
                    FuncDup = True
                    Exit For
                End If
            Next SearchIndex
            If FuncDup = False Then
                ConvertByteTo2Dig(Asc(LeftString(FunctionTxt, 1)), TrimLeadingZeros)
                ConvertByteTo2Dig(Asc(RightString(FunctionTxt, 1)), Temp2)
                FunctionalNumber = TrimLeadingZeros & Temp2
                'strip leading zeros is this is a number
                For FuncButtonIndex = 1 To Len(FunctionalNumber)
                    If Mid(FunctionalNumber, FuncButtonIndex, 1) > "0" Then Exit For
                Next FuncButtonIndex
                If FuncButtonIndex > Len(FunctionalNumber) Then
                    FunctionalNumber = "????"
                Else
                    FunctionalNumber = Mid(FunctionalNumber, FuncButtonIndex, Len(FunctionalNumber))
                End If

                PlaySound("attention.wav")
                MsgBox("Transfer Call Number (" & FunctionalNumber & "), Has NOT Been Entered Into" & cr & _
                       "The Distrubtion " & Unit_Node & " Flat Numbering Data." & cr & cr & _
                       "i.e. You Need To Specify Which Port On Which Distribution " & Unit_Node & cr & _
                       "The Transfered Number (" & FunctionalNumber & ") Is Connected To.", MsgBoxStyle.Exclamation, SystemName)
                CheckDuplicates = 255
            End If
        End If

        'check for trades divert call numbers (functional button programming)
        FunctionTxt = Mid(FlashData, 63, 2)
        ' The trades divert number at slot 63 gets the same lookup in the flat data as the
        ' transfer number.
        If FunctionTxt > FlatDataByte Then
            'Check if this trades divert is in the Flat Numbering
            FuncDup = False
            For SearchIndex = 65 To 4143 Step 2
                FlatButtonData = Mid(FlashData, SearchIndex, 2)
                If FunctionTxt = FlatButtonData Then
                    FuncDup = True
                    Exit For
                End If
            Next SearchIndex
            If FuncDup = False Then
                ConvertByteTo2Dig(Asc(LeftString(FunctionTxt, 1)), TrimLeadingZeros)
                ConvertByteTo2Dig(Asc(RightString(FunctionTxt, 1)), Temp2)
                FunctionalNumber = TrimLeadingZeros & Temp2
                'strip leading zeros is this is a number
                For FuncButtonIndex = 1 To Len(FunctionalNumber)
                    If Mid(FunctionalNumber, FuncButtonIndex, 1) > "0" Then Exit For
                Next FuncButtonIndex
                If FuncButtonIndex > Len(FunctionalNumber) Then
                    FunctionalNumber = "????"
                Else
                    FunctionalNumber = Mid(FunctionalNumber, FuncButtonIndex, Len(FunctionalNumber))
                End If

                PlaySound("attention.wav")
                MsgBox("Trades Divert Number (" & FunctionalNumber & "), Has NOT Been Entered Into" & cr & _
                       "The Distrubtion " & Unit_Node & " Flat Numbering Data." & cr & cr & _
                       "i.e. You Need To Specify Which Port On Which Distribution " & Unit_Node & cr & _
                       "The Trades Divert Number (" & FunctionalNumber & ") Is Connected To.", MsgBoxStyle.Exclamation, SystemName)
                CheckDuplicates = 255
            End If
        End If

        ' Covers the transfer and divert failures, which fall through instead of exiting early.
        If CheckDuplicates <> 0 Then
            blankchip = False
        End If

    End Function

    ''' <summary>
    ''' Scans distributions 1 to 255 in order and leaves DistributionNumber at the first one with
    ''' any nonzero byte in its eight port slots. It falls back to 1 when all are empty.
    ''' </summary>
    Private Sub FindFirstUnitWithData()

        'Finds First Distribution Program With Data and Set DistributionNumber To Show Unit
        DistributionNumber = 1
        Do

            Dim FlashDataIndex As Integer
            Dim GridIndex As Byte
            ' Each distribution owns 16 bytes starting at 16 * n + 49. Distribution 1 starts at
            ' 65, distribution 3 at 97, and distribution 255 at 4129, which ends at 4143.
            FlashDataIndex = DistributionNumber * 16 - 15 + 64
            For GridIndex = 0 To 7
                ' A single nonzero byte in either half of a slot is enough. Exit Sub keeps the
                ' current DistributionNumber as the result.
                If Asc(Mid(FlashData, FlashDataIndex, 1)) > 0 Or Asc(Mid(FlashData, FlashDataIndex + 1, 1)) > 0 Then Exit Sub
                FlashDataIndex = FlashDataIndex + 2
            Next GridIndex
            ' Stops after distribution 255 because its slots end at 4143, the last flat port byte.
            If DistributionNumber >= 255 Then
                Exit Do
            Else
                DistributionNumber = DistributionNumber + 1
            End If
        Loop
        ' No distribution holds data, so the first one is selected.
        DistributionNumber = 1

    End Sub
    ''' <summary>
    ''' Blanks the eight port labels shown for one distribution.
    ''' </summary>
    Private Sub ClearCBtext()

        'Clear the Call Button Text
        Dim GridIndex As Byte
        For GridIndex = 0 To 7
            lblPort(GridIndex).Text = ""
        Next GridIndex

    End Sub
    ''' <summary>
    ''' Blanks the eight flat port text boxes, one per port slot of a distribution.
    ''' </summary>
    Private Sub ClearPortsText()

        'Clear the Flat Port Text
        Dim GridIndex As Byte
        For GridIndex = 0 To 7
            txtFlatPort(GridIndex).Text = ""
        Next GridIndex

    End Sub
    Private Sub ClearDistributionLocationText()
        txtDistributionLocation.Text = ""
    End Sub
    ''' <summary>
    ''' Replaces every two-byte slot holding 255, 255 with two zero bytes. CheckDuplicates and
    ''' FindFirstUnitWithData then treat those slots as empty.
    ''' </summary>
    Private Sub Remove_FFFF_FromFlashData()
        Dim ItemIndex As Integer
        ' Covers bytes 19 to 30, which are six slots. Bytes 1 to 18 are never changed.
        For ItemIndex = 19 To 29 Step 2
            ' Both bytes must be 255. A slot with only one 255 byte is left as it is.
            If Mid(FlashData, ItemIndex, 1) = Chr(255) AndAlso Mid(FlashData, ItemIndex + 1, 1) = Chr(255) Then
                Mid(FlashData, ItemIndex, 1) = Chr(0)
                Mid(FlashData, ItemIndex + 1, 1) = Chr(0)
            End If
        Next ItemIndex
        ' Covers bytes 31 to 64: the transfer slot, the fifteen functional slots and the trades
        ' divert slot.
        For ItemIndex = 31 To 63 Step 2
            If Mid(FlashData, ItemIndex, 1) = Chr(255) AndAlso Mid(FlashData, ItemIndex + 1, 1) = Chr(255) Then
                Mid(FlashData, ItemIndex, 1) = Chr(0)
                Mid(FlashData, ItemIndex + 1, 1) = Chr(0)
            End If
        Next ItemIndex
        ' Covers all 2040 flat port slots of the 255 distributions.
        For ItemIndex = 65 To 4143 Step 2
            If Mid(FlashData, ItemIndex, 1) = Chr(255) AndAlso Mid(FlashData, ItemIndex + 1, 1) = Chr(255) Then
                Mid(FlashData, ItemIndex, 1) = Chr(0)
                Mid(FlashData, ItemIndex + 1, 1) = Chr(0)
            End If
        Next ItemIndex
    End Sub
End Class
