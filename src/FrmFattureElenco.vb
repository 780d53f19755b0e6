Public Class FrmFattureElenco

End Class
