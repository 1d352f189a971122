Partial Class Configure
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents chkExtAppMinimized As System.Windows.Forms.CheckBox
#End Region 
End Class
