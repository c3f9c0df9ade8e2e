' Static entry points for the collaborator windows: each creates a new form, the two ficha openers
' return the string the form gives back for a record found by ID or by code, and Liquidar, Cta and
' IRPF just show a modeless window.
Namespace Cls.Colaboradores

    Public Class Ficha

        Public Shared Function Abrir(ByRef vID As String, ByRef vModal As Boolean, ByRef vAplicacion As String) As String
            Dim mFrm As New frmColaboradores

            Abrir = mFrm.AbrirFicha(vID, vModal)

        End Function

        Public Shared Function AbrirPorCodigo(ByRef vCodigo As String, ByRef vModal As Boolean, ByRef vAplicacion As String) As String

            Dim mFrm As New frmColaboradores

            AbrirPorCodigo = mFrm.AbrirFichaByCodigo(vCodigo, vModal)

        End Function

        Public Shared Sub Liquidar(ByRef vAplicacion As String)
            Dim frmLiq As New frmColaboradoresLiq()

            frmLiq.Show()

        End Sub

        Public Shared Sub Cta(ByRef vAplicacion As String)
            ' Stores the caller's application name in the shared vvvAplicacion before the check,
            ' so it is set even when the window is refused.
            vvvAplicacion = vAplicacion

            If (Not CompruebaRegistro(vvvIsInbound)) Then
                MsgBox("No se puede abrir proceso de Colaboradores !")
            Else
                Dim frmCta As New frmColaboradoresCta()

                frmCta.Show()
            End If

        End Sub

        Public Shared Sub IRPF(ByRef vAplicacion As String)
            Dim frmCta As New frmColaboradoresIRPF()

            frmCta.Show()
        End Sub
    End Class
End Namespace
