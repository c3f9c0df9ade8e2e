Imports Phoner

Namespace Clases
    Public Class clsPhoner

        ''' <summary>
        ''' WithEvents lets Handles clauses receive its events; one instance per clsPhoner.
        ''' </summary>
        Public WithEvents myPhoner As New Phoner.CPhoner
        ''' <summary>
        ''' GetCallInfo fills Status, Direction, CallerID and CalledID on each state change, so
        ''' between events they hold the last call read.
        ''' </summary>
        Public Status As TCallState
        Public Direction As TDirection
        Public CallerID As String
        Public CalledID As String

        ''' <summary>
        ''' Set from NewCall at Offering so that Connected and Idle refer to the same log entry; if
        ''' NewCall returns Nothing, the previous call's ID stays.
        ''' </summary>
        Public AnnahmeID As Long = 0
        Public vIDllamadaActiva As String
        ''' <summary>
        ''' Filled at Offering and reused by the Connected and Idle branches, so they always
        ''' describe the most recent ringing call.
        ''' </summary>
        Private Campana, Lista, Operador, Accion, Resultado, ContactoTipo, Nombre As String
        Private ContactoID, IDLista As Long

        ''' <summary>Incoming call: ringing shows frmEntrante (until the call ends) and logs it in Llamadas, the call is answered and, once connected, the call screen opens; its end closes the log.</summary>
        Private Sub myPhoner_OnChangeState(CallID As Integer) Handles myPhoner.OnChangeState
            ' Ignores events with CallID 0, calls whose info cannot be read, and outgoing calls.
            If CallID = 0 OrElse Not myPhoner.GetCallInfo(CallID, Status, Direction, CallerID, CalledID) OrElse Direction <> TDirection.Incoming Then Exit Sub
            Select Case Status
                Case TCallState.Offering
                    ' The Integer is converted to text implicitly, so CallID 7 is stored as "7".
                    vIDllamadaActiva = CallID
                    ' Cleared so that an earlier call's configuration cannot carry into this one.
                    Campana = "" : Lista = "" : Operador = "" : Accion = "" : Resultado = ""
                    BC.BCParametrica.Parametrica_GetConfInbound(Campana, Lista, Operador, Accion, Resultado)
                    Dim dt As DataTable = BC.Inbound.LeerContacto(CallerID)
                    ' With no matching row, the contact stays 0 with empty type and name; only the
                    ' first row is used.
                    ContactoID = 0 : ContactoTipo = "" : Nombre = ""
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                        ContactoID = NoNulosN(dt.Rows(0)("ContactoID")) : ContactoTipo = NoNulos(dt.Rows(0)("ContactoTipo")) : Nombre = NoNulos(dt.Rows(0)("Nombre"))
                    End If
                    IDLista = DAO.DAOListasTrabajo.GetIDListaByCampanaListaTelefono(Campana, Lista, CallerID)
                    AvisoEntrante(CallerID, Nombre)
                    Dim r As DTO.DTOResult = BC.Inbound.NewCall("NC", CallerID, "E", "Offering", ContactoID, ContactoTipo, Nombre, Campana, Lista, Operador, Accion, Resultado)
                    If r IsNot Nothing Then AnnahmeID = r.IDLLamadaNueva
                    BC.Inbound.ChangeCallState(CallerID, "NC", AnnahmeID, 0, IDLista, ContactoID, ContactoTipo)
                    ' The call is answered only after it has been logged, so AnnahmeID is ready
                    ' when Connected arrives.
                    myPhoner.AnswerCall(CallID)
                Case TCallState.Connected
                    BC.Inbound.CallStatusChange("Connected", AnnahmeID)
                    Acciones.clsAccion.EditarAccionLLamada(DAO.DAOLlamadas.NuevaAccion(AnnahmeID, IDLista), IDLista, Campana, Lista, Operador, ContactoID, ContactoTipo, True, CallerID)
                Case TCallState.Idle
                    AvisoEntrante("", "")
                    ' The end is logged as a "FIN" call with no action or result. Its return value
                    ' is discarded, so AnnahmeID keeps the start ID for ChangeCallState.
                    BC.Inbound.NewCall("FIN", CallerID, "E", "FIN", ContactoID, ContactoTipo, Nombre, Campana, Lista, Operador, Nothing, Nothing)
                    BC.Inbound.ChangeCallState(CallerID, "FIN", AnnahmeID, 0, IDLista, ContactoID, ContactoTipo)
            End Select
        End Sub

    End Class

End Namespace
