Namespace DAO
    ''' <summary>Do-not-contact list (table Robinson): phones TELEFONO1-5, e-mail, NIF; Sectores limits a row to some sectors.</summary>
    Public Class DAORobinson
        Private Const Vivo As String = " ISNULL(Deleted,0)=0 AND "
        Private Const Telefonos As String = "(TELEFONO1=@t OR TELEFONO2=@t OR TELEFONO3=@t OR TELEFONO4=@t OR TELEFONO5=@t)"
        Public Shared Function Insert(r As Robinson) As Long
            If r.Fecha Is Nothing Then r.Fecha = Now
            If r.Alta Is Nothing Then r.Alta = Now
            r.ROBINSON_ID = SqlInsert("Robinson", r, "ROBINSON_ID")
            Return r.ROBINSON_ID
        End Function
        ''' <summary>Returns the ID of the row already holding the phone 1 or e-mail, else inserts.</summary>
        Public Shared Function InsertIfNotExists(r As Robinson) As Long
            Dim t As String = NoNulos(r.TELEFONO1), e As String = NoNulos(r.Email)
            Dim id As Long = NoNulosN(SqlEscalar("SELECT TOP 1 ROBINSON_ID FROM Robinson WHERE" & Vivo & "((@t<>'' AND " & Telefonos & ") OR (@e<>'' AND Email=@e))", Prm("@t", t), Prm("@e", e)))
            If id > 0 Then Return id
            Return Insert(r)
        End Function
        ''' <summary>sector "*", "0" or "" matches any row; else rows with no sectors or naming it.</summary>
        Public Shared Function IsTelefonoRobinson(telefono As String, sector As String) As Boolean
            Dim s As String = NoNulos(sector)
            Return NoNulosN(SqlEscalar("SELECT COUNT(*) FROM Robinson WHERE" & Vivo & Telefonos & " AND (@s IN ('*','0','') OR ISNULL(Sectores,'')='' OR Sectores LIKE @sl)",
                                       Prm("@t", telefono), Prm("@s", s), Prm("@sl", "%" & s & "%"))) > 0
        End Function
        Public Shared Function IsEmailRobinson(email As String) As Boolean
            Return NoNulosN(SqlEscalar("SELECT COUNT(*) FROM Robinson WHERE" & Vivo & "Email=@e", Prm("@e", email))) > 0
        End Function
        Public Shared Function IsNifRobinson(nif As String) As Boolean
            If NoNulos(nif) = "" Then Return False
            Return NoNulosN(SqlEscalar("SELECT COUNT(*) FROM Robinson WHERE" & Vivo & "NIF=@n", Prm("@n", nif))) > 0
        End Function
        ''' <summary>Rows with the phone (any of the five) and the e-mail; an empty one does not filter.</summary>
        Public Shared Function FindToTable(telefono As String, email As String) As DataTable
            Return SqlTabla("SELECT ROBINSON_ID,TELEFONO1,TELEFONO2,TELEFONO3,TELEFONO4,TELEFONO5,Email,NIF,Nombre,Motivo,Fecha,Operador,ContactoTipo AS CONTACTOTIPO,ContactoID AS CONTACTOID FROM Robinson WHERE" & Vivo &
                            "(@t='' OR " & Telefonos & ") AND (@e='' OR Email=@e) ORDER BY ROBINSON_ID", Prm("@t", NoNulos(telefono)), Prm("@e", NoNulos(email)))
        End Function
        Public Shared Function DeleteByID(id As Long) As Long
            Return SqlEjecuta("DELETE FROM Robinson WHERE ROBINSON_ID=@id", Prm("@id", id))
        End Function
    End Class
End Namespace
