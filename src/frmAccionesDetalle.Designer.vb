Partial Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtIBAN4 As System.Windows.Forms.TextBox
    Friend WithEvents cboFP As System.Windows.Forms.ComboBox
    Friend WithEvents txtIBAN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTarjeta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtValidez As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboArticulo As System.Windows.Forms.ComboBox
    Friend WithEvents cboTA As System.Windows.Forms.ComboBox
    Friend WithEvents cboResultado As System.Windows.Forms.ComboBox
    Friend WithEvents numImporte As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FechaAccion As System.Windows.Forms.DateTimePicker
    Friend WithEvents FechaPA As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnGrabaOperacion As System.Windows.Forms.Button
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents txtCPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents txtCif As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents lblLlamadasDiaC As System.Windows.Forms.Label
    Friend WithEvents LLD As System.Windows.Forms.Label
    Friend WithEvents lblLlamadas As System.Windows.Forms.Label
    Friend WithEvents lblMinutosCampana As System.Windows.Forms.Label
    Friend WithEvents lblTll As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Intento As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblIntentos As System.Windows.Forms.Label
    Friend WithEvents cboTipoC As System.Windows.Forms.ComboBox
    Friend WithEvents btnEnviarEmail As System.Windows.Forms.Button
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents btnSinRpta As System.Windows.Forms.Button
    Friend WithEvents btnNoInteresa As System.Windows.Forms.Button
    Friend WithEvents btnRobinson As System.Windows.Forms.Button
    Friend WithEvents lblFP As System.Windows.Forms.Label
    Friend WithEvents PanelFP As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
