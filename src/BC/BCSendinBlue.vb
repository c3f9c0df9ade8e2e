' Connects the CRM to the Sendinblue transactional email API. It lists the account's SMTP
' templates, fills a combo with them, sends an email built on a chosen template and reports the
' account's credits. SetApliKey must run before an API call: GetSmtpTemplates and
' GetAccountCredits call it directly, and SendEmail reaches it through its template lookup. Every
' template lookup makes a new API request. The combo items written as "id|name" are the same text
' SendEmail expects as its plantilla argument.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Web
Imports System.Linq
Imports Newtonsoft.Json.Linq
Imports sib_api_v3_sdk.Api
Imports sib_api_v3_sdk.Client
Imports sib_api_v3_sdk.Model
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.Utils

Namespace BC

Public Class BCSendinBlue
    ''' <summary>
    ''' Requests one page of templates, at most 50 starting at offset 0 in ascending creation order,
    ''' with no status filter. Each one is copied into a SendinBlueTemplate. If anything throws, the
    ''' exception is dropped and the function ends without a Return, so it yields Nothing; callers
    ''' test for that.
    ''' </summary>
    Private Shared Function GetSmtpTemplates() As List(Of SendinBlueTemplate)
        SetApliKey()

        Dim apiInstance As New TransactionalEmailsApi
        Dim templateStatus As Boolean? = Nothing
        Dim limit As Long = 50
        Dim offset As Long = 0
        Dim sort As String = "asc"      ' String | Sort the results in the ascending/descending order of record creation. Default order is descending if `sort` is not passed | (optional)  (default to desc)

        Try
            Dim result As GetSmtpTemplates = New GetSmtpTemplates()
            result = apiInstance.GetSmtpTemplates(templateStatus, limit, offset, sort)

            Dim misPlantillas As New List(Of SendinBlueTemplate)
            If IsNothing(result) = False Then
                For Each item As GetSmtpTemplateOverview In result.Templates
                    Dim pItem As New SendinBlueTemplate
                    With item
                        pItem.id = .Id
                        pItem.name = .Name
                        pItem.subject = .Subject
                        pItem.htmlContent = .HtmlContent
                        pItem.SenderName = .Sender.Name
                        pItem.SenderEmail = .Sender.Email
                    End With
                    misPlantillas.Add(pItem)
                Next
            End If

            Return misPlantillas
        Catch e As Exception

        End Try
    End Function

    ''' <summary>
    ''' Clears the combo first, so after a failed template fetch the combo is left empty. Items are
    ''' "id|name" strings such as "12|Bienvenida", the form SendEmail parses.
    ''' </summary>
    Public Shared Sub CargarPlantillasSendinblue(ByRef combo As System.Windows.Forms.ComboBox)
        Dim misPlantillas = GetSmtpTemplates()

        combo.Items.Clear()
        If IsNothing(misPlantillas) = False Then
            For Each item As SendinBlueTemplate In misPlantillas
                combo.Items.Add(String.Format("{0}|{1}", item.id, item.name))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the HTML of the template whose id text equals id. It returns Nothing when no
    ''' template matches or the fetch failed.
    ''' </summary>
    Public Shared Function GetHTMLPlantillasSendinblue(ByVal id As String) As String
        Dim misPlantillas = GetSmtpTemplates()
        Dim miTexto As String = ""

        If IsNothing(misPlantillas) = False Then
            For Each item As SendinBlueTemplate In misPlantillas
                If item.id = id Then Return item.htmlContent
            Next
        End If
    End Function

    ''' <summary>
    ''' Same search as above, but it returns the whole template. Only the fetched page of up to 50
    ''' templates is searched.
    ''' </summary>
    Public Shared Function GetPlantillaSendinblueById(ByVal id As String) As SendinBlueTemplate
        Dim misPlantillas = GetSmtpTemplates()
        Dim miTexto As String = ""

        If IsNothing(misPlantillas) = False Then
            For Each item As SendinBlueTemplate In misPlantillas
                If item.id = id Then Return item
            Next
        End If
    End Function

    ''' <summary>
    ''' Registers the API key once in the SDK's shared default configuration; if the key is already
    ''' present, nothing is done. The stored value must have the form "service|encrypted key". The
    ''' key is added only when the service part, upper-cased, is SENDINBLUE.
    ''' </summary>
    Private Shared Sub SetApliKey()
        If sib_api_v3_sdk.Client.Configuration.Default.ApiKey.Keys.Contains("api-key") = False Then
            Dim vvv As String = vvvInteropEmails
            If vvv.Length > 0 Then
                Dim chunks() As String = vvv.Split("|")
                If chunks.Length > 1 Then
                    vvv = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(chunks(1))
                    Dim servicio As String = chunks(0).ToUpper
                    If servicio <> "SENDINBLUE" Then Exit Sub
                    sib_api_v3_sdk.Client.Configuration.Default.ApiKey.Add("api-key", vvv)
                End If
            End If
        End If
    End Sub

    Public Shared Function SendEmail(ByVal asunto As String,
                                     ByVal destEmail As String,
                                     ByVal destNombre As String,
                                     ByVal plantilla As String,
                                     ByVal cc As String,
                                     ByVal bcc As String,
                                     ByVal tratamiento As String,
                                     ByVal nombrepropio As String,
                                     ByVal adjuntos As String) As String
        ' plantilla must be the "id|name" text from the template combo. Each failure has its own
        ' KO code: NOP when empty, NOP1 when there is no bar, NOP2 when the part before the bar is
        ' not a non-zero number, and NOP3 when no fetched template has that id.
        If String.IsNullOrEmpty(plantilla) Then
            Return "KO|NOP"
        ElseIf plantilla.Contains("|") = False Then
            Return "KO|NOP1"
        End If

        Dim idTemplate As Long
        ' TryParse leaves 0 on failure, so both "abc|x" and "0|x" end in NOP2. "12|Bienvenida"
        ' gives 12.
        Long.TryParse(plantilla.Split("|")(0), idTemplate)
        If idTemplate = 0 Then
            Return "KO|NOP2"
        End If

        Dim apiInstance As New TransactionalEmailsApi
        Dim misDatosPlantilla As New SendinBlueTemplate

        ' The numeric id is compared as text with the template ids. This lookup also runs
        ' SetApliKey, which registers the key before the send below.
        misDatosPlantilla = GetPlantillaSendinblueById(idTemplate)
        If IsNothing(misDatosPlantilla) Then Return "KO|NOP3"

        ' Definiendo el Remitente -------------------------------------------------
        Dim sender As New SendSmtpEmailSender(misDatosPlantilla.SenderName, misDatosPlantilla.SenderEmail) '(Name Optional, string Optional)
        ' Definiendo el Destinatario ----------------------------------------------
        Dim mainDest As New SendSmtpEmailTo(destEmail, destNombre) 'SendSmtpEmailTo (string Required, name Optional)
        Dim vTos As New List(Of SendSmtpEmailTo)
        vTos.Add(mainDest)
        ' Definiendo el Copiatodos (CC) -------------------------------------------
        Dim vCCs As New List(Of SendSmtpEmailCc)
        If String.IsNullOrEmpty(cc) = False Then
            cc = cc.Replace(",", ";")
            Dim vCC() As String = cc.Split(";")
            If vCC.Length > 0 Then
                For Idx As Integer = 0 To vCC.Length - 1
                    If String.IsNullOrWhiteSpace(vCC(Idx)) Then Continue For
                    Dim ccDest As New SendSmtpEmailCc(vCC(Idx).Trim()) 'SendSmtpEmailCc (string Required, name Optional)
                    vCCs.Add(ccDest)
                Next
            End If
        End If
        ' Definiendo el Copiatodos ocultos (BCC) ----------------------------------
        Dim vBCCs As New List(Of SendSmtpEmailBcc)
        If String.IsNullOrEmpty(bcc) = False Then
            bcc = bcc.Replace(",", ";")
            Dim vBCC() As String = bcc.Split(";")
            If vBCC.Length > 0 Then
                For Idx As Integer = 0 To vBCC.Length - 1
                    If String.IsNullOrWhiteSpace(vBCC(Idx)) Then Continue For
                    Dim bccDest As New SendSmtpEmailBcc(vBCC(Idx).Trim()) 'SendSmtpEmailBcc (string Required, name Optional)
                    vBCCs.Add(bccDest)
                Next
            End If
        End If
        ' Definiendo los Adjuntos -------------------------------------------------
        Dim vAdjuntos As New List(Of SendSmtpEmailAttachment)
        Dim sAdjName As String = Nothing
        If String.IsNullOrEmpty(adjuntos) = False Then
            adjuntos = adjuntos.Replace(",", ";")
            Dim vAdj() As String = adjuntos.Split(";")
            If vAdj.Length > 0 Then
                For Idx As Integer = 0 To vAdj.Length - 1
                    ' An attachment path that does not exist is skipped without error. Each
                    ' existing file is read whole into memory and sent under its file name.
                    If System.IO.File.Exists(vAdj(Idx)) Then
                        Dim sNomAdjunto As String = System.IO.Path.GetFileName(vAdj(Idx))
                        Dim bAdjContent As System.Byte() = System.IO.File.ReadAllBytes(vAdj(Idx))
                        Dim mAdj As New SendSmtpEmailAttachment(sAdjName, bAdjContent, sNomAdjunto)
                        vAdjuntos.Add(mAdj)
                    End If
                Next
            End If
        Else
            ' With no attachment string, the list is Nothing rather than an empty list.
            vAdjuntos = Nothing
        End If
        ' Creando Params ----------------------------------------------------------
        Dim vParams As New JObject
        ' The template parameters TRATAMIENTO and NOMBREPROPIO are added only for non-empty
        ' values. When both are empty, vParams becomes Nothing instead of an empty object.
        If String.IsNullOrEmpty(tratamiento) = False Or String.IsNullOrEmpty(nombrepropio) = False Then
            If String.IsNullOrEmpty(tratamiento) = False Then vParams.Add("TRATAMIENTO", tratamiento)
            If String.IsNullOrEmpty(nombrepropio) = False Then vParams.Add("NOMBREPROPIO", nombrepropio)
        Else
            vParams = Nothing
        End If

        ' The body is the template's stored HTML, and the sender also comes from that template.
        Dim sHTMLBody As String = misDatosPlantilla.htmlContent
        Dim miRef As String = "999"

        ' Empty CC and BCC lists are passed as Nothing. Any exception from building or sending
        ' becomes "KO|" plus its message. On success the method returns "OK|" plus the JSON of the
        ' API response, which is also written to the console.
        Try
            ' Definiendo el Mail a enviar -----------------------------------------
            Dim miEmail As New SendSmtpEmail(sender, vTos, If(vBCCs.Count > 0, vBCCs, Nothing), If(vCCs.Count > 0, vCCs, Nothing), sHTMLBody, miRef, asunto, Nothing, vAdjuntos, Nothing, Nothing, vParams)

            Dim txtResultado As New CreateSmtpEmail
            txtResultado = apiInstance.SendTransacEmail(miEmail)
            Console.WriteLine(txtResultado.ToJson)
            Return "OK|" & txtResultado.ToJson
        Catch ex As Exception
            Return "KO|" & ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Describes each plan of the account as "(credits) créditos type", joined by single spaces.
    ''' For example, two plans with 300 and 20 credits give "(300) créditos &lt;type&gt; (20)
    ''' créditos &lt;type&gt;". An account without a plan gives an empty string. Errors return "KO|"
    ''' plus the message, but success carries no "OK|" prefix, so callers can only tell the cases
    ''' apart by the KO prefix.
    ''' </summary>
    Public Shared Function GetAccountCredits() As String
        SetApliKey()

        Dim apiInstance As New AccountApi
        Dim SMSTxt As String = ""
        Try
            ' Get your account information, plan and credits details
            Dim result As GetAccount = apiInstance.GetAccount

            ' Available credits for sms and email campaigns
            If IsNothing(result.Plan) = False Then
                Dim objPlan As New List(Of GetAccountPlan)
                objPlan = result.Plan
                For Idx As Integer = 0 To objPlan.Count - 1
                    If Idx > 0 Then SMSTxt &= " "
                    SMSTxt &= String.Format("({0}) créditos {1}", objPlan(Idx).Credits, objPlan(Idx).Type)
                Next
            End If

            Return SMSTxt

        Catch e As Exception
            Return "KO|" & e.Message
        End Try
    End Function

End Class

''' <summary>
''' Plain holder for the template fields the CRM uses. The id is kept as text and matched as text by
''' the lookups above.
''' </summary>
Public Class SendinBlueTemplate
    Public Property id As String
    Public Property name As String
    Public Property subject As String
    Public Property htmlContent As String
    Public Property SenderName As String
    Public Property SenderEmail As String
End Class

End Namespace
