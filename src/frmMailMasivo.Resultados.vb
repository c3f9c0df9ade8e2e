' Records mailing results for the rows chosen in Grid and writes them to the database, and lets
' the user open or save the contact behind the current row. One click handler serves every result
' button. It finds which button was pressed by name, copies that button's combo value into the
' row's CR and Resultado cells, and updates the row's LISTATRABAJO record or inserts one. Bounce
' and Robinson results also mark the source record in Potenciales, Contactos or Clientes, chosen
' by the row's P/T/C letter. Statements run through EjecutaBD and InsertaBD.
Imports System.Linq
Imports NorviNor.CRM.Contactos

Partial Public Class frmMailMasivo
    Inherits System.Windows.Forms.Form

    'ContactoTipo P = Potencial, T = Contacto, C = Cliente
    Property ContactoTipo As String

    ''' <summary>
    ''' Doubles each single quote so that a value can sit inside a quoted SQL literal. For example,
    ''' O'Brien becomes O''Brien. Convert.ToString turns Nothing and DBNull into an empty string, so
    ''' a blank cell gives ''.
    ''' </summary>
    Private Function TextoSQL(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    'Agrupadas Por Resultados            ************************************************
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoInteresa.Click, btnRobinson.Click, btnRespuesta.Click, btnLeido.Click, btnVenta.Click, btnLead.Click, btnEntregado.Click, btnNo.Click, btnDev.Click, btnQuitaResultado.Click
        ' Several buttons share this handler. Each selected row is updated on screen and saved
        ' before the loop moves to the next row.
        Dim sSQL As String
        Dim nContador As Long
        Dim nIDLista As Long
        Dim row As DataGridViewRow

        ' The progress bar is sized to the number of selected rows. Progreso.Value then steps once
        ' per row, so with 5 rows it ends at 5.
        ProgresoI(Grid.SelectedRows.Count)
        For Each row In Grid.SelectedRows
            ' A positive IDLista means the row already has a LISTATRABAJO record, which is
            ' updated. Zero means most results insert a new record built from the row's Nombre and
            ' Email.
            nIDLista = row.Cells("IDLista").Value
            nContador += 1
            Progreso.Value = nContador

            ' The sender is read late-bound and matched against each button's Name. A button that
            ' matches no Case changes nothing, although the progress bar still advances.
            Select Case sender.name

                Case btnNo.Name
                    row.Cells("CR").Value = cbo1NoEnv.SelectedValue
                    row.Cells("Resultado").Value = cbo1NoEnv.Text

                    If nIDLista > 0 Then
                        ' Every result sets Contactado=1 together with its own flag column. Here
                        ' that column is ErrorFax. RESULTADO stores the combo's SelectedValue,
                        ' while the grid shows its Text.
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,ErrorFax=1,RESULTADO='" & TextoSQL(cbo1NoEnv.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,ErrorFax,Nombre,Email,RESULTADO) VALUES (1,1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo1NoEnv.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                Case btnDev.Name
                    row.Cells("CR").Value = cbo2Dev.SelectedValue
                    row.Cells("Resultado").Value = cbo2Dev.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,ErrorNumero=1,Email=Email +'[DEV]',RESULTADO='" & TextoSQL(cbo2Dev.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    End If
                    Dim nID As Long = row.Cells("ID").Value
                    Dim nContactoTipo As String = row.Cells("ContactoTipo").Value
                    If nID > 0 Then
                        ' The row's type letter picks the source table. Any letter other than P, T
                        ' or C leaves the source record untouched and shows no message.
                        Select Case nContactoTipo
                            Case "P"
                                sSQL = "update Potenciales SET Email=Email +'[DEV]' where id=" & nID.ToString
                                EjecutaBD(sSQL, False)
                            Case "T"
                                sSQL = "update Contactos SET Email=Email +'[DEV]' where id=" & nID.ToString
                                EjecutaBD(sSQL, False)
                            Case "C"
                                sSQL = "update Clientes SET Email=Email +'[DEV]' where id=" & nID.ToString
                                EjecutaBD(sSQL, False)
                        End Select
                    End If

                ' Robinson sets the Robinson flag in both the list record and the source table and
                ' leaves Email unchanged. Like the bounce case, it never inserts a list record.
                Case btnRobinson.Name
                    row.Cells("CR").Value = cbo3Rob.SelectedValue
                    row.Cells("Resultado").Value = cbo3Rob.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,Robinson=1,RESULTADO='" & TextoSQL(cbo3Rob.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    End If
                    Dim nID As Long = row.Cells("ID").Value
                    Dim nContactoTipo As String = row.Cells("ContactoTipo").Value

                    If nID > 0 Then
                        Select Case nContactoTipo
                            Case "P"
                                sSQL = "update Potenciales SET Robinson=1 where id=" & nID.ToString
                                EjecutaBD(sSQL, False)
                            Case "T"
                                sSQL = "update Contactos SET Robinson=1 where id=" & nID.ToString
                                EjecutaBD(sSQL, False)
                            Case "C"
                                sSQL = "update Clientes SET Robinson=1 where id=" & nID.ToString
                                EjecutaBD(sSQL, False)
                        End Select

                    End If

                ' Delivered sets only Contactado and RESULTADO, with no extra flag column. Read,
                ' the next case, is handled the same way.
                Case btnEntregado.Name
                    row.Cells("CR").Value = cbo4Entregado.SelectedValue
                    row.Cells("Resultado").Value = cbo4Entregado.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,RESULTADO='" & TextoSQL(cbo4Entregado.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,Nombre,Email,RESULTADO) VALUES (1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo4Entregado.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                Case btnLeido.Name
                    row.Cells("CR").Value = cbo5Leido.SelectedValue
                    row.Cells("Resultado").Value = cbo5Leido.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,RESULTADO='" & TextoSQL(cbo5Leido.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,Nombre,Email,RESULTADO) VALUES (1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo5Leido.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                ' A reply is stored by setting the Agenda flag.
                Case btnRespuesta.Name
                    row.Cells("CR").Value = cbo6Res.SelectedValue
                    row.Cells("Resultado").Value = cbo6Res.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,Agenda=1,RESULTADO='" & TextoSQL(cbo6Res.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,Agenda,Nombre,Email,RESULTADO) VALUES (1,1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo6Res.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                Case btnNoInteresa.Name
                    row.Cells("CR").Value = cbo7No.SelectedValue
                    row.Cells("Resultado").Value = cbo7No.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,NoInteresa=1,RESULTADO='" & TextoSQL(cbo7No.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,NoInteresa,Nombre,Email,RESULTADO) VALUES (1,1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo7No.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                Case btnLead.Name
                    row.Cells("CR").Value = cbo8Lead.SelectedValue
                    row.Cells("Resultado").Value = cbo8Lead.Text
                    If nIDLista > 0 Then
                        ' Lead results are written to the column named Led.
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,Led=1,RESULTADO='" & TextoSQL(cbo8Lead.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,Led,Nombre,Email,RESULTADO) VALUES (1,1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo8Lead.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                Case btnVenta.Name
                    row.Cells("CR").Value = cbo9Venta.SelectedValue
                    row.Cells("Resultado").Value = cbo9Venta.Text
                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=1,Venta=1,RESULTADO='" & TextoSQL(cbo9Venta.SelectedValue) & "' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        sSQL = "INSERT INTO LISTATRABAJO (Contactado,Venta,Nombre,Email,RESULTADO) VALUES (1,1,'" & TextoSQL(row.Cells("Nombre").Value) & _
                                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','" & TextoSQL(cbo9Venta.SelectedValue) & "')"
                        InsertaBD(sSQL)
                    End If

                ' The grid cells are blanked, and every flag column in the list record is reset to
                ' 0, including SinRespuesta, which no button here sets. The '[DEV]' suffix and the
                ' Robinson flag in the source tables are not undone.
                Case btnQuitaResultado.Name
                    row.Cells("CR").Value = ""
                    row.Cells("Resultado").Value = ""

                    If nIDLista > 0 Then
                        sSQL = "UPDATE LISTATRABAJO SET Contactado=0,NoInteresa=0,SinRespuesta=0,Robinson=0,Agenda=0,Venta=0,led=0,ErrorFax=0,ErrorNumero=0,RESULTADO='' WHERE ID=" & nIDLista.ToString
                        EjecutaBD(sSQL, False)
                    Else
                        ' With no list record yet, a record holding only Nombre, Email and an
                        ' empty RESULTADO is still inserted. The row is not linked to it
                        ' afterwards, so its IDLista stays 0 and a later click inserts again.
                        sSQL = "INSERT INTO LISTATRABAJO (Nombre,Email,RESULTADO) VALUES ('" _
                                                    & TextoSQL(row.Cells("Nombre").Value) & _
                                                        "','" & TextoSQL(row.Cells("Email").Value) & "','')"
                        InsertaBD(sSQL)
                    End If

            End Select
        Next

    End Sub

    Private Sub btnContactos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContactos.Click
        ' This works on the grid's current row, not the selection. An ID of 0 or less does
        ' nothing.
        Dim nID As Long = Grid.CurrentRow.Cells("ID").Value
        Dim nContactoTipo As String = Grid.CurrentRow.Cells("ContactoTipo").Value

        If nID > 0 Then
            ' The type letter is checked before the contact screen is opened, because it tells
            ' that screen which kind of record nID refers to.
            If nContactoTipo <> "P" AndAlso nContactoTipo <> "T" AndAlso nContactoTipo <> "C" Then
                MsgBox("Tipo de Contacto no Válido")
                Exit Sub
            End If

            Dim frmContactos As New NorviNor.CRM.Contactos.Contactos
            ' The contact screen opens non-modally, so this form stays usable while it is shown.
            frmContactos.AbrirNoModal(nID, nContactoTipo, vvvAplicacion, "")
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited Nombre, Email, phone and mobile cells of the current row. The list record
    ''' is written first, then the source record if there is one. Nothing is saved when IDLista is 0
    ''' or less.
    ''' </summary>
    Private Sub btnGrabaLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrabaLinea.Click
        Dim nID As Long = Grid.CurrentRow.Cells("ID").Value
        Dim nIDLista As Long = Grid.CurrentRow.Cells("IDLista").Value
        Dim nContactoTipo As String = Grid.CurrentRow.Cells("ContactoTipo").Value
        Dim sSQL As String

        If nIDLista > 0 Then
            sSQL = "UPDATE ListaTrabajo SET "
            ' Each value goes through preTexto, unlike the result handler, which quotes its values
            ' by hand with TextoSQL.
            sSQL = sSQL + "NOMBRE=" & preTexto(Grid.CurrentRow.Cells("nOMBRE").Value)
            sSQL = sSQL + ",EMAIL=" & preTexto(Grid.CurrentRow.Cells("EMAIL").Value)
            sSQL = sSQL + ",Telefono1=" & preTexto(Grid.CurrentRow.Cells("Teléfono").Value)
            sSQL = sSQL + ",Movil=" & preTexto(Grid.CurrentRow.Cells("Móvil").Value)
            sSQL = sSQL + " WHERE ID=" & nIDLista.ToString

            EjecutaBD(sSQL, False)

            ' A source record is only updated after its list record has been saved. Rows with nID
            ' of 0 or less update the list only.
            If nID > 0 Then
                ' The SET and WHERE tail is built once, and the table name for the P, T or C
                ' letter is put in front of it.
                sSQL = " SET NOMBRE=" & preTexto(Grid.CurrentRow.Cells("nOMBRE").Value)
                sSQL = sSQL + ",EMAIL=" & preTexto(Grid.CurrentRow.Cells("EMAIL").Value)
                sSQL = sSQL + ",Telefono1=" & preTexto(Grid.CurrentRow.Cells("Teléfono").Value)
                sSQL = sSQL + ",Movil=" & preTexto(Grid.CurrentRow.Cells("Móvil").Value)
                sSQL = sSQL + " WHERE ID=" & nID.ToString
                Select Case nContactoTipo
                    Case "P"
                        sSQL = "UPDATE Potenciales " + sSQL
                        EjecutaBD(sSQL, False)
                    Case "T"
                        sSQL = "UPDATE Contactos " + sSQL
                        EjecutaBD(sSQL, False)
                    Case "C"
                        sSQL = "UPDATE Clientes " + sSQL
                        EjecutaBD(sSQL, False)
                    ' An unknown type shows the message after the list record has already been
                    ' saved, so only the source record is left unchanged.
                    Case Else
                        MsgBox("Tipo de Contacto no Válido")
                        Exit Sub
                End Select

            End If

        End If

    End Sub

End Class
