' Holds the user's preparer, firm, county, folder, image-file and address preferences plus an
' email-settings object, and keeps them in a per-user registry key. The constructor loads the
' values from the Preference key, writing the current default back for any value that is missing,
' and then clears the dirty flag. Changing setters and the address's DataChanged event set that
' flag, and Save writes every value back, creates the configured folders, saves the email settings
' and clears it. Separate helpers keep a four-entry recent-file list, an encrypted save counter
' and a documents version number under sibling keys.
Imports Microsoft.Win32
Imports System.Windows.Forms

Public Class DefaultSettings
    ''' <summary>
    ''' Key passed to EncryptDecrypt when reading and writing the FSC counter in
    ''' IsAllowedToSaveFile.
    ''' </summary>
    Friend Const EncryptDecryptKey As String = "ENCRYPTION_KEY_PLACEHOLDER"

    ''' <summary>
    ''' These initial values matter: when a registry value is missing, LoadPreferences writes the
    ''' field's current value back, so a first run stores empty strings and a county of "1".
    ''' </summary>
    Dim DefaultDocumentFolder_ As String = "", AttName_ As String = "", FirmName_ As String = "", Ph_No_ As String = "", Fax_No_ As String = "", AttEmail_ As String = "", AttCounty_ As String = ""
    Dim DefaultCounty_ As Integer = 1
    Dim WebSite_ As String = "", ParaName_ As String = "", UserDocsTempLoc_ As String = ""
    Dim LogoFileName_ As String = "", SignFileName_ As String = "", FooterFileName_ As String = ""
    ''' <summary>
    ''' WithEvents lets AddressBO__DataChanged mark the settings dirty when the address object
    ''' raises DataChanged.
    ''' </summary>
    WithEvents AddressBO_ As New Address
    ''' <summary>
    ''' The email settings receive this instance and are saved at the end of Save, after the
    ''' registry values.
    ''' </summary>
    Dim EmailSetting_ As New DefaultEmail(Me)
    Dim DataChanged_ As Boolean = False
    Sub New()
        LoadSettings()
        ' Loading assigns DefaultCounty, WebSite and Paralegal through their setters, which set
        ' the dirty flag, so it is cleared here to leave a freshly loaded object clean.
        MarkDirty = False
    End Sub
    ''' <summary>
    ''' True from the first value-changing assignment or address change until Save clears it,
    ''' including when Save then throws a combined error message.
    ''' </summary>
    ReadOnly Property IsDirty() As Boolean
        Get
            Return DataChanged_
        End Get
    End Property
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            DataChanged_ = value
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
        Set(ByVal value As String)
            ' Unlike the other setters, this one has no equality check, so assigning the same path
            ' still marks the settings dirty.
            DefaultDocumentFolder_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property UserDocsTemplateLocation() As String
        Get
            Return UserDocsTempLoc_
        End Get
        Set(ByVal value As String)
            ' Assigning the current value exits early, so IsDirty stays unchanged; the setters
            ' below follow the same pattern.
            If UserDocsTempLoc_ = value Then Exit Property
            UserDocsTempLoc_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property AttName() As String
        Get
            Return AttName_
        End Get
        Set(ByVal value As String)
            If AttName_ = value Then Exit Property
            AttName_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property FirmName() As String
        Get
            Return FirmName_
        End Get
        Set(ByVal value As String)
            If FirmName_ = value Then Exit Property
            FirmName_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return Ph_No_
        End Get
        Set(ByVal value As String)
            If Ph_No_ = value Then Exit Property
            MarkDirty = True
            Ph_No_ = value
        End Set
    End Property
    Public Property Fax() As String
        Get
            Return Fax_No_
        End Get
        Set(ByVal value As String)
            If Fax_No_ = value Then Exit Property
            MarkDirty = True
            Fax_No_ = value
        End Set
    End Property
    Public Property AttEmail() As String
        Get
            Return AttEmail_
        End Get
        Set(ByVal value As String)
            If AttEmail_ = value Then Exit Property
            MarkDirty = True
            AttEmail_ = value
        End Set
    End Property
    Public Property WebSite() As String
        Get
            Return WebSite_
        End Get
        Set(ByVal value As String)
            If WebSite_ = value Then Exit Property
            MarkDirty = True
            WebSite_ = value
        End Set
    End Property
    Public Property Paralegal() As String
        Get
            Return ParaName_
        End Get
        Set(ByVal value As String)
            If ParaName_ = value Then Exit Property
            MarkDirty = True
            ParaName_ = value
        End Set
    End Property
    ''' <summary>
    ''' Persisted under the registry name "PrepCounty" as text; loading converts it back, and a
    ''' non-numeric stored value leaves the default of 1.
    ''' </summary>
    Public Property DefaultCounty() As Integer
        Get
            Return DefaultCounty_
        End Get
        Set(ByVal value As Integer)
            If DefaultCounty_ = value Then Exit Property
            DefaultCounty_ = value
            MarkDirty = True
        End Set
    End Property

    ''' <summary>
    ''' Persisted under the registry name "DefaultCounty", which does not hold the DefaultCounty
    ''' property.
    ''' </summary>
    Public Property AttCounty() As String
        Get
            Return AttCounty_
        End Get
        Set(ByVal value As String)
            If AttCounty_ = value Then Exit Property
            AttCounty_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property LogoFileName() As String
        Get
            Return LogoFileName_
        End Get
        Set(ByVal value As String)
            If LogoFileName_ = value Then Exit Property
            LogoFileName_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property SignFileName() As String
        Get
            Return SignFileName_
        End Get
        Set(ByVal value As String)
            If SignFileName_ = value Then Exit Property
            SignFileName_ = value
            MarkDirty = True
        End Set
    End Property
    Public Property FooterFileName() As String
        Get
            Return FooterFileName_
        End Get
        Set(ByVal value As String)
            If FooterFileName_ = value Then Exit Property
            FooterFileName_ = value
            MarkDirty = True
        End Set
    End Property
    ''' <summary>
    ''' Only the reference is read-only; callers edit the returned object's fields, and its
    ''' DataChanged event marks these settings dirty.
    ''' </summary>
    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

    Private Sub LoadSettings()
        LoadPreferences()
    End Sub

    ''' <summary>
    ''' Each value has its own Try so that a failure on one name, such as a type conversion, leaves
    ''' that field at its default and the remaining values still load.
    ''' </summary>
    Private Sub LoadPreferences()
        Dim Val As Object = Nothing, RK As RegistryKey = Nothing
        Try
            RK = GetPreferenceRegKey()
            Try
                ' A missing value is filled from the default and written back, so the next load
                ' finds every name present.
                Val = RK.GetValue("DefaultDocumentFolder")
                If Val Is Nothing Then
                    ' Builds the default folder and creates it on disk before its path is stored.
                    SetDefaultDocumentFolder()

                    RK.SetValue("DefaultDocumentFolder", DefaultDocumentFolder_, RegistryValueKind.String)
                Else
                    DefaultDocumentFolder_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("Preparer")
                If Val Is Nothing Then
                    RK.SetValue("Preparer", AttName_, RegistryValueKind.String)
                Else
                    AttName_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("AttFirm")
                If Val Is Nothing Then
                    RK.SetValue("AttFirm", FirmName_, RegistryValueKind.String)
                Else
                    FirmName_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepCounty")
                If Val Is Nothing Then
                    RK.SetValue("PrepCounty", CStr(DefaultCounty_), RegistryValueKind.String)
                Else
                    ' Goes through the Integer setter, so the stored text is converted implicitly;
                    ' a non-numeric value throws, is swallowed below, and the county stays 1.
                    DefaultCounty = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("DefaultCounty")
                If Val Is Nothing Then
                    RK.SetValue("DefaultCounty", AttCounty_, RegistryValueKind.String)
                Else
                    AttCounty_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepPhone")
                If Val Is Nothing Then
                    RK.SetValue("PrepPhone", Ph_No_, RegistryValueKind.String)
                Else
                    Ph_No_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepFax")
                If Val Is Nothing Then
                    RK.SetValue("PrepFax", Fax_No_, RegistryValueKind.String)
                Else
                    Fax_No_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("AttEmail")
                If Val Is Nothing Then
                    RK.SetValue("AttEmail", AttEmail_, RegistryValueKind.String)
                Else
                    AttEmail_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("WebSite")
                If Val Is Nothing Then
                    ' Uses the property rather than the field, so loading a stored web site sets
                    ' the dirty flag that the constructor later clears.
                    RK.SetValue("WebSite", WebSite, RegistryValueKind.String)
                Else
                    WebSite = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("Paralegal")
                If Val Is Nothing Then
                    RK.SetValue("Paralegal", Paralegal, RegistryValueKind.String)
                Else
                    Paralegal = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("UserDocsTemplatePath")
                If Val Is Nothing Then
                    SetUserDocTemplateFolder()
                    RK.SetValue("UserDocsTemplatePath", UserDocsTempLoc_, RegistryValueKind.String)
                Else
                    UserDocsTempLoc_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepAddress")
                If Val Is Nothing Then
                    ' Address parts are read into the shared Address object field by field, using
                    ' the same write-back-if-missing rule.
                    RK.SetValue("PrepAddress", Address.Address1, RegistryValueKind.String)
                Else
                    Address.Address1 = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepCity")
                If Val Is Nothing Then
                    RK.SetValue("PrepCity", Address.City, RegistryValueKind.String)
                Else
                    Address.City = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepState")
                If Val Is Nothing Then
                    RK.SetValue("PrepState", Address.State, RegistryValueKind.String)
                Else
                    Address.State = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("PrepZip")
                If Val Is Nothing Then
                    RK.SetValue("PrepZip", Address.Zip, RegistryValueKind.String)
                Else
                    Address.Zip = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("FirmLogoFile")
                If Val Is Nothing Then
                    RK.SetValue("FirmLogoFile", LogoFileName_, RegistryValueKind.String)
                Else
                    LogoFileName_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("FirmSignFile")
                If Val Is Nothing Then
                    RK.SetValue("FirmSignFile", SignFileName_, RegistryValueKind.String)
                Else
                    SignFileName_ = Val.ToString
                End If
            Catch ex As Exception

            End Try
            Try
                Val = RK.GetValue("FirmFooterFile")
                If Val Is Nothing Then
                    RK.SetValue("FirmFooterFile", FooterFileName_, RegistryValueKind.String)
                Else
                    FooterFileName_ = Val.ToString
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' Errors are rethrown to the constructor's caller; the Finally still closes the key.
            Throw
        Finally
            If RK IsNot Nothing Then RK.Close()
        End Try
    End Sub
    Private Function GetPreferenceRegKey() As RegistryKey
        ' The True argument is passed here because LoadPreferences writes missing values back
        ' through this key.
        Return Common.GetRegKey("Software\ValdaLor\CIS\Preference", True)
    End Function
    Private Sub SetDefaultDocumentFolder()
        ' For an executable at "C:\Apps\tool.exe" this gives "C:\ValdaLor Data\CIS".
        DefaultDocumentFolder_ = GetRootFolderName() & "\ValdaLor Data\CIS"
        MakeSureFolderExists(DefaultDocumentFolder_)
    End Sub

    Private Sub SetUserDocTemplateFolder()
        ' Unlike SetDefaultDocumentFolder, the root comes from Common.GetRootFolderName rather
        ' than this class's private function.
        UserDocsTempLoc_ = Common.GetRootFolderName() & "\ValdaLor Data\CIS Templates"
        MakeSureFolderExists(UserDocsTempLoc_)
    End Sub

    ''' <summary>
    ''' Returns the drive of the executable, for example "C:" for "C:\Apps\tool.exe". For a path
    ''' with no colon, or a colon at index 0, it returns an empty string, so the default folder
    ''' becomes "\ValdaLor Data\CIS" on the current drive.
    ''' </summary>
    Private Function GetRootFolderName() As String
        Dim Root As String = ""
        Dim CurrentLoc As String = Application.ExecutablePath
        Dim Col As Integer = CurrentLoc.IndexOf(":")
        If Col > 0 Then Root = CurrentLoc.Substring(0, Col + 1)
        Return Root
    End Function
    Public Function GetRecentFileList() As String()
        ' Returns Nothing when no entries exist or the key cannot be read, since any exception is
        ' swallowed.
        Dim RK As RegistryKey = Nothing, RecentFileList() As String = Nothing, Val As Object
        Try
            ' Opened with False because the list is only read here.
            RK = GetRegKey("Software\ValdaLor\CIS\RecentFiles", False)
            For I As Integer = 1 To 4
                ' Values are named "1" to "4"; the Integer index is converted to that name.
                Val = RK.GetValue(I)
                If Val Is Nothing Then Continue For
                ' The array grows to the highest present slot, so gaps stay as Nothing: with only
                ' "1" and "3" stored the result has three elements and index 1 is Nothing.
                ReDim Preserve RecentFileList(I - 1)
                RecentFileList(I - 1) = Val.ToString
            Next
        Catch ex As Exception
        Finally
            If RK IsNot Nothing Then RK.Close()
        End Try
        Return RecentFileList
    End Function
    ''' <summary>
    ''' A Nothing list leaves the stored entries untouched; failures are swallowed so saving the
    ''' list never throws.
    ''' </summary>
    Public Sub SaveRecentFileList(ByVal FileList() As String)
        Dim RK As RegistryKey = Nothing
        Try
            RK = Common.GetRegKey("Software\ValdaLor\CIS\RecentFiles", True)
            If FileList IsNot Nothing Then
                For I As Integer = 1 To 4
                    ' Every slot is deleted first, so slots beyond the new list's length
                    ' disappear: a two-entry list writes "1" and "2" and leaves "3" and "4"
                    ' removed; entries past the fourth are ignored.
                    RK.DeleteValue(I.ToString, False)
                    If I <= FileList.GetUpperBound(0) + 1 Then RK.SetValue(I.ToString, FileList(I - 1), RegistryValueKind.String)
                Next
            End If
        Catch ex As Exception
        Finally
            If RK IsNot Nothing Then RK.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Counts permitted saves in an encrypted registry value: a stored count below 5 is incremented
    ''' and True returned, and anything else returns False without writing.
    ''' </summary>
    Public Function IsAllowedToSaveFile() As Boolean
        Dim RK As RegistryKey = Nothing, Val As Object, FSC As Object = Nothing
        RK = Common.GetRegKey("Software\ValdaLor\CIS\Preference", True)
        If RK IsNot Nothing Then FSC = RK.GetValue("FSC")
        ' When the counter is absent, the encrypted value of 5 is used, which decrypts to 5 and
        ' fails the check below, so a missing counter means False.
        If String.IsNullOrEmpty(FSC) Then
            FSC = EncryptDecrypt.Encrypt(5, EncryptDecryptKey, False)
        End If
        Val = EncryptDecrypt.Decrypt(FSC, EncryptDecryptKey, False)
        If String.IsNullOrEmpty(Val) Then
            Return False
        ElseIf Val >= 5 Then
            Return False
        End If
        ' For a stored count of 2 this writes the encrypted 3 and returns True; once the count
        ' reaches 5, every later call returns False.
        Val += 1
        Val = EncryptDecrypt.Encrypt(Val, EncryptDecryptKey, False)
        RK.SetValue("FSC", Val, RegistryValueKind.String)
        Return True
    End Function
    ''' <summary>
    ''' Returns 0 when the key or the "DocsVersion" value is missing, blank or non-numeric; a stored
    ''' "7" returns 7.
    ''' </summary>
    Public Function GetDocsInstalledVersion() As Integer
        Dim RK As RegistryKey = Nothing, ret As Integer = 0, VersionStr As String = ""

        RK = Common.GetRegKey("Software\ValdaLor\CIS\Preference", False)
        If RK IsNot Nothing Then VersionStr = RK.GetValue("DocsVersion", "")
        If RK IsNot Nothing Then RK.Close()
        If VersionStr.Trim.Length > 0 AndAlso IsNumeric(VersionStr) Then ret = CInt(VersionStr)
        Return ret
    End Function
    ''' <summary>
    ''' Writes each value in its own Try and collects failure messages so that one bad value does
    ''' not stop the rest, then reports them together.
    ''' </summary>
    Public Sub Save()
        Dim Status As String = "", RegKey As RegistryKey = GetPreferenceRegKey()
        Try
            ' When the preference key cannot be obtained it is created directly under the current
            ' user hive and closed again.
            If RegKey Is Nothing Then
                RegKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\CIS\Preference")
                RegKey.Close()
            End If
            If RegKey IsNot Nothing Then RegKey.Close()
            ' Reopened writable straight from the current user hive, whatever path
            ' GetPreferenceRegKey took.
            RegKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\CIS\Preference", True)
            Try
                ' Writes the folder path and then creates the folder, so a folder that cannot be
                ' created is reported through Status even though its path was already stored.
                SaveFolderKey(RegKey, "DefaultDocumentFolder", DefaultDocumentFolder)
            Catch ex As Exception
                ' CombineMessage appends each message to Status, which is thrown as one exception
                ' after all values have been attempted.
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("Preparer", AttName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("AttFirm", FirmName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("PrepPhone", Phone, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("PrepFax", Fax, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("AttEmail", AttEmail, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                ' The Integer county is written as text under "PrepCounty", matching how
                ' LoadPreferences reads it back.
                RegKey.SetValue("PrepCounty", CStr(DefaultCounty), RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                ' The field is written directly, under the name "DefaultCounty", mirroring the
                ' load mapping.
                RegKey.SetValue("DefaultCounty", AttCounty_, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("WebSite", WebSite, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("Paralegal", Paralegal, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                SaveFolderKey(RegKey, "UserDocsTemplatePath", UserDocsTemplateLocation)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("PrepAddress", Address.Address1, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("PrepCity", Address.City, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("PrepState", Address.State, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("PrepZip", Address.Zip, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("FirmLogoFile", LogoFileName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("FirmSignFile", SignFileName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            Try
                RegKey.SetValue("FirmFooterFile", FooterFileName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(Status, ex.Message)
            End Try
            ' An exception from the email settings propagates through the outer Catch and skips
            ' clearing the dirty flag.
            EmailSetting_.Save()
            ' Cleared before the collected messages are thrown, so a save with some failed values
            ' still leaves IsDirty False.
            MarkDirty = False
            If Status.Trim.Length > 0 Then Throw New Exception(Status)
        Catch ex As Exception
            Throw
        Finally
            If RegKey IsNot Nothing Then RegKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the path before creating the folder, so a creation failure leaves the new path
    ''' already saved.
    ''' </summary>
    Private Sub SaveFolderKey(ByVal RegKey As RegistryKey, ByVal Key As String, ByVal FolderName As String)
        RegKey.SetValue(Key, FolderName, RegistryValueKind.String)
        MakeSureFolderExists(FolderName)
    End Sub
    ''' <summary>
    ''' Any change reported by the shared address object counts as a change to these settings.
    ''' </summary>
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        MarkDirty = True
    End Sub
End Class
