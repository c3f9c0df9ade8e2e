' Opens the action detail form in its different modes and keeps the work list table ListaTrabajo
' in step with it. Each entry point fills the form from the shared user, campaign and list values
' or from its own arguments, then calls one form method. The ones with a modal flag dispose the
' form only in the modal case. NuevaAccion and NuevaAccionCampaingDefault first make sure the
' contact has a ListaTrabajo row, copying it from Contactos, Potenciales or Clientes when needed,
' and then return the shared Seguir flag as it stands after the form call.
Namespace Acciones
Public Class clsAccion
    ''' <summary>
    ''' Groups a questionnaire name with its locator, attachments and the contact it belongs to,
    ''' given as ID plus type.
    ''' </summary>
    Public Structure MiCuestionario
        Dim Cuestionario As String
        Dim Localizador As String
        Dim Adjuntos As String
        Dim ContactoID As Long
        Dim ContactoTipo As String
    End Structure
    ''' <summary>
    ''' Shared result flag: NuevaAccion and NuevaAccionCampaingDefault return whatever value it
    ''' holds once the form call comes back.
    ''' </summary>
    Public Shared Property Seguir As Boolean
    Public Shared Sub BorrarAccion(ByRef vID As Long)
        ' IDs of zero or below are skipped, so no DELETE is sent for them.
        If vID <= 0 Then Exit Sub
        Dim vSQL As String
        vSQL = "DELETE from Acciones WHERE ID="
        vSQL = vSQL & fsqEntero(vID)
        EjecutaBD(vSQL)
    End Sub
    ''' <summary>
    ''' Opens an existing action by ID with no contact or list preset. The form is disposed as soon
    ''' as EditarAccion returns, and the result is always True.
    ''' </summary>
    Public Shared Function Editar(ByRef IDAccion As Long, Optional ByVal isEditedForAgent As Boolean = False) As Boolean
        Cursor.Current = Cursors.WaitCursor
        Dim f As New frmAccionesDetalle
        f.IDContacto = 0
        f.TipoContacto = ""
        f.IDLista = 0
        f.IDLlamada = IDAccion
        f.Usuario = vvvUsu
        f.Campana = vvvUsuCampana
        f.Lista = vvvUsuLista
        f.SalirAlGrabar = True
        f.isEditedForAgent = isEditedForAgent
		f.EditarAccion()
		f.Dispose()
		Cursor.Current = Cursors.Default
        Editar = True
    End Function
    ''' <summary>
    ''' Like Editar but for scheduled actions, passing the inbound, call ID, predictive and modal
    ''' settings through. A non-modal form is left alive for the caller to release.
    ''' </summary>
    Public Shared Function EditarAgendada(ByRef IDAccion As Long, ByRef vAplicacion As String, Optional Inbound As Boolean = False, Optional IDLlamada As Long = 0, Optional ByVal isPredictiva As Boolean = False, Optional isModal As Boolean = True) As Boolean
        Cursor.Current = Cursors.WaitCursor
        Dim f As New frmAccionesDetalle
        f.IDContacto = 0
        f.TipoContacto = ""
        f.IDLista = 0
        f.IDLlamada = IDAccion
        f.Usuario = vvvUsu
        f.Campana = vvvUsuCampana
        f.Lista = vvvUsuLista
        f.SalirAlGrabar = True
        f.Inbound = Inbound
        f.CallInboundID = IDLlamada
        f.IsPredictiva = isPredictiva
        f.IsModal = isModal
        f.EditarAccionAgendada()
        If isModal Then
            f.Dispose()
        End If
        Cursor.Current = Cursors.Default
        EditarAgendada = True
    End Function
    ''' <summary>
    ''' Same setup as EditarAgendada, but opens the action through EditarAccionSoloLectura.
    ''' </summary>
    Public Shared Function EditarSoloLectura(ByRef IDAccion As Long, ByRef vAplicacion As String, Optional Inbound As Boolean = False, Optional IDLlamada As Long = 0, Optional ByVal isPredictiva As Boolean = False, Optional ByVal isModal As Boolean = True) As Boolean
        Cursor.Current = Cursors.WaitCursor
        Dim f As New frmAccionesDetalle
        f.IDContacto = 0
        f.TipoContacto = ""
        f.IDLista = 0
        f.IDLlamada = IDAccion
        f.Usuario = vvvUsu
        f.Campana = vvvUsuCampana
        f.Lista = vvvUsuLista
        f.SalirAlGrabar = True
        f.Inbound = Inbound
        f.CallInboundID = IDLlamada
        f.IsPredictiva = isPredictiva
        f.IsModal = isModal
        f.EditarAccionSoloLectura()
        If isModal Then
            f.Dispose() ' Desde la función llamadora hay que liberar los recursos
        End If
        Cursor.Current = Cursors.Default
        EditarSoloLectura = True
	End Function
	''' <summary>
	''' Opens a scheduled action for an explicit operator, campaign, list and contact instead of the
	''' shared user values, with the list button disabled. An inbound call forces modal mode and
	''' shows the number in the inbound panel. Otherwise IsModal keeps whatever value the form
	''' starts with, and that value decides the disposal below.
	''' </summary>
	Public Shared Function EditarAccionLLamada(IDAccion As Long, IDLista As Long, campana As String, lista As String, operador As String, contactoid As Long, contactotipo As String, Optional inbound As Boolean = False, Optional numero As String = "") As Boolean
		Cursor.Current = Cursors.WaitCursor
		Dim f As New frmAccionesDetalle
		f.IDContacto = contactoid
		f.TipoContacto = contactotipo
		f.IDLista = IDLista
		f.IDLlamada = IDAccion
		f.Usuario = operador
		f.Campana = campana
		f.Lista = lista
		f.SalirAlGrabar = True
		f.btnLista.Enabled = False
		If inbound Then
			f.IsModal = True
			f.lblInbound.Text = "Llamada entrante nº [" + numero + "]"
			f.lblInbound.Tag = numero
			f.PanelInbound.Visible = True
			f.Inbound = True
		Else
			f.Inbound = False
		End If
		f.EditarAccionAgendada()
		If f.IsModal Then
			f.Dispose() ' Desde la función llamadora hay que liberar los recursos
		End If
		Cursor.Current = Cursors.Default
		EditarAccionLLamada = True
	End Function

	''' <summary>
	''' Finds the newest work-list row for the contact in the user's current campaign and list.
	''' Quotes in text values are doubled so they stay inside the SQL literals. MAX returns one row
	''' even when nothing matches, holding NULL, so the no-match case rests on NoNulosN; callers
	''' treat 0 or less as not found.
	''' </summary>
	Private Function DameIDparaLista(ByVal _ContactoID As Long, ByVal _ContactoTipo As String) As Long
        Dim vSQL
        vSQL = "SELECT MAX(ID) AS IDLISTA FROM LISTATRABAJO WHERE Campana='" & Replace(vvvUsuCampana, "'", "''") & "' and Lista='" & Replace(vvvUsuLista, "'", "''") & "' and ContactoID=" & _ContactoID.ToString & " and contactoTipo='" & Replace(_ContactoTipo, "'", "''") & "' "
        Dim Tabla As DataTable
        DameIDparaLista = 0
        Tabla = ObtenerDatos(vSQL)
        If Tabla.Rows.Count > 0 Then
            DameIDparaLista = NoNulosN(Tabla.Rows(0).Item("IDLista"))
        End If
        Tabla.Dispose()
    End Function
    ''' <summary>
    ''' Default-campaign counterpart that builds only a WHERE condition and lets LeeCampo read ID
    ''' from ListaTrabajo. Any non-numeric answer becomes 0, which callers read as not found.
    ''' </summary>
    Private Function DameIDparaListaDefault(ByVal _ContactoID As Long, ByVal _ContactoTipo As String) As Long
        Dim vSQL
        vSQL = "Campana='" & Replace(vvvCampaingDefaultActions, "'", "''") & "' and Lista='" & Replace(vvvListDefaultActions, "'", "''") & "' and ContactoID=" & _ContactoID.ToString & " and contactoTipo='" & Replace(_ContactoTipo, "'", "''") & "' "
        vSQL = LeeCampo(vSQL, "ListaTrabajo", "ID")
        If IsNumeric(vSQL) Then
            DameIDparaListaDefault = vSQL
        Else
            DameIDparaListaDefault = 0
        End If
    End Function
    ''' <summary>
    ''' Adds the contact to the user's campaign and list under the current operator, copying its
    ''' fields from the source table with INSERT ... SELECT. Each SUBSTRING cuts a field to a fixed
    ''' length; for example, a 60-character name is stored as its first 50 characters. If no source
    ''' row has that ID, nothing is inserted.
    ''' </summary>
    Private Sub IncluirContactoenLista(ByVal _ContactoID As Long, ByVal _ContactoTipo As String)
        Dim vSQL As String
        vSQL = ""
        vSQL = vSQL & "INSERT INTO ListaTrabajo (Campana,Lista,Operador,ContactoID,ContactoTipo,"
        vSQL = vSQL & "Nombre,Direccion,DireccionL1,CP,Poblacion,Provincia,Telefono1,Telefono2,Movil,Fax, CIF,email) select "
        vSQL = vSQL & "'" & Replace(vvvUsuCampana, "'", "''") & "' as Campana, "
        vSQL = vSQL & "'" & Replace(vvvUsuLista, "'", "''") & "' as Lista, "
        vSQL = vSQL & "'" & Replace(vvvUsu, "'", "''") & "' as Operador, "
        vSQL = vSQL & "'" & _ContactoID.ToString() & "' as ContactoID, "
        vSQL = vSQL & "'" & Replace(_ContactoTipo, "'", "''") & "' as ContactoTipo, "
        vSQL = vSQL & "SUBSTRING(Nombre,1,50) as Nombre, "
        vSQL = vSQL & "SUBSTRING(Direccion,1,150) as Direccion, "
        vSQL = vSQL & "SUBSTRING(DireccionL1,1,150) as DireccionL1, "
        vSQL = vSQL & "SUBSTRING(CP,1,15) as CP, "
        vSQL = vSQL & "SUBSTRING(Poblacion,1,50) as Poblacion, "
        vSQL = vSQL & "SUBSTRING(Provincia,1,50) as Provincia, "
        vSQL = vSQL & "SUBSTRING(Telefono1,1,25) as Telefono1, "
        vSQL = vSQL & "SUBSTRING(Telefono2,1,25) as Telefono2, "
        vSQL = vSQL & "SUBSTRING(Movil,1,25) as Movil, "
        vSQL = vSQL & "SUBSTRING(Fax,1,25) as Fax, "
        vSQL = vSQL & "SUBSTRING(CIF,1,25) as CIF, "
        vSQL = vSQL & "SUBSTRING(email,1,25) as email "
        vSQL = vSQL & " FROM "
        ' The source table follows the contact type: T reads Contactos, P reads Potenciales, and
        ' any other value, C included, reads Clientes.
        Select Case _ContactoTipo
            Case "T"
                vSQL = vSQL & "Contactos"
            Case "P"
                vSQL = vSQL & "Potenciales"
            Case Else
                vSQL = vSQL & "Clientes"
        End Select
        vSQL = vSQL & " where id=" & _ContactoID.ToString()
        EjecutaBD(vSQL)
    End Sub
    ''' <summary>
    ''' Same copy as IncluirContactoenLista, but into the default-actions campaign and list.
    ''' </summary>
    Private Sub IncluirContactoenListaDefault(ByVal _ContactoID As Long, ByVal _ContactoTipo As String)
        Dim vSQL As String
        vSQL = ""
        vSQL = vSQL & "INSERT INTO ListaTrabajo (Campana,Lista,Operador,ContactoID,ContactoTipo,"
        vSQL = vSQL & "Nombre,Direccion,DireccionL1,CP,Poblacion,Provincia,Telefono1,Telefono2,Movil,Fax, CIF,email) select "
        vSQL = vSQL & "'" & Replace(vvvCampaingDefaultActions, "'", "''") & "' as Campana, "
        vSQL = vSQL & "'" & Replace(vvvListDefaultActions, "'", "''") & "' as Lista, "
        vSQL = vSQL & "'" & Replace(vvvUsu, "'", "''") & "' as Operador, "
        vSQL = vSQL & "'" & _ContactoID.ToString() & "' as ContactoID, "
        vSQL = vSQL & "'" & Replace(_ContactoTipo, "'", "''") & "' as ContactoTipo, "
        vSQL = vSQL & "SUBSTRING(Nombre,1,50) as Nombre, "
        vSQL = vSQL & "SUBSTRING(Direccion,1,150) as Direccion, "
        vSQL = vSQL & "SUBSTRING(DireccionL1,1,150) as DireccionL1, "
        vSQL = vSQL & "SUBSTRING(CP,1,15) as CP, "
        vSQL = vSQL & "SUBSTRING(Poblacion,1,50) as Poblacion, "
        vSQL = vSQL & "SUBSTRING(Provincia,1,50) as Provincia, "
        vSQL = vSQL & "SUBSTRING(Telefono1,1,25) as Telefono1, "
        vSQL = vSQL & "SUBSTRING(Telefono2,1,25) as Telefono2, "
        vSQL = vSQL & "SUBSTRING(Movil,1,25) as Movil, "
        vSQL = vSQL & "SUBSTRING(Fax,1,25) as Fax, "
        vSQL = vSQL & "SUBSTRING(CIF,1,25) as CIF, "
        vSQL = vSQL & "SUBSTRING(email,1,25) as email "
        vSQL = vSQL & " FROM "
        Select Case _ContactoTipo
            Case "T"
                vSQL = vSQL & "Contactos"
            Case "P"
                vSQL = vSQL & "Potenciales"
            Case Else
                vSQL = vSQL & "Clientes"
        End Select
        vSQL = vSQL & " where id=" & _ContactoID.ToString()
        EjecutaBD(vSQL)
    End Sub
    ''' <summary>
    ''' Opens the detail form for a new action on a contact. A list ID of 0 or less is resolved in
    ''' up to three steps: look the contact up, copy it into ListaTrabajo if absent, then look it up
    ''' again.
    ''' </summary>
    Public Function NuevaAccion(ByRef ContactoID As Long, ByVal ContactoTipo As String, ByVal IDLista As Long, ByVal IDAccion As Long, ByVal Salir As Boolean, ByRef vAplicacion As String, Optional ByVal isModal As Boolean = True) As Boolean
        Cursor.Current = Cursors.WaitCursor
        Dim f As New frmAccionesDetalle
        f.IDContacto = ContactoID
        f.TipoContacto = ContactoTipo
        ' Trace: with IDLista 0 and a lookup that finds 57, the insert and the second lookup are
        ' skipped because IDLista is already 57. If the first lookup gives 0, the insert runs and
        ' the second lookup picks up the new row.
        If IDLista <= 0 Then IDLista = DameIDparaLista(ContactoID, ContactoTipo)
        If IDLista <= 0 Then IncluirContactoenLista(ContactoID, ContactoTipo)
        If IDLista <= 0 Then IDLista = DameIDparaLista(ContactoID, ContactoTipo)
        ' Reached only when the contact still has no row, for instance when no source row has that
        ' ID. The message does not stop the call, and the form opens with IDLista 0.
        If IDLista <= 0 Then MsgBox("No se ha encontrado el contacto en la lista de trabajo" & vbCrLf & "Por favor avise a su departamento de soporte", MsgBoxStyle.Critical, "ESTO NO DEBERÍA OCURRIR")
        f.IDLista = IDLista
        f.IDLlamada = IDAccion
        f.Usuario = vvvUsu
        f.Campana = vvvUsuCampana
        f.Lista = vvvUsuLista
        f.SalirAlGrabar = Salir
        f.IsModal = isModal
        f.Mostrar()
        If isModal Then
            f.Dispose()
        End If
        Cursor.Current = Cursors.Default
        NuevaAccion = Seguir
    End Function
    ''' <summary>
    ''' Variant of NuevaAccion that resolves and adds the contact in the default-actions campaign
    ''' and list, and hands those to the form instead of the user's own.
    ''' </summary>
    Public Function NuevaAccionCampaingDefault(ByRef ContactoID As Long, ByVal ContactoTipo As String, ByVal IDLista As Long, ByVal IDAccion As Long, ByVal Salir As Boolean, ByRef vAplicacion As String, Optional ByVal isModal As Boolean = True) As Boolean
        Cursor.Current = Cursors.WaitCursor
        Dim f As New frmAccionesDetalle
        f.IDContacto = ContactoID
        f.TipoContacto = ContactoTipo
        If IDLista <= 0 Then IDLista = DameIDparaListaDefault(ContactoID, ContactoTipo)
        If IDLista <= 0 Then IncluirContactoenListaDefault(ContactoID, ContactoTipo)
        If IDLista <= 0 Then IDLista = DameIDparaListaDefault(ContactoID, ContactoTipo)
        If IDLista <= 0 Then MsgBox("No se ha encontrado el contacto en la lista de trabajo" & vbCrLf & "Por favor avise a su departamento de soporte", MsgBoxStyle.Critical, "ESTO NO DEBERÍA OCURRIR")
        f.IDLista = IDLista
        f.IDLlamada = IDAccion
        f.Usuario = vvvUsu
        f.Campana = vvvCampaingDefaultActions
        f.Lista = vvvListDefaultActions
        f.SalirAlGrabar = Salir

        ' The user's campaign and list are saved here and written back after the form call, so any
        ' change made to these shared values during it is undone before returning.
        Dim oldCampaign As String = vvvUsuCampana
        Dim oldList As String = vvvUsuLista

        f.IsModal = isModal
        f.Mostrar()
        If isModal Then
            f.Dispose()
        End If
        vvvUsuCampana = oldCampaign
        vvvUsuLista = oldList
        Cursor.Current = Cursors.Default
        NuevaAccionCampaingDefault = Seguir
    End Function
    ''' <summary>
    ''' Prepares the detail form for a contact that is not yet on file. It then fills the phone box
    ''' with the given number and selects TR in cboTA; the form is not disposed here.
    ''' </summary>
    Public Sub NuevoContacto(ByRef Numero As String, ByVal vAplicacion As String)
        vvvAplicacion = vAplicacion
        Cursor.Current = Cursors.WaitCursor
        Dim f As New frmAccionesDetalle
        f.IDContacto = 0
        f.TipoContacto = 0
        f.IDLista = 0
        f.IDLlamada = 0
        f.Usuario = vvvUsu
        f.Campana = vvvUsuCampana
        f.Lista = vvvUsuLista
        f.SalirAlGrabar = True
        f.NuevoContacto()
        ' These values are set after NuevoContacto returns, so they apply on top of whatever it
        ' set up in those controls.
        f.txtTelefono.Text = Numero
        f.cboTA.SelectedValue = "TR"
        Cursor.Current = Cursors.Default
    End Sub

End Class
End Namespace
