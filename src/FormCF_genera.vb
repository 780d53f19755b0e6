Public Class FormCF_genera

End Class
