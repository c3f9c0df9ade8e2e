Partial Class frmFicha2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tip As System.Windows.Forms.ToolTip
    Friend WithEvents lblIDIntercambio As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblAyuda As System.Windows.Forms.StatusStrip
    Friend WithEvents Ayuda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnEntidad As System.Windows.Forms.Button
    Friend WithEvents lblCtaSI As System.Windows.Forms.Label
    Friend WithEvents lblCtaNO As System.Windows.Forms.Label
    Friend WithEvents btnAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtFax As System.Windows.Forms.TextBox


    Friend WithEvents chkLOPD As System.Windows.Forms.CheckBox
    Friend WithEvents lblTipoID As System.Windows.Forms.Label
    Friend WithEvents CboCia As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents FPago As System.Windows.Forms.TabPage
    Friend WithEvents Notas As System.Windows.Forms.TabPage
    Friend WithEvents Pestanas As System.Windows.Forms.TabControl

    Friend WithEvents txtIBAN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN5 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN1 As System.Windows.Forms.TextBox
    Friend WithEvents chkPC As System.Windows.Forms.CheckBox

    Friend WithEvents GridC As System.Windows.Forms.DataGridView
    Friend WithEvents lblEntidadC As System.Windows.Forms.Label
    Friend WithEvents txtIBAN2 As System.Windows.Forms.TextBox
    Friend WithEvents CboTipoVia As System.Windows.Forms.ComboBox
    Friend WithEvents btnEnviarEmail As System.Windows.Forms.Button
    Friend WithEvents btnWeb As System.Windows.Forms.Button
    Friend WithEvents txtWeb As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnTel1 As System.Windows.Forms.Button
    Friend WithEvents btnTalk As System.Windows.Forms.Button
    Friend WithEvents btnSkype As System.Windows.Forms.Button
    Friend WithEvents btnTwitter As System.Windows.Forms.Button
    Friend WithEvents btnFacebook As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents txtTalk As TextBox
    Friend WithEvents txtSkype As TextBox
    Friend WithEvents txttwitter As TextBox
    Friend WithEvents txtFacebook As TextBox
    Friend WithEvents btnTel2 As Button
    Friend WithEvents btnBuevaC As Button
    Friend WithEvents lblIDCta As Label
    Friend WithEvents btnYouTube As ToolStripButton
    Friend WithEvents chkEmails As CheckBox
    Friend WithEvents chkSMS As CheckBox
    Friend WithEvents chkCorreo As CheckBox
    Friend WithEvents txtMovil As TextBox
    Friend WithEvents btnMovil As Button
    Friend WithEvents Historico As TabPage
End Class
