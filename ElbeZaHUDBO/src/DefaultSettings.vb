Imports ElbeZa.Data
Imports Microsoft.Win32
Imports System.Windows.Forms

''' <summary>
''' Holds application-wide preferences read from the registry preference key, along with the settle
''' agent, printer, email and firm settings objects built on top of it. Encrypt and Decrypt are
''' shared with those objects, and one dirty flag covers them all.
''' </summary>
Public Class DefaultSettings

    ''' <summary>
    ''' Shared by Encrypt and Decrypt, so changing it stops values already stored under the old key
    ''' from decrypting to their original text.
    ''' </summary>
    Private Const EncryptDecryptKey As String = "PLACEHOLDER_KEY_24_CHARS"
    Private DefaultHudFilesFolder_ As String = ""
    Private DbLoc_ As String = ""
    ''' <summary>
    ''' These initial values act as defaults: LoadPreferences writes them to the registry when the
    ''' matching value is missing.
    ''' </summary>
    Private DefJuri_ As String = "None"
    Private Pro901_ As String = ""
    Private DefTempLoc_ As String = ""
    Private UserDocsTempLoc_ As String = ""
    ''' <summary>
    ''' Enum-based settings are kept as member names, such as the text of AK, and compared as
    ''' strings elsewhere in this class.
    ''' </summary>
    Private REDocsDefaultState_ As String = Constants.REDocsStates.AK.ToString
    Private HudTemp_ As String = ""
    Private RefTemp_ As String = ""
    Private DefFileType_ As String = Constants.FileType.PDF.ToString
    Private DefChkType_ As String = Constants.PrintCheckType.Blank.ToString
    Private DefChkAddInfo_ As String = Constants.CheckAdditionalInfo.Default_Yes.ToString
    Private LedgerAuthSection_ As String = Constants.YesNo.Yes.ToString
    Private TaxProExp_ As String = ""
    Private DefRefDisclosureOpt_ As String = Constants.RefDisclosureOption.StandardEmployer.ToString
    Private AutoCalculate1101_ As String = Constants.YesNo.Yes.ToString
    Private LogoFileName_ As String = ""
    Private SignFileName_ As String = ""
    Private FooterFileName_ As String = ""
    Private SettleAgt_ As DefaultSettleAgent
    Private PrinterSettings_ As DefaultPrintSettings
    Private EmailSetting_ As DefaultEmail
    Private DefaultFirm_ As DefaultFirm
    ''' <summary>
    ''' Set by the property setters here and by the sub-objects through MarkDirty. It is cleared at
    ''' the end of construction and by Save.
    ''' </summary>
    Private DataChanged_ As Boolean = False 'Mark value changed

#Region "Public properties"
    Public Sub New()
        ' Loads first, assigning fields directly so IsDirty stays False. The sub-objects are then
        ' built with Me, which they use for MarkDirty and encryption. The final reset clears any
        ' flag raised while they were loading.
        LoadSettings()
        SettleAgt_ = New DefaultSettleAgent(Me)
        PrinterSettings_ = New DefaultPrintSettings(Me)
        EmailSetting_ = New DefaultEmail(Me)
        DefaultFirm_ = New DefaultFirm(Me)
        MarkDirty = False
    End Sub
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return DataChanged_
        End Get
    End Property
    ''' <summary>
    ''' Friend so the sub-objects, such as DefaultEmail, can flag changes on this shared object.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            DataChanged_ = Value
        End Set
    End Property

    Public Property DefaultHudFilesFolder() As String
        Get
            Return DefaultHudFilesFolder_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks dirty; every other string setter in this region uses the
            ' same compare-then-set pattern.
            If DefaultHudFilesFolder_ <> Value Then
                DefaultHudFilesFolder_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DatabaseLocation() As String
        Get
            Return DbLoc_
        End Get
        Set(ByVal Value As String)
            If DbLoc_ <> Value Then
                DbLoc_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultJuridiction() As String
        Get
            Return DefJuri_
        End Get
        Set(ByVal Value As String)
            If DefJuri_ <> Value Then
                DefJuri_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property Proration901() As String
        Get
            Return Pro901_
        End Get
        Set(ByVal Value As String)
            If Pro901_ <> Value Then
                Pro901_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultTemplateLocation() As String
        Get
            Return DefTempLoc_
        End Get
        Set(ByVal Value As String)
            If DefTempLoc_ <> Value Then
                DefTempLoc_ = Value
                MarkDirty = True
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

    Public Property REDocsDefaultState() As String
        Get
            Return REDocsDefaultState_
        End Get
        Set(ByVal Value As String)
            If REDocsDefaultState_ <> Value Then
                REDocsDefaultState_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property HudTemplate() As String
        Get
            Return HudTemp_
        End Get
        Set(ByVal Value As String)
            If HudTemp_ <> Value Then
                HudTemp_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property RefTemplate() As String
        Get
            Return RefTemp_
        End Get
        Set(ByVal Value As String)
            If RefTemp_ <> Value Then
                RefTemp_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultFileType() As String
        Get
            Return DefFileType_
        End Get
        Set(ByVal Value As String)
            If DefFileType_ <> Value Then
                DefFileType_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultCheckType() As String
        Get
            Return DefChkType_
        End Get
        Set(ByVal Value As String)
            If DefChkType_ <> Value Then
                DefChkType_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultCheckAdditionInfo() As String
        Get
            Return DefChkAddInfo_
        End Get
        Set(ByVal Value As String)
            If DefChkAddInfo_ <> Value Then
                DefChkAddInfo_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultTaxProExpense() As String
        Get
            Return TaxProExp_
        End Get
        Set(ByVal Value As String)
            If TaxProExp_ <> Value Then
                TaxProExp_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property DefaultRefDisclosureOpt() As String
        Get
            Return DefRefDisclosureOpt_
        End Get
        Set(ByVal Value As String)
            If DefRefDisclosureOpt_ <> Value Then
                DefRefDisclosureOpt_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

    Public Property AutoCalculate1101() As String
        Get
            Return AutoCalculate1101_
        End Get
        Set(ByVal Value As String)
            If AutoCalculate1101_ <> Value Then
                AutoCalculate1101_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

    Public Property LedgerAuthSection() As String
        Get
            Return LedgerAuthSection_
        End Get
        Set(ByVal Value As String)
            If LedgerAuthSection_ <> Value Then
                LedgerAuthSection_ = Value
                MarkDirty = True
            End If
        End Set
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
    ''' <summary>
    ''' Read-only references to the sub-objects. Callers edit those objects in place, and Save
    ''' persists them.
    ''' </summary>
    Public ReadOnly Property SettlementAgent() As DefaultSettleAgent
        Get
            Return SettleAgt_
        End Get
    End Property
    Public ReadOnly Property PrinterSettings() As DefaultPrintSettings
        Get
            Return PrinterSettings_
        End Get
    End Property
    Public ReadOnly Property EmailSettings() As DefaultEmail
        Get
            Return EmailSetting_
        End Get
    End Property
    Public ReadOnly Property FirmSettings() As DefaultFirm
        Get
            Return DefaultFirm_
        End Get
    End Property
#End Region
#Region "Load Settings"
    Private Sub LoadSettings()
        LoadPreferences()
    End Sub
    ''' <summary>
    ''' Every value follows the same pattern: read it, and if it is missing write the field's
    ''' default back. Each read has its own Try, so one bad entry does not stop the others.
    ''' </summary>
    Private Sub LoadPreferences()
        Dim DefaultPrefRegKey As RegistryKey
        Dim RegValue As Object = Nothing

        DefaultPrefRegKey = Nothing
        Try
            DefaultPrefRegKey = GetPreferenceRegKey()
            Try
                ' Must come first, because the database location and the template path default to
                ' this folder when they are missing.
                RegValue = DefaultPrefRegKey.GetValue("DefaultHUDFilesFolder")
                If RegValue Is Nothing Then
                    ' Builds the folder under the executable's drive and creates it on disk before
                    ' the path is stored.
                    SetDefaultHudFilesFolder()
                    DefaultPrefRegKey.SetValue("DefaultHUDFilesFolder", DefaultHudFilesFolder_, RegistryValueKind.String)
                Else
                    DefaultHudFilesFolder_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("DefaultDbLocation")
                If RegValue Is Nothing Then
                    ' Besides storing the path, SaveDbLocation creates the database file in that
                    ' folder if none exists there yet.
                    DbLoc_ = DefaultHudFilesFolder_
                    SaveDbLocation(DefaultPrefRegKey, DefaultHudFilesFolder_)
                Else
                    DbLoc_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("DefaultJurisdiction")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("DefaultJurisdiction", DefJuri_, RegistryValueKind.String)
                Else
                    DefJuri_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("REDocsDefaultState")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("REDocsDefaultState", REDocsDefaultState_, RegistryValueKind.String)
                Else
                    REDocsDefaultState_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("901ToDate")
                If RegValue Is Nothing Then
                    ' Stored as the enum member's integer value in text, unlike the other enum
                    ' defaults, which are stored by name.
                    Pro901_ = GetProration901DefaultValue()
                    DefaultPrefRegKey.SetValue("901ToDate", Pro901_, RegistryValueKind.String)
                Else
                    Pro901_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("DefaultTemplatePath")
                If RegValue Is Nothing Then
                    DefTempLoc_ = DefaultHudFilesFolder_
                    DefaultPrefRegKey.SetValue("DefaultTemplatePath", DefaultHudFilesFolder_, RegistryValueKind.String)
                    ' Ensures the default folder exists, since the template path now points at it.
                    MakeSureFolderExists(DefaultHudFilesFolder_)
                Else
                    DefTempLoc_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("UserDocsTemplatePath")
                If RegValue Is Nothing Then
                    SetUserDocTemplateFolder()
                    DefaultPrefRegKey.SetValue("UserDocsTemplatePath", UserDocsTempLoc_, RegistryValueKind.String)
                Else
                    UserDocsTempLoc_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("DefaultHUD300Template")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("DefaultHUD300Template", HudTemp_, RegistryValueKind.String)
                Else
                    HudTemp_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("DefaultREF300Template")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("DefaultREF300Template", RefTemp_, RegistryValueKind.String)
                Else
                    RefTemp_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("DefaultApplication")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("DefaultApplication", DefFileType_, RegistryValueKind.String)
                Else
                    DefFileType_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("CheckType")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("CheckType", DefChkType_, RegistryValueKind.String)
                Else
                    DefChkType_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("CheckAddInfo")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("CheckAddInfo", DefChkAddInfo_, RegistryValueKind.String)
                Else
                    DefChkAddInfo_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("TaxProExp")
                If RegValue Is Nothing Then
                    TaxProExp_ = GetTaxProExpDefaultValue()
                    DefaultPrefRegKey.SetValue("TaxProExp", TaxProExp_, RegistryValueKind.String)
                Else
                    TaxProExp_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("RefDisclosureOption")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("RefDisclosureOption", DefRefDisclosureOpt_, RegistryValueKind.String)
                Else
                    DefRefDisclosureOpt_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                RegValue = DefaultPrefRegKey.GetValue("AutoCalc1101")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("AutoCalc1101", AutoCalculate1101_, RegistryValueKind.String)
                Else
                    AutoCalculate1101_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("LedgerAuthSection")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("LedgerAuthSection", LedgerAuthSection_, RegistryValueKind.String)
                Else
                    LedgerAuthSection_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("FirmLogoFile")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("FirmLogoFile", LogoFileName_, RegistryValueKind.String)
                Else
                    LogoFileName_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("FirmSignFile")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("FirmSignFile", SignFileName_, RegistryValueKind.String)
                Else
                    SignFileName_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                RegValue = DefaultPrefRegKey.GetValue("FirmFooterFile")
                If RegValue Is Nothing Then
                    DefaultPrefRegKey.SetValue("FirmFooterFile", FooterFileName_, RegistryValueKind.String)
                Else
                    FooterFileName_ = RegValue.ToString
                End If
            Catch ex As Exception
            End Try
        Catch
            ' Only failures outside the per-value blocks reach this point, for example when
            ' opening the preference key fails.
            Throw
        Finally
            If Not (DefaultPrefRegKey Is Nothing) Then
                DefaultPrefRegKey.Close()
            End If
        End Try
    End Sub
    Private Function GetProration901DefaultValue() As String
        ' Converts the enum member to its integer, then to text, giving the form that 901ToDate is
        ' stored in.
        Return CInt(Constants.Proration901.FirstDayAfterSettlementMonth).ToString
    End Function
    Private Function GetTaxProExpDefaultValue() As String
        Return CInt(Constants.TaxProExp.IncludeClosingDate).ToString
    End Function
#End Region
#Region "Database Create"
    ''' <summary>
    ''' Stores the trimmed folder and makes sure a database file exists in it, creating the folder
    ''' and the file when needed.
    ''' </summary>
    Private Sub SaveDbLocation(ByVal RegKey As RegistryKey, ByVal FilePath As String)
        RegKey.SetValue("DefaultDbLocation", FilePath.Trim, RegistryValueKind.String)
        ' An empty folder is still stored, as an empty string, but no database is created.
        If FilePath.Trim.Length = 0 Then Exit Sub
        Dim FullPath As String = ""
        ' Ensures a trailing backslash before the file name is appended. For example, "C:\Data"
        ' becomes "C:\Data\" plus the file name.
        If Not FilePath.EndsWith("\") Then
            FilePath = FilePath & "\"
        End If
        FullPath = FilePath & "EasyHUDData.ehd"
        ' An existing file is left untouched, so saving the settings again never recreates or
        ' overwrites the database.
        If IO.File.Exists(FullPath) Then
            Exit Sub
        End If
        Dim NewFilePath As String
        Dim NewFileName As String
        Dim intPos As Integer

        NewFilePath = ""
        NewFileName = ""
        ' For a UNC path the search skips the first character, so the index is one less than the
        ' true backslash position. With "\\srv\d\x.ehd", intPos is 6, the folder is "\\srv\d" and
        ' the file name, from index 8, is "x.ehd".
        If FullPath.StartsWith("\\") Then
            intPos = FullPath.Trim.Substring(1).LastIndexOfAny("\")
            If intPos > 0 Then
                NewFilePath = FullPath.Substring(0, intPos + 1)
                MakeSureFolderExists(NewFilePath)
                NewFileName = FullPath.Trim.Substring(intPos + 2)
            End If
        Else
            ' For a local path such as "C:\a\x.ehd", the last backslash is at 4, giving the folder
            ' "C:\a" and the file name "x.ehd".
            intPos = FullPath.Trim.LastIndexOfAny("\")
            If intPos > 0 Then
                NewFilePath = FullPath.Trim.Substring(0, intPos)
                MakeSureFolderExists(NewFilePath)
                NewFileName = FullPath.Trim.Substring(intPos + 1)
            End If
        End If
        ' If no backslash was found after the start, both parts stay empty strings when passed on.
        CreateDatabase(NewFilePath, NewFileName)
    End Sub
    Private Sub CreateDatabase(ByVal FilePath As String, ByVal FileName As String)
        ' The SqlCeServer instance is used only for this one call; the result code is not returned
        ' to SaveDbLocation.
        Dim DBServer As IDataServer = New ElbeZa.Data.SqlCeServer
        Dim Res As Integer
        Res = DBServer.createDatabase(Nothing, FilePath, FileName, "")
        If Res = 0 Then
            DBServer = Nothing
        End If
    End Sub
#End Region
#Region "Recent File List Settings"

    ''' <summary>
    ''' Returns up to four recent paths stored under value names "1" to "4", or Nothing when none
    ''' exist or the key cannot be read.
    ''' </summary>
    Public Function GetRecentFileList() As String()
        Dim RecentListRegKey As RegistryKey
        Dim RetList() As String = Nothing
        Dim RegKeyVal As Object
        Dim i As Integer

        RecentListRegKey = Nothing
        Try
            ' Opened read-only because nothing is written here.
            RecentListRegKey = GetRegKey("Software\ValdaLor\HUD\RecentFiles", False)
            For i = 1 To 4
                RegKeyVal = RecentListRegKey.GetValue(i)
                If Not RegKeyVal Is Nothing Then
                    ' The array grows to the highest value found, so gaps become Nothing. For
                    ' example, values 1 and 3 give a three-element array whose index 1 is Nothing.
                    ReDim Preserve RetList(i - 1)
                    RetList(i - 1) = RegKeyVal.ToString
                End If
            Next
        Catch ex As Exception
        Finally
            If Not (RecentListRegKey Is Nothing) Then
                RecentListRegKey.Close()
            End If
        End Try

        Return RetList

    End Function
    ''' <summary>
    ''' Replaces the stored list with the first four entries of FileList. A Nothing list leaves the
    ''' registry as it is, and every error is swallowed.
    ''' </summary>
    Public Sub SaveRecentFileList(ByVal FileList() As String)
        Dim RecentListRegKey As RegistryKey
        Dim i As Integer

        RecentListRegKey = Nothing
        Try
            RecentListRegKey = GetRegKey("Software\ValdaLor\HUD\RecentFiles", True)
            If FileList Is Nothing = False Then
                For i = 1 To 4
                    ' Deletes each slot first so a shorter list clears older entries. The False
                    ' argument stops a missing value from throwing.
                    RecentListRegKey.DeleteValue(i.ToString, False)
                    ' Writes only slots the list covers. With two files, values 1 and 2 are set
                    ' and 3 and 4 are removed; entries past the fourth are ignored.
                    If i <= FileList.GetUpperBound(0) + 1 Then
                        RecentListRegKey.SetValue(i.ToString, FileList(i - 1), RegistryValueKind.String)
                    End If
                Next
            End If
        Catch ex As Exception
        Finally
            If Not (RecentListRegKey Is Nothing) Then
                RecentListRegKey.Close()
            End If
        End Try
    End Sub
#End Region
#Region "File Safty Code"
    ''' <summary>
    ''' Keeps an encrypted counter in the DFSC value and allows the action while the decrypted
    ''' number is below 5, storing count+1 each time. For example, "2" is stored back as an
    ''' encrypted "3" and True is returned. A missing value is treated as an encrypted 5, so it
    ''' returns False, and undecryptable text decrypts to "", which also returns False.
    ''' </summary>
    Public Function IsAllowedToSaveFile() As Boolean
        Dim DefaultPrefRegKey As RegistryKey = Nothing
        Dim KeyVal As Object = Nothing

        DefaultPrefRegKey = GetRegKey("Software\ValdaLor\HUD\Preference", True)
        If Not DefaultPrefRegKey Is Nothing Then
            KeyVal = DefaultPrefRegKey.GetValue("DFSC")
        End If
        If String.IsNullOrEmpty(KeyVal) Then
            KeyVal = Encrypt(5)
        End If
        KeyVal = Decrypt(KeyVal)
        If String.IsNullOrEmpty(KeyVal) Then Return False
        ' KeyVal holds text here, and the comparison with 5 converts it to a number.
        If KeyVal >= 5 Then Return False

        KeyVal = KeyVal + 1
        KeyVal = Encrypt(KeyVal)
        DefaultPrefRegKey.SetValue("DFSC", KeyVal, Microsoft.Win32.RegistryValueKind.String)

        Return True
    End Function
    ''' <summary>
    ''' Returns an empty string when either the preference key or the DocsVersion value is missing.
    ''' </summary>
    Public Function GetDocsInstalledVersion() As String
        Dim DefaultPrefRegKey As RegistryKey = Nothing
        Dim RetVal As String = ""

        DefaultPrefRegKey = GetRegKey("Software\ValdaLor\HUD\Preference", False)
        If Not DefaultPrefRegKey Is Nothing Then
            RetVal = DefaultPrefRegKey.GetValue("DocsVersion", "")
            DefaultPrefRegKey.Close()
        End If

        Return RetVal
    End Function
#End Region
#Region "Private methods"
    ''' <summary>
    ''' Places the folder under the root of the drive the executable runs from, then creates it.
    ''' </summary>
    Private Sub SetDefaultHudFilesFolder()
        DefaultHudFilesFolder_ = GetRootFolderName() & "\ValdaLor Data\HUD Files"
        MakeSureFolderExists(DefaultHudFilesFolder_)
    End Sub
    Private Sub SetUserDocTemplateFolder()
        UserDocsTempLoc_ = GetRootFolderName() & "\ValdaLor Data\HUD Templates"
        MakeSureFolderExists(UserDocsTempLoc_)
    End Sub
    ''' <summary>
    ''' Returns the drive prefix including the colon: "C:\Apps\x.exe" gives "C:". A path with no
    ''' colon, such as a UNC path, gives "", so the folders built from it begin with a backslash.
    ''' </summary>
    Private Function GetRootFolderName() As String
        Dim CurExePath As String
        Dim Pos As Integer
        Dim RootFolder As String = ""

        CurExePath = Application.ExecutablePath
        Pos = CurExePath.IndexOf(":")
        If Pos > 0 Then
            RootFolder = CurExePath.Substring(0, Pos + 1)
        End If
        Return RootFolder
    End Function
    ''' <summary>
    ''' Opened writable, since LoadPreferences writes defaults back through it.
    ''' </summary>
    Private Function GetPreferenceRegKey() As RegistryKey
        Return GetRegKey("Software\ValdaLor\HUD\Preference", True)
    End Function
#End Region
#Region "Public Encryption Decryption Functions"
    'Moved from FileSafty.vb
    'Return Encrypted String
    Friend Function Encrypt(ByVal toEncrypt As String, Optional ByVal useHashing As Boolean = False) As String
        ' Encrypts the UTF-8 bytes with TripleDES and returns the result as Base64 text so it fits
        ' a registry string value. Decrypt must be called with the same useHashing flag to reverse
        ' it.
        Try
            Dim keyArray() As Byte

            Dim toEncryptArray() As Byte = System.Text.UTF8Encoding.UTF8.GetBytes(toEncrypt)

            ' With hashing, MD5 turns the key into 16 bytes. Without it, the raw UTF-8 key bytes
            ' are used, and TripleDES accepts only 16- or 24-byte keys, so any other length throws
            ' when Key is set.
            If useHashing Then
                Dim hashmd5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                keyArray = hashmd5.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey))
                hashmd5.Clear()
            Else
                keyArray = System.Text.UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey)
            End If

            Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            tdes.Key = keyArray
            ' ECB with PKCS7 padding: identical input always gives identical output, and Decrypt
            ' depends on these same settings.
            tdes.Mode = System.Security.Cryptography.CipherMode.ECB
            tdes.Padding = System.Security.Cryptography.PaddingMode.PKCS7

            Dim cTransform As System.Security.Cryptography.ICryptoTransform = tdes.CreateEncryptor()
            Dim resultArray() As Byte = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)
            tdes.Clear()
            Encrypt = Convert.ToBase64String(resultArray, 0, resultArray.Length)
        Catch
            ' Any failure gives "" instead of an exception. Non-empty input always encrypts to
            ' non-empty text, so "" marks a failure.
            Encrypt = ""
        End Try
        Return Encrypt
    End Function
    ' Return Decrypted String.
    Friend Function Decrypt(ByVal cipherString As String, Optional ByVal useHashing As Boolean = False) As String
        ' The reverse of Encrypt: Base64 decode, TripleDES decrypt with the same key rule, then
        ' UTF-8 decode.
        Try
            Dim keyArray() As Byte
            ' Text that is not valid Base64 throws here and ends as "".
            Dim toEncryptArray() As Byte = Convert.FromBase64String(cipherString)

            If useHashing Then
                Dim hashmd5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                keyArray = hashmd5.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey))
                hashmd5.Clear()
            Else
                keyArray = System.Text.UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey)
            End If

            Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            tdes.Key = keyArray
            tdes.Mode = System.Security.Cryptography.CipherMode.ECB
            tdes.Padding = System.Security.Cryptography.PaddingMode.PKCS7

            Dim cTransform As System.Security.Cryptography.ICryptoTransform = tdes.CreateDecryptor()
            ' A padding check failure, such as from a different key or altered text, throws and is
            ' caught below, returning "".
            Dim resultArray() As Byte = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)
            tdes.Clear()
            Decrypt = System.Text.UTF8Encoding.UTF8.GetString(resultArray)
        Catch
            Decrypt = ""
        End Try
        Return Decrypt
    End Function

#End Region

    ''' <summary>
    ''' Writes every preference, collecting errors per value, then saves the settle agent, email and
    ''' firm objects. It clears the dirty flag and throws one exception listing all collected
    ''' messages.
    ''' </summary>
    Public Sub Save()
        Dim ErrMsg As String = ""
        Dim PrefRegKey As RegistryKey = GetPreferenceRegKey()

        Try
            ' Creates the preference key under the current user when it cannot be opened.
            If PrefRegKey Is Nothing Then
                'Create Key
                PrefRegKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference") 'create new key.
                PrefRegKey.Close()
            Else
                PrefRegKey.Close()
            End If
            ' Reopens the key writable so the rest of Save works the same whether the key already
            ' existed or was just created.
            PrefRegKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference", True) 'open the key just created. 

            Try
                ' Runs before the folder keys and may create the database file in the chosen
                ' folder.
                SaveDbLocation(PrefRegKey, DatabaseLocation)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                ' SaveFolderKey also creates the folder on disk, so a failure there is reported
                ' even though the value was already written.
                SaveFolderKey(PrefRegKey, "DefaultHUDFilesFolder", DefaultHudFilesFolder)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                SaveFolderKey(PrefRegKey, "DefaultTemplatePath", DefaultTemplateLocation)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                SaveFolderKey(PrefRegKey, "UserDocsTemplatePath", UserDocsTemplateLocation)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("901ToDate", Proration901, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("DefaultJurisdiction", DefaultJuridiction, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("REDocsDefaultState", REDocsDefaultState, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("DefaultHUD300Template", HudTemplate, RegistryValueKind.String)
                ' The path is written before the check, so a missing template file is still stored
                ' but added to the error message.
                If HudTemplate.Trim.Length > 0 AndAlso IO.File.Exists(HudTemplate) = False Then Throw New Exception("HUD Template file not found.")
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("DefaultREF300Template", RefTemplate, RegistryValueKind.String)
                If RefTemplate.Trim.Length > 0 AndAlso IO.File.Exists(RefTemplate) = False Then Throw New Exception("REF Template file not found.")
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("DefaultApplication", DefaultFileType, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                ' Normalizes the value, so only the two allowed check types are ever stored.
                SaveDefaultCheckTypeValue(PrefRegKey)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                SaveCheckAddiotnalInfoValue(PrefRegKey)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("TaxProExp", DefaultTaxProExpense, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("RefDisclosureOption", DefaultRefDisclosureOpt, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("AutoCalc1101", AutoCalculate1101, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("LedgerAuthSection", LedgerAuthSection, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            Try
                PrefRegKey.SetValue("FirmLogoFile", LogoFileName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("FirmSignFile", SignFileName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try
            Try
                PrefRegKey.SetValue("FirmFooterFile", FooterFileName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(ErrMsg, ex.Message)
            End Try

            ' These run outside the per-value blocks. An exception from any of them stops the
            ' later saves, leaves IsDirty True and discards the collected messages.
            SettleAgt_.Save()
            EmailSetting_.Save()
            DefaultFirm_.Save()
            ' The dirty flag is cleared even when some values failed; those failures are then
            ' reported through the exception below.
            MarkDirty = False
            If ErrMsg.Trim.Length > 0 Then Throw New Exception(ErrMsg)
        Catch
            Throw
        Finally
            If Not (PrefRegKey Is Nothing) Then
                PrefRegKey.Close()
            End If
        End Try
    End Sub
    Private Sub SaveDefaultCheckTypeValue(ByVal RegKey As RegistryKey)
        ' Only BlankWithPlacedEndoresment is kept as it is; any other text, including an unknown
        ' value, is stored as Blank.
        If DefaultCheckType = Constants.PrintCheckType.BlankWithPlacedEndoresment.ToString Then
            RegKey.SetValue("CheckType", Constants.PrintCheckType.BlankWithPlacedEndoresment.ToString, RegistryValueKind.String)
        Else
            RegKey.SetValue("CheckType", Constants.PrintCheckType.Blank.ToString, RegistryValueKind.String)
        End If
    End Sub
    Private Sub SaveCheckAddiotnalInfoValue(ByVal RegKey As RegistryKey)
        Dim chkTemp As String = ""

        ' Default_Yes and Default_No are stored as they are; any other value is stored as Ask.
        Select Case DefaultCheckAdditionInfo
            Case Constants.CheckAdditionalInfo.Default_Yes.ToString
                chkTemp = DefaultCheckAdditionInfo
            Case Constants.CheckAdditionalInfo.Default_No.ToString
                chkTemp = DefaultCheckAdditionInfo
            Case Else
                chkTemp = Constants.CheckAdditionalInfo.Ask.ToString
        End Select
        RegKey.SetValue("CheckAddInfo", chkTemp, RegistryValueKind.String)
    End Sub
    ''' <summary>
    ''' Writes the folder path first and then creates the folder. If creation throws, the registry
    ''' value has already changed.
    ''' </summary>
    Private Sub SaveFolderKey(ByVal RegKey As RegistryKey, ByVal Key As String, ByVal FolderName As String)
        RegKey.SetValue(Key, FolderName, RegistryValueKind.String)
        MakeSureFolderExists(FolderName)
    End Sub
End Class
