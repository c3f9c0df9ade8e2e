' Holds plain data classes for tariffs, reservations and operation results, plus BCInformes, which
' launches a report. CargaInforme maps a report type and variant to a report file name, turns the
' optional filters into display captions and raw filter values, and packs both into one parameter
' string. It then builds a timestamped PDF path under a per-type folder, picks a title and passes
' all of it to Imprimir.ImprimirRpt. Any exception on that path is shown in a message box and is
' not passed to the caller.
Imports NorviNor.CRM.Impresion

Namespace DTO

    ''' <summary>
    ''' Public fields only, with no behaviour. Precio is a Double here, whereas DTOTarifa keeps its
    ''' Precio as a String.
    ''' </summary>
    Public Class DTOTarifaCampanaClteArt
        Public Campana As String

        Public Cliente As String

        Public Articulo As String

        Public Precio As Double

        Public Descuento As String

        Public Promo As String

        Public TipoUD As String

        Public UniCaja As Single

        Public TipoIVA As String

        Public pIVA As Single

        Public IPV As Single

        Public IBA As Single

    End Class

End Namespace


''' <summary>
''' Clase que controla los informes que se pueden lanzar 
''' </summary>
''' <remarks></remarks>
Public Class BCInformes

    ''' <summary>
    ''' Abre el formulario que muestra un informe previamente parametrizado
    ''' </summary>
    ''' <param name="vInforme"></param>
    ''' <param name="vVariante"></param>
    ''' <param name="campana"></param>
    ''' <param name="campanaNombre"></param>
    ''' <param name="lista"></param>
    ''' <param name="listaNombre"></param>
    ''' <param name="colaborador"></param>
    ''' <param name="colaboradorNombre"></param>
    ''' <param name="desde"></param>
    ''' <param name="hasta"></param>
    ''' <param name="accion"></param>
    ''' <param name="motivo"></param>
    ''' <param name="resultado"></param>
    ''' <remarks></remarks>
    Public Shared Sub CargaInforme(vInforme As Integer, vVariante As Integer, campana As String, campanaNombre As String, lista As String, listaNombre As String, colaborador As String, colaboradorNombre As String, desde As String, hasta As String, accion As String, motivo As String, resultado As String, situacion As String, agendadas As Boolean, chkPDF As Boolean, comerciales As String)
        ' Built as a list of Name;Value entries separated by commas. It carries every filter that
        ' any report might read, so each report picks out only the entries it needs.
        Dim prmInforme As String

        ' Stays empty when a variant case assigns nothing (types 4 and 7 with variants 2 to 5,
        ' type 5 with variant 5) or when vInforme matches no Case (6, or anything outside 1 to
        ' 12). That empty name is still passed to ImprimirRpt.
        Dim vInformeRPT As String = ""

        Try

            'Buscamos el informe que le corresponde por el tipo de informe y por la Variante
            Select Case vInforme
                Case 1                          'ACTIVIDAD
                    Select Case vVariante
                        Case 0                  'Actividad pura (plano)
                            vInformeRPT = "rptActividad-0.rpt"
                        Case 1                  'Actividad agrupada
                            vInformeRPT = "rptActividad-1.rpt"
                        Case 2                  'Actividad calendario
                            vInformeRPT = "rptActividad-2.rpt"
                        Case 3                  'Actividad por lista
                            vInformeRPT = "rptActividad-3.rpt"
                        Case 4                  'Actividad 4 colaboraciones
                            vInformeRPT = "rptActividad-4.rpt"
                        Case 5                  'Actividad 5 colaboraciones
                            vInformeRPT = "rptActividad-5.rpt"
                        ' Variant 6 of the activity reports opens the same productivity report
                        ' that type 5 uses as its default.
                        Case 6
                            vInformeRPT = "rptProductividad.rpt"
                        Case Else
                            vInformeRPT = "rptActividad-1.rpt"
                    End Select

                Case 2                          'VENTAS
                    Select Case vVariante
                        Case 1              'Ventas por línea
                            vInformeRPT = "rptVentasV1.rpt"
                        Case 2              'Ventas por línea (Obsoleto) 
                            vInformeRPT = "rptVentasV2.rpt"
                        Case 3              'Ventas por pedidos sin líneas (No optimizado para BBDD >25000 líneas)
                            vInformeRPT = "rptVentasV3.rpt"
                        Case 4              'Ventas por colaborador (Obsoleto)
                            vInformeRPT = "rptVentasV4.rpt"
                        Case 5              'Ventas por Cliente (Obsoleto)
                            vInformeRPT = "rptVentasV5.rpt"
                        Case Else           'ventas optimizadas (por pedidos SIN líneas)
                            vInformeRPT = "rptVentasV0.rpt"
                    End Select

                Case 3                          'LEADS
                    Select Case vVariante
                        ' Each lead variant n from 1 to 5 opens file n+1; variant 3, for instance,
                        ' opens rptleads-4.rpt, and every other value falls back to
                        ' rptleads-1.rpt.
                        Case 1
                            vInformeRPT = "rptleads-2.rpt"
                        Case 2
                            vInformeRPT = "rptleads-3.rpt"
                        Case 3
                            vInformeRPT = "rptleads-4.rpt"
                        Case 4
                            vInformeRPT = "rptleads-5.rpt"
                        Case 5
                            vInformeRPT = "rptleads-6.rpt"
                        Case Else
                            vInformeRPT = "rptleads-1.rpt"
                    End Select

                Case 4                          'RESULTADOS
                    Select Case vVariante
                        ' These empty cases leave vInformeRPT empty; only the Case Else branch
                        ' names a file.
                        Case 2

                        Case 3

                        Case 4

                        Case 5

                        Case Else
                            vInformeRPT = "rptpipe-1.rpt"
                    End Select

                Case 5                          'OPORTUNIDADES
                    Select Case vVariante
                        Case 1
                            'Detalles de colaboracion por fecha de acción y otros criterios
                            vInformeRPT = "rptActividadagrp-1.rpt"
                        Case 2
                            vInformeRPT = "rptComisiones-1.rpt"
                        Case 3
                            vInformeRPT = "rptComisiones-2.rpt"
                        Case 4
                            vInformeRPT = "rptComisiones-3.rpt"
                        Case 5

                        Case Else
                            vInformeRPT = "rptProductividad.rpt"
                    End Select


                Case 7                          'RESUMEN de Depositos
                    Select Case vVariante
                        Case 2

                        Case 3

                        Case 4

                        Case 5

                        Case Else
                            vInformeRPT = "rptResumenFracion.rpt"
                    End Select

                ' The file families do not follow the label numbers: type 8 uses rptInfP5, 9 uses
                ' rptInfP2, 10 uses rptInfP1, 11 uses rptInfP4 and 12 uses rptInfP3, each with
                ' variants 2 to 4 and a default of -1.
                Case 8                          'Informe Personalizado 1
                    Select Case vVariante
                        Case 2
                            vInformeRPT = "rptInfP5-2.rpt"
                        Case 3
                            vInformeRPT = "rptInfP5-3.rpt"
                        Case 4
                            vInformeRPT = "rptInfP5-4.rpt"
                        Case Else
                            vInformeRPT = "rptInfP5-1.rpt"
                    End Select

                Case 9                          'Informe Personalizado 2
                    Select Case vVariante
                        Case 2
                            vInformeRPT = "rptInfP2-2.rpt"
                        Case 3
                            vInformeRPT = "rptInfP2-3.rpt"
                        Case 4
                            vInformeRPT = "rptInfP2-4.rpt"
                        Case Else
                            vInformeRPT = "rptInfP2-1.rpt"
                    End Select

                Case 10                          'Informe Personalizado 3
                    Select Case vVariante
                        Case 2
                            vInformeRPT = "rptInfP1-2.rpt"
                        Case 3
                            vInformeRPT = "rptInfP1-3.rpt"
                        Case 4
                            vInformeRPT = "rptInfP1-4.rpt"
                        Case Else
                            vInformeRPT = "rptInfP1-1.rpt"
                    End Select

                Case 11                          'Informe Personalizado 4
                    Select Case vVariante
                        Case 2
                            vInformeRPT = "rptInfP4-2.rpt"
                        Case 3
                            vInformeRPT = "rptInfP4-3.rpt"
                        Case 4
                            vInformeRPT = "rptInfP4-4.rpt"
                        Case Else
                            vInformeRPT = "rptInfp4-1.rpt"
                    End Select

                Case 12                          'Informe Personalizado 5
                    Select Case vVariante
                        ' Case order has no effect here because the values are distinct; variant 6
                        ' is the only extra variant among the personalised types.
                        Case 6
                            vInformeRPT = "rptLRPositivos.rpt"
                        Case 2
                            vInformeRPT = "rptInfP3-2.rpt"
                        Case 3
                            vInformeRPT = "rptInfP3-3.rpt"
                        Case 4
                            vInformeRPT = "rptInfP3-4.rpt"
                        Case Else
                            vInformeRPT = "rptInfP3-1.rpt"
                    End Select
            End Select

            Dim mColaborador As String = ""
            Dim mCampanaNombre As String = ""
            Dim mListaNombre As String = ""
            Dim mPeriodo As String = ""
            Dim dAccion As String = ""
            Dim dResultado As String = ""
            Dim dMotivo As String = ""
            Dim dSituacion As String = ""
            Dim dCampana As String = ""
            Dim dLista As String = ""
            Dim dCol As String = ""
            Dim desdeP As String = ""
            Dim hastaP As String = ""

            If NoNulos(colaborador) <> "" Then
                dCol = colaborador
                mColaborador = colaboradorNombre
            Else
                dCol = ""
                mColaborador = "Todos los Colaboradores"
            End If

            If NoNulos(campana) <> "" Then
                mCampanaNombre = campanaNombre
                dCampana = campana
            Else
                mCampanaNombre = "<Todas las Campañas>"
                dCampana = ""
            End If

            If NoNulos(lista) <> "" Then
                mListaNombre = listaNombre
                dLista = lista
            Else
                mListaNombre = "<Todas las Listas>"
                dLista = ""
            End If

            ' Action, reason and result take no caption, so only their raw values go into the
            ' string.
            dAccion = NoNulos(accion)
            dMotivo = NoNulos(motivo)
            dResultado = NoNulos(resultado)

            ' Both dates valid gives "Período (desde-hasta)" with both raw values set. A single
            ' valid date gives a Desde or Hasta caption and sets only its own raw value. An
            ' invalid date string counts as absent, so neither raw value is sent for it.
            If IsDate(desde) And IsDate(hasta) Then
                mPeriodo = "Período (" & desde & "-" & hasta & ")"
                desdeP = desde
                hastaP = hasta
            ElseIf IsDate(desde) Then
                mPeriodo = "Desde (" & desde & ")"
                desdeP = desde
            ElseIf IsDate(hasta) Then
                mPeriodo = "Hasta (" & hasta & ")"
                hastaP = hasta
            Else
                mPeriodo = "<Todas las fechas>"
            End If

            '********************************************************************************
            'Con esto, en la cadena 'prmInforme' se debe mandar TODOS LOS PARÁMETROS que 
            'pueden hacer falta tener en los distintos informes
            '********************************************************************************

            prmInforme = ""
            prmInforme = prmInforme & "Campana;" & mCampanaNombre & ","
            prmInforme = prmInforme & "Lista;" & mListaNombre & ","
            prmInforme = prmInforme & "Colaborador;" & mColaborador & ","
            prmInforme = prmInforme & "Periodo;" & mPeriodo & ","
            prmInforme = prmInforme & "pCampana;" & dCampana & ","
            prmInforme = prmInforme & "pLista;" & dLista & ","
            prmInforme = prmInforme & "pColaborador;" & dCol & ","
            prmInforme = prmInforme & "Desde;" & desdeP & ","
            prmInforme = prmInforme & "Hasta;" & hastaP & ","
            prmInforme = prmInforme & "pAccion;" & dAccion & ","
            prmInforme = prmInforme & "pMotivo;" & dMotivo & ","
            ' The fixed entries end without a trailing comma, which is why every entry added below
            ' starts with one.
            prmInforme = prmInforme & "pResultado;" & dResultado


            ' Type 1 adds pAgendadas and pComerciales, type 2 sends Operacion V, type 4 adds
            ' Operacion from vvvCue1 and pSituacion, and type 5 adds pAgendadas. Other types add
            ' nothing, so situacion reaches only type 4 and comerciales only type 1.
            Select Case vInforme
                Case 1
                    If agendadas = True Then
                        prmInforme = prmInforme & ",pAgendadas;S"
                    Else
                        ' An unchecked box sends a single space, not an empty value.
                        prmInforme = prmInforme & ",pAgendadas; "
                    End If
                    prmInforme = prmInforme & ",pComerciales;" & comerciales
                Case 2
                    prmInforme = prmInforme & ",Operacion;V"
                Case 3
                Case 4
                    prmInforme = prmInforme & ",Operacion;" & vvvCue1
                    prmInforme = prmInforme & ",pSituacion;" & NoNulos(situacion)
                Case 5
                    If agendadas = True Then
                        prmInforme = prmInforme & ",pAgendadas;S"
                    Else
                        prmInforme = prmInforme & ",pAgendadas; "
                    End If
            End Select

            'Nombre del PDF: carpeta del tipo de informe, fecha y usuario
            Dim infPDF As String = MiRutaGD & "Informes\"
            ' The base Informes folder is checked and created before the per-type subfolder below.
            If compruebaDirectorio(infPDF) = False Then
                MkDir(infPDF)              'Crea el directorio que quiramos.
            End If

            ' Type 4 files go to Resultados and type 6 to IRPF, while 8 to 12 and any unmatched
            ' value share the Personalizados folder.
            Select Case vInforme
                Case 1
                    infPDF = infPDF & "Actividad\"
                Case 2
                    infPDF = infPDF & "Ventas\"
                Case 3
                    infPDF = infPDF & "Leads\"
                Case 4
                    infPDF = infPDF & "Resultados\"
                Case 5
                    infPDF = infPDF & "Oportunidades\"
                Case 6
                    infPDF = infPDF & "IRPF\"
                Case 7
                    infPDF = infPDF & "ResumenFracion\"
                Case Else
                    infPDF = infPDF & "Personalizados\"

            End Select

            If compruebaDirectorio(infPDF) = False Then
                MkDir(infPDF)              'Crea el directorio que quiramos.
            End If

            ' HH is the 24-hour clock, so runs at 02:05:09 and 14:05:09 on the same day give
            ' "020509" and "140509". Names are unique to the second within each day.
            infPDF = infPDF & Format(Now, "yyyyMMdd HHmmss ") & "(" & vvvUsu & ")"
            ' The final path has the form base, then Informes\Ventas\, then a yyyyMMdd HHmmss
            ' stamp, a space, (vvvUsu) and .pdf. The space comes from the trailing space in the
            ' format pattern.
            infPDF = infPDF & ".pdf"

            Dim vvTitulo As String = ""
            ' Titles do not follow the folder names: type 4 is titled Oportunidades but saves
            ' under Resultados, and type 5 is titled Productividad but saves under Oportunidades.
            ' Values outside 1 to 12 leave the title empty.
            Select Case vInforme
                Case 1
                    vvTitulo = "Informe de Actividad "
                Case 2
                    vvTitulo = "Informe de Ventas "
                Case 3
                    vvTitulo = "Informes de LEADs"
                Case 4
                    vvTitulo = "Informes de Oportunidades"
                Case 5
                    vvTitulo = "Informes de Productividad"
                Case 6
                    vvTitulo = "Situación Oportunidades"
                Case 7
                    vvTitulo = "Resumen de Ventas "
                Case 8
                    vvTitulo = "Informe " & vvvInf1
                Case 9
                    vvTitulo = "Informe " & vvvInf2
                Case 10
                    vvTitulo = "Informe " & vvvInf3
                Case 11
                    vvTitulo = "Informe " & vvvInf4
                Case 12
                    vvTitulo = "Informe " & vvvInf5
            End Select

            '************************************************************************************
            'Mandamos el informe adecuado con los parámetros adecuados
            Dim Impr As New Imprimir
            '************************************************************************************
            Impr.ImprimirRpt(vvvAplicacion, vvTitulo, vInformeRPT, "", prmInforme, chkPDF, infPDF)


        Catch ex As Exception
            ' The error is shown in a critical box titled "Imprimir" and is not rethrown, so the
            ' caller returns as if the report had been sent.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Imprimir")
        End Try
    End Sub


End Class


Namespace DTO

    ''' <summary>
    ''' Tariff row with public fields only. Desde and Hasta are typed Date while Activa is a String.
    ''' </summary>
    Public Class DTOTarifa
        Public ID As Long

        Public Campana As String

        Public Cliente As String

        Public Articulo As String

        Public Precio As String

        Public PrecioUD As String

        Public Descuento As Single

        Public Promo As String

        Public Desde As Date

        Public Hasta As Date

        Public Activa As String
    End Class

    ''' <summary>
    ''' Flat record for one reservation line with public fields only. It holds pricing, quantities,
    ''' taxes and stock together, so its amounts are filled elsewhere and are not derived here.
    ''' </summary>
    Public Class DTOReserva
        Public Usuario As String

        Public Accion As String

        Public F_Pedido As String

        Public F_Envio As String

        Public IdLista As Long

        Public Id As Long

        Public TA As String

        Public Articulo As String

        Public Descripcion As String

        Public Recurso As String

        Public Colaborador As String

        Public Precio As Double

        Public PedidoSr As String

        Public PedidoNr As Long

        Public ContactoID As Long

        Public ContactoTipo As String

        Public Campana As String

        Public Lista As String

        Public Coste As Double

        Public Venta As Double

        Public pDto As Double

        Public PrecioNeto As Double

        Public CantidadV As Double

        Public CantidadB As Double

        Public Bruto As Double

        Public IDto As Double

        Public Base As Double

        Public pIva As Double

        Public pReq As Double

        Public IIva As Double

        Public IReq As Double

        Public tIva As String

        Public VentaMinima As Long

        Public Descuento As String

        Public Total As Double

        Public Nota As String

        Public Promo As String

        Public Orden As String

        Public Modulo As String

        Public Lote As String

        Public IPV As Single

        Public IBA As Single

        Public TipoUni As String

        Public UniCaja As Integer

        Public Stock_C As Double

        Public Stock_U As Double

        Public TipoLinea As String
    End Class

    ''' <summary>
    ''' Auto-implemented properties holding the new record IDs and a Result text.
    ''' </summary>
    Public Class DTOResult
        Public Property IDLLamadaNueva As Long

        Public Property IDAccionNueva As Long

        Public Property IDListaNueva As Long

        Public Property Result As String
    End Class

End Namespace
