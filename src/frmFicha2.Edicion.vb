' Edits one contact record from the table named in vTabla. Combo boxes are filled through Base,
' and the text fields share handlers that colour them on focus, move focus on Enter and Up, and
' can save the record when focus leaves a field. Saving and deleting both log a pipe-separated
' snapshot of the stored row before the row is written or deleted. Navigation and search set
' ContactoID and then reload the record through LeerRegistro. The duplicate tax-ID check can
' replace the record being edited with an existing one that has the same CIF.
Imports System.Data.SqlClient
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO
Imports NorviNor
Imports NorviNor.CRM.Mantenimientos
Imports NorviNor.CRM.Contactos
Partial Public Class frmFicha2
    Inherits Form

    ''' <summary>
    ''' Each of these loaders only hands its target combo boxes to the Base method with the same
    ''' name, so the lookup contents and their bound values are decided there.
    ''' </summary>
    Private Sub CargarTiposCarnet()
        ' The same tax-ID type list is loaded into two combo boxes at once.
        Base.CargarTiposCarnet(cboTipoCC, cboTipoCM)
    End Sub

    Private Sub CargarCargos()
        Base.CargarCargos(cboCargo, cboCargoC)
    End Sub

    Private Sub CargarTiposT()
        Base.CargarTiposT(cboTratamientoC)
    End Sub

    Private Sub CargarCNAE()
        Base.CargarCNAE(cboCNAE)
    End Sub

    Private Sub CargarSPS()
        Base.CargarSPS(cboSIC)
    End Sub

    Private Sub CargarTCltes()
        Base.CargarTCltes(cboTclte)
    End Sub

    Private Sub CargarZonas()
        Base.CargarZonas(cboZona)
    End Sub

    Private Sub CargarMotivos()
        Base.CargarMotivos(cboMotivoBloq)
    End Sub
    Private Sub CargarFP()
        Base.CargarFP(cboFP)
    End Sub
    Private Sub CargarTiposMandatos()
        Base.CargarTiposMandatos(cboMandato)
    End Sub
    ''' <summary>
    ''' Normalises decimal separators to a comma before saving. The two discount fields only convert
    ''' the middle dot "·", while numPortes converts ".". For example, "12.5" becomes "12,5" in
    ''' numPortes but is left unchanged in numDTOESP.
    ''' </summary>
    Private Sub ValidarNumericos()
        numDTOESP.Text = Replace(numDTOESP.Text, "·", ",")
        numDTOPP.Text = Replace(numDTOPP.Text, "·", ",")
        numPortes.Text = Replace(numPortes.Text, ".", ",")
    End Sub
    Private Sub lblIDClte_TextChanged(sender As Object, e As EventArgs) Handles lblIDClte.TextChanged

    End Sub

    ''' <summary>
    ''' Save path: normalise numbers, validate the holiday range, log the stored row, then write.
    ''' Any failed check exits before the log or the save happens.
    ''' </summary>
    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        ValidarNumericos()

        ' The range is checked only when both texts parse as dates, so an empty or partial range
        ' skips both checks and is saved as typed.
        If (IsDate(FecVacDesde.Text) And IsDate(FecVacHasta.Text)) Then
            If CDate(FecVacHasta.Text) < CDate(FecVacDesde.Text) Then
                Avisos.Exclamacion("Fechas de vacaciones incorrectas", Application.ProductName & " (Contactos)")
                FecVacDesde.Focus()
                Exit Sub
            End If
            ' Only the start date is compared with today. A range from yesterday to next week is
            ' rejected, even though its end is still in the future.
            If CDate(FecVacDesde.Text).Date < Now.Date Then
                Avisos.Exclamacion("Fechas de vacaciones ya pasadas", Application.ProductName & " (Contactos)")
                FecVacDesde.Focus()
                Exit Sub
            End If
        End If
        Application.DoEvents()

        ' GrabaAuditoriaCltes reads the row from the database, so it must run before
        ' GrabarRegistro for the log to hold the values as they were before this save.
        GrabarLog("CONTACTOS" & ": " & "MODIFICAR [" & vTabla & "]", "Datos Antes", GrabaAuditoriaCltes())
        GrabarRegistro()
    End Sub
    ''' <summary>
    ''' Double-clicking the address opens the road-type maintenance, and whatever value it returns
    ''' becomes the selection in CboTipoVia.
    ''' </summary>
    Private Sub txt_Direccion_DoubleClick(sender As Object, e As EventArgs) Handles txt_Direccion.DoubleClick
        Dim myMantenimiento As New clsMantenimientos
        CboTipoVia.SelectedValue = myMantenimiento.Mantenimiento("TiposVia", vvvAplicacion)
        Application.DoEvents()
        txt_Direccion.Focus()
    End Sub
    ''' <summary>
    ''' Shared by most text fields. It marks the field as being edited by painting it vvvColorF,
    ''' which txt_CPostal_TextChanged relies on, and selects all the text so typing replaces it.
    ''' Sender is used late-bound.
    ''' </summary>
    Private Sub txt_GotFocus(sender As Object, e As EventArgs) Handles txt_Nombre.GotFocus, txt_Direccion.GotFocus, txt_Poblacion.GotFocus, txt_Provincia.GotFocus, txt_Email.GotFocus, txt_Telefono.GotFocus _
        , txt_Direccion1.GotFocus, txtTalk.GotFocus, txtSkype.GotFocus, txttwitter.GotFocus, txtFacebook.GotFocus, txtWeb.GotFocus, txtFax.GotFocus, txtMovil.GotFocus _
        , txt_Telefono1.GotFocus, txt_CPostal.GotFocus, txtIBAN1.GotFocus, txtIBAN2.GotFocus, txtIBAN3.GotFocus, txtIBAN4.GotFocus, txtIBAN5.GotFocus, txtAlias.GotFocus, txt_CIF.GotFocus _
        , txtTarjeta.GotFocus, txtContacto.GotFocus, txtAbreviado.GotFocus, txtNombrePropio.GotFocus, txtNemonico.GotFocus, txtTratamiento.GotFocus

        sender.backcolor = vvvColorF
        sender.selectall()

    End Sub
    ''' <summary>
    ''' The note field puts the caret at the end of its text instead of selecting everything, so new
    ''' text is appended. When the note is empty, the caret goes to the start.
    ''' </summary>
    Private Sub txtNota_gotfocus(sender As Object, e As EventArgs) Handles Nota.GotFocus

        If Len(sender.text) > 0 Then
            sender.SelectionStart = Len(sender.text) + 1
            sender.selectionLength = 1
        Else
            sender.SelectionStart = 0
            sender.selectionLength = 1
        End If
    End Sub
    Private Sub txt_Provincia_HideSelectionChanged(sender As Object, e As EventArgs) Handles txt_Provincia.HideSelectionChanged

    End Sub
    ''' <summary>
    ''' Gives the form a fixed keyboard path: Enter moves forward and Up moves to a chosen
    ''' predecessor. A field with no case in either list keeps the focus, and keys other than Enter
    ''' and Up are ignored.
    ''' </summary>
    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Nombre.KeyDown, txt_Direccion.KeyDown, txt_Poblacion.KeyDown, txt_Provincia.KeyDown, txt_Email.KeyDown, txt_Telefono.KeyDown _
        , txt_Direccion1.KeyDown, txtTalk.KeyDown, txtSkype.KeyDown, txttwitter.KeyDown, txtFacebook.KeyDown, txtWeb.KeyDown, txtFax.KeyDown, txtMovil.KeyDown _
        , txt_Telefono1.KeyDown, txt_CPostal.KeyDown, txtIBAN1.KeyDown, txtIBAN2.KeyDown, txtIBAN3.KeyDown, txtIBAN4.KeyDown, txtIBAN5.KeyDown, txtAlias.KeyDown _
        , txt_CIF.KeyDown, txtTarjeta.KeyDown, txtContacto.KeyDown, txtAbreviado.KeyDown, txtIBAN6.KeyDown, txtNombrePropio.KeyDown, txtNemonico.KeyDown, txtTratamiento.KeyDown
        Dim myObj As String

        Select Case e.KeyCode
            Case Keys.Enter
                myObj = CType(sender, TextBox).Name

                ' The forward order is not simply the reverse of the Up order. For example, Enter
                ' on txt_CIF goes to Desde, while Up from txt_Direccion comes back to txt_CIF.
                Select Case myObj
                    Case txt_CIF.Name
                        Desde.Focus()
                    Case txt_Nombre.Name
                        txtAlias.Focus()
                    Case txtAlias.Name
                        txtContacto.Focus()
                    Case txt_Direccion.Name
                        txt_Direccion1.Focus()
                    Case txt_Direccion1.Name
                        txt_CPostal.Focus()
                    Case txt_CPostal.Name
                        txt_Poblacion.Focus()
                    ' The province field branches: it goes to txtEmailD when that field is
                    ' visible, otherwise it wraps back to the first address line.
                    Case txt_Provincia.Name
                        If txtEmailD.Visible Then
                            txtEmailD.Focus()
                        Else
                            txt_Direccion.Focus()
                        End If

                    Case txt_Poblacion.Name
                        txt_Provincia.Focus()
                    Case txt_Email.Name
                        txtWeb.Focus()
                    Case txt_Telefono.Name
                        txt_Telefono1.Focus()
                    Case txt_Telefono1.Name
                        txtMovil.Focus()
                    Case txtMovil.Name
                        txtFax.Focus()
                    Case txtFax.Name
                        txt_CIF.Focus()
                    Case txtWeb.Name
                        txtFacebook.Focus()
                    Case txtFacebook.Name
                        txttwitter.Focus()
                    Case txttwitter.Name
                        txtSkype.Focus()
                    Case txtSkype.Name
                        txtTalk.Focus()
                    Case txtTalk.Name
                        txt_Nombre.Focus()
                    Case txtIBAN1.Name
                        txtIBAN2.Focus()
                    Case txtIBAN3.Name
                        txtIBAN4.Focus()
                    Case txtIBAN4.Name
                        txtIBAN5.Focus()
                    Case txtIBAN5.Name
                        txtIBAN6.Focus()
                    ' The last IBAN part passes focus to the save button, so pressing Enter
                    ' through all six parts ends on btnGrabarC1.
                    Case txtIBAN6.Name
                        btnGrabarC1.Select()
                    Case txtIBAN2.Name
                        txtIBAN3.Focus()
                    Case txtTarjeta.Name
                        txtValidez.Focus()
                    Case txtContacto.Name
                        txtTratamiento.Focus()
                    Case txtNemonico.Name
                        txtAbreviado.Focus()
                    Case txtTratamiento.Name
                        txtNombrePropio.Focus()
                    Case txtNombrePropio.Name
                        txt_Telefono.Focus()
                End Select

            Case Keys.Up
                myObj = CType(sender, TextBox).Name

                Select Case myObj
                    Case txtAbreviado.Name
                        txtNemonico.Focus()
                    Case txtTarjeta.Name
                        cboFP.Focus()
                    Case txt_CIF.Name
                        txt_Poblacion.Focus()
                    Case txtAlias.Name
                        txt_Nombre.Focus()
                    Case txt_Direccion.Name
                        txt_CIF.Focus()
                    Case txt_Direccion1.Name
                        txt_Direccion.Focus()
                    Case txt_CPostal.Name
                        txt_Direccion1.Focus()
                    Case txt_Provincia.Name
                        txt_CPostal.Focus()
                    Case txt_Poblacion.Name
                        txt_Provincia.Focus()
                    Case txt_Email.Name
                        txtFax.Focus()
                    Case txt_Telefono.Name
                        txtContacto.Focus()
                    Case txtWeb.Name
                        txt_Email.Focus()
                    Case txt_Telefono1.Name
                        txt_Telefono.Focus()
                    Case txtFax.Name
                        txt_Telefono.Focus()
                    Case txtTalk.Name
                        txtSkype.Focus()
                    Case txtSkype.Name
                        txttwitter.Focus()
                    Case txttwitter.Name
                        txtFacebook.Focus()
                    Case txtFacebook.Name
                        txtWeb.Focus()
                    Case txtIBAN2.Name
                        txtIBAN1.Focus()
                    Case txtIBAN3.Name
                        txtIBAN2.Focus()
                    Case txtIBAN4.Name
                        txtIBAN3.Focus()
                    Case txtIBAN5.Name
                        txtIBAN4.Focus()
                    Case txtIBAN6.Name
                        txtIBAN5.Focus()
                    Case txtContacto.Name
                        txt_Nombre.Focus()
                    Case txtTratamiento.Name
                        txt_Nombre.Focus()
                    Case txtNombrePropio.Name
                        txtTratamiento.Focus()

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Undoes the focus colouring. When automatic saving is on, it writes the record on every field
    ''' exit, and on leaving the CIF field it runs the duplicate lookup and the format check.
    ''' </summary>
    Private Sub txt_LostFocus(sender As Object, e As EventArgs) Handles txt_Nombre.LostFocus, txt_Direccion.LostFocus, txt_Poblacion.LostFocus, txt_Provincia.LostFocus, txt_Email.LostFocus, txt_Telefono.LostFocus _
        , txt_Direccion1.LostFocus, txtTalk.LostFocus, txtSkype.LostFocus, txttwitter.LostFocus, txtFacebook.LostFocus, txtWeb.LostFocus, txtFax.LostFocus, txtMovil.LostFocus _
        , txt_Telefono1.LostFocus, txt_CPostal.LostFocus, txtIBAN1.LostFocus, txtIBAN2.LostFocus, txtIBAN3.LostFocus, txtIBAN4.LostFocus, txtIBAN5.LostFocus _
        , txt_CIF.LostFocus, txtTarjeta.LostFocus, txtContacto.LostFocus, txtAbreviado.LostFocus, txtNombrePropio.LostFocus, txtNemonico.LostFocus, txtTratamiento.LostFocus
        ' While the form is hidden, nothing runs, so no recolouring, save or CIF check happens.
        If Me.Visible = False Then Exit Sub

        sender.backcolor = vvvColorE
        ' The automatic save happens before the CIF check, so the current record is already
        ' written when subExisteCIF may offer to delete it.
        If vvvAAutomatica Then GrabarRegistro()
        If sender.NAME = txt_CIF.Name Then
            If vvvAccionesVerifyCIF Then
                ' The duplicate lookup runs only when the option is enabled and the field is not
                ' empty. ValidateTextBoxCIForNIF runs regardless.
                If txt_CIF.Text.Length > 0 Then subExisteCIF(txt_CIF.Text)
            End If
            ValidateTextBoxCIForNIF(txt_CIF)
        End If

    End Sub
    ''' <summary>
    ''' Looks for another row in vTabla with the same CIF. Cliente keeps the sentinel "X" unless a
    ''' row is found whose positive ID differs from vContactoID, and only the first matching row is
    ''' considered. If the user accepts, the current record is deleted and the found one is loaded
    ''' in its place. For example, while editing ID 120, a match on ID 45 plus Yes deletes 120, sets
    ''' vContactoID to 45 and shows record 45.
    ''' </summary>
    Private Sub subExisteCIF(ByRef _Cif As String)
        Dim _IDC As Long
        Dim sqlSelect As String
        Dim dt As DataTable
        Dim Cliente As String
        Dim Contacto As String
        Contacto = ""
        Cliente = "X"
        '   Verificar si ya existe el cif
        sqlSelect = "SELECT ID,Nombre from " & vTabla & " where CIF=" & preTexto(_Cif)
        dt = ObtenerDatos(sqlSelect)

        If dt.Rows.Count > 0 Then
            _IDC = NoNulosN(dt.Rows(0).Item("ID"))
            Contacto = NoNulos(dt.Rows(0).Item("Nombre"))
            If _IDC > 0 Then
                If _IDC <> vContactoID Then
                    Cliente = vContactoTipo
                End If

            End If
        End If
        dt.Dispose()

        ' A match on the record being edited, or a row with ID 0, leaves the sentinel in place, so
        ' no prompt is shown.
        If Cliente <> "X" Then
            Dim _ans As Microsoft.VisualBasic.MsgBoxResult

            _ans = MsgBox("Ya existe el " & lblTipoID.Text & " con el nombre [" & Contacto & "] ,¿Quiere utilizar los datos existentes ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "ATENCIÓN:" & lblTipoID.Text & " YA EXISTE")
            ' 6 is the value of MsgBoxResult.Yes.
            If _ans = 6 Then
                ' The delete uses vContactoID before it is reassigned, so it removes the record
                ' being edited, not the one that was found.
                sqlSelect = "delete " & vTabla & " where id=" & vContactoID.ToString
                Call EjecutaBD(sqlSelect)

                vContactoID = _IDC
                LeerRegistro()
                MostrarPestanas()
            End If

        End If

    End Sub

    ''' <summary>
    ''' When Tag is ".", the form is only hidden, with DialogResult OK, so the instance stays alive
    ''' for the code that showed it. Otherwise it is closed.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        If Me.Tag = "." Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        Else
            Me.Close()

        End If
    End Sub
    ''' <summary>
    ''' The body panel is enabled before NuevoRegistro, as it is in every navigation handler.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        PanelCuerpo.Enabled = True
        Call NuevoRegistro()
    End Sub
    ''' <summary>
    ''' Builds the audit text for the row with ContactoID, as "|Column:value|Column:value|". For
    ''' example, ID 7, Nombre "Ana" and a null Baja give "|ID:7|Nombre:Ana|Baja:null|". No row gives
    ''' an empty string. Cadena is reset at the start of each row, so only the last row would
    ''' survive if several matched.
    ''' </summary>
    Private Function GrabaAuditoriaCltes() As String
        Dim Cadena As String
        Dim dt As New DataTable
        Const SEP = "|"
        Cadena = ""
        dt = ObtenerDatos("select * from " & vTabla & " WHERE ID=" & ContactoID.ToString)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Cadena = SEP
                For j As Integer = 0 To dt.Columns.Count - 1
                    'auditoria
                    Cadena = Cadena & dt.Rows(i).Table.Columns(j).ColumnName & ":"
                    Debug.Print(dt.Rows(i).Item(j).GetType.ToString)
                    ' The value is formatted by its runtime type name. DBNull is written as the
                    ' word null rather than as an empty text, so a null column can be told apart
                    ' from an empty string in the log.
                    Select Case dt.Rows(i).Item(j).GetType.ToString
                        Case "System.Int32"
                            Cadena = Cadena & NoNulosN(dt.Rows(i).Item(j)).ToString

                        Case "System.Boolean"
                            Cadena = Cadena & NoNulosBool(dt.Rows(i).Item(j)).ToString

                        Case "System.DBNull"
                            Cadena = Cadena & "null"

                        Case "System.String"
                            Cadena = Cadena & NoNulos(dt.Rows(i).Item(j)).ToString

                        Case Else
                            Cadena = Cadena & NoNulos(dt.Rows(i).Item(j)).ToString
                    End Select
                    Cadena = Cadena & SEP
                Next

            Next
        End If
        Return Cadena

    End Function

    ''' <summary>
    ''' Counts the Acciones rows that belong to this contact type and ID. Any count above zero means
    ''' the record has activity and must not be deleted.
    ''' </summary>
    Private Function HayMovimientos() As Boolean
        Dim cod As Long
        Dim dt As New DataTable
        Dim Cadena As String
        cod = 0
        Cadena = "select count(id) as n from Acciones where contactotipo='" & ContactoTipo & "' and ContactoID=" & ContactoID.ToString
        dt = ObtenerDatos(Cadena)
        If dt.Rows.Count > 0 Then
            cod = NoNulosN(dt.Rows(0).Item("N"))
        End If
        dt.Dispose()
        If cod > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Deletion is refused while actions exist. After confirmation, the audit snapshot is logged,
    ''' the row is deleted, and the record pointer and position display are reloaded.
    ''' </summary>
    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        Dim ans As String
        Dim cadena As String
        Dim resp As Integer
        If HayMovimientos() Then
            MsgBox("Hay movimientos", MsgBoxStyle.Information, "NO SE PUEDE BORRAR")
            Exit Sub
        End If

        ' MsgBox returns a MsgBoxResult, which is stored here as its numeric text, so the
        ' comparison with 6 (Yes) below still holds.
        ans = MsgBox("¿ Seguro que quiere Borrar este " & vTabla & " ? (" & fsqEntero(CStr(vContactoID)) & ")", vbYesNo + vbCritical, "Borrar Ficha de Cliente")
        If ans = 6 Then

            ' The snapshot and the log are written before the delete, so a log entry exists even
            ' when the delete then fails.
            cadena = GrabaAuditoriaCltes()
            GrabarLog("CONTACTOS" & ": " & "BORRAR [" & vTabla & "]", "Datos Antes", cadena)

            cadena = "delete from " & vTabla & " where ID=" & fsqEntero(CStr(vContactoID))
            ' A failed delete only shows the error message. The reload below still runs.
            Try
                resp = EjecutaBD(cadena)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Application.DoEvents()
            ' CargarPuntero and MostrarPosicion refresh the navigation state after the row has
            ' gone, and Posiciona then reloads through LeerRegistro.
            CargarPuntero()
            Application.DoEvents()
            MostrarPosicion()
            Posiciona()
        End If
    End Sub

    ''' <summary>
    ''' Each navigation button asks DAOContactos.GetNextId for an ID relative to the current one for
    ''' this contact type, using "&lt;&lt;" for first, "&gt;&gt;" for last, "&lt;" for previous and
    ''' "&gt;" for next, and then reloads.
    ''' </summary>
    Private Sub btnPrimero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimero.Click
        PanelCuerpo.Enabled = True
        ContactoID = NorviNor.CRM.DAO.DAOContactos.GetNextId(ContactoTipo, "<<", ContactoID)
        Posiciona()
    End Sub
    ''' <summary>
    ''' The single reload point used by navigation and deletion. It reads whatever ContactoID
    ''' currently holds.
    ''' </summary>
    Private Sub Posiciona()
        LeerRegistro()
    End Sub

    Private Sub btnUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUltimo.Click
        PanelCuerpo.Enabled = True
        ContactoID = NorviNor.CRM.DAO.DAOContactos.GetNextId(ContactoTipo, ">>", ContactoID)
        Posiciona()
    End Sub
    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        PanelCuerpo.Enabled = True
        ContactoID = NorviNor.CRM.DAO.DAOContactos.GetNextId(ContactoTipo, "<", ContactoID)
        Posiciona()
    End Sub

    Private Sub btnSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiguiente.Click

        PanelCuerpo.Enabled = True
        ContactoID = NorviNor.CRM.DAO.DAOContactos.GetNextId(ContactoTipo, ">", ContactoID)
        Posiciona()

    End Sub

    ''' <summary>
    ''' Opens the contact search for vTabla and loads the chosen record. The focus then goes to the
    ''' name field.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        PanelCuerpo.Enabled = True
        Dim _tipo As New IDTipoContacto
        Dim _IDC As New Contactos.Contactos

        Dim vv As String
        Select Case ContactoTipo
            Case vvvTipoCliente
                vv = "Clientes"
            Case vvvTipoPotencial
                vv = "Potenciales"
            Case vvvTipoPotencial
                vv = "Contactos"
            Case Else
                vv = "Todo"

        End Select

        ' When nothing is chosen, the result's ID is 0. The If below converts that to False, so
        ' the current record stays as it is.
        _tipo = _IDC.BuscarContacto(vTabla, False, vvvAplicacion)

        If _tipo.ID Then
            ' A result of another contact type first calls AbrirFicha for that type, before
            ' ContactoID is set and the record is read.
            If _tipo.Tipo <> ContactoTipo Then
                AbrirFicha(0, _tipo.Tipo, True)
            End If

            ContactoID = _tipo.ID
            LeerRegistro()
            Application.DoEvents()
            txt_Nombre.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Every tab change calls MostrarPestanas.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pestanas.SelectedIndexChanged
        MostrarPestanas()
    End Sub


    ''' <summary>
    ''' The lookup runs only while the field carries the focus colour, that is, while it is being
    ''' edited. Text loaded into it at other times does not overwrite the town and province. For
    ''' example, typing "28001" looks up the province with "28" and the town with the full code, and
    ''' an empty result leaves the existing text in place.
    ''' </summary>
    Private Sub txt_CPostal_TextChanged(sender As Object, e As EventArgs) Handles txt_CPostal.TextChanged
        Dim myProvincia As String
        Dim myPoblacion As String
        If txt_CPostal.BackColor = vvvColorF Then
            myProvincia = LocalizaProvincia(Mid(txt_CPostal.Text, 1, 2))
            myPoblacion = LocalizaPoblacion(txt_CPostal.Text)
            If myProvincia <> "" Then txt_Provincia.Text = myProvincia
            If myPoblacion <> "" Then txt_Poblacion.Text = myPoblacion
        End If
    End Sub

    ''' <summary>
    ''' Opens the postal code maintenance, seeded with the current code, and copies back the code,
    ''' town and province it returns. Those three fields are replaced even when they come back
    ''' empty.
    ''' </summary>
    Private Sub btnCPostal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPostal.Click
        Dim myMantenimiento As New clsMantenimientos
        Dim myCP As New clsMantenimientos.CP
        myCP = myMantenimiento.manCPostales(txt_CPostal.Text, vvvAplicacion)

        Select Case sender.name

            Case btnCPostal.Name

                txt_CPostal.Text = myCP.CPostal
                txt_Poblacion.Text = myCP.Poblacion
                txt_Provincia.Text = myCP.Provincia
                Application.DoEvents()

                ' Focus moves on to the town when a code came back, and otherwise stays on the
                ' postal code.
                If txt_CPostal.Text <> "" Then
                    txt_Poblacion.Focus()
                Else
                    txt_CPostal.Focus()
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Opens the Tratamientos maintenance. A non-empty return selects that value in cboTipo1, an
    ''' empty one leaves the selection unchanged, and focus always returns to the name field.
    ''' </summary>
    Private Sub btnTratamiento_Click(sender As Object, e As EventArgs) Handles btnTratamiento.Click
        Dim myMantenimiento As New clsMantenimientos

        Dim s As String
        s = myMantenimiento.Mantenimiento("Tratamientos", vvvAplicacion)
        Application.DoEvents()
        If s <> "" Then
            cboTipo1.SelectedValue = s
        End If
        txt_Nombre.Focus()

    End Sub

End Class
