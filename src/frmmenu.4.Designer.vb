Partial Class frmmenu
    Inherits System.Windows.Forms.Form

End Class
