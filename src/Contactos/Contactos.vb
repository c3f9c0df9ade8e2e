Imports NorviNor.CRM.DTO

Namespace Contactos
    ''' <summary>Opens the client/potential/contact card (the form Configuracion.FichaContactos names, frmFicha2 by default) and the contact search.</summary>
    Public Class Contactos

        ''' <summary>Searches contacts of the table ("Clientes", "Potenciales", "Contactos" or all) and returns the one picked (ID 0 when none).</summary>
        Public Shared Function BuscarContacto(tabla As String, nuevo As Boolean, aplicacion As String) As IDTipoContacto
            Dim r As New IDTipoContacto With {.ID = 0, .Tipo = ""}
            Using f As New frmCltesBuscar
                f.Tag = tabla
                If f.ShowDialog() = DialogResult.OK Then r.ID = f.ContactoID : r.Tipo = f.ContactoTipo
            End Using
            Return r
        End Function

        Public Function AbrirContacto(id As Long, tipo As String, aplicacion As String) As IDTipoContacto
            Return AbrirContactoNotNew(id, tipo, aplicacion, "")
        End Function

        ''' <summary>Opens the card on the record as a dialog; funcion "MP" opens it on its people.</summary>
        Public Function AbrirContactoNotNew(id As Long, tipo As String, aplicacion As String, funcion As String) As IDTipoContacto
            Return Abrir(id, tipo, True, funcion)
        End Function

        Public Sub AbrirNoModal(id As Long, tipo As String, aplicacion As String, funcion As String)
            Abrir(id, tipo, False, funcion)
        End Sub

        Private Shared Function Abrir(id As Long, tipo As String, modal As Boolean, funcion As String) As IDTipoContacto
            If Ficha() = "FRMFICHA1" Then
                Dim f1 As New frmFicha1
                f1.frmModal = modal
                f1.BuscadorVisible = True
                Return f1.AbrirFicha(id, tipo, modal)
            End If
            Dim f As New frmFicha2
            f.BuscadorVisible = True
            f.frmModal = modal
            Return f.AbrirFichaNotNew(id, tipo, modal, funcion)
        End Function

        ''' <summary>Card form named in the configuration (Configuracion.FichaContactos), upper case.</summary>
        Friend Shared Function Ficha() As String
            Dim dt = ObtenerDatos("SELECT FichaContactos FROM Configuracion WHERE ID=1")
            If dt.Rows.Count = 0 Then Return ""
            Return UCase(Trim(NoNulos(dt.Rows(0)("FichaContactos"))))
        End Function
    End Class
End Namespace
