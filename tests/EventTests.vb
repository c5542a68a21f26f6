''' <summary>
''' Checks how the form's controls react to input: key filtering in the edit boxes, the changed
''' flag, how mode and option choices are packed into Module1.FlashData, the switch labels, the
''' close prompt and the timer-driven labels. Packed values are read with Mid, whose positions start
''' at 1, and masked down to the bit under test. The tests that check packed bytes first call
''' PutFlatData for the current unit through Ui.CallHidden.
''' </summary>
Public Class EventTests

    ''' <summary>
    ''' Each box keeps only the keys its filter accepts: 3x becomes 3, 0a0g1 becomes A01, f-2
    ''' becomes F2 and 12a3 becomes 123. The location box drops Chr(252) and the tab. Typing into
    ''' the port number box leaves the changed flag clear, while the later boxes set it.
    ''' </summary>
    <Fact>
    Public Sub EditBoxesFilterKeysAndTrackChanges()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Assert.False(Module1.DataHasChanged)

                   Ui.TypeInto(form.txtCommNumber, "3x")
                   Assert.Equal("3", form.txtCommNumber.Text)
                   Assert.False(Module1.DataHasChanged)

                   Ui.TypeInto(form.txtFunc0, "0a0g1")
                   Assert.Equal("A01", form.txtFunc0.Text)
                   Ui.TypeInto(form.txtEntryCode0, "f-2")
                   Assert.Equal("F2", form.txtEntryCode0.Text)
                   Ui.TypeInto(form.txtCIDCode, "12a3")
                   Assert.Equal("123", form.txtCIDCode.Text)
                   Ui.TypeInto(form.txtDistributionLocation, "Block A" & Chr(252) & vbTab)
                   Assert.Equal("Block A", form.txtDistributionLocation.Text)
                   Assert.True(Module1.DataHasChanged)

                   ' Showing a unit fills the boxes without counting as an edit.
                   Module1.DataHasChanged = False
                   ' Filling the boxes for unit 1 through ShowFlatData must leave the flag clear
                   ' after the reset above.
                   Ui.CallHidden(form, "ShowFlatData", 1)
                   Assert.False(Module1.DataHasChanged)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each mode is checked after store packs it. Dial step-through sets bit 0 of byte 1 and bit 3
    ''' of byte 2. Standard functional with the no-display panel clears bit 3 of byte 2 and sets bit
    ''' 0 of byte 3. Digital clears bit 0 of bytes 1 and 3.
    ''' </summary>
    <Fact>
    Public Sub DoorPanelModeAndOptionsAreStoredAsPutFlatDataPacksThem()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Dim store = Sub() Ui.CallHidden(form, "PutFlatData", Module1.DistributionNumber)
                   Dim byteAt = Function(position As Integer) Asc(Mid(Module1.FlashData, position, 1))

                   Dim warnings = Ui.Answering(Sub() form.radFunctional.PerformClick(), Ui.OK)
                   Assert.Single(warnings)
                   Assert.True(form.pnlFunctionalSection.Visible)
                   Assert.False(form.chkAutoCall.Enabled)

                   form.radDialStepThru.PerformClick()
                   ' Step-through relabels the first function button and forces function numbers
                   ' displayed on, with the check box locked.
                   Assert.Equal("1st Step", form.lblFuncButton0.Text)
                   Assert.True(form.chkFuncNumbersDisplayed.Checked)
                   Assert.False(form.chkFuncNumbersDisplayed.Enabled)
                   store()
                   Assert.Equal(1, byteAt(1) And 1)
                   Assert.Equal(8, byteAt(2) And 8)

                   form.radStandardFunctional.PerformClick()
                   form.radPanelNoDisplay.PerformClick()
                   Assert.Equal("1 Button", form.lblFuncButton0.Text)
                   Assert.True(form.chkFuncNumbersDisplayed.Checked)
                   Assert.False(form.chkFuncNumbersDisplayed.Enabled)
                   store()
                   Assert.Equal(0, byteAt(2) And 8)
                   Assert.Equal(1, byteAt(3) And 1)

                   form.radDigital.PerformClick()
                   Assert.True(form.pnlCodesSection.Visible)
                   store()
                   Assert.Equal(0, byteAt(1) And 1)
                   Assert.Equal(0, byteAt(3) And 1)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checking the off-rest option is refused while the transfer number is FFFF, and the box is
    ''' unchecked again with bit &amp;H40 of byte 2 clear. After transfer number A is typed and the
    ''' prompt is answered Yes, storing sets that bit.
    ''' </summary>
    <Fact>
    Public Sub OffRestTransferSwitchIsStoredOnlyWithATransferNumber()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Dim switchBit = Function() Asc(Mid(Module1.FlashData, 2, 1)) And &H40

                   Ui.TypeInto(form.txtTrans, "FFFF")
                   Dim refusal = Ui.Answering(Sub() form.chkUseOffRestAsTransferSwitch.Checked = True, Ui.OK)
                   Assert.Equal({"NO Transfer Number Set"}, refusal)
                   Assert.False(form.chkUseOffRestAsTransferSwitch.Checked)
                   Assert.Equal(0, switchBit())

                   Ui.TypeInto(form.txtTrans, "A")
                   Ui.Answering(Sub() form.chkUseOffRestAsTransferSwitch.Checked = True, Ui.Yes)
                   Ui.CallHidden(form, "PutFlatData", Module1.DistributionNumber)
                   Assert.True(form.chkUseOffRestAsTransferSwitch.Checked)
                   Assert.Equal(&H40, switchBit())
               End Sub)
    End Sub

    ''' <summary>
    ''' Switch 1 moves unit 1 to unit 3, whose port 0 is empty, and its shadow label turns it off
    ''' again to return to unit 1. Turning off switch 0 while it is the only switch on would spell
    ''' unit 0, so it is refused, and the unit and its port 0 value stay as they were.
    ''' </summary>
    <Fact>
    Public Sub SwitchesMoveToTheUnitTheySpellAndAllOffIsRefused()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtFlatPort0.Text = "12"

                   Ui.MouseDownOn(form.lblSwitch1)
                   Assert.Equal("3", form.lblDistributionUnit.Text)
                   Assert.Equal("", form.txtFlatPort0.Text)

                   Ui.MouseDownOn(form.lblSwitchShadow1)
                   Assert.Equal(1, Module1.DistributionNumber)
                   Assert.Equal("12", form.txtFlatPort0.Text)

                   Dim refusal = Ui.Answering(Sub() Ui.MouseDownOn(form.lblSwitch0), Ui.OK)
                   Assert.Contains("NUMBER ZERO IS NOT VALID", refusal.Single())
                   Assert.Equal(1, Module1.DistributionNumber)
                   Assert.Equal("1", form.lblDistributionUnit.Text)
                   Assert.Equal("12", form.txtFlatPort0.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Typing into a flat box sets the changed flag, and with that flag set Close asks about
    ''' saving.
    ''' </summary>
    <Fact>
    Public Sub CloseAsksToSaveChangedData()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Ui.TypeInto(form.txtFlatPort0, "5")
                   Assert.True(Module1.DataHasChanged)
                   ' Yes keeps the form open for a save; No would end the program, and the test run.
                   Dim prompt = Ui.Answering(Sub() form.cmdClose.PerformClick(), Ui.Yes)
                   Assert.Contains("Do You Wish To 'SAVE' Current Data Before You 'EXIT'", prompt.Single())
                   Assert.True(form.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Half a second in, neither label shows. CID 1000 and the single-button choice make both
    ''' labels show, and a note makes cmdNotes change colour. WaitFor spots the flashing as a second
    ''' distinct colour among those collected.
    ''' </summary>
    <Fact>
    Public Sub TimersFlagDemoModeNotesAndSingleDwellingMode()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   ' Pumping for longer than one demo-timer tick gives the timer a chance to show
                   ' the labels before they are checked.
                   Ui.Pump(600)
                   Assert.False(form.lblDemoMode.Visible)
                   Assert.False(form.lblSingleButton.Visible)

                   form.cmbCID.Items.Add("1000")
                   form.cmbCID.Text = "1000"
                   form.chkSingleButton.Checked = True
                   Module1.InsertTextInTotalNotes("A note", 9)
                   Dim colours As New HashSet(Of Drawing.Color)
                   Ui.WaitFor(Function()
                                  colours.Add(form.cmdNotes.BackColor)
                                  Return colours.Count > 1
                              End Function, 5, "cmdNotes to flash")
                   ' The demo label's timer ticks every 500 ms, out of step with the notes timer.
                   Ui.Pump(600)
                   Assert.True(form.lblDemoMode.Visible)
                   Assert.True(form.lblSingleButton.Visible)
               End Sub)
    End Sub

End Class
