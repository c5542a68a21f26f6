' Stand-in for the door panel, a device this machine lacks. Run under Mono as
'     DoorPanel.exe n cid4
' it makes the link COMn in the working folder to one end of a pseudo-terminal pair and answers the
' program's frames on the other end, in either protocol (S and E are > and <, or Chr(250) and
' Chr(251)); it answers in the protocol it was spoken to:
'     S SPUT cid4 E             S IM HERE E, or S X and its own CID E when cid4 is another
'     S SPGD cid4 Chr(255) E    its 4160 bytes; with @ in place of Chr(255), the first 64
'     S SPSD cid4 @ 64 bytes E  stores the batch after the last one since the handshake; =
'     S SPSC cid4 E             takes cid4 as its CID
' Its memory starts as a never-configured panel's, all Chr(255), and its CID is cid4.
Imports System.Runtime.InteropServices

Module DoorPanel

    Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Private Declare Ansi Function OpenPath Lib "libc" Alias "open" (ByVal path As String, ByVal flags As Integer) As Integer
    Private Declare Ansi Function symlink Lib "libc" (ByVal target As String, ByVal linkPath As String) As Integer
    Private Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios() As Byte) As Integer
    Private Declare Sub cfmakeraw Lib "libc" (ByVal termios() As Byte)
    Private Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal optionalActions As Integer, ByVal termios() As Byte) As Integer
    Private Declare Function ReadFd Lib "libc" Alias "read" (ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr
    Private Declare Function WriteFd Lib "libc" Alias "write" (ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100
    Private Const MemorySize As Integer = 4160
    Private Const BatchSize As Integer = 64

    Private master As Integer
    Private cid As String
    Private ReadOnly memory(MemorySize - 1) As Byte
    Private batch As Integer

    Sub Main(ByVal args() As String)
        Dim linkName As String = "COM" & args(0)
        cid = args(1)
        For index As Integer = 0 To MemorySize - 1
            memory(index) = 255
        Next

        master = posix_openpt(O_RDWR Or O_NOCTTY)
        grantpt(master)
        unlockpt(master)
        Dim farEnd As String = Marshal.PtrToStringAnsi(ptsname(master))
        ' Holding the far end open keeps the pair up while the program opens and closes it; raw
        ' mode passes all 256 byte values through unchanged.
        Dim slave As Integer = OpenPath(farEnd, O_RDWR Or O_NOCTTY)
        Dim termios(255) As Byte
        tcgetattr(slave, termios)
        cfmakeraw(termios)
        tcsetattr(slave, 0, termios)
        IO.File.Delete(linkName)
        symlink(farEnd, linkName)
        Console.WriteLine(linkName & " -> " & farEnd & ", CID " & cid)

        Dim buffer(4095) As Byte
        Dim pending As New List(Of Byte)
        Dim count As Integer
        Do
            count = ReadFd(master, buffer, New IntPtr(buffer.Length)).ToInt32()
            If count > 0 Then
                pending.AddRange(buffer.Take(count))
                AnswerFrames(pending)
            Else
                Threading.Thread.Sleep(10)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Answers each whole frame at the front of pending; a frame's length follows from its command,
    ''' since the 64 bytes of a batch may hold any value.
    ''' </summary>
    Private Sub AnswerFrames(ByVal pending As List(Of Byte))
        Do
            Dim start As Integer = pending.FindIndex(Function(value) value = Asc(">") Or value = 250)
            If start < 0 Then
                pending.Clear()
                Exit Sub
            End If
            pending.RemoveRange(0, start)
            If pending.Count < 5 Then Exit Sub
            Dim command As String = Text(pending.ToArray(), 1, 4)
            Dim length As Integer
            Select Case command
                Case "SPUT", "SPSC" : length = 10
                Case "SPGD" : length = 11
                Case "SPSD" : length = 11 + BatchSize
                Case Else : length = 0
            End Select
            Dim endMark As Byte = If(pending(0) = 250, 251, Asc("<"))
            If length = 0 OrElse (pending.Count >= length AndAlso pending(length - 1) <> endMark) Then
                pending.RemoveAt(0)
                Continue Do
            End If
            If pending.Count < length Then Exit Sub
            Dim frame() As Byte = pending.GetRange(0, length).ToArray()
            pending.RemoveRange(0, length)
            Answer(command, frame)
        Loop
    End Sub

    Private Sub Answer(ByVal command As String, ByVal frame() As Byte)
        Dim startMark As Byte = frame(0)
        Dim endMark As Byte = frame(frame.Length - 1)
        Dim frameCID As String = Text(frame, 5, 4)
        Select Case command
            Case "SPUT"
                batch = 0
                If frameCID = cid Then
                    Send(Framed(startMark, "IM HERE", endMark))
                Else
                    Send(Framed(startMark, "X" & cid, endMark))
                End If
            Case "SPGD"
                If frameCID <> cid Then Exit Sub
                Send(memory.Take(If(frame(9) = Asc("@"), BatchSize, MemorySize)).ToArray())
            Case "SPSD"
                If frameCID <> cid Then Exit Sub
                Array.Copy(frame, 10, memory, (batch Mod (MemorySize \ BatchSize)) * BatchSize, BatchSize)
                batch += 1
                Send({CByte(Asc("="))})
            Case "SPSC"
                cid = frameCID
        End Select
    End Sub

    Private Function Framed(ByVal startMark As Byte, ByVal body As String, ByVal endMark As Byte) As Byte()
        Return {startMark}.Concat(body.Select(Function(character) CByte(AscW(character)))).Concat({endMark}).ToArray()
    End Function

    Private Function Text(ByVal bytes() As Byte, ByVal start As Integer, ByVal length As Integer) As String
        Return New String(bytes.Skip(start).Take(length).Select(Function(value) ChrW(value)).ToArray())
    End Function

    Private Sub Send(ByVal bytes() As Byte)
        WriteFd(master, bytes, New IntPtr(bytes.Length))
    End Sub

End Module
