Partial Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

End Class
