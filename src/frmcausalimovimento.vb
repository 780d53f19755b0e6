''' <summary>Causali dei movimenti di magazzino (causalimovimento): il segno dice se la causale carica o scarica.</summary>
Public Class frmcausalimovimento

    Private Sub frmcausalimovimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Imposta("causalimovimento", {"Id", "Descrizione", "Tipo", "Segno"}, {"Codice", "Descrizione", "Tipo", "Segno"})
    End Sub
End Class
