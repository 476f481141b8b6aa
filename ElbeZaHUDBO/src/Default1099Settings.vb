Imports ElbeZa.EncryptDecrypt
Imports System.Security.Cryptography
Imports System.Text
Imports ElbeZa.HUD.Common.Constants

Public Class Default1099Settings
    ''' <summary>
    ''' Each backing field starts with a default that LoadSettings writes to the registry when the
    ''' matching value is missing, so a first run seeds the key with empty strings, TaxIdType.None
    ''' and False.
    ''' </summary>
    Private Name1_ As String = ""
    Private Name2_ As String = ""
    ''' <summary>
    ''' Declared WithEvents so this class can handle the address's BeforeDataChange event; address
    ''' fields are loaded and saved through this object, not through their own fields here.
    ''' </summary>
    Private WithEvents Address_ As New S1099Address
    Private FedID_ As String = ""
    Private FedIDType_ As TaxIdType = TaxIdType.None
    Private ContactName_ As String = ""
    Private Title_ As String = ""
    Private Phone_ As String = ""
    Private Fax_ As String = ""
    Private Email_ As String = ""
    Private RememberMe_ As Boolean = False
    ''' <summary>
    ''' Holds the password only in encrypted Base64 form, exactly as stored in the registry;
    ''' GetFilerIdKey decrypts it on demand and SaveFilerIdKey is the only method that writes it.
    ''' </summary>
    Private IdKey_ As String = ""

    ''' <summary>
    ''' Set by the property setters whenever a value actually changes, and cleared only after
    ''' SaveSettings writes every value without error.
    ''' </summary>
    Private DataChanged_ As Boolean = False
    ''' <summary>
    ''' Serves two roles: its UTF-8 bytes (or their MD5 hash) form the TripleDES key in Encrypt and
    ''' Decrypt, and callers of SaveFilerIdKey and GetFilerIdKey must pass this same string to be
    ''' allowed through.
    ''' </summary>
    Friend Const EncryptDecryptKey As String = "REPLACE_WITH_24_CHAR_KEY"

    ''' <summary>
    ''' Every new instance reads the registry at once, so its properties reflect the stored filer
    ''' values; a failure to open or create the key propagates out of the constructor.
    ''' </summary>
    Public Sub New()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Reports unsaved edits to the simple properties; changes made through Address do not set this
    ''' flag, because the address event handler only permits the change.
    ''' </summary>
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

    ''' <summary>
    ''' All the string setters follow one rule: the dirty flag is raised only when the new value
    ''' differs, so assigning the current value again leaves IsDirty unchanged. VB's &lt;&gt; treats
    ''' Nothing and "" as equal, so that swap is not seen as a change either.
    ''' </summary>
    Public Property Name1() As String
        Set(ByVal Value As String)
            If Name1_ <> Value Then
                DataChanged = True
                Name1_ = Value
            End If
        End Set
        Get
            Return Name1_
        End Get
    End Property

    Public Property Name2() As String
        Set(ByVal Value As String)
            If Name2_ <> Value Then
                DataChanged = True
                Name2_ = Value
            End If
        End Set
        Get
            Return Name2_
        End Get
    End Property

    ''' <summary>
    ''' Read-only reference: callers edit the returned object's StreetAddress, City, State and Zip
    ''' in place rather than replacing it.
    ''' </summary>
    Public ReadOnly Property Address() As S1099Address
        Get
            Return Address_
        End Get
    End Property

    Public Property FedID() As String
        Set(ByVal Value As String)
            If FedID_ <> Value Then
                DataChanged = True
                FedID_ = Value
            End If
        End Set
        Get
            Return FedID_
        End Get
    End Property

    ''' <summary>
    ''' Exposed as Integer while the field is a TaxIdType, so callers pass the enum's numeric value;
    ''' the comparison and store use that number directly.
    ''' </summary>
    Public Property FedIDType() As Integer
        Set(ByVal Value As Integer)
            If FedIDType_ <> Value Then
                DataChanged = True
                FedIDType_ = Value
            End If
        End Set
        Get
            Return FedIDType_
        End Get
    End Property

    Public Property ContactName() As String
        Set(ByVal Value As String)
            If ContactName_ <> Value Then
                DataChanged = True
                ContactName_ = Value
            End If
        End Set
        Get
            Return ContactName_
        End Get
    End Property

    Public Property Title() As String
        Set(ByVal Value As String)
            If Title_ <> Value Then
                DataChanged = True
                Title_ = Value
            End If
        End Set
        Get
            Return Title_
        End Get
    End Property

    Public Property Phone() As String
        Set(ByVal Value As String)
            If Phone_ <> Value Then
                DataChanged = True
                Phone_ = Value
            End If
        End Set
        Get
            Return Phone_
        End Get
    End Property

    Public Property Fax() As String
        Set(ByVal Value As String)
            If Fax_ <> Value Then
                DataChanged = True
                Fax_ = Value
            End If
        End Set
        Get
            Return Fax_
        End Get
    End Property

    Public Property Email() As String
        Set(ByVal Value As String)
            If Email_ <> Value Then
                DataChanged = True
                Email_ = Value
            End If
        End Set
        Get
            Return Email_
        End Get
    End Property

    ''' <summary>
    ''' Read-only here; it changes only through SaveFilerIdKey, which writes it together with the
    ''' password.
    ''' </summary>
    Public ReadOnly Property RememberMe() As Boolean
        Get
            Return RememberMe_
        End Get
    End Property

    ''' <summary>
    ''' Reads each filer value from the registry, or writes the in-memory default back when the
    ''' value is absent. Each value has its own Try so a bad or unreadable entry leaves that field
    ''' at its default and does not stop the rest from loading.
    ''' </summary>
    Friend Sub LoadSettings()
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing
        Dim nValue As Object
        Try
            ' Opens the key writable because missing values are written during loading, not only
            ' read.
            regKey = GetFilerRegKey()
#Region "Name1"
            Try
                nValue = regKey.GetValue(FilerKey.Name1.ToString)
                ' GetValue returns Nothing only when the value name does not exist, which is the
                ' cue to seed it; an existing empty string is loaded as is.
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Name1.ToString, Name1_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Name1_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Name1

#Region "Name2"
            Try
                nValue = regKey.GetValue(FilerKey.Name2.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Name2.ToString, Name2_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Name2_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Name2

#Region "Address"
            Try
                nValue = regKey.GetValue(FilerKey.Address.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Address.ToString, Address_.StreetAddress, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.StreetAddress = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Address

#Region "City"
            Try
                nValue = regKey.GetValue(FilerKey.City.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.City.ToString, Address_.City, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.City = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/City

#Region "State"
            Try
                nValue = regKey.GetValue(FilerKey.State.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.State.ToString, Address_.State, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.State = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/State

#Region "Zip"
            Try
                nValue = regKey.GetValue(FilerKey.Zip.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Zip.ToString, Address_.Zip, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.Zip = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Zip

#Region "FedID"
            Try
                nValue = regKey.GetValue(FilerKey.FedID.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.FedID.ToString, FedID_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    FedID_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/FedID

#Region "FedIDType"
            Try
                nValue = regKey.GetValue(FilerKey.FedIDType.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.FedIDType.ToString, FedIDType_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' Stored as the enum's number in text form, e.g. "2"; CInt turns it back to 2
                    ' before the cast. A non-numeric entry throws, is swallowed, and the field
                    ' stays TaxIdType.None.
                    FedIDType_ = CType(CInt(nValue.ToString), TaxIdType)
                End If
            Catch ex As Exception

            End Try
#End Region '/FedIDType

#Region "ContactName"
            Try
                nValue = regKey.GetValue(FilerKey.ContactName.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.ContactName.ToString, ContactName_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ContactName_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/ContactName

#Region "Title"
            Try
                nValue = regKey.GetValue(FilerKey.Title.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Title.ToString, Title_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Title_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Title

#Region "Phone"
            Try
                nValue = regKey.GetValue(FilerKey.Phone.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Phone.ToString, Phone_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Phone_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Phone

#Region "Fax"
            Try
                nValue = regKey.GetValue(FilerKey.Fax.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Fax.ToString, Fax_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Fax_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Fax

#Region "Email"
            Try
                nValue = regKey.GetValue(FilerKey.Email.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.Email.ToString, Email_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Email_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/Email

#Region "RememberMe"
            Try
                nValue = regKey.GetValue(FilerKey.RememberMe.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.RememberMe.ToString, RememberMe_.ToString, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' Stored via Boolean.ToString as "True" or "False", which CBool converts back;
                    ' any other text throws and leaves the field False.
                    RememberMe_ = CBool(nValue.ToString)
                End If
            Catch ex As Exception

            End Try
#End Region '/RememberMe

#Region "IdKey"
            Try
                nValue = regKey.GetValue(FilerKey.IdKey.ToString)
                If nValue Is Nothing Then
                    regKey.SetValue(FilerKey.IdKey.ToString, IdKey_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    IdKey_ = nValue.ToString
                End If
            Catch ex As Exception

            End Try
#End Region '/IdKey

        Catch ex As Exception
            ' Only failures outside the per-value blocks reach here, such as failing to open or
            ' create the key; they go back to the caller unchanged.
            Throw
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Persists the filer details but not RememberMe or IdKey, which only SaveFilerIdKey writes.
    ''' Validation runs before any write, so invalid data leaves the registry untouched.
    ''' </summary>
    Public Sub SaveSettings()
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim Msg As String = ""
        regKey = Nothing
        Try
            regKey = GetFilerRegKey()
            ' Throws on the first rule that fails; since this comes before the writes, nothing is
            ' stored for a partly valid filer.
            ValidateData()

#Region "Name1"
            ' Each write is tried separately and its error message appended to Msg, so one failed
            ' value does not stop the others and the caller gets every failure in a single
            ' exception.
            Try
                regKey.SetValue(FilerKey.Name1.ToString, Name1_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Name1." & vbCrLf
            End Try
#End Region '/Name1

#Region "Name2"
            Try
                regKey.SetValue(FilerKey.Name2.ToString, Name2_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Name1." & vbCrLf
            End Try
#End Region '/Name2

#Region "Address"
            Try
                regKey.SetValue(FilerKey.Address.ToString, Address_.StreetAddress, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Address." & vbCrLf
            End Try
#End Region '/Address

#Region "City"
            Try
                regKey.SetValue(FilerKey.City.ToString, Address_.City, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving City." & vbCrLf
            End Try
#End Region '/City

#Region "State"
            Try
                regKey.SetValue(FilerKey.State.ToString, Address_.State, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving State." & vbCrLf
            End Try
#End Region '/State

#Region "Zip"
            Try
                regKey.SetValue(FilerKey.Zip.ToString, Address_.Zip, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Zip." & vbCrLf
            End Try
#End Region '/Zip

#Region "FedID"
            Try
                regKey.SetValue(FilerKey.FedID.ToString, FedID_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving FED ID." & vbCrLf
            End Try
#End Region '/FedID

#Region "FedIDType"
            Try
                ' The enum is converted to its integer and then to text so that LoadSettings can
                ' read it back with CInt.
                Dim nValue As Integer = FedIDType_
                regKey.SetValue(FilerKey.FedIDType.ToString, CStr(nValue), Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving FED ID Type." & vbCrLf
            End Try
#End Region '/FedIDType

#Region "ContactName"
            Try
                regKey.SetValue(FilerKey.ContactName.ToString, ContactName_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Contact Name." & vbCrLf
            End Try
#End Region '/ContactName

#Region "Title"
            Try
                regKey.SetValue(FilerKey.Title.ToString, Title_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Title." & vbCrLf
            End Try
#End Region '/Title

#Region "Phone"
            Try
                regKey.SetValue(FilerKey.Phone.ToString, Phone_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Phone." & vbCrLf
            End Try
#End Region '/Phone

#Region "Fax"
            Try
                regKey.SetValue(FilerKey.Fax.ToString, Fax_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Fax." & vbCrLf
            End Try
#End Region '/Fax

#Region "Email"
            Try
                regKey.SetValue(FilerKey.Email.ToString, Email_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Email." & vbCrLf
            End Try
#End Region '/Email


            ' The combined message holds one line per failed write; throwing here skips the flag
            ' reset below, so IsDirty stays True when any value failed.
            If Msg.Length > 0 Then Throw New Exception(Msg)
            ' Reached only when validation and every write succeeded.
            DataChanged = False
        Catch ex As Exception
            Throw
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Stores the password encrypted, together with the remember-me choice. DecryptKey must equal
    ''' EncryptDecryptKey or nothing is written; a blank or whitespace-only NewVal clears the stored
    ''' value instead of encrypting it.
    ''' </summary>
    Public Sub SaveFilerIdKey(ByVal DecryptKey As String, ByVal NewVal As String, ByVal RemMe As Boolean)
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim Msg As String = ""
        regKey = Nothing
        Try
            ' Checked before opening the registry, so a wrong key neither creates the key nor
            ' changes any field.
            If DecryptKey <> EncryptDecryptKey Then
                Throw New Exception("Can not save password.")
            End If
            regKey = GetFilerRegKey()

#Region "IdKey"
            Try
                If NewVal.Trim.Length > 0 Then
                    ' Encrypt returns "" on any internal failure, so in that case an empty value
                    ' is saved as if the password had been cleared.
                    IdKey_ = Encrypt(NewVal)
                Else
                    IdKey_ = ""
                End If
                regKey.SetValue(FilerKey.IdKey.ToString, IdKey_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving password." & vbCrLf
            End Try
#End Region '/IdKey

#Region "RememberMe"
            Try
                ' The field is updated before the write, so if the registry write fails the
                ' in-memory value and the stored value differ until the next load.
                RememberMe_ = RemMe
                regKey.SetValue(FilerKey.RememberMe.ToString, RememberMe_.ToString, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                Msg &= "Error Saving Email." & vbCrLf
            End Try
#End Region '/RememberMe
            ' Failures are gathered as in SaveSettings and raised together after both values have
            ' been tried.
            If Msg.Length > 0 Then Throw New Exception(Msg)


        Catch ex As Exception
            Throw
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the decrypted password when DecryptKey matches EncryptDecryptKey, and "" otherwise.
    ''' An empty stored value skips decryption and returns "", and Decrypt itself yields "" for data
    ''' it cannot read, so the caller cannot tell a wrong key from an unset or unreadable password.
    ''' </summary>
    Public Function GetFilerIdKey(ByVal DecryptKey As String) As String
        Dim IdKey As String = ""
        Try

            If DecryptKey = EncryptDecryptKey Then
                If IdKey_.Trim.Length > 0 Then
                    IdKey = Decrypt(IdKey_)
                Else
                    IdKey = IdKey_.Trim
                End If
            End If
        Catch ex As Exception
            ' Any failure produces an empty result rather than an exception.
            IdKey = ""
        End Try
        Return IdKey
    End Function

#Region "Shared Methods"
    ''' <summary>
    ''' Encrypts with TripleDES in ECB mode with PKCS7 padding and returns Base64. Padding fills to
    ''' the 8-byte block with at least one byte, so an 11-byte UTF-8 input gives 16 cipher bytes and
    ''' a 24-character Base64 string, and an 8-byte input gives 16 bytes too.
    ''' </summary>
    Friend Shared Function Encrypt(ByVal toEncrypt As String, Optional ByVal useHashing As Boolean = False) As String
        Try
            Dim keyArray As Byte()
            Dim toEncryptArray As Byte() = UTF8Encoding.UTF8.GetBytes(toEncrypt)
            ' With hashing, the 16-byte MD5 digest of the constant is the key; without it, the
            ' constant's raw UTF-8 bytes are used, so their count must be a length TripleDES
            ' accepts (16 or 24 bytes) or setting Key throws. Decrypt must be called with the same
            ' useHashing value or the key will differ.
            If useHashing = True Then
                Dim hashmd5 As New MD5CryptoServiceProvider
                keyArray = hashmd5.ComputeHash(UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey))
                hashmd5.Clear()
            Else
                keyArray = UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey)
            End If
            Dim tDes As New TripleDESCryptoServiceProvider
            tDes.Key = keyArray
            ' ECB needs no IV, so the same key and plaintext always give the same output and only
            ' the key is needed to decrypt.
            tDes.Mode = CipherMode.ECB
            tDes.Padding = PaddingMode.PKCS7
            Dim cTransform As ICryptoTransform = tDes.CreateEncryptor()
            Dim resultArray As Byte() = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)
            tDes.Clear()
            Return Convert.ToBase64String(resultArray, 0, resultArray.Length)
        Catch ex As Exception

        End Try
        ' Any exception, such as a rejected key, ends up here, so callers receive "" rather than
        ' an error.
        Return ""
    End Function

    ''' <summary>
    ''' Reverses Encrypt: Base64 to bytes, TripleDES decryption with the same key derivation, mode
    ''' and padding, then UTF-8 to text.
    ''' </summary>
    Friend Shared Function Decrypt(ByVal cipherString As String, Optional ByVal useHashing As Boolean = False) As String
        Try
            Dim keyArray As Byte()
            ' Text that is not valid Base64 throws here and, like a padding mismatch during
            ' decryption, ends with an empty result.
            Dim toEncryptArray As Byte() = Convert.FromBase64String(cipherString)
            If useHashing = True Then
                Dim hashmd5 As New MD5CryptoServiceProvider
                keyArray = hashmd5.ComputeHash(UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey))
                hashmd5.Clear()
            Else
                keyArray = UTF8Encoding.UTF8.GetBytes(EncryptDecryptKey)
            End If
            Dim tDes As New TripleDESCryptoServiceProvider
            tDes.Key = keyArray
            tDes.Mode = CipherMode.ECB
            tDes.Padding = PaddingMode.PKCS7
            Dim cTransform As ICryptoTransform = tDes.CreateDecryptor()
            Dim resultArray As Byte() = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)
            tDes.Clear()
            Return UTF8Encoding.UTF8.GetString(resultArray)
        Catch ex As Exception

        End Try
        Return ""
    End Function
#End Region

    ''' <summary>
    ''' Applies the rules one at a time in a fixed order and throws on the first failure, so the
    ''' message names only one problem. Lengths are measured after Trim, so surrounding spaces
    ''' neither satisfy a required field nor count toward a maximum. Fax and Email are not checked.
    ''' </summary>
    Public Sub ValidateData()
        If Name1.Trim.Length = 0 Then
            Throw New Exception("Filer Name1 is required.")
        End If
        If Name1.Trim.Length > Constants.NAME_MAX_LEN Then
            Throw New Exception("Filer Name1 can not be more than " & Constants.NAME_MAX_LEN & " characters.")
        End If
        If Name2.Trim.Length > Constants.NAME_MAX_LEN Then
            Throw New Exception("Filer Name2 can not be more than " & Constants.NAME_MAX_LEN & " characters.")
        End If
        If ContactName.Trim.Length > Constants.CONTACT_NAME_MAX_LEN Then
            Throw New Exception("Filer Contact Name can not be more than " & Constants.CONTACT_NAME_MAX_LEN & " characters.")
        End If
        If Title.Trim.Length > Constants.TITLE_MAX_LEN Then
            Throw New Exception("Filer Title can not be more than " & Constants.TITLE_MAX_LEN & " characters.")
        End If

        If FedID.Trim.Length = 0 Then
            Throw New Exception("Filer Fed ID # is required.")
        End If
        ' The ID must have exactly the unformatted length, not merely at most that many
        ' characters.
        If FedID.Trim.Length <> Constants.TAXID_MAX_UNFORMATTED_LENGTH Then
            Throw New Exception("Filer Fed ID # must be " & Constants.TAXID_MAX_UNFORMATTED_LENGTH & " characters.")
        End If
        If FedIDType = TaxIdType.None Then
            Throw New Exception("Filer Fed ID Type is required.")
        End If

        If Phone.Trim.Length = 0 Then
            Throw New Exception("Filer Phone # is required.")
        End If
        ' Like the ID, the phone number must match this length exactly.
        If Phone.Trim.Length <> Constants.PHONE_FAX_MAX_LEN Then
            Throw New Exception("Filer Phone # must be " & Constants.PHONE_FAX_MAX_LEN & " characters.")
        End If

        If Address.StreetAddress.Trim.Length = 0 Then
            Throw New Exception("Filer Address is required.")
        End If
        If Address.StreetAddress.Trim.Length > Constants.STREET_MAX_LEN Then
            Throw New Exception("Filer Address can not be more than " & Constants.STREET_MAX_LEN & " characters.")
        End If

        If Address.State.Trim.Length = 0 Then
            Throw New Exception("Filer State is required.")
        End If
        If Address.State.Trim.Length > Constants.STATE_MAX_LEN Then
            Throw New Exception("Filer State can not be more than " & Constants.STATE_MAX_LEN & " characters.")
        End If

        If Address.City.Trim.Length = 0 Then
            Throw New Exception("Filer City is required.")
        End If
        If Address.City.Trim.Length > Constants.CITY_MAX_LEN Then
            Throw New Exception("Filer City can not be more than " & Constants.CITY_MAX_LEN & " characters.")
        End If

        ' Zip passes only at one of the two lengths; any length between or outside them fails.
        If Address.Zip.Trim.Length <> Constants.ZIP_MIN_LEN AndAlso Address.Zip.Trim.Length <> Constants.ZIP_MAX_LEN Then
            Throw New Exception("Filer Zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If

    End Sub

    ''' <summary>
    ''' Every read and write in this class goes through this writable key under HKEY_CURRENT_USER,
    ''' created first if needed.
    ''' </summary>
    Private Function GetFilerRegKey() As Microsoft.Win32.RegistryKey
        Return GetRegKey("Software\ValdaLor\HUD\Preference\Filer", True)
    End Function

    Private Function GetRegKey(ByVal SubKeyName As String, ByVal Writable As Boolean) As Microsoft.Win32.RegistryKey
        MakeSureKeyExist(SubKeyName)
        ' Opening is attempted only after MakeSureKeyExist, because OpenSubKey returns Nothing for
        ' a missing key.
        Return Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKeyName, Writable)
    End Function

    ''' <summary>
    ''' Makes sure the key exists by recursion: if a path A\B\C is missing, it first makes sure A\B
    ''' exists, and that in turn A, then creates the missing levels on the way back. A missing name
    ''' with no backslash cannot be split, so the result is False and nothing is created.
    ''' </summary>
    Private Function MakeSureKeyExist(ByVal SubKeyName As String, Optional ByVal CreateIfNot As Boolean = True) As Boolean
        Dim Result As Boolean = True
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKeyName)
        If regKey Is Nothing Then
            If CreateIfNot Then
                Result = False
                Dim nPos As Integer = SubKeyName.LastIndexOf("\")
                Dim ParentName As String = ""
                ' A position of 0 or -1 means there is no parent part to walk up to, which ends
                ' the recursion.
                If nPos > 0 Then
                    ParentName = SubKeyName.Substring(0, nPos)
                    ' The child is created only when the parent was confirmed or created, so a
                    ' False from any level passes up unchanged.
                    If MakeSureKeyExist(ParentName, CreateIfNot) Then
                        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(SubKeyName)
                        Result = True
                    End If
                End If
            End If
        End If
        ' Closes the handle from OpenSubKey or CreateSubKey; only existence matters here, and
        ' GetRegKey reopens the key writable.
        regKey.Close()
        Return Result
    End Function

    ''' <summary>
    ''' Always allows the address to change and does not touch the dirty flag.
    ''' </summary>
    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles Address_.BeforeDataChange
        CanChange = True
    End Sub

#Region "Registry Key"
    ''' <summary>
    ''' The member names, via ToString, are the registry value names used by load and save, so
    ''' renaming a member means previously stored values are no longer found.
    ''' </summary>
    Friend Enum FilerKey
        Name1
        Name2
        Address
        City
        State
        Zip
        FedID
        FedIDType
        ContactName
        Title
        Phone
        Fax
        Email
        RememberMe
        IdKey
    End Enum
#End Region

End Class
