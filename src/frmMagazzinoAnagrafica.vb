Public Class frmMagazzinoAnagrafica

End Class
