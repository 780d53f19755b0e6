Public Class frmcontabilitaRic

End Class
