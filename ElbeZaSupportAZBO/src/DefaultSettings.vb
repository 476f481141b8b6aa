' Keeps a set of default preference strings (name, firm, phone, fax, email, counties, website,
' paralegal, an address, document and template folders, and logo, sign and footer file names) and
' stores them as string values under a per-user registry preference key. The constructor loads
' each value through LoadPreferences, writes the current default back for any value not yet
' stored, and then clears the dirty flag. Property setters and the address object's DataChanged
' event raise that flag. Save writes every value back, creates the two folders, hands email
' settings to the DefaultEmail object and gathers individual failures into one exception. Separate
' registry keys hold a four-slot recent-file list and an encrypted save counter.
Imports System.Data.SqlClient
Imports ElbeZa.Data
Imports ElbeZa.EncryptDecrypt
Imports ElbeZa.EncryptDecrypt.Utility
Imports ElbeZa.FileSecurity
Imports ElbeZa.StringCompression
Imports Microsoft.Win32

Public Class DefaultSettings

#Region "Properties"
#Region "Key in Encryp Decryp"
    ''' <summary>
    ''' Used as the key for every Encrypt and Decrypt call on the save counter in
    ''' IsAllowedToSaveFile, so changing it makes any stored counter unreadable.
    ''' </summary>
    Friend Const EncryptDecryptKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
#End Region

#Region "Private Variables"
    '''<summary>See public property.</summary>
    Private DefaultDocumentFolder_ As String = ""
    Private AttName_ As String = ""
    Private FirmName_ As String = ""
    Private Ph_No_ As String = ""
    Private Fax_No_ As String = ""
    Private AttEmail_ As String = ""
    Private AttCounty_ As String = ""
    Private DefaultCounty_ As String = ""
    Private WebSite_ As String = ""
    Private ParaName_ As String = ""
    '''<summary>See public property.</summary>
    Private UserDocsTempLoc_ As String = ""
    '''<summary>See public property.</summary>
    Private LogoFileName_ As String = ""
    '''<summary>See public property.</summary>
    Private SignFileName_ As String = ""
    Private FooterFileName_ As String = ""
    '''<summary>See public property.</summary>
    Private WithEvents AddressBO_ As New Address
    ''' <summary>
    ''' The email settings receive this instance at construction, and Save calls their own Save
    ''' after the registry values are written.
    ''' </summary>
    Private EmailSetting_ As New DefaultEmail(Me)
    '''<summary>See public property.</summary>
    Private DataChanged_ As Boolean = False


#End Region

#End Region


#Region "Constructors"
    Sub New()
        'default constructor 
        'load settings based on registry value
        LoadSettings()
        ' LoadPreferences assigns WebSite and Paralegal through their setters, and it assigns the
        ' address fields, which can raise DataChanged, so the flag is reset here. Without this
        ' reset, freshly loaded settings would report IsDirty as True.
        MarkDirty = False
    End Sub
#End Region

#Region "Public properties"
    ''' <summary>
    ''' This becomes True after any real change to a property or the address, and it is cleared only
    ''' by the constructor and by Save.
    ''' </summary>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return DataChanged_
        End Get
    End Property

    ''' <summary>
    ''' The property is write-only and Friend, so code in this assembly can mark or clear the dirty
    ''' state but cannot read it through here.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            DataChanged_ = Value
        End Set
    End Property
    Public ReadOnly Property EmailSettings() As DefaultEmail
        Get
            Return EmailSetting_
        End Get
    End Property
    Public Property DefaultDocumentFolder() As String
        Get
            Return DefaultDocumentFolder_
        End Get
        Set(ByVal Value As String)
            ' Each setter marks the object dirty only when the value actually differs. VB string
            ' comparison treats Nothing and "" as equal, so assigning Nothing to an empty field
            ' stores nothing and leaves the flag unchanged.
            If DefaultDocumentFolder_ <> Value Then
                DefaultDocumentFolder_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property AttName() As String
        Get
            Return AttName_
        End Get
        Set(ByVal Value As String)
            If AttName_ <> Value Then
                AttName_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property FirmName() As String
        Get
            Return FirmName_
        End Get
        Set(ByVal Value As String)
            If FirmName_ <> Value Then
                FirmName_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property AttCounty() As String
        Get
            Return AttCounty_
        End Get
        Set(ByVal Value As String)
            If AttCounty_ <> Value Then
                AttCounty_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return Ph_No_
        End Get
        Set(ByVal Value As String)
            If Ph_No_ <> Value Then
                MarkDirty = True
                Ph_No_ = Value
            End If
        End Set
    End Property
    Public Property AttEmail() As String
        Get
            Return AttEmail_
        End Get
        Set(ByVal Value As String)
            If AttEmail_ <> Value Then
                MarkDirty = True
                AttEmail_ = Value
            End If
        End Set
    End Property
    Public Property Fax() As String
        Get
            Return Fax_No_
        End Get
        Set(ByVal Value As String)
            If Fax_No_ <> Value Then
                MarkDirty = True
                Fax_No_ = Value
            End If
        End Set
    End Property
    Public Property DefaultCounty() As String
        Get
            Return DefaultCounty_
        End Get
        Set(ByVal Value As String)
            If DefaultCounty_ <> Value Then
                DefaultCounty_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property WebSite() As String
        Get
            Return WebSite_
        End Get
        Set(ByVal Value As String)
            If WebSite_ <> Value Then
                MarkDirty = True
                WebSite_ = Value
            End If
        End Set
    End Property
    Public Property Paralegal() As String
        Get
            Return ParaName_
        End Get

        Set(ByVal Value As String)
            If ParaName_ <> Value Then
                MarkDirty = True
                ParaName_ = Value
            End If
        End Set
    End Property
    Public Property UserDocsTemplateLocation() As String
        Get
            Return UserDocsTempLoc_
        End Get
        Set(ByVal Value As String)
            If UserDocsTempLoc_ <> Value Then

                UserDocsTempLoc_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

    Public Property LogoFileName() As String
        Get
            Return LogoFileName_
        End Get
        Set(ByVal Value As String)
            If LogoFileName_ <> Value Then
                LogoFileName_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property SignFileName() As String
        Get
            Return SignFileName_
        End Get
        Set(ByVal Value As String)
            If SignFileName_ <> Value Then
                SignFileName_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property FooterFileName() As String
        Get
            Return FooterFileName_
        End Get
        Set(ByVal Value As String)
            If FooterFileName_ <> Value Then
                FooterFileName_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

#End Region

#Region "Private functions"

    Private Sub LoadSettings()

        LoadPreferences()
    End Sub
    ''' <summary>
    ''' Each registry value is handled in its own Try, so a failure on one value skips only that
    ''' value and loading continues. When a value is missing, the current default is written back,
    ''' which seeds the key on first run: usually an empty string, but the two folders get computed
    ''' paths.
    ''' </summary>
    Private Sub LoadPreferences()
        Dim key As RegistryKey
        Dim value As Object = Nothing

        key = Nothing
        Try
            ' Only a failure while getting the key reaches the outer Catch and is rethrown. If the
            ' key comes back as Nothing, each GetValue call fails inside its own Try and every
            ' field keeps its default.
            key = GetPreferenceRegKey()
            Try
                value = key.GetValue("DefaultDocumentFolder")
                If value Is Nothing Then
                    ' The default folder is computed, and created on disk, before it is written to
                    ' the registry, so the stored path exists at least at the time of first run.
                    Call SetDefaultDocumentFolder()
                    key.SetValue("DefaultDocumentFolder", DefaultDocumentFolder_, RegistryValueKind.String)
                Else
                    DefaultDocumentFolder_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttName")
                If value Is Nothing Then
                    key.SetValue("AttName", AttName_, RegistryValueKind.String)
                Else
                    AttName_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttFirm")
                If value Is Nothing Then
                    key.SetValue("AttFirm", FirmName_, RegistryValueKind.String)
                Else
                    FirmName_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttCounty")
                If value Is Nothing Then
                    key.SetValue("AttCounty", AttCounty_, RegistryValueKind.String)
                Else
                    AttCounty_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttPhone")
                If value Is Nothing Then
                    key.SetValue("AttPhone", Ph_No_, RegistryValueKind.String)
                Else
                    Ph_No_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttFax")
                If value Is Nothing Then
                    key.SetValue("AttFax", Fax_No_, RegistryValueKind.String)
                Else
                    Fax_No_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttEmail")
                If value Is Nothing Then
                    key.SetValue("AttEmail", AttEmail_, RegistryValueKind.String)
                Else
                    AttEmail_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("DefaultCounty")
                If value Is Nothing Then
                    key.SetValue("DefaultCounty", DefaultCounty_, RegistryValueKind.String)
                Else
                    DefaultCounty_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("WebSite")
                If value Is Nothing Then
                    key.SetValue("WebSite", WebSite, RegistryValueKind.String)
                Else
                    ' This goes through the property setter, unlike most fields here, so it raises
                    ' the dirty flag; the constructor clears the flag afterwards.
                    WebSite = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("Paralegal")
                If value Is Nothing Then
                    key.SetValue("Paralegal", Paralegal, RegistryValueKind.String)
                Else
                    Paralegal = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("UserDocsTemplatePath")
                If value Is Nothing Then
                    ' The template folder follows the same first-run rule as the document folder:
                    ' it is computed under the documents root, created, and then stored.
                    Call SetUserDocTemplateFolder()
                    key.SetValue("UserDocsTemplatePath", UserDocsTempLoc_, RegistryValueKind.String)
                Else
                    UserDocsTempLoc_ = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttAddress1")
                If value Is Nothing Then
                    key.SetValue("AttAddress1", Me.Address.Address1, RegistryValueKind.String)
                Else
                    ' Address fields are set through the Address object, which may raise
                    ' DataChanged and so reach AddressBO__DataChanged during load.
                    Me.Address.Address1 = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttAddress2")
                If value Is Nothing Then
                    key.SetValue("AttAddress2", Me.Address.Address2, RegistryValueKind.String)
                Else
                    Me.Address.Address2 = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttCity")
                If value Is Nothing Then
                    key.SetValue("AttCity", Me.Address.City, RegistryValueKind.String)
                Else
                    Me.Address.City = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttState")
                If value Is Nothing Then
                    key.SetValue("AttState", Me.Address.State, RegistryValueKind.String)
                Else
                    Me.Address.State = value.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                value = key.GetValue("AttZip")
                If value Is Nothing Then
                    key.SetValue("AttZip", Me.Address.Zip, RegistryValueKind.String)
                Else
                    Me.Address.Zip = value.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                value = key.GetValue("FirmLogoFile")
                If value Is Nothing Then
                    key.SetValue("FirmLogoFile", LogoFileName_, RegistryValueKind.String)
                Else
                    LogoFileName_ = value.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                value = key.GetValue("FirmSignFile")
                If value Is Nothing Then
                    key.SetValue("FirmSignFile", SignFileName_, RegistryValueKind.String)
                Else
                    SignFileName_ = value.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                value = key.GetValue("FirmFooterFile")
                If value Is Nothing Then
                    key.SetValue("FirmFooterFile", FooterFileName_, RegistryValueKind.String)
                Else
                    FooterFileName_ = value.ToString
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Throw
        Finally
            ' The Finally closes the key on every path, including a rethrown failure to open it.
            If Not key Is Nothing Then key.Close()
        End Try

    End Sub
    Private Function GetPreferenceRegKey() As RegistryKey
        ' Save and IsAllowedToSaveFile repeat this same literal path, so a change to the
        ' preference location must be made in all three places.
        Return Common.GetRegKey("Software\ValdaLor\EzSupport\AZ\Preference", True)
    End Function
    Private Sub SetDefaultDocumentFolder()
        ' The path is the documents root with a fixed relative subfolder appended;
        ' GetRootFolderName strips any trailing separator, so the joined path has exactly one
        ' separator.
        DefaultDocumentFolder_ = GetRootFolderName() + "\ValdaLor Data\EzSupportAZ"
        Call MakeSureFolderExists(DefaultDocumentFolder_)
    End Sub
    Private Sub SetUserDocTemplateFolder()
        UserDocsTempLoc_ = GetRootFolderName() + "\ValdaLor Data\EzSupportAZ Templates"
        Call MakeSureFolderExists(UserDocsTempLoc_)
    End Sub

#End Region

    ''' <summary>
    ''' The function returns Nothing when no recent-file values exist or the key cannot be read,
    ''' because any exception is swallowed. Callers must handle a Nothing result.
    ''' </summary>
    Public Function GetRecentFileList() As String()
        Dim rk As RegistryKey
        Dim FileList() As String = Nothing
        Dim MyValue As Object
        rk = Nothing
        Try
            rk = Common.GetRegKey("Software\ValdaLor\EzSupport\AZ\RecentFiles", False)
            For I As Integer = 1 To 4
                MyValue = rk.GetValue(I)
                If MyValue IsNot Nothing Then
                    ' The array is grown to the highest slot found, not to the number of entries
                    ' found. With only values "1" and "3" present, the result has length 3 and
                    ' element 1 is Nothing.
                    ReDim Preserve FileList(I - 1)
                    FileList(I - 1) = MyValue.ToString
                End If
            Next
        Catch

        Finally
            If Not rk Is Nothing Then rk.Close()
        End Try
        Return FileList
    End Function

    ''' <summary>
    ''' Passing Nothing leaves the stored list untouched. Otherwise all four slots are cleared and
    ''' refilled from the start of the array, and any registry error is silently ignored.
    ''' </summary>
    Public Sub SaveRecentFileList(ByVal FileList() As String)
        Dim rk As RegistryKey = Nothing
        Try
            rk = Common.GetRegKey("Software\ValdaLor\EzSupport\AZ\RecentFiles", True)
            If FileList IsNot Nothing Then
                For I As Integer = 1 To 4
                    rk.DeleteValue(I.ToString, False)
                    ' Only the first four entries are stored. For a two-element array the upper
                    ' bound is 1, so slots "1" and "2" are written and slots "3" and "4" stay
                    ' deleted.
                    If I <= FileList.GetUpperBound(0) + 1 Then rk.SetValue(I.ToString, FileList(I - 1), RegistryValueKind.String)
                Next
            End If
        Catch

        Finally
            If Not rk Is Nothing Then rk.Close()
        End Try


    End Sub
    ''' <summary>
    ''' The counter is stored encrypted under "FSC" in the preference key and allows up to five
    ''' saves. The function returns True and stores the next value while the decrypted count is
    ''' below 5, and returns False once it reaches 5.
    ''' </summary>
    Public Function IsAllowedToSaveFile() As Boolean
        Dim rk As RegistryKey = Nothing
        Dim FSC As Object = Nothing ' File Save Count

        rk = Common.GetRegKey("Software\ValdaLor\EzSupport\AZ\Preference", True)
        ' When the key cannot be opened, FSC stays Nothing and is replaced by an encrypted 5
        ' below. The function then returns False before rk.SetValue is ever reached.
        If rk IsNot Nothing Then FSC = rk.GetValue("FSC")
        'Let's set it to wrong value so that it will come to program that something wrong .
        If String.IsNullOrEmpty(FSC) Then FSC = EncryptDecrypt.Encrypt(5, EncryptDecryptKey, False)

        ' FSC is a late-bound Object, so after decryption the comparison and addition below rely
        ' on implicit string-to-number conversion.
        FSC = EncryptDecrypt.Decrypt(FSC, EncryptDecryptKey, False)
        'It is just for safety therwise FSC is readable
        If String.IsNullOrEmpty(FSC) Then Return False

        ' Worked example: a stored value that decrypts to 3 passes this check, is written back
        ' encrypted as 4, and the call returns True. A value of 5 returns False and the stored
        ' counter is not changed.
        If FSC >= 5 Then Return False
        FSC = FSC + 1
        FSC = EncryptDecrypt.Encrypt(FSC, EncryptDecryptKey, False)
        rk.SetValue("FSC", FSC, RegistryValueKind.String)
        Return True
    End Function
    Public Sub Save()
        Dim Message As String = ""

        Dim key As RegistryKey
        ' This call sits outside the Try, so a failure to get the key propagates straight to the
        ' caller, and no Finally runs for it.
        key = GetPreferenceRegKey()

        Try
            If key Is Nothing Then
                ' The subkey is created under the current user when it is missing. Either way the
                ' handle is closed and reopened writable below, so every write uses the same kind
                ' of handle.
                key = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\EzSupport\AZ\Preference")
                key.Close()
            Else
                key.Close()
            End If
            key = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\EzSupport\AZ\Preference", True)
            Try
                ' A folder setting both stores the path and creates the directory, so a directory
                ' that cannot be created is reported in the combined message even though the value
                ' was stored.
                SaveFolderKey(key, "DefaultDocumentFolder", DefaultDocumentFolder)
            Catch ex As Exception
                ' Failures are accumulated instead of thrown, so one bad value does not stop the
                ' rest from being saved; all messages are raised together at the end.
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttName", AttName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttFirm", FirmName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttCounty", AttCounty, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttPhone", Phone, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttFax", Fax, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttEmail", AttEmail, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try


            Try
                key.SetValue("DefaultCounty", DefaultCounty, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("WebSite", WebSite, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("Paralegal", Paralegal, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                Call SaveFolderKey(key, "UserDocsTemplatePath", UserDocsTemplateLocation)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttAddress1", Me.Address.Address1, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttAddress2", Me.Address.Address2, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttCity", Me.Address.City, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttState", Me.Address.State, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("AttZip", Me.Address.Zip, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try
            Try
                key.SetValue("FirmLogoFile", LogoFileName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try
            Try
                key.SetValue("FirmSignFile", SignFileName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try

            Try
                key.SetValue("FirmFooterFile", FooterFileName, RegistryValueKind.String)
            Catch ex As Exception
                Common.CombineMessage(Message, ex.Message)
            End Try
            ' Unlike the registry values above, a failure in the email settings save is not caught
            ' per item. It skips the dirty reset and propagates at once.
            EmailSetting_.Save()
            ' The dirty flag is cleared before the combined error is thrown, so a partly failed
            ' save still leaves IsDirty False.
            MarkDirty = False
            If Message.Trim.Length > 0 Then
                ' The exception carries every collected message, so the caller sees all failed
                ' values at once.
                Throw New System.Exception(Message)
            End If

        Catch ex As Exception
            Throw
        Finally
            If Not key Is Nothing Then key.Close()
        End Try


    End Sub
    ''' <summary>
    ''' The value is written before the directory is created, so the path is stored even when
    ''' creating the directory fails.
    ''' </summary>
    Private Sub SaveFolderKey(ByVal RegKey As RegistryKey, ByVal Key As String, ByVal FolderName As String)
        RegKey.SetValue(Key, FolderName, RegistryValueKind.String)
        Call MakeSureFolderExists(FolderName)
    End Sub

    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        MarkDirty = True
    End Sub
    ''' <summary>The user's documents folder, root of the default data and template folders.</summary>
    Private Function GetRootFolderName() As String
        ' The trailing slash or backslash is trimmed so that callers can append a subfolder path
        ' that starts with a backslash.
        Return Environment.GetFolderPath(Environment.SpecialFolder.Personal).TrimEnd("\"c, "/"c)
    End Function

    Private Sub MakeSureFolderExists(ByVal FolderName As String)
        ' CreateDirectory also creates any missing parent folders, so the nested default paths
        ' need only this one call.
        If Not IO.Directory.Exists(FolderName) Then IO.Directory.CreateDirectory(FolderName)
    End Sub

End Class
