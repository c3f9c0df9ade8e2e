' Reads and writes article data. Two query methods run a stored procedure with the session user
' and campaign plus filter values, and return the filled table. A third maps the first row of a
' tariff procedure into a DTO. The code pair finds an article code by case-insensitive description
' and, when none matches, inserts a new article whose code is its identity value zero-padded to
' the length of the longest stored code. Failures come back as Nothing: the procedure readers also
' show a message box, and the code methods write a log entry instead.
Imports System.Data.SqlClient

Namespace DAO
    ''' <summary>
    ''' Every member is Shared and the class has no fields, so calls share no state beyond the
    ''' session values vvvUsu and vvvUsuCampana.
    ''' </summary>
    Public Class DAOArticulos

        ''' <summary>
        ''' Runs Ofertas_CRUD with action FC, filtered by code, description and client, and returns
        ''' the rows it yields. On any exception it shows the message under this method's name and
        ''' returns Nothing, so callers must test for Nothing rather than catch.
        ''' </summary>
        Public Shared Function GetOfertasClte(_Codigo As String, _Descripcion As String, _cliente As String) As DataTable
            Try
                Dim strSQL As String = "Ofertas_CRUD"
                Dim Da As New SqlDataAdapter
                Dim cmd As SqlCommand
                Dim Dt As New DataTable
                Using Cn As New SqlConnection(modFunciones.strConexion)
                    If Not Cn.State = ConnectionState.Connecting Then Cn.Open()
                    cmd = New SqlCommand(strSQL, Cn)
                    cmd.Parameters.Clear()
                    cmd.CommandType = CommandType.StoredProcedure
                    ' User and campaign come from the session values, not from arguments, so the
                    ' same call can return different rows for another login or selected campaign.
                    cmd.Parameters.AddWithValue("@Usuario", vvvUsu)
                    cmd.Parameters.AddWithValue("@Campana", vvvUsuCampana)
                    cmd.Parameters.AddWithValue("@Accion", "FC")
                    cmd.Parameters.AddWithValue("@Codigo", _Codigo)
                    cmd.Parameters.AddWithValue("@Descripcion", _Descripcion)
                    cmd.Parameters.AddWithValue("@Cliente", _cliente)
                    ' A variable-length output parameter needs an explicit size, here 2000
                    ' characters, before the command runs.
                    cmd.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    cmd.Parameters("@Result").Direction = ParameterDirection.Output
                    Da.SelectCommand = cmd
                    Da.Fill(Dt)
                    cmd.Dispose()
                    Da.Dispose()
                    Dt.Dispose()
                    Cn.Close()
                    Cn.Dispose()
                End Using
                Return Dt
            Catch ex As Exception
                MsgBox(ex.Message, vbOKOnly, "GetOfertasClte:")
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Same shape as GetOfertasClte but against Articulos_CRUD, with the same action code and
        ''' parameter names, so both procedures must accept this parameter list.
        ''' </summary>
        Public Shared Function GetArticulosCampanaClte(_Codigo As String, _Descripcion As String, _cliente As String) As DataTable
            Try
                Dim strSQL As String = "Articulos_CRUD"
                Dim Da As New SqlDataAdapter
                Dim cmd As SqlCommand
                Dim Dt As New DataTable
                Using Cn As New SqlConnection(modFunciones.strConexion)
                    If Not Cn.State = ConnectionState.Connecting Then Cn.Open()
                    cmd = New SqlCommand(strSQL, Cn)
                    cmd.Parameters.Clear()
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@Usuario", vvvUsu)
                    cmd.Parameters.AddWithValue("@Campana", vvvUsuCampana)
                    cmd.Parameters.AddWithValue("@Accion", "FC")
                    cmd.Parameters.AddWithValue("@Codigo", _Codigo)
                    cmd.Parameters.AddWithValue("@Descripcion", _Descripcion)
                    cmd.Parameters.AddWithValue("@Cliente", _cliente)
                    cmd.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    cmd.Parameters("@Result").Direction = ParameterDirection.Output
                    Da.SelectCommand = cmd
                    Da.Fill(Dt)
                    cmd.Dispose()
                    Da.Dispose()
                    Dt.Dispose()
                    Cn.Close()
                    Cn.Dispose()
                End Using
                Return Dt
            Catch ex As Exception
                MsgBox(ex.Message, vbOKOnly, "GetArticulosCampanaClte:")
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Calls Tarifas_CRUD with action CA and maps only the first returned row. With no rows it
        ''' returns an empty DTO rather than Nothing, because Nothing is kept for exceptions, so
        ''' callers can tell "no tariff" from "failed".
        ''' </summary>
        Public Shared Function GetTarifaClienteArticulo(_Cliente As String, _Articulo As String) As DTO.DTOTarifaCampanaClteArt
            Try
                Dim strSQL As String = "Tarifas_CRUD"
                Dim dt As New DataTable
                Dim Da As New SqlDataAdapter
                Dim Cmd As SqlCommand
                Dim Resultado As New DTO.DTOTarifaCampanaClteArt
                Using Cn As New SqlConnection(modFunciones.strConexion)
                    If Not Cn.State = ConnectionState.Connecting Then Cn.Open()
                    Cmd = New SqlCommand(strSQL, Cn)
                    Cmd.Parameters.Clear()
                    Cmd.CommandType = CommandType.StoredProcedure
                    Cmd.Parameters.AddWithValue("@Usuario", vvvUsu)
                    Cmd.Parameters.AddWithValue("@Campana", vvvUsuCampana)
                    Cmd.Parameters.AddWithValue("@Accion", "CA")
                    Cmd.Parameters.AddWithValue("@Cliente", _Cliente)
                    Cmd.Parameters.AddWithValue("@Articulo", _Articulo)
                    Cmd.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                    Cmd.Parameters("@Result").Direction = ParameterDirection.Output
                    Da.SelectCommand = Cmd
                    Da.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        ' Article, campaign and client are copied only when a row exists, so an
                        ' empty result leaves these at their defaults as well.
                        Resultado.Articulo = _Articulo
                        Resultado.Campana = vvvUsuCampana
                        Resultado.Cliente = _Cliente
                        Resultado.Precio = NoNulosN(dt.Rows(0)("Precio"))
                        ' Column and property names differ in places: TipoUni feeds TipoUD and
                        ' tIVA feeds TipoIVA.
                        Resultado.TipoUD = NoNulos(dt.Rows(0)("TipoUni"))
                        Resultado.UniCaja = NoNulosN(dt.Rows(0)("UniCaja"))
                        ' Only a negative units-per-box is replaced. For example, -5 becomes 1,
                        ' while 0 and 12 pass through unchanged, so zero can still reach callers.
                        If Resultado.UniCaja < 0 Then Resultado.UniCaja = 1
                        Resultado.Descuento = NoNulos(dt.Rows(0)("Descuento"))
                        Resultado.Promo = NoNulos(dt.Rows(0)("Promo"))
                        Resultado.pIVA = NoNulosN(dt.Rows(0)("pIVA"))
                        Resultado.IPV = NoNulosN(dt.Rows(0)("IPV"))
                        Resultado.IBA = NoNulosN(dt.Rows(0)("IBA"))
                        Resultado.TipoIVA = NoNulos(dt.Rows(0)("tIVA"))
                    End If
                    dt.Dispose()
                    Cn.Close()
                    Cn.Dispose()
                End Using
                Return Resultado
            Catch ex As Exception
                MsgBox(ex.Message, vbOKOnly, "GetTarifaClienteArticulo:")
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the code of the article whose description matches ignoring case, or creates one.
        ''' The result is the padded new code, "-" when the insert yields no positive identity, or
        ''' Nothing on any exception, including a Nothing description that fails at ToUpper.
        ''' </summary>
        Public Shared Function InsertByDescripcionReturnNewCodigo(descripcion As String) As String
            Dim dt As DataTable
            Dim sSQL As String
            Try
                sSQL = String.Format("select max(len(codigo)) as n from Articulos")
                Dim Long_actual As Integer = 0
                ' The mask width follows the longest code now stored. With no rows, or a zero or
                ' null length, it stays three digits.
                Dim sMask As String = "000"

                dt = ObtenerDatos(sSQL)
                If dt.Rows.Count > 0 Then
                    Long_actual = NoNulosN(dt.Rows(0)("N"))
                    If Long_actual > 0 Then
                        ' Example: if the longest stored code has 5 characters, the mask becomes
                        ' "00000".
                        sMask = StrDup(Long_actual, "0")
                    End If
                End If
                ' Both sides are upper-cased, so "Vino" and "VINO" find the same article. Only the
                ' first matching row's code is returned.
                sSQL = String.Format("select codigo from Articulos where UPPER(Descripcion)={0} ", preTexto(descripcion.ToUpper))
                dt = ObtenerDatos(sSQL)
                If dt.Rows.Count > 0 Then
                    Return NoNulos(dt.Rows(0)("Codigo"))
                End If

                ' The row is inserted first with the placeholder code "-". SCOPE_IDENTITY in the
                ' same batch returns its new ID, which the real code is built from.
                sSQL = String.Format("insert into articulos (Codigo,Descripcion) values ('-',{0}) 
                                        select SCOPE_IDENTITY() AS N", preTexto(descripcion))
                dt = ObtenerDatos(sSQL)

                If dt.Rows.Count > 0 Then
                    Long_actual = NoNulosN(dt.Rows(0)("N"))
                    If Long_actual > 0 Then
                        ' Example: mask "00000" and ID 42 give "00042". Mask "000" and ID 12345
                        ' give "12345", since a zero mask pads but does not truncate. The returned
                        ' string uses the same format as the stored one.
                        sSQL = String.Format("UPDATE ARTICULOS SET CODIGO='{0}' WHERE ID={1}", Long_actual.ToString(sMask), Long_actual)
                        EjecutaBD(sSQL, False)
                        Return Long_actual.ToString(sMask)
                    End If
                End If
                ' Reached when the identity query returns no row or a non-positive value. The
                ' inserted row then keeps "-" as its code.
                Return "-"
            Catch ex As Exception
                GrabarLog("DAOContactos", "Catch: InsertByDescripcionReturnNewCodigo", ex.Message)
                Return Nothing
            Finally
                ' Finally disposes dt on every exit, including the early returns inside Try.
                If Not IsNothing(dt) Then dt.Dispose()
            End Try
        End Function

        ''' <summary>
        ''' Looks up the code by description and calls InsertByDescripcionReturnNewCodigo only when
        ''' nothing matches, so looking up an unknown description creates an article as a side
        ''' effect.
        ''' </summary>
        Public Shared Function GetCodigoByDescripcion(descripcion As String) As String
            Dim dt As DataTable
            Dim sSQL As String
            Try
                sSQL = String.Format("select codigo from Articulos where UPPER(Descripcion)={0} ", preTexto(descripcion.ToUpper))
                dt = ObtenerDatos(sSQL)
                If dt.Rows.Count > 0 Then
                    Return NoNulos(dt.Rows(0)("Codigo"))
                End If

                Return InsertByDescripcionReturnNewCodigo(descripcion)

            Catch ex As Exception
                GrabarLog("DAOContactos", "Catch: GetCodigoByDescripcion", ex.Message)
                Return Nothing
            Finally
                If Not IsNothing(dt) Then dt.Dispose()
            End Try
        End Function

    End Class
End Namespace
