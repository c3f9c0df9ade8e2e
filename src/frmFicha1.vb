' Declares, for one part of the partial form class frmFicha1, the Windows Forms controls it holds
' and the private fields that keep its state between event handlers. Every control is a WithEvents
' field, so any method with a Handles clause naming one is wired to that control's events. The
' private fields stay Nothing, False or zero until code assigns them; only rcPuntero is created
' here, as an empty DataTable.
Imports System.Data.SqlClient
Imports System.Math
Imports Google.Apis.Calendar.v3.Data
Imports System.ComponentModel
Imports ActiveUp.Net.Mail


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a WithEvents field moves its Handles-clause hookups to the new instance, and
    ''' Friend access lets other code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents txtMailC As System.Windows.Forms.TextBox
    Friend WithEvents btnMailC As System.Windows.Forms.Button
    Friend WithEvents txtExtC As System.Windows.Forms.TextBox
    Friend WithEvents txtMovilC As System.Windows.Forms.TextBox
    Friend WithEvents txtTel2C As System.Windows.Forms.TextBox
    Friend WithEvents btnTelC2 As System.Windows.Forms.Button
    Friend WithEvents btnTelC1 As System.Windows.Forms.Button
    Friend WithEvents txtTel1C As System.Windows.Forms.TextBox
    Friend WithEvents btnMovilC As System.Windows.Forms.Button
    Friend WithEvents btnEditarVinculado As System.Windows.Forms.Button
    Friend WithEvents cboRelacionR As System.Windows.Forms.ComboBox
    Friend WithEvents lblIDClteR As System.Windows.Forms.Label
    Friend WithEvents txtNombreR As System.Windows.Forms.TextBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btnBuscarR As System.Windows.Forms.Button
    Friend WithEvents btnActualizaR As System.Windows.Forms.Button
    Friend WithEvents btnDesvincular As System.Windows.Forms.Button
    Friend WithEvents btnVincular As System.Windows.Forms.Button
    Friend WithEvents txtContacto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTratamiento As System.Windows.Forms.TextBox
    Friend WithEvents txtNombrePropio As System.Windows.Forms.TextBox
    Friend WithEvents Recurrente As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GridR As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFirmaMandato As System.Windows.Forms.Button
    Friend WithEvents txtFirmaMandato As System.Windows.Forms.TextBox
    Friend WithEvents cboMandato As System.Windows.Forms.ComboBox
    Friend WithEvents txtDeudor As System.Windows.Forms.TextBox
    Friend WithEvents FechaMandato As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnAbrirMandato As System.Windows.Forms.Button
    Friend WithEvents CMDLG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblExtras As System.Windows.Forms.Label
    Friend WithEvents lblRecuRente As System.Windows.Forms.Label
    Friend WithEvents lblTotalR As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnNuevoCargo As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents btnVerMail As System.Windows.Forms.ToolStripMenuItem

    Private vCuestionarioH As String
    Private vLocalizadorH, vAdjuntosH As String
    ''' <summary>
    ''' rcCol is Nothing until assigned, so reading it first raises NullReferenceException, whereas
    ''' rcPuntero already exists with zero rows and zero columns.
    ''' </summary>
    Private rcCol As DataTable, rcPuntero As New DataTable
    ''' <summary>
    ''' Long is a 64-bit integer here and starts at 0.
    ''' </summary>
    Private Puntero As Long
    Private swPaso As Boolean
    Private swEmpresa As Boolean
    ''' <summary>
    ''' A CurrencyManager tracks Position and Count for one bound list; this field is Nothing until
    ''' assigned, so reading either before then throws.
    ''' </summary>
    Private MyManager As CurrencyManager
    Private SWCargando As Boolean
    Private rcCltes As DataTable
    ''' <summary>
    ''' These Long sizes start at 0, and under Option Strict On they need an explicit conversion
    ''' before going into an Integer property such as a control's Width.
    ''' </summary>
    Private Ancho_WebBrowser As Long
    Private Alto_WebBrowser As Long
    Private Url_Imagen As String
    Private vTabla As String
    Private vTipoC As String
    Private vfrmModal As Boolean
    Private vContactoID As Long
    Private vContactoTipo As String
    'Parámetros de intercambio
    Private vInicializado As Boolean
    Private vBuscadorVisible As Boolean
    ''' <summary>
    ''' Like vInicializado and vBuscadorVisible, this starts False when the form is constructed and
    ''' stays so until code assigns it.
    ''' </summary>
    Private vCrearNuevo As Boolean
End Class
