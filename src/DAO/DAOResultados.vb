Namespace DAO

    Public Class DAOResultados

        Shared Function GetByCodigo(codigo) As Resultados
            Try
                ' Single quotes in the code are doubled, so O'Brien becomes 'O''Brien' inside the
                ' literal. The parameter is untyped and is converted to text first.
                Dim sql As String = String.Format("SELECT * FROM RESULTADOS WHERE CODIGO='{0}'", Convert.ToString(codigo).Replace("'", "''"))
                Return MappingToEntity(ObtenerDatos(sql))
            Catch ex As Exception
                ' Errors are shown to the user, and the function then returns Nothing, just as it
                ' does when no row matches.
                MsgBox("Error " + ex.Message, MsgBoxStyle.OkOnly, "DAOResultados")
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Only the first row is mapped, and any further rows are ignored. A null table or an empty
        ''' table gives Nothing.
        ''' </summary>
        Shared Function MappingToEntity(rc As DataTable) As Resultados

            Try

                If IsNothing(rc) Then Return Nothing
                If rc.Rows.Count <= 0 Then Return Nothing


                Dim _Resultados As New Resultados
                ' ID and Numero go through NoNulosN, the flag columns through NoNulosBool, and the
                ' rest through NoNulos. Every listed column must exist in the table, or the
                ' DataRow indexer throws.
                _Resultados.ID = NoNulosN(rc.Rows(0)("ID"))

                _Resultados.Codigo = NoNulos(rc.Rows(0)("Codigo"))

                _Resultados.Descripcion = NoNulos(rc.Rows(0)("Descripcion"))


                _Resultados.Nueva = NoNulos(rc.Rows(0)("Nueva"))

                _Resultados.Orden = NoNulos(rc.Rows(0)("Orden"))

                _Resultados.Formulario = NoNulos(rc.Rows(0)("Formulario"))

                _Resultados.Venta = NoNulosBool(rc.Rows(0)("Venta"))

                _Resultados.Led = NoNulosBool(rc.Rows(0)("Led"))

                _Resultados.SINRespuesta = NoNulosBool(rc.Rows(0)("SINRespuesta"))


                _Resultados.NOInteresa = NoNulosBool(rc.Rows(0)("NOInteresa"))


                _Resultados.Robinson = NoNulosBool(rc.Rows(0)("Robinson"))

                _Resultados.Agenda = NoNulosBool(rc.Rows(0)("Agenda"))

                _Resultados.Cierra = NoNulosBool(rc.Rows(0)("Cierra"))

                _Resultados.ErrorFax = NoNulosBool(rc.Rows(0)("ErrorFax"))

                _Resultados.ErrorNumero = NoNulosBool(rc.Rows(0)("ErrorNumero"))


                _Resultados.Sr = NoNulos(rc.Rows(0)("Sr"))

                _Resultados.Numero = NoNulosN(rc.Rows(0)("Numero"))

                _Resultados.Informe = NoNulos(rc.Rows(0)("Informe"))

                _Resultados.Cuestionario = NoNulos(rc.Rows(0)("Cuestionario"))

                _Resultados.CallTo = NoNulosBool(rc.Rows(0)("CallTo"))

                _Resultados.Accion = NoNulos(rc.Rows(0)("Accion"))

                Return _Resultados
            Catch ex As Exception
                ' The exception is rethrown unchanged, so a missing column reaches the message box
                ' in GetByCodigo.
                Throw
            End Try


        End Function
    End Class
End Namespace
