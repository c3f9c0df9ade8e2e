Partial Class frmCampanas
    Inherits System.Windows.Forms.Form

    Friend WithEvents VF1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SF1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents XI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents JI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents VI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents XF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents JF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents VF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnTD As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblDomingo As System.Windows.Forms.Label
    Friend WithEvents DI1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DF1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DI2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DF2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LH As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MH As System.Windows.Forms.MaskedTextBox
    Friend WithEvents XH As System.Windows.Forms.MaskedTextBox
    Friend WithEvents JH As System.Windows.Forms.MaskedTextBox
    Friend WithEvents VH As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SH As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DH As System.Windows.Forms.MaskedTextBox
End Class
