Public Class frmRegistroOlioExport

End Class
