' Manages the charge rows of a client in ClientesCargos: it soft-deletes them, puts them to sleep
' until a date or wakes them, adds a recurring charge from an article, lists a client's visible
' charges and finds the clients whose charges are active for a date. Deletion and sleep are flags
' on the row rather than row removal. The two queries filter on those same flags, so Delete, Sleep
' and Wake decide what FindByClienteID and FindClientesCandidates return. Writes return the
' EjecutaBD result, or "0" after an exception. Reads return a DataTable, or log the error and
' return Nothing.
Imports NorviNor.CRM.BC

Namespace DAO
    Public Class DAOClientesCargos

        ''' <summary>
        ''' Soft delete: the row stays in the table with DELETED=1, and FindByClienteID and
        ''' FindClientesCandidates skip it.
        ''' </summary>
        Public Shared Function Delete(Id As Long) As String

            Try
                Dim SQL As String = "UPDATE ClientesCargos SET DELETED=1 where id=" & fsqEntero(Id)

                Return EjecutaBD(SQL, False)

            Catch ex As Exception

                ' Callers get "0" when the statement throws, instead of an exception.
                Return "0"

            End Try

        End Function

        Public Shared Function Sleep(Id As Long, SleepTo As String) As String
            Try
                Dim vsleepTo As String

                ' A SleepTo that is not a date puts the charge to sleep until a far-future date,
                ' so in practice it stays asleep until Wake is called.
                If IsDate(SleepTo) Then
                    vsleepTo = FecSql(SleepTo)
                Else
                    vsleepTo = FecSql("31/12/2100")
                End If

                Dim SQL As String = $"UPDATE ClientesCargos SET SLEEPING =1,SLEEPING_TO={vsleepTo} where id={Id}"

                Return EjecutaBD(SQL, False)

            Catch ex As Exception
                Return "0"
            End Try

        End Function

        Public Shared Function Wake(Id As Long) As String

            Try
                ' Setting SLEEPING_TO to null makes FindClientesCandidates use its early default
                ' date for this row, so the charge becomes a candidate again at once.
                Dim SQL As String = $"UPDATE ClientesCargos SET SLEEPING =0,SLEEPING_TO=null where id={Id}"

                Return EjecutaBD(SQL, False)

            Catch ex As Exception

                Return "0"

            End Try

        End Function

        ' A new recurring charge for the client: one unit of the article at its sale price, on the next line.
        Public Shared Sub InsertArticulo(IdCliente As Long, articulo As String)
            ' Linea is the client's highest line plus one, so a client's first charge gets 1. If
            ' no article has that code, the SELECT yields no row and nothing is inserted.
            EjecutaP("INSERT INTO ClientesCargos (Linea, IDCliente, Cargo, Concepto, Cantidad, Precio, Bruto, Base, Importe, Recurrente) " &
                "SELECT (SELECT ISNULL(MAX(Linea), 0) + 1 FROM ClientesCargos WHERE IDCliente=@p0), @p0, Codigo, Descripcion, 1, Venta, Venta, Venta, Venta, 1 FROM Articulos WHERE Codigo=@p1", IdCliente, articulo)
        End Sub

        Public Shared Function FindByClienteID(Id As Long) As DataTable
            Try


                ' Aliases give the DataTable readable column headers. The two LEFT JOINs keep
                ' charges whose Cargo matches no article, with a null Tipo Cargo.
                Dim SQL As String = $"SELECT 
                    T0.ID, 
                    T0.Linea as [Línea], 
                    T0.IDCliente, T0.Cargo, 
                    T2.Descripcion AS [Tipo Cargo], 
                    T0.Concepto, 
                    T0.TipoCargo, 
                    T0.Cantidad, 
                    T0.Precio, 
                    T0.Bruto, 
                    T0.pDto as [% DTO], 
                    T0.iDto as [Imp. DTO.], 
                    T0.Base as [Base Imponible], 
                    T0.pIVA as [% IVA], 
                    T0.iIVA as [Imp. IVA], 
                    T0.pRec as [% R.E.], 
                    T0.iRec as [Imp. R.E.],  
                    T0.Importe, 
                    T0.indiceIVA, 
                    T0.tIVA,
                    T0.[SLEEPING] As [Dormido], 
                    t0.[SLEEPING_TO] as [D Hasta],
                    T0.Recurrente,
                    t0.[RECURENTE_TO] as  [R Hasta]
                 FROM ClientesCargos AS T0 
                    Left Join Articulos AS TA ON T0.Cargo=TA.CODIGO 
                    LEFT JOIN TIPOSCARGO AS T2 ON TA.TipoCargo=t2.Codigo 
                 WHERE 
                    isnull(DELETED, 0) <> 1 
                    AND t0.IDCliente={Id}"

                ' A null DELETED counts as not deleted.
                Return ObtenerDatos(SQL)

            Catch ex As Exception
                GrabarLog("DAOClientesCargos", "FindByClienteID", ex.Message)
                Return Nothing
            End Try
        End Function

        Public Shared Function FindClientesCandidates(Id As Long, fecha As String) As DataTable
            Try
                Dim ff As Date
                If Not IsDate(fecha) Then
                    ff = fecha
                Else
                    ff = fecha
                End If
                ' The yyyy.MM.dd text matches SQL Server CONVERT style 102, so the text comparison
                ' below orders the same way the dates do, because the year comes first and every
                ' field is zero-padded.
                fecha = ff.ToString("yyyy.MM.dd")


                Dim sql As String
                Dim wIdCli As String = ""

                ' An Id of zero or less leaves out the client filter and returns every qualifying
                ' client.
                If Id > 0 Then wIdCli = " and idcliente=" & Id.ToString

                ' A client qualifies if at least one of its charges is not deleted, not flagged as
                ' sleeping, and has a sleep date earlier than fecha. A null SLEEPING_TO is
                ' replaced by an early default date.
                sql = $"select distinct(IDCliente) as Cliente 
                        from 
                            ClientesCargos 
                        where 
                            isnull([deleted],0)<>1 
                            and (isnull([SLEEPING],0)<>1  
                                And (convert(NVARCHAR(10),isnull([SLEEPING_TO],'01/01/1970'),102)<'{fecha}')){wIdCli}"

                Return ObtenerDatos(sql)

            Catch ex As Exception
                GrabarLog("DAOClientesCargos", "FindClientesCandidates", ex.Message)
                Return Nothing
            End Try
        End Function
    End Class
End Namespace
