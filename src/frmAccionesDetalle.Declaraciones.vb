Imports sib_api_v3_sdk.Model
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail

Partial Public Class frmAccionesDetalle
    Inherits System.Windows.Forms.Form
#Region "Declaraciones"

#End Region
End Class
