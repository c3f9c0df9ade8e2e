Partial Public Class frmEmpresas

    Inherits System.Windows.Forms.Form

End Class
