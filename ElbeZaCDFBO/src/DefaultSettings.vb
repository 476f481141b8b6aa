Imports Microsoft.Win32
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Keeps per-user preparer details, a default filing state, a document folder and a sync flag in
''' fields that are loaded from a registry key under the current user when the object is built and
''' written back by SaveSettings. Property setters mark the object dirty only when a value actually
''' changes, and a successful save clears that mark. Separate methods keep a recent-file list of up
''' to four entries in its own registry key, keep an encrypted save counter, and switch the sync
''' flag off directly in the registry. All registry access goes through GetRegKey, which creates a
''' missing key before opening it.
''' </summary>
Public Class DefaultSettings
    ''' <summary>
    ''' Its UTF-8 bytes form the TripleDES key when useHashing is False; with useHashing True the
    ''' MD5 hash of those bytes is used instead.
    ''' </summary>
    Private Const EncryptDecryptKey As String = "PLACEHOLDER_KEY_24_CHARS"

    Private Preparer_ As String = ""
    Private PrepAddress_ As String = ""
    Private PrepCity_ As String = ""
    Private PrepState_ As String = ""
    Private PrepZip_ As String = ""
    ''' <summary>
    ''' These initial values are what LoadSettings writes into the registry when a value is absent
    ''' there.
    ''' </summary>
    Private DefaultFillingState_ As String = "NJ"
    Private DefaultDocumentFolder_ As String = ""
    ''' <summary>
    ''' Kept as an integer here but always read and written as a string registry value, so
    ''' LoadSettings converts it back with CInt.
    ''' </summary>
    Private DefaultSyncCIS_ As Integer = 1

    ''' <summary>
    ''' Only the property setters set this flag and only SaveSettings clears it; LoadSettings
    ''' assigns the fields directly, so a freshly built object is not dirty.
    ''' </summary>
    Private DataChanged_ As Boolean = False

    ' do not allow any one to create new instance of this class
    ' other than BOMaster class
    Friend Sub New()
        ' Runs during construction, so any registry error from opening the preference key surfaces
        ' from New.
        LoadSettings()
    End Sub


    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return DataChanged_
        End Get
    End Property

    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            DataChanged_ = Value
        End Set
    End Property

    Public Property Preparer() As String
        Get
            Return Preparer_
        End Get
        Set(ByVal Value As String)
            ' The same pattern holds for every setter: a changed value sets the flag, while
            ' setting a value back to its original does not clear it.
            If Preparer_ <> Value Then DataChanged = True
            Preparer_ = Value
        End Set
    End Property

    Public Property PrepAddress() As String
        Get
            Return PrepAddress_
        End Get
        Set(ByVal Value As String)
            If PrepAddress_ <> Value Then DataChanged = True
            PrepAddress_ = Value
        End Set
    End Property

    Public Property PrepCity() As String
        Get
            Return PrepCity_
        End Get
        Set(ByVal Value As String)
            If PrepCity_ <> Value Then DataChanged = True
            PrepCity_ = Value
        End Set
    End Property

    Public Property PrepState() As String
        Get
            Return PrepState_
        End Get
        Set(ByVal Value As String)
            If PrepState_ <> Value Then DataChanged = True
            PrepState_ = Value
        End Set
    End Property

    Public Property PrepZip() As String
        Get
            Return PrepZip_
        End Get
        Set(ByVal Value As String)
            If PrepZip_ <> Value Then DataChanged = True
            PrepZip_ = Value
        End Set
    End Property

    Public Property DefaultFillingState() As String
        Get
            Return DefaultFillingState_
        End Get
        Set(ByVal Value As String)
            If DefaultFillingState_ <> Value Then DataChanged = True
            DefaultFillingState_ = Value
        End Set
    End Property

    Public Property DefaultDocumentFolder() As String
        Get
            Return DefaultDocumentFolder_
        End Get
        Set(ByVal Value As String)
            If DefaultDocumentFolder_ <> Value Then DataChanged = True
            DefaultDocumentFolder_ = Value
        End Set
    End Property

    Public Property DefaultSyncCIS() As Integer
        Get
            Return DefaultSyncCIS_
        End Get
        Set(ByVal Value As Integer)
            If DefaultSyncCIS_ <> Value Then DataChanged = True
            DefaultSyncCIS_ = Value
        End Set
    End Property

    Private Sub LoadSettings()
        Dim PrefRegKey As RegistryKey = Nothing

        ' Only a failure to get the key reaches the outer Catch and is rethrown; each value below
        ' has its own Try, so one bad value does not stop the rest from loading.
        Try
            PrefRegKey = GetPreferenceRegKey()
            Dim Res As Object

            Try
                Res = PrefRegKey.GetValue("Preparer")
                ' A missing value is seeded in the registry with the current default, so later
                ' loads find it present.
                If Res Is Nothing Then
                    PrefRegKey.SetValue("Preparer", Preparer_, RegistryValueKind.String)
                Else
                    Preparer_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("PrepAddress")
                If Res Is Nothing Then
                    PrefRegKey.SetValue("PrepAddress", PrepAddress_, RegistryValueKind.String)
                Else
                    PrepAddress_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("PrepCity")
                If Res Is Nothing Then
                    PrefRegKey.SetValue("PrepCity", PrepCity_, RegistryValueKind.String)
                Else
                    PrepCity_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("PrepState")
                If Res Is Nothing Then
                    PrefRegKey.SetValue("PrepState", PrepState_, RegistryValueKind.String)
                Else
                    PrepState_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("PrepZip")
                If Res Is Nothing Then
                    PrefRegKey.SetValue("PrepZip", PrepZip_, RegistryValueKind.String)
                Else
                    PrepZip_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("DefaultFillingState")
                If Res Is Nothing Then
                    PrefRegKey.SetValue("DefaultFillingState", DefaultFillingState_, RegistryValueKind.String)
                Else
                    DefaultFillingState_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("DefaultDocumentFolder")
                If Res Is Nothing Then
                    ' The default folder is computed, and created on disk, only when no folder has
                    ' been stored yet.
                    SetDefaultDocumentFolder()
                    PrefRegKey.SetValue("DefaultDocumentFolder", DefaultDocumentFolder_, RegistryValueKind.String)
                Else
                    DefaultDocumentFolder_ = Res.ToString
                End If
            Catch Ex As Exception
            End Try

            Try
                Res = PrefRegKey.GetValue("DefaultSyncCIS")
                If Res Is Nothing Then
                    PrefRegKey.SetValue("DefaultSyncCIS", DefaultSyncCIS_.ToString, RegistryValueKind.String)
                Else
                    ' If the stored text is not a valid integer, CInt throws, the error is
                    ' swallowed, and the initial value 1 stays.
                    DefaultSyncCIS_ = CInt(Res.ToString)
                End If
            Catch Ex As Exception
            End Try

        Catch Ex As Exception
            Throw
        Finally
            ' The key is closed whether loading succeeded or not.
            If PrefRegKey IsNot Nothing Then
                PrefRegKey.Close()
            End If
        End Try

    End Sub


    Public Sub SaveSettings()
        Dim PrefRegKey As RegistryKey = Nothing
        Dim Response As String = ""

        Try
            PrefRegKey = GetPreferenceRegKey()

            '' Validate data
            ValidateData()

            ' Each write is tried on its own and a failure only adds a line to Response, so the
            ' remaining values are still written.
            Try
                PrefRegKey.SetValue("Preparer", Preparer_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Preparer." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("PrepAddress", PrepAddress_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Preparer Address." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("PrepCity", PrepCity_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Preparer City." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("PrepState", PrepState_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Preparer State." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("PrepZip", PrepZip_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Preparer Zip." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("DefaultFillingState", DefaultFillingState_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Default Filling State." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("DefaultDocumentFolder", DefaultDocumentFolder_, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Default File Location." & vbNewLine
            End Try

            Try
                PrefRegKey.SetValue("DefaultSyncCIS", DefaultSyncCIS_.ToString, RegistryValueKind.String)
            Catch Ex As Exception
                Response += "Error Saving Sync Divorce Financials Data with NJ's CIS Program value." & vbNewLine
            End Try

            ' All collected messages are thrown together as one exception, and in that case the
            ' dirty flag stays set.
            If Response.Length > 0 Then Throw New Exception(Response)
            DataChanged = False

        Catch Ex As Exception
            Throw
        Finally
            If PrefRegKey IsNot Nothing Then
                PrefRegKey.Close()
            End If
        End Try

    End Sub


    Public Sub ValidateData()
        Dim TmpInfo As DirectoryInfo

        ' Preparer
        If Preparer_.Trim().Length = 0 Then
            Throw (New Exception("Preparer Name is required."))
        End If

        ' Default Document Folder
        If DefaultDocumentFolder.Trim().Length > 0 Then
            TmpInfo = New DirectoryInfo(DefaultDocumentFolder)
            If Not TmpInfo.Exists Then
                Throw (New Exception("Default Document Folder does not exists."))
            End If
        End If
    End Sub

    Public Function GetRecentFileList() As String()
        Dim PrefRegKey As RegistryKey
        Dim FileList() As String = Nothing

        PrefRegKey = Nothing

        Try
            PrefRegKey = GetRegKey("Software\Fabrikam\CIS\RecentFiles", False)

            Dim Res As Object
            ' Values are named "1" to "4". The array grows to the highest number found, so with
            ' only "2" present it has two slots and slot 0 stays Nothing.
            For CurCnt As Integer = 1 To 4
                Res = PrefRegKey.GetValue(CStr(CurCnt))
                If Res IsNot Nothing Then
                    ReDim Preserve FileList(CurCnt - 1)
                    FileList(CurCnt - 1) = Res.ToString
                End If
            Next


        Catch Ex As Exception
        End Try

        ' Nothing when no values exist or when reading fails, so callers must check for Nothing.
        Return FileList
    End Function


    Public Sub SaveRecentFileList(ByVal FileList() As String)
        Dim PrefRegKey As RegistryKey = Nothing

        Try
            PrefRegKey = GetRegKey("Software\Fabrikam\CIS\RecentFiles", True)

            '' There should be 4 values only

            If FileList IsNot Nothing Then
                ' Every slot 1 to 4 is deleted first, then refilled from the list. Example: a
                ' two-entry list writes "1" and "2" and leaves "3" and "4" removed; entries past
                ' the fourth are ignored.
                For CurCnt As Integer = 1 To 4
                    PrefRegKey.DeleteValue(CurCnt.ToString, False)
                    If CurCnt <= FileList.GetUpperBound(0) + 1 Then
                        PrefRegKey.SetValue(CurCnt.ToString, FileList(CurCnt - 1), RegistryValueKind.String)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Counts saves in the encrypted DFSC value and allows a save only while the decrypted count is
    ''' below MAX_FILE_ALLOW, increasing the stored count by one each time it allows.
    ''' </summary>
    Public Function IsAllowedToSaveFile() As Boolean
        Const MAX_FILE_ALLOW As Integer = 5

        Dim Res As Object = Nothing
        Dim PrefRegKey As RegistryKey = Nothing

        PrefRegKey = GetRegKey("Software\Fabrikam\CIS\Preference", True)
        If PrefRegKey IsNot Nothing Then
            Res = PrefRegKey.GetValue("DFSC")
        End If

        ' An absent value is treated as an encrypted 5, which decrypts to 5 and meets the limit,
        ' so the call then returns False without writing.
        If String.IsNullOrEmpty(CStr(Res)) Then
            Res = Encrypt(CStr(MAX_FILE_ALLOW))
        End If
        Res = Decrypt(CStr(Res))

        ' Decrypt returns an empty string on any failure, so unreadable stored data also refuses
        ' the save.
        If String.IsNullOrEmpty(CStr(Res)) Then
            Return False
        End If

        ' Res holds a string here, so the comparison and the increment below rely on late-bound
        ' numeric conversion: "3" becomes 4 and is encrypted again.
        If Res >= MAX_FILE_ALLOW Then
            Return False
        End If

        Res += 1

        Res = Encrypt(CStr(Res))
        PrefRegKey.SetValue("DFSC", Res, RegistryValueKind.String)

        Return True
    End Function


    ''' <summary>
    ''' Writes "0" straight to the registry without touching DefaultSyncCIS_ or the dirty flag, so a
    ''' later SaveSettings on this object writes the in-memory value back.
    ''' </summary>
    Public Sub TurnOffSyncCIS()
        Dim PrefRegKey As RegistryKey = Nothing

        Try
            PrefRegKey = GetPreferenceRegKey()
            PrefRegKey.SetValue("DefaultSyncCIS", "0", RegistryValueKind.String)
        Catch Ex As Exception
        End Try
    End Sub

#Region " Helper Function - Private "

    ''' <summary>
    ''' TripleDES in ECB mode with PKCS7 padding over the UTF-8 bytes, returned as Base64; any
    ''' exception, such as an unusable key, yields an empty string.
    ''' </summary>
    Private Function Encrypt(ByVal toEncrypt As String, Optional ByVal useHashing As Boolean = False) As String
        Try
            Dim keyArray() As Byte
            Dim toEncryptArray() As Byte = System.Text.Encoding.UTF8.GetBytes(toEncrypt)

            If (useHashing) Then
                Dim hashmd5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                keyArray = hashmd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(EncryptDecryptKey))
                hashmd5.Clear()
            Else
                keyArray = System.Text.Encoding.UTF8.GetBytes(EncryptDecryptKey)
            End If

            Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            tdes.Key = keyArray
            tdes.Mode = System.Security.Cryptography.CipherMode.ECB
            tdes.Padding = System.Security.Cryptography.PaddingMode.PKCS7

            Dim cTransform As System.Security.Cryptography.ICryptoTransform = tdes.CreateEncryptor()
            Dim resultArray() As Byte = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)

            tdes.Clear()
            Return Convert.ToBase64String(resultArray, 0, resultArray.Length)
        Catch Ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Reverses Encrypt with the same key choice, mode and padding; input that is not valid Base64
    ''' or fails to decrypt yields an empty string.
    ''' </summary>
    Private Function Decrypt(ByVal cipherString As String, Optional ByVal useHashing As Boolean = False) As String
        Try
            Dim keyArray() As Byte
            Dim toEncryptArray() As Byte = Convert.FromBase64String(cipherString)

            If (useHashing) Then
                Dim hashmd5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                keyArray = hashmd5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(EncryptDecryptKey))
                hashmd5.Clear()
            Else
                keyArray = System.Text.Encoding.UTF8.GetBytes(EncryptDecryptKey)
            End If

            Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            tdes.Key = keyArray
            tdes.Mode = System.Security.Cryptography.CipherMode.ECB
            tdes.Padding = System.Security.Cryptography.PaddingMode.PKCS7

            Dim cTransform As System.Security.Cryptography.ICryptoTransform = tdes.CreateDecryptor()
            Dim resultArray() As Byte = _
              cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)

            tdes.Clear()
            Return System.Text.Encoding.UTF8.GetString(resultArray)
        Catch Ex As Exception

        End Try

        Return ""
    End Function


    Private Sub SetDefaultDocumentFolder()
        ' Example: an executable under "C:\Apps" gives "C:\Fabrikam Data\CIS"; when the path has
        ' no drive colon the root is empty and the folder starts with a backslash.
        DefaultDocumentFolder_ = GetRootFolderName() + "\Fabrikam Data\CIS"
        BOUtils.MakeSureFolderExists(DefaultDocumentFolder_)
    End Sub

    Private Function GetRootFolderName() As String
        Dim ExecPath As String
        Dim CurPos As Integer
        Dim Result As String = ""

        '' Get the application path
        ExecPath = Application.ExecutablePath

        ' Only a colon after the first character counts, so the result is the drive prefix such as
        ' "C:", or empty.
        CurPos = ExecPath.IndexOf(":")

        If CurPos > 0 Then
            Result = ExecPath.Substring(0, CurPos + 1)
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Always asks for a writable key, since LoadSettings seeds missing values through it.
    ''' </summary>
    Private Function GetPreferenceRegKey() As RegistryKey
        Return GetRegKey("Software\Fabrikam\CIS\Preference", True)
    End Function

    Private Function GetRegKey(ByVal Name As String, ByVal Writable As Boolean) As RegistryKey
        Dim RegKey As RegistryKey = Nothing

        RegKey = Registry.CurrentUser.OpenSubKey(Name, Writable)
        ' CreateSubKey is only used to make the key exist; it is closed and the key is opened
        ' again so the caller gets the writability it asked for.
        If RegKey Is Nothing Then
            RegKey = Registry.CurrentUser.CreateSubKey(Name)
            RegKey.Close()
        End If

        ' Runs in both paths, so a key that was already open above is opened a second time and the
        ' first handle is not closed here.
        RegKey = Registry.CurrentUser.OpenSubKey(Name, Writable)

        Return RegKey
    End Function

#End Region

End Class
