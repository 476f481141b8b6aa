Imports Microsoft.Win32
Imports ElbeZa.EncryptDecrypt
''' <summary>
''' Holds one set of outgoing-mail settings for its DefaultSettings parent. The constructor fills it
''' from the registry email key. Each property setter reports a real change to the parent through
''' MarkDirty, and Save writes every value back to the same key.
''' </summary>
Public Class DefaultEmail


    ''' <summary>
    ''' Its used to store the default email related settings in registry
    ''' and load them back in object when UI launches
    ''' </summary>
    ''' <remarks></remarks>
 
#Region "Local Variables"

    ''' <summary>
    ''' These starting values are what LoadEmailInfo writes into the registry for any value it finds
    ''' missing. A first run therefore seeds the key with empty strings, port 25 and Authenticate
    ''' "0".
    ''' </summary>
    Private SMTPSvr_ As String = ""
    Private Sender_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' 25 is the standard SMTP port. It stays in effect when the registry value is missing or
    ''' cannot be converted to an integer.
    ''' </summary>
    Private Port_ As Integer = 25
    Private Authenticate_ As Boolean = False
    Private AuEmail_ As String = ""
    ''' <summary>
    ''' Kept as plain text in memory. Only the registry copy is encrypted: Save encrypts it and
    ''' LoadEmailInfo decrypts it on the way in.
    ''' </summary>
    Private Pwd_ As String = ""

    ''' <summary>
    ''' Receives the dirty flag from every property setter. It must be assigned before any setter
    ''' runs.
    ''' </summary>
    Private ParentBO_ As DefaultSettings
    Private mbLoadingData_ As Boolean = False
#End Region

#Region "Constructor"

    Friend Sub New(ByVal Parent As DefaultSettings)

        Try
            'Parent=DefaultSettings business object
            Me.LoadingData = True

            'Have to set the parent before LoadEmailInfo is called
            Me.ParentBO_ = Parent

            ' The parent must already be assigned here. LoadEmailInfo assigns through the public
            ' setters, and each setter reaches ParentBO_ through MarkDirty. With the parent still
            ' Nothing, a setter would throw before storing its value. The per-value Catch in
            ' LoadEmailInfo would swallow that, and every setting would silently keep its default.
            LoadEmailInfo()
        Catch ex As Exception

            ' Rethrow keeps the original stack trace, and the Finally below still runs.
            Throw
        Finally
            ' Runs on success and on failure, so the flag is cleared whether or not loading threw.
            Me.LoadingData = False
        End Try
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Write-only bridge to the parent's MarkDirty. Changing any mail setting marks the whole
    ''' DefaultSettings object as needing a save.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.ParentBO_.MarkDirty = Value
        End Set
    End Property

    Private Property LoadingData() As Boolean
        Get
            Return Me.mbLoadingData_
        End Get
        Set(ByVal Value As Boolean)
            Me.mbLoadingData_ = Value
        End Set
    End Property

    'Example mail.microsoft.com
    Public Property SMTPServer() As String
        Get
            Return Me.SMTPSvr_
        End Get
        Set(ByVal Value As String)
            ' VB string inequality treats Nothing as equal to an empty string. Assigning Nothing
            ' over "", or the same text again, changes nothing and leaves the parent unmarked.
            If Me.SMTPSvr_ <> Value Then
                Me.MarkDirty = True
                Me.SMTPSvr_ = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' //Full Name of the user
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SenderName() As String
        Get
            Return Me.Sender_
        End Get
        Set(ByVal Value As String)
            If Me.Sender_ <> Value Then
                Me.MarkDirty = True
                Me.Sender_ = Value
            End If
        End Set
    End Property

    ' Email Address of the user
    Public Property EmailFrom() As String
        Get
            Return Me.Email_
        End Get
        Set(ByVal Value As String)
            If Me.Email_ <> Value Then
                Me.MarkDirty = True
                Me.Email_ = Value
            End If
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return Me.Port_
        End Get
        Set(ByVal Value As Integer)
            ' Any integer is accepted. Save writes it as text, and LoadEmailInfo converts that
            ' text back.
            If Me.Port_ <> Value Then
                Me.MarkDirty = True
                Me.Port_ = Value
            End If
        End Set
    End Property

    Public Property Authenticate() As Boolean
        Get
            Return Me.Authenticate_
        End Get
        Set(ByVal Value As Boolean)
            If Me.Authenticate_ <> Value Then
                Me.MarkDirty = True
                Me.Authenticate_ = Value
            End If
        End Set
    End Property

    Public Property AuthEmail() As String
        Get
            Return Me.AuEmail_
        End Get
        Set(ByVal Value As String)
            If Me.AuEmail_ <> Value Then
                Me.MarkDirty = True
                Me.AuEmail_ = Value
            End If
        End Set
    End Property

    Public Property Password() As String
        Get
            Return Me.Pwd_
        End Get
        Set(ByVal Value As String)
            ' Same change test as the other setters. Setting the password to its current value
            ' does not mark the parent dirty.
            If Me.Pwd_ <> Value Then
                Me.MarkDirty = True
                Me.Pwd_ = Value
            End If
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Only the server and sender address decide validity; port, authentication and password are
    ''' not checked. Both are trimmed, so whitespace-only counts as empty. For example, SMTPServer "
    ''' " with EmailFrom "a@b" gives False.
    ''' </summary>
    Public Function IsSettingsValid() As Boolean
        Dim blnDefaultEmailExists As Boolean = False

        'Verify that the settings can be used to send email.

        'Check if record exists, MUST have at least SMTPServer and EmailFrom values
        blnDefaultEmailExists = (((SMTPServer.Trim.Length > 0) And (EmailFrom.Trim.Length > 0)))

        Return blnDefaultEmailExists
    End Function

    ''' <summary>
    ''' Reads each value from the email key into the matching property, with one Try per value. An
    ''' unreadable or badly formed value leaves only that setting at its default while the rest
    ''' still load. A missing value is written back with the current field value, so after the first
    ''' run every value exists in the key.
    ''' </summary>
    Private Sub LoadEmailInfo()
        Dim oRegKey As RegistryKey
        Dim obj As Object = Nothing
        oRegKey = Nothing

        Try

            ' If this returns Nothing, each GetValue below throws and its own Catch swallows the
            ' error. The object then keeps its defaults, and no exception reaches the caller.
            oRegKey = GetEmailRegKey()

            'E-mail account settings
            Try
                ' GetValue returns Nothing for a missing value, which selects the seeding branch.
                obj = oRegKey.GetValue("SMTP")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("SMTP", Me.SMTPServer, RegistryValueKind.String)
                Else
                    Me.SMTPServer = obj.ToString
                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

            Try
                obj = oRegKey.GetValue("SenderName")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("SenderName", Me.SenderName, RegistryValueKind.String)
                Else
                    Me.SenderName = obj.ToString
                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

            Try
                obj = oRegKey.GetValue("SenderEmail")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("SenderEmail", Me.EmailFrom, RegistryValueKind.String)
                Else
                    Me.EmailFrom = obj.ToString
                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

            Try
                obj = oRegKey.GetValue("Port")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("Port", CStr(Me.Port), RegistryValueKind.String)
                Else
                    ' The port is stored as text, and assigning it to the Integer property
                    ' converts it implicitly. "587" becomes 587, while text such as "abc" throws,
                    ' is caught below, and leaves 25.
                    Me.Port = obj.ToString
                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

            'Authenticate flag 1=true, 0=false
            Try
                obj = oRegKey.GetValue("Authenticate")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("Authenticate", "0", RegistryValueKind.String)
                Else
                    ' The trimmed text goes through CDbl. "1" and " 1 " set Authenticate; "0" or
                    ' any other number leaves it False. Non-numeric text such as "yes" throws, is
                    ' caught, and also leaves it False.
                    If CDbl(obj.ToString.Trim) = 1 Then
                        Me.Authenticate = True
                    End If
                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

            Try
                obj = oRegKey.GetValue("AuthEmail")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("AuthEmail", Me.AuthEmail, RegistryValueKind.String)
                Else
                    Me.AuthEmail = obj.ToString
                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

            Try
                obj = oRegKey.GetValue("Pwd")
                If obj Is Nothing Then
                    'Default Registry value
                    oRegKey.SetValue("Pwd", Me.Password, RegistryValueKind.String)
                Else
                    ' An empty stored password is never passed to Decrypt, so Password stays
                    ' empty. This matches Save, which stores an empty password as an empty string
                    ' without encrypting it.
                    If (Not String.IsNullOrEmpty(obj)) Then
                        ' Uses the same key and flag that Save passes to Encrypt. If Decrypt
                        ' throws, the Catch below leaves Password empty.
                        obj = Decrypt(obj.ToString, "<ENCRYPTION_KEY>", False)
                        Me.Password = obj.ToString
                    End If

                End If
            Catch ex As Exception
                'Registry key not created yet
            End Try

        Catch ex As Exception
            Throw
        Finally
            ' The key is closed here whether loading succeeded or not. Whoever calls
            ' GetEmailRegKey is responsible for closing the key it returns.
            If (oRegKey IsNot Nothing) Then
                oRegKey.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The single place for the email key path, shared by LoadEmailInfo and Save so both read and
    ''' write the same values.
    ''' </summary>
    Private Function GetEmailRegKey() As Microsoft.Win32.RegistryKey
        Return Common.GetRegKey("Software\ValdaLor\CIS\Preference\Email", True)
    End Function

    ''' <summary>
    ''' Writes every setting back as a string value, each in its own Try so one failing write does
    ''' not stop the rest. The error messages are gathered with Common.CombineMessage. After all
    ''' seven writes have been tried, they are raised together as one exception.
    ''' </summary>
    Friend Sub Save()
        Dim sError As String = ""
        Dim oRegKey As RegistryKey = Me.GetEmailRegKey
        Try
            'E-mail account settings
            Try
                oRegKey.SetValue("SMTP", Me.SMTPServer, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try

            Try
                oRegKey.SetValue("SenderName", Me.SenderName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try

            Try
                oRegKey.SetValue("SenderEmail", Me.EmailFrom, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try

            Try


                ' Stored as text, the form LoadEmailInfo converts back to an integer.
                oRegKey.SetValue("Port", CStr(Me.Port), RegistryValueKind.String)


            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try

            Try
                'Authenticate flag 1=true, 0=false
                If Me.Authenticate Then
                    oRegKey.SetValue("Authenticate", "1", RegistryValueKind.String)
                Else
                    oRegKey.SetValue("Authenticate", "0", RegistryValueKind.String)
                End If
            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try

            Try
                oRegKey.SetValue("AuthEmail", Me.AuthEmail, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try

            Try
                Dim pwd As String = ""
                ' An empty password is stored as an empty string without encryption, the case
                ' LoadEmailInfo skips on load.
                If Not (String.IsNullOrEmpty(Me.Password)) Then
                    pwd = Encrypt(Me.Password, "<ENCRYPTION_KEY>", False)
                End If
                oRegKey.SetValue("Pwd", pwd, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(sError, ex.Message)
            End Try
            ' Thrown inside the outer Try so the Finally still closes the key; the outer Catch
            ' only rethrows.
            If sError.Length > 0 Then Throw New Exception(sError)


        Catch ex As Exception

            Throw
        Finally
            ' If GetEmailRegKey returned Nothing, each SetValue above failed and had its message
            ' combined, and this check skips Close.
            If (oRegKey IsNot Nothing) Then
                oRegKey.Close()
            End If
        End Try

    End Sub


#End Region

End Class
