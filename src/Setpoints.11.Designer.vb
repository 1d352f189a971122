Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtChannel6_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel6_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel7_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtChannel7_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel7_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel8_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtChannel8_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel8_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents gbEnvSP_CH9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChannel9_Low_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_Low_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_Low_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_Low_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_Low_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
End Class
