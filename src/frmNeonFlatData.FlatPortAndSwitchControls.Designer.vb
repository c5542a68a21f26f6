Partial Class frmNeonFlatData
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtFlatPort2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFlatPort3 As System.Windows.Forms.TextBox
    Friend WithEvents lblFlatPort2 As System.Windows.Forms.Label
    Friend WithEvents lblFlatPort3 As System.Windows.Forms.Label
    Friend WithEvents txtFlatPort4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFlatPort5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFlatPort6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFlatPort7 As System.Windows.Forms.TextBox
    Friend WithEvents lblFlatPort4 As System.Windows.Forms.Label
    Friend WithEvents lblFlatPort5 As System.Windows.Forms.Label
    Friend WithEvents lblFlatPort6 As System.Windows.Forms.Label
    Friend WithEvents lblFlatPort7 As System.Windows.Forms.Label
    Friend WithEvents lblCB1 As System.Windows.Forms.Label
    Friend WithEvents lblCB2 As System.Windows.Forms.Label
    Friend WithEvents lblPort0 As System.Windows.Forms.Label
    Friend WithEvents lblPort1 As System.Windows.Forms.Label
    Friend WithEvents lblPort2 As System.Windows.Forms.Label
    Friend WithEvents lblPort3 As System.Windows.Forms.Label
    Friend WithEvents lblPort7 As System.Windows.Forms.Label
    Friend WithEvents lblPort6 As System.Windows.Forms.Label
    Friend WithEvents lblPort5 As System.Windows.Forms.Label
    Friend WithEvents lblPort4 As System.Windows.Forms.Label
    Friend WithEvents lblDistribution As System.Windows.Forms.Label
    Friend WithEvents lblDistributionUnit As System.Windows.Forms.Label
    Friend WithEvents lblSwitch0 As System.Windows.Forms.Label
    Friend WithEvents picBinarySwitches As System.Windows.Forms.PictureBox
    Friend WithEvents lblSwitch1 As System.Windows.Forms.Label
    Friend WithEvents lblSwitch2 As System.Windows.Forms.Label
    Friend WithEvents lblSwitch3 As System.Windows.Forms.Label
    Friend WithEvents lblSwitch4 As System.Windows.Forms.Label
    Friend WithEvents lblSwitch5 As System.Windows.Forms.Label
    Friend WithEvents lblSwitch6 As System.Windows.Forms.Label
    Friend WithEvents lblSwitch7 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow0 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow1 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow2 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow3 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow4 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow5 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow6 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchShadow7 As System.Windows.Forms.Label
    Friend WithEvents txtConfig3 As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig3 As System.Windows.Forms.Label
    Friend WithEvents txtConfig2 As System.Windows.Forms.TextBox
End Class
