' Declares one part of a Windows Forms window: its control fields and a few state fields, with no
' logic. Every control field is declared WithEvents, so event handlers in the class can attach to
' them through Handles clauses.
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System
Imports System.Media
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' It has no initializer, so it is Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' There are seven text boxes, numbered 0 through 6. Because the field is WithEvents, a Handles
    ''' clause stays attached even if the field later points at a new control. Friend makes these
    ''' fields visible to the rest of the assembly.
    ''' </summary>
    Friend WithEvents txtFunc6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc0 As System.Windows.Forms.TextBox
    Friend WithEvents colorTEXTFORECOLOR As System.Windows.Forms.Label
    Friend WithEvents picCompanyLogoStore As System.Windows.Forms.PictureBox
    Friend WithEvents picCompanyLogoForPrinting As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like the other Timer fields, this is a Windows Forms timer. Its Tick events arrive on the UI
    ''' thread, so handlers can update these controls directly.
    ''' </summary>
    Friend WithEvents tmrAnimateHandshake As System.Windows.Forms.Timer
    Friend WithEvents picShowHandshake As System.Windows.Forms.PictureBox
    Friend WithEvents picHandshake1 As System.Windows.Forms.PictureBox
    Friend WithEvents picHandshake2 As System.Windows.Forms.PictureBox
    Friend WithEvents picSizeRatio As System.Windows.Forms.PictureBox
    Friend WithEvents lblRecomend3 As System.Windows.Forms.Label
    Friend WithEvents lblRecomend2 As System.Windows.Forms.Label
    Friend WithEvents lblRecomend0 As System.Windows.Forms.Label
    Friend WithEvents lblRecomend1 As System.Windows.Forms.Label
    Friend WithEvents lblRecomend4 As System.Windows.Forms.Label
    Friend WithEvents lblRecomend6 As System.Windows.Forms.Label
    Friend WithEvents lblRecomend5 As System.Windows.Forms.Label
    Friend WithEvents tmrNotesExist As System.Windows.Forms.Timer
    Friend WithEvents colorBRIGHTYELLOW As System.Windows.Forms.Label
    Friend WithEvents lblCODES As System.Windows.Forms.Label
    Friend WithEvents MarkerTopLeft As System.Windows.Forms.Label
    Friend WithEvents pic24CodeSection As System.Windows.Forms.PictureBox
    Friend WithEvents lbl24CodeInlay As System.Windows.Forms.Label
    Friend WithEvents lblTradeCodeInlay As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents chkSingleButton As System.Windows.Forms.CheckBox
    Friend WithEvents tmrSingleButton As System.Windows.Forms.Timer
    Friend WithEvents lblSingleButton As System.Windows.Forms.Label
    Friend WithEvents colorOPTIONSa As System.Windows.Forms.Label
    Friend WithEvents colorDARKRED As System.Windows.Forms.Label
    Friend WithEvents lblAutoOpenSearching As System.Windows.Forms.Label
    Friend WithEvents lblSingleNumberEntryPrompt As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents tmrCancelGoToEndOfText As System.Windows.Forms.Timer
    Friend WithEvents tmrAutosize As System.Windows.Forms.Timer
    Friend WithEvents bar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrShowProgressBar1 As System.Windows.Forms.Timer
    Friend WithEvents lblProgressBar1 As System.Windows.Forms.Label
    Friend WithEvents pnlTradesDivertBox As System.Windows.Forms.Panel
    Friend WithEvents lblTradesDivertNumber As System.Windows.Forms.Label
    Friend WithEvents txtTradesDivertNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents tmrSendHandshake As System.Windows.Forms.Timer
    Friend WithEvents tmrGetDataHandshake As System.Windows.Forms.Timer

#Region "-- Declare textboxes and picture boxes--"
    ''' <summary>
    ''' As a Byte it holds 0 to 255. Under Visual Basic's default overflow checking, adding past 255
    ''' throws an OverflowException rather than wrapping.
    ''' </summary>
    Private logocount As Byte

#End Region

#Region "-- Variable Declarations --"
    ''' <summary>
    ''' Dim at class level makes these Private fields. The strings start as Nothing and the Booleans
    ''' as False until code sets them.
    ''' </summary>
    Dim CIDlist As String
    Dim FingerPrintCaption As String
    Dim ControlsEnabled As Boolean
    Dim stopactivate As Boolean
    Dim inhibitSetFunctionalOptions As Boolean
#End Region

End Class
