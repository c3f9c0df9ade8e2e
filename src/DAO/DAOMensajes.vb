Namespace DAO
    ''' <summary>Chat between users (table MENSAJE): PARA "*" is everyone; LEIDO holds "|user|" for each user who has read it.</summary>
    Public Class DAOMensajes
        Private Const ParaMi As String = " (PARA=@u OR PARA='*') AND DE<>@u AND ISNULL(LEIDO,'') NOT LIKE @leido "
        Private Shared Function Dia(fecha As String) As Date
            Return Date.ParseExact(fecha, "yyyy.MM.dd", Globalization.CultureInfo.InvariantCulture)
        End Function
        ''' <summary>Returns "OK|id" or "KO|message".</summary>
        Public Shared Function Insert(m As MENSAJE) As String
            Try
                Return "OK|" & SqlInsert("MENSAJE", m, "MENSAJES_ID")
            Catch ex As Exception
                Return "KO|" & ex.Message
            End Try
        End Function
        ''' <summary>" (n)" with the messages of that day not yet read by usu, "" when none.</summary>
        Public Shared Function FindSinLeer(fecha As String, usu As String) As String
            Dim n As Long = NoNulosN(SqlEscalar("SELECT COUNT(*) FROM MENSAJE WHERE FECHA>=@d AND" & ParaMi, Prm("@d", Dia(fecha)), Prm("@u", usu), Prm("@leido", "%|" & usu & "|%")))
            Return If(n > 0, String.Format(" ({0})", n), "")
        End Function
        ''' <summary>The day's messages to or from usu (with de, or everyone's when de is "*"), as text; marks them read by usu.</summary>
        Public Shared Function GetByDateReturnString(fecha As String, usu As String, de As String) As RichTextBox
            Dim d As Date = Dia(fecha)
            Dim dt = SqlTabla("SELECT * FROM MENSAJE WHERE FECHA>=@d AND FECHA<@h AND (PARA=@u OR PARA='*' OR DE=@u) AND (@de='*' OR DE=@de OR PARA=@de) ORDER BY FECHA",
                              Prm("@d", d), Prm("@h", d.AddDays(1)), Prm("@u", usu), Prm("@de", de))
            Dim rtb As New RichTextBox
            For Each r As DataRow In dt.Rows
                rtb.SelectionFont = New Font(rtb.Font, FontStyle.Bold)
                rtb.AppendText(String.Format("{0:HH:mm} {1} > {2}: ", r("FECHA"), NoNulos(r("DE")), NoNulos(r("PARA"))))
                rtb.SelectionFont = rtb.Font
                rtb.AppendText(NoNulos(r("TEXTO")) & vbCrLf)
            Next
            SqlEjecuta("UPDATE MENSAJE SET LEIDO=ISNULL(LEIDO,'')+@marca WHERE FECHA>=@d AND FECHA<@h AND" & ParaMi,
                       Prm("@marca", "|" & usu & "|"), Prm("@d", d), Prm("@h", d.AddDays(1)), Prm("@u", usu), Prm("@leido", "%|" & usu & "|%"))
            Return rtb
        End Function
    End Class
End Namespace
