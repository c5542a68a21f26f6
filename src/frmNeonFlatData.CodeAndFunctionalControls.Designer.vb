Partial Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTradesCodes As System.Windows.Forms.Label
    Friend WithEvents lblCode5 As System.Windows.Forms.Label
    Friend WithEvents lblCode4 As System.Windows.Forms.Label
    Friend WithEvents lblCode3 As System.Windows.Forms.Label
    Friend WithEvents lblCode2 As System.Windows.Forms.Label
    Friend WithEvents lblCode1 As System.Windows.Forms.Label
    Friend WithEvents lblCode0 As System.Windows.Forms.Label
    Friend WithEvents lblCodedEntry As System.Windows.Forms.Label
    Friend WithEvents lblCodeInstructions2 As System.Windows.Forms.Label
    Friend WithEvents lblCodeInstructions1 As System.Windows.Forms.Label
    Friend WithEvents lblHowToUse As System.Windows.Forms.Label
    Friend WithEvents pnlFunctionalSection As System.Windows.Forms.Panel
    Friend WithEvents pnlDoorPanelHasDisplaySurround As System.Windows.Forms.Panel
    Friend WithEvents radPanelHasDisplay As System.Windows.Forms.RadioButton
    Friend WithEvents pnlShowFuctionalNumbers As System.Windows.Forms.Panel
    Friend WithEvents pnlFunctionalType As System.Windows.Forms.Panel
    Friend WithEvents lblFunctionalType As System.Windows.Forms.Label
    Friend WithEvents radStandardFunctional As System.Windows.Forms.RadioButton
    Friend WithEvents txtEntryCode0 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntryCode5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntryCode4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntryCode3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntryCode2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntryCode1 As System.Windows.Forms.TextBox
    Friend WithEvents chkFuncNumbersDisplayed As System.Windows.Forms.CheckBox
    Friend WithEvents radDialStepThru As System.Windows.Forms.RadioButton
    Friend WithEvents radPanelNoDisplay As System.Windows.Forms.RadioButton
    Friend WithEvents txtFunc14 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc13 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc12 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc11 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc10 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc9 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc8 As System.Windows.Forms.TextBox
    Friend WithEvents txtFunc7 As System.Windows.Forms.TextBox
End Class
