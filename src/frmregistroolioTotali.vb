Public Class frmregistroolioTotali

End Class
