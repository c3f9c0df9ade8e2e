' Declares part of a Windows Forms form class: a designer-generated menu item that can raise
' events to the form, plus private fields that keep state for each form instance.
Imports System.Data.SqlClient
Imports sib_api_v3_sdk.Api
Imports sib_api_v3_sdk.Model
Imports sib_api_v3_sdk.Client

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMenuEmpresa
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is declared WithEvents, any Handles btnContacto handlers are attached when
    ''' a menu item is assigned to it.
    ''' </summary>
    Friend WithEvents btnContacto As System.Windows.Forms.ToolStripMenuItem

    Private vIDLLamadaActiva As Long


    Private rt As DataTable

    Private vTelefono As String
    Private vContactoID As Long
    Private vContactotipo As String
    ''' <summary>
    ''' This starts as False until code assigns it.
    ''' </summary>
    Private vMostrar As Boolean

End Class
