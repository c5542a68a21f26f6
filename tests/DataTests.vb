''' <summary>
''' Exercises the flat-data form's file and editing commands end to end. Each test starts an
''' unlocked form inside Ui.Run, types into its boxes, clicks buttons and answers the message boxes
''' that follow through Ui.Answering. It then checks the boxes, Module1.DataHasChanged, the notes
''' and Module1.FlashData. Saved files go to one temporary folder shared by every test, and a test
''' deletes the file it is about to save, so each run starts without it. Several tests move between
''' distribution units with the switch labels, and they check that a unit's boxes come back when the
''' test returns to it.
''' </summary>
Public Class DataTests

    ''' <summary>
    ''' Shared by every test in the class; FilePath creates it on each call, which
    ''' Directory.CreateDirectory allows when the folder already exists.
    ''' </summary>
    Private Shared ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "door-panel-tests")

    Private Shared Function FilePath(ByVal name As String) As String
        IO.Directory.CreateDirectory(Folder)
        Return IO.Path.Combine(Folder, name)
    End Function

    ''' <summary>
    ''' The switch labels toggle bits of the unit number, as the asserts in these tests show. From
    ''' unit 1, where only switch 0 is on, pressing switch 1 adds 2 to give 3, and pressing it again
    ''' gives 1 back.
    ''' </summary>
    Private Shared Sub GoToUnit3(ByVal form As frmNeonFlatData)
        Ui.MouseDownOn(form.lblSwitch1)
        Assert.Equal("3", form.lblDistributionUnit.Text)
    End Sub

    ''' <summary>
    ''' A save under the reserved name Ancillary1 is refused by a message quoting 'Is Not Allowed'.
    ''' A save to site then writes site.neon, adding the .neon extension, and clears the changed
    ''' flag. Opening that file restores the flat, the location, the config value and note 9, and
    ''' leaves the flag clear.
    ''' </summary>
    <Fact>
    Public Sub SaveThenOpenBringsBackFlatsLocationsConfigAndNotesAndRefusesReservedNames()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtFlatPort0.Text = "101"
                   form.txtDistributionLocation.Text = "North riser"
                   form.txtConfig2.Text = "45"
                   Module1.InsertTextInTotalNotes("Gate code is on the board", 9)

                   ' The file dialog is answered first and the refusal message second, so
                   ' refused(1) holds the refusal text.
                   Dim refused = Ui.Answering(Sub() form.cmdSave.PerformClick(), Ui.ChooseFile(form.dlgSAVE, FilePath("Ancillary1")), Ui.OK)
                   Assert.Contains("Is Not Allowed", refused(1))

                   IO.File.Delete(FilePath("site.neon"))
                   Ui.Answering(Sub() form.cmdSave.PerformClick(), Ui.ChooseFile(form.dlgSAVE, FilePath("site")))
                   Assert.True(IO.File.Exists(FilePath("site.neon")))
                   Assert.False(Module1.DataHasChanged)

                   ' Blanking the boxes, changing config 2 and reformatting the notes before the
                   ' open proves that the values checked afterwards came from the file and were
                   ' not left on the form.
                   form.txtFlatPort0.Text = ""
                   form.txtDistributionLocation.Text = ""
                   form.txtConfig2.Text = "20"
                   Module1.FormatNotes()
                   ' No declines the offer to save the edits just made, and the file dialog is
                   ' answered after it.
                   Ui.Answering(Sub() form.cmdOpen.PerformClick(), Ui.No, Ui.ChooseFile(form.dlgOPEN, FilePath("site.neon")))
                   Assert.Equal("101", form.txtFlatPort0.Text)
                   Assert.Equal("North riser", form.txtDistributionLocation.Text)
                   Assert.Equal("45", form.txtConfig2.Text)
                   Assert.Equal("Gate code is on the board", Module1.ExtractTextFromTotalNotes(9))
                   Assert.False(Module1.DataHasChanged)
               End Sub)
    End Sub

    ''' <summary>
    ''' Merge keeps boxes that the other file leaves blank: port 1 keeps its 300 while port 0 gets
    ''' 101 from other.neon. The merged result counts as changed, and its first dialog asks about
    ''' saving before the merge.
    ''' </summary>
    <Fact>
    Public Sub MergeBringsInAnotherFilesFlatsWithoutBlankingTheCurrentOnes()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtFlatPort0.Text = "101"
                   IO.File.Delete(FilePath("other.neon"))
                   Ui.Answering(Sub() form.cmdSave.PerformClick(), Ui.ChooseFile(form.dlgSAVE, FilePath("other")))

                   form.txtFlatPort0.Text = ""
                   form.txtFlatPort1.Text = "300"
                   Dim dialogs = Ui.Answering(Sub() form.cmdMerge.PerformClick(), Ui.No, Ui.ChooseFile(form.dlgOPEN, FilePath("other.neon")))
                   Assert.Contains("Before You 'MERGE'", dialogs(0))
                   Assert.Equal("101", form.txtFlatPort0.Text)
                   Assert.Equal("300", form.txtFlatPort1.Text)
                   Assert.True(Module1.DataHasChanged)

                   ' Choosing to save first leaves the merge, and the next Open is a plain open.
                   Ui.Answering(Sub() form.cmdMerge.PerformClick(), Ui.Yes)
                   ' Only Yes is given and no file, and Single confirms that the save question is
                   ' the only dialog the open raises.
                   Dim openPrompt = Ui.Answering(Sub() form.cmdOpen.PerformClick(), Ui.Yes)
                   Assert.Contains("Before You 'OPEN'", openPrompt.Single())
               End Sub)
    End Sub

    ''' <summary>
    ''' Search moves the form to the unit holding the flat and paints that box with the form's red
    ''' colour. A hit raises no dialog, while a miss and an empty search box each raise one message.
    ''' </summary>
    <Fact>
    Public Sub SearchShowsAFlatOnItsUnitAndSaysWhatItCannotFind()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtFlatPort0.Text = "101"
                   GoToUnit3(form)
                   form.txtFlatPort4.Text = "305"
                   ' Going back to unit 1 here means the search itself has to move the form to
                   ' unit 3 for the unit assert to pass.
                   Ui.MouseDownOn(form.lblSwitch1)

                   form.txtSearch.Text = "305"
                   Assert.Empty(Ui.Answering(Sub() form.cmdSearch.PerformClick()))
                   Assert.Equal("3", form.lblDistributionUnit.Text)
                   Assert.Equal(form.colorRED.BackColor, form.txtFlatPort4.BackColor)

                   form.txtSearch.Text = "999"
                   Assert.Equal({"999 NOT Found"}, Ui.Answering(Sub() form.cmdSearch.PerformClick(), Ui.OK))
                   form.txtSearch.Text = ""
                   Assert.Equal({"No Flat Number Entered"}, Ui.Answering(Sub() form.cmdSearch.PerformClick(), Ui.OK))
               End Sub)
    End Sub

    ''' <summary>
    ''' AutoFill needs a port holding FFFF as its starting point, and without one its message says
    ''' where to type it. Starting at port 6 of unit 1, the values 10 to 50 in steps of 10 fill
    ''' ports 6 and 7, then ports 0 to 2 of unit 2. Port 3 stays empty because the next value, 60,
    ''' is past the end number.
    ''' </summary>
    <Fact>
    Public Sub AutoFillRunsFromTheFFFFPortIntoTheNextUnitAndSaysWhereToTypeIt()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Dim missing = Ui.Answering(Sub() form.cmdAutoFill.PerformClick(), Ui.OK)
                   Assert.Contains("Type FFFF in the port output text box", missing.Single())

                   form.txtFlatPort6.Text = "FFFF"
                   form.txtStartNumber.Text = "10"
                   form.txtEndNumber.Text = "50"
                   form.txtIncrement.Text = "10"
                   form.cmdAutoFill.PerformClick()
                   Assert.Equal("10", form.txtFlatPort6.Text)
                   Assert.Equal("20", form.txtFlatPort7.Text)
                   ' From unit 1, switch 1 gives 3 and switch 0 then clears bit 0, giving unit 2,
                   ' where the overflow landed.
                   Ui.MouseDownOn(form.lblSwitch1)
                   Ui.MouseDownOn(form.lblSwitch0)
                   Assert.Equal({"30", "40", "50", ""}, {form.txtFlatPort0.Text, form.txtFlatPort1.Text, form.txtFlatPort2.Text, form.txtFlatPort3.Text})
               End Sub)
    End Sub

    ''' <summary>
    ''' With no flats entered the count says so; with ports 0 and 3 filled it reports 2. A duplicate
    ''' flat number stops a save with one dialog and puts the repeated number into the search box.
    ''' In functional mode, a function number that is not among the flat numbers, here 102 against
    ''' 101 and 104, is reported when saving.
    ''' </summary>
    <Fact>
    Public Sub NumberOfEntriesCountsFlatsAndDuplicatesOrUnconnectedFunctionNumbersStopASave()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Assert.Equal({"NO Flat Numbers Entered"}, Ui.Answering(Sub() form.cmdNumberOfEntries.PerformClick(), Ui.OK))
                   form.txtFlatPort0.Text = "101"
                   form.txtFlatPort3.Text = "104"
                   Assert.Equal({"Flat Numbers Entered = 2"}, Ui.Answering(Sub() form.cmdNumberOfEntries.PerformClick(), Ui.OK))

                   form.txtFlatPort3.Text = "101"
                   Dim duplicate = Ui.Answering(Sub() form.cmdSave.PerformClick(), Ui.OK, Ui.OK)
                   Assert.Contains("DUPLICATE FLAT NUMBER ENTRIES", duplicate.Single())
                   Assert.Equal("101", form.txtSearch.Text)

                   form.txtFlatPort3.Text = "104"
                   ' Switching to functional mode raises a warning, which OK dismisses before the
                   ' function box is filled.
                   Ui.Answering(Sub() form.radFunctional.PerformClick(), Ui.OK)
                   form.txtFunc14.Text = "102"
                   Dim unconnected = Ui.Answering(Sub() form.cmdSave.PerformClick())
                   Assert.Contains("Functional Number (102), Has NOT Been Entered", unconnected.First())
               End Sub)
    End Sub

    ''' <summary>
    ''' With nothing to clear, Clear says so and asks nothing. Once confirmed, it empties flat
    ''' numbers and locations but keeps config value 45 and note 9.
    ''' </summary>
    <Fact>
    Public Sub ClearAllFlatAndLocationDataKeepsConfigAndNotes()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Assert.Equal({"There Is NO Flat Data To Clear"}, Ui.Answering(Sub() form.cmdClear.PerformClick(), Ui.OK))
                   form.txtFlatPort0.Text = "101"
                   form.txtDistributionLocation.Text = "North riser"
                   form.txtConfig2.Text = "45"
                   Module1.InsertTextInTotalNotes("Gate code is on the board", 9)
                   ' Yes confirms the clear and OK dismisses the report, which is dialogs(1).
                   Dim dialogs = Ui.Answering(Sub() form.cmdClear.PerformClick(), Ui.Yes, Ui.OK)
                   Assert.StartsWith("Flat Data Cleared.", dialogs(1))
                   Assert.Equal("", form.txtFlatPort0.Text)
                   Assert.Equal("", form.txtDistributionLocation.Text)
                   Assert.Equal("45", form.txtConfig2.Text)
                   Assert.Equal("Gate code is on the board", Module1.ExtractTextFromTotalNotes(9))
               End Sub)
    End Sub

    ''' <summary>
    ''' Once confirmed, clearing the function numbers empties their boxes and sets the 32 characters
    ''' of FlashData from position 33 to Chr(0).
    ''' </summary>
    <Fact>
    Public Sub ClearFunctionButtonNumbers()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   Ui.Answering(Sub() form.radFunctional.PerformClick(), Ui.OK)
                   Assert.Equal({"There Are NO Function Button Numbers To Clear"}, Ui.Answering(Sub() form.cmdClearFunc.PerformClick(), Ui.OK))
                   form.txtFunc0.Text = "101"
                   form.txtFunc14.Text = "1A"
                   Ui.Answering(Sub() form.cmdClearFunc.PerformClick(), Ui.Yes)
                   Assert.Equal("", form.txtFunc0.Text)
                   Assert.Equal("", form.txtFunc14.Text)
                   Assert.Equal(MakeString(32, Chr(0)), Mid(Module1.FlashData, 33, 32))
               End Sub)
    End Sub

    ''' <summary>
    ''' Defaults replace the config values only after Yes. Config 2 becomes 60, the recommended
    ''' label shows (60), and FlashData character 7 holds 60 without any call to store the unit.
    ''' </summary>
    <Fact>
    Public Sub DefaultValuesAreSetOnlyWhenConfirmed()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtConfig2.Text = "20"
                   form.txtConfig3.Text = "12"
                   Ui.Answering(Sub() form.cmdDefault.PerformClick(), Ui.No)
                   Assert.Equal("20", form.txtConfig2.Text)
                   Ui.Answering(Sub() form.cmdDefault.PerformClick(), Ui.Yes)
                   Assert.Equal("60", form.txtConfig2.Text)
                   Assert.Equal("8", form.txtConfig3.Text)
                   Assert.Equal("(60)", form.lblRecomend2.Text)
                   Assert.Equal(60, Asc(Mid(Module1.FlashData, 7, 1)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Unit numbers wrap: Previous from unit 1 goes to 255, whose port 0 is empty, and Next from
    ''' 255 returns to 1 with its 101 intact.
    ''' </summary>
    <Fact>
    Public Sub PreviousAndNextUnitWrapBetween1And255()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtFlatPort0.Text = "101"
                   Ui.MouseDownOn(form.cmdPrevious)
                   Ui.MouseUpOn(form.cmdPrevious)
                   Assert.Equal("255", form.lblDistributionUnit.Text)
                   Assert.Equal("", form.txtFlatPort0.Text)
                   Ui.MouseDownOn(form.cmdNext)
                   Ui.MouseUpOn(form.cmdNext)
                   Assert.Equal("1", form.lblDistributionUnit.Text)
                   Assert.Equal("101", form.txtFlatPort0.Text)
               End Sub)
    End Sub

End Class
