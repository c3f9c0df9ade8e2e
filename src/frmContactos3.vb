' Designer half of a Windows Forms contact form. It declares the controls the form shows, two
' public properties outside code can use to name the contact, and private fields holding per-form
' state. The constructor runs InitializeComponent, and the Dispose override releases the
' components container before the base form is disposed. Because the class is Partial, other
' declarations of frmContactos3 share these fields and properties.
Imports NorviNor.BaseDatos
Imports NorviNor.Enumeraciones
Imports System.Data.Entity.Validation
Imports NorviNor.Utiles
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Google.Apis.Calendar.v3.Data
Imports NorviNor.Integracion
Imports System.Data.Entity
Imports NorviNor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmContactos3
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form's Dispose run even if disposing the components
        ' container throws, so the window handle and child controls are still released.
        Try
            ' components stays Nothing when the form holds no container-owned components.
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these controls. Friend makes them
    ''' reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtContactoBanco As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtEmailAsesoria As System.Windows.Forms.TextBox
    Friend WithEvents txtTelAsesoria As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtContactoAsesoria As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtRLT As System.Windows.Forms.TextBox
    Friend WithEvents txtTelRLT As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtNombreRLT As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotasT As System.Windows.Forms.TextBox
    Friend WithEvents grTrabajadores As System.Windows.Forms.GroupBox
    Friend WithEvents txtAsesoria As System.Windows.Forms.TextBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtEmailRL As System.Windows.Forms.TextBox
    Friend WithEvents txtTelRL As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkRLT As System.Windows.Forms.CheckBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnGrabarD As System.Windows.Forms.Button
    Friend WithEvents btnNuevoTrabajador As System.Windows.Forms.Button
    Friend WithEvents btnEditar As System.Windows.Forms.Button
    Friend WithEvents btnInforme As System.Windows.Forms.Button
    Friend WithEvents grVentas As System.Windows.Forms.GroupBox
    Friend WithEvents GridV As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnPDF As Button
    Friend WithEvents FConstitucion As MaskedTextBox

    ''' <summary>
    ''' Both properties are public, so code outside the form can set or read them. ContactoTipo
    ''' starts as Nothing and ContactoID starts at 0 until something assigns them.
    ''' </summary>
    Public Property ContactoTipo As String
    Public Property ContactoID As Long
    Private c As New NorviNor.CRM.DTO.DTOCliente
    Private s As New ContactosSS
    Private PersonaId As Long
    Private PedidoSr As String
    Private PedidoNr As Long
    Private PedidoFe As String
    Private Codigo, Campana As String
    ''' <summary>
    ''' Dim at class level declares a Private field, like the ones above. Informe starts as Nothing.
    ''' </summary>
    Dim Informe As String

    ''' <summary>
    ''' InitializeComponent must stay the first call, so the WithEvents fields refer to live
    ''' controls before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
