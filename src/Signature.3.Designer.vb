Partial Class Signature
    Inherits System.Windows.Forms.Form

End Class
