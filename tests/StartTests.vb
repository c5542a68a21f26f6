''' <summary>
''' Tests that the main form starts blocked and waits for a CID code, and how the form responds to
''' codes entered at that point. Each test starts the program with Ui.StartProgram on the form
''' thread. Ui.Answering records the text of each dialog that opens while the code runs.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheMainFormStartsBlockedWithItsStateSet()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Nothing
                   ' With no answers given, every dialog that opens would be cancelled but its
                   ' text still recorded, so an empty list means startup showed no dialog.
                   Dim dialogs = Ui.Answering(Sub() form = Ui.StartProgram())
                   Assert.Empty(dialogs)
                   Assert.True(form.Visible)
                   Assert.Same(form, WindowsApplication1.My.MyProject.Forms.frmNeonFlatData)
                   Assert.True(form.lblBlocked.Visible)
                   Assert.Contains("CID Code", form.lblBlocked.Text)
                   Assert.False(form.cmdOpen.Enabled)
                   Assert.False(form.txtFlatPort0.Enabled)
                   Assert.Same(form.txtCIDCode, form.ActiveControl)
                   Assert.Equal(4160, Len(Module1.FlashData))
                   Assert.Equal("Neon", Module1.SystemName)
                   Assert.Equal(8, Len(Module1.Fingerprint))
                   ' Reads the private txtFlatPort array by reflection to check that index 7 holds
                   ' txtFlatPort7.
                   Dim flatPorts As TextBox() = GetType(frmNeonFlatData).GetField("txtFlatPort", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
                   Assert.Same(form.txtFlatPort7, flatPorts(7))
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterCodeWithAnEmptyBoxShowsTheFingerprint()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartProgram()
                   form.txtCIDCode.Text = ""
                   ' An empty box shows the fingerprint, which is answered with OK, and the
                   ' fingerprint is also put on the clipboard.
                   Dim dialogs = Ui.Answering(Sub() form.cmdEnterCIDCode.PerformClick(), Ui.OK)
                   Assert.Equal({"Fingerprint = " & Module1.Fingerprint}, dialogs)
                   Assert.Equal(Module1.Fingerprint, Clipboard.GetText())
               End Sub)
    End Sub

    <Theory>
    <InlineData("12345")>
    <InlineData("111111111111111111111111")>
    Public Sub AnInvalidCodeIsRefusedAndTheFormStaysBlocked(ByVal code As String)
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartProgram()
                   form.txtCIDCode.Text = code
                   ' The dialog is closed instead of being given a result. The expected text has
                   ' the shape DialogText builds when the dialog has no msgbox_text field: its
                   ' controls' texts joined by spaces.
                   Dim dialogs = Ui.Answering(Sub() form.cmdEnterCIDCode.PerformClick(), Sub(dialog) dialog.Close())
                   Assert.Equal({"CID Code Is Invalid OK"}, dialogs)
                   Assert.True(form.lblBlocked.Visible)
                   Assert.Equal(0, form.cmbCID.Items.Count)
               End Sub)
    End Sub

End Class
