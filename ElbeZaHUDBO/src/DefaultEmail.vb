Imports Microsoft.Win32
''' <summary>
''' Holds the outgoing mail settings. It loads them from the email registry key when constructed and
''' writes them back in Save. Changes made through its properties raise the dirty flag on the owning
''' DefaultSettings.
''' </summary>
Public Class DefaultEmail
    Private SMTPSvr_ As String = ""
    Private Sender_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' Used only when the registry has no Port value yet; that default is then written back during
    ''' loading.
    ''' </summary>
    Private Port_ As Integer = 25
    Private Authenticate_ As Boolean = False
    Private AuEmail_ As String = ""
    Private Pwd_ As String = ""
    Private ParentBO_ As DefaultSettings
    ''' <summary>
    ''' True only while the constructor loads from the registry, so the property setters that
    ''' LoadEmailInfo calls do not mark the parent dirty.
    ''' </summary>
    Private mbLoadingData_ As Boolean = False
    Friend Sub New(ByVal Parent As DefaultSettings)
        Try
            ' Set before loading; the Finally clears it even when loading throws, and the
            ' exception is then rethrown to the DefaultSettings constructor.
            LoadingData = True
            ParentBO_ = Parent
            LoadEmailInfo()
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Keeps no flag of its own: changes go to the parent, which holds the single dirty
            ' flag for all settings objects.
            If Not LoadingData Then ParentBO_.MarkDirty = Value
        End Set
    End Property
    Private Property LoadingData() As Boolean
        Get
            Return mbLoadingData_
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData_ = Value
        End Set
    End Property
    Public Property SMTPServer() As String
        Get
            Return SMTPSvr_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks dirty, so assigning the same text again leaves the parent's
            ' IsDirty unchanged. The other setters follow the same pattern.
            If SMTPSvr_ <> Value Then
                MarkDirty = True
                SMTPSvr_ = Value
            End If
        End Set
    End Property
    Public Property SenderName() As String
        Get
            Return Sender_
        End Get
        Set(ByVal Value As String)
            If Sender_ <> Value Then
                MarkDirty = True
                Sender_ = Value
            End If
        End Set
    End Property
    Public Property EmailFrom() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value Then
                MarkDirty = True
                Email_ = Value
            End If
        End Set
    End Property
    Public Property Port() As Integer
        Get
            Return Port_
        End Get
        Set(ByVal Value As Integer)
            If Port_ <> Value Then
                MarkDirty = True
                Port_ = Value
            End If
        End Set
    End Property
    Public Property Authenticate() As Boolean
        Get
            Return Authenticate_
        End Get
        Set(ByVal Value As Boolean)
            If Authenticate_ <> Value Then
                MarkDirty = True
                Authenticate_ = Value
            End If
        End Set
    End Property
    Public Property AuthEmail() As String
        Get
            Return AuEmail_
        End Get
        Set(ByVal Value As String)
            If AuEmail_ <> Value Then
                MarkDirty = True
                AuEmail_ = Value
            End If
        End Set
    End Property
    Public Property Password() As String
        Get
            Return Pwd_
        End Get
        Set(ByVal Value As String)
            If Pwd_ <> Value Then
                MarkDirty = True
                Pwd_ = Value
            End If
        End Set
    End Property
    Public Function IsSettingsValid() As Boolean
        ' The server and the sender address must both contain non-blank text; a server of "  "
        ' makes the settings invalid. Port and credentials are not checked.
        Return SMTPServer.Trim.Length > 0 And EmailFrom.Trim.Length > 0
    End Function
    Private Sub LoadEmailInfo()

        Dim InfoKey As RegistryKey
        Dim obj As Object = Nothing
        InfoKey = Nothing
        ' Each value is read in its own Try, so an unreadable entry keeps its default without
        ' stopping the rest. A missing value is written back with the current default, which seeds
        ' the key on first run.
        Try
            InfoKey = GetEmailRegKey()
            Try
                obj = InfoKey.GetValue("SMTP")
                If obj Is Nothing Then
                    InfoKey.SetValue("SMTP", SMTPServer, RegistryValueKind.String)
                Else
                    SMTPServer = obj.ToString
                End If

            Catch ex As Exception
            End Try
            Try
                obj = InfoKey.GetValue("SenderName")
                If obj Is Nothing Then
                    InfoKey.SetValue("SenderName", SenderName, RegistryValueKind.String)
                Else
                    SenderName = obj.ToString
                End If

            Catch ex As Exception
            End Try
            Try
                obj = InfoKey.GetValue("SenderEmail")
                If obj Is Nothing Then
                    InfoKey.SetValue("SenderEmail", EmailFrom, RegistryValueKind.String)
                Else
                    EmailFrom = obj.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                obj = InfoKey.GetValue("Port")
                If obj Is Nothing Then
                    ' A missing port is stored as text, the same form Save writes with CStr(Port).
                    InfoKey.SetValue("Port", Port, RegistryValueKind.String)
                Else
                    ' Non-numeric text makes CInt throw, and the empty Catch leaves Port at 25.
                    Port = CInt(obj.ToString)
                End If
            Catch ex As Exception
            End Try
            Try
                obj = InfoKey.GetValue("Authenticate")
                If obj Is Nothing Then
                    InfoKey.SetValue("Authenticate", 0, RegistryValueKind.String)
                Else
                    ' The trimmed text is compared as a number, so "1" sets True and "0" leaves
                    ' the default False. Non-numeric text throws into the empty Catch, which also
                    ' leaves False.
                    If obj.ToString.Trim = 1 Then
                        Authenticate = True
                    End If
                End If
            Catch ex As Exception
            End Try
            Try
                obj = InfoKey.GetValue("AuthEmail")
                If obj Is Nothing Then
                    InfoKey.SetValue("AuthEmail", AuthEmail, RegistryValueKind.String)
                Else
                    AuthEmail = obj.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                obj = InfoKey.GetValue("Pwd")
                If obj Is Nothing Then
                    InfoKey.SetValue("Pwd", Password, RegistryValueKind.String)
                Else
                    ' An empty stored password stays empty; otherwise it is decrypted with the
                    ' parent's key. Decrypt returns "" on any failure, so text that cannot be
                    ' decrypted becomes an empty password.
                    If Not String.IsNullOrEmpty(obj) Then
                        obj = ParentBO_.Decrypt(obj.ToString, False)
                        Password = obj.ToString
                    End If
                End If
            Catch ex As Exception
            End Try


        Catch ex As Exception
            ' Only failures outside the per-value blocks reach this point, such as a failure to
            ' open the key.
            Throw
        Finally
            If Not InfoKey Is Nothing Then
                InfoKey.Close()
            End If
        End Try
    End Sub
    Private Function GetEmailRegKey() As RegistryKey

        ' Opened writable because loading seeds any missing values.
        Return Common.GetRegKey("Software\ValdaLor\HUD\Preference\Email", True)

    End Function
    ''' <summary>
    ''' Attempts every value even when earlier ones fail. It collects each message and throws one
    ''' exception holding all of them at the end; Finally closes the key either way.
    ''' </summary>
    Friend Sub Save()
        Dim msg As String = ""
        Dim keyInfo As RegistryKey
        keyInfo = GetEmailRegKey()
        Try

            Try
                keyInfo.SetValue("SMTP", SMTPServer, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            Try
                keyInfo.SetValue("SenderName", SenderName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            Try
                keyInfo.SetValue("SenderEmail", EmailFrom, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            Try
                keyInfo.SetValue("Port", CStr(Port), RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            ' Written as "1" or "0" text, the form LoadEmailInfo compares against.
            Try
                If Authenticate = True Then
                    keyInfo.SetValue("Authenticate", "1", RegistryValueKind.String)
                Else
                    keyInfo.SetValue("Authenticate", "0", RegistryValueKind.String)
                End If
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            Try
                keyInfo.SetValue("AuthEmail", AuthEmail, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            Try
                Dim strEnc As String = ""
                ' An empty password is stored as an empty string rather than encrypted, and
                ' LoadEmailInfo reads that back as no password.
                If Not String.IsNullOrEmpty(Password) Then
                    strEnc = ParentBO_.Encrypt(Password, False)
                End If
                keyInfo.SetValue("Pwd", strEnc, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(msg, ex.Message)
            End Try
            If msg.Length > 0 Then Throw New Exception(msg)

        Catch ex As Exception
            Throw
        Finally
            If Not keyInfo Is Nothing Then
                keyInfo.Close()
            End If
        End Try
    End Sub
End Class
