Partial Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblConfig2 As System.Windows.Forms.Label
    Friend WithEvents txtConfig0 As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig0 As System.Windows.Forms.Label
    Friend WithEvents txtConfig1 As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig1 As System.Windows.Forms.Label
    Friend WithEvents txtConfig4 As System.Windows.Forms.TextBox
    Friend WithEvents txtConfig7 As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig7 As System.Windows.Forms.Label
    Friend WithEvents txtConfig6 As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig6 As System.Windows.Forms.Label
    Friend WithEvents txtTrans As System.Windows.Forms.TextBox
    Friend WithEvents lblTrans As System.Windows.Forms.Label
    Friend WithEvents chkUseOffRestAsTransferSwitch As System.Windows.Forms.CheckBox
    Friend WithEvents txtConfig5 As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig5 As System.Windows.Forms.Label
    Friend WithEvents txtAlpha As System.Windows.Forms.TextBox
    Friend WithEvents lblAlpha As System.Windows.Forms.Label
    Friend WithEvents chkAlphaStepThru As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoCall As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSetPanelCID As System.Windows.Forms.Button
    Friend WithEvents chkAntiTailGate As System.Windows.Forms.CheckBox
    Friend WithEvents chkAltRing As System.Windows.Forms.CheckBox
    Friend WithEvents chkDIO As System.Windows.Forms.CheckBox
    Friend WithEvents chkDCNC As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearStartLoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhoneOffDefeat As System.Windows.Forms.CheckBox
    Friend WithEvents chkAntiSystemHog As System.Windows.Forms.CheckBox
    Friend WithEvents chkApartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkBusy As System.Windows.Forms.CheckBox
    Friend WithEvents chkLdetectsOff As System.Windows.Forms.CheckBox
    Friend WithEvents cmdClearFunc As System.Windows.Forms.Button
    Friend WithEvents lblConfig4 As System.Windows.Forms.Label
    Friend WithEvents lblFuncButton0 As System.Windows.Forms.Label
    Friend WithEvents lblFuncButton1 As System.Windows.Forms.Label
    Friend WithEvents lblFuncButton2 As System.Windows.Forms.Label
    Friend WithEvents lblFuncButton3 As System.Windows.Forms.Label
    Friend WithEvents lblFuncButton4 As System.Windows.Forms.Label
    Friend WithEvents lblFuncButton5 As System.Windows.Forms.Label
End Class
