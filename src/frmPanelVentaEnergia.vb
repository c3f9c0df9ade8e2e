' Edits the energy-sale data of one contact, identified by the public ContactoTipo and ContactoId,
' which must be set before the form loads. On load it reads the contact, its auxiliary record and
' its supply ('S') and holder ('T') addresses into the controls through the DAO classes. The
' vLeyendo flag keeps some change handlers quiet while the auxiliary record is read. While
' chkDireccion is checked, edits to supply-address fields are copied into the matching
' holder-address fields, and each postal code fills its province from its first two digits. Saving
' validates the fields, then writes both addresses, the contact and the auxiliary record back, in
' that order.
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.Mantenimientos.clsMantenimientos

Public Class frmPanelVentaEnergia

  ''' <summary>
  ''' Key pair used by every DAO lookup and stored on new address and auxiliary records; the load
  ''' handler reads them, so assign both before the form is shown.
  ''' </summary>
  Public ContactoTipo As String
  Public ContactoId As Long
  ''' <summary>
  ''' Address records loaded by GetAdrSuministro and GetAdrTitular. When none exists, each becomes a
  ''' new record with ID 0, which makes the matching Sincronize method insert instead of update.
  ''' </summary>
  Dim adrSum As Direcciones
  Dim adrTit As Direcciones
  ''' <summary>
  ''' Replaced by the DAO result in GetContactoByTipoAndId and may become Nothing when no contact is
  ''' found; SincronizeContacto then does nothing.
  ''' </summary>
  Dim c As DTOCliente = New DTOCliente
  ''' <summary>
  ''' Replaced in GetAuxiliarByTipoAndId by the stored record or by a new one with AUX_ID 0, so it
  ''' is not Nothing after loading.
  ''' </summary>
  Dim a As AUXILIAR = New AUXILIAR
  ''' <summary>
  ''' True when the treatment marks the contact as a company. Set both by NombreSegunCondicion and
  ''' from the auxiliary record; it drives the display name, the focus order after the first-name
  ''' field and the EMPRESA flag that is saved.
  ''' </summary>
  Dim vvEsEmpresa As Boolean
  ''' <summary>
  ''' True only while GetAuxiliarByTipoAndId fills controls, so the name and address-copy
  ''' TextChanged handlers skip their work during that read.
  ''' </summary>
  Dim vLeyendo As Boolean = False
  Dim Provincias As New Dictionary(Of String, String)
  ''' <summary>
  ''' Message buffers filled by ValidateCampos and read by btnGrabarD_Click: any required message
  ''' blocks the save, and optional messages only ask for confirmation.
  ''' </summary>
  Dim vOpcionales As String
  Dim vRequeridos As String

  Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
    Me.Close()
  End Sub
  ''' <summary>
  ''' Maps two-digit province prefixes of postal codes to province names. Add throws on a repeated
  ''' key, so this must run only once, while the dictionary is empty.
  ''' </summary>
  Private Sub CrearDiccProvincias()
    With Provincias
      .Add("02", "Albacete")
      .Add("03", "Alicante/Alacant")
      .Add("04", "Almería")
      .Add("01", "Araba/Álava")
      .Add("33", "Asturias")
      .Add("05", "Ávila")
      .Add("06", "Badajoz")
      .Add("07", "Balears, Illes")
      .Add("08", "Barcelona")
      .Add("48", "Bizkaia")
      .Add("09", "Burgos")
      .Add("10", "Cáceres")
      .Add("11", "Cádiz")
      .Add("39", "Cantabria")
      .Add("12", "Castellón/Castelló")
      .Add("13", "Ciudad Real")
      .Add("14", "Córdoba")
      .Add("15", "A Coruña")
      .Add("16", "Cuenca")
      .Add("20", "Gipuzkoa")
      .Add("17", "Girona")
      .Add("18", "Granada")
      .Add("19", "Guadalajara")
      .Add("21", "Huelva")
      .Add("22", "Huesca")
      .Add("23", "Jaén")
      .Add("24", "León")
      .Add("25", "Lleida")
      .Add("27", "Lugo")
      .Add("28", "Madrid")
      .Add("29", "Málaga")
      .Add("30", "Murcia")
      .Add("31", "Navarra")
      .Add("32", "Ourense")
      .Add("34", "Palencia")
      .Add("35", "Las Palmas")
      .Add("36", "Pontevedra")
      .Add("26", "La Rioja,")
      .Add("37", "Salamanca")
      .Add("38", "Santa Cruz de Tenerife")
      .Add("40", "Segovia")
      .Add("41", "Sevilla")
      .Add("42", "Soria")
      .Add("43", "Tarragona")
      .Add("44", "Teruel")
      .Add("45", "Toledo")
      .Add("46", "Valencia/València")
      .Add("47", "Valladolid")
      .Add("49", "Zamora")
      .Add("50", "Zaragoza")
      .Add("51", "Ceuta")
      .Add("52", "Melilla")
    End With
  End Sub
  ''' <summary>
  ''' Builds the dictionary on first use, then looks up the prefix. An unknown prefix leaves the
  ''' function result at Nothing, which shows as an empty TextBox. Example: postal code "28451"
  ''' gives prefix "28" and returns "Madrid".
  ''' </summary>
  Private Function GetProvincia(ByVal c As String) As String
    If IsNothing(Provincias.Count) Or Provincias.Count <= 0 Then
      CrearDiccProvincias()
    End If
    If Provincias.ContainsKey(c) Then
      GetProvincia = Provincias(c)
    Else
    End If
  End Function
  Private Sub txt_GotFocus(sender As Object, e As EventArgs) Handles _
        txtTelefono1.GotFocus, txtEmail.GotFocus, txtCIF.GotFocus, txtCampoLibre.GotFocus, txtApellido2.GotFocus, txtApellido1.GotFocus,
        txtPisoS.GotFocus, txtNumeroS.GotFocus, txtAclaradorS.GotFocus, txtDomicilioS.GotFocus, txtProvinciaS.GotFocus, txtCPS.GotFocus,
        txtP6.GotFocus, txtP5.GotFocus, txtP4.GotFocus, txtP3.GotFocus, txtP2.GotFocus, txtP1.GotFocus, txtPoblacionS.GotFocus,
        txtPoblacionT.GotFocus, txtPisoT.GotFocus, txtNumeroT.GotFocus, txtAclaradorT.GotFocus, txtDomicilioT.GotFocus, txtProvinciaT.GotFocus,
        txtCpT.GotFocus, txtNombrePersona.GotFocus, txtIBAN.GotFocus, txtMovil.GotFocus, txtTelefono3.GotFocus, txtTelefono2.GotFocus
    ' The handlers are bound late through Object, so each listed TextBox gets the focus colour,
    ' and the caret moves to the end of its text.
    sender.BackColor = modFunciones.vvvColorF
    sender.Select(sender.Text.Length, 1)
  End Sub
  Private Sub txt_LostFocus(sender As Object, e As EventArgs) Handles _
        txtTelefono1.LostFocus, txtEmail.LostFocus, txtCIF.LostFocus, txtCampoLibre.LostFocus, txtApellido2.LostFocus, txtApellido1.LostFocus,
        txtPisoS.LostFocus, txtNumeroS.LostFocus, txtAclaradorS.LostFocus, txtDomicilioS.LostFocus, txtProvinciaS.LostFocus, txtCPS.LostFocus,
        txtP6.LostFocus, txtP5.LostFocus, txtP4.LostFocus, txtP3.LostFocus, txtP2.LostFocus, txtP1.LostFocus, txtPoblacionS.LostFocus,
        txtPoblacionT.LostFocus, txtPisoT.LostFocus, txtNumeroT.LostFocus, txtAclaradorT.LostFocus, txtDomicilioT.LostFocus, txtProvinciaT.LostFocus,
        txtCpT.LostFocus, txtNombrePersona.LostFocus, txtIBAN.LostFocus, txtMovil.LostFocus, txtTelefono3.LostFocus, txtTelefono2.LostFocus
    sender.BackColor = modFunciones.vvvColorE
  End Sub
  Private Sub chkViviendaH_Click(sender As Object, e As EventArgs) Handles chkViviendaH.Click
    ' The CNAE code changes only when the user clicks; loading chkViviendaH from the auxiliary
    ' record does not rewrite txtCnae.
    If chkViviendaH.Checked Then
      txtCnae.Text = "9820"
    Else
      txtCnae.Text = "9810"
    End If
  End Sub
  Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtTelefono1.KeyDown, txtEmail.KeyDown, txtCIF.KeyDown, txtCampoLibre.KeyDown, txtApellido2.KeyDown, txtApellido1.KeyDown,
        txtPisoS.KeyDown, txtNumeroS.KeyDown, txtAclaradorS.KeyDown, txtDomicilioS.KeyDown, txtProvinciaS.KeyDown, txtCPS.KeyDown,
        txtP6.KeyDown, txtP5.KeyDown, txtP4.KeyDown, txtP3.KeyDown, txtP2.KeyDown, txtP1.KeyDown, txtPoblacionS.KeyDown,
        txtPoblacionT.KeyDown, txtPisoT.KeyDown, txtNumeroT.KeyDown, txtAclaradorT.KeyDown, txtDomicilioT.KeyDown, txtProvinciaT.KeyDown,
        txtCpT.KeyDown, txtNombrePersona.KeyDown, txtIBAN.KeyDown, txtMovil.KeyDown, txtTelefono3.KeyDown, txtTelefono2.KeyDown

    ' Enter and Tab move forward through a fixed field order: supply address, free field, P1 to
    ' P6, holder address, name, IDs, phones, IBAN, email, then back to txtDomicilioS.
    Select Case e.KeyCode
      Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Tab
        Select Case sender.name
          Case txtDomicilioS.Name
            txtNumeroS.Focus()
          Case txtNumeroS.Name
            txtPisoS.Focus()
          Case txtPisoS.Name
            txtAclaradorS.Focus()
          Case txtAclaradorS.Name
            txtCPS.Focus()
          Case txtPoblacionS.Name
            txtProvinciaS.Focus()
          Case txtCPS.Name
            txtPoblacionS.Focus()
          Case txtProvinciaS.Name
            txtCampoLibre.Focus()
          Case txtCampoLibre.Name
            txtP1.Focus()
          Case txtP1.Name
            txtP2.Focus()
          Case txtP2.Name
            txtP3.Focus()
          Case txtP3.Name
            txtP4.Focus()
          Case txtP4.Name
            txtP5.Focus()
          Case txtP5.Name
            txtP6.Focus()
          Case txtP6.Name
            txtDomicilioT.Focus()
          Case txtDomicilioT.Name
            txtNumeroT.Focus()
          Case txtNumeroT.Name
            txtPisoT.Focus()
          Case txtPisoT.Name
            txtAclaradorT.Focus()
          Case txtAclaradorT.Name
            txtCpT.Focus()
          Case txtPoblacionT.Name
            txtProvinciaT.Focus()
          Case txtCpT.Name
            txtPoblacionT.Focus()
          Case txtProvinciaT.Name
            txtNombrePersona.Focus()
          Case txtNombrePersona.Name
            ' Companies have their surname boxes hidden by NombreSegunCondicion, so focus skips
            ' straight to the CIF.
            If vvEsEmpresa Then
              txtCIF.Focus()
            Else
              txtApellido1.Focus()
            End If
          Case txtApellido1.Name
            txtApellido2.Focus()
          Case txtApellido2.Name
            txtCIF.Focus()
          Case txtCIF.Name
            txtTelefono1.Focus()
          Case txtTelefono1.Name
            txtTelefono2.Focus()
          Case txtTelefono2.Name
            txtTelefono3.Focus()
          Case txtTelefono3.Name
            txtMovil.Focus()
          Case txtMovil.Name
            txtIBAN.Focus()
          Case txtIBAN.Name
            txtEmail.Focus()
          Case txtEmail.Name
            txtDomicilioS.Focus()
        End Select
      ' Up moves to an earlier field, not always the one Enter came from; for example, Up from
      ' txtDomicilioT goes to txtP1.
      Case System.Windows.Forms.Keys.Up
        Select Case sender.name
          Case txtNumeroS.Name
            txtDomicilioS.Focus()
          Case txtPisoS.Name
            txtNumeroS.Focus()
          Case txtAclaradorS.Name
            txtDomicilioS.Focus()
          Case txtPoblacionS.Name
            txtAclaradorS.Focus()
          Case txtCPS.Name
            txtPoblacionS.Focus()
          Case txtProvinciaS.Name
            txtCPS.Focus()
          Case txtCampoLibre.Name
            txtPoblacionS.Focus()
          Case txtP1.Name
            txtCampoLibre.Focus()
          Case txtP2.Name
            txtP1.Focus()
          Case txtP3.Name
            txtP2.Focus()
          Case txtP4.Name
            txtP3.Focus()
          Case txtP5.Name
            txtP4.Focus()
          Case txtP6.Name
            txtP5.Focus()
          Case txtDomicilioT.Name
            txtP1.Focus()
          Case txtNumeroT.Name
            txtDomicilioT.Focus()
          Case txtPisoT.Name
            txtNumeroT.Focus()
          Case txtAclaradorT.Name
            txtDomicilioT.Focus()
          Case txtPoblacionT.Name
            txtAclaradorT.Focus()
          Case txtCpT.Name
            txtPoblacionT.Focus()
          Case txtProvinciaT.Name
            txtCpT.Focus()
          Case txtNombrePersona.Name
            txtPoblacionT.Focus()
          Case txtApellido1.Name
            txtNombrePersona.Focus()
          Case txtApellido2.Name
            txtApellido1.Focus()
          Case txtCIF.Name
            txtNombrePersona.Focus()
          Case txtTelefono1.Name
            txtCIF.Focus()
          Case txtTelefono2.Name
            txtTelefono1.Focus()
          Case txtTelefono3.Name
            txtTelefono2.Focus()
          Case txtMovil.Name
            txtTelefono3.Focus()
          Case txtIBAN.Name
            txtCIF.Focus()
          Case txtEmail.Name
            txtIBAN.Focus()
        End Select
    End Select
  End Sub
  ''' <summary>
  ''' Rebuilds the display name from its parts: a company uses only the first-name box, and a person
  ''' joins all three with spaces, e.g. "Ana", "Ruiz", "" gives "Ana Ruiz ".
  ''' </summary>
  Private Sub txtNombrePersona_TextChanged(sender As Object, e As EventArgs) Handles txtNombrePersona.TextChanged, txtApellido1.TextChanged, txtApellido2.TextChanged
    If vLeyendo Then Exit Sub
    If vvEsEmpresa Then
      txtNombre.Text = String.Format("{0}", txtNombrePersona.Text)
    Else
      txtNombre.Text = String.Format("{0} {1} {2}", txtNombrePersona.Text, txtApellido1.Text, txtApellido2.Text)
    End If
  End Sub
  Private Sub txtCPS_TextChanged(sender As Object, e As EventArgs) Handles txtCPS.TextChanged
    ' The province lookup runs even while vLeyendo is set, so loaded postal codes also refresh the
    ' province code and name. Only the copy to the holder address is held back.
    If txtCPS.TextLength >= 2 Then
      txtCProvinciaS.Text = txtCPS.Text.Substring(0, 2)
      txtProvinciaS.Text = GetProvincia(txtCPS.Text.Substring(0, 2))
    Else
      txtCProvinciaS.Clear()
    End If
    If vLeyendo Then Exit Sub
    ' Setting txtCpT here raises txtCpT_TextChanged, which recomputes the holder province from the
    ' same prefix.
    If chkDireccion.Checked Then
      txtCpT.Text = txtCPS.Text
    End If
  End Sub
  Private Sub txtCpT_TextChanged(sender As Object, e As EventArgs) Handles txtCpT.TextChanged
    ' Same prefix lookup as for the supply address; fewer than two characters clears only the
    ' province code and leaves the province name as it was.
    If txtCpT.TextLength >= 2 Then
      txtCProvT.Text = txtCpT.Text.Substring(0, 2)
      txtProvinciaT.Text = GetProvincia(txtCpT.Text.Substring(0, 2))
    Else
      txtCProvT.Clear()
    End If
  End Sub
  ''' <summary>
  ''' Opens the postal-code lookup with the current supply code and writes back the chosen code,
  ''' town and province. Focus then goes to the town, or back to the code box if the lookup returned
  ''' no code.
  ''' </summary>
  Private Sub Label7_Click(sender As Object, e As EventArgs)
    Dim m As New NorviNor.CRM.Mantenimientos.clsMantenimientos
    Dim vCP As NorviNor.CRM.Mantenimientos.clsMantenimientos.CP = New NorviNor.CRM.Mantenimientos.clsMantenimientos.CP
    vCP = m.manCPostales(txtCPS.Text, vvvAplicacion)
    txtCPS.Text = vCP.CPostal
    txtPoblacionS.Text = vCP.Poblacion
    txtProvinciaS.Text = vCP.Provincia
    System.Windows.Forms.Application.DoEvents()
    If txtCPS.Text <> "" Then
      txtPoblacionS.Focus()
    Else
      txtCPS.Focus()
    End If
  End Sub
  ''' <summary>
  ''' Same postal-code lookup as Label7_Click, applied to the holder-address fields.
  ''' </summary>
  Private Sub Label4_Click(sender As Object, e As EventArgs)
    Dim m As New NorviNor.CRM.Mantenimientos.clsMantenimientos
    Dim vCP As NorviNor.CRM.Mantenimientos.clsMantenimientos.CP = New NorviNor.CRM.Mantenimientos.clsMantenimientos.CP
    vCP = m.manCPostales(txtCpT.Text, vvvAplicacion)
    txtCpT.Text = vCP.CPostal
    txtPoblacionT.Text = vCP.Poblacion
    txtProvinciaT.Text = vCP.Provincia
    System.Windows.Forms.Application.DoEvents()
    If txtCpT.Text <> "" Then
      txtPoblacionT.Focus()
    Else
      txtCpT.Focus()
    End If
  End Sub
  Private Sub frmPanelVentaEnergia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
    ' Keys.Enter and the carriage-return character share the code 13, so an Enter keypress that
    ' reaches this handler is marked handled and gets no further default processing.
    If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
  End Sub
  Private Sub frmPanelVentaEnergia_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    txtDomicilioS.Focus()
  End Sub
  Private Sub frmPanelVentaEnergia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Tries the PNG, JPG and GIF logo files in that order and shows the first one that exists; if
    ' none exists, the link keeps its current image.
    Dim vLogo As String = MiRutaAplicacion & "Logos\Milogo.PNG"
    If compruebaFichero(vLogo) Then
      linkNorvinor.Image = System.Drawing.Image.FromFile(vLogo)
    Else
      vLogo = MiRutaAplicacion & "Logos\Milogo.jpg"
      If compruebaFichero(vLogo) Then
        linkNorvinor.Image = System.Drawing.Image.FromFile(vLogo)
      Else
        vLogo = MiRutaAplicacion & "Logos\Milogo.Gif"
        If compruebaFichero(vLogo) Then
          linkNorvinor.Image = System.Drawing.Image.FromFile(vLogo)
        End If
      End If
    End If
    ' The combo lists must be loaded before the Get methods assign SelectedValue. The contact is
    ' read before the addresses, so a stored 'S' address overwrites the supply fields filled from
    ' the contact record.
    LimpiarAdrSum()
    LimpiarAdrTit()
    Base.CargarTiposVia(cboTipoViaS)
    Base.CargarTiposVia(cboTipoViaT)
    Base.CargarTratamientos(cboTratamiento)
    GetContactoByTipoAndId()
    ' Runs after GetContactoByTipoAndId. The cboTratamiento change it triggers sets vvEsEmpresa
    ' from the treatment, and this call then replaces that value with the stored EMPRESA flag.
    GetAuxiliarByTipoAndId()
    ' vLeyendo is already False here. If chkDireccion was loaded checked, these supply values are
    ' copied into the holder fields, and GetAdrTitular then overwrites them only when a 'T'
    ' address exists.
    GetAdrSuministro()
    GetAdrTitular()
  End Sub
  Private Sub GetAdrSuministro()
    ' Takes the first address of this contact that matches the filter; the filter text is passed
    ' to the DAO as written.
    adrSum = DAODirecciones.GetFirst(ContactoTipo, ContactoId, " Tipo='S'")
    If Not IsNothing(adrSum) Then
      With adrSum
        txtDomicilioS.Text = .D1
        txtNumeroS.Text = .NUMERO
        txtPisoS.Text = .PISO
        txtAclaradorS.Text = .D2
        txtCPS.Text = .CP
        txtPoblacionS.Text = .D3
        txtProvinciaS.Text = .D4
        cboTipoViaS.SelectedValue = .TipoVia
      End With
    Else
      ' Prepares an unsaved record (ID 0), so the first save inserts it with the 'S' type and the
      ' contact keys.
      adrSum = New Direcciones
      With adrSum
        .ID = 0
        .ContactoTipo = ContactoTipo
        .ContactoID = ContactoId
        .Tipo = "S"
        .Nombre = "Suministro"
      End With
    End If
  End Sub
  Private Sub GetAdrTitular()
    ' Same pattern as GetAdrSuministro, using the 'T' filter and the holder-address controls.
    adrTit = DAODirecciones.GetFirst(ContactoTipo, ContactoId, " Tipo='T'")
    If Not IsNothing(adrTit) Then
      With adrTit
        txtDomicilioT.Text = .D1
        txtNumeroT.Text = .NUMERO
        txtPisoT.Text = .PISO
        txtAclaradorT.Text = .D2
        txtCpT.Text = .CP
        txtPoblacionT.Text = .D3
        txtProvinciaT.Text = .D4
        cboTipoViaT.SelectedValue = .TipoVia
      End With
    Else
      adrTit = New Direcciones
      With adrTit
        .ID = 0
        .ContactoTipo = ContactoTipo
        .ContactoID = ContactoId
        .Tipo = "T"
        .Nombre = "Titular"
      End With
    End If
  End Sub
  Private Sub LimpiarAdrSum()
    txtDomicilioS.Clear()
    txtNumeroS.Clear()
    txtPisoS.Clear()
    txtAclaradorS.Clear()
    txtCPS.Clear()
    txtPoblacionS.Clear()
    txtProvinciaS.Clear()
    txtCProvinciaS.Clear()
    ' SelectedIndex -1 leaves the street-type combo with no selection.
    cboTipoViaS.SelectedIndex = -1
  End Sub
  Private Sub LimpiarAdrTit()
    txtDomicilioT.Clear()
    txtNumeroT.Clear()
    txtPisoT.Clear()
    txtAclaradorT.Clear()
    txtCpT.Clear()
    txtPoblacionT.Clear()
    txtProvinciaT.Clear()
    cboTipoViaT.SelectedIndex = -1
  End Sub
  Private Sub SincronizeAdrSuministro()
    ' Copies every supply control into the record, then updates when the record has a positive ID
    ' and inserts otherwise. A result of zero or less only shows a message and does not stop the
    ' rest of the save.
    If Not IsNothing(adrSum) Then
      With adrSum
        .D1 = txtDomicilioS.Text
        .NUMERO = txtNumeroS.Text
        .PISO = txtPisoS.Text
        .D2 = txtAclaradorS.Text
        .CP = txtCPS.Text
        .D3 = txtPoblacionS.Text
        .D4 = txtProvinciaS.Text
        .Tipo = "S"
        .TipoVia = cboTipoViaS.SelectedValue
      End With
      Dim vResult As Long
      If adrSum.ID > 0 Then
        vResult = DAODirecciones.Update(adrSum)
        If vResult <= 0 Then
          MsgBox("No se ha podido modificar la dirección de Suministro", MsgBoxStyle.Critical, "SincronizeAdrSuministro - Update")
        End If
      Else
        vResult = DAODirecciones.Insert(adrSum)
        If vResult <= 0 Then
          MsgBox("No se ha podido añadir la dirección de Suministro", MsgBoxStyle.Critical, "SincronizeAdrSuministro - Insert")
        End If
      End If
    End If
  End Sub
  Private Sub SincronizeAdrTitular()
    ' Same update-or-insert logic as SincronizeAdrSuministro, for the holder record.
    If Not IsNothing(adrTit) Then
      With adrTit
        .D1 = txtDomicilioT.Text
        .NUMERO = txtNumeroT.Text
        .PISO = txtPisoT.Text
        .D2 = txtAclaradorT.Text
        .CP = txtCpT.Text
        .D3 = txtPoblacionT.Text
        .D4 = txtProvinciaT.Text
        .Tipo = "T"
        .TipoVia = cboTipoViaT.SelectedValue
      End With
      Dim vResult As Long
      If adrTit.ID > 0 Then
        vResult = DAODirecciones.Update(adrTit)
        If vResult <= 0 Then
          MsgBox("No se ha podido modificar la dirección de Titular", MsgBoxStyle.Critical, "SincronizeAdrTitular - Update")
        End If
      Else
        vResult = DAODirecciones.Insert(adrTit)
        If vResult <= 0 Then
          MsgBox("No se ha podido añadir la dirección de Titular", MsgBoxStyle.Critical, "SincronizeAdrTitular - Insert")
        End If
      End If
    End If
  End Sub
  Private Sub SincronizeContacto()
    ' Writes only the fields assigned here, through UpdatePartialDataByTypeAndID. The contact type
    ' is taken from ContactoTipo and not from cboTratamiento.
    If Not IsNothing(c) Then
      c.Tipo = ContactoTipo
      c.CIF = txtCIF.Text
      c.CNAE = txtCnae.Text
      c.Nombre = txtNombre.Text
      c.Telefono1 = txtTelefono1.Text
      c.Telefono2 = txtTelefono2.Text
      c.Fax = txtTelefono3.Text
      c.Movil = txtMovil.Text
      c.Email = txtEmail.Text
      c.CampoLibre = txtCampoLibre.Text
      ' The IBAN is stored as 4-character blocks, and a block is written only when complete. For
      ' example, 10 characters give IBAN1 and IBAN2, and the last 2 are not saved.
      If txtIBAN.Text.Length >= 4 Then
        c.IBAN1 = txtIBAN.Text.Substring(0, 4)
      Else
        c.IBAN1 = ""
      End If
      If txtIBAN.Text.Length >= 8 Then
        c.IBAN2 = txtIBAN.Text.Substring(4, 4)
      Else
        c.IBAN2 = ""
      End If
      If txtIBAN.Text.Length >= 12 Then
        c.IBAN3 = txtIBAN.Text.Substring(8, 4)
      Else
        c.IBAN3 = ""
      End If
      If txtIBAN.Text.Length >= 16 Then
        c.IBAN4 = txtIBAN.Text.Substring(12, 4)
      Else
        c.IBAN4 = ""
      End If
      ' Six blocks hold at most 24 characters, so any IBAN text past the 24th character is not
      ' stored.
      If txtIBAN.Text.Length >= 20 Then
        c.IBAN5 = txtIBAN.Text.Substring(16, 4)
      Else
        c.IBAN5 = ""
      End If
      If txtIBAN.Text.Length >= 24 Then
        c.IBAN6 = txtIBAN.Text.Substring(20, 4)
      Else
        c.IBAN6 = ""
      End If
      DAOContactos.UpdatePartialDataByTypeAndID(c)
    End If
  End Sub
  Private Sub SincronizeAuxiliar()
    ' Copies the checkboxes, the six P values, the name parts and the company flag into the
    ' record. The P values pass through NoNulosN before they are saved.
    If Not IsNothing(a) Then
      With a
        a.CHK_VIV_HAB = chkViviendaH.Checked
        a.INTP1 = NoNulosN(txtP1.Text)
        a.INTP2 = NoNulosN(txtP2.Text)
        a.INTP3 = NoNulosN(txtP3.Text)
        a.INTP4 = NoNulosN(txtP4.Text)
        a.INTP5 = NoNulosN(txtP5.Text)
        a.INTP6 = NoNulosN(txtP6.Text)
        a.CHK_DIR_1 = chkDireccion.Checked
        a.NOMBRE = txtNombrePersona.Text
        a.APELLIDO1 = txtApellido1.Text
        a.APELLIDO2 = txtApellido2.Text
        a.EMPRESA = vvEsEmpresa
      End With
      Dim vResult As Long
      ' AUX_ID of zero or less marks a record built when none was found, so it is inserted;
      ' otherwise it is updated by contact type and ID.
      If a.AUX_ID <= 0 Then
        vResult = DAOAuxiliar.Insert(a)
        If vResult <= 0 Then
          MsgBox("No se ha podido añadir la Auxiliar de Titular", MsgBoxStyle.Critical, "SincronizeAuxiliar - Insert")
        End If
      Else
        vResult = DAOAuxiliar.UpdateByContactoTipoAndContactoId(a)
        If vResult <= 0 Then
          MsgBox("No se ha podido modificar la Auxiliar de Titular", MsgBoxStyle.Critical, "SincronizeAuxiliar - Update")
        End If
      End If
    End If
  End Sub
  Private Sub btnGrabarD_Click(sender As Object, e As EventArgs) Handles btnGrabarD.Click

    ' ValidateCampos fills vRequeridos and vOpcionales, and both must be set before they are read
    ' here.
    ValidateCampos()
    If vRequeridos.Length > 0 Then
      MsgBox(vRequeridos, MsgBoxStyle.Exclamation, "COMPLETE LOS CAMPOS SIGUIENTES")
      Exit Sub
    End If
    If vOpcionales.Length > 0 Then
      ' Answering Yes ("correct them") cancels the save; No saves despite the optional warnings.
      Dim vResp As MsgBoxResult = MsgBox(vOpcionales, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "HAY CAMPOS INVÁLIDOS ¿ Corregir ?")
      If vResp = MsgBoxResult.Yes Then
        Exit Sub
      End If
    End If
    ' The four writes run one after another, each with its own error message. One failing does not
    ' prevent the others.
    SincronizeAdrSuministro()
    SincronizeAdrTitular()
    SincronizeContacto()
    SincronizeAuxiliar()

  End Sub
  Private Sub GetContactoByTipoAndId()
    ' The contact's Tipo is also used as the treatment combo value. Setting it raises
    ' cboTratamiento_SelectedIndexChanged, which resizes the name group.
    c = DAOContactos.GetByIDandType(ContactoId, ContactoTipo)
    If Not IsNothing(c) Then
      txtCIF.Text = c.CIF
      txtCnae.Text = c.CNAE
      cboTratamiento.SelectedValue = c.Tipo
      txtNombre.Text = c.Nombre
      txtTelefono1.Text = c.Telefono1
      txtTelefono2.Text = c.Telefono2
      txtTelefono3.Text = c.Fax
      txtMovil.Text = c.Movil
      txtEmail.Text = c.Email
      txtDomicilioS.Text = c.Direccion
      txtAclaradorS.Text = c.DireccionL1
      txtCPS.Text = c.CP
      txtPoblacionS.Text = c.Poblacion
      txtProvinciaS.Text = c.Provincia
      cboTipoViaS.SelectedValue = c.TipoVia
      txtCampoLibre.Text = c.CampoLibre
      ' Joins the six stored blocks into one box, the reverse of the split in SincronizeContacto.
      txtIBAN.Text = String.Format("{0}{1}{2}{3}{4}{5}", c.IBAN1, c.IBAN2, c.IBAN3, c.IBAN4, c.IBAN5, c.IBAN6)
    Else
      txtCIF.Clear()
      txtCnae.Clear()
      cboTratamiento.SelectedIndex = -1
      txtNombre.Clear()
      txtTelefono1.Clear()
      txtTelefono2.Clear()
      txtTelefono3.Clear()
      txtMovil.Clear()
      txtEmail.Clear()
      txtCampoLibre.Clear()
      txtIBAN.Clear()
    End If
  End Sub
  Private Sub GetAuxiliarByTipoAndId()
    ' The flag is set for the whole read, so filling the name boxes does not rebuild txtNombre and
    ' filling address-related boxes does not copy anything.
    vLeyendo = True
    a = DAOAuxiliar.GetByTypeAndId(ContactoTipo, ContactoId)
    If Not IsNothing(a) Then
      chkViviendaH.Checked = a.CHK_VIV_HAB
      ' N0 formats with the current culture's group separator and no decimals, e.g. 12500 becomes
      ' "12,500" under an English culture.
      txtP1.Text = String.Format("{0:N0}", a.INTP1)
      txtP2.Text = String.Format("{0:N0}", a.INTP2)
      txtP3.Text = String.Format("{0:N0}", a.INTP3)
      txtP4.Text = String.Format("{0:N0}", a.INTP4)
      txtP5.Text = String.Format("{0:N0}", a.INTP5)
      txtP6.Text = String.Format("{0:N0}", a.INTP6)
      chkDireccion.Checked = a.CHK_DIR_1
      txtNombrePersona.Text = a.NOMBRE
      txtApellido1.Text = a.APELLIDO1
      txtApellido2.Text = a.APELLIDO2
      vvEsEmpresa = a.EMPRESA
    Else
      ' A new record with AUX_ID 0 and the contact keys, so SincronizeAuxiliar inserts it on the
      ' first save.
      a = New AUXILIAR
      a.AUX_ID = 0
      a.CONTACTO_TIPO = ContactoTipo
      a.CONTACTO_ID = ContactoId
      chkViviendaH.Checked = False
      txtP1.Clear()
      txtP2.Clear()
      txtP3.Clear()
      txtP4.Clear()
      txtP5.Clear()
      txtP6.Clear()
      chkDireccion.Checked = False
      txtNombrePersona.Clear()
      txtApellido1.Clear()
      txtApellido2.Clear()
      vvEsEmpresa = False
    End If
    vLeyendo = False
  End Sub
  Private Sub cboTratamiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTratamiento.SelectedIndexChanged
    Dim vStr As String = ""
    ' With no selection, an empty code is passed, which leaves the person layout and the current
    ' vvEsEmpresa.
    If Not IsNothing(cboTratamiento.SelectedValue) Then
      vStr = cboTratamiento.SelectedValue
    End If
    NombreSegunCondicion(vStr)
  End Sub
  Private Sub NombreSegunCondicion(ByVal codigo As String)
    ' The layout is first reset to the person layout, so switching from a company treatment back
    ' to a person shows the surname groups again.
    grpNombre.Width = 332
    grpApe1.Visible = True
    grpApe2.Visible = True
    If codigo = "" Then Exit Sub
    ' Only a non-empty code queries the treatment table; a company widens the name group and hides
    ' both surname groups.
    vvEsEmpresa = DAOTratamientos.EsEmpresa(codigo)
    If vvEsEmpresa Then
      grpNombre.Width = 844
      grpApe1.Visible = False
      grpApe2.Visible = False
    End If
  End Sub
  Private Sub chkDireccion_CheckedChanged(sender As Object, e As EventArgs) Handles chkDireccion.CheckedChanged

  End Sub
  Private Sub chkDireccion_Click(sender As Object, e As EventArgs) Handles chkDireccion.Click
    ' Copies only when the click leaves the box checked; unchecking keeps the holder fields as
    ' they are.
    If chkDireccion.Checked Then
      CopiarDireccion()
    End If
  End Sub
  Private Sub CopiarDireccion()
    ' Asks for confirmation only when some holder field already has text; an empty holder address
    ' is filled without asking.
    If txtDomicilioT.TextLength > 0 Or txtAclaradorT.TextLength > 0 Or txtCpT.TextLength > 0 Or txtPoblacionT.TextLength > 0 Or txtProvinciaT.TextLength > 0 Or txtNumeroT.TextLength > 0 Or txtPisoT.TextLength > 0 Then
      Dim vResp As MsgBoxResult = MsgBox("¿ Seguro que reemplazar la dirección de Titular con los datos de la dirección de Suministro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENCIÓN: Va a reemplazar los datos de la dirección del TiTular")
      If vResp = MsgBoxResult.No Then
        Exit Sub
      End If
    End If
    ' The street-type combo is not copied. Setting txtCpT raises its handler, which fills the
    ' holder province from the prefix, and the next line then replaces it with the supply province
    ' text.
    txtDomicilioT.Text = txtDomicilioS.Text
    txtAclaradorT.Text = txtAclaradorS.Text
    txtNumeroT.Text = txtNumeroS.Text
    txtPisoT.Text = txtPisoS.Text
    txtCpT.Text = txtCPS.Text
    txtPoblacionT.Text = txtPoblacionS.Text
    txtProvinciaT.Text = txtProvinciaS.Text
  End Sub
  Private Sub ValidateCampos()
    vOpcionales = ""
    vRequeridos = ""
    ' With no configuration string, both buffers stay empty, every check is skipped and
    ' vvvPanelEnergiaValidate keeps its earlier value.
    If String.IsNullOrEmpty(vvvPanelEnergia) Then Exit Sub
    ' The configuration is a '|'-separated list. Lower-case "cnae" makes the CNAE check optional
    ' and upper-case "CNAE" makes it required, e.g. "CNAE|x" with a 3-digit code adds a required
    ' message.
    Dim campos As String() = vvvPanelEnergia.Split("|")
    If campos.Contains("cnae") Then
      ValidaCnae("cnae")
    End If
    If campos.Contains("CNAE") Then
      ValidaCnae("CNAE")
    End If
    ' The CIF check, the P checks and the email check are not driven by the configuration list, so
    ' they run whenever it is non-empty. The IBAN is checked only when the box has text.
    If ValidateTextBoxCIForNIF(txtCIF) = False Then
      vRequeridos &= "CIF/NIF inválido,"
      vRequeridos &= vbNewLine
    End If
    ValidaP(txtP1)
    ValidaP(txtP2)
    ValidaP(txtP3)
    ValidaP(txtP4)
    ValidaP(txtP5)
    ValidaP(txtP6)
    If txtIBAN.Text.Length > 0 Then
      If CompruebaIBAN(txtIBAN) = False Then
        vRequeridos &= "IBAN inválido,"
        vRequeridos &= vbNewLine
      End If
    End If
    If CompruebaEmail(txtEmail) = False Then
      vRequeridos &= "Email empresa inválido,"
      vRequeridos &= vbNewLine
    End If
    ' Publishes the result through vvvPanelEnergiaValidate as "KO" when any required message was
    ' added; optional messages alone still give "OK".
    If vRequeridos.Length > 0 Then
      vvvPanelEnergiaValidate = "KO"
    Else
      vvvPanelEnergiaValidate = "OK"
    End If
  End Sub
  Private Sub ValidaCnae(ByVal c As String)
    ' Any length other than exactly 4 characters fails. The message is added with no line break,
    ' unlike the other checks.
    If txtCnae.TextLength <> 4 Then
      If c = "cnae" Then
        vOpcionales &= "CNAE inválido,"
      End If
      If c = "CNAE" Then
        vRequeridos &= "CNAE inválido,"
      End If
    End If
  End Sub
  Private Sub ValidaP(ByRef P As TextBox)
    ' An empty box is valid. Non-numeric text turns the box coral and adds its control name to the
    ' required messages, and any other case resets the colour to white.
    If P.Text.Length > 0 And Not IsNumeric(P.Text) Then
      P.BackColor = Color.Coral
      vRequeridos &= (P.Name) & " inválido,"
      vRequeridos &= vbNewLine
    Else
      P.BackColor = Color.White
    End If
  End Sub
  Private Sub txtDomicilioS_TextChanged(sender As Object, e As EventArgs) Handles txtDomicilioS.TextChanged
    ' This handler and the five below copy one supply field to its holder counterpart while
    ' chkDireccion is checked, except during the auxiliary read.
    If vLeyendo Then Exit Sub
    If chkDireccion.Checked Then
      txtDomicilioT.Text = txtDomicilioS.Text
    End If
  End Sub
  Private Sub txtNumeroS_TextChanged(sender As Object, e As EventArgs) Handles txtNumeroS.TextChanged
    If vLeyendo Then Exit Sub
    If chkDireccion.Checked Then
      txtNumeroT.Text = txtNumeroS.Text
    End If
  End Sub
  Private Sub txtPisoS_TextChanged(sender As Object, e As EventArgs) Handles txtPisoS.TextChanged
    If vLeyendo Then Exit Sub
    If chkDireccion.Checked Then
      txtPisoT.Text = txtPisoS.Text
    End If
  End Sub
  Private Sub txtAclaradorS_TextChanged(sender As Object, e As EventArgs) Handles txtAclaradorS.TextChanged
    If vLeyendo Then Exit Sub
    If chkDireccion.Checked Then
      txtAclaradorT.Text = txtAclaradorS.Text
    End If
  End Sub
  Private Sub txtPoblacionS_TextChanged(sender As Object, e As EventArgs) Handles txtPoblacionS.TextChanged
    If vLeyendo Then Exit Sub
    If chkDireccion.Checked Then
      txtPoblacionT.Text = txtPoblacionS.Text
    End If
  End Sub
  Private Sub txtProvinciaS_TextChanged(sender As Object, e As EventArgs) Handles txtProvinciaS.TextChanged
    If vLeyendo Then Exit Sub
    If chkDireccion.Checked Then
      txtProvinciaT.Text = txtProvinciaS.Text
    End If
  End Sub
End Class
