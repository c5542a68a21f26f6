Public Class StartTests

    <Fact>
    Public Sub TheMainFormStartsAsTheProgramStartsIt()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Nothing
                   Ui.Answering(Sub() form = Ui.StartProgram(), Ui.OK)
                   Assert.True(form.Visible)
                   Assert.Same(form, WindowsApplication1.My.MyProject.Forms.frmNeonFlatData)
               End Sub)
    End Sub

End Class
