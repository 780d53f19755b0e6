Public Class frmchiamate2

End Class
