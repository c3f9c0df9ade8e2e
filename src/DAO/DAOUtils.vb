Namespace DAO
    ''' <summary>Maintenance of the program's database.</summary>
    Public Class DAOUtils
        ''' <summary>Full backup of the database vvvBD to the file fichero (a path on the server).</summary>
        Public Shared Function BackupDDBB(fichero As String, descripcion As String) As Long
            Return SqlEjecuta("BACKUP DATABASE @bd TO DISK=@f WITH NAME=@n", Prm("@bd", vvvBD), Prm("@f", fichero), Prm("@n", descripcion))
        End Function
    End Class
End Namespace
