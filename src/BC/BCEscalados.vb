' Business layer for escalados. Three methods forward campaign, escalado and lot queries and saves
' straight to DAOEscalados, and one formats a WinForms grid that shows escalado rows. The grid
' method only acts once the grid has rows and columns, so it is meant to run after the data is
' bound. It decides each column's look purely from the column's name.
Imports System.Data
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Namespace BC

Public Class BCEscalados
    ''' <summary>
    ''' Passes the arguments unchanged to the data layer and returns its Single result. No checks or
    ''' rounding happen here.
    ''' </summary>
    Public Shared Function GetDtoEscaladosByEscaladoCampana(ByVal _campana As String, ByVal _escalado As String, ByVal _lote As String, ByVal _cantidad As Double) As Single
        Return DAOEscalados.GetDtoEscaladosByEscaladoCampana(_campana, _escalado, _lote, _cantidad)
    End Function

    Public Shared Function GetEscaladosByEscaladoCampana(ByVal _escalado As String, _campana As String) As DataTable
        Return DAOEscalados.GetEscaladosList(_escalado, _campana)
    End Function

    ''' <summary>
    ''' Follows the "KO|" text convention of the data layer. A missing DTO is answered here with a
    ''' KO message, and the data layer is never called.
    ''' </summary>
    Public Shared Function UPSERT_EscaladosByID(ByVal _escalado As DTOEscalados) As String
        If IsNothing(_escalado) Then Return "KO|Escalado no enviado"

        Return DAOEscalados.UPSERT_EscaladosByID(_escalado)
    End Function

    ''' <summary>
    ''' Lays out the escalados grid in one pass over its columns. Column names are upper-cased
    ''' before comparing, so "Venta_Hoy" and "VENTA_HOY" are treated alike. Accents must still
    ''' match, as in "DESCRIPCIÓN" and "MÓDULO". Any exception is shown in a message box and
    ''' swallowed, so the caller never sees it.
    ''' </summary>
    Public Shared Sub BloquearColumnasGridEscalados(ByRef GV As System.Windows.Forms.DataGridView)
        Try
            ' An empty grid is left completely untouched, so the layout has to be applied again
            ' once rows arrive.
            If GV.Rows.Count > 0 Then
                If GV.Columns.Count > 0 Then
                    Dim vColHeader As String
                    For Idx As Integer = 0 To GV.Columns.Count - 1
                        ' Columns that are already hidden are skipped. A column hidden by an
                        ' earlier run therefore keeps its settings on later runs.
                        If GV.Columns(Idx).Visible Then
                            vColHeader = GV.Columns(Idx).Name.ToUpper
                            If vColHeader = "DESCRIPCIÓN" Then
                                GV.Columns(Idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            Else
                                GV.Columns(Idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            End If
                            ' Technical and helper columns are hidden here. In this same pass,
                            ' such a column still gets its alignment above and its read-only flag
                            ' below.
                            If vColHeader = "ID" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "TU" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "C_LOTE" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "C_BONIF" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "C_TOTAL" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "MÓDULO" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "M_REQ" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "M_OPC" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "MAX_OPC" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "MIN_REQ" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "REGALO" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "TIPO" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "TUA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "UD_CAJA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "IPV" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "IBA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "TIVA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "STOCK_C" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "STOCK_U" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "F_ENTRADA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "%IVA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "%REQ" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "PRECIO_CAJA" Then GV.Columns(Idx).Visible = False
                            If vColHeader = "COLOR" Then GV.Columns(Idx).Visible = False
                            ' VENTA_HOY is the only editable column and gets a white background to
                            ' mark it. Every other visible column becomes read-only.
                            If vColHeader = "VENTA_HOY" Then
                                GV.Columns(Idx).ReadOnly = False
                                GV.Columns(Idx).DefaultCellStyle.BackColor = Color.White
                            Else
                                GV.Columns(Idx).ReadOnly = True
                            End If
                            ' Money columns use the current culture's currency format with two
                            ' decimals. DTO_HOY is shown as a plain number with two decimals, so a
                            ' value of 12.5 shows the digits 12.50.
                            If vColHeader = "PRECIO" Then GV.Columns(Idx).DefaultCellStyle.Format = "C2"
                            If vColHeader = "PRECIO_HOY" Then GV.Columns(Idx).DefaultCellStyle.Format = "C2"
                            If vColHeader = "PRECIO_DTO" Then GV.Columns(Idx).DefaultCellStyle.Format = "C2"
                            If vColHeader = "IMPORTE_VENTA" Then GV.Columns(Idx).DefaultCellStyle.Format = "C2"
                            If vColHeader = "DTO_HOY" Then GV.Columns(Idx).DefaultCellStyle.Format = "N2"
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class

End Namespace
