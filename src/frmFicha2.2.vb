Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

End Class
