' Loads and saves one contact record in this form. AbrirFicha reads up to four category captions
' from Configuracion, stores the requested ID and type in the shared fields vContactoID and
' vContactoTipo, and prepares the table. It then either opens that single record or moves to the
' first record through the pointer list, and shows the form. NuevoRegistro inserts a row with the
' next free ID and moves to the last pointer row. GrabarRegistro writes every field back with one
' UPDATE keyed by vContactoID. The grid methods refill history, sales and bank accounts for the
' current contact.
Imports System.Data.SqlClient
Imports NorviNor

Partial Public Class frmFicha1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result is built from the shared fields after navigation, a new record or a closed
    ''' dialog, so with vConID = 0 it returns whichever record ended up current, not the input.
    ''' </summary>
    Public Function AbrirFicha(ByRef vConID As Long, ByRef vConTipo As String, ByRef vModal As Boolean) As CRM.DTO.IDTipoContacto
        CargarCombos()
        Dim sql As String

        ' ********* Traer las Categorias ***********
        sql = "select Categoria1, Categoria2, Categoria3, Categoria4 from Configuracion where id=1"
        ' Only the row with id=1 is read. If it is missing, all four captions become empty and the
        ' category buttons below keep their designer text.
        Dim rsD As DataTable = ObtenerDatos(sql)
        If rsD.Rows.Count > 0 Then
            vvvCat1 = NoNulos(rsD.Rows(0)("Categoria1"))
            vvvCat2 = NoNulos(rsD.Rows(0)("Categoria2"))
            vvvCat3 = NoNulos(rsD.Rows(0)("Categoria3"))
            vvvCat4 = NoNulos(rsD.Rows(0)("Categoria4"))
        Else
            vvvCat1 = ""
            vvvCat2 = ""
            vvvCat3 = ""
            vvvCat4 = ""
        End If
        rsD.Dispose()

        ' The methods in this file read vContactoID and vContactoTipo, not the arguments, so these
        ' must be set before PreparaTabla and any loading.
        vContactoID = vConID
        vContactoTipo = vConTipo

        ' Preparo tabla
        PreparaTabla()

        ' A nonzero ID pins the form to that one record by hiding the record bar and disabling all
        ' four navigation buttons. Zero resets Puntero, reloads the pointer list and clicks
        ' btnPrimero instead.
        If vContactoID <> 0 Then
            ' Voy al registro
            LeerRegistro()

            'n Blanquear la barra de registros
            lblRegistro.Visible = False
            lblNumCltes.Visible = False
            btnAnterior.Enabled = False
            btnSiguiente.Enabled = False
            btnPrimero.Enabled = False
            btnUltimo.Enabled = False

        Else
            Puntero = 0
            CargarPuntero()
            'n Accedo al primer cliente
            btnPrimero.PerformClick()
        End If

        If vBuscadorVisible = False Then btnBuscar.Enabled = False
        'n Crear contacto nuevo
        If vCrearNuevo = True Then
            ' Tag is set to "." just before the click that starts a new contact.
            Me.Tag = "."
            btnNuevo.PerformClick()
        End If

        ' ******* Categorizaciones **********
        If vvvCat1 <> "" Then btnActividad.Text = vvvCat1
        If vvvCat2 <> "" Then btnRelacion.Text = vvvCat2
        If vvvCat3 <> "" Then btnTipoClte.Text = vvvCat3
        If vvvCat4 <> "" Then btnZona.Text = vvvCat4

        txt_Nombre.Focus()
        ' A non-modal call always uses Show. A modal call does nothing if the form is already
        ' visible; otherwise it uses ShowDialog only when frmModal is true. ShowDialog blocks, so
        ' the returned ID is the record current when the form closed.
        If vModal = False Then
            Me.Show()
        Else
            If Me.Visible = False Then
                If frmModal = False Then
                    Me.Show()
                Else
                    Me.ShowDialog()
                End If
            End If
        End If

        ' *********  Preparar el valor de respuesta ********
        Dim vResp As New CRM.DTO.IDTipoContacto
        vResp.ID = vContactoID
        vResp.Tipo = vContactoTipo
        Return vResp
    End Function

    Private Sub CursorEspera()
        Cursor = Cursors.WaitCursor
    End Sub

    Private Sub CursorDefecto()
        Cursor = Cursors.Default
    End Sub

    Private Function TextoSQL(ByVal vValor As Object) As String
        ' Concatenating with "" turns Nothing into an empty string, and doubled quotes keep values
        ' intact: O'Brien becomes 'O''Brien', and an unselected combo becomes ''.
        Return "'" & Replace("" & vValor, "'", "''") & "'"
    End Function

    Private Sub MostrarHistorico()
        ' The note is cleared and the grid unbound first, so a contact with no history never shows
        ' the previous contact's rows. GridH.Tag holds "." only while the grid is being rebound.
        NotaHistorico.Text = ""
        GridH.Tag = "."
        GridH.DataSource = Nothing
        GridH.Refresh()
        GridH.DataSource = modAccesoDatos.ObtenerHistoricoContactosFicha(vContactoID, vContactoTipo, False)
        ' Columns are hidden only when rows came back; an empty result unbinds and hides the grid
        ' instead.
        If GridH.Rows.Count > 0 Then
            GridH.Visible = True
            GridH.Columns("IDMail").Visible = False
            GridH.Columns("ID").Visible = False
            GridH.Columns("Cuestionario").Visible = False
            GridH.Columns("Base").Visible = False
        Else
            GridH.DataSource = Nothing
            GridH.Visible = False
        End If
        GridH.Tag = ""
    End Sub

    Private Sub MostrarVentas()
        GridV.Tag = "."
        ' GridV.Tag holds "." during the rebind, as with GridH. Número is shown as a whole number
        ' with group separators and Importe as two-decimal currency in the current culture; the
        ' view button follows the grid's visibility.
        GridV.DataSource = CRM.DAO.DAOContactos.VentasXCliente(vContactoID, vContactoTipo)
        If GridV.Rows.Count > 0 Then
            btnVerVenta.Visible = True
            GridV.Visible = True
            GridV.Columns("Número").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridV.Columns("Número").DefaultCellStyle.Format = "N0"
            GridV.Columns("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridV.Columns("Importe").DefaultCellStyle.Format = "C2"
        Else
            GridV.Visible = False
            btnVerVenta.Visible = False
        End If
        GridV.Tag = ""
    End Sub

    Private Sub NuevoRegistro()
        Dim rsC As New DataTable
        ' The previous ID and label text are kept so a failed insert can put the form back on the
        ' record that was open.
        Dim vIDPrevio = vContactoID
        Dim vTextoIDPrevio = lblIDClte.Text
        lblIDClte.Text = ""
        ' The next ID is max(ID)+1, so a maximum of 57 gives 58. An aggregate over an empty table
        ' still returns one row with a NULL maximum, so the Else branch runs only when no row
        ' comes back at all.
        Dim sql = "select max(ID) as NCli from " & vTabla
        rsC = ObtenerDatos(sql)
        If rsC.Rows.Count > 0 Then
            vContactoID = NoNulosN(rsC.Rows(0)("NCLI")) + 1
        Else
            vContactoID = 1
        End If
        rsC.Dispose()

        'n Escribir registro
        sql = "INSERT INTO " & vTabla & " (ID,Alta) Values (" & fsqEntero(vContactoID) & "," & FecSql(Date.Now) & ")"
        ' A zero result shows message e001 and keeps the record that was open before.
        If EjecutaBD(sql, False) = 0 Then
            MsgBox(LeeMSG("e001"))
            vContactoID = vIDPrevio
            lblIDClte.Text = vTextoIDPrevio
            Exit Sub
        End If

        'n Recargar puntero
        CargarPuntero()

        'n Situar el puntero al final y mostrar valores
        Application.DoEvents()
        ' The form moves to the last row of the reloaded rcPuntero and takes its ID from that row
        ' rather than from the inserted value.
        Puntero = rcPuntero.Rows.Count - 1
        vContactoID = NoNulosN(rcPuntero.Rows(Puntero)("ID"))
        MostrarPosicion()
        txt_Nombre.Focus()
    End Sub

    Private Sub GrabarRegistro()
        ' No write happens while SWCargando is set, or when no positive ID is current.
        If SWCargando = True Then Exit Sub
        If Val(vContactoID) <= 0 Then Exit Sub

        'n Datos
        Dim sql As String
        sql = "UPDATE " & vTabla & " SET "
        ' CIF, CP, both phones and fax are quoted inline with Replace. Other text goes through
        ' preTexto, dates through FecSql, integers through fsqEntero and amounts through numSql.
        sql = sql & "CIF='" & Replace(txt_CIF.Text, "'", "''") & "',"
        sql = sql & "Nombre=" & preTexto(txt_Nombre.Text) & ","
        sql = sql & "Tratamiento=" & preTexto(txtTratamiento.Text) & ","
        sql = sql & "NombrePropio=" & preTexto(txtNombrePropio.Text) & ","
        sql = sql & "Codigo=" & preTexto(txtNemonico.Text) & ","
        sql = sql & "Descripcion=" & preTexto(txtAbreviado.Text) & ","
        sql = sql & "Direccion=" & preTexto(txt_Direccion.Text) & ","
        sql = sql & "DireccionL1=" & preTexto(txt_Direccion1.Text) & ","
        sql = sql & "Poblacion=" & preTexto(txt_Poblacion.Text) & ","
        sql = sql & "CP='" & Replace(txt_CPostal.Text, "'", "''") & "',"
        sql = sql & "Provincia=" & preTexto(txt_Provincia.Text) & ","
        sql = sql & "Email=" & preTexto(txt_Email.Text) & ","
        sql = sql & "Desde=" & preTexto(Desde.Text) & ","
        sql = sql & "Hasta=" & preTexto(Hasta.Text) & ","
        ' vCo stands in for the separating comma after these assignments. Each assignment except
        ' the last must end with a separator, or the statement is malformed.
        sql = sql & "Web=" & preTexto(txtWeb.Text) & vCo
        sql = sql & "Facebook=" & preTexto(txtFacebook.Text) & vCo
        sql = sql & "Twitter=" & preTexto(txttwitter.Text) & vCo
        sql = sql & "Skype=" & preTexto(txtSkype.Text) & vCo
        sql = sql & "Talk=" & preTexto(txtTalk.Text) & vCo
        sql = sql & "Tarjeta=" & preTexto(txtTarjeta.Text) & vCo
        sql = sql & "Validez=" & preTexto(txtValidez.Text) & vCo
        ' Sexo and TipoID are taken from label Tags, and combo SelectedValues from the combos, all
        ' through TextoSQL. Nothing selected is therefore written as an empty string, not NULL.
        sql = sql & "TipoID=" & TextoSQL(lblTipoID.Tag) & ","
        sql = sql & "Alta=" & FecSql(Alta.Text) & ","
        sql = sql & "Nacimiento=" & FecSql(Nacimiento.Text) & ","
        sql = sql & "FechaC=" & FecSql(FechaC.Text) & ","
        sql = sql & "FechaM=" & FecSql(FechaM.Text) & ","
        sql = sql & "Saldo=" & fsqEntero(Saldo.Text) & ","
        sql = sql & "Edad=" & fsqEntero(Edad.Text) & ","
        sql = sql & "Edada=" & fsqEntero(EdadA.Text) & ","
        sql = sql & "Sexo=" & TextoSQL(lblSexo.Tag) & ","
        sql = sql & "ECivil=" & TextoSQL(cboEC.SelectedValue) & ","
        sql = sql & "Telefono1='" & Replace(txt_Telefono.Text, "'", "''") & "',"
        sql = sql & "Telefono2='" & Replace(txt_Telefono1.Text, "'", "''") & "',"
        sql = sql & "Movil=" & preTexto(txtMovil.Text) & vCo
        sql = sql & "Fax='" & Replace(txtFax.Text, "'", "''") & "',"
        sql = sql & "Nota=" & preTexto(Nota.Text) & ","
        sql = sql & "Adeudo=" & preTexto(cboMandato.Text) & ","
        sql = sql & "FecMandato=" & FecSql(FechaMandato.Text) & ","
        sql = sql & "Deudor=" & preTexto(txtDeudor.Text) & ","
        sql = sql & "FMandato=" & preTexto(txtFirmaMandato.Text) & ","
        sql = sql & "DatosAno=" & fsqEntero(DatosAno.Text) & ","
        sql = sql & "Empleados=" & fsqEntero(Empleados.Text) & ","
        sql = sql & "Facturacion=" & numSql(Facturacion.Text) & ","
        sql = sql & "Capital=" & numSql(Capital.Text) & ","
        sql = sql & "Ebitda=" & numSql(Ebitda.Text) & ","
        sql = sql & "Resultado=" & numSql(Resultado.Text) & ","
        sql = sql & "PatrimonioNeto=" & numSql(Patrimonio.Text) & ","
        sql = sql & "VA=" & numSql(ValorA.Text) & ","
        sql = sql & "Alias=" & preTexto(txtAlias.Text) & ","
        sql = sql & "Contacto=" & preTexto(txtContacto.Text) & ","
        sql = sql & "ContactoTel1=" & preTexto(txtTel1C.Text) & ","
        sql = sql & "ContactoTel2=" & preTexto(txtTel2C.Text) & ","
        sql = sql & "ContactoExt=" & preTexto(txtExtC.Text) & ","
        sql = sql & "ContactoMovil=" & preTexto(txtMovilC.Text) & ","
        sql = sql & "ContactoEMail=" & preTexto(txtMailC.Text) & ","
        sql = sql & "ContactoCargo=" & TextoSQL(cboCargo.SelectedValue) & ","
        sql = sql & "Pais=" & TextoSQL(cboPais.SelectedValue) & ","
        ' These two combo values go through preTexto, not TextoSQL like the other combos.
        sql = sql & "CarneC=" & preTexto(cboTipoCC.SelectedValue) & ","
        sql = sql & "CarneM=" & preTexto(cboTipoCM.SelectedValue) & ","
        sql = sql & "Actividad=" & TextoSQL(cboActividad.SelectedValue) & ","
        sql = sql & "Origen=" & TextoSQL(cboRelacion.SelectedValue) & ","
        sql = sql & "Zona=" & TextoSQL(cboZona.SelectedValue) & ","
        sql = sql & "FP=" & TextoSQL(cboFP.SelectedValue) & ","
        sql = sql & "TipoClte=" & TextoSQL(cboTclte.SelectedValue) & ","
        sql = sql & "Tipo=" & TextoSQL(cboTipo1.SelectedValue) & ","
        sql = sql & "TipoVia=" & TextoSQL(CboTipoVia.SelectedValue) & ","
        sql = sql & "Colaborador=" & TextoSQL(cboColaboradores.SelectedValue) & ","
        sql = sql & "CNAE=" & TextoSQL(cboCNAE.SelectedValue) & ","
        sql = sql & "SPS=" & TextoSQL(cboSIC.SelectedValue) & ","
        ' CheckState is stored as an integer: Unchecked 0, Checked 1, Indeterminate 2.
        sql = sql & "AceptaFax=" & CInt(chkFax.CheckState) & ", "
        sql = sql & "Robinson=" & CInt(chkRobinson.CheckState) & ", "
        sql = sql & "LOPD=" & CInt(chkLOPD.CheckState) & ", "
        sql = sql & "SMS=" & CInt(chkSMS.CheckState) & ", "
        sql = sql & "Correspondencia=" & CInt(chkCorreo.CheckState) & ", "
        ' The last assignment has no trailing comma, because WHERE follows.
        sql = sql & "Emails=" & CInt(chkEmails.CheckState) & " "
        sql = sql & " WHERE ID=" & NoNulos(vContactoID)

        ' A result of zero from EjecutaBD reports code A5U through errUpdate. The form's values
        ' stay as they are.
        If EjecutaBD(sql, False) = 0 Then errUpdate("A5U")

    End Sub

    Private Sub CargarCuentas()
        ' The query filters on ContactoID, not vContactoID, and any non-positive value is turned
        ' into 0 first.
        If Not ContactoID > 0 Then ContactoID = 0
        Dim sql = "SELECT "
        sql = sql & " Entidades.Nombre as NEntidad, "
        sql = sql & " ClientesCtas.IBAN1, "
        sql = sql & " ClientesCtas.IBAN2, "
        sql = sql & " ClientesCtas.IBAN3, "
        sql = sql & " ClientesCtas.IBAN4, "
        sql = sql & " ClientesCtas.IBAN5, "
        sql = sql & " ClientesCtas.IBAN6, "
        sql = sql & " ClientesCtas.ID, "
        sql = sql & " ClientesCtas.Activa, "
        sql = sql & " ClientesCtas.Cliente "
        sql = sql & "  from ClientesCtas "
        ' The left join on IBAN2 = Entidades.Codigo keeps accounts whose bank code has no matching
        ' entity; their NEntidad comes back NULL.
        sql = sql & "  left join Entidades "
        sql = sql & " on ClientesCtas.IBAN2=Entidades.Codigo "
        sql = sql & " where Cliente = " & fsqEntero(ContactoID)
        sql = sql & " order by ClientesCtas.ID "
        GridC.DataSource = ObtenerDatos(sql)
        ' With no accounts, btnBuevaC is clicked and the grid is hidden; otherwise the grid is
        ' shown in account ID order.
        If GridC.RowCount <= 0 Then
            btnBuevaC.PerformClick()
            GridC.Visible = False
        Else
            GridC.Visible = True
        End If
    End Sub

End Class
