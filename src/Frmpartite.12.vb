Partial Public Class Frmpartite

    Function memorizza() As Boolean
        Return False
    End Function

    Sub Registroolio()
    End Sub

    Sub CalcoloImporti()
    End Sub

    Sub calcoloproduzionesansaacqua()
    End Sub

    Sub StampaSchermo()
    End Sub
End Class
