Public Class frmparametriModuli

End Class
