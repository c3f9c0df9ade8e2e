' Holds the form's five-slot Double, Single and Boolean arrays and its flags, builds the controls
' on construction, and frees them on disposal.
Partial Public Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim vBase(4) As Double
    ''' <summary>
    ''' As with vBase above, 4 is the upper index, so each array has five slots, 0 through 4.
    ''' </summary>
    Dim vPiva(4) As Single
    Dim vPRecargo(4) As Single
    Dim vIva(4) As Double
    Dim vRecargo(4) As Double
    Dim vIncluido(4) As Boolean

    Dim _Calculando As Boolean = False
    Dim vCambios As Boolean = False
    Dim vInformeResultado As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block means the base Dispose still runs if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
