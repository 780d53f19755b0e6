''' <summary>Codici iva (codiceiva) letti dai documenti.</summary>
Public Class frmCodiceIva

    Private Sub frmCodiceIva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The table name comes first, then two four-name lists with identical contents here.
        Imposta("codiceiva", {"Codice", "Aliquota", "Descrizione", "Tipo"}, {"Codice", "Aliquota", "Descrizione", "Tipo"})
    End Sub
End Class
