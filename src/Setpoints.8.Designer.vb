Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtChannel2_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtChannel2_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel2_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel3_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtChannel3_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel3_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel4_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtChannel4_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel4_High_Zone2 As System.Windows.Forms.TextBox
End Class
