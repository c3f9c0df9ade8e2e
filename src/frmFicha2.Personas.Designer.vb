Partial Class frmFicha2
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkRobinsonC As System.Windows.Forms.CheckBox
    Friend WithEvents btnVerCon As System.Windows.Forms.Button
    Friend WithEvents btnBorrarCon As System.Windows.Forms.Button
    Friend WithEvents btnNuevoCon As System.Windows.Forms.Button
    Friend WithEvents btnGrabarCon As System.Windows.Forms.Button
    Friend WithEvents PanelContacto As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkEmailC As System.Windows.Forms.CheckBox
    Friend WithEvents chkSMSC As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmailC As System.Windows.Forms.TextBox
    Friend WithEvents cboTratamientoC As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtNIFC As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxC As System.Windows.Forms.TextBox
    Friend WithEvents btnC6 As System.Windows.Forms.Button
    Friend WithEvents txtNombreC As System.Windows.Forms.TextBox
    Friend WithEvents cboCargoC As System.Windows.Forms.ComboBox
    Friend WithEvents btnC1 As System.Windows.Forms.Button
    Friend WithEvents btnC4 As System.Windows.Forms.Button
    Friend WithEvents txtT2C As System.Windows.Forms.TextBox
    Friend WithEvents txtNombrePC As System.Windows.Forms.TextBox
    Friend WithEvents btnC5 As System.Windows.Forms.Button
    Friend WithEvents txtTMC As System.Windows.Forms.TextBox
    Friend WithEvents btnC3 As System.Windows.Forms.Button
    Friend WithEvents txtT1C As System.Windows.Forms.TextBox
    Friend WithEvents txtExtension As System.Windows.Forms.TextBox
    Friend WithEvents FecNacC As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnEmailP As System.Windows.Forms.Button
    Friend WithEvents chkFaxC As System.Windows.Forms.CheckBox
    Friend WithEvents txtC2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC4 As System.Windows.Forms.TextBox
    Friend WithEvents txtC1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC3 As System.Windows.Forms.TextBox
    Friend WithEvents txtC5 As System.Windows.Forms.TextBox
    Friend WithEvents chkLOPDC As System.Windows.Forms.CheckBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents DiaP As MaskedTextBox
    Friend WithEvents lblUltNota As RichTextBox
    Friend WithEvents lblUltR As Label
    Friend WithEvents lblUltL As Label
    Friend WithEvents lblUltC As Label
    Friend WithEvents lblUltA As Label
    Friend WithEvents txtLat As TextBox
End Class
