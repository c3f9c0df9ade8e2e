Namespace DAO
    ''' <summary>Key/value settings (table Parametrica): tipo "S" text in Valor, "B" VALORBOOL, "N" VALORNUM.</summary>
    Public Class DAOParametrica
        ''' <summary>The row of a key; an empty Parametrica (Id 0) when there is none.</summary>
        Public Shared Function GetValueByKeyReturnParametrica(clave As String, tipo As String) As Parametrica
            Dim p = Primera(Of Parametrica)("SELECT * FROM Parametrica WHERE Clave=@k", Prm("@k", clave))
            Return If(p, New Parametrica With {.Clave = clave, .Valor = ""})
        End Function
        ''' <summary>Saves p under its Clave, updating the row when the key exists. Returns "OK|id" or "KO|message".</summary>
        Public Shared Function InsertUpdate(p As Parametrica, Optional tipo As String = "S") As String
            Try
                Dim id As Long = NoNulosN(SqlEscalar("SELECT Id FROM Parametrica WHERE Clave=@k", Prm("@k", p.Clave)))
                If id = 0 Then
                    id = SqlInsert("Parametrica", New Parametrica With {.Clave = p.Clave, .Valor = p.Valor, .VALORBOOL = p.VALORBOOL, .VALORNUM = p.VALORNUM, .Descripcion = p.Descripcion}, "Id")
                Else
                    Dim campo As String = If(tipo = "B", "VALORBOOL", If(tipo = "N", "VALORNUM", "Valor"))
                    Dim valor As Object = If(tipo = "B", CObj(p.VALORBOOL), If(tipo = "N", CObj(p.VALORNUM), p.Valor))
                    SqlEjecuta("UPDATE Parametrica SET " & campo & "=@v, Descripcion=ISNULL(@d,Descripcion) WHERE Id=@id", Prm("@v", valor), Prm("@d", p.Descripcion), Prm("@id", id))
                End If
                p.Id = id
                Return "OK|" & id
            Catch ex As Exception
                Return "KO|" & ex.Message
            End Try
        End Function
        ''' <summary>operacion "D" deletes the key, "S" returns its text value; any other saves the three values.</summary>
        Public Shared Function Parametrica_CRUD(operacion As String, clave As String, valor As String, valorbool As Boolean, valornum As Long) As String
            Select Case operacion
                Case "D" : Return "OK|" & SqlEjecuta("DELETE FROM Parametrica WHERE Clave=@k", Prm("@k", clave))
                Case "S" : Return NoNulos(GetValueByKeyReturnParametrica(clave, "S").Valor)
            End Select
            Dim p As New Parametrica With {.Clave = clave, .Valor = valor, .VALORBOOL = valorbool, .VALORNUM = valornum}
            InsertUpdate(p, "S") : InsertUpdate(p, "B")
            Return InsertUpdate(p, "N")
        End Function
    End Class
End Namespace
