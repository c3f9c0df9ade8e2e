<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnEnviarMSG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRecibidas As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepImprimir As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnVideos As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnManuales As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMarcar As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepSR As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' rcLT stays Nothing until a list is loaded, so any use before loading fails with a null
    ''' reference.
    ''' </summary>
    Private rcLT As Data.DataTable
    Private Puntero As Long

    ''' <summary>
    ''' vIntentos is 0 until the caller sets it.
    ''' </summary>
    Private vIntentos As Integer  'lo paso desde analizar o proteger OJO!!
    Private vConsulta As String  'transformación en SQL de las condiciones del Informes_SQL
    ''' <summary>
    ''' Long is 64-bit in Visual Basic, and a newly created form holds 0 here until a list is
    ''' chosen.
    ''' </summary>
    Private vIDLista As Long         'La lista que estamos llamando
    Private vSqlLista As String      'El campo de la lista
    Private vSqlOrden As String 'El Orden de listado definido en la llamada
    ''' <summary>
    ''' Until assigned, a Date holds 1 January 0001, so a span worked out from vInicio or vFinal
    ''' before both are set comes out as roughly two thousand years instead of a call length.
    ''' </summary>
    Private vInicio As Date  'para controlar tiempos
    Private vFinal As Date
    Private vPantalla As Long
    Private vRegTot As Long
    Private vvvRellamadaNILista As Boolean
    Private vComprobarAcciones As Boolean
End Class
