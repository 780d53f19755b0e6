Partial Public Class Frmpartite

    Sub ddtacqua()
    End Sub

    Sub EmissioneAutofatturasansa()
    End Sub

    Sub EmissioneFatturaMolenda()
    End Sub

    Sub fatturaaccompagnatoria()
    End Sub

    Sub EmissioneFatturaMolituradenaro()
    End Sub

    Public Sub btn_stampaddtolio_click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
