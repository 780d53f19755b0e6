Partial Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

End Class
