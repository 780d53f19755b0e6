Public Class frmMagazzinoStorico

End Class
