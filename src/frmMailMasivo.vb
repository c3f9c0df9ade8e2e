' Declares part of a Windows Forms form: designer-style controls, including text boxes and a check
' box named for an IMAP server, a grid and send options, plus form-level fields and an ActiveUp
' IMAP client that the form's other code shares.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports ActiveUp.Net.Common
Imports ActiveUp.Net.Mail
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Script.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that event handlers elsewhere in the class can attach to these
    ''' controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label19 As Label
    Friend WithEvents E3 As Label
    Friend WithEvents E2 As Label
    Friend WithEvents E1 As Label
    Friend WithEvents btnBorrar As Button
    Friend WithEvents SSLImap As CheckBox
    Friend WithEvents PuertoIMAP As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents ServidorIMAP As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents GridR As DataGridView
    Friend WithEvents btnActualizaRecibidos As Button
    Friend WithEvents opcNoLeidos As RadioButton
    Friend WithEvents opcTodos As RadioButton
    Friend WithEvents txtCuerpo As RichTextBox
    Friend WithEvents lblAyudaRecibidos As Label
    Friend WithEvents btnExtraeWeb As Button
    Friend WithEvents btnEmail As Button
    Friend WithEvents btnAccion As Button
    Friend WithEvents btnFicha As Button
    Friend WithEvents btnDescargar As Button
    Friend WithEvents cboMuestra As ComboBox
    Friend WithEvents btnEnviarSelec As Button
    Friend WithEvents btnMovimientos As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents txtEnvios As TextBox
    Friend WithEvents chkLimite As CheckBox
    Friend WithEvents chkEnviados As CheckBox

    Dim vContactoID As Long
    Dim vContactoTipo As String
    Dim vPantilla As String
    Dim vTipoDocumento As String
    Dim vFicheroHTML As String
    Dim swPasa As Boolean
    Dim vSegmentacion As String
    ''' <summary>
    ''' These Long counters start at zero when the form is created and keep their values between
    ''' handler calls until code resets them.
    ''' </summary>
    Dim vCLista As Long
    Dim vCEnviar As Long
    Dim vEnviados As Long
    Dim vDuplicados As Long
    Dim vSError As Long
    Dim vCError As Long
    Dim vTiempo As Long
    Dim vSegEmail As Long
    ''' <summary>
    ''' Created with the form, so every handler works with this one client instance instead of
    ''' creating a new one per call.
    ''' </summary>
    Dim imap As New Imap4Client
    ''' <summary>
    ''' These arrays start as Nothing until code assigns them, so indexing or reading their Length
    ''' before that throws.
    ''' </summary>
    Dim strDevueltos() As String
    Dim strRespuestas() As String
    Dim strRobinson() As String
    Dim inbox As Mailbox
    Dim ids As Integer()
    Dim msg As ActiveUp.Net.Mail.Message
    Dim cuerpo As String
    Dim vMail As String
    Dim vNombre As String
End Class
