Partial Class mouselistmoderator
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label41 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents TxtBUsedMiceSubproject As TextBox
    Friend WithEvents Label42 As Label
End Class
