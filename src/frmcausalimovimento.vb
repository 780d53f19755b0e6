Public Class frmcausalimovimento

End Class
