Partial Public Class frmNotes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slots 1 to 6 of totalnotes hold the commissioning details, in the order given here; slot 9
    ''' holds the notes.
    ''' </summary>
    Private Function DetailBoxes() As TextBox()
        Return New TextBox() {txtBlockName, txtAddress, txtEngineer, txtCompany, txtSystemType, txtTradeTimes}
    End Function

    Private Sub frmNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim slot As Integer
        Dim boxes() As TextBox = DetailBoxes()
        For slot = 1 To 6
            boxes(slot - 1).Text = ExtractTextFromTotalNotes(slot)
        Next
        txtNotes.Text = ExtractTextFromTotalNotes(9)
        If NumberOfCopiesToBePrinted < 1 Then NumberOfCopiesToBePrinted = 1
        txtCopies.Text = Trim(Str(NumberOfCopiesToBePrinted))
        CentreScreen(Me)
    End Sub

    ''' <summary>
    ''' Keeps the edits in totalnotes, which is saved with the file, and in the commissioning values
    ''' the commissioning sheets print.
    ''' </summary>
    Private Sub frmNotes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim slot As Integer
        Dim before As String = totalnotes
        Dim boxes() As TextBox = DetailBoxes()
        For slot = 1 To 6
            InsertTextInTotalNotes(Trim(boxes(slot - 1).Text), slot)
        Next
        InsertTextInTotalNotes(Trim(txtNotes.Text), 9)
        If totalnotes <> before Then DataHasChanged = True

        CommissioningBlockName = Trim(txtBlockName.Text)
        CommissioningAddress = Trim(txtAddress.Text)
        CommissioningEngineer = Trim(txtEngineer.Text)
        CommissioningCompany = Trim(txtCompany.Text)
        CommissioningSystemType = Trim(txtSystemType.Text)
        CommissioningTradeTimes = Trim(txtTradeTimes.Text)
        NumberOfCopiesToBePrinted = Val(NumbersOnly(txtCopies.Text))
        If NumberOfCopiesToBePrinted < 1 Then NumberOfCopiesToBePrinted = 1
    End Sub

    ' Each print button leaves its job in NotesToPrint for cmdNotes_Click; Close leaves none.
    Private Sub cmdPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintNotes.Click
        NotesToPrint = txtNotes.Text & Flag_Notes_To_Print
        Me.Close()
    End Sub

    Private Sub cmdPrintMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintMap.Click
        NotesToPrint = Flag_Print_Distribution_Map
        Me.Close()
    End Sub

    Private Sub cmdPrintSheets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintSheets.Click
        NotesToPrint = Flag_Print_Commissioning_Sheets
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
