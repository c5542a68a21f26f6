' Shared state and helpers for a Windows Forms program: public fields hold program-wide settings,
' marker characters, serial ports and print details, and the routines below read and write them.
' Notes live in one string, totalnotes, as numbered slots, each opened by the Start_Notes marker.
' FormatNotes lays down the empty slots, and ExtractTextFromTotalNotes and InsertTextInTotalNotes
' then address a slot by its 1-based number. Serial traffic in this module goes through
' MySerialPort1: ClearCommBuffer empties it, SendData writes and ReceiveData polls in short delay
' steps. The file helpers store one byte per character and clear the hidden attribute before a
' read or write, then re-apply it; the machine identity strings are built from the drive serial,
' machine name and processor ID.
Imports System

Module Module1

    Public FormHeader As String
    Public HeightOffSet As Double
    Public WidthOffSet As Double
    Public BinarySwitchOff As Integer
    Public BinarySwitchOn As Integer
    Public BinarySwitchThreshold As Integer
    Public Fingerprint As String
    Public AllowedPCFingerprint As String
    Public StartupDir As String
    Public FlashData As String
    Public tempFlashData As String
    Public Master As Byte
    Public PassInfo As String
    Public VersionNumber As String
    Public DrateriaMode As Byte
    Public NeonPhoneNumber As String
    Public TynetecPhoneNumber As String
    Public GoToEndOfText As Boolean
    Public Start_Command As String
    Public End_Command As String
    Public DistributionNumber As Integer
    Public Comm1PortNumber As Integer

    Public totalxcount As Integer
    Public infocount As Integer
    ''' <summary>
    ''' MySerialPort1 is the port that ClearCommBuffer, SendData and ReceiveData use; nothing in
    ''' this module opens or configures either port.
    ''' </summary>
    Public MySerialPort1 As New IO.Ports.SerialPort
    Public MySerialPort2 As New IO.Ports.SerialPort
    Public xcount As Integer
    Public attempts As Integer
    Public ReceiveFlag As Boolean
    Public batchessent As Integer
    Public WaitReceiveCount As Integer
    Public commfailcount As Integer
    Public VerifyFlag As Boolean
    Public ConfigOnlyFlag As Boolean
    Public blankchip As Boolean
    Public MergeFlag As Boolean
    Public Unit_Node As String


    ''' <summary>
    ''' Holds the note slots as marker-text, marker-text and so on. Its layout is what the slot
    ''' routines below scan by counting Start_Notes characters.
    ''' </summary>
    Public totalnotes As String
    ''' <summary>
    ''' Declared with upper bound 255, so it has 256 entries, indices 0 to 255.
    ''' </summary>
    Public DistributionLocation(255) As String
    ''' <summary>
    ''' Also acts as the end of the last notes slot: the slot routines stop there when no further
    ''' Start_Notes follows.
    ''' </summary>
    Public DistributionLocationStartCharacter As String = Chr(252)

    Public CanPlaySound As Boolean
    Public DefeatWarning As Boolean
    Public TextToPrint As String
    Public MasterTextToPrint As String
    Public NotesToPrint As String
    Public LastActiveControl As Control
    ''' <summary>
    ''' Single-character delimiters used to frame fields inside larger strings; the notes and flag
    ''' markers below take Chr codes from 245 to 254, each different from the others.
    ''' </summary>
    Public Feed1_Start_Command As String = ">"
    Public Feed1_End_Command As String = "<"
    Public Feed2_Start_Command As String = Chr(250)
    Public Feed2_End_Command As String = Chr(251)
    Public Start_Notes As String = Chr(253)
    Public End_Notes As String = Chr(254)
    Public Flag_Notes_To_Print As String = Chr(245)
    Public Flag_Print_Commissioning_Sheets As String = Chr(246)
    Public Flag_Print_Distribution_Map As String = Chr(247)
    Public cr As String = vbCrLf
    Public SystemName As String
    Public CommissioningBlockName As String
    Public CommissioningAddress As String
    Public CommissioningCompany As String
    Public CommissioningEngineer As String
    Public CommissioningSystemType As String
    Public CommissioningTradeTimes As String
    Public CommissioningNumberOfPages As String
    Public CommissioningNumberOfFlats As String
    Public NumberOfCopiesToBePrinted As Integer
    Public PrintCompanyLogo As Boolean
    Public LogoXpos As Integer
    Public LogoYpos As Integer
    Public HandshakeAnimationCount As Integer
    Public DataHasChanged As Boolean
    Public InhibitDataHasChanged As Boolean

    Public Drateria2999EncryptCode As String
    Public Neon2999EncryptCode As String

    Public Drateria_CID_Number As String


    ''' <summary>
    ''' Mex is late-bound, so any object with left, top, width and Height members works. Any
    ''' failure, such as a missing member, jumps to label 0 and the sub returns quietly. Example:
    ''' with a working area 1920 wide and a form 800 wide, left = 960 - 400 = 560.
    ''' </summary>
    Public Sub CentreScreen(ByVal Mex As Object)
        On Error GoTo 1

        Mex.left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2) - (Mex.width / 2)
        Mex.top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2) - (Mex.Height / 2)
0:
        On Error GoTo 0
        Exit Sub
1:
        Resume 0
    End Sub


    ''' <summary>
    ''' Replaces any existing notes with nine empty slots, because the loop runs from 0 to 8 and
    ''' writes one Start_Notes per pass. GetNumberOfTotalNotesElements then returns 9.
    ''' </summary>
    Public Sub FormatNotes()
        Dim xx As Integer
        totalnotes = ""
        For xx = 0 To 8
            totalnotes = totalnotes & Start_Notes
        Next
    End Sub

    ''' <summary>
    ''' Finds the position-th Start_Notes and returns the trimmed text after it, up to the next
    ''' Start_Notes or, failing that, the next DistributionLocationStartCharacter, or else the end.
    ''' A position of 0 or above the slot count returns "". Example: with M as the marker and
    ''' totalnotes = "MabMcd", position 2 yields "cd".
    ''' </summary>
    Public Function ExtractTextFromTotalNotes(ByVal position As Integer) As String
        Dim passX As String = ""
        Dim xx As Integer
        Dim count As Integer = 0
        Dim st As Integer
        For xx = 1 To Len(totalnotes)
            If Mid(totalnotes, xx, 1) = Start_Notes Then
                count = count + 1
                If count = position Then
                    passX = Mid(totalnotes, xx + 1, Len(totalnotes))
                    ' st is relative to passX, which starts one character after the marker, so st
                    ' - 1 is the slot's length.
                    st = InStr(passX, Start_Notes)
                    If st = 0 Then
                        st = InStr(passX, DistributionLocationStartCharacter)
                    End If
                    If st > 0 Then
                        passX = LeftString(passX, st - 1)
                    End If
                    Exit For
                End If
            End If
        Next
        ExtractTextFromTotalNotes = Trim(passX)
    End Function

    ''' <summary>
    ''' Replaces the text of slot number position and keeps every marker in place; an unmatched
    ''' position leaves totalnotes unchanged.
    ''' </summary>
    Public Sub InsertTextInTotalNotes(ByVal pass As String, ByVal position As Integer)
        Dim count As Integer = 0
        Dim passx As String = ""
        Dim xx As Integer
        Dim st As Integer
        For xx = 1 To Len(totalnotes)
            If Mid(totalnotes, xx, 1) = Start_Notes Then
                count = count + 1
                If count = position Then
                    passx = Mid(totalnotes, xx + 1, Len(totalnotes))
                    st = InStr(passx, Start_Notes)
                    If st = 0 Then
                        st = InStr(passx, DistributionLocationStartCharacter)
                    End If
                    If st > 0 Then
                        ' st counts from xx + 1, so the next marker sits at absolute index xx +
                        ' st. Example: "MabMcd" with position 1 gives xx = 1 and st = 3, and the
                        ' result is "M" & pass & Mid(totalnotes, 4) = "M" & pass & "Mcd".
                        passx = LeftString(totalnotes, xx) & pass & Mid(totalnotes, st + xx, Len(totalnotes))
                    Else
                        passx = LeftString(totalnotes, xx) & pass
                    End If
                    totalnotes = passx
                    Exit Sub
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' The markers count as characters here, so nine empty slots still report 9.
    ''' </summary>
    Public Function TotalNotesLength() As Integer
        TotalNotesLength = Len(Trim(totalnotes))
    End Function

    ''' <summary>
    ''' Counts Start_Notes markers, that is, the number of slots.
    ''' </summary>
    Public Function GetNumberOfTotalNotesElements() As Integer
        Dim x As Integer
        Dim count As Integer = 0
        For x = 1 To Len(totalnotes)
            If Mid(totalnotes, x, 1) = Start_Notes Then
                count = count + 1
            End If
        Next

        GetNumberOfTotalNotesElements = count
    End Function

    ''' <summary>
    ''' Stretches the image to exactly w by h and ignores the aspect ratio. On any failure, for
    ''' example a zero width, testforerror gets the error text and the function returns Nothing,
    ''' because its value was never set.
    ''' </summary>
    Public Function ReSizeImage(ByVal pass As Image, ByVal w As Integer, ByVal h As Integer, ByRef testforerror As String) As Image
        On Error GoTo 1
        testforerror = ""
        Dim bmOut As Bitmap

        bmOut = New Bitmap(w, h)
        Using gr = Graphics.FromImage(bmOut)
            gr.DrawImage(pass, 0, 0, bmOut.Width, bmOut.Height)
        End Using
        ReSizeImage = bmOut
0:
        On Error GoTo 0
        Exit Function
1:
        testforerror = ErrorToString
        Resume 0
    End Function

    ''' <summary>
    ''' Returns the trimmed, upper-cased path up to and including the last backslash; forward
    ''' slashes are not treated as separators. Example: "c:\data\a.txt" gives "C:\DATA\". With no
    ''' backslash the result is "".
    ''' </summary>
    Public Function GetDirName(ByVal pass As String) As String
        Dim xx As Integer
        Dim passX As String = ""
        Dim passZ As String = pass
        passZ = Trim(passZ)
        passZ = UCase(passZ)
        For xx = Len(passZ) To 1 Step -1
            If Mid(passZ, xx, 1) = "\" Then
                passX = LeftString(passZ, xx)
                Exit For
            End If
        Next
        GetDirName = passX
    End Function

    ''' <summary>
    ''' Drops leading characters until the first ASCII letter or digit, in either case. Example:
    ''' "--x1" gives "x1". A string with neither returns "".
    ''' </summary>
    Public Function MakeStringStartingWithLetterOrNumber(ByVal pass As String) As String
        Dim xx As Integer
        Dim passX As String = ""
        For xx = 1 To Len(pass)
            If InStr("0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ", UCase(Mid(pass, xx, 1))) > 0 Then
                passX = Mid(pass, xx, Len(pass))
                Exit For
            End If
        Next
        MakeStringStartingWithLetterOrNumber = passX
    End Function


    ''' <summary>
    ''' st and en are the first and last characters that sort above Chr(29). Everything outside them
    ''' is dropped, then spaces are trimmed. If the string holds no such character, both stay 0 and
    ''' the result is "".
    ''' </summary>
    Public Function removefrontandrearblanks(ByVal pass As String) As String
        Dim xx As Long
        Dim passX As String = ""
        Dim st As Long = 0
        Dim en As Long = 0
        Dim count As Long
        For xx = 1 To Len(pass)
            If Mid(pass, xx, 1) > Chr(29) Then
                st = xx
                Exit For
            End If
        Next
        For xx = Len(pass) To 1 Step -1
            If Mid(pass, xx, 1) > Chr(29) Then
                en = xx
                Exit For
            End If
        Next
        If st > 0 And en > 0 Then
            count = 0
            For xx = st To en
                count = count + 1
                passX = passX & Mid(pass, xx, 1)
            Next
        End If
        passX = Trim(passX)
        removefrontandrearblanks = passX
    End Function

    ''' <summary>
    ''' Dots are stripped before slashes, so "a./" loses only the slash and returns "a.". An empty
    ''' string stops both loops at once, because RightString returns "".
    ''' </summary>
    Public Function RemoveFullStopFromEnd(ByVal pass As String) As String
        pass = Trim(pass)
        Do Until RightString(pass, 1) <> "."
            pass = LeftString(pass, Len(pass) - 1)
        Loop
        Do Until RightString(pass, 1) <> "\" And RightString(pass, 1) <> "/"
            pass = LeftString(pass, Len(pass) - 1)
        Loop
        RemoveFullStopFromEnd = Trim(pass)
    End Function

    ''' <summary>
    ''' Compares one character at a time, so a pass2 longer than one character never matches and the
    ''' input comes back unchanged.
    ''' </summary>
    Public Function RemoveCharacterAndReplaceWith(ByVal pass As String, ByVal pass2 As String, ByVal pass3 As String) As String
        Dim xx As Integer
        Dim passX As String = ""
        Dim passy As String
        For xx = 1 To Len(pass)
            passy = Mid(pass, xx, 1)
            If passy = pass2 Then
                passX = passX & pass3
            Else
                passX = passX & passy
            End If
        Next
        RemoveCharacterAndReplaceWith = passX
    End Function

    ''' <summary>
    ''' Only the first character of pass2 is used.
    ''' </summary>
    Public Function RemoveCharacterFromString(ByVal pass As String, ByVal pass2 As String) As String
        Dim xx As Integer
        Dim passX As String = ""
        Dim passy As String
        pass2 = LeftString(pass2, 1)

        For xx = 1 To Len(pass)
            passy = Mid(pass, xx, 1)
            If passy <> pass2 Then
                passX = passX & passy
            End If
        Next

        RemoveCharacterFromString = passX
    End Function

    ''' <summary>
    ''' Collapses runs of pass2 to a single occurrence. Spaces inside a run do not end it and are
    ''' kept. When a second occurrence is found, the inner loop skips any further pass2, appends the
    ''' spaces, cuts pass to start at the next other character, and restarts the outer loop; passX
    ''' keeps what was already built. Example with ",": "a,,b" gives "a,b" and "a, ,b" gives "a, b".
    ''' A repeat that is the last character is dropped.
    ''' </summary>
    Public Function RemoveRepeatedCharacter(ByVal pass As String, ByVal pass2 As String) As String
        Dim x1 As Integer
        Dim x2 As Integer
        Dim passX As String = ""
        Dim passy As String
        pass2 = LeftString(pass2, 1)
        Do
            x2 = 0
            For x1 = 1 To Len(pass)
                passy = Mid(pass, x1, 1)
                If passy = pass2 Then
                    x2 = x2 + 1
                End If
                If passy <> pass2 And passy <> " " Then
                    x2 = 0
                End If
                If x2 > 1 Then
                    If x1 >= Len(pass) Then
                        Exit For
                    End If
                    For x2 = x1 + 1 To Len(pass)
                        passy = Mid(pass, x2, 1)
                        If passy = pass2 Then Continue For
                        If passy = " " Then
                            passX = passX & passy
                        End If
                        If passy <> " " Then
                            pass = Mid(pass, x2, Len(pass))
                            GoTo 0
                        End If
                    Next
                    Exit For
                End If
                passX = passX & passy
            Next
            Exit Do
0:
        Loop
        RemoveRepeatedCharacter = passX
    End Function

    ''' <summary>
    ''' Turns each CR into ", " and keeps only characters strictly between Chr(13) and Chr(128), so
    ''' LF, tab and non-ASCII characters are dropped. After trimming, everything past the last
    ''' non-comma character is cut. Example: "Flat 1" &amp; vbCrLf &amp; "Main St" &amp; vbCrLf
    ''' gives "Flat 1, Main St".
    ''' </summary>
    Public Function AsciiOnly_CommaForCarriageReturns(ByVal pass As String) As String
        Dim xx As Integer
        Dim passy As String
        Dim passX As String = ""
        For xx = 1 To Len(pass)
            passy = Mid(pass, xx, 1)
            If passy = vbCr Then passy = ", "
            If passy > Chr(13) And passy < Chr(128) Then
                passX = passX & passy
            End If
        Next
        passX = Trim(passX)
        For xx = Len(passX) To 1 Step -1
            passy = Mid(passX, xx, 1)
            If passy <> "," Then
                passX = LeftString(passX, xx)
                Exit For
            End If
        Next
        AsciiOnly_CommaForCarriageReturns = passX
    End Function

    ''' <summary>
    ''' Works like AsciiOnly_CommaForCarriageReturns but keeps characters above Chr(127). The
    ''' opening Trim removes only spaces, so CR/LF pairs survive to the loop. Example: "A" &amp;
    ''' vbCrLf &amp; "B" &amp; vbCrLf becomes "A, B, ", then "A, B," and finally "A, B".
    ''' </summary>
    Public Function MakeCarriageReturnComma(ByVal pass As String) As String
        pass = Trim(pass)
        Dim xx As Integer
        Dim passy As String = ""
        For xx = 1 To Len(pass)
            If Mid(pass, xx, 1) > Chr(13) Then
                passy = passy & Mid(pass, xx, 1)
            End If
            If Mid(pass, xx, 1) = vbCr Then
                passy = passy & ", "
            End If
        Next
        passy = Trim(passy)
        Do Until RightString(passy, 1) <> ","
            passy = LeftString(passy, Len(passy) - 1)
        Loop
        passy = Trim(passy)
        MakeCarriageReturnComma = passy
    End Function

    ''' <summary>
    ''' Returns the string from the first character that sorts above "0". Characters below "0", such
    ''' as spaces, are skipped along with zeros. Example: "0070" gives "70", and "000" or "" gives
    ''' "".
    ''' </summary>
    Public Function RemoveLeadingZeros(ByVal pass As String) As String
        Dim passX As String = ""
        Dim xx As Byte
        For xx = 1 To Len(pass)
            If Mid(pass, xx, 1) > "0" Then
                passX = Mid(pass, xx, Len(pass))
                Exit For
            End If
        Next
        RemoveLeadingZeros = passX
    End Function

    ''' <summary>
    ''' Maps each nibble to a letter with code 64 plus its value, so 1 is A and 15 is O; a zero
    ''' nibble leaves a space. The loop divides four times, which is a division by 16. Example: 47
    ''' (hex 2F) gives "BO", and 5 gives " E".
    ''' </summary>
    Public Function ConvertByteTo2AlphaCharacters(ByVal pass As Byte) As String
        Dim passZ As Byte

        Dim passy As String = "  "
        passZ = pass And 240
        Dim xx As Byte = 1
        Do
            passZ = passZ / 2
            xx = xx + 1
        Loop Until xx > 4
        If passZ > 0 Then
            Mid(passy, 1, 1) = Chr(passZ + 64)
        End If
        passZ = pass And 15
        If passZ > 0 Then
            Mid(passy, 2, 1) = Chr(passZ + 64)
        End If
        ConvertByteTo2AlphaCharacters = passy
    End Function

    ''' <summary>
    ''' Writes two upper-case hex digits into passString: values 0 to 9 add 48 and values 10 to 15
    ''' add 55. Example: 171 gives high 10 to "A" and low 11 to "B", so "AB".
    ''' </summary>
    Public Sub ConvertByteTo2Dig(ByVal passByte As Byte, ByRef passString As String)
        Dim byt As Byte
        Dim passB As Byte
        passString = "  "
        byt = passByte And 240
        For passB = 1 To 4
            byt = byt / 2
        Next
        If byt > 9 Then
            byt = byt + 55
        Else
            byt = byt + 48
        End If
        Mid(passString, 1, 1) = Chr(byt)
        byt = passByte And 15
        If byt > 9 Then
            byt = byt + 55
        Else
            byt = byt + 48
        End If
        Mid(passString, 2, 1) = Chr(byt)

    End Sub

    ''' <summary>
    ''' Returns the seconds from pass2 to pass1, positive when pass1 is later; on error the result
    ''' stays 0.
    ''' </summary>
    Public Function FindTimeDifference(ByVal pass1 As Date, ByVal pass2 As Date) As Long
        On Error GoTo 1
        Dim passX As Long
        passX = DateDiff(DateInterval.Second, pass2, pass1)
        FindTimeDifference = passX
0:
        On Error GoTo 0
        Exit Function
1:
        Resume 0
    End Function


    ''' <summary>
    ''' Reads the clock as a string twice until both reads agree, with at most five retries. The
    ''' checks assume a day/month date format: day in characters 1-2 and month in 4-5. The result is
    ''' 1 from the 12th of December through the 5th of January, 2 on the 31st of October, and
    ''' otherwise 0.
    ''' </summary>
    Public Function WhatTimeOfYearIsIt() As Byte
        Dim passdate1 As String
        Dim passdate2 As String
        Dim count As Byte = 0
        Do
            passdate1 = Date.Now
            passdate2 = Date.Now
            If passdate2 = passdate1 OrElse count >= 5 Then Exit Do
            count = count + 1
        Loop
        Dim timeOfYear As Byte = 0
        If Mid(passdate1, 4, 2) = "12" Then
            If Mid(passdate1, 1, 2) > "11" Then
                timeOfYear = 1
            End If
        End If
        If Mid(passdate1, 4, 2) = "01" Then
            If Mid(passdate1, 1, 2) < "06" Then
                timeOfYear = 1
            End If
        End If
        If Mid(passdate1, 4, 2) = "10" Then
            If Mid(passdate1, 1, 2) = "31" Then
                timeOfYear = 2
            End If
        End If
        WhatTimeOfYearIsIt = timeOfYear
    End Function

    ''' <summary>
    ''' Uses the FileSystemObject COM object for the drive that holds the application directory and
    ''' returns "#" if that drive is not ready.
    ''' </summary>
    Public Function GetDriveSerialNumber() As String
        Dim lngDrive As Long
        Dim objFS As Object, objDrive As Object

        objFS = CreateObject("Scripting.FileSystemObject")
        objDrive = objFS.GetDrive(objFS.GetDriveName(AppDomain.CurrentDomain.BaseDirectory))
        If objDrive.IsReady Then
            lngDrive = objDrive.SerialNumber
        Else
            lngDrive = -1
        End If
        objDrive = Nothing
        objFS = Nothing

        If (lngDrive = -1) Then
            GetDriveSerialNumber = "#"
            Exit Function
        End If

        Dim passX As String
        ' Takes the last four hex digits of the volume serial and the last four characters of the
        ' processor ID, each left-padded with zeros, and maps every digit to the letter at 64 plus
        ' its 1-based place in "0123456789ABCDEF", so 0 is A and F is P.
        passX = Hex(lngDrive)
        passX = RightString(passX, 4)
        passX = MakeString(4 - Len(passX), "0") & passX
        passX = UCase(passX)
        Dim processorId As String = CpuId()
        processorId = RightString(processorId, 4)
        processorId = MakeString(4 - Len(processorId), "0") & processorId
        processorId = UCase(processorId)

        passX = passX & processorId
        Dim passy As String = ""
        Dim passZ As Byte
        Dim xx As Byte
        For xx = 1 To Len(passX)
            passZ = InStr("0123456789ABCDEF", Mid(passX, xx, 1))
            passZ = passZ + 64
            passy = passy & Chr(passZ)
        Next
        passX = ""
        ' Reorders the eight letters as positions 3,1,8,2,4,6,5,7. Example: the digits "12AB00F1"
        ' become "BCKLAAPB" and then "KBBCLAAP".
        passX = passX & Mid(passy, 3, 1)
        passX = passX & Mid(passy, 1, 1)
        passX = passX & Mid(passy, 8, 1)
        passX = passX & Mid(passy, 2, 1)
        passX = passX & Mid(passy, 4, 1)
        passX = passX & Mid(passy, 6, 1)
        passX = passX & Mid(passy, 5, 1)
        passX = passX & Mid(passy, 7, 1)
        GetDriveSerialNumber = passX
    End Function

    ''' <summary>
    ''' Starts from a fixed eight-letter string. Up to eight upper-cased machine-name characters
    ''' that are letters or digits overwrite it at the same positions. Then the last eight
    ''' processor-ID characters, mapped to letters as in GetDriveSerialNumber, overwrite positions 1
    ''' onward. A processor ID of eight or more characters therefore sets every position.
    ''' </summary>
    Public Function GetPCfingerprint() As String
        Dim sDNS As String = "VXOPCQMJ"
        Dim passX As String
        Dim xx As Byte
        Dim passy As String
        passX = Environment.MachineName
        passX = Trim(passX)
        passX = LeftString(passX, 8)
        passX = UCase(passX)
        For xx = 1 To Len(passX)
            passy = Mid(passX, xx, 1)
            If InStr("01234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ", passy) > 0 Then
                Mid(sDNS, xx, 1) = passy
            End If
        Next

        passX = ""
        passX = CpuId()
        passX = Trim(passX)
        passX = RightString(passX, 8)
        passX = UCase(passX)
        Dim passz As Byte
        For xx = 1 To Len(passX)
            passz = InStr("0123456789ABCDEF", Mid(passX, xx, 1))
            passz = passz + 64
            Mid(sDNS, xx, 1) = Chr(passz)
        Next


        GetPCfingerprint = sDNS
    End Function

    ''' <summary>
    ''' Runs a WMI query on Win32_Processor on the local machine and joins each ProcessorId with ",
    ''' ". Substring(2) removes the leading separator. No processors gives "".
    ''' </summary>
    Public Function CpuId() As String
        Const sWmiTarget = "."
        Const sWMIClass = "Win32_Processor"

        Dim objItems As Object
        Dim objItem As Object
        Dim sTmp As String

        objItems = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" _
            & sWmiTarget & "\root\cimv2").ExecQuery("Select * from " & sWMIClass)

        sTmp = ""
        For Each objItem In objItems
            sTmp = sTmp & ", " & objItem.ProcessorId
        Next

        If sTmp.Length > 0 Then
            sTmp = sTmp.Substring(2)
        End If

        CpuId = sTmp
    End Function

    ''' <summary>
    ''' Wraps text so each line holds at most NumberOfCharactersPerLine - 1 characters, because a
    ''' break happens when count reaches the limit. A break goes at the last space seen on the line,
    ''' with trailing spaces removed, or hard before the current character if there is none. Each
    ''' break inserts vbCrLf, and scanning resumes at the new line via GoTo 3.
    ''' </summary>
    Public Function TextForPrinting(ByVal pass As String, ByVal NumberOfCharactersPerLine As Integer) As String
        Dim xx As Integer
        Dim passy As String
        Dim st As Integer = 1
        Dim lastspaceposition As Integer
        Dim spacecount As Integer
        Dim firstspace As Integer
        Dim findfirstspace As Boolean
        Dim count As Integer
3:
        lastspaceposition = 0
        spacecount = 0
        firstspace = 0
        findfirstspace = False
        count = 0
        For xx = st To Len(pass)
            passy = Mid(pass, xx, 1)
            If passy = " " Then
                lastspaceposition = xx
                spacecount = xx - (st - 1)
                If findfirstspace = False Then
                    findfirstspace = True
                    firstspace = xx - (st - 1)
                End If
            Else
                findfirstspace = False
            End If
            count = count + 1
            If passy = vbCr Then
                If lastspaceposition > 0 Then
                    Dim ss As String = RTrim(Left(pass, xx - 1))
                    pass = ss & Mid(pass, xx, Len(pass))
                    ' The + 3 steps past the CR and the character after it, which is taken to be
                    ' LF.
                    st = Len(ss) + 3
                    GoTo 3
                End If
                st = xx + 2
                GoTo 3
            End If
            If count > NumberOfCharactersPerLine - 1 Then
                ' Example with a width of 10: "hello world again" breaks at the space in column 6
                ' to give "hello", then again after "world", giving three lines "hello", "world"
                ' and "again".
                If lastspaceposition > 0 Then
                    Dim ss As String = RTrim(Left(pass, lastspaceposition - 1))
                    If spacecount = NumberOfCharactersPerLine And firstspace <> NumberOfCharactersPerLine Then
                        pass = ss & cr & Mid(pass, lastspaceposition, Len(pass))

                    Else
                        pass = ss & cr & Mid(pass, lastspaceposition + 1, Len(pass))
                    End If

                    st = Len(ss) + 3
                    GoTo 3
                End If
                pass = Left(pass, xx - 1) & cr & Mid(pass, xx, Len(pass))
                st = xx + 2
                GoTo 3
            End If
        Next

        ' Trailing characters at or below a space, including CR/LF, are removed; if nothing
        ' printable remains, xx ends at 0 and the result is "".
        For xx = Len(pass) To 1 Step -1
            If Mid(pass, xx, 1) > " " Then
                pass = Left(pass, xx)
                Exit For
            End If
        Next
        If xx < 1 Then
            pass = ""
        End If
        Dim fblank As Boolean = False
        Dim passX As String = ""
        xx = 0
        ' Rebuilds the text: each CR becomes vbCrLf, the following character is skipped, and
        ' leading spaces and control characters on the next line are dropped until a printable
        ' character appears. Blank lines survive as consecutive vbCrLf.
        Do Until xx >= Len(pass)
            xx = xx + 1
            passy = Mid(pass, xx, 1)
            If passy = vbCr Then
                fblank = True
                passX = passX & cr
                xx = xx + 1
            Else
                If passy > " " Then
                    fblank = False
                End If
                If fblank = False Then
                    passX = passX & passy
                End If
            End If
        Loop
        TextForPrinting = passX
    End Function



    ''' <summary>
    ''' Ceiling division. Example: 25 lines at 10 per page gives Int(2.5) = 2, and since 20 &lt; 25
    ''' the result is 3. Zero lines gives 0.
    ''' </summary>
    Public Function GetNumberOfPagesFromLines(ByVal lines As Integer, ByVal maxlines As Integer) As Integer
        Dim A As Integer
        A = Int(lines / maxlines)
        If (A * maxlines) < lines Then
            A = A + 1
        End If

        GetNumberOfPagesFromLines = A
    End Function

    ''' <summary>
    ''' Counts CR characters as lines. Example: 20 lines at 10 per page gives Int(1.9) + 1 = 2, and
    ''' 21 lines give 3. With no CR, Int(-0.1) is -1, so the result is 0.
    ''' </summary>
    Public Function GetNumberOfPages(ByVal pass As String, ByVal NumberOfLinesPerPage As Integer) As Long
        Dim count As Long = 0
        Dim xx As Integer
        For xx = 1 To Len(pass)

            If Mid(pass, xx, 1) = vbCr Then
                count = count + 1
            End If
        Next
        Dim numberofpages As Long = Int((count - 1) / NumberOfLinesPerPage)
        numberofpages = numberofpages + 1
        GetNumberOfPages = numberofpages

    End Function

    ''' <summary>
    ''' Masking off the sign bit keeps the count non-negative. When TickCount wraps into negative
    ''' values, the result drops back to 0 instead of going negative.
    ''' </summary>
    Public Function GetTimerCount() As Integer
        On Error GoTo 1
        GetTimerCount = Environment.TickCount And Int32.MaxValue
0:
        On Error GoTo 0
        Exit Function
1:
        Resume 0
    End Function

    ''' <summary>
    ''' Busy-waits on the calling thread for pass × 10 milliseconds, so delay(2) is about 20 ms.
    ''' </summary>
    Public Sub delay(ByVal pass As Integer)
        On Error GoTo 2
        Dim difference As Integer
        Dim startCount As Integer = 0
        Dim currentCount As Integer
        pass = pass * 10

0:      Do
            difference = 0
            startCount = GetTimerCount()
            Do
                currentCount = GetTimerCount()
                ' A smaller reading means the masked tick count has wrapped. The time already
                ' waited is subtracted from what remains and timing restarts from the new reading.
                If currentCount < startCount Then
                    pass = pass - difference
                    GoTo 0
                End If
                difference = currentCount - startCount
            Loop Until difference >= pass
            Exit Do
        Loop
1:
        On Error GoTo 0
        Exit Sub
2:
        Resume 1
    End Sub

    Public Sub ClearCommBuffer()
        ' Every discard restarts the For loop at 1. The sub therefore returns only after 20 checks
        ' in a row, each followed by delay(2), which is roughly 400 ms, find nothing waiting. Any
        ' error, such as a closed port, ends the sub quietly.
        On Error GoTo 2
0:      For Counter As Byte = 1 To 20
            If MySerialPort1.BytesToRead > 0 Then
                MySerialPort1.DiscardInBuffer()
                GoTo 0
            Else
                delay(2)
            End If
        Next
1:
        On Error GoTo 0
        Exit Sub
2:
        Resume 1
    End Sub


    ''' <summary>
    ''' Encodes with the system default code page and writes Len(pass) bytes; that equals the byte
    ''' count when the encoding uses one byte per character. Any exception is swallowed, so the
    ''' caller is not told of a failed send.
    ''' </summary>
    Public Sub SendData(ByVal pass As String)
        Dim x As Byte()
        ReDim x(Len(pass) - 1)
        Try
            x = Text.Encoding.Default.GetBytes(pass)
            MySerialPort1.Write(x, 0, Len(pass))
        Catch ex As Exception
        End Try
    End Sub

    Public Function ReceiveData() As String
        On Error GoTo 2
        Dim passX As String = ""
        Dim passy As Byte
        ReceiveData = ""
0:      Do
            For xx As Byte = 1 To 5
                If MySerialPort1.BytesToRead > 0 Then
                    passy = MySerialPort1.ReadByte()
                    passX = passX & Chr(passy)
                    GoTo 0
                Else
                    delay(2)
                End If
            Next
            Exit Do
        Loop
        ReceiveData = passX
1:
        On Error GoTo 0
        Exit Function
2:
        Resume 1

    End Function
    ''' <summary>
    ''' Repeatedly cuts at the last dot, so "a.tar.gz" gives "a". A dot in position 1 is kept, so
    ''' ".profile" is unchanged. Dots in folder names count too: "C:\my.dir\file" gives "C:\my".
    ''' </summary>
    Public Function RemoveFileTypeAppend(ByVal pass As String) As String
0:      Dim xx As Integer
        For xx = Len(pass) To 1 Step -1
            If xx > 1 Then
                If Mid(pass, xx, 1) = "." Then
                    pass = Left(pass, xx - 1)
                    GoTo 0
                End If
            End If
        Next
        RemoveFileTypeAppend = pass
    End Function

    ''' <summary>
    ''' Returns False when the file-name part contains any of the five listed substrings, in any
    ''' case; the third InStr argument 0 selects binary comparison.
    ''' </summary>
    Public Function IsFileNameAllowed(ByVal pass As String) As Boolean
        Dim passX As Boolean = True
        pass = GetFileNameOnly(pass)
        If InStr(UCase(pass), "ANCILLARY1", 0) > 0 Then
            passX = False
        End If
        If InStr(UCase(pass), "ANCILLARY2", 0) > 0 Then
            passX = False
        End If
        If InStr(UCase(pass), "CURRENT_DIR", 0) > 0 Then
            passX = False
        End If
        If InStr(UCase(pass), "CUA_PT_FL", 0) > 0 Then
            passX = False
        End If
        If InStr(UCase(pass), "CUA_PT_FT", 0) > 0 Then
            passX = False
        End If
        IsFileNameAllowed = passX
    End Function

    ''' <summary>
    ''' With pass2 False, the attributes are reset to Normal. With pass2 True, the file is hidden
    ''' only when its name contains one of the five substrings, which all jump to label 0 or fall
    ''' through to it; any other name goes to label 1 and stays as it is. SetAttributes replaces all
    ''' attributes, and any error is ignored.
    ''' </summary>
    Public Sub HideFile(ByVal pass As String, ByVal pass2 As Boolean)
        On Error GoTo 2
        If pass2 = False Then GoTo 0
        Dim passX As String = GetFileNameOnly(pass)
        If InStr(UCase(passX), "ANCILLARY1", 0) > 0 Then
            GoTo 0
        End If
        If InStr(UCase(passX), "ANCILLARY2", 0) > 0 Then
            GoTo 0
        End If
        If InStr(UCase(passX), "CURRENT_DIR", 0) > 0 Then
            GoTo 0
        End If
        If InStr(UCase(passX), "CUA_PT_FL", 0) > 0 Then
            GoTo 0
        End If
        If InStr(UCase(passX), "CUA_PT_FT", 0) > 0 Then
        Else
            GoTo 1
        End If
0:
        If pass2 = False Then
            IO.File.SetAttributes(pass, IO.FileAttributes.Normal)
        Else
            IO.File.SetAttributes(pass, IO.FileAttributes.Hidden)
        End If
1:
        On Error GoTo 0
        Exit Sub
2:
        Resume 1
    End Sub

    ''' <summary>
    ''' Resets attributes first, so a hidden or read-only file can be deleted; errors are ignored.
    ''' </summary>
    Public Sub KillFile(ByVal pass As String)
        On Error GoTo 1
        HideFile(pass, False)
        If My.Computer.FileSystem.FileExists(pass) Then
            Kill(pass)
        End If
0:
        On Error GoTo 0
        Exit Sub
1:
        Resume 0
    End Sub

    ''' <summary>
    ''' filename2 is a bare name, which FileSystem.RenameFile requires. The re-hide step looks for
    ''' it under StartupDir, which is therefore expected to end with a separator.
    ''' </summary>
    Public Sub RenameFile(ByVal filename1 As String, ByVal filename2 As String, ByRef testforerror As String)
        On Error GoTo 1
        testforerror = ""
        HideFile(filename1, False)
        If My.Computer.FileSystem.FileExists(filename1) Then
            My.Computer.FileSystem.RenameFile(filename1, filename2)
            HideFile(StartupDir & filename2, True)
        End If
0:
        On Error GoTo 0
        Exit Sub
1:
        testforerror = ErrorToString()
        Resume 0
    End Sub

    ''' <summary>
    ''' Overwrites the file using StreamWriter's default UTF-8 encoding and leaves attributes alone;
    ''' OpenFile2 is its matching reader.
    ''' </summary>
    Public Sub Savefile2(ByVal filename As String, ByVal filedata As String, ByRef testforerror As String)
        On Error GoTo 1
        testforerror = ""
        Dim mydata(0) As String
        mydata(0) = filedata
        Dim outputfilewrite = New System.IO.StreamWriter(filename, False)
        outputfilewrite.Write(mydata(0))
        outputfilewrite.Close()
0:
        On Error GoTo 0
        Exit Sub
1:
        testforerror = ErrorToString()
        Resume 0
    End Sub


    ''' <summary>
    ''' Appends only when the file already exists. For a missing file nothing is written and
    ''' testforerror stays "".
    ''' </summary>
    Public Sub SaveAppendFile(ByVal filename As String, ByVal filedata As String, ByRef testforerror As String)
        On Error GoTo 1
        testforerror = ""
        Dim mydata(0) As String
        Dim outputfilewrite As System.IO.StreamWriter
        If My.Computer.FileSystem.FileExists(filename) Then
            mydata = New String(Len(filedata)) {}
            outputfilewrite = New System.IO.StreamWriter(filename, True)
            mydata(0) = filedata
            outputfilewrite.Write(mydata(0))
            outputfilewrite.Close()
        End If
0:
        On Error GoTo 0
        Exit Sub
1:
        testforerror = ErrorToString()
        Resume 0
    End Sub

    Public Sub SaveFile(ByVal filename As String, ByVal filedata As String, ByRef testforerror As String)
        ' Writes one byte per character from Asc, which OpenFile reads back through Chr. Empty
        ' data leaves an empty file. The file is closed and HideFile runs on both the success path
        ' and the error path.
        On Error GoTo 1
        testforerror = ""
        ' Clears the hidden attribute first, because FileMode.Create on an existing hidden file
        ' throws UnauthorizedAccessException.
        HideFile(filename, False)
        Dim f As System.IO.FileStream
        Dim w As Byte()
        Dim x As Long
        f = New System.IO.FileStream(filename, IO.FileMode.Create)
        ReDim w(Len(filedata) - 1)
        For x = 0 To Len(filedata) - 1
            ' Asc gives the code-page value. A character whose code exceeds 255 overflows the byte
            ' and takes the error path.
            w(x) = Asc(Mid(filedata, x + 1, 1))
        Next
        f.Write(w, 0, w.Length)
        f.Close()
0:
        If f IsNot Nothing Then f.Close()
        On Error GoTo 0
        HideFile(filename, True)
        Exit Sub
1:
        testforerror = ErrorToString()
        Resume 0

    End Sub

    ''' <summary>
    ''' The StreamReader detects the encoding from a byte-order mark. A missing file returns "" with
    ''' testforerror left empty, whereas OpenFile reports "File Does NOT Exist".
    ''' </summary>
    Public Function OpenFile2(ByVal filename As String, ByRef testforerror As String) As String
        On Error GoTo 1
        testforerror = ""

        If My.Computer.FileSystem.FileExists(filename) Then
            Dim mydata(0) As String
            Dim inputfileread As System.IO.StreamReader
            inputfileread = New System.IO.StreamReader(filename, True)
            mydata(0) = inputfileread.ReadToEnd
            OpenFile2 = mydata(0)
            inputfileread.Close()
        Else
            OpenFile2 = ""
        End If
0:
        On Error GoTo 0
        Exit Function
1:
        testforerror = ErrorToString()
        OpenFile2 = ""
        Resume 0
    End Function

    ''' <summary>
    ''' Reads the raw bytes and turns each into a character with Chr, which mirrors SaveFile's Asc.
    ''' The hidden attribute is cleared before reading, and HideFile runs on the success,
    ''' missing-file and error paths.
    ''' </summary>
    Public Function OpenFile(ByVal filename As String, ByRef testforerror As String) As String
        On Error GoTo 1
        testforerror = ""
        Dim passX As String = ""
        Dim passy As String
        If My.Computer.FileSystem.FileExists(filename) Then
            HideFile(filename, False)
            Dim tInputFileReader As New IO.FileInfo(filename)
            Dim fileLength As Long = tInputFileReader.Length
            Dim fs As New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
            Dim r As New IO.BinaryReader(fs)
            Dim b As Byte() = r.ReadBytes(fileLength)
            Dim x As Long
            passy = ""
            For x = 0 To fileLength - 1
                passy = passy & Chr(b(x))
            Next
            r.Close()
            fs.Close()
        Else
            testforerror = "File Does NOT Exist"
            passy = ""
        End If
0:
        On Error GoTo 0
        passX = passy
        HideFile(filename, True)
        OpenFile = passX
        Exit Function
1:
        testforerror = ErrorToString()
        Resume 0
    End Function



    ''' <summary>
    ''' Returns the trimmed text after the last "\" or "/". A trailing separator is passed over, so
    ''' "C:\a\" gives "a\" and "C:\dir\f.txt" gives "f.txt". With no separator, the trimmed input is
    ''' returned.
    ''' </summary>
    Public Function GetFileNameOnly(ByVal pass As String) As String
        Dim xx As Integer
        For xx = Len(pass) To 1 Step -1
            If Mid(pass, xx, 1) = "\" Or Mid(pass, xx, 1) = "/" Then
                If Len(pass) > xx Then
                    GetFileNameOnly = Trim(Mid(pass, xx + 1, Len(pass)))
                    Exit Function
                End If
            End If
        Next
        GetFileNameOnly = Trim(pass)
    End Function

    ''' <summary>
    ''' Returns the current directory up to and including its first separator; "D:\work" gives
    ''' "D:\". If there is no separator, or an error occurs, it returns "C:\".
    ''' </summary>
    Public Function GetCurrentDrive() As String
        On Error GoTo 1
        Dim passX As String = "C:\"
        Dim xx As Long
        Dim pass As String
        pass = CurDir()
        pass = Trim(pass)
        For xx = 1 To Len(pass)

            If Mid(pass, xx, 1) = "\" Or Mid(pass, xx, 1) = "/" Then
                passX = Trim(LeftString(pass, xx))
                Exit For
            End If
        Next

0:
        On Error GoTo 0
        GetCurrentDrive = Trim(passX)
        Exit Function
1:
        Resume 0
    End Function

    ''' <summary>
    ''' Creates the folder only if it is missing; any error is ignored.
    ''' </summary>
    Public Sub MakeDirectory(ByVal pass As String)
        On Error GoTo 1
        pass = Trim(pass)
        If Not My.Computer.FileSystem.DirectoryExists(pass) Then
            MkDir(pass)
        End If
0:
        On Error GoTo 0
        Exit Sub
1:
        Resume 0
    End Sub

    ''' <summary>
    ''' Errors, such as a Nothing or disabled control, are ignored.
    ''' </summary>
    Public Sub MakeFocus(ByVal pass As Control)
        On Error GoTo 1
        pass.Focus()
0:
        On Error GoTo 0
        Exit Sub
1:
        Resume 0
    End Sub

    ''' <summary>
    ''' Cuts the name at its first dot and plays the resource with that name in the background. If
    ''' the lookup or playback fails, the error handler beeps instead.
    ''' </summary>
    Public Sub PlaySound(ByVal Pass As String)
        On Error GoTo 1
        If InStr(Pass, ".") > 0 Then
            Pass = Mid(Pass, 1, InStr(Pass, ".") - 1)
        End If
        My.Computer.Audio.Play(My.Resources.ResourceManager.GetObject(Pass), AudioPlayMode.Background)
0:
        On Error GoTo 0
        Exit Sub
1:
        Beep()
        Resume 0

    End Sub

    ''' <summary>
    ''' Keeps only ASCII digits; "Tel: 01-23" gives "0123".
    ''' </summary>
    Public Function NumbersOnly(ByVal pass As String) As String
        Dim xx As Integer
        Dim passy As String
        Dim passX As String = ""
        pass = Trim(pass)
        For xx = 1 To Len(pass)
            passy = Mid(pass, xx, 1)
            If InStr("0123456789", passy) > 0 Then
                passX = passX & passy
            End If
        Next
        NumbersOnly = passX
    End Function

    ''' <summary>
    ''' "R" moves the first xx characters to the end and "L" moves the last xx to the front: "ABCDE"
    ''' with 2 gives "CDEAB" and "DEABC". Any other direction, or xx outside 1 to Len(pass), returns
    ''' the input unchanged.
    ''' </summary>
    Public Function RotateString(ByVal pass As String, ByVal pass2 As String, ByVal xx As Integer) As String
        pass2 = Trim(pass2)
        pass2 = UCase(pass2)
        If xx > 0 And xx <= Len(pass) Then
            Dim passY As String
            If pass2 = "R" Then
                passY = Left(pass, xx)
                pass = Right(pass, Len(pass) - xx)
                pass = pass & passY
            End If
            If pass2 = "L" Then
                passY = Right(pass, xx)
                pass = Left(pass, Len(pass) - xx)
                pass = passY & pass
            End If
        End If
        RotateString = pass
    End Function

    ''' <summary>
    ''' Never throws: xx below 1 or an empty string gives "", and an xx beyond the length returns
    ''' the whole string.
    ''' </summary>
    Public Function LeftString(ByVal pass As String, ByVal xx As Integer) As String
        If xx < 1 Then
            LeftString = ""
            Exit Function
        End If
        If Len(pass) < 1 Then
            LeftString = ""
            Exit Function
        End If
        If xx > Len(pass) Then
            LeftString = pass
            Exit Function
        End If
        LeftString = Mid(pass, 1, xx)
    End Function
    ''' <summary>
    ''' Same guards as LeftString; ("ABCDE", 2) reads Mid(pass, 4, 2) = "DE".
    ''' </summary>
    Public Function RightString(ByVal pass As String, ByVal xx As Integer) As String
        If xx < 1 Then
            RightString = ""
            Exit Function
        End If
        If Len(pass) < 1 Then
            RightString = ""
            Exit Function
        End If
        If xx > Len(pass) Then
            RightString = pass
            Exit Function
        End If
        RightString = Mid(pass, Len(pass) - (xx - 1), xx)

    End Function
    ''' <summary>
    ''' Repeats the first character of characterx; a count of 0 or less gives "".
    ''' GetDriveSerialNumber uses it to left-pad hex with zeros.
    ''' </summary>
    Public Function MakeString(ByVal numberofcharacters As Integer, ByVal characterx As String) As String
        Dim xx As Integer
        Dim passX As String = ""
        characterx = LeftString(characterx, 1)
        For xx = 1 To numberofcharacters
            passX = passX & characterx
        Next
        MakeString = passX
    End Function
End Module
