Imports Microsoft.Win32
Imports ElbeZa.EncryptDecrypt
Imports ElbeZa.FileSecurity
Imports ElbeZa.SupportAZ.Common


''' <summary>
''' Keeps outgoing-mail settings in a writable registry key. The constructor reads them through
''' LoadEmailInfo, the property setters mark the owning DefaultSettings dirty on a real change, and
''' Save writes every value back, encrypting the password.
''' </summary>
Public Class DefaultEmail

    Private SMTPSvr_ As String = ""
    Private Sender_ As String = ""
    Private Email_ As String = ""
    Private Authenticate_ As Boolean = False
    Private AuEmail_ As String = ""
    Private Pwd_ As String = ""

    Private ParentBO_ As DefaultSettings

    ''' <summary>
    ''' True only while the constructor runs LoadEmailInfo.
    ''' </summary>
    Private mbLoadingData_ As Boolean = False

    Friend Sub New(ByVal Parent As DefaultSettings)
        Try
            LoadingData = True
            ParentBO_ = Parent
            LoadEmailInfo()
        Catch
            ' Rethrows the load error unchanged. The Finally block still clears the loading flag.
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.MarkDirty = value
        End Set
    End Property

    Private Property LoadingData() As Boolean
        Get
            Return mbLoadingData_
        End Get
        Set(ByVal value As Boolean)
            mbLoadingData_ = value
        End Set
    End Property

    Public Property SMTPServer() As String
        Get
            Return SMTPSvr_
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them does
            ' not mark the settings dirty.
            If SMTPSvr_ <> value Then
                MarkDirty = True
                SMTPSvr_ = value
            End If
        End Set
    End Property

    Public Property SenderName() As String
        Get
            Return Sender_
        End Get
        Set(ByVal value As String)
            If Sender_ <> value Then
                MarkDirty = True
                Sender_ = value
            End If
        End Set
    End Property

    Public Property EmailFrom() As String
        Get
            Return Email_
        End Get
        Set(ByVal value As String)
            If Email_ <> value Then
                MarkDirty = True
                Email_ = value
            End If
        End Set
    End Property
    Public Property Authenticate() As Boolean
        Get
            Return Authenticate_
        End Get
        Set(ByVal value As Boolean)
            If Authenticate_ <> value Then
                MarkDirty = True
                Authenticate_ = value
            End If
        End Set
    End Property

    Public Property AuthEmail() As String
        Get
            Return AuEmail_
        End Get
        Set(ByVal value As String)
            If AuEmail_ <> value Then
                MarkDirty = True
                AuEmail_ = value
            End If
        End Set
    End Property

    Public Property Password() As String
        Get
            Return Pwd_
        End Get
        Set(ByVal value As String)
            If Pwd_ <> value Then
                MarkDirty = True
                Pwd_ = value
            End If
        End Set
    End Property

    Public Function IsSettingsValid() As Boolean
        ' A server and a from address must both be non-blank after trimming. For example,
        ' SMTPServer "  " gives False. And evaluates both sides, so both Trim calls always run.
        Return SMTPServer.Trim.Length > 0 And EmailFrom.Trim.Length > 0
    End Function

    ''' <summary>
    ''' For each value, a stored entry sets the property. A missing entry writes the current default
    ''' back, which fills in a new key. Each value has its own Try that swallows errors, so one bad
    ''' entry does not stop the others.
    ''' </summary>
    Private Sub LoadEmailInfo()
        Dim EmailInfo As RegistryKey
        Dim regValue As Object = Nothing

        EmailInfo = Nothing
        Try
            ' The key is opened writable because missing values are written back. If it comes back
            ' Nothing, each GetValue throws inside its own Try and that value is skipped.
            EmailInfo = GetEmailRegKey()
            'SMTP
            Try
                regValue = EmailInfo.GetValue("SMTP")
                If Not regValue Is Nothing Then

                    SMTPServer = regValue.ToString

                Else

                    EmailInfo.SetValue("SMTP", SMTPServer, RegistryValueKind.String)

                End If
            Catch ex As Exception

            End Try

            'sender name 
            Try
                regValue = EmailInfo.GetValue("SenderName")

                If Not regValue Is Nothing Then

                    SenderName = regValue.ToString

                Else
                    EmailInfo.SetValue("SenderName", SenderName, RegistryValueKind.String)

                End If

            Catch ex As Exception

            End Try

            'email 
            Try
                regValue = EmailInfo.GetValue("SenderEmail")

                If Not regValue Is Nothing Then

                    EmailFrom = regValue.ToString

                Else
                    EmailInfo.SetValue("SenderEmail", EmailFrom, RegistryValueKind.String)

                End If

            Catch ex As Exception

            End Try

            'Authenticate
            Try
                regValue = EmailInfo.GetValue("Authenticate")

                If Not regValue Is Nothing Then

                    ' The string is compared with the number 1 through late conversion, so " 1 "
                    ' sets True and "0" leaves False. A non-numeric entry throws, the error is
                    ' caught, and Authenticate stays False.
                    If regValue.ToString.Trim = 1 Then
                        Authenticate = True
                    End If

                Else
                    ' Stored as the string "0" or "1", the same form Save writes.
                    EmailInfo.SetValue("Authenticate", "0", RegistryValueKind.String)

                End If

            Catch ex As Exception

            End Try

            'AuthEmail 
            Try
                regValue = EmailInfo.GetValue("AuthEmail")

                If Not regValue Is Nothing Then

                    AuthEmail = regValue.ToString

                Else
                    EmailInfo.SetValue("AuthEmail", AuthEmail, RegistryValueKind.String)

                End If

            Catch ex As Exception

            End Try

            'Password
            Try
                regValue = EmailInfo.GetValue("Pwd")

                If Not regValue Is Nothing Then

                    ' An empty stored password leaves Password empty and skips decryption.
                    If Not String.IsNullOrEmpty(regValue) Then
                        ' Uses the same key and flag as Encrypt in Save, so a stored value read
                        ' back here gives the original password.
                        regValue = Decrypt(regValue.ToString, "<ENCRYPTION_KEY>", False)
                        Password = regValue.ToString
                    End If
                Else
                    EmailInfo.SetValue("Pwd", Password, RegistryValueKind.String)

                End If

            Catch ex As Exception

            End Try
        Catch
            Throw
        Finally
            ' The key is closed whether or not loading fails.
            If EmailInfo IsNot Nothing Then
                EmailInfo.Close()
            End If
        End Try
        
    End Sub

    Private Function GetEmailRegKey() As RegistryKey

        Return GetRegKey("Software\ValdaLor\EzSupport\AZ\Preference\Email", True)

    End Function

    ''' <summary>
    ''' Each value is written in its own Try, and CombineMessage gathers the error texts. One failed
    ''' write does not stop the rest, and all failures are reported together in a single exception
    ''' at the end.
    ''' </summary>
    Friend Sub Save()
        Dim ErrMsg As String = ""
        Dim EmailInfo As RegistryKey

        ' The key is opened before the Try, so a failure here propagates directly and the Finally
        ' block is not reached.
        EmailInfo = GetEmailRegKey()
        Try
            Try
                EmailInfo.SetValue("SMTP", SMTPServer, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            Try
                EmailInfo.SetValue("SenderName", SenderName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            Try
                EmailInfo.SetValue("SenderEmail", EmailFrom, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            Try
                If Authenticate Then
                    EmailInfo.SetValue("Authenticate", "1", RegistryValueKind.String)
                Else
                    EmailInfo.SetValue("Authenticate", "0", RegistryValueKind.String)
                End If
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            Try
                EmailInfo.SetValue("AuthEmail", AuthEmail, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            Try
                Dim Pwd As String = ""
                ' An empty password is stored as "" without encryption. LoadEmailInfo's empty
                ' check then reads it back as empty, without decrypting.
                If Not String.IsNullOrEmpty(Password) Then
                    Pwd = Encrypt(Password, "<ENCRYPTION_KEY>", False)
                End If
                EmailInfo.SetValue("Pwd", Pwd, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            ' Raised only after every value has been tried. The Finally block still closes the
            ' key.
            If ErrMsg.Length > 0 Then Throw New Exception(ErrMsg)
        Catch
            Throw
        Finally
            If EmailInfo IsNot Nothing Then
                EmailInfo.Close()
            End If
        End Try
    End Sub
End Class
