Partial Class frmFicha1
    Inherits System.Windows.Forms.Form


    Friend WithEvents lblSexo As Label
    Friend WithEvents btnDNIR As Button
    Friend WithEvents btnFotoTomador As RadioButton
    Friend WithEvents chkENIF1 As RadioButton
    Friend WithEvents FotoTomador As PictureBox
    Friend WithEvents PestanaGD As TabPage
    Friend WithEvents btnEnlaceGD As Button
    Friend WithEvents GridGD As DataGridView
    Friend WithEvents txtRuta As TextBox
    Friend WithEvents txtDirectorio As TextBox
    Friend WithEvents txtVersion As TextBox
    Friend WithEvents txtContenido As TextBox
    Friend WithEvents cboTipoGD As ComboBox
    Friend WithEvents btnPdfGD As Button
    Friend WithEvents btnGDActualizar As Button
    Friend WithEvents btnGDBorrar As Button
    Friend WithEvents btnGDNuevo As Button
    Friend WithEvents btnGDGrabar As Button
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents PestanaO1 As TabPage
    Friend WithEvents NumFotoOp1 As NumericUpDown
    Friend WithEvents btnFotoOp1 As Button
    Friend WithEvents FotoOp1 As PictureBox
    Friend WithEvents GridR1 As DataGridView
    Friend WithEvents GridOP1 As DataGridView
    Friend WithEvents PestanaO2 As TabPage
    Friend WithEvents GridR2 As DataGridView
    Friend WithEvents GridOp2 As DataGridView
    Friend WithEvents PestanaO3 As TabPage
    Friend WithEvents GridR3 As DataGridView
    Friend WithEvents GridOp3 As DataGridView
    Friend WithEvents txtLocalizador1 As TextBox
    Friend WithEvents txtLocalizador2 As TextBox
    Friend WithEvents txtLocalizador3 As TextBox
    Friend WithEvents NumFotoOp3 As NumericUpDown
    Friend WithEvents FotoOp3 As PictureBox
    Friend WithEvents NumFotoOp2 As NumericUpDown
    Friend WithEvents FotoOp2 As PictureBox
    Friend WithEvents btnImprimeLOPD As Button
    Friend WithEvents lblID As ToolStripLabel
    Friend WithEvents btnBorrar3 As Button
    Friend WithEvents btnRefresca3 As Button
End Class
