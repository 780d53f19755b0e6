Public Class frmCodiceIva

End Class
