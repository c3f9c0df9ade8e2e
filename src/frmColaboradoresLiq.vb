' Declares the controls of a Windows Forms window and a few fields of form state. The window is
' built around two DataGridViews (GridP and GridL) on a three-page TabControl, a collaborator
' combo box, masked amount and date boxes, and payment-method and bank-account inputs. The
' constructor runs InitializeComponent, which creates each control and assigns it to these fields.
' Dispose releases the designer's components container before the base Form tears down its handle
' and child controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmColaboradoresLiq
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is WithEvents, so assigning a control to it connects any method of the
    ''' class that names it in a Handles clause, and replacing the control disconnects the old one.
    ''' Public fields can be reached from any code holding the form, while Friend ones are visible
    ''' only within the assembly.
    ''' </summary>
    Public WithEvents cboColaborador As System.Windows.Forms.ComboBox
    Public WithEvents btnColaborador As System.Windows.Forms.Button
    Public WithEvents GridP As System.Windows.Forms.DataGridView
    Public WithEvents txt1 As System.Windows.Forms.TextBox
    Public WithEvents txt2 As System.Windows.Forms.TextBox
    Public WithEvents txt3 As System.Windows.Forms.TextBox
    Public WithEvents txt4 As System.Windows.Forms.TextBox
    Public WithEvents txt5 As System.Windows.Forms.TextBox
    Public WithEvents txt6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' MaskedTextBox fields accept only input that fits their mask, and what their Text property
    ''' returns depends on the box's TextMaskFormat setting.
    ''' </summary>
    Public WithEvents VentasP As System.Windows.Forms.MaskedTextBox
    Public WithEvents Abono As System.Windows.Forms.MaskedTextBox
    Public WithEvents Cargo As System.Windows.Forms.MaskedTextBox
    Public WithEvents IRPFBase As System.Windows.Forms.MaskedTextBox
    Public WithEvents Total As System.Windows.Forms.MaskedTextBox
    Public WithEvents VentasI As System.Windows.Forms.MaskedTextBox
    Public WithEvents IRPFImporte As System.Windows.Forms.MaskedTextBox
    Public WithEvents p4 As System.Windows.Forms.MaskedTextBox
    Public WithEvents pIRPFC As System.Windows.Forms.MaskedTextBox
    Public WithEvents p6 As System.Windows.Forms.MaskedTextBox
    Public WithEvents cboFP As System.Windows.Forms.ComboBox
    Public WithEvents txtRefPago As System.Windows.Forms.TextBox
    Public WithEvents txtIBAN As System.Windows.Forms.TextBox
    Public WithEvents txtCCCE As System.Windows.Forms.TextBox
    Public WithEvents txtCCCO As System.Windows.Forms.TextBox
    Public WithEvents lblCtaNO As System.Windows.Forms.Label
    Public WithEvents txtCCCD As System.Windows.Forms.TextBox
    Public WithEvents txtCCCC As System.Windows.Forms.TextBox
    Public WithEvents lblCtaSI As System.Windows.Forms.Label
    Public WithEvents Nota As System.Windows.Forms.TextBox
    Public WithEvents btnRegistrarPago As System.Windows.Forms.Button
    Public WithEvents FechaPago As System.Windows.Forms.MaskedTextBox
    Public WithEvents btnPoner As System.Windows.Forms.Button
    Public WithEvents btnPonerL As System.Windows.Forms.Button
    Public WithEvents btnQuitarL As System.Windows.Forms.Button
    Public WithEvents btnQuitar As System.Windows.Forms.Button
    Friend WithEvents btnBuscarPdte As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TXTIDrecibo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents GridL As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Fecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lblColaborador As System.Windows.Forms.Label
    Public WithEvents btnFecha As System.Windows.Forms.Button
    Public WithEvents txtNumero As System.Windows.Forms.MaskedTextBox
    Public WithEvents txtSr As System.Windows.Forms.TextBox
    Public WithEvents lblPerfil As System.Windows.Forms.Label
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents AnulacionesN As System.Windows.Forms.MaskedTextBox
    Public WithEvents AnulacionesI As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents p1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents p3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblIDLiquidacion As System.Windows.Forms.ToolStripLabel
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtIBAN6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Form-level table that is Nothing until some code assigns it, so readers must not assume it
    ''' has been filled.
    ''' </summary>
    Private rcCol As DataTable
    Dim SwP As Boolean ' si ha cargado la grid de Pendientes 
    Dim SwL As Boolean 'si ha cargado la grid de Liquidadas

    ''' <summary>
    ''' Like SwP and SwL, this flag starts as False because VB initialises Boolean fields to False.
    ''' </summary>
    Dim SwExtorno As Boolean

    ''' <summary>
    ''' InitializeComponent must run before anything else here. Until it does, every control field
    ''' above is Nothing, and touching one raises a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its handle and child controls even
        ' if disposing the components container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, where disposing is
            ' True. The Nothing check covers the case where no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
