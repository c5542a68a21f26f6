Partial Public Class frmSetCID
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the list from the main form's CID box and preselects its current value, so the user
    ''' starts from the CID shown there.
    ''' </summary>
    Private Sub frmSetCID_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim count As Integer
        For count = 0 To frmNeonFlatData.cmbCID.Items.Count - 1
            cmbNewCID.Items.Add(frmNeonFlatData.cmbCID.Items(count))
        Next
        cmbNewCID.Text = frmNeonFlatData.cmbCID.Text
        CentreScreen(Me)
    End Sub

    ''' <summary>
    ''' Sends the chosen CID to the panel in a SPSC frame, then handshakes with it: the panel
    ''' answers IM HERE only when the new CID has been taken.
    ''' </summary>
    Private Sub cmdSetCID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetCID.Click
        Dim newCID As String = Trim(cmbNewCID.Text)
        ' Text that matches no list item stops here with a message, and nothing is sent to the
        ' panel.
        If Not cmbNewCID.Items.Contains(newCID) Then
            lblStatus.Text = "Pick A CID Code From The List"
            Exit Sub
        End If
        lblStatus.Text = "Please Wait ...."
        ' Refresh repaints the status now, since the sends and delays below hold up the UI thread.
        lblStatus.Refresh()
        ClearCommBuffer()
        SendData(Start_Command & "SPSC" & newCID & End_Command)
        delay(20)
        ' Clearing again drops any reply to SPSC, so the check below reads only what follows SPUT.
        ClearCommBuffer()
        SendData(Start_Command & "SPUT" & newCID & End_Command)
        delay(20)
        If LeftString(ReceiveData(), 9) = Start_Command & "IM HERE" & End_Command Then
            ' The main form's CID box changes only on a confirmed reply.
            frmNeonFlatData.cmbCID.Text = newCID
            lblStatus.Text = "Panel CID Set To " & newCID
            PlaySound("success.wav")
        Else
            lblStatus.Text = "Set Panel CID FAILED"
            PlaySound("failed.wav")
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
