Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DAO.DAOListasTrabajo

Public Class DaoTests
    ''' <summary>
    ''' Connects, then inserts n rows into one fresh campaign and returns its code; all rows have
    ''' list L and operator *, are named N1 to Nn, and get phone 91000000 plus the row number, so
    ''' row 1 gets 910000001.
    ''' </summary>
    Private Shared Function NuevaLista(n As Integer) As String
        Db.Conectar()
        ' The trailing tick digits make the campaign code new on each run, so rows left by earlier
        ' runs never join this list.
        Dim c As String = "D" & DateTime.Now.Ticks.ToString().Substring(9)
        For i = 1 To n
            EjecutaBD(String.Format("INSERT INTO ListaTrabajo (Campana,Lista,Operador,Nombre,Telefono1) VALUES ('{0}','L','*','N{1}','91000000{1}')", c, i), False)
        Next
        Return c
    End Function

    <Fact>
    Public Sub Qualify_dials_each_row_once_per_round_and_hour_slot()
        Dim c = NuevaLista(2)
        Dim ronda As Short = 1
        For Each esperado In {"N1", "N2"}
            ' Within round 1 and slot H10 the rows come back in insertion order, and marking each
            ' one launched keeps it from being offered again in the same round and slot.
            Dim l = GetNextContactoToQualifyCall(ronda, c, "L", "H10")
            Assert.Equal(esperado, l.Nombre)
            UpdateQualifyLaunchCall("Q10", "QD", l.Id, "10:00", c, "L")
        Next
        ' With every row dialled, the call returns Id -9 and raises the ByRef round from 1 to 2;
        ' in the new slot H11 the first row is offered again, and once all rows are closed the
        ' call returns Id -1.
        Assert.Equal(-9, GetNextContactoToQualifyCall(ronda, c, "L", "H10").Id)
        Assert.Equal(2S, ronda)
        Assert.Equal("N1", GetNextContactoToQualifyCall(ronda, c, "L", "H11").Nombre)
        EjecutaBD(String.Format("UPDATE ListaTrabajo SET Cerrado=1 WHERE Campana='{0}'", c), False)
        Assert.Equal(-1, GetNextContactoToQualifyCall(ronda, c, "L", "H11").Id)
    End Sub

    <Fact>
    Public Sub New_round_reopens_unanswered_rows_until_the_attempts_run_out()
        Dim c = NuevaLista(2)
        EjecutaBD(String.Format("UPDATE ListaTrabajo SET Contactado=1,SinRespuesta=1 WHERE Campana='{0}'", c), False)
        ' With 3 attempts, rows marked contacted with no answer are reopened on two rounds (2 rows
        ' each time) but not on the third, which reports 0.
        Assert.Equal(2L, Lista_UpdateSR(c, "L", "op", 3))
        EjecutaBD(String.Format("UPDATE ListaTrabajo SET Contactado=1,SinRespuesta=1 WHERE Campana='{0}'", c), False)
        Assert.Equal(2L, Lista_UpdateSR(c, "L", "op", 3))
        EjecutaBD(String.Format("UPDATE ListaTrabajo SET Contactado=1,SinRespuesta=1 WHERE Campana='{0}'", c), False)
        Assert.Equal(0L, Lista_UpdateSR(c, "L", "op", 3))
    End Sub

    <Fact>
    Public Sub Robinson_list_blocks_a_number_once_whatever_its_slot()
        Db.Conectar()
        Dim t As String = "6" & DateTime.Now.Ticks.ToString().Substring(10)
        Dim id = DAORobinson.InsertIfNotExists(New Model.Robinson With {.TELEFONO1 = "", .TELEFONO3 = t})
        ' The number first stored in TELEFONO3 is matched when given as TELEFONO1, so the second
        ' insert returns the first row's id instead of adding a row.
        Assert.Equal(id, DAORobinson.InsertIfNotExists(New Model.Robinson With {.TELEFONO1 = t}))
        Assert.True(DAORobinson.IsTelefonoRobinson(t, "*"))
        DAORobinson.DeleteByID(id)
        Assert.False(DAORobinson.IsTelefonoRobinson(t, "0"))
    End Sub

    <Fact>
    Public Sub A_person_s_text_fields_are_saved_as_typed()
        Db.Conectar()
        Dim n As String = "P" & DateTime.Now.Ticks.ToString().Substring(9)
        Dim p As New Model.Personas With {.ContactoID = 1, .ContactoTipo = "C", .Nombre = n, .NIF = "12345678Z", .SEXO = "Mujer", .Fax = "91 555 12 12"}
        Assert.True(DAOPersonas.Insert(p) > 0)
        Dim l = DAOPersonas.FindPersona("WHERE Nombre='" & n & "'")
        Assert.Equal({"12345678Z", "Mujer", "91 555 12 12"}, {l.NIF, l.SEXO, l.Fax})
    End Sub

    <Fact>
    Public Sub A_campaign_found_by_its_code_carries_its_stored_fields()
        Db.Conectar()
        Dim c As String = "K" & DateTime.Now.Ticks.ToString().Substring(10)
        EjecutaBD(String.Format("INSERT INTO Campanas (Codigo,Descripcion,Cerrada,Intentos) VALUES ('{0}','D{0}',1,4)", c), False)
        Dim k = DAOCampanas.GetByCodigo(c, False)
        Assert.Equal({c, "D" & c, "True", "4"}, {k.Codigo, k.Descripcion, k.Cerrada.ToString, k.Intentos.ToString})
    End Sub
End Class
