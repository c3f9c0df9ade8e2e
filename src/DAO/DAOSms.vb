' Loads SMS provider settings from the SMSConfigWS table into shared state that other code reads.
' One routine copies the Esendex row's user, password and licence into three shared fields. The
' other copies every column of an active row into the shared SMS configuration. Both read only the
' first returned row and decrypt the stored password and licence.
Imports NorviNor.CRM.Definiciones
Imports NorviNor.CRM.Utils

Namespace DAO
Public Class DAOSms
    Public Shared Sub GetSmsEsendexConfig()
        ' Null providers become '' and never match; UPPER makes the match case-insensitive.
        Dim vvSql = "select Usuario,PWD,Licencia from SMSConfigWS " & _
                    "where UPPER(isnull(Proveedor,''))='ESENDEX'"
        Dim vvDt = ObtenerDatos(vvSql)
        ' With no matching row, all three values are set to empty strings so values from an
        ' earlier call do not linger.
        If vvDt.Rows.Count > 0 Then
            Definiciones.Definiciones.vvvEsendexUser = NoNulos(vvDt.Rows(0)("Usuario"))
            ' Password and licence are stored encrypted and decrypted here; the user name is
            ' stored as plain text.
            Definiciones.Definiciones.vvvEsendexPwd = Utils.CriptoUtil.Desencriptar(NoNulos(vvDt.Rows(0)("PWD")))
            Definiciones.Definiciones.vvvEsendexLicense = Utils.CriptoUtil.Desencriptar(NoNulos(vvDt.Rows(0)("Licencia")))
        Else
            Definiciones.Definiciones.vvvEsendexUser = ""
            Definiciones.Definiciones.vvvEsendexPwd = ""
            Definiciones.Definiciones.vvvEsendexLicense = ""
        End If
        vvDt.Dispose()
    End Sub

    Public Shared Sub GetSmsConfig()

        ' A null Activo counts as 0. With no ORDER BY, which active row comes first, and so is
        ' used, is not fixed.
        Dim vvSql = "select * from SMSConfigWS where UPPER(isnull(Activo,0))=1"
        Dim vvDt = ObtenerDatos(vvSql)
        If vvDt.Rows.Count > 0 Then
            With modDeclaraciones.vvvSMSConfigWS
                ' Set directly because the query returns only active rows.
                .Activo = True
                .Codigo = NoNulos(vvDt.Rows(0)("Codigo"))
                .Remitente = NoNulos(vvDt.Rows(0)("Remitente"))
                .LimiteCaracteres = NoNulos(vvDt.Rows(0)("LimiteCaracteres"))
                .Proveedor = NoNulos(vvDt.Rows(0)("Proveedor"))
                .PWD = Utils.CriptoUtil.Desencriptar(NoNulos(vvDt.Rows(0)("PWD")))
                .Licencia = Utils.CriptoUtil.Desencriptar(NoNulos(vvDt.Rows(0)("Licencia")))
                .Usuario = NoNulos(vvDt.Rows(0)("Usuario"))
                .Servidor = NoNulos(vvDt.Rows(0)("Servidor"))
                .Enviar = NoNulos(vvDt.Rows(0)("Enviar"))
                .EnviarVerbo = NoNulos(vvDt.Rows(0)("EnviarVerbo"))
                .REDUCE_LINKS = NoNulos(vvDt.Rows(0)("REDUCE_LINKS"))
                .IS_UNICODE = NoNulos(vvDt.Rows(0)("IS_UNICODE"))
                .REPORT_TYPE = NoNulos(vvDt.Rows(0)("REPORT_TYPE"))
                .REPORT_EMAIL = NoNulos(vvDt.Rows(0)("REPORT_EMAIL"))
                .REPORT_URL = NoNulos(vvDt.Rows(0)("REPORT_URL"))
                .CERT_CIF = NoNulos(vvDt.Rows(0)("CERT_CIF"))
                .CERT_NOMBRE = NoNulos(vvDt.Rows(0)("CERT_NOMBRE"))
                .CERT_TELEFONO = NoNulos(vvDt.Rows(0)("CERT_TELEFONO"))
                .CERT_TIPO_CONTRATO = NoNulos(vvDt.Rows(0)("CERT_TIPO_CONTRATO"))
                .CERT_VPD = NoNulos(vvDt.Rows(0)("CERT_VPD"))
                .CERT_VPH = NoNulos(vvDt.Rows(0)("CERT_VPH"))
                .CERT_VPM = NoNulos(vvDt.Rows(0)("CERT_VPM"))
            End With
        Else
            ' No active row resets the shared configuration.
            modDeclaraciones.vvvSMSConfigWS = Nothing
        End If
        vvDt.Dispose()
    End Sub
End Class
End Namespace
