' Opens a questionnaire form for a contact and returns a summary of it, and opens the
' questionnaire designer as a dialog. AbrirCuestionario first stores vAplicacion in the shared
' vvvAplicacion. It then passes its other arguments to the form's Abrir and copies five fields of
' that result into a new MiCuestionario.
Namespace Cuestionarios
    Public Class clsCuestionarios
        Public Function AbrirCuestionario(ByRef vLocalizador As String, ByRef vCuestionario As String, ByRef vContactoID As Long, ByRef vContactoTipo As String, ByRef vIDLista As Long, ByRef vAplicacion As String, Optional GrupoSituaciones As String = "", Optional ocularCabecera As Boolean = False, Optional crearCabeceraAlAbrir As Boolean = False, Optional cif As String = "") As MiCuestionario
            Dim vAbrirCuestionario As MiCuestionario
            Dim miRet As MiCuestionario
            vvvAplicacion = vAplicacion

            miRet = Nothing
            Dim mFrm = New frmCuestionario
            ' The wait cursor stays on while the form's Abrir runs and is reset to the default
            ' afterwards.
            Cursor.Current = Cursors.WaitCursor

            miRet = (mFrm.Abrir(vLocalizador, vCuestionario, vContactoID, vContactoTipo, vIDLista, GrupoSituaciones, ocularCabecera, crearCabeceraAlAbrir, cif))

            vAbrirCuestionario.Cuestionario = miRet.Cuestionario
            vAbrirCuestionario.Localizador = miRet.Localizador
            vAbrirCuestionario.ContactoID = miRet.ContactoID
            vAbrirCuestionario.ContactoTipo = miRet.ContactoTipo
            vAbrirCuestionario.Adjuntos = miRet.Adjuntos

            Cursor.Current = Cursors.Default

            Return vAbrirCuestionario
        End Function

        Public Structure MiCuestionario
            Public Cuestionario As String
            Public Localizador As String
            Public Adjuntos As String
            Public ContactoID As Long
            Public ContactoTipo As String
        End Structure

        Public Shared Sub Configurador(ByRef vAplicacion As String)
            Dim mfrm = New frmCuestionarioDefinir

            mfrm.ShowDialog()

            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' after the user closes the designer.
            mfrm.Dispose()
        End Sub

    End Class
End Namespace
