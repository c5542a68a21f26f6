Public Class PanelTests

    Private Const Port As Integer = 7

    ''' <summary>
    ''' A successful open replaces the typed number with Port 7 Open, so the assert confirms the
    ''' link was found.
    ''' </summary>
    Private Shared Sub OpenPort(ByVal form As frmNeonFlatData)
        form.txtCommNumber.Text = Port.ToString()
        form.cmdOpenComm.PerformClick()
        Assert.Equal("Port 7 Open", form.txtCommNumber.Text)
    End Sub

    ''' <summary>
    ''' Waits up to 40 in Ui.WaitFor's units; the text is passed again as the description of what
    ''' was awaited.
    ''' </summary>
    Private Shared Sub WaitForInfo(ByVal form As frmNeonFlatData, ByVal text As String)
        Ui.WaitFor(Function() form.lblInfoWindow.Text.Contains(text), 40, text)
    End Sub

    ''' <summary>
    ''' Port 9 has no link, so the port box shows Port 9 Error, and the form can still open port 7
    ''' afterwards.
    ''' </summary>
    <Fact>
    Public Sub ManualOpenOpensAPortThatExistsAndNamesOneThatDoesNot()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       form.txtCommNumber.Text = "9"
                       form.cmdOpenComm.PerformClick()
                       Assert.Equal("Port 9 Error", form.txtCommNumber.Text)
                       OpenPort(form)
                       Assert.True(Module1.MySerialPort1.IsOpen)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' With the port box empty, Auto Open searches on its own. Its button text returns to Auto Open
    ''' Comm when the search ends, and by then the port box names port 7.
    ''' </summary>
    <Fact>
    Public Sub AutoOpenFindsTheStandInsPort()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       form.txtCommNumber.Text = ""
                       form.cmdAuto.PerformClick()
                       Ui.WaitFor(Function() form.cmdAuto.Text = "Auto Open Comm", 30, "the search to end")
                       Assert.Equal("Port 7 Open", form.txtCommNumber.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TestCommsGetsTheHandshakeUntilClickedAgain()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       OpenPort(form)
                       form.cmdHandShake.PerformClick()
                       WaitForInfo(form, "Handshake Received OK")
                       Assert.Equal("Using Protocol 1", form.lblProtocol.Text)
                       form.cmdHandShake.PerformClick()
                       Assert.False(form.tmrHandShake.Enabled)
                       Assert.True(form.cmdOpen.Enabled)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub APanelCIDMissingFromTheListGetsItsMessageAndOneInTheListIsSelected()
        Using New DoorPanelStandIn(Port, "0002")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       OpenPort(form)
                       form.cmdHandShake.PerformClick()
                       WaitForInfo(form, "Requires CID Code 0002")
                       Assert.Contains("Wrong CID Code", form.lblInfoWindow.Text)

                       form.cmbCID.Items.Add("0002")
                       WaitForInfo(form, "Handshake Received OK")
                       Assert.Equal("0002", form.cmbCID.Text)
                       form.cmdHandShake.PerformClick()
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub GetDataFromANeverConfiguredPanelReportsItAndSetsDefaults()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       OpenPort(form)
                       form.txtConfig2.Text = "20"
                       ' The wait runs inside the action given to Ui.Answering, so the message
                       ' shown when the panel's data arrives is the one answered with OK.
                       Dim dialogs = Ui.Answering(Sub()
                                                      form.cmdGetDataFromPanel0.PerformClick()
                                                      WaitForInfo(form, "PANEL Has NEVER Been Configured")
                                                  End Sub, Ui.OK)
                       Assert.Equal({"DOOR PANEL Data Is BLANK - DOOR PANEL has Never Been Configured"}, dialogs)
                       Assert.Equal("60", form.txtConfig2.Text)
                       Assert.Equal("", form.txtFlatPort0.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SendAllDataIsVerifiedAndReadBackByGetData()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       OpenPort(form)
                       form.txtFlatPort0.Text = "101"
                       form.txtFlatPort7.Text = "1A8"
                       form.cmdSendData.PerformClick()
                       WaitForInfo(form, "Verify Results For Config And Flat Data")
                       Assert.Contains("Verify Config OK", form.lblInfoWindow.Text)
                       Assert.Contains("Verify Flat Data OK", form.lblInfoWindow.Text)

                       form.txtFlatPort0.Text = ""
                       form.txtFlatPort7.Text = ""
                       Dim dialogs = Ui.Answering(Sub()
                                                      form.cmdGetDataFromPanel0.PerformClick()
                                                      WaitForInfo(form, "Data From Panel Successful")
                                                  End Sub, Ui.No)
                       Assert.Contains("Before You 'Get CURRENT Data FROM Panel'", dialogs.Single())
                       Assert.Equal("101", form.txtFlatPort0.Text)
                       Assert.Equal("1A8", form.txtFlatPort7.Text)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Sending config alone is followed by its own verify report, which says Config-Only.
    ''' </summary>
    <Fact>
    Public Sub SendConfigOnlyIsVerified()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       OpenPort(form)
                       form.txtConfig2.Text = "45"
                       form.cmdSendConfig.PerformClick()
                       WaitForInfo(form, "Verify Results For Config-Only")
                       Assert.Contains("Verify Config OK", form.lblInfoWindow.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub VerifyReportsFailedWhenThePanelHoldsOtherData()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       OpenPort(form)
                       form.cmdVerify.PerformClick()
                       WaitForInfo(form, "Verify Results For Config And Flat Data")
                       Assert.Contains("Verify Config FAILED", form.lblInfoWindow.Text)
                       Assert.Contains("Verify Flat Data FAILED", form.lblInfoWindow.Text)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Master mode is set and enablecontrols called so that Set Panel CID can be used. Finally
    ''' returns Master to 0, so later tests that share Module1 do not start in master mode.
    ''' </summary>
    <Fact>
    Public Sub SetPanelCIDInMasterModeGivesThePanelTheChosenCID()
        Using New DoorPanelStandIn(Port, "0001")
            Ui.Run(Sub()
                       Dim form As frmNeonFlatData = Ui.StartUnlocked()
                       For Each code As String In {"0002", "0003", "0004", "0005"}
                           form.cmbCID.Items.Add(code)
                       Next
                       OpenPort(form)
                       Module1.Master = 1
                       Try
                           Ui.CallHidden(form, "enablecontrols")
                           Dim status As String = ""
                           Ui.Answering(Sub() form.cmdSetPanelCID.PerformClick(),
                                        Sub(dialog)
                                            dialog.Controls("cmbNewCID").Text = "0004"
                                            CType(dialog.Controls("cmdSetCID"), Button).PerformClick()
                                            status = dialog.Controls("lblStatus").Text
                                            dialog.Close()
                                        End Sub)
                           Assert.Equal("Panel CID Set To 0004", status)
                           Assert.Equal("0004", form.cmbCID.Text)
                       Finally
                           Module1.Master = 0
                       End Try
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PanelButtonsSayTheCommPortIsNotOpen()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   If Module1.MySerialPort1.IsOpen Then Module1.MySerialPort1.Close()
                   For Each button As Button In {form.cmdGetDataFromPanel0, form.cmdSendData, form.cmdSendConfig, form.cmdVerify, form.cmdHandShake}
                       Assert.Equal({"Comm Port NOT Open"}, Ui.Answering(Sub() button.PerformClick(), Ui.OK))
                   Next
               End Sub)
    End Sub

End Class
