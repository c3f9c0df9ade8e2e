''' <summary>
''' Loads a spreadsheet of one data type into a grid, checks its column names, and passes the loaded
''' table to the DAO import routine with a chosen mode. The type is the first letter of cboFicheros'
''' text, and every step branches on it: the panels shown on selection, which loader runs, the
''' column whitelist in ValidaCampo and the required columns in ControlCamposClave. The flow is
''' select type, then view (load and validate), then import. The loaders and Grid_CellFormatting
''' share rc and HayErrorCampo, and the import button reads both. The import mode and the overwrite
''' flag are kept between sessions with SaveSetting and GetSetting. The form can be embedded in a
''' parent's PanelCentral or run standalone.
''' </summary>
Public Class frmImportTeleventa
    ''' <summary>
    ''' The table from the last load. The import sends this table, not the grid rows. Each load
    ''' replaces it, and FormClosing disposes it.
    ''' </summary>
    Private rc As DataTable = New DataTable

    ''' <summary>
    ''' Set to True by Grid_CellFormatting when any column name fails ValidaCampo, and reset only at
    ''' the start of each load. While it is True, the loaders and the import button refuse to go on.
    ''' </summary>
    Private HayErrorCampo As Boolean
    Private mFrmPadre As frmProductos

    ''' <summary>
    ''' When set, the form runs embedded in the parent. Load drops the border, and Salir clears the
    ''' parent's PanelCentral and hides instead of closing.
    ''' </summary>
    Public Property Padre As frmProductos
        Get
            Return Me.mFrmPadre
        End Get
        Set(value As frmProductos)
            Me.mFrmPadre = value
        End Set
    End Property

    ''' <summary>
    ''' Resets the help panel, the grid and the caption (Tag without a row count), then dispatches
    ''' on the type letter. "E" reads a named sheet through VerFicheroEscalados, and every other
    ''' letter goes to VerFicheroNormal. It needs cboFicheros.Text to be non-empty, because
    ''' Substring(0, 1) raises on an empty string.
    ''' </summary>
    Private Sub btnVerFichero_Click(sender As Object, e As EventArgs) Handles btnVerFichero.Click
        If panelInfo.Visible Then panelInfo.Visible = False

        Grid.DataSource = Nothing : Grid.Rows.Clear()
        grpFichero.Text = grpFichero.Tag

        ' Only the first character of the combo text matters, so item texts must begin with their
        ' type letter.
        Select Case (cboFicheros.Text.Substring(0, 1))
            Case "E"
                VerFicheroEscalados()
            Case Else
                VerFicheroNormal()
        End Select
    End Sub

    ''' <summary>
    ''' Loads the chosen type for the selected campaign, binds it, then runs two gates that can
    ''' disable import: field errors flagged during formatting, then missing key columns. If the DAO
    ''' returns Nothing, the grid is only cleared and no message is shown, unlike the escalados
    ''' loader.
    ''' </summary>
    Private Sub VerFicheroNormal()
        ' Clears the flag before binding, so only columns of this load can set it again.
        HayErrorCampo = False : btnImportar.Enabled = True
        Grid.DataSource = Nothing

        Call Progreso.Ver("Leyendo datos del fichero... gracias por su paciencia", 0, 1, 0)
        ' The type letter and the campaign value go to the DAO. The returned table replaces rc, so
        ' a later import sends this data.
        rc = NorviNor.CRM.DAO.DAOImportTeleventa.GetFileXLS(cboFicheros.Text.Substring(0, 1), cboCampana.SelectedValue)
        If Not IsNothing(rc) Then
            If rc.Rows.Count > 0 Then
                ' The count goes into the caption only when there are rows. With 25 rows the
                ' caption becomes the Tag text followed by "[25]".
                grpFichero.Text = grpFichero.Tag + "[" + rc.Rows.Count.ToString + "]"
            End If
            Grid.DataSource = Nothing : Call Progreso.Ver("Presentando datos... gracias por su paciencia", 0, 1, 0)
            Grid.DataSource = rc : rc.Dispose()
            Call Progreso.Ocultar()

            ' This relies on Grid_CellFormatting having checked the bound columns, since that
            ' handler is the only place the flag is set.
            If HayErrorCampo Then
                MsgBox("Hay campos(s) erróneos, arregle el fichero y vuelva a leerlo", vbOKOnly, "NO SE PUEDE IMPORTAR")
                btnImportar.Enabled = False
                Exit Sub
            End If

            ' An empty string means every key column of this type is present.
            Dim controlCampos As String = ControlCamposClave()
            If controlCampos.Length > 0 Then
                MsgBox("Falta(n) campo(s): " & controlCampos, vbOKOnly, "NO SE PUEDE IMPORTAR")
                btnImportar.Enabled = False
                Exit Sub
            End If
        Else
            Grid.DataSource = Nothing
        End If
        ' Hides the progress display on the Nothing path. The other paths have already hidden it
        ' before the checks.
        Call Progreso.Ocultar()
    End Sub

    ''' <summary>
    ''' Same flow as VerFicheroNormal, but it reads the sheet named in cboEscalado and passes no
    ''' campaign. A Nothing result shows a read-error message instead of failing silently.
    ''' </summary>
    Private Sub VerFicheroEscalados()
        HayErrorCampo = False : btnImportar.Enabled = True
        Grid.DataSource = Nothing

        Call Progreso.Ver("Leyendo datos del fichero... gracias por su paciencia", 0, 1, 0)
        ' The sheet name comes from the list filled when type "E" was selected in
        ' cboFicheros_SelectedIndexChanged.
        rc = NorviNor.CRM.DAO.DAOImportTeleventa.GetFileEscaladosXLS(cboEscalado.Text)
        If Not IsNothing(rc) Then
            If rc.Rows.Count > 0 Then
                grpFichero.Text = grpFichero.Tag + "[" + rc.Rows.Count.ToString + "]"
            End If
            Grid.DataSource = Nothing : Call Progreso.Ver("Presentando datos... gracias por su paciencia", 0, 1, 0)
            Grid.DataSource = rc : rc.Dispose()
            Call Progreso.Ocultar()

            If HayErrorCampo Then
                MsgBox("Hay campos(s) erróneos, arregle el fichero y vuelva a leerlo", vbOKOnly, "NO SE PUEDE IMPORTAR")
                btnImportar.Enabled = False
                Exit Sub
            End If

            Dim controlCampos As String = ControlCamposClave()
            If controlCampos.Length > 0 Then
                MsgBox("Falta(n) campo(s): " & controlCampos, vbOKOnly, "NO SE PUEDE IMPORTAR")
                btnImportar.Enabled = False
                Exit Sub
            End If
        Else
            Grid.DataSource = Nothing : MsgBox("No hay datos para importar", vbOKOnly, "POR ERROR EN LA LECTURA")
        End If
        Call Progreso.Ocultar()
    End Sub

    ''' <summary>
    ''' Returns readable names of the required columns missing for the current type, or an empty
    ''' string when none are missing. Column names are upper-cased and joined with a trailing pipe,
    ''' for example "ID|CODIGO|DESCRIPCION|", and each required name is looked for with InStr.
    ''' Because the match is by substring, a column such as TIPOUNI also satisfies TIPO. Letters
    ''' with no case here, such as "I" and "O", require nothing.
    ''' </summary>
    Private Function ControlCamposClave() As String
        Dim idx As Integer
        Dim listaCamposRequeridos As String = ""
        Dim listaCampos As String = ""
        For idx = 0 To (Grid.ColumnCount - 1)
            listaCampos += Grid.Columns(idx).Name.ToUpper + "|"
        Next

        Select Case cboFicheros.Text.Substring(0, 1)
            Case "A"
                ' Each missing entry adds its text plus a trailing space, so with both missing for
                ' "T" the result reads "Cliente (Código cliente) Articulo (Código artículo) ".
                If InStr(listaCampos, "CODIGO") = 0 Then listaCamposRequeridos += "Codigo (Código artículo) "
            Case "T"
                If InStr(listaCampos, "CLIENTE") = 0 Then listaCamposRequeridos += "Cliente (Código cliente) "
                If InStr(listaCampos, "ARTICULO") = 0 Then listaCamposRequeridos += "Articulo (Código artículo) "
            Case "P"
                If InStr(listaCampos, "MODULO") = 0 Then listaCamposRequeridos += "Modulo (Código promoción) "
                If InStr(listaCampos, "ARTICULO") = 0 Then listaCamposRequeridos += "Articulo (Código artículo) "
                If InStr(listaCampos, "LOTE") = 0 Then listaCamposRequeridos += "Lote (A1,B1 ...) "
                If InStr(listaCampos, "TIPO") = 0 Then listaCamposRequeridos += "Tipo (F Facturable R Regalo) "
            Case "C"
                If InStr(listaCampos, "CODIGO") = 0 Then listaCamposRequeridos += "Codigo (Código cliente) "
            Case "E"
                If InStr(listaCampos, "MODULO") = 0 Then listaCamposRequeridos += "Modulo (Código promoción) "
                If InStr(listaCampos, "ARTICULO") = 0 Then listaCamposRequeridos += "Articulo (Código artículo) "
                If InStr(listaCampos, "LOTE") = 0 Then listaCamposRequeridos += "Lote (A1,B1 ...) "
        End Select
        Return listaCamposRequeridos
    End Function

    ''' <summary>
    ''' Writes the status text and refreshes the ayuda control so the message is painted before the
    ''' import call blocks the UI thread.
    ''' </summary>
    Private Sub Digo(ByRef _t As String)
        lblAyuda.Text = _t : ayuda.Refresh()
    End Sub

    ''' <summary>
    ''' Toggles the help panel. The page is loaded into wb only when the panel is being shown.
    ''' </summary>
    Private Sub btnAyuda_Click(sender As Object, e As EventArgs) Handles btnAyuda.Click
        If panelInfo.Visible Then
            panelInfo.Visible = False
        Else
            Dim url As String = "http://www.help.example/NewsLetters/importacion_de_articulos.html"
            wb.Navigate(url, False) : panelInfo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: flagged fields, a mode chosen, confirmation for delete-then-insert, a
    ''' type chosen, rows in the grid, a campaign chosen. The first failure shows a message and
    ''' stops. Only then is the mode mapped to a letter and rc handed to TeleventaImport.
    ''' </summary>
    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click
        If HayErrorCampo Then
            MsgBox("El fichero leído contiene campo(s) incorrecto(s)" + vbCrLf +
                   "Cambie el nombre de los campos marcados en rojo", MsgBoxStyle.Exclamation, "CAMPO(S) INCORRECTO")
            Exit Sub
        End If

        If opcReemplazar.Checked = False And opcInsertar.Checked = False And opcBorrarInsertar.Checked = False Then
            MsgBox("Seleccione una opción para la importación")
            Exit Sub
        End If

        If opcBorrarInsertar.Checked Then
            ' Only the delete-then-insert mode asks for confirmation. The caption names the type
            ' being wiped, and answering No stops the import.
            If MsgBox("¿ Confirma la importación ?", vbCritical + vbYesNo, "BORRADO TOTAL DE " + cboFicheros.Text) = vbNo Then
                Exit Sub
            End If
        End If

        If cboFicheros.SelectedIndex < 0 Then
            MsgBox("Seleccione un tipo de datos a importar")
            Exit Sub
        End If

        ' Uses the grid's row count, while the data sent is rc.
        If Grid.RowCount <= 0 Then
            MsgBox("No hay nada que importar")
            Exit Sub
        End If

        If IsNothing(cboCampana) Or cboCampana.SelectedIndex < 0 Then
            MsgBox("Seleccione una campaña válida")
            Exit Sub
        End If

        btnImportar.Enabled = True : Dim tipoImportacion As String

        Call Digo("Importando, por favor espere ")
        ' Maps the mode to "I" (insert) or "U" (replace), and to "B" otherwise. Insert is checked
        ' first, then replace, so "B" applies only when neither of those is checked.
        If opcInsertar.Checked Then : tipoImportacion = "I"
        Else
            If opcReemplazar.Checked Then : tipoImportacion = "U"
            Else : tipoImportacion = "B" : End If
        End If

        ' Arguments are the loaded table, campaign, overwrite flag, mode letter and type letter.
        ' Any DAO exception reaches this handler unhandled.
        NorviNor.CRM.DAO.DAOImportTeleventa.TeleventaImport(rc, cboCampana.SelectedValue, Me.chkSobreescribir.Checked, tipoImportacion, cboFicheros.Text.Substring(0, 1))
        ' For 25 rows of a type whose text is "Articulos", this gives "Terminada la importación de
        ' 25 Articulos ".
        Dim mensajeFin As String = String.Format("Terminada la importación de {0} {1} ", Grid.RowCount.ToString, cboFicheros.Text)

        btnImportar.Enabled = True
        Call Digo(mensajeFin)
        MsgBox(mensajeFin)
    End Sub

    ''' <summary>
    ''' Whitelist of column names for each type letter, compared case-insensitively by upper-casing
    ''' both sides. For example "codigo" under "A" gives True, while "Codigo" under "T" gives False.
    ''' A VB function whose result is never assigned returns False, so any name not listed is
    ''' rejected in every branch.
    ''' </summary>
    Private Function ValidaCampo(_f As String, _c As String) As Boolean
        Select Case _f
            Case "A"
                If _c.ToUpper = "ID".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Codigo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Descripcion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Coste".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Venta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoIVA".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "COpeV".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "COpeL".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CSupV".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CSupL".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Porcien".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Orden".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Argumentario".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Minutos".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoCargo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "VentaMinima".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Descuento".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Promo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoUni".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UniCaja".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IPV".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBA".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "stock".ToUpper Then : ValidaCampo = True
                Else : ValidaCampo = False : End If
            ' Type "I" accepts only Fecha and CP.
            Case "I"
                If _c.ToUpper = "Fecha".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CP".ToUpper Then : ValidaCampo = True
                End If
            ' Types "T" and "O" share one list.
            Case "T", "O"
                If _c.ToUpper = "ID".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Cliente".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Articulo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Precio".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Descuento".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Promo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Desde".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Hasta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Activa".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Tipo".ToUpper Then : ValidaCampo = True
                Else : ValidaCampo = False : End If
            ' Contains every name ControlCamposClave requires for "P": Modulo, Articulo, Lote and
            ' Tipo.
            Case "P"
                If _c.ToUpper = "Modulo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Lote".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Tipo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoUni".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Articulo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Cantidad".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Precio".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Descuento".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Desde".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Hasta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Activa".ToUpper Then : ValidaCampo = True
                Else : ValidaCampo = False : End If
            ' The client list. It includes Codigo, the one key column ControlCamposClave requires
            ' for "C".
            Case "C"
                If _c.ToUpper = "ID".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Tipo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoID".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CIF".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Nombre".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Contacto".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Telefono1".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Telefono2".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Movil".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Fax".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoVia".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Direccion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "DireccionL1".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Poblacion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CP".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Provincia".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Actividad".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Origen".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoClte".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Zona".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Email".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Web".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Facebook".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Twitter".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Skype".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Talk".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "LOPD".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Correspondencia".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "SMS".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Emails".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FP".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Nota".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Alta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Oficina".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Tarjeta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Validez".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ENIF".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Colaborador".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Nacimiento".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Edad".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Robinson".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Desde".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Hasta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ContactoCargo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ContactoTel1".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ContactoTel2".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ContactoMovil".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ContactoExt".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ContactoEmail".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CarneC".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CarneM".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FechaC".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FechaM".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Sexo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "ECivil".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "AliasC".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Pais".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "EdadA".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Codigo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Descripcion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Orden".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Saldo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "DatosAno".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Facturacion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Empleados".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Capital".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Ebitda".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Resultado".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "PatrimonioNeto".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "VA".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "SPS".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CNAE".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBAN1".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBAN2".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBAN3".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBAN4".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBAN5".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IBAN6".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "AceptaFax".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Tratamiento".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "NombrePropio".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FecUFra".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Adeudo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FecMandato".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Deudor".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FMandato".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "DiaP".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimaA".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimoR".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimaC".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimaL".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimaF".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimaN".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Bloqueo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "BloqueoM".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "BloqueoF".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Latitud".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Longitud".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "UltimaFR".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Desde2".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Hasta2".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "BloqueoU".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "IDRelacion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoRelacion".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "TipoRE".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "pDto1".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "pDto2".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Portes".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "CCC".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Ruta".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FecVacDesde".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "FecVacHasta".ToUpper Then : ValidaCampo = True
                Else : ValidaCampo = False

                End If
            ' Escalados accept a Campana column, while the campaign selector is hidden for this
            ' type. The list also covers the Modulo, Articulo and Lote columns required for "E".
            Case "E"
                If _c.ToUpper = "Campana".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Modulo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Lote".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Tipo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "Articulo".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "DesdeUD".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "HastaUD".ToUpper Then : ValidaCampo = True
                ElseIf _c.ToUpper = "DTO".ToUpper Then : ValidaCampo = True
                End If
            ' A letter with no case here returns False, so every column is flagged red and import
            ' is blocked.
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Frees the loaded table and stores the mode letter under section "opc", key "tipoI". The
    ''' later checks overwrite the earlier ones, and an empty string is saved when no option is
    ''' checked.
    ''' </summary>
    Private Sub frmImportaArt_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not IsNothing(rc) Then rc.Dispose()

        ' Guardar las opciones de la importacion
        Dim opc As String = ""

        If opcBorrarInsertar.Checked = True Then opc = "B"
        If opcInsertar.Checked = True Then opc = "I"
        If opcReemplazar.Checked = True Then opc = "U"

        ' Me.Name is the application key, so the setting is shared by every instance of this form.
        SaveSetting(Me.Name, "opc", "tipoI", opc)

    End Sub

    ''' <summary>
    ''' Restores the saved overwrite flag and mode, fills the campaigns, and selects the first type.
    ''' The options are restored here rather than in Load, so they are applied once the form is
    ''' visible.
    ''' </summary>
    Private Sub frmImportaArt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim opc As String = GetSetting(Me.Name, "chkS", "SobreE", "0")
        ' The saved value is CheckState text, such as "0" or "1", and it is converted to Boolean
        ' on assignment, so the default "0" leaves the box unchecked.
        chkSobreescribir.Checked = opc

        opc = GetSetting(Me.Name, "opc", "tipoI", "")
        ' An empty or unknown value leaves all mode options as designed.
        Select Case opc
            Case "I"
                opcInsertar.Checked = True
            Case "U"
                opcReemplazar.Checked = True
            Case "B"
                opcBorrarInsertar.Checked = True
        End Select

        Call NorviNor.CRM.BC.Base.CargarCampanasActivas(cboCampana)

        ' Preselects the campaign held in vvvUsuCampana, but only when the list has items.
        If cboCampana.Items.Count > 0 Then : cboCampana.SelectedValue = vvvUsuCampana : End If
        ' When the index changes, this raises cboFicheros_SelectedIndexChanged, which sets up the
        ' panels for the first type.
        cboFicheros.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Saves on every toggle, unlike the mode, which is saved only at close. The restore in Shown
    ''' also raises this handler and writes back the same value.
    ''' </summary>
    Private Sub chkSobreescribir_CheckedChanged(sender As Object, e As EventArgs) Handles chkSobreescribir.CheckedChanged
        SaveSetting(Me.Name, "chkS", "SobreE", chkSobreescribir.CheckState)
    End Sub

    ''' <summary>
    ''' Runs for each cell as it is formatted. An unknown column name turns the whole column red and
    ''' sets HayErrorCampo. Nothing clears the colour or the flag here, so both last until the next
    ''' load.
    ''' </summary>
    Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Grid.CellFormatting
        If Not IsNothing(e) Then
            ' The column is checked against the type now selected in the combo, not the type that
            ' was loaded.
            If Not ValidaCampo(cboFicheros.Text.Substring(0, 1), Grid.Columns(e.ColumnIndex).Name) Then
                Grid.Columns(e.ColumnIndex).DefaultCellStyle.BackColor = Color.Red
                HayErrorCampo = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' When embedded, it empties the parent's panel and hides, which does not raise FormClosing, so
    ''' the mode is not saved. When standalone, it shows the company menu and closes, which runs
    ''' FormClosing.
    ''' </summary>
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        If Not IsNothing(Padre) Then
            Padre.PanelCentral.Controls.Clear()
            Me.Hide()
        Else
            Call NorviNor.CRM.BC.Base.ShowMenuEmpresa()
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Border and window state depend on whether a parent was assigned before the form loaded.
    ''' </summary>
    Private Sub frmImportaArt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IsNothing(Padre) Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If

    End Sub

    ''' <summary>
    ''' Resets the panels to their defaults and disables import, then adjusts by type. "C" hides the
    ''' campaign, "I" also hides the update options, "A" shows the overwrite box, and "E" swaps the
    ''' campaign for the sheet selector. Import stays disabled until the next load binds rows.
    ''' </summary>
    Private Sub cboFicheros_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFicheros.SelectedIndexChanged
        If IsNothing(cboFicheros) Then Exit Sub
        Grid.DataSource = Nothing
        grpActualizacion.Visible = True
        grpCampana.Visible = True
        btnImportar.Enabled = False
        chkSobreescribir.Visible = False
        gbEscalado.Visible = False

        ' Removes any row count left in the caption by an earlier load.
        grpFichero.Text = CStr(grpFichero.Tag)

        Select Case cboFicheros.Text.Substring(0, 1)
            Case "C"
                grpCampana.Visible = False
                Exit Sub
            Case "I"
                grpActualizacion.Visible = False
                grpCampana.Visible = False
                Exit Sub
            Case "A"
                chkSobreescribir.Visible = True
            Case "E"
                grpCampana.Visible = False
                gbEscalado.Visible = True

                ' Fills the sheet list from the DAO and selects the first entry, so
                ' VerFicheroEscalados has a name to read.
                cboEscalado.DataSource = DAO.DAOImportTeleventa.EscaladosObtainNamesSheets("_")
                If cboEscalado.Items.Count > 0 Then cboEscalado.SelectedIndex = 0

            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Enables import only when binding produced rows, so clearing the DataSource also disables it.
    ''' The loaders' checks that follow the binding can disable it again.
    ''' </summary>
    Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete
        btnImportar.Enabled = False
        If Not IsNothing(Grid.Rows) Then
            If Grid.Rows.Count > 0 Then
                btnImportar.Enabled = True
            End If
        End If
    End Sub

    Private Sub cboEscalado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEscalado.SelectedIndexChanged

    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub
End Class
