Partial Class frmFicha1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents FrameCuerpo As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Direccion1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_CIF As System.Windows.Forms.TextBox
    Friend WithEvents cboFP As System.Windows.Forms.ComboBox
    Friend WithEvents cboZona As System.Windows.Forms.ComboBox
    Friend WithEvents cboTclte As System.Windows.Forms.ComboBox
    Friend WithEvents cboTipo1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Telefono1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Telefono As System.Windows.Forms.TextBox
    Friend WithEvents txt_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents txt_Email As System.Windows.Forms.TextBox
    Friend WithEvents txt_Poblacion As System.Windows.Forms.TextBox
    Friend WithEvents txt_Provincia As System.Windows.Forms.TextBox
    Friend WithEvents txt_CPostal As System.Windows.Forms.TextBox
    Friend WithEvents txt_Direccion As System.Windows.Forms.TextBox
    Friend WithEvents btnFP As System.Windows.Forms.Button
    Friend WithEvents btnZona As System.Windows.Forms.Button
    Friend WithEvents btnTipoClte As System.Windows.Forms.Button
    Friend WithEvents lblIDClte As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnPrimero As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblNumCltes As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnSiguiente As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblRegistro As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnTratamiento As System.Windows.Forms.Button
    Friend WithEvents btnCPostal As System.Windows.Forms.Button
    Friend WithEvents btnActividad As System.Windows.Forms.Button
    Friend WithEvents btnRelacion As System.Windows.Forms.Button
    Friend WithEvents cboActividad As System.Windows.Forms.ComboBox
    Friend WithEvents cboRelacion As System.Windows.Forms.ComboBox
    Friend WithEvents Tip As System.Windows.Forms.ToolTip
    Friend WithEvents lblIDIntercambio As System.Windows.Forms.ToolStripLabel
End Class
