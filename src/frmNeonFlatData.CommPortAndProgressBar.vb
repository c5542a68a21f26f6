' Parses a COM port number from the text box to open port 1, and shows progress bar 1 while
' restarting its timer on each update.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    Private Sub RefreshComm1Port()

        Dim i As Byte
        Dim tempStr As String = ""
        ' Only text containing "OPEN" in any letter case is parsed.
        If InStr(UCase(txtCommNumber.Text), "OPEN") = 0 Then Exit Sub
        ' Keeps only the digits, so "Open COM12" gives "12".
        For i = 1 To Len(txtCommNumber.Text)
            If Mid(txtCommNumber.Text, i, 1) >= "0" And Mid(txtCommNumber.Text, i, 1) <= "9" Then
                tempStr = tempStr & Mid(txtCommNumber.Text, i, 1)
            End If
        Next i
        Comm1PortNumber = Val(tempStr)
        ' No digits gives zero, and the port stays unopened.
        If Comm1PortNumber < 1 Then Return
        OpenComm1()
    End Sub

    Private Sub ShowProgressBar1(ByVal pass As Integer)
        ' Turning the timer off and on restarts its interval from this latest update.
        tmrShowProgressBar1.Enabled = False
        bar1.Value = pass
        If bar1.Visible = False Then
            bar1.Visible = True
            lblProgressBar1.Visible = True
        End If
        tmrShowProgressBar1.Enabled = True
    End Sub

End Class
