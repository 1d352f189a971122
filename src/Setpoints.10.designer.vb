Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCH5 As System.Windows.Forms.Label
    Friend WithEvents lblCH6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLowP_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowP_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowP_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowP_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowP_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHighP_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighP_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighP_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighP_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighP_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel5_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtChannel5_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel5_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel6_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtChannel6_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_High_Zone4 As System.Windows.Forms.TextBox
End Class
