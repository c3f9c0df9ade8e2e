' Loads one row of the Campanas table into the form and keeps a set of derived minute, hour, call
' and amount figures current while the user edits. A change to the numIDCampana text runs
' LeoCampana, which queries the row and fills or clears the controls. Many of those assignments
' raise TextChanged or SelectedIndexChanged handlers that call CalcularT1, so the figures are
' recomputed as the fields are filled. The cboXSemana selector locks or unlocks the S- and
' D-prefixed inputs. Several buttons open maintenance dialogs and then rebind the matching combo
' box. On load every lookup list is bound before btnActualizarC's Click handler runs.
Imports NorviNor.CRM.SuperClases

Partial Public Class frmCampanas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the Campanas row whose id matches numIDCampana and copies its columns into the
    ''' controls, or resets the controls when no row matches. Each value passes through a
    ''' modFunciones helper (NoNulos, NoNulosBool, NoNulosN, fmtFecha) before it is assigned, so
    ''' null columns are handled by those helpers.
    ''' </summary>
    Private Sub LeoCampana()
        Dim T As New DataTable

        ' An empty id becomes "0". That assignment raises TextChanged, so this method runs once
        ' more for id 0 inside the current call, and then the outer call goes on.
        If Me.numIDCampana.Text = "" Then Me.numIDCampana.Text = "0"
        ' Val keeps only the leading numeric part of the text, and Str turns it back into a string
        ' with a leading space. So "12abc" gives "where id= 12", and text with no leading number
        ' gives id 0.
        Dim qry As String = "select Campanas.* from Campanas where id=" & Str(Val(Me.numIDCampana.Text))

        ' ObtenerDatos returns a DataTable for the query, and only its first row is read below.
        T = modFunciones.ObtenerDatos(qry)

        ' Setting MLL, PrecioH and PrecioM in this branch raises their shared TextChanged handler.
        ' CalcularT1 therefore runs several times during the fill, each time with only the fields
        ' already set.
        If T.Rows.Count > 0 Then
            Me.txtOrdenCampana.Text = modFunciones.NoNulos(T.Rows(0).Item("Orden"))
            Me.cboMotivosUnico.SelectedValue = modFunciones.NoNulos(T.Rows(0).Item("MotivoUnico"))
            Me.chkPedirEnvio.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("FechaEnvio"))
            Me.LI1.Text = modFunciones.NoNulos(T.Rows(0).Item("LI1"))
            Me.LF1.Text = modFunciones.NoNulos(T.Rows(0).Item("LF1"))
            Me.LI2.Text = modFunciones.NoNulos(T.Rows(0).Item("LI2"))
            Me.LF2.Text = modFunciones.NoNulos(T.Rows(0).Item("LF2"))
            Me.LH.Text = modFunciones.NoNulos(T.Rows(0).Item("LH"))
            Me.MI1.Text = modFunciones.NoNulos(T.Rows(0).Item("MI1"))
            Me.MF1.Text = modFunciones.NoNulos(T.Rows(0).Item("MF1"))
            Me.MI2.Text = modFunciones.NoNulos(T.Rows(0).Item("MI2"))
            Me.MF2.Text = modFunciones.NoNulos(T.Rows(0).Item("MF2"))
            Me.MH.Text = modFunciones.NoNulos(T.Rows(0).Item("MH"))
            Me.XI1.Text = modFunciones.NoNulos(T.Rows(0).Item("XI1"))
            Me.XF1.Text = modFunciones.NoNulos(T.Rows(0).Item("XF1"))
            Me.XI2.Text = modFunciones.NoNulos(T.Rows(0).Item("XI2"))
            Me.XF2.Text = modFunciones.NoNulos(T.Rows(0).Item("XF2"))
            Me.XH.Text = modFunciones.NoNulos(T.Rows(0).Item("XH"))
            Me.JI1.Text = modFunciones.NoNulos(T.Rows(0).Item("JI1"))
            Me.JF1.Text = modFunciones.NoNulos(T.Rows(0).Item("JF1"))
            Me.JI2.Text = modFunciones.NoNulos(T.Rows(0).Item("JI2"))
            Me.JF2.Text = modFunciones.NoNulos(T.Rows(0).Item("JF2"))
            Me.JH.Text = modFunciones.NoNulos(T.Rows(0).Item("JH"))
            Me.VI1.Text = modFunciones.NoNulos(T.Rows(0).Item("VI1"))
            Me.VF1.Text = modFunciones.NoNulos(T.Rows(0).Item("VF1"))
            Me.VI2.Text = modFunciones.NoNulos(T.Rows(0).Item("VI2"))
            Me.VF2.Text = modFunciones.NoNulos(T.Rows(0).Item("VF2"))
            Me.VH.Text = modFunciones.NoNulos(T.Rows(0).Item("VH"))
            Me.SI1.Text = modFunciones.NoNulos(T.Rows(0).Item("SI1"))
            Me.SF1.Text = modFunciones.NoNulos(T.Rows(0).Item("SF1"))
            Me.SI2.Text = modFunciones.NoNulos(T.Rows(0).Item("SI2"))
            Me.SF2.Text = modFunciones.NoNulos(T.Rows(0).Item("SF2"))
            Me.SH.Text = modFunciones.NoNulos(T.Rows(0).Item("SH"))
            Me.DI1.Text = modFunciones.NoNulos(T.Rows(0).Item("DI1"))
            Me.DF1.Text = modFunciones.NoNulos(T.Rows(0).Item("DF1"))
            Me.DI2.Text = modFunciones.NoNulos(T.Rows(0).Item("DI2"))
            Me.DF2.Text = modFunciones.NoNulos(T.Rows(0).Item("DF2"))
            Me.DH.Text = modFunciones.NoNulos(T.Rows(0).Item("DH"))
            ' The date column goes through fmtFecha instead of NoNulos, so that helper decides its
            ' text format.
            Me.FePresupuesto.Text = modFunciones.fmtFecha(T.Rows(0).Item("FePresupuesto"))
            Me.SrPresupuesto.Text = modFunciones.NoNulos(T.Rows(0).Item("SrPresupuesto"))
            Me.NrPresupuesto.Text = modFunciones.NoNulos(T.Rows(0).Item("NrPresupuesto"))
            ' Mll is held as a Single and shown with ToString, which uses the current culture's
            ' decimal separator. Under a comma culture 2.5 appears as "2,5", the same form
            ' MLL_TextChanged produces for typed input.
            Dim vParcial As Single
            vParcial = modFunciones.NoNulosN(T.Rows(0).Item("Mll"))
            Me.MLL.Text = vParcial.ToString
            Me.PrecioH.Text = modFunciones.NoNulosN(T.Rows(0).Item("PrecioH"))
            Me.PrecioM.Text = modFunciones.NoNulosN(T.Rows(0).Item("Preciom"))
            ' TipoPrecio is kept in cboPrecio.Tag and mapped to an item index. "H" selects item 0,
            ' "L" selects item 1, and any other value leaves no selection.
            Me.cboPrecio.Tag = modFunciones.NoNulos(T.Rows(0).Item("TipoPrecio"))
            Select Case Me.cboPrecio.Tag
                Case "H"
                    Me.cboPrecio.SelectedIndex = 0
                Case "L"
                    Me.cboPrecio.SelectedIndex = 1
                Case Else
                    Me.cboPrecio.SelectedIndex = -1
            End Select

            ' The HS and MS columns are each converted with CLng, which rounds to a whole number
            ' (halves to even), and both are passed to RevertirHoras to build the text.
            Me.HS.Text = modFunciones.RevertirHoras(CLng(modFunciones.NoNulosN(T.Rows(0).Item("HS"))), CLng(modFunciones.NoNulosN(T.Rows(0).Item("MS"))))
            Me.txtEmpresa.Text = modFunciones.NoNulos(T.Rows(0).Item("Empresa"))
            Me.txtIBAN.Text = modFunciones.NoNulos(T.Rows(0).Item("Iban"))
            Me.txtCCCE.Text = modFunciones.NoNulos(T.Rows(0).Item("Entidad"))
            Me.txtCCCO.Text = modFunciones.NoNulos(T.Rows(0).Item("Oficina"))
            Me.txtCCCD.Text = modFunciones.NoNulos(T.Rows(0).Item("DC"))
            Me.txtCCCC.Text = modFunciones.NoNulos(T.Rows(0).Item("Cuenta"))
            Me.cboFP.SelectedValue = modFunciones.NoNulos(T.Rows(0).Item("FP"))

            Me.cboSectores.SelectedValue = modFunciones.NoNulos(T.Rows(0).Item("Sector"))
            Me.chkMotivoUnico.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("chkMotivoU"))
            Me.chkAceptada.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("Aceptada"))
            Me.chkFacturada.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("Facturada"))
            Me.chkPagada.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("Pagada"))
            Me.chkCerrada.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("Cerrada"))
            Me.chkMostrarTodosArt.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("VerArtCampanaC2"))
            Me.chkAutoClicEscalados.Checked = modFunciones.NoNulosBool(T.Rows(0).Item("AutoClickEscalados"))

        Else
            ' When no row matches, the inputs are cleared. txtOrdenCampana, chkPedirEnvio, MLL and
            ' cboSectores are not touched, so they keep the values of the previous row.
            Me.cboMotivosUnico.SelectedIndex = -1
            Me.chkMotivoUnico.Checked = False
            Me.LI1.Clear()
            Me.LF1.Clear()
            Me.LI2.Clear()
            Me.LF2.Clear()
            Me.LH.Clear()
            Me.MI1.Clear()
            Me.MF1.Clear()
            Me.MI2.Clear()
            Me.MF2.Clear()
            Me.MH.Clear()
            Me.XI1.Clear()
            Me.XF1.Clear()
            Me.XI2.Clear()
            Me.XF2.Clear()
            Me.XH.Clear()
            Me.JI1.Clear()
            Me.JF1.Clear()
            Me.JI2.Clear()
            Me.JF2.Clear()
            Me.JH.Clear()
            Me.VI1.Clear()
            Me.VF1.Clear()
            Me.VI2.Clear()
            Me.VF2.Clear()
            Me.VH.Clear()
            Me.SI1.Clear()
            Me.SF1.Clear()
            Me.SI2.Clear()
            Me.SF2.Clear()
            Me.SH.Clear()
            Me.DI1.Clear()
            Me.DF1.Clear()
            Me.DI2.Clear()
            Me.DF2.Clear()
            Me.DH.Clear()
            Me.HS.Clear()
            Me.FePresupuesto.Clear()
            Me.SrPresupuesto.Text = ""
            Me.NrPresupuesto.Text = ""
            Me.PrecioH.Clear()
            Me.PrecioM.Clear()
            ' Here the first price item is selected, unlike the Case Else above, which selects
            ' none. If the index actually changes, cboPrecio_SelectedIndexChanged recalculates.
            Me.cboPrecio.SelectedIndex = 0
            Me.txtEmpresa.Clear()
            Me.txtIBAN.Clear()
            Me.txtCCCE.Clear()
            Me.txtCCCO.Clear()
            Me.txtCCCD.Clear()
            Me.txtCCCC.Clear()
            Me.cboFP.SelectedIndex = -1
            Me.chkAceptada.Checked = False
            Me.chkFacturada.Checked = False
            Me.chkPagada.Checked = False
            Me.chkCerrada.Checked = False
            Me.chkMostrarTodosArt.Checked = False
            Me.chkAutoClicEscalados.Checked = False
        End If
        ' The DataTable is disposed after every value has been read into the controls.
        T.Dispose()
    End Sub

    ''' <summary>
    ''' Every text change of the id reloads, including each typed character, so typing "12" queries
    ''' id 1 and then id 12.
    ''' </summary>
    Private Sub numIDCampana_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numIDCampana.TextChanged
        LeoCampana()
    End Sub

    ''' <summary>
    ''' Derives minute, hour, call and amount totals per day, week, four-week month and whole run
    ''' from the hours-per-day, positions, days, MLL and price fields. Example: 8 hours a day, 2
    ''' positions, a weekly item starting with "5" and MLL 3 give 60/3 = 20 calls per hour. Before
    ''' Fmt0D formatting, MD = 60*8*2 = 960, MS = 960*5 = 4800, MM = 4800*4 = 19200 and LLD = 20*8*2
    ''' = 320.
    ''' </summary>
    Private Sub CalcularT1()
        Dim jornadas As Double
        Dim cuantasxSem As Integer

        ' Only the first character of cboXSemana's text is used. If it is not 5, 6 or 7,
        ' cuantasxSem stays 0 and every weekly and monthly figure comes out zero.
        If Mid$(Me.cboXSemana.Text, 1, 1) = "5" Then
            cuantasxSem = 5
        ElseIf Mid$(Me.cboXSemana.Text, 1, 1) = "6" Then
            cuantasxSem = 6
        ElseIf Mid$(Me.cboXSemana.Text, 1, 1) = "7" Then
            cuantasxSem = 7
        End If

        ' A positions value that NoNulosN reads as 0 is rewritten to "1". That assignment raises
        ' the shared TextChanged handler, which runs CalcularT1 again before this run continues.
        If modFunciones.NoNulosN(Me.numPosiciones.Text) = 0 Then Me.numPosiciones.Text = "1"
        jornadas = modFunciones.NoNulosN(Me.numHorasDia.Text)
        Dim vParcial As Single
        ' A non-numeric MLL counts as 0. llamadasHora is then set to 0 rather than dividing by
        ' zero, so every call figure is zero.
        If IsNumeric(Me.MLL.Text) Then vParcial = CSng(Me.MLL.Text) Else vParcial = 0
        Dim llamadasHora As Double = If(vParcial = 0, 0, 60 / vParcial)
        ' CLng rounds a fractional day count to a whole number before it multiplies the whole-run
        ' totals.
        Dim cuantosdias As Long = CLng(modFunciones.NoNulosN(Me.numDias.Text))
        Dim Posiciones As Integer = CInt(modFunciones.NoNulosN(Me.numPosiciones.Text))
        ' The month figures multiply the weekly ones by exactly 4 and do not use calendar weeks.
        Me.MD.Text = modFunciones.Fmt0D(60 * jornadas * Posiciones)
        Me.MS.Text = modFunciones.Fmt0D(60 * jornadas * cuantasxSem * Posiciones)
        Me.MM.Text = modFunciones.Fmt0D(60 * jornadas * cuantasxSem * 4 * Posiciones)
        Me.MC.Text = modFunciones.Fmt0D(60 * jornadas * cuantosdias * Posiciones)
        Me.HD.Text = modFunciones.Fmt0D(jornadas)
        Me.HSN.Text = modFunciones.Fmt0D(jornadas * cuantasxSem * Posiciones)
        Me.HM.Text = modFunciones.Fmt0D(jornadas * cuantasxSem * 4 * Posiciones)
        Me.HC.Text = modFunciones.Fmt0D(jornadas * cuantosdias * Posiciones)
        Me.LLH.Text = modFunciones.Fmt0D(llamadasHora)
        Me.LLD.Text = modFunciones.Fmt0D(llamadasHora * jornadas * Posiciones)
        Me.LLS.Text = modFunciones.Fmt0D(llamadasHora * jornadas * cuantasxSem * Posiciones)
        Me.LLM.Text = modFunciones.Fmt0D(llamadasHora * jornadas * cuantasxSem * 4 * Posiciones)
        Me.LLC.Text = modFunciones.Fmt0D(llamadasHora * jornadas * cuantosdias * Posiciones)
        'ImportesMinutos
        Me.IMd.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioM.Text, Me.MD.Text))
        Me.IMS.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioM.Text, Me.MS.Text))
        Me.IMM.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioM.Text, Me.MM.Text))
        Me.IMC.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioM.Text, Me.MC.Text))
        'Importes t1
        If Mid$(cboPrecio.Text, 3, 1) = "H" Then
            ' The third character of cboPrecio's visible text chooses the pricing basis. "H"
            ' multiplies PrecioH by the hour totals and "L" multiplies the same PrecioH by the
            ' call totals, so each item text must keep its letter at that position.
            Me.IDia.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.HD.Text))
            Me.ISem.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.HSN.Text))
            Me.IMes.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.HM.Text))
            Me.ICam.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.HC.Text))
        ElseIf Mid$(cboPrecio.Text, 3, 1) = "L" Then
            Me.IDia.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.LLD.Text))
            Me.ISem.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.LLS.Text))
            Me.IMes.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.LLM.Text))
            Me.ICam.Text = modFunciones.Fmt2D(modFunciones.Multiplicar2(Me.PrecioH.Text, Me.LLC.Text))
        Else
            ' When neither letter matches, the four amount boxes are emptied, and the total below
            ' adds the empty ICam to IMC through Sumar2.
            Me.IDia.Clear()
            Me.ISem.Clear()
            Me.IMes.Clear()
            Me.ICam.Clear()
        End If
        ' ITotal is IMC, the whole-run minute amount priced with PrecioM, plus ICam, the whole-run
        ' amount on the chosen basis.
        Me.ITotal.Text = modFunciones.Fmt2D(modFunciones.Sumar2(Me.IMC.Text, Me.ICam.Text))
    End Sub

    ''' <summary>
    ''' One handler serves six inputs. All six trigger recalculation, but only MLL, PrecioH and
    ''' PrecioM have their decimal separator normalised.
    ''' </summary>
    Private Sub MLL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        numPosiciones.TextChanged,
        numHorasDia.TextChanged,
        numDias.TextChanged,
        MLL.TextChanged,
        PrecioH.TextChanged,
        PrecioM.TextChanged
        ' sender is late bound, so .name and .text are resolved at run time on whichever control
        ' raised the event.
        Dim miName As Object = sender.name
        If miName = Me.MLL.Name OrElse miName = Me.PrecioH.Name OrElse miName = Me.PrecioM.Name Then
            ' The current culture's currency decimal separator sets the direction of the swap.
            ' Under "," a typed "2.5" becomes "2,5", and under "." a typed "2,5" becomes "2.5", so
            ' IsNumeric and the conversions in CalcularT1 read it in that culture.
            Dim miDSep As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
            Dim miCadena As String = sender.text
            Select Case miDSep
                Case ","
                    miCadena = Replace(miCadena, ".", ",")
                Case "."
                    miCadena = Replace(miCadena, ",", ".")
            End Select
            ' Mono's MaskedTextBox raises TextChanged even for the same text, so only a changed text is assigned.
            If sender.text <> miCadena Then sender.text = miCadena
            ' Rewriting the text re-enters this handler once, and on that pass the text already
            ' matches, so nothing more is assigned. Moving the selection start to the end keeps
            ' the caret after the replaced character.
            sender.Select(Len(sender.text), 1)
        End If
        ' Recalculation runs after any rewrite, so it works from the normalised text.
        CalcularT1()
    End Sub

    ''' <summary>
    ''' CalcularT1 reads cboPrecio's text directly, so a new price type only needs a recalculation.
    ''' </summary>
    Private Sub cboPrecio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrecio.SelectedIndexChanged
        CalcularT1()
    End Sub

    ''' <summary>
    ''' GridC's columns are cleared and every lookup combo is bound first. btnActualizarC is clicked
    ''' last, so its Click handler runs with the lists already loaded.
    ''' </summary>
    Private Sub frmCampanas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.GridC.Columns.Clear()
        CargarListas()
        CargarAcciones()
        CargarResultados()
        CargarArticulos()
        CargarPerfiles()
        CargarOperadores()
        CargarFP()
        CargarCuestionarios()
        BC.Base.CargarSectores(Me.cboSectores)
        Me.btnActualizarC.PerformClick()
    End Sub

    ''' <summary>
    ''' The first character of cboXSemana's text decides which S- and D-prefixed inputs stay
    ''' editable. CalculaD runs after their state is set.
    ''' </summary>
    Private Sub cboXSemana_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboXSemana.SelectedIndexChanged
        ' "5" clears and locks both groups. "6" unlocks the S inputs and clears and locks the D
        ' group. Any other value unlocks both. SH and DH are made editable in no branch, and the S
        ' group is not cleared when "6" is chosen.
        Select Case Mid$(cboXSemana.Text, 1, 1)
            Case "5"
                Me.SI1.Clear()
                Me.SI2.Clear()
                Me.SF1.Clear()
                Me.SF2.Clear()
                Me.SH.Clear()
                Me.DI1.Clear()
                Me.DI2.Clear()
                Me.DF1.Clear()
                Me.DF2.Clear()
                Me.DH.Clear()
                Me.SI1.ReadOnly = True
                Me.SI2.ReadOnly = True
                Me.SF1.ReadOnly = True
                Me.SF2.ReadOnly = True
                Me.SH.ReadOnly = True
                Me.DI1.ReadOnly = True
                Me.DI2.ReadOnly = True
                Me.DF1.ReadOnly = True
                Me.DF2.ReadOnly = True
                Me.DH.ReadOnly = True
            Case "6"
                Me.SI1.ReadOnly = False
                Me.SI2.ReadOnly = False
                Me.SF1.ReadOnly = False
                Me.SF2.ReadOnly = False
                Me.DI1.Clear()
                Me.DI2.Clear()
                Me.DF1.Clear()
                Me.DF2.Clear()
                Me.DH.Clear()
                Me.DI1.ReadOnly = True
                Me.DI2.ReadOnly = True
                Me.DF1.ReadOnly = True
                Me.DF2.ReadOnly = True
                Me.DH.ReadOnly = True
            Case Else
                Me.SI1.ReadOnly = False
                Me.SI2.ReadOnly = False
                Me.SF1.ReadOnly = False
                Me.SF2.ReadOnly = False
                Me.DI1.ReadOnly = False
                Me.DI2.ReadOnly = False
                Me.DF1.ReadOnly = False
                Me.DF2.ReadOnly = False
        End Select
        CalculaD()
    End Sub

    ''' <summary>
    ''' DisplayMember and ValueMember are set before DataSource, so the binding uses them as soon as
    ''' the list is attached, and ResetText then clears the combo's text. Every Cargar method here
    ''' follows this order.
    ''' </summary>
    Private Sub CargarListas()
        With cboLT
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaListasT()
            .ResetText()
        End With
    End Sub

    Private Sub CargarAcciones()
        With cboAcciones
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaAcciones("")
            .ResetText()
        End With
    End Sub

    Private Sub CargarResultados()
        With cboResultados
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaResultados("")
            .ResetText()
        End With
    End Sub

    Private Sub CargarArticulos()
        With cboArticulo
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaArticulos()
            .ResetText()
        End With
        ' cboMotivosUnico is bound to its own call of TablaArticulos, and LeoCampana selects its
        ' item by the MotivoUnico column.
        With cboMotivosUnico
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaArticulos()
            .ResetText()
        End With
    End Sub

    Private Sub CargarPerfiles()
        With cboPerfiles
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaPerfiles()
            .ResetText()
        End With
    End Sub

    Private Sub CargarOperadores()
        With cboOpe
            .DisplayMember = "NDescripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaOperadores("")
            .ResetText()
        End With
    End Sub

    Private Sub CargarCuestionarios()
        With cboCuestionario
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaCuestionarios()
            .ResetText()
        End With
    End Sub

    ''' <summary>
    ''' Both cboFP and cboFpC are rebound here and both Tags are set to ".", so either FP button
    ''' reloads both lists.
    ''' </summary>
    Private Sub CargarFP()
        With cboFP
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaFP()
            .ResetText()
            .Tag = "."
        End With
        With cboFpC
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            .DataSource = modAccesoDatos.TablaFP()
            .ResetText()
            .Tag = "."
        End With
    End Sub

    ''' <summary>
    ''' Seven buttons share this handler, which branches on the sender's name. For each maintenance
    ''' dialog it opens the modal window and rebinds the related combo. It then lets pending
    ''' messages run with Application.DoEvents, reselects the returned code if one came back and
    ''' focuses the combo.
    ''' </summary>
    Private Sub btnListas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListas.Click, btnAcciones.Click, btnResultados.Click,
                                                                                             btnOportunidades.Click, btnOpe.Click, btnFP.Click, btnFPC.Click
        Dim miName As Object = sender.name
        If miName = Me.btnListas.Name Then
            Dim s As String = modFunciones.LlamaMantenimientoModal(Me, "ListasT")
            CargarListas()
            Application.DoEvents()
            ' An empty return string skips the reselect, so the combo keeps whatever state the
            ' rebinding left.
            If s <> "" Then Me.cboLT.SelectedValue = s
            Me.cboLT.Focus()
        ElseIf miName = Me.btnAcciones.Name Then
            Dim s As String = modFunciones.LlamaMantenimientoModal(Me, "AccionesTipo")
            CargarAcciones()
            Application.DoEvents()
            If s <> "" Then Me.cboAcciones.SelectedValue = s
            Me.cboAcciones.Focus()
        ElseIf miName = Me.btnResultados.Name Then
            Dim s As String = modFunciones.LlamaMantenimientoModal(Me, "Resultados")
            CargarResultados()
            Application.DoEvents()
            If s <> "" Then Me.cboResultados.SelectedValue = s
            Me.cboResultados.Focus()
        ElseIf miName = Me.btnOportunidades.Name Then
            ' Articles are maintained through clsMantenimientos.ArticulosModal with
            ' modFunciones.vvvAplicacion instead of LlamaMantenimientoModal, but the
            ' reload-and-reselect order is the same.
            Dim M As New NorviNor.CRM.Mantenimientos.clsMantenimientos
            Dim s As String = M.ArticulosModal(modFunciones.vvvAplicacion)
            CargarArticulos()
            Application.DoEvents()
            If s <> "" Then Me.cboArticulo.SelectedValue = s
            Me.cboArticulo.Focus()
        ElseIf miName = Me.btnOpe.Name Then
            ' No list is reloaded for cboOpe. Cls.Colaboradores.Ficha.Abrir receives the current
            ' value, and its return becomes the new selection.
            With cboOpe
                Dim z = Cls.Colaboradores.Ficha.Abrir(.SelectedValue, True, modFunciones.vvvAplicacion)
                .SelectedValue = z
            End With
        ElseIf miName = Me.btnCuestionarios.Name Then
            Dim s As String = modFunciones.LlamaManModal(Me, "Cuestionarios", IIf(cboCuestionario.SelectedIndex >= 0, cboCuestionario.SelectedValue, ""))
            CargarCuestionarios()
            Application.DoEvents()
            If s <> "" Then Me.cboCuestionario.SelectedValue = s
            Me.cboCuestionario.Focus()
        ElseIf miName = Me.btnFP.Name Then
            Dim s As String = modFunciones.LlamaMantenimientoModal(Me, "TiposFP")
            CargarFP()
            Application.DoEvents()
            If s <> "" Then Me.cboFP.SelectedValue = s
            Me.cboFP.Focus()
        ElseIf miName = Me.btnFPC.Name Then
            ' Both FP buttons open the same "TiposFP" maintenance; only the combo that is
            ' reselected and focused differs.
            Dim s As String = modFunciones.LlamaMantenimientoModal(Me, "TiposFP")
            CargarFP()
            Application.DoEvents()
            If s <> "" Then Me.cboFpC.SelectedValue = s
            Me.cboFpC.Focus()
        End If
    End Sub

End Class
