Public Class frmpagamento

End Class
