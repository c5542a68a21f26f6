<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotes
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblBlockName As System.Windows.Forms.Label
    Friend WithEvents txtBlockName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblEngineer As System.Windows.Forms.Label
    Friend WithEvents txtEngineer As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblSystemType As System.Windows.Forms.Label
    Friend WithEvents txtSystemType As System.Windows.Forms.TextBox
    Friend WithEvents lblTradeTimes As System.Windows.Forms.Label
    Friend WithEvents txtTradeTimes As System.Windows.Forms.TextBox
    Friend WithEvents lblCopies As System.Windows.Forms.Label
    Friend WithEvents txtCopies As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdPrintNotes As System.Windows.Forms.Button
    Friend WithEvents cmdPrintMap As System.Windows.Forms.Button
    Friend WithEvents cmdPrintSheets As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblBlockName = New System.Windows.Forms.Label()
        Me.txtBlockName = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblEngineer = New System.Windows.Forms.Label()
        Me.txtEngineer = New System.Windows.Forms.TextBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblSystemType = New System.Windows.Forms.Label()
        Me.txtSystemType = New System.Windows.Forms.TextBox()
        Me.lblTradeTimes = New System.Windows.Forms.Label()
        Me.txtTradeTimes = New System.Windows.Forms.TextBox()
        Me.lblCopies = New System.Windows.Forms.Label()
        Me.txtCopies = New System.Windows.Forms.TextBox()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.cmdPrintNotes = New System.Windows.Forms.Button()
        Me.cmdPrintMap = New System.Windows.Forms.Button()
        Me.cmdPrintSheets = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblBlockName
        '
        Me.lblBlockName.ForeColor = System.Drawing.Color.White
        Me.lblBlockName.Location = New System.Drawing.Point(12, 15)
        Me.lblBlockName.Name = "lblBlockName"
        Me.lblBlockName.Size = New System.Drawing.Size(110, 13)
        Me.lblBlockName.Text = "Block Name"
        '
        'txtBlockName
        '
        Me.txtBlockName.Location = New System.Drawing.Point(130, 12)
        Me.txtBlockName.Name = "txtBlockName"
        Me.txtBlockName.Size = New System.Drawing.Size(470, 20)
        '
        'lblAddress
        '
        Me.lblAddress.ForeColor = System.Drawing.Color.White
        Me.lblAddress.Location = New System.Drawing.Point(12, 41)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(110, 13)
        Me.lblAddress.Text = "Block Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(130, 38)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(470, 20)
        '
        'lblEngineer
        '
        Me.lblEngineer.ForeColor = System.Drawing.Color.White
        Me.lblEngineer.Location = New System.Drawing.Point(12, 67)
        Me.lblEngineer.Name = "lblEngineer"
        Me.lblEngineer.Size = New System.Drawing.Size(110, 13)
        Me.lblEngineer.Text = "Engineer(s)"
        '
        'txtEngineer
        '
        Me.txtEngineer.Location = New System.Drawing.Point(130, 64)
        Me.txtEngineer.Name = "txtEngineer"
        Me.txtEngineer.Size = New System.Drawing.Size(470, 20)
        '
        'lblCompany
        '
        Me.lblCompany.ForeColor = System.Drawing.Color.White
        Me.lblCompany.Location = New System.Drawing.Point(12, 93)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(110, 13)
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(130, 90)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(470, 20)
        '
        'lblSystemType
        '
        Me.lblSystemType.ForeColor = System.Drawing.Color.White
        Me.lblSystemType.Location = New System.Drawing.Point(12, 119)
        Me.lblSystemType.Name = "lblSystemType"
        Me.lblSystemType.Size = New System.Drawing.Size(110, 13)
        Me.lblSystemType.Text = "System Type"
        '
        'txtSystemType
        '
        Me.txtSystemType.Location = New System.Drawing.Point(130, 116)
        Me.txtSystemType.Name = "txtSystemType"
        Me.txtSystemType.Size = New System.Drawing.Size(470, 20)
        '
        'lblTradeTimes
        '
        Me.lblTradeTimes.ForeColor = System.Drawing.Color.White
        Me.lblTradeTimes.Location = New System.Drawing.Point(12, 145)
        Me.lblTradeTimes.Name = "lblTradeTimes"
        Me.lblTradeTimes.Size = New System.Drawing.Size(110, 13)
        Me.lblTradeTimes.Text = "Trade Time(s)"
        '
        'txtTradeTimes
        '
        Me.txtTradeTimes.Location = New System.Drawing.Point(130, 142)
        Me.txtTradeTimes.Name = "txtTradeTimes"
        Me.txtTradeTimes.Size = New System.Drawing.Size(470, 20)
        '
        'lblCopies
        '
        Me.lblCopies.ForeColor = System.Drawing.Color.White
        Me.lblCopies.Location = New System.Drawing.Point(12, 171)
        Me.lblCopies.Name = "lblCopies"
        Me.lblCopies.Size = New System.Drawing.Size(110, 13)
        Me.lblCopies.Text = "Copies To Print"
        '
        'txtCopies
        '
        Me.txtCopies.Location = New System.Drawing.Point(130, 168)
        Me.txtCopies.Name = "txtCopies"
        Me.txtCopies.Size = New System.Drawing.Size(60, 20)
        '
        'lblNotes
        '
        Me.lblNotes.ForeColor = System.Drawing.Color.White
        Me.lblNotes.Location = New System.Drawing.Point(12, 200)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(110, 13)
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Location = New System.Drawing.Point(12, 218)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(588, 200)
        '
        'cmdPrintNotes
        '
        Me.cmdPrintNotes.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintNotes.Location = New System.Drawing.Point(12, 430)
        Me.cmdPrintNotes.Name = "cmdPrintNotes"
        Me.cmdPrintNotes.Size = New System.Drawing.Size(141, 40)
        Me.cmdPrintNotes.Text = "Print Notes And Config Settings"
        Me.cmdPrintNotes.UseVisualStyleBackColor = False
        '
        'cmdPrintMap
        '
        Me.cmdPrintMap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintMap.Location = New System.Drawing.Point(161, 430)
        Me.cmdPrintMap.Name = "cmdPrintMap"
        Me.cmdPrintMap.Size = New System.Drawing.Size(141, 40)
        Me.cmdPrintMap.Text = "Print Distribution Map"
        Me.cmdPrintMap.UseVisualStyleBackColor = False
        '
        'cmdPrintSheets
        '
        Me.cmdPrintSheets.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintSheets.Location = New System.Drawing.Point(310, 430)
        Me.cmdPrintSheets.Name = "cmdPrintSheets"
        Me.cmdPrintSheets.Size = New System.Drawing.Size(141, 40)
        Me.cmdPrintSheets.Text = "Print Commissioning Sheets"
        Me.cmdPrintSheets.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Location = New System.Drawing.Point(459, 430)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(141, 40)
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'frmNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(612, 482)
        Me.Controls.Add(Me.lblBlockName)
        Me.Controls.Add(Me.txtBlockName)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblEngineer)
        Me.Controls.Add(Me.txtEngineer)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblSystemType)
        Me.Controls.Add(Me.txtSystemType)
        Me.Controls.Add(Me.lblTradeTimes)
        Me.Controls.Add(Me.txtTradeTimes)
        Me.Controls.Add(Me.lblCopies)
        Me.Controls.Add(Me.txtCopies)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cmdPrintNotes)
        Me.Controls.Add(Me.cmdPrintMap)
        Me.Controls.Add(Me.cmdPrintSheets)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notes And Printer Functions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
