' Stand-in for Windows' Scripting.FileSystemObject, which GetDriveSerialNumber creates with
' CreateObject (the class whose ProgId fits). A drive is the mounted file system that holds a path,
' read from /proc/self/mountinfo, and its serial number is that file system's device number.
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    ''' <summary>
    ''' The mount point of the file system that holds path.
    ''' </summary>
    Public Function GetDriveName(ByVal path As String) As String
        Dim mountPoint As String
        GetDriveName = "/"
        For Each line As String In IO.File.ReadAllLines("/proc/self/mountinfo")
            mountPoint = line.Split(" "c)(4)
            If path.StartsWith(mountPoint.TrimEnd("/"c) & "/") AndAlso Len(mountPoint) > Len(GetDriveName) Then GetDriveName = mountPoint
        Next
    End Function

    Public Function GetDrive(ByVal driveName As String) As Drive
        Return New Drive(driveName)
    End Function

End Class

Public Class Drive

    Public ReadOnly IsReady As Boolean
    Public ReadOnly SerialNumber As Long

    ''' <summary>
    ''' The last mount on mountPoint is the one in use; its device is major:minor.
    ''' </summary>
    Public Sub New(ByVal mountPoint As String)
        Dim fields() As String
        For Each line As String In IO.File.ReadAllLines("/proc/self/mountinfo")
            fields = line.Split(" "c)
            If fields(4) = mountPoint Then
                SerialNumber = CLng(fields(2).Split(":"c)(0)) * 1048576 + CLng(fields(2).Split(":"c)(1))
                IsReady = True
            End If
        Next
    End Sub

End Class
