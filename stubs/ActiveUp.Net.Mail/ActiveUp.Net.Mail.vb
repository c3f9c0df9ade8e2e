' Stand-in for ActiveUp.Net.Mail (IMAP client): the members the program calls, doing the real
' IMAP work through MailKit. Message numbers are 1-based positions in the selected mailbox.
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Search

Namespace Global.ActiveUp.Net.Mail
    Public Class Imap4Client
        Friend ReadOnly Client As New ImapClient
        Private selected As IMailFolder
        Public ReadOnly Property Mailboxes As New List(Of Mailbox)

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return Client.IsConnected
            End Get
        End Property
        ' For runs, NORVINOR_IMAP ("host:port") points every connection at a plain IMAP server on this
        ' machine instead of the host the code names.
        Private Shared ReadOnly Local As String = Environment.GetEnvironmentVariable("NORVINOR_IMAP")
        Public Sub Connect(host As String, port As Integer)
            If Local <> "" Then ConnectSsl(host, port) : Return
            Client.Connect(host, port, MailKit.Security.SecureSocketOptions.None)
        End Sub
        Public Sub ConnectSsl(host As String, port As Integer)
            If Local <> "" Then Client.Connect(Local.Split(":"c)(0), CInt(Local.Split(":"c)(1)), MailKit.Security.SecureSocketOptions.None) : Return
            Client.Connect(host, port, MailKit.Security.SecureSocketOptions.SslOnConnect)
        End Sub
        Public Sub Login(user As String, password As String)
            Client.Authenticate(user, password)
            LoadMailboxes()
        End Sub
        Public Sub LoadMailboxes()
            Mailboxes.Clear()
            For Each f In Client.GetFolders(Client.PersonalNamespaces(0), False)
                Mailboxes.Add(New Mailbox(Me, f))
            Next
        End Sub
        ' The name may hold levels split by "/", e.g. "Lote1/Devueltos".
        Public Function CreateMailbox(name As String) As String
            Dim f As IMailFolder = Client.GetFolder(Client.PersonalNamespaces(0))
            For Each part In name.Split("/"c)
                Dim [sub] = f.GetSubfolders(False).FirstOrDefault(Function(s) s.Name = part)
                f = If([sub], f.Create(part, True))
            Next
            Return f.FullName
        End Function
        Public Function SelectMailbox(name As String) As Mailbox
            If selected IsNot Nothing AndAlso selected.IsOpen Then selected.Close()
            selected = FindFolder(name)
            selected.Open(FolderAccess.ReadWrite)
            Return New Mailbox(Me, selected)
        End Function
        ' The program names folders with a trailing "/" (e.g. "Lote1/Devueltos/").
        Friend Function FindFolder(name As String) As IMailFolder
            If String.Equals(name, "INBOX", StringComparison.OrdinalIgnoreCase) Then Return Client.Inbox
            Return Client.GetFolder(name.TrimEnd("/"c).Replace("/"c, Client.PersonalNamespaces(0).DirectorySeparator))
        End Function
        ' Closes the selected mailbox.
        Public Sub Close()
            If selected IsNot Nothing AndAlso selected.IsOpen Then selected.Close(True)
            selected = Nothing
        End Sub
        Public Sub Disconnect()
            If Client.IsConnected Then Client.Disconnect(True)
        End Sub
    End Class

    Public Class Mailbox
        Private ReadOnly imap As Imap4Client
        Friend ReadOnly Folder As IMailFolder
        Friend Sub New(imap As Imap4Client, folder As IMailFolder)
            Me.imap = imap
            Me.Folder = folder
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return Folder.FullName
            End Get
        End Property
        Public ReadOnly Property ShortName As String
            Get
                Return Folder.Name
            End Get
        End Property
        Public ReadOnly Property Fetch As Fetch
            Get
                Return New Fetch(Folder)
            End Get
        End Property
        ' query is an IMAP search key; "ALL" and "UNSEEN" are the ones the program sends.
        Public Function Search(query As String) As Integer()
            ' Any key other than "UNSEEN" returns every message in this stub, whereas ActiveUp
            ' sends the search key to the server as given.
            Dim q As SearchQuery = If(query.Trim().ToUpperInvariant() = "UNSEEN", SearchQuery.NotSeen, SearchQuery.All)
            Dim uids = New HashSet(Of UniqueId)(Folder.Search(q))
            Return Folder.Fetch(0, -1, MessageSummaryItems.UniqueId).Where(Function(m) uids.Contains(m.UniqueId)).Select(Function(m) m.Index + 1).ToArray()
        End Function
        ' Copies the message and marks it deleted here; positions stay valid until the mailbox closes. A message
        ' already moved (marked deleted) is not copied again.
        Public Sub MoveMessage(messageOrdinal As Integer, destinationMailboxName As String)
            If Folder.Fetch({messageOrdinal - 1}, MessageSummaryItems.Flags)(0).Flags.Value.HasFlag(MessageFlags.Deleted) Then Return
            Folder.CopyTo(messageOrdinal - 1, imap.FindFolder(destinationMailboxName))
            Folder.AddFlags(messageOrdinal - 1, MessageFlags.Deleted, True)
        End Sub
    End Class

    Public Class Fetch
        Private ReadOnly folder As IMailFolder
        Friend Sub New(folder As IMailFolder)
            Me.folder = folder
        End Sub
        Public Function MessageObject(messageOrdinal As Integer) As Message
            Return New Message(folder.GetMessage(messageOrdinal - 1))
        End Function
    End Class

    Public Class Address
        Public Property Email As String
    End Class
    Public Class MimeBody
        Public Property Text As String
        Public Property TextStripped As String
    End Class

    Public Class Message
        Public ReadOnly Property Subject As String
        Public ReadOnly Property From As New Address
        Public ReadOnly Property IsHtml As Boolean
        Public ReadOnly Property BodyHtml As New MimeBody
        Public ReadOnly Property BodyText As New MimeBody
        Public ReadOnly Property [Date] As DateTime
        Public ReadOnly Property MessageId As String
        Friend Sub New(m As MimeKit.MimeMessage)
            Subject = m.Subject
            From.Email = m.From.Mailboxes.Select(Function(a) a.Address).FirstOrDefault()
            IsHtml = m.HtmlBody IsNot Nothing
            BodyHtml.Text = m.HtmlBody
            BodyText.Text = m.TextBody
            BodyText.TextStripped = If(m.TextBody, "").Trim()
            [Date] = m.Date.LocalDateTime
            MessageId = m.MessageId
        End Sub
    End Class
End Namespace
