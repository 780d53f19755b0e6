''' <summary>Modalità di pagamento (pagamento): le rate che CalcoloScadenze calcola sui documenti.</summary>
Public Class frmpagamento

    Private Sub frmpagamento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Imposta("pagamento", {"Codice", "Descrizione", "Nrate", "Scadenzagg", "Decorrenza", "Frequenzagg", "Tiposcadenza1", "Contanti"},
                {"Codice", "Descrizione", "Rate", "Giorni 1a rata", "Giorni 2a rata", "Frequenza", "Fine mese", "Contanti"})
    End Sub

    ' Un pagamento senza rate non farebbe emettere il documento (frmfattura).
    Protected Overrides Function Valida() As Boolean
        If CdblX(Nrate.Text) < 1 Then
            MsgBox("Numero rate previste inferiore a 1", MsgBoxStyle.Exclamation)
            Nrate.Focus()
            Return False
        End If
        Return True
    End Function
End Class
