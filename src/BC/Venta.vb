' Prices and totals order lines in a Windows Forms grid, and builds the file path for a saved
' order. Small parsing helpers read the promotion text "N+M" and the percent discount text.
' Arithmetic helpers return rounded discount and tax amounts. CalcularLinea chains these helpers
' for one row: it reads the row's cells, looks up the article's IPV and IBA amounts, computes
' gross, discount, base, IVA, REQ, bonus units and line total, and writes each one back to the
' row. CalcularTotalesConIVA binds a per-order tax breakdown, sums it into the displayed total and
' the commissions, and reads shared values such as vvvIVAPortes, vvvDecimales and
' MiRutaArchivoPedidos that this class never sets.
Namespace BC
''' <summary>
''' Every member is Shared and the class keeps no fields, so callers pass grids and values in and
''' read results from return values, ByRef arguments or the grid cells.
''' </summary>
Public Class Venta

    ''' <summary>
    ''' Returns the free units a promotion "N+M" grants: M units for each whole N in the quantity.
    ''' For "10+2" and quantity 25, the "+" is at position 3, so N=10 and M=2, applications =
    ''' Int(2.5) = 2, and the result is 4. Text with no "+" or starting with "+" gives 0.
    ''' </summary>
    Public Shared Function UDBonificadas(ByVal _promo As String, ByVal _cantidad As Double) As Double
        Dim _UDBonificadas As Double = 0

        Dim _AuxPos As Integer
        Dim _AuxCantidadPromo As Integer
        Dim _AuxBonificacionPromo As Integer
        Dim _AuxNumeroAplicaciones As Integer
        Dim _AuxCantidadBonificada As Double = 0

        If Not IsNothing(_promo) And Not IsNothing(_cantidad) Then
            If NoNulosN(_cantidad) > 0 Then
                _AuxPos = InStr(_promo, "+")
                ' InStr is 1-based and returns 0 when "+" is absent, so "> 1" also requires at
                ' least one character before the sign.
                If _AuxPos > 1 Then
                    'Sacamos cantidad de la promoción
                    If IsNumeric(Mid(_promo, 1, _AuxPos - 1)) Then
                        ' The value is converted to Single and then stored in an Integer, so a
                        ' fractional count such as "2.6" becomes a whole number before it is used
                        ' as a divisor.
                        _AuxCantidadPromo = CSng(Mid(_promo, 1, _AuxPos - 1))
                    Else
                        _AuxCantidadPromo = 0
                    End If
                    'Sacamos cantidad de la bonificación
                    If IsNumeric(Mid(_promo, _AuxPos + 1)) Then
                        _AuxBonificacionPromo = CSng(Mid(_promo, _AuxPos + 1))
                    Else
                        _AuxBonificacionPromo = 0
                    End If
                    'Calculamos nº de veces que aplica la promoción a lo pedido
                    'Calculo nuevo 23/07/2019
                    If _AuxCantidadPromo <> 0 Then
                        ' A zero N leaves the number of applications at its default of 0, so the
                        ' function returns 0 instead of dividing by zero.
                        _AuxNumeroAplicaciones = Int(_cantidad / _AuxCantidadPromo)
                    End If
                    ' Below N, Int already gives 0 applications, so a quantity of 7 against "10+2"
                    ' returns 0 by either route.
                    If _cantidad >= _AuxCantidadPromo Then
                        _AuxCantidadBonificada = _AuxNumeroAplicaciones * _AuxBonificacionPromo
                    End If
                End If
            End If
        End If

        Return _AuxCantidadBonificada

    End Function

    ''' <summary>
    ''' Snaps a quantity to a multiple of the promotion's N. Exact multiples are kept, quantities
    ''' below N rise to N, and other quantities drop to the highest multiple below them. With "6+1":
    ''' 18 stays 18, 14 becomes 12 (Int(14/6)=2, 2*6), and 4 becomes 6. A promotion with no "+" or
    ''' with a zero or non-numeric N returns the quantity unchanged, and a zero quantity returns 0.
    ''' </summary>
    Public Shared Function PromoMultiploExacto(ByVal _promo As String, ByVal _cantidad As Double) As Double
        Dim _PromoMultiplo As Double = _cantidad
        Dim _AuxPos As Integer
        Dim _AuxCantidadPromo As Long
        Dim _AuxNumeroAplicaciones As Long
        Dim _AuxCantidadBonificada As Double = 0

        If IsNothing(_promo) Then
            Return _cantidad
        ElseIf IsNothing(_cantidad) Then
            Return 0
        ElseIf NoNulosN(_cantidad) = 0 Then
            Return 0
        End If

        _AuxPos = InStr(_promo, "+")
        If _AuxPos = 0 Then
            Return _cantidad
        End If

        _AuxPos = InStr(_promo, "+")
        ' If "+" is the first character, Mid takes zero characters, and the empty text is not
        ' numeric, so N becomes 0 and the quantity comes back unchanged at the check below.
        If IsNumeric(Mid(_promo, 1, _AuxPos - 1)) Then
            ' The numeric text is converted implicitly into the Long N.
            _AuxCantidadPromo = Mid(_promo, 1, _AuxPos - 1)
        Else
            _AuxCantidadPromo = 0
        End If

        If _AuxCantidadPromo = 0 Then
            Return _cantidad
        End If

        'Calculamos nº de veces que aplica la promoción a lo pedido
        _AuxNumeroAplicaciones = Int(_cantidad / _AuxCantidadPromo)

        ' Mod on a Double quantity and a Long N: 14 Mod 6 = 2, so 14 takes the Else branch, while
        ' 18 Mod 6 = 0 keeps 18.
        If _cantidad Mod _AuxCantidadPromo = 0 Then
            _PromoMultiplo = _cantidad
        Else
            ' Zero applications means the quantity is below N, so the minimum sale is N itself.
            If _AuxNumeroAplicaciones = 0 Then
                _PromoMultiplo = _AuxCantidadPromo
            Else
                _PromoMultiplo = _AuxCantidadPromo * _AuxNumeroAplicaciones
            End If
        End If

        Return _PromoMultiplo

    End Function

    ''' <summary>
    ''' Divides a pack price by its unit count and rounds to 2 decimals half-to-even: 12.50 / 6 =
    ''' 2.0833 gives 2.08. Type "C" returns 0, and any exception also returns 0.
    ''' </summary>
    Public Shared Function PrecioUnidad(ByVal _pc As Double, ByVal _ud As Double, ByVal _tu As String) As Double
        Dim _PrecioUnidad As Double
        Try
            If Not IsNumeric(_pc) Then
                Return 0
            End If

            If Not IsNumeric(_ud) Then
                Return 0
            End If

            If _tu = "C" Then
                Return 0
            End If

            ' Double division by zero gives Infinity or NaN rather than throwing, so this guard is
            ' what makes a zero unit count return 0.
            If _pc <> 0 And _ud <> 0 Then
                _PrecioUnidad = Math.Round((_pc / _ud), 2, MidpointRounding.ToEven)
            Else
                _PrecioUnidad = 0
            End If

            Return _PrecioUnidad

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Net price after a percent discount: gross 20.00 with 15 gives 20 - 3 = 17.00, rounded to 2
    ''' decimals half-to-even. A zero gross or zero percent returns the gross as it is, and an
    ''' exception also returns the gross.
    ''' </summary>
    Public Shared Function NetoDesdepDto(ByVal _pbruto As Double, ByVal _pDto As Double) As Double
        Dim _PrecioNeto As Double
        Try
            Dim _Descuento As Double = 0

            If IsNothing(_pbruto) Then
                Return 0
            End If

            If IsNothing(_pDto) Then
                If IsNumeric(_pbruto) Then
                    Return _pbruto
                Else
                    Return 0
                End If
            End If

            If Not IsNumeric(_pbruto) Then
                Return 0
            End If

            If Not IsNumeric(_pDto) Then
                Return _pbruto
            End If

            If _pbruto <> 0 And _pDto <> 0 Then
                _Descuento = _pbruto * _pDto / 100
                _Descuento = _pbruto - _Descuento
                _PrecioNeto = Math.Round(_Descuento, 2, MidpointRounding.ToEven)
            Else
                ' This branch returns the gross unrounded, unlike the discounted branch.
                _PrecioNeto = _pbruto
            End If

            Return _PrecioNeto
        Catch ex As Exception
            Return _pbruto
        End Try
    End Function

    ''' <summary>
    ''' Discount amount only: gross * percent / 100, rounded to 2 decimals, for example 19.99 at 10
    ''' gives 1.999 and then 2.00. A zero input or an exception gives 0. CalcularLinea uses this for
    ''' the IDTO cell.
    ''' </summary>
    Public Shared Function IDTOdesdepDto(ByVal _pbruto As Double, ByVal _pDto As Double) As Double
        Dim _IDescuento As Double
        Try
            Dim _Descuento As Double = 0

            If IsNothing(_pbruto) Then
                Return 0
            End If

            If IsNothing(_pDto) Then
                If IsNumeric(_pbruto) Then
                    Return 0
                Else
                    Return 0
                End If
            End If

            If Not IsNumeric(_pbruto) Then
                Return 0
            End If

            If Not IsNumeric(_pDto) Then
                Return 0
            End If

            If _pbruto <> 0 And _pDto <> 0 Then
                _Descuento = _pbruto * _pDto / 100
                _IDescuento = Math.Round(_Descuento, 2, MidpointRounding.ToEven)
            Else
                _IDescuento = 0
            End If

            Return _IDescuento
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Tax amount: base * rate / 100, rounded to 4 decimals half-to-even. CalcularLinea calls it
    ''' for both the IVA and the REQ rate and then rounds the result again to 2 decimals, so 21.20
    ''' at 21 gives 4.452 here and 4.45 there.
    ''' </summary>
    Public Shared Function IIVA(ByVal _Base As Double, ByVal _pIVA As Double) As Double
        Dim _IIVA As Double
        Try
            Dim _Descuento As Double = 0

            If IsNothing(_Base) Then
                Return 0
            End If

            If IsNothing(_pIVA) Then
                If IsNumeric(_Base) Then
                    Return 0
                Else
                    Return 0
                End If
            End If

            If Not IsNumeric(_Base) Then
                Return 0
            End If

            If Not IsNumeric(_pIVA) Then
                Return 0
            End If

            If _Base <> 0 And _pIVA <> 0 Then
                _Descuento = _Base * _pIVA / 100
                _IIVA = Math.Round(_Descuento, 4, MidpointRounding.ToEven)
            Else
                _IIVA = 0
            End If

            Return _IIVA
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Shipping plus its IVA, and also its REQ when the customer flag is "S", using the shared
    ''' rates vvvIVAPortes and vvvREQPortes. With 10 and rates 21 and 5.2 it returns 10 + 2.10 +
    ''' 0.52 = 12.62, without rounding. Zero shipping or any exception gives 0.
    ''' </summary>
    Public Shared Function PortesConIVA(ByVal _Portes As Double, ByVal _ClteREQ As String) As Double
        Try
            Dim vvvTotaIVA As Double = 0
            Dim vvvTotalREQ As Double = 0

            If _Portes = 0 Then
                Return 0
            End If

            If vvvIVAPortes <> 0 Then
                vvvTotaIVA = _Portes * vvvIVAPortes / 100
            End If

            If _ClteREQ = "S" Then
                If vvvREQPortes <> 0 Then
                    vvvTotalREQ = _Portes * vvvREQPortes / 100
                End If
            End If

            Return _Portes + vvvTotaIVA + vvvTotalREQ

        Catch ex As Exception
            Return 0
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Turns discount text into a percent number: "15" and "15%" both give 15. The "%" is removed
    ''' wherever it appears. IsNumeric and CDbl follow the current culture's decimal separator, and
    ''' any text still not numeric gives 0.
    ''' </summary>
    Public Shared Function pDtoDesdeDescuento(ByVal _D As String) As Double
        Dim _pDto As Double
        Try
            Dim _iDto As Double = 0

            If IsNothing(_D) Then
                Return 0
            End If

            If String.IsNullOrEmpty(_D) Then
                Return 0
            End If

            If IsNumeric(_D) Then
                Return CDbl(_D)
            End If

            _D = _D.Replace("%", "")

            If IsNumeric(_D) Then
                Return CDbl(_D)
            End If

            Return 0

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Rounds to 2 decimals with half-to-even on exact midpoints: 0.125 gives 0.12 and 0.375 gives
    ''' 0.38. Every money cell that CalcularLinea writes passes through here.
    ''' </summary>
    Public Shared Function Redondeo2D(ByVal _D As Double) As Double
        Try
            Return Math.Round(_D, 2, MidpointRounding.ToEven)
        Catch ex As Exception
            Return _D
        End Try
    End Function

    ''' <summary>
    ''' Recomputes every derived cell of row _l from its input cells. The row must contain each
    ''' column named below, and any exception is shown to the user through Avisos.Exclamacion, so
    ''' cells not yet written keep their old values.
    ''' </summary>
    Public Shared Sub CalcularLinea(ByRef grid As DataGridView, ByVal _l As Long)
        Try
            Dim vvvCantidad As Double
            Dim _AuxBonif As Double = 0
            Dim pDTO As Single = 0.0
            Dim Dto As String
            Dim Promo As String
            Dim vvvUD As Double = 0
            Dim vvvBruto As Double = 0
            Dim vvvPVL As Double = 0
            Dim vvvPVP As Double = 0
            Dim _CMinima As Double = 0
            Dim vvvCBonif As Double = 0
            Dim vvvCTotal As Double = 0
            Dim vvvIDTO As Double = 0
            Dim vvvImporte As Double = 0
            Dim vvvBase As Double = 0
            Dim vvvTotaIVA As Double = 0
            Dim vvvTotalREQ As Double = 0
            Dim pIVA As Single = 0.0
            Dim pREQ As Single = 0.0
            Dim vvvIPV As Double = 0
            Dim vvvIBA As Double = 0
            Dim _TU As String = ""
            Dim _UD_Caja As Single = 1

            vvvCantidad = NoNulosN(grid.Rows(_l).Cells("Cantidad").Value)
            _CMinima = NoNulosN(grid.Rows(_l).Cells("CMinima").Value)
            vvvCBonif = NoNulosN(grid.Rows(_l).Cells("CBonif").Value)
            vvvPVP = NoNulosN(grid.Rows(_l).Cells("Precio").Value)
            vvvPVL = NoNulosN(grid.Rows(_l).Cells("PRECIO_HOY").Value)

            vvvCTotal = vvvCantidad + vvvCBonif

            vvvIPV = 0
            vvvIBA = 0
            ' TU selects the unit type, and "B" means the article's IPV and IBA are per box and
            ' must be divided down to units.
            _TU = NoNulos(grid.Rows(_l).Cells("TU").Value)   'siempre guardo _UD = Unidades desde el stock del pedido y guardado de reserva cuando llegamos aquí
            _UD_Caja = CSng(NoNulosN(grid.Rows(_l).Cells("UD_CAJA").Value)) 'para sumar el IPV del cod asociado, hay que tenerlo en unidades

            ' Single quotes in the article code are doubled so the quoted literal in the query
            ' keeps its shape. A code with no Articulos row leaves IPV and IBA at 0.
            Dim sqlSelect As String = String.Format("Select IPV,IBA from Articulos where Codigo='{0}'", Convert.ToString(grid.Rows(_l).Cells("Artículo").Value).Replace("'", "''"))
            Dim ds As DataTable = ObtenerDatos(sqlSelect)
            If ds.Rows.Count > 0 Then
                vvvIBA = NoNulosN(ds.Rows(0).Item("IBA"))
                vvvIPV = NoNulosN(ds.Rows(0).Item("IPV"))

                ' Example: an IPV of 6 per box with UD_CAJA 12 and a quantity of 24 gives 6/12 =
                ' 0.5 per unit and then 0.5 * 24 = 12. A zero box size is treated as 1.
                If _TU = "B" Then          'si computa en cajas, hay que dividirlo
                    If _UD_Caja = 0 Then _UD_Caja = 1  'para que no sucedan aberraciones
                    vvvIPV = IIf(vvvIPV <> 0, vvvIPV / _UD_Caja, 0)
                    vvvIBA = IIf(vvvIBA <> 0, vvvIBA / _UD_Caja, 0)
                End If

                vvvIPV *= vvvCantidad  'multiplico el IPV por la cantidad SIEMPRE (si es el cod distribuidor como si es el cod asociado)
                vvvIBA *= vvvCantidad
            Else
                vvvIPV = 0
                vvvIBA = 0
            End If
            ds.Dispose()

            ' Rates are rounded to 2 decimals and then stored in Single variables, which is the
            ' precision IIVA receives.
            pIVA = Redondeo2D(NoNulosN(grid.Rows(_l).Cells("pIVA").Value))
            pREQ = Redondeo2D(NoNulosN(grid.Rows(_l).Cells("pREQ").Value))

            Dto = NoNulos(grid.Rows(_l).Cells("Descuento").Value)
            Promo = NoNulos(grid.Rows(_l).Cells("Promo").Value)

            ' Gross uses the Precio cell, while the base below uses PRECIO_HOY plus the IPV and
            ' IBA amounts. The discount amount is computed from the gross but is not subtracted
            ' from the base.
            vvvBruto = Redondeo2D(vvvCantidad * vvvPVP)
            pDTO = pDtoDesdeDescuento(Dto)

            ' Example: quantity 10, Precio 2.50 and Descuento "10%" give Bruto 25.00, %DTO 10 and
            ' IDTO 2.50.
            vvvIDTO = Redondeo2D(IDTOdesdepDto(vvvBruto, pDTO))
            ' Example: PRECIO_HOY 2.00 and IPV 1.20 give Base 21.20. IVA at 21% gives 4.45, REQ at
            ' 5.2% gives 1.10, and Importe is 26.75.
            vvvBase = Redondeo2D(vvvCantidad * vvvPVL + vvvIPV + vvvIBA)

            vvvTotaIVA = Redondeo2D(IIVA(vvvBase, pIVA))
            vvvTotalREQ = Redondeo2D(IIVA(vvvBase, pREQ))

            _AuxBonif = UDBonificadas(Promo, vvvCantidad)
            ' With a zero quantity the row keeps the CBonif value it already had, and otherwise
            ' the promotion result replaces it.
            If vvvCantidad <> 0 Then
                vvvCBonif = _AuxBonif
            End If

            vvvImporte = Redondeo2D(vvvBase + vvvTotaIVA + vvvTotalREQ)

            grid.Rows(_l).Cells("IPV").Value = vvvIPV
            grid.Rows(_l).Cells("IBA").Value = vvvIBA
            grid.Rows(_l).Cells("CBonif").Value = vvvCBonif
            grid.Rows(_l).Cells("%DTO").Value = pDTO
            ' CTotal is written from the bonus as updated above, so it includes the promotion's
            ' free units.
            grid.Rows(_l).Cells("CTotal").Value = vvvCantidad + vvvCBonif
            grid.Rows(_l).Cells("IDTO").Value = vvvIDTO
            grid.Rows(_l).Cells("Bruto").Value = vvvBruto
            grid.Rows(_l).Cells("Base").Value = vvvBase
            grid.Rows(_l).Cells("I_IVA").Value = vvvTotaIVA
            grid.Rows(_l).Cells("I_REQ").Value = vvvTotalREQ
            grid.Rows(_l).Cells("Importe").Value = vvvImporte

        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "NorviNor.CRM.BC.Venta.CalcularLinea")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the order's tax breakdown into gridIVA, sums its Base and Total columns, sets the two
    ''' commission amounts from the rates passed in vComisionOV and vComisionSV, and writes either
    ''' the base or the total to numImporte. Type "E" reads the sales breakdown. Any other type
    ''' reads the reservations breakdown and also adds shipping with its tax.
    ''' </summary>
    Public Shared Sub CalcularTotalesConIVA(ByRef gridIVA As DataGridView, ByRef numImporte As MaskedTextBox, _
                                            ByRef vComisionO As Double, ByRef vComisionOV As Double, ByRef vComisionS As Double, ByRef vComisionSV As Double, _
                                            ByVal _fecha As String, ByVal _sr As String, ByVal _nr As Long, ByVal _tipo As String, _
                                            Optional ByVal _sportes As String = "0,00", Optional ByVal _campana As String = "", Optional ByVal _lista As String = "", _
                                            Optional ByVal _IDLista As Long = 0, Optional ByVal _ContactoID As Long = 0, Optional ByVal _ContactoTipo As String = "", _
                                            Optional ByVal _ClteREQ As String = "N")
        Try
            Dim vvvBase As Double = 0
            Dim idx As Integer = 0
            Dim vvvImporteConPortes As Double = 0
            Dim pIVA As Single = 0.0
            Dim pREQ As Single = 0.0
            Dim vvvPortes As Single      'gastos de envío
            Dim vvvIPVConIVA As Double       'Gastos incorporados al PVP con IVA
            Dim vvvIBAConIVA As Double       'Gastos incorporados a la Base con IVA

            ' An invalid date is replaced by today so the CDate calls below do not throw.
            If Not IsDate(_fecha) Then
                _fecha = Now.ToShortDateString
            End If

            _sportes = Utils.QuitarSimboloMonedayEspacio(_sportes)
            ' The shipping text is parsed in the current culture after the currency symbol and
            ' spaces are stripped, and a failed parse leaves shipping at 0.
            Single.TryParse(_sportes, vvvPortes)

            If _tipo = "E" Then
                gridIVA.DataSource = NorviNor.CRM.DAO.DAOPedidos.Ventas_GetDesgloseIVAxPedido(CDate(_fecha), _sr, _nr)
            Else
                gridIVA.DataSource = NorviNor.CRM.DAO.DAOPedidos.Reservas_GetDesgloseIVAxPedido(CDate(_fecha), _sr, _nr, _campana, _lista, _IDLista, _ContactoID, _ContactoTipo)
                ' Reservations start the total from the taxed shipping, and the row totals are
                ' then added on top.
                vvvImporteConPortes = PortesConIVA(vvvPortes, _ClteREQ)
            End If

            If gridIVA.Rows.Count > 0 Then
                For idx = 0 To gridIVA.Columns.Count - 1
                    If gridIVA.Columns(idx).Name.ToUpper = "%IVA" Or gridIVA.Columns(idx).Name.ToUpper = "%REQ" Then
                        gridIVA.Columns(idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Else
                        gridIVA.Columns(idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' "C" followed by vvvDecimales is a currency format with that many
                        ' decimals.
                        gridIVA.Columns(idx).DefaultCellStyle.Format = "C" & vvvDecimales.ToString
                    End If
                Next

                For idx = 0 To gridIVA.Rows.Count - 1
                    vvvBase += NoNulosN(gridIVA.Rows(idx).Cells("Base").Value)
                    vvvImporteConPortes += NoNulosN(gridIVA.Rows(idx).Cells("Total").Value)
                Next
            Else
                ' An empty breakdown discards the shipping amount and leaves the base at 0, so
                ' both commissions also stay 0.
                vvvImporteConPortes = 0
            End If

            vComisionO = 0
            vComisionS = 0

            If Not vvvBase = 0 Then
                ' Example: a base of 200 with a rate of 5 gives a commission of 10.
                vComisionO = vvvBase * (vComisionOV / 100)
                vComisionS = vvvBase * (vComisionSV / 100)
            End If

            ' When vvvShowBaseIVAinActions is set, the box shows the base without tax or shipping.
            If vvvShowBaseIVAinActions Then  'si tiene valor yo mostraré la base
                numImporte.Text = FormatCurrency(vvvBase, 2)
            Else
                numImporte.Text = FormatCurrency(vvvImporteConPortes, 2)
            End If

        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "NorviNor.CRM.BC.Venta.CalcularTotalesConIVA")
        End Try

    End Sub

    ''' <summary>
    ''' Colours the CTOTAL cell red when the total exceeds the stock for its unit type. "C" compares
    ''' with STOCK_C, while "U" and "B" compare with STOCK_U. The colour is first reset to white, so
    ''' a row that no longer exceeds stock, or has a total of zero or less, clears its mark. Other
    ''' unit types are never marked.
    ''' </summary>
    Public Shared Sub MarcarSinStock(ByRef grid As DataGridView, ByVal l As Long)
        grid.Rows(l).Cells("CTOTAL").Style.BackColor = Color.White

        Dim vvvCTotal As Double
        Dim CStock As Double
        Dim UStock As Double

        vvvCTotal = NoNulosN(grid.Rows(l).Cells("CTOTAL").Value)
        If vvvCTotal <= 0 Then  'cantidad a pedir
            Return
        End If

        CStock = NoNulosN(grid.Rows(l).Cells("STOCK_C").Value)
        UStock = NoNulosN(grid.Rows(l).Cells("STOCK_U").Value)
        Dim _Unidad As String = NoNulos(grid.Rows(l).Cells("TU").Value)

        If _Unidad = "C" Then
            If vvvCTotal > 0 And vvvCTotal > CStock Then
                grid.Rows(l).Cells("CTOTAL").Style.BackColor = Color.Red
            End If
        ElseIf _Unidad = "U" Or _Unidad = "B" Then
            If vvvCTotal > 0 And vvvCTotal > UStock Then
                grid.Rows(l).Cells("CTOTAL").Style.BackColor = Color.Red
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the line grid's columns from scratch. Widths are read with GetSetting under
    ''' frmName, section "Grid", with a default of 100 or 200. Some setting keys differ from the
    ''' column names (for example "C_Bonificada" and "I Neto"), so any code that saves widths must
    ''' use these same keys.
    ''' </summary>
    Public Shared Sub PrepararGridC1(ByRef grid As DataGridView, ByVal frmName As String)
        Try
            Dim nombreColumna As String
            Dim btn As DataGridViewButtonColumn = Nothing

            grid.Columns.Clear()

            grid.Columns.Add("ID", "ID")
            grid.Columns("ID").Visible = False

            grid.Columns.Add("Codigo", "Código")
            grid.Columns.Add("Descripcion", "Descripción")
            grid.Columns.Add("Cantidad", "Cantidad")
            grid.Columns.Add("CMinima", "C Mínima")
            grid.Columns.Add("Venta", "P.V.P.")
            grid.Columns.Add("Coste", "P.V.L.")
            grid.Columns.Add("Descuento", "Descuento")
            grid.Columns.Add("CBonif", "C Bonif")
            grid.Columns.Add("%DTO", "% DTO")
            grid.Columns.Add("CTotal", "C Total")
            grid.Columns.Add("IDTO", "I DTO")
            grid.Columns.Add("Base", "Base IVA")
            grid.Columns.Add("PIVA", "% IVA")
            grid.Columns.Add("IIVA", "I IVA")
            grid.Columns.Add("PREQ", "% REQ")
            grid.Columns.Add("IREQ", "I REQ")
            grid.Columns.Add("Importe", "Importe")
            grid.Columns.Add("GIVA", "indice")
            grid.Columns.Add("Incluido", "Incluido")
            btn = New DataGridViewButtonColumn
            btn.HeaderText = ""
            btn.Name = "Borrar"
            btn.Text = "Borrar"
            btn.UseColumnTextForButtonValue = True
            grid.Columns.Add(btn)

            grid.Columns("GIVA").Visible = False
            grid.Columns("Incluido").Visible = False

            'Ancho de columnas
            grid.Columns("Codigo").Width = GetSetting(frmName, "Grid", "Codigo", 100)
            grid.Columns("Descripcion").Width = GetSetting(frmName, "Grid", "Descripcion", 200)
            grid.Columns("Cantidad").Width = GetSetting(frmName, "Grid", "Cantidad", 100)
            grid.Columns("CMinima").Width = GetSetting(frmName, "Grid", "C Mínima", 100)
            grid.Columns("Coste").Width = GetSetting(frmName, "Grid", "Coste", 100)
            grid.Columns("Venta").Width = GetSetting(frmName, "Grid", "Venta", 100)
            grid.Columns("Descuento").Width = GetSetting(frmName, "Grid", "Descuento", 100)
            grid.Columns("CBonif").Width = GetSetting(frmName, "Grid", "C_Bonificada", 100)
            grid.Columns("%DTO").Width = GetSetting(frmName, "Grid", "% DTO", 100)
            grid.Columns("CTotal").Width = GetSetting(frmName, "Grid", "C Total", 100)
            grid.Columns("IDTO").Width = GetSetting(frmName, "Grid", "I DTO", 100)
            grid.Columns("Base").Width = GetSetting(frmName, "Grid", "Base", 100)
            ' DataGridView looks up columns by name without regard to case, so "pIVA" finds the
            ' "PIVA" column added above.
            grid.Columns("pIVA").Width = GetSetting(frmName, "Grid", "pIVA", 100)
            grid.Columns("iIVA").Width = GetSetting(frmName, "Grid", "iIVA", 100)
            grid.Columns("pREQ").Width = GetSetting(frmName, "Grid", "pREQ", 100)
            grid.Columns("iREQ").Width = GetSetting(frmName, "Grid", "iREQ", 100)
            grid.Columns("Importe").Width = GetSetting(frmName, "Grid", "I Neto", 100)
            grid.Columns("Borrar").Width = GetSetting(frmName, "Grid", "Borrar", 100)

            ' The loop starts at 1 and so skips the hidden ID column.
            For idx As Integer = 1 To grid.Columns.Count - 1
                nombreColumna = grid.Columns(idx).Name.ToUpper

                Select Case nombreColumna
                    Case "CODIGO", "DESCRIPCION"
                        grid.Columns(idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    Case Else
                        grid.Columns(idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End Select

                Select Case nombreColumna
                    ' Only these five columns stay editable, and every other column is shaded and
                    ' read-only. COSTE is the column headed "P.V.L.".
                    Case "CANTIDAD", "COSTE", "DESCUENTO", "CBONIF", "%DTO"
                        grid.Columns(idx).DefaultCellStyle.BackColor = Color.White
                        grid.Columns(idx).ReadOnly = False
                    Case Else
                        grid.Columns(idx).DefaultCellStyle.BackColor = Color.WhiteSmoke
                        grid.Columns(idx).ReadOnly = True
                End Select
            Next

            grid.Columns("Coste").DefaultCellStyle.Format = "C" & vvvDecimales.ToString
            grid.Columns("Venta").DefaultCellStyle.Format = "C" & vvvDecimales.ToString
            grid.Columns("IDTO").DefaultCellStyle.Format = "C" & vvvDecimales.ToString
            grid.Columns("Base").DefaultCellStyle.Format = "C" & vvvDecimales.ToString
            grid.Columns("IIVA").DefaultCellStyle.Format = "C" & vvvDecimales.ToString
            grid.Columns("IREQ").DefaultCellStyle.Format = "C" & vvvDecimales.ToString
            grid.Columns("Importe").DefaultCellStyle.Format = "C" & vvvDecimales.ToString

            grid.Columns("CMinima").DefaultCellStyle.Format = "N" & vvvDecimalesC.ToString

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the full path of an order file. The folder comes from the MiRutaArchivoPedidos
    ''' template with its {año}, {campaña}, {nemonico} and {mes} placeholders filled in, and the
    ''' folder is created when missing. The name follows vvvNombreFicheroPedido when set, or a fixed
    ''' pattern otherwise. The extension is .xls for type "E" and .pdf for every other type.
    ''' </summary>
    Public Shared Function PrepararRutaArchivoPedido(ByVal fecha As String, ByVal campana As String, ByVal nemonico As String, ByVal provincia As String, _
                                                     ByVal sr As String, ByVal numero As String, ByVal tipo As String, ByVal fp As String, ByVal mayorista As String) As String
        Dim rutaArchivo As String
        Dim numeroPedido As Long

        If Not IsDate(fecha) Then
            fecha = Now()
        End If

        ' The placeholders are applied before trimming, so a value made only of spaces is not
        ' replaced and ends up empty.
        If fp = "" Then fp = "(fp)"
        If nemonico = "" Then nemonico = "(nemonico)"
        If provincia = "" Then provincia = "(provincia)"

        fp = fp.Trim
        nemonico = nemonico.Trim
        provincia = provincia.Trim

        If sr = "" Then sr = "(sr)"

        ' A non-numeric order number parses as 0 and is formatted as "000000". "42" becomes
        ' "000042".
        Long.TryParse(numero, numeroPedido)

        rutaArchivo = MiRutaArchivoPedidos

        'Revisamos si se ha indicado el año en la ubicación de los pedidos
        If MiRutaArchivoPedidos.IndexOf("{año}") <> -1 Then
            rutaArchivo = rutaArchivo.Replace("{año}", Format(Year(CDate(fecha)), "0000"))
        Else
            rutaArchivo += Format(Year(CDate(fecha)), "0000") & "\"
        End If

        'Revisamos si se ha indicado la campaña en la ubicación de los pedidos
        If MiRutaArchivoPedidos.IndexOf("{campaña}") <> -1 Then
            rutaArchivo = rutaArchivo.Replace("{campaña}", campana)
        End If

        'Revisamos si se ha indicado el nemonico en la ubicación de los pedidos
        If MiRutaArchivoPedidos.IndexOf("{nemonico}") <> -1 Then
            rutaArchivo = rutaArchivo.Replace("{nemonico}", nemonico)
        End If

        'Revisamos si se ha indicado el mes en la ubicación de los pedidos
        If MiRutaArchivoPedidos.IndexOf("{mes}") <> -1 Then
            rutaArchivo = rutaArchivo.Replace("{mes}", Format(Month(CDate(fecha)), "00"))
        End If

        'Si no existe el directorio, lo creamos
        If Not compruebaDirectorio(rutaArchivo) Then
            MkDir(rutaArchivo)
        End If

        ' A trailing backslash is ensured here so the file name below lands inside the folder.
        If rutaArchivo.Length > 0 Then
            If rutaArchivo.Substring(rutaArchivo.Length - 1, 1) <> "\" Then
                rutaArchivo += "\"
            End If
        End If

        'Construimos el nombre del archivo
        'Revisamos si se ha indicado un formato especifico para el nombre del archivo
        If vvvNombreFicheroPedido.Length > 0 Then
            ' Empty values become "SM" or "SN". A wholesaler code is replaced by the name that
            ' GetColaboradorNombre returns, falling back to "SM" when that name is empty.
            mayorista = IIf(String.IsNullOrEmpty(mayorista), "SM", mayorista)
            nemonico = IIf(String.IsNullOrEmpty(nemonico), "SN", nemonico)
            If mayorista <> "SM" Then
                mayorista = NorviNor.CRM.DAO.DAOColaboradores.GetColaboradorNombre(mayorista)
                mayorista = IIf(String.IsNullOrEmpty(mayorista), "SM", mayorista)
            End If
            ' The name template accepts {mayorista}, {provincia}, {nemonico}, {amd} (yyyy-MM-dd),
            ' {sr} and {num} (six digits). The fp value is used only by the fixed pattern.
            Dim nfp As String = vvvNombreFicheroPedido
            nfp = nfp.Replace("{mayorista}", mayorista)
            nfp = nfp.Replace("{provincia}", provincia)
            nfp = nfp.Replace("{nemonico}", nemonico)
            nfp = nfp.Replace("{amd}", Format(CDate(fecha), "yyyy-MM-dd"))
            nfp = nfp.Replace("{sr}", sr)
            nfp = nfp.Replace("{num}", Format(numeroPedido, "000000"))
            rutaArchivo += nfp
        Else
            ' The fixed pattern is provincia_nemonico_fp_yyyy-MM-dd_sr_number, for example
            ' LEON_ABC_(fp)_..._(sr)_000042.
            rutaArchivo += provincia & "_" & nemonico & "_" & fp & "_" & Format(CDate(fecha), "yyyy-MM-dd") & "_" & sr & "_" & Format(numeroPedido, "000000")
        End If

        If tipo = "E" Then
            rutaArchivo += ".xls"
        Else
            rutaArchivo += ".pdf"
        End If

        Return rutaArchivo
    End Function

    ''' <summary>
    ''' Matches a TableLayoutPanel's first six columns to the widths of the named history grid
    ''' columns and gives the last three columns 50 each. The extra 150 in the panel width pays for
    ''' those three columns. The panel needs at least nine column styles, and it stays hidden while
    ''' it is resized.
    ''' </summary>
    Public Shared Sub DimensionarHV(ByRef tblHV As TableLayoutPanel, ByRef GridHV As DataGridView)
        tblHV.Visible = False

        tblHV.Width = GridHV.Columns("Fecha").Width + GridHV.Columns("SR").Width + _
                      GridHV.Columns("Nº Pedido").Width + GridHV.Columns("Código").Width + _
                      GridHV.Columns("Descripción").Width + GridHV.Columns("Cantidad").Width + 150

        tblHV.ColumnStyles(0).Width = CInt(GridHV.Columns("Fecha").Width)
        tblHV.ColumnStyles(1).Width = CInt(GridHV.Columns("SR").Width)
        tblHV.ColumnStyles(2).Width = CInt(GridHV.Columns("Nº Pedido").Width)
        tblHV.ColumnStyles(3).Width = CInt(GridHV.Columns("Código").Width)
        tblHV.ColumnStyles(4).Width = CInt(GridHV.Columns("Descripción").Width)
        tblHV.ColumnStyles(5).Width = CInt(GridHV.Columns("Cantidad").Width)
        tblHV.ColumnStyles(6).Width = 50
        tblHV.ColumnStyles(7).Width = 50
        tblHV.ColumnStyles(8).Width = 50

        tblHV.Visible = True
    End Sub

End Class
End Namespace
