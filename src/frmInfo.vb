Partial Public Class frmInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows PassInfo. The caller sets infocount before each showing; the dialog closes itself
    ''' when the countdown, one step per tick, reaches 0.
    ''' </summary>
    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblInfo.Text = PassInfo
        CentreScreen(Me)
        tmrCountDown.Enabled = True
    End Sub

    Private Sub tmrCountDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCountDown.Tick
        If infocount > 0 Then infocount = infocount - 1
        If infocount = 0 Then Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
