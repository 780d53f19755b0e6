Public Class frmMagazzinoScarico

End Class
