<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetCID
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblNewCID As System.Windows.Forms.Label
    Friend WithEvents cmbNewCID As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSetCID As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNewCID = New System.Windows.Forms.Label()
        Me.cmbNewCID = New System.Windows.Forms.ComboBox()
        Me.cmdSetCID = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblNewCID
        '
        Me.lblNewCID.ForeColor = System.Drawing.Color.White
        Me.lblNewCID.Location = New System.Drawing.Point(12, 15)
        Me.lblNewCID.Name = "lblNewCID"
        Me.lblNewCID.Size = New System.Drawing.Size(130, 13)
        Me.lblNewCID.Text = "New Door Panel CID"
        '
        'cmbNewCID
        '
        Me.cmbNewCID.Location = New System.Drawing.Point(150, 12)
        Me.cmbNewCID.Name = "cmbNewCID"
        Me.cmbNewCID.Size = New System.Drawing.Size(100, 21)
        '
        'cmdSetCID
        '
        Me.cmdSetCID.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetCID.Location = New System.Drawing.Point(12, 45)
        Me.cmdSetCID.Name = "cmdSetCID"
        Me.cmdSetCID.Size = New System.Drawing.Size(115, 30)
        Me.cmdSetCID.Text = "Set Panel CID"
        Me.cmdSetCID.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Location = New System.Drawing.Point(135, 45)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(115, 30)
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(12, 85)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(238, 20)
        '
        'frmSetCID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(10, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(262, 115)
        Me.Controls.Add(Me.lblNewCID)
        Me.Controls.Add(Me.cmbNewCID)
        Me.Controls.Add(Me.cmdSetCID)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetCID"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Panel CID"
        Me.ResumeLayout(False)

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
