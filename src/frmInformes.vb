<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInformes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each Friend WithEvents field below lets any method with a matching Handles clause receive
    ''' that control's events. Assigning a new control to the field detaches those handlers from the
    ''' old one and attaches them to the new one, so swapping a control at runtime keeps its wiring.
    ''' </summary>
    Friend WithEvents btnM As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Radio buttons with AutoCheck on uncheck each other when they share a parent container, so
    ''' btnM and btnQ act as one either-or choice only if they sit in the same container.
    ''' </summary>
    Friend WithEvents btnQ As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Desde and Hasta are plain TextBoxes, unlike the Desde1 and Hasta1 pickers, so any date typed
    ''' here must be parsed and checked before use.
    ''' </summary>
    Friend WithEvents Desde As System.Windows.Forms.TextBox
    Friend WithEvents Hasta As System.Windows.Forms.TextBox
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents chkPDF As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' While nothing is selected, a ComboBox reports SelectedIndex as -1 and SelectedItem as
    ''' Nothing, so code that reads this box, cboMotivo, cboAccion or cboSituacion has to handle
    ''' that case.
    ''' </summary>
    Friend WithEvents cboResultado As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents cboMotivo As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAccion As System.Windows.Forms.ComboBox
    Friend WithEvents btnBorrarParametros As System.Windows.Forms.Button
    ''' <summary>
    ''' Disabling a GroupBox also disables every control inside it, so toggling frameSit switches
    ''' whatever controls it holds along with it.
    ''' </summary>
    Friend WithEvents frameSit As System.Windows.Forms.GroupBox
    Friend WithEvents cboSituacion As System.Windows.Forms.ComboBox
    Friend WithEvents chkAgendadas As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so the mixed V and v in these checkbox names do not
    ''' make them distinct; a new field that differs from an existing one only in case would clash
    ''' with it.
    ''' </summary>
    Friend WithEvents chkI1V5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI1V4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI1V3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI1V2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI1V1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI3V1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP5v3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP5v2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP5v1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP4v3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP4v2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP4v1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP3v3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP3v2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP3v1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP2v3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP2v2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP2v1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP1v3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP1v2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP1v1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVV3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVV2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVV1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVV5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVV4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP5v4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP4v4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP3v4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP2v4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP1v4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI5V1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCerradas As System.Windows.Forms.CheckBox
    Friend WithEvents chkI3V2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI3V3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI3V5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI3V4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI5V5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI5V4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI5V3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI5V2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkComerciales As System.Windows.Forms.CheckBox
    Friend WithEvents stStatus As StatusStrip
    ''' <summary>
    ''' ToolStripStatusLabel and ToolStripProgressBar are ToolStrip items, not controls, so they
    ''' never appear in the form's Controls collection and are reached only through these fields.
    ''' </summary>
    Friend WithEvents Ayuda As ToolStripStatusLabel
    ''' <summary>
    ''' Setting Value outside the Minimum to Maximum range throws ArgumentOutOfRangeException. With
    ''' the default range of 0 to 100, a computed value such as 7 of 5 steps, which gives 140, is
    ''' rejected.
    ''' </summary>
    Friend WithEvents Progreso As ToolStripProgressBar
    ''' <summary>
    ''' This field is declared outside the designer's pattern, so it is the one member here the
    ''' designer will not rewrite. As an array field it stays Nothing until code assigns it, so
    ''' reading its length or an element before then throws.
    ''' </summary>
    Dim vTitulo() As String
End Class
