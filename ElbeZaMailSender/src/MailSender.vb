' Sends one email over SMTP using settings held in the class's properties. SendMail copies the To
' list into a lowercased field, and Validate checks that field address by address with
' IsValidEmail. A MailMessage and an SmtpClient are then filled from the properties, and the
' message is sent. Any failure is passed on to the caller, and attachments are released whether or
' not sending succeeds. Set the properties before calling SendMail.
Imports System.Net
Imports System.Net.Mail
Imports System.Text.RegularExpressions

Public Class MailSender
    Private SMTPSvr_ As String = ""
    Private Sender_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' Port 25 is used when Port is never set.
    ''' </summary>
    Private Port_ As Integer = 25
    Private Authenticate_ As Boolean = False
    Private AuEmail_ As String = ""
    Private Pwd_ As String = ""
    Private ToRecipients_ As String = ""
    Private HTMLMessageFlag_ As Boolean = False
    Public Property SMTPServer() As String
        Get
            Return SMTPSvr_
        End Get
        Set(ByVal value As String)
            SMTPSvr_ = value
        End Set
    End Property
    Public Property SenderName() As String
        Get
            Return Sender_
        End Get
        Set(ByVal value As String)
            Sender_ = value
        End Set
    End Property

    Public Property EmailFrom() As String
        Get
            Return Email_
        End Get
        Set(ByVal value As String)
            Email_ = value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return Port_
        End Get
        Set(ByVal value As Integer)
            Port_ = value
        End Set
    End Property

    Public Property Authenticate() As Boolean
        Get
            Return Authenticate_
        End Get
        Set(ByVal value As Boolean)
            If Authenticate_ <> value Then Authenticate_ = value
        End Set
    End Property

    Public Property AuthEmail() As String
        Get
            Return AuEmail_
        End Get
        Set(ByVal value As String)
            If AuEmail_ <> value Then AuEmail_ = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return Pwd_
        End Get
        Set(ByVal value As String)
            Pwd_ = value
        End Set
    End Property

    Public Property HTMLMessageFlag() As Boolean
        Get
            Return HTMLMessageFlag_
        End Get
        Set(ByVal value As Boolean)
            HTMLMessageFlag_ = value
        End Set
    End Property

    Public Sub SendMail(ByVal ToRecipients As String, ByVal CCRecipients As String, _
    ByVal BccRecipients As String, ByVal Subject As String, _
    ByVal BodyText As String, ByVal fileName As String)

        Dim SMTPClient As SmtpClient = New SmtpClient
        Dim MessageObject As Mail.MailMessage = New Mail.MailMessage
        ' Validate reads this field rather than a parameter, so it must be assigned first. The
        ' message itself gets the original, unlowered argument. A Nothing argument throws here,
        ' outside the Try.
        ToRecipients_ = ToRecipients.ToLower
        Try
            Validate()
            With MessageObject
                .To.Add(ToRecipients)
                ' Blank or whitespace CC and Bcc lists are skipped. Non-blank ones go straight to
                ' the collection without IsValidEmail checks, and a Nothing value throws on Trim.
                If CCRecipients.Trim.Length > 0 Then .CC.Add(CCRecipients)
                If BccRecipients.Trim.Length > 0 Then .Bcc.Add(BccRecipients)
                .From = New MailAddress(EmailFrom, SenderName)
                If fileName.Trim.Length > 0 Then .Attachments.Add(New Attachment(fileName))
                .Subject = Subject
                .Body = BodyText
                .IsBodyHtml = HTMLMessageFlag
            End With
            With SMTPClient
                .Host = SMTPServer
                .UseDefaultCredentials = False
                .Port = Port
                ' With Authenticate off, no credentials are set and default credentials stay
                ' disabled.
                If Authenticate Then
                    .Credentials = New NetworkCredential(AuthEmail, Password)
                End If
                .Send(MessageObject)
            End With
        Catch ex As Exception
            Throw
        Finally
            ' Releases the attachment's file even when Send throws.
            MessageObject.Attachments.Dispose()
        End Try
       
    End Sub

    Private Sub Validate()
        If ToRecipients_.Trim.Length = 0 Then Throw New Exception("To Address is required")
        Dim arr As String() = Nothing
        Dim str As String
        arr = ToRecipients_.Trim.Split(New Char() {","c})
        For Each str In arr
            If Not IsValidEmail(str) Then
                Throw New Exception("To Address Not Valid")
            End If
        Next
    End Sub


    Public Function IsValidEmail(ByVal inputEmail As String) As Boolean
        Dim strRegex As String = "^[-a-zA-Z0-9][-_.a-zA-Z0-9]*@[-.a-zA-Z0-9]+(\.[-.a-zA-Z0-9]+)*\.(com|edu|info|gov|int|mil|net|org|biz|name|museum|coop|aero|pro|tv|[a-zA-Z]{2})$"
        Dim re As New Regex(strRegex, RegexOptions.IgnorePatternWhitespace)
        Dim result As Boolean = False
        ' Null or empty input returns False without running the pattern.
        If (String.IsNullOrEmpty(inputEmail)) Then
            result = False
        Else
            result = re.IsMatch(inputEmail)
        End If
        Return result
    End Function
End Class
