Partial Class frmEmpresas
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCCCO As System.Windows.Forms.TextBox
    Friend WithEvents lblCtaNO As System.Windows.Forms.Label
    Friend WithEvents txtCCCD As System.Windows.Forms.TextBox
    Friend WithEvents lblIBANsi As System.Windows.Forms.Label
    Friend WithEvents lblIBANno As System.Windows.Forms.Label
    Friend WithEvents txtCCCC As System.Windows.Forms.TextBox
    Friend WithEvents lblEntidad As System.Windows.Forms.Label
    Friend WithEvents lblCtaSI As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CboTipoVia As System.Windows.Forms.ComboBox
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents txtDireccion1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCPostal As System.Windows.Forms.TextBox
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents btnCPostal As System.Windows.Forms.Button
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboFP As System.Windows.Forms.ComboBox
    Friend WithEvents btnVerCampana As System.Windows.Forms.Button
    Friend WithEvents btnPolizaPDF As System.Windows.Forms.Button
    Friend WithEvents lblIF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblNF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblIPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblNP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GridCamp As System.Windows.Forms.DataGridView
    Friend WithEvents txtMovil As System.Windows.Forms.TextBox
    Friend WithEvents txtCIF As System.Windows.Forms.TextBox
    Friend WithEvents btnAgregarTV As System.Windows.Forms.Button
    Friend WithEvents txtWebE As System.Windows.Forms.TextBox
    Friend WithEvents txtNota As System.Windows.Forms.TextBox
    Friend WithEvents lblAyuda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnFP As System.Windows.Forms.Button
    Friend WithEvents btnVideo As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtRS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFaxE As System.Windows.Forms.TextBox
    Friend WithEvents txtTel2E As System.Windows.Forms.TextBox
    Friend WithEvents txtTel1E As System.Windows.Forms.TextBox
End Class
