Namespace DAO
    ''' <summary>Calls the predictive dialer passed to each operator (table PREDICTIVA_OPE).</summary>
    Public Class DaoPredictivaOpe
        ''' <summary>
        ''' Shared day window from midnight of fecha up to the next midnight, filtered by operator.
        ''' The methods below build the same two bounds from fecha.Date.
        ''' </summary>
        Private Const DelDia As String = " FROM PREDICTIVA_OPE o WHERE o.PREDICTIVA_OPE_USU=@u AND o.PREDICTIVA_OPE_FECHA>=@d AND o.PREDICTIVA_OPE_FECHA<@h"
        Public Shared Function FindCountCallsByDate(fecha As Date, usu As String) As Long
            Return NoNulosN(SqlEscalar("SELECT COUNT(*)" & DelDia, Prm("@u", usu), Prm("@d", fecha.Date), Prm("@h", fecha.Date.AddDays(1))))
        End Function
        Public Shared Function FindCallsByDate(fecha As Date, usu As String) As DataTable
            ' The Replace adds the ListaTrabajo join into the shared fragment; it depends on "
            ' FROM PREDICTIVA_OPE o" appearing verbatim there. Being a LEFT JOIN, calls with no
            ' list row still appear, with a null contact name.
            Return SqlTabla("SELECT o.PREDICTIVA_OPE_FECHA AS Hora, o.PREDICTIVA_OPE_TEL AS [Teléfono], l.Nombre AS Contacto, o.PREDICTIVA_OPE_STATUS AS Estado, o.PREDICTIVA_OPE_IDLISTA AS IDLista," &
                            " o.PREDICTIVA_OPE_IDACCION AS IDAccion, l.ContactoTipo, l.ContactoID AS ContactoID, o.PREDICTIVA_OPE_USU AS Operador" &
                            Replace(DelDia, " FROM PREDICTIVA_OPE o", " FROM PREDICTIVA_OPE o LEFT JOIN ListaTrabajo l ON l.Id=o.PREDICTIVA_OPE_IDLISTA") & " ORDER BY o.PREDICTIVA_OPE_FECHA DESC",
                            Prm("@u", usu), Prm("@d", fecha.Date), Prm("@h", fecha.Date.AddDays(1)))
        End Function
    End Class
End Namespace
