''' <summary>
''' Tests the print jobs started from the main form's notes dialog by checking the text of the PDFs
''' they produce. PrintFromNotes clears the PDF folder, clicks cmdNotes and fills in the notes
''' dialog. It then clicks the job's button and answers the dialogs that follow. Each test runs on
''' the form thread through Ui.Run, starts from an unlocked form and reads the output with
''' PrintedPages.Read.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Starts a print job as the user does: cmdNotes, the job's button in the notes dialog, then
    ''' the print dialog's OK with the default printer; yes to a question in between.
    ''' </summary>
    Private Shared Function PrintFromNotes(ByVal form As frmNeonFlatData, ByVal job As String, ByVal notes As String) As List(Of String)
        ' Handles the first modal dialog. It fills in the notes and the block name that the sheets
        ' test checks, then clicks the button named by job, which opens the dialogs that get the
        ' later answers.
        Dim notesDialog As Action(Of Form) = Sub(dialog)
                                                 CType(dialog.Controls("txtNotes"), TextBox).Text = notes
                                                 CType(dialog.Controls("txtBlockName"), TextBox).Text = "Alder House"
                                                 CType(dialog.Controls(job), Button).PerformClick()
                                             End Sub
        ' Deletes PDFs left by earlier jobs, so Read cannot return an old job's file.
        PrintedPages.Clear()
        ' The sheets job shows one more dialog before the print dialog, so it needs Yes before OK.
        ' The returned list holds the dialog texts in the order they opened, with the notes dialog
        ' at index 0.
        If job = "cmdPrintSheets" Then Return Ui.Answering(Sub() form.cmdNotes.PerformClick(), notesDialog, Ui.Yes, Ui.OK)
        Return Ui.Answering(Sub() form.cmdNotes.PerformClick(), notesDialog, Ui.OK)
    End Function

    <Fact>
    Public Sub NotesWithConfigPrintTheNotesAndTheConfigSettings()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   form.txtFlatPort0.Text = "101"
                   PrintFromNotes(form, "cmdPrintNotes", "Gate code is on the board")
                   Assert.Equal("Gate code is on the board", Module1.ExtractTextFromTotalNotes(9))
                   ' pdftotext ends each page with a form feed, so the job is expected to print as
                   ' three pages: the mapping data, the config settings and the notes.
                   Dim pages() As String = PrintedPages.Read().Split(vbFormFeed)
                   Assert.Contains("Flat Mapping And Location Data", pages(0))
                   Assert.Contains("Door Panel GUI Config Settings", pages(1))
                   ' On a freshly unlocked form, the chat time is expected to print as 60.
                   Assert.Contains("Conversation (Chat) Time (15-70 Secs) = 60", pages(1))
                   Assert.Contains("Door Panel GUI Notes", pages(2))
                   Assert.Contains("Gate code is on the board", pages(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDistributionMapHoldsAFlatEnteredOnUnit2()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   ' Mouse-down on lblSwitch1 and then lblSwitch0 is expected to select
                   ' distribution unit 2, which the next line asserts.
                   Ui.MouseDownOn(form.lblSwitch1)
                   Ui.MouseDownOn(form.lblSwitch0)
                   Assert.Equal("2", form.lblDistributionUnit.Text)
                   form.txtFlatPort0.Text = "205"
                   PrintFromNotes(form, "cmdPrintMap", "")
                   Dim map As String = PrintedPages.Read()
                   Assert.Contains("Door Panel Distribution Unit Map", map)
                   Assert.Contains("Unit 2", map)
                   Assert.DoesNotContain("Unit 1", map)
                   ' Expects flat 205 followed by one or more spaces and then dashes on the unit 2
                   ' map.
                   Assert.Matches("205 +----", map)
               End Sub)
    End Sub

    <Fact>
    Public Sub CommissioningSheetsPrintOneSortedLinePerFlatAndNothingWithoutFlats()
        Ui.Run(Sub()
                   Dim form As frmNeonFlatData = Ui.StartUnlocked()
                   ' With no flat numbers entered, the dialog after the notes dialog is a refusal,
                   ' and nothing is printed.
                   Dim refusal = PrintFromNotes(form, "cmdPrintSheets", "")
                   Assert.Equal("There Is NO Flat Data To Print", refusal(1))

                   ' Flats 30, 4 and 12 go on ports 0, 1 and 5. The sheet shows each port counted
                   ' from one, so flat 4 appears with (2) and flat 12 with (6).
                   form.txtFlatPort0.Text = "30"
                   form.txtFlatPort1.Text = "4"
                   form.txtFlatPort5.Text = "12"
                   PrintFromNotes(form, "cmdPrintSheets", "")
                   Dim sheet As String = PrintedPages.Read()
                   Assert.Contains("Block Name: Alder House", sheet)
                   Assert.Contains("Number Of Flats = 3", sheet)
                   Dim flat4 As Integer = sheet.IndexOf("   4    (1)   (2) |")
                   Dim flat12 As Integer = sheet.IndexOf("  12    (1)   (6) |")
                   Dim flat30 As Integer = sheet.IndexOf("  30    (1)   (1) |")
                   ' IndexOf returns -1 when a line is missing, so flat4 > 0 together with the
                   ' ordering proves that all three lines are present and sorted by flat number.
                   ' The sheet is passed as the failure message.
                   Assert.True(flat4 > 0 AndAlso flat4 < flat12 AndAlso flat12 < flat30, sheet)
               End Sub)
    End Sub

End Class
