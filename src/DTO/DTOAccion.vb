Namespace DTO
    ''' <summary>An action (row of Acciones) as the DAO and BC layers pass it, with the fields of a new or forwarded action.</summary>
    Public Class DTOAccion
        Inherits Model.Acciones
        Public Property AccionNueva As String
        Public Property FechaEnvio As Date
        Public Property FechaNA As Date
        Public Property OperadorNA As String
    End Class
End Namespace
