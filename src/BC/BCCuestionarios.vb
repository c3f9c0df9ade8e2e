' Thin shared wrappers pass questionnaire lookups and counter reads and updates to
' DAO.DAOCuestionarios, so screens never call the data layer directly. ConvertRuespuestasToString
' builds on GetAnswersByLocator to turn a locator's answers into a printable text block.
Imports System.Windows.Forms
Namespace BC

Public Class BCCuestionarios

    Public Shared Function GetAnswersByLocator(ByVal _locator As String) As DataTable
        GetAnswersByLocator = DAO.DAOCuestionarios.GetAnswersByLocator(_locator)
    End Function


    Public Shared Sub GetSituacionesCuestionario(ByVal grupo As String, ByRef cboSituaciones As ComboBox)
        DAO.DAOCuestionarios.GetSituacionesCuestionario(grupo, cboSituaciones)
    End Sub

    Public Shared Function GetLocatorFromCounter(ByVal cuestionario As String) As String
        Return DAO.DAOCuestionarios.GetLocatorFromCounter(cuestionario)
    End Function
    Public Shared Function UpdateCounter(ByVal cuestionario As String) As String
        Return DAO.DAOCuestionarios.UpdateCounter(cuestionario)
    End Function

    ''' <summary>
    ''' Splits the description on "|" and returns the first piece, handing all pieces back through
    ''' f; for "A|B" it returns "A" with f = {"A","B"}, and text without "|" comes back whole.
    ''' </summary>
    Public Shared Function GetTipoFromDescription(ByVal descripcion As String, ByRef f() As String) As String
        f = descripcion.Split("|"c)
        If f.Length = 0 Then Return ""
        Return f(0)
    End Function
    ''' <summary>
    ''' An empty locator returns "" without querying, and a locator with no answer rows also yields
    ''' "".
    ''' </summary>
    Public Shared Function ConvertRuespuestasToString(ByVal localizador As String, ByVal html As Boolean) As String
        If localizador = "" Then Return ""
        Dim _s As String = ""
        Dim _d As DataTable = GetAnswersByLocator(localizador)
        If Not IsNothing(_d) Then
            If _d.Rows.Count > 0 Then
                _s &= vbCrLf
                _s &= "RESPUESTAS AL CUESTIONARIO    " & vbCrLf
                _s &= "------------------------------" & vbCrLf
                ' Each row becomes "(n) question [answer]", numbered from 1, so the third row
                ' prints as "(3) ...".
                For r = 0 To _d.Rows.Count - 1
                    _s &= String.Format("({0}) {1} [{2}] ",
                                        r + 1,
                                        NoNulos(_d.Rows(r)("PREGUNTA")),
                                        NoNulos(_d.Rows(r)("RESPUESTA"))) & vbCrLf
                Next
                _s &= vbCrLf
                ' The note is read from the first row only, so it prints once after all answers.
                If NoNulos(_d.Rows(0)("Nota")) <> "" Then
                    _s &= "NOTA CUESTIONARIO" & vbCrLf
                    _s &= "-----------------" & vbCrLf
                    _s &= NoNulos(_d.Rows(0)("Nota")) & vbCrLf
                End If
            End If
        End If
        ' The table is disposed whether or not it had rows, since nothing keeps it after the text
        ' is built.
        If Not IsNothing(_d) Then _d.Dispose()
        Return _s
    End Function

End Class

End Namespace
