Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports System.Security

''' <summary>
''' Keeps the outgoing mail settings for a DefaultSettings parent in the Email subkey under the
''' Preference registry key. The constructor loads every value at once, and the parent's Save calls
''' Save here to write them back. Each setter changes its field only when the value differs and then
''' sets the parent's dirty flag, so IsDirty on the parent also reflects email edits. Loading goes
''' through these setters, so stored values that differ from the defaults mark the parent dirty. The
''' password is encrypted on Save and decrypted on load with the same key text.
''' </summary>
Public Class DefaultEmail
    Private SMTPSvr_ As String = ""
    Private Sender_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' Used when the registry has no Port value, and load then writes this 25 back as text.
    ''' </summary>
    Private Port_ As Integer = 25
    Private Authenticate_ As Boolean = False
    Private AuEmail_ As String = ""
    Private Pwd_ As String = ""

    Private ParentBO_ As DefaultSettings
    Private mbLoadingData_ As Boolean = False

    ''' <summary>
    ''' Finally resets LoadingData whether or not loading throws, and the Catch rethrows with the
    ''' original stack.
    ''' </summary>
    Friend Sub New(ByVal Parent As DefaultSettings)
        Try
            LoadingData = True
            ParentBO_ = Parent
            LoadEmailInfo()
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Holds no flag of its own. It only writes through to the parent, so the parent must be set
    ''' before any setter runs.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.MarkDirty = Value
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
            ' Reassigning the current value leaves the parent clean. Each setter below follows the
            ' same pattern.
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
        Dim bValid As Boolean = False

        ' And evaluates both sides, and Trim makes whitespace-only text count as missing, so a
        ' server of " " gives False. Sender name, port and login fields are not checked.
        bValid = SMTPServer.Trim.Length > 0 And EmailFrom.Trim.Length > 0

        Return bValid
    End Function

    ''' <summary>
    ''' Each value is read in its own Try, and a failed read keeps the field's initial value. A
    ''' missing value is written back with the current field value, so after the first load every
    ''' name exists. If the key comes back Nothing, each read fails inside its own Try and all
    ''' defaults remain.
    ''' </summary>
    Private Sub LoadEmailInfo()
        Dim regEmail As Microsoft.Win32.RegistryKey
        Dim r As Object = Nothing

        regEmail = Nothing
        Try
            regEmail = GetEmailRegKey()

            Try
                r = regEmail.GetValue("SMTP")
                If r Is Nothing Then
                    regEmail.SetValue("SMTP", SMTPServer, Microsoft.Win32.RegistryValueKind.String)
                Else
                    SMTPServer = r.ToString()
                End If
            Catch ex As Exception
            End Try

            Try
                r = regEmail.GetValue("SenderName")
                If r Is Nothing Then
                    regEmail.SetValue("SenderName", SenderName, Microsoft.Win32.RegistryValueKind.String)
                Else
                    SenderName = r.ToString()
                End If
            Catch ex As Exception
            End Try

            Try
                r = regEmail.GetValue("SenderEmail")
                If r Is Nothing Then
                    regEmail.SetValue("SenderEmail", EmailFrom, Microsoft.Win32.RegistryValueKind.String)
                Else
                    EmailFrom = r.ToString()
                End If
            Catch ex As Exception
            End Try

            Try
                r = regEmail.GetValue("Port")
                If r Is Nothing Then
                    regEmail.SetValue("Port", CStr(Port), Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' Non-numeric text makes CInt throw. The error is swallowed and Port stays 25.
                    Port = CInt(r.ToString())
                End If
            Catch ex As Exception
            End Try

            Try
                r = regEmail.GetValue("Authenticate")
                If r Is Nothing Then
                    ' Authenticate is stored as "0" or "1" text to match Save.
                    regEmail.SetValue("Authenticate", "0", Microsoft.Win32.RegistryValueKind.String)
                Else
                    Dim tempAuth As Double = 0
                    ' Parsing as Double means " 1 " or "1.0" turns authentication on. Any other
                    ' number leaves it off, and non-numeric text throws and is swallowed.
                    tempAuth = CDbl(r.ToString().Trim())
                    If tempAuth = 1 Then Authenticate = True
                End If
            Catch ex As Exception
            End Try

            Try
                r = regEmail.GetValue("AuthEmail")
                If r Is Nothing Then
                    regEmail.SetValue("AuthEmail", AuthEmail, Microsoft.Win32.RegistryValueKind.String)
                Else
                    AuthEmail = r.ToString()
                End If
            Catch ex As Exception
            End Try

            Try
                r = regEmail.GetValue("Pwd")
                If r Is Nothing Then
                    ' At this point Password is still empty, so an empty value is what gets
                    ' written.
                    regEmail.SetValue("Pwd", Password, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' An empty stored value skips decryption and the password stays empty. If
                    ' decryption throws, the password also stays empty.
                    If Not String.IsNullOrEmpty(CStr(r)) Then
                        r = ElbeZa.EncryptDecrypt.Decrypt(r.ToString(), "YOUR_ENCRYPTION_KEY", False)
                        Password = r.ToString()
                    End If
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            Throw
        Finally
            If regEmail IsNot Nothing Then
                regEmail.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opened writable because loading writes missing values back.
    ''' </summary>
    Private Function GetEmailRegKey() As Microsoft.Win32.RegistryKey

        Return Common.GetRegKey("Software\ValdaLor\EzSupport\NY\Preference\Email", True)

    End Function

    Friend Sub Save()
        Dim errMessage As String = ""
        Dim regEmail As Microsoft.Win32.RegistryKey

        ' This call sits outside the Try, so an exception while getting the key goes straight to
        ' the caller and the Finally below does not run.
        regEmail = GetEmailRegKey()

        Try
            ' Each write has its own Try and adds its error to errMessage, so one failure doesn't
            ' skip the values after it.
            Try
                regEmail.SetValue("SMTP", SMTPServer, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try

            Try
                regEmail.SetValue("SenderName", SenderName, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try

            Try
                regEmail.SetValue("SenderEmail", EmailFrom, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try

            Try
                regEmail.SetValue("Port", CStr(Port), Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try

            Try
                If Authenticate Then
                    regEmail.SetValue("Authenticate", "1", Microsoft.Win32.RegistryValueKind.String)
                Else
                    regEmail.SetValue("Authenticate", "0", Microsoft.Win32.RegistryValueKind.String)
                End If
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try

            Try
                regEmail.SetValue("AuthEmail", AuthEmail, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try

            Try
                Dim pass As String = ""
                ' An empty password is stored as empty text, not encrypted, which matches the
                ' empty check on load.
                If Not String.IsNullOrEmpty(Password) Then
                    pass = ElbeZa.EncryptDecrypt.Encrypt(Password, "YOUR_ENCRYPTION_KEY", False)
                End If
                regEmail.SetValue("Pwd", pass, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(errMessage, ex.Message)
            End Try
            ' All values have been tried before this throw. DefaultSettings.Save calls this before
            ' clearing its dirty flag, so an error here leaves the parent dirty.
            If errMessage.Length > 0 Then Throw New Exception(errMessage)
        Catch ex As Exception
            Throw
        Finally
            If regEmail IsNot Nothing Then
                regEmail.Close()
            End If
        End Try
    End Sub
End Class
