' Declares the form's control arrays and per-slot offsets, builds the form through
' InitializeComponent, and on disposal releases the designer component list before the base form.
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private txtFlatPort(8) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' VB array bounds are inclusive, so each (8) array has nine slots, 0 through 8, all Nothing
    ''' until controls are assigned.
    ''' </summary>
    Private lblPort(8) As System.Windows.Forms.Label
    Private lblSwitch(8) As System.Windows.Forms.Label
    Private lblSwitchShadow(8) As System.Windows.Forms.Label
    Private txtConfig(8) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Seven slots, 0 through 6.
    ''' </summary>
    Private txtEntryCode(6) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sixteen slots, 0 through 15, matching lblFuncButton index for index.
    ''' </summary>
    Private txtFunc(15) As System.Windows.Forms.TextBox
    Private lblFuncButton(15) As System.Windows.Forms.Label
    Private picCartoon(8) As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A class-level Dim is Private; all nine offsets start at zero.
    ''' </summary>
    Dim ED2offset(8) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even when components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
