Public Class frmAvanzateGriglia
    Public mytabella As String

End Class
