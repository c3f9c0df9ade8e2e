' Opens a contact card: the public entry points fill the lookup combos, store the contact ID and
' type, prepare the table, then read that record or move to the first one, and finally show the
' form modeless or as a dialog. The ID and type live in the shared fields vContactoID and
' vContactoTipo. LeerRegistro, the history grid and the sales grid all read these fields, so they
' must be set before any of those run. AbrirFichaNew also enables or disables navigation by user
' profile. NuevoRegistro inserts a row with the next free ID and reloads it.
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO

Partial Public Class frmFicha2
    Inherits System.Windows.Forms.Form

    Public Property Inicializado As Boolean
        Get
            Return vInicializado
        End Get
        Set(value As Boolean)
            vInicializado = value
        End Set
    End Property

    ''' <summary>
    ''' AbrirFichaCompartido checks this and clicks btnNuevo before showing the form;
    ''' AbrirFichaNewContact ignores it.
    ''' </summary>
    Public Property CrearNuevo As Boolean
        Get
            Return vCrearNuevo
        End Get
        Set(value As Boolean)
            vCrearNuevo = value
        End Set
    End Property

    ''' <summary>
    ''' When False, both open routines disable btnBuscar. Only AbrirFichaNewContact re-enables it
    ''' when True; AbrirFichaCompartido leaves the button's current state.
    ''' </summary>
    Public Property BuscadorVisible As Boolean
        Get
            Return vBuscadorVisible
        End Get
        Set(value As Boolean)
            vBuscadorVisible = value
        End Set
    End Property
    ''' <summary>
    ''' Has its own backing field, independent of BuscadorVisible. It decides ShowDialog versus Show.
    ''' </summary>
    Public Property frmModal As Boolean
        Get
            Return vfrmModal
        End Get
        Set(value As Boolean)
            vfrmModal = value
        End Set
    End Property
    ''' <summary>
    ''' The open routines write vContactoID directly; NuevoRegistro sets it through this property
    ''' after a successful insert.
    ''' </summary>
    Public Property ContactoID() As Long
        Get
            Return vContactoID
        End Get
        Set(value As Long)
            vContactoID = value
        End Set
    End Property

    Public Property ContactoTipo() As String
        Get
            Return vContactoTipo
        End Get
        Set(value As String)
            vContactoTipo = value
        End Set
    End Property

    ''' <summary>
    ''' Called only when a nonzero ID is opened with funcion "MP". It selects the tab keyed
    ''' "Personas" before loading its contact tree.
    ''' </summary>
    Private Sub MostrarPersonas()
        Pestanas.SelectedTab = Pestanas.TabPages.Item("Personas")
        CargarLosContactos()
        TreeCon.ExpandAll()
        txtNombreC.Focus()
    End Sub

    Private Sub CargarCombos()
        ' The flag stays True for the whole fill and is cleared only after the last loader
        ' returns.
        SWCargando = True
        NorviNor.CRM.BC.Base.CargarCampanas(cboCampanaU)

        NorviNor.CRM.BC.Base.CargarPrioridades(cboPrioridad)
        NorviNor.CRM.BC.Base.CargarCategorias(cboCategoria)
        NorviNor.CRM.BC.Base.CargarRutas(cboRutas)
        NorviNor.CRM.BC.Base.CargarOrigenes(cboRelacion)
        NorviNor.CRM.BC.Base.CargarActividades(cboActividad)
        NorviNor.CRM.BC.Base.CargarZonas(cboZona)
        NorviNor.CRM.BC.Base.CargarTCltes(cboTclte)
        CargarTCltes()
        CargarTiposVia()
        CargarTratamientos()
        CargarFP()
        CargarTiposT()
        CargarColaboradores()
        CargarPaises()
        CargarCargos()
        CargarEC()
        CargarTiposCarnet()
        CargarTiposGD()
        CargarCNAE()
        CargarSPS()
        CargarTiposMandatos()
        CargarMotivos()
        NorviNor.CRM.BC.Base.CargarOficinas(cboOficinas)
        SWCargando = False
    End Sub

    ''' <summary>
    ''' Passes no funcion, so the Personas tab is never selected. The ByRef arguments are only read,
    ''' so the caller's variables are unchanged.
    ''' </summary>
    Public Function AbrirFicha(ByRef vConID As Long, ByRef vConTipo As String, ByRef vModal As Boolean) As NorviNor.CRM.DTO.IDTipoContacto
        Dim Resultado As New NorviNor.CRM.DTO.IDTipoContacto

        Resultado = AbrirFichaCompartido(vConID, vConTipo, vModal)
        Return Resultado
    End Function
    ''' <summary>
    ''' The combos are loaded before the ID, type and table are set, so the record read afterwards
    ''' finds its lists already populated.
    ''' </summary>
    Private Function AbrirFichaCompartido(ByRef vConID As Long, ByRef vConTipo As String, ByRef vModal As Boolean, Optional ByVal funcion As String = "") As NorviNor.CRM.DTO.IDTipoContacto

        Dim Resultado As New NorviNor.CRM.DTO.IDTipoContacto

        CargarCombos()

        vContactoID = vConID
        vContactoTipo = vConTipo

        Resultado.ID = vContactoID
        Resultado.Tipo = vContactoTipo
        PreparaTabla()
        ' An ID of 0 means no specific contact: the pointer is reset to 0, reloaded, and the
        ' first-record button is clicked.
        If vContactoID <> 0 Then
            LeerRegistro()
            If funcion = "MP" Then
                MostrarPersonas()
            End If

        Else
            Puntero = 0
            CargarPuntero()
            btnPrimero.PerformClick()
        End If
        If Not vBuscadorVisible Then
            btnBuscar.Enabled = False
        End If
        ' With CrearNuevo the new record is created once the lists and the form are loaded and
        ' before the form is shown, so a dialog shows it and returns its ID.
        If vCrearNuevo Then
            Me.Tag = "."
            btnNuevo.PerformClick()
        End If
        txt_Nombre.Focus()
        ' With vModal False the form is always shown modeless. With vModal True nothing happens if
        ' it is already visible; otherwise frmModal chooses between Show and a blocking
        ' ShowDialog.
        If vModal Then
            If Not Visible Then
                If Not frmModal Then
                    MyBase.Show()
                Else
                    ShowDialog()
                End If
            End If
        Else
            MyBase.Show()
        End If
        ' Reads the fields again after showing the form. Reading, navigation, btnNuevo or a dialog
        ' may have changed vContactoID, so the caller gets the final values. After ShowDialog
        ' these are the values when the dialog closed; after Show they are the values at the
        ' moment it returned.
        Resultado.ID = vContactoID
        Resultado.Tipo = vContactoTipo

        Return Resultado
    End Function

    ''' <summary>
    ''' Like AbrirFichaCompartido, but it ignores CrearNuevo and funcion, gates navigation by
    ''' profile, hides the record and count labels, and sets btnBuscar both ways.
    ''' </summary>
    Private Function AbrirFichaNewContact(ByRef vConID As Long, ByRef vConTipo As String, ByRef vModal As Boolean) As NorviNor.CRM.DTO.IDTipoContacto
        Dim Resultado As New NorviNor.CRM.DTO.IDTipoContacto

        CargarCombos()

        vContactoID = vConID
        vContactoTipo = vConTipo

        Resultado.ID = vContactoID
        Resultado.Tipo = vContactoTipo

        PreparaTabla()
        ' Supervisor and company profiles get the four navigation buttons and the body panel
        ' enabled; every other profile gets them disabled.
        If vvvTipoUsuario = vvvPerfilSupervisor Or vvvTipoUsuario = vvvPerfilEmpresa Then
            btnAnterior.Enabled = True
            btnSiguiente.Enabled = True
            btnPrimero.Enabled = True
            btnUltimo.Enabled = True
            PanelCuerpo.Enabled = True
        Else
            btnAnterior.Enabled = False
            btnSiguiente.Enabled = False
            btnPrimero.Enabled = False
            btnUltimo.Enabled = False
            PanelCuerpo.Enabled = False
        End If
        lblRegistro.Visible = False
        lblNumCltes.Visible = False
        If vContactoID <> 0 Then
            LeerRegistro()
        Else
            Puntero = 0
            CargarPuntero()
            btnPrimero.PerformClick()
        End If
        If Not vBuscadorVisible Then
            btnBuscar.Enabled = False
        Else
            btnBuscar.Enabled = True
        End If
        txt_Nombre.Focus()
        If vModal Then
            If Not Visible Then
                If Not frmModal Then
                    MyBase.Show()
                Else
                    ShowDialog()
                End If
            End If
        Else
            MyBase.Show()
        End If
        Resultado.ID = vContactoID
        Resultado.Tipo = vContactoTipo
        Return Resultado
    End Function

    Public Function AbrirFichaNew(ByRef vConID As Long, ByRef vConTipo As String, ByRef vModal As Boolean) As IDTipoContacto
        Dim Resultado As New NorviNor.CRM.DTO.IDTipoContacto

        Resultado = AbrirFichaNewContact(vConID, vConTipo, vModal)
        Return Resultado
    End Function


    ''' <summary>
    ''' funcion is passed through, so "MP" opens the card on the Personas tab.
    ''' </summary>
    Public Function AbrirFichaNotNew(ByRef vConID As Long, ByRef vConTipo As String, ByRef vModal As Boolean, Optional ByVal funcion As String = "") As IDTipoContacto
        Dim Resultado As New NorviNor.CRM.DTO.IDTipoContacto

        Resultado = AbrirFichaCompartido(vConID, vConTipo, vModal, funcion)
        Return Resultado
    End Function
    Private Sub CursorEspera()
        Me.Cursor = Cursors.WaitCursor
    End Sub
    Private Sub CursorDefecto()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns at once when vvvNHis is set, leaving the note and grid as they were.
    ''' </summary>
    Private Sub MostrarHistorico()

        If NorviNor.CRM.Definiciones.vvvNHis Then Exit Sub

        NotaHistorico.Text = ""
        ' GridH.Tag holds "." only while the grid is being rebound and is blanked at the end.
        GridH.Tag = "."
        GridH.DataSource = Nothing
        GridH.Refresh()
        ' CBool of the check state maps Unchecked (0) to False and both Checked (1) and
        ' Indeterminate (2) to True.
        GridH.DataSource = ObtenerHistoricoContactosFicha(vContactoID, vContactoTipo, CBool(chkPendientes.CheckState))
        ' Columns are hidden and formatted only when there are rows and a current row. With no
        ' rows the grid is emptied and hidden. With rows but no current row, visibility and
        ' formats are left untouched.
        If GridH.Rows.Count > 0 Then
            If Not IsNothing(GridH.CurrentRow) Then
                GridH.Visible = True
                GridH.Columns.Item("IDMail").Visible = False
                GridH.Columns.Item("ID").Visible = False
                GridH.Columns.Item("ColorEt").Visible = False
                GridH.Columns.Item("ColorPr").Visible = False
                GridH.Columns.Item("Cuestionario").Visible = False

                GridH.Columns.Item("Pedido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' "n0" shows thousands separators without decimals; "C2" below shows currency with
                ' two decimals in the current culture.
                GridH.Columns.Item("Pedido").DefaultCellStyle.Format = "n0"

                GridH.Columns.Item("Base").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                GridH.Columns.Item("Base").DefaultCellStyle.Format = "C2"
                GridH.Columns.Item("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                GridH.Columns.Item("Importe").DefaultCellStyle.Format = "C2"

            End If

        Else
            GridH.DataSource = Nothing
            GridH.Visible = False
        End If

        GridH.Tag = ""
    End Sub

    Private Sub MostrarVentas()
        ' The grid is hidden while its columns are configured and shown at the end. btnVerVenta is
        ' visible exactly when there are sales rows. Each named column must exist in the result,
        ' or Columns.Item throws.
        GridV.Tag = "."

        GridV.DataSource = DAOContactos.VentasXCliente(vContactoID, vContactoTipo)
        If GridV.Rows.Count > 0 Then
            btnVerVenta.Visible = True
            GridV.Visible = False
            GridV.Columns.Item("Campana").Visible = False
            GridV.Columns.Item("Provincia").Visible = False
            GridV.Columns.Item("Número").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridV.Columns.Item("Número").DefaultCellStyle.Format = "N0"
            GridV.Columns.Item("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridV.Columns.Item("Importe").DefaultCellStyle.Format = "C2"
            GridV.Visible = True
        Else
            GridV.Visible = False
            btnVerVenta.Visible = False
        End If
        GridV.Tag = ""
    End Sub

    Private Sub NuevoRegistro()
        Dim rw As New DataTable
        lblIDClte.Text = ""
        ' The new ID is max(ID)+1, so a maximum of 41 gives 42.
        Dim sql As String = "select max(ID) as NCli from " & vTabla
        Dim vCodigoOfCliente As String
        ' An aggregate without GROUP BY returns one row even on an empty table, so a NULL maximum
        ' goes through NoNulosN. The fallback to 1 applies only if no row comes back.
        rw = ObtenerDatos(sql)
        If rw.Rows.Count > 0 Then
            ' DataColumnCollection falls back to a case-insensitive match, so "NCLI" finds the
            ' "NCli" alias.
            vContactoID = NoNulosN(rw.Rows(0).Item("NCLI")) + 1
        Else
            vContactoID = 1
        End If
        rw.Dispose()

        ' UCase makes the table check case-insensitive. Only the Clientes table gets a generated
        ' code; other tables store an empty Codigo.
        If UCase(vTabla) = "CLIENTES" Then
            vCodigoOfCliente = DAOContactos.GetNewCodigoCliente
        Else
            vCodigoOfCliente = ""
        End If

        ' Single quotes in the user name and code are doubled before being embedded. The Alta date
        ' comes from the database server's getdate().
        sql = "INSERT INTO " & vTabla & " (ID,Alta,Colaborador,Codigo) Values (" & fsqEntero(vContactoID) & ",getdate(),'" & Replace(vvvUsu, "'", "''") & "','" & Replace(vCodigoOfCliente, "'", "''") & "')"


        ' A result of 0 from EjecutaBD is treated as failure and shows message e001. Otherwise the
        ' new ID is published and the record reloaded. DoEvents processes pending window messages
        ' before focus moves to the name box.
        If EjecutaBD(sql, False) = 0 Then
            MsgBox(LeeMSG("e001"))
        Else
            ContactoID = vContactoID
            LeerRegistro()
            Application.DoEvents()
            txt_Nombre.Focus()
        End If
    End Sub

End Class
