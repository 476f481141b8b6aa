' Keeps the filer's contact, address and federal tax ID details for the current Windows user in a
' writable registry subkey under HKEY_CURRENT_USER, along with a remember-me flag and an encrypted
' ID key. The constructor calls LoadSettings, which reads each value by its FilerKey name and
' seeds any missing value with the field's current default. Property setters and address change
' events set a dirty flag. SaveSettings validates with ValidateData, writes the filer fields and
' clears that flag only when every write succeeds. The remember-me flag and ID key are written
' separately by SaveFilerIdKey and read back decrypted by GetFilerIdKey, and both are gated by a
' match against FilerIdKeySecret.
Imports ElbeZa.HUD.Common

Public Class DefaultRTSettings
    ''' <summary>
    ''' Serves both as the value callers must pass to SaveFilerIdKey and GetFilerIdKey and as the
    ''' key handed to EncryptDecrypt for the stored ID key.
    ''' </summary>
    Private Const FilerIdKeySecret As String = "<FILER_ID_KEY>"

    Private Company_ As String = ""
    Private ContactName_ As String = ""
    Private Phone_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' Exposed read-only through Address, so callers edit its fields in place and those edits reach
    ''' this object through the BeforeDataChange and OnDataChanged handlers at the end of the class.
    ''' </summary>
    Private WithEvents Address_ As New RTAddress
    Private FedID_ As String = ""
    ''' <summary>
    ''' Undefined is rejected by ValidateData, so a user must pick a type before SaveSettings can
    ''' succeed.
    ''' </summary>
    Private FedIDType_ As Constants.TaxIdType = Constants.TaxIdType.Undefined
    Private RememberMe_ As Boolean = False
    ''' <summary>
    ''' Holds the ID key in its encrypted form, exactly as stored in the registry; an empty string
    ''' means no key is saved.
    ''' </summary>
    Private IdKey_ As String = ""
    ''' <summary>
    ''' Set by any setter that sees a changed value and by address changes; cleared only by a
    ''' SaveSettings call in which every write succeeded.
    ''' </summary>
    Private DataChanged_ As Boolean = False
    ''' <summary>
    ''' Loading here makes a new instance reflect the registry at once, and on first use it also
    ''' creates the subkey path and writes default values.
    ''' </summary>
    Public Sub New()
        LoadSettings()
    End Sub

    'Control BOs dirty status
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

    'Filer
    Public Property Company() As String
        Get
            Return Company_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks the object dirty, so assigning the same value back, for
            ' example from a bound form, leaves IsDirty as it was; the setters below follow the
            ' same pattern.
            If Company_ <> Value Then
                DataChanged = True
                Company_ = Value
            End If
        End Set
    End Property
    Public Property ContactName() As String
        Get
            Return ContactName_
        End Get
        Set(ByVal Value As String)
            If ContactName_ <> Value Then
                DataChanged = True
                ContactName_ = Value
            End If
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return Phone_
        End Get
        Set(ByVal Value As String)
            If Phone_ <> Value Then
                DataChanged = True
                Phone_ = Value
            End If
        End Set
    End Property
    Public Property Email() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Email_ <> Value Then
                DataChanged = True
                Email_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property Address() As RTAddress
        Get
            Return Address_
        End Get
    End Property
    Public Property FedID() As String
        Get
            Return FedID_
        End Get
        Set(ByVal Value As String)
            If FedID_ <> Value Then
                DataChanged = True
                FedID_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Exposed as Integer, so the comparison with the enum field is numeric and the new value is
    ''' cast to TaxIdType without a range check.
    ''' </summary>
    Public Property FedIDType() As Integer
        Get
            Return FedIDType_
        End Get
        Set(ByVal Value As Integer)
            If FedIDType_ <> Value Then
                DataChanged = True
                FedIDType_ = CType(Value, Constants.TaxIdType)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read-only here; it changes only through LoadSettings or SaveFilerIdKey.
    ''' </summary>
    Public ReadOnly Property RememberMe() As Boolean
        Get
            Return RememberMe_
        End Get
    End Property

    ''' <summary>
    ''' Each member's ToString name is used as the registry value name, so renaming a member leaves
    ''' the value stored under the old name unread.
    ''' </summary>
    Friend Enum FilerKey
        Company = 0
        ContactName = 1
        Phone = 2
        Email = 3
        Address = 4
        City = 5
        State = 6
        Zip = 7
        FedID = 8
        FedIDType = 9
        RememberMe = 10
        IdKey = 11
    End Enum

    'Settings are kept under the current user's registry key, so no admin authorization is needed
    'Reads the filer settings from the registry
    Friend Sub LoadSettings()
        Dim RegKey As Microsoft.Win32.RegistryKey = Nothing

        Try
            ' GetFilerRegKey creates the subkey path if needed and opens it writable, which the
            ' seeding SetValue calls below depend on.
            RegKey = GetFilerRegKey()
            Dim Ret As Object

            'Filer
            Try
                ' Each value has its own Try, so a failure reading or converting one value leaves
                ' that field at its current value and the rest still load; a missing value is
                ' written back with the in-memory default, such as an empty Company, so later
                ' loads find it.
                Ret = RegKey.GetValue(FilerKey.Company.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.Company.ToString, Company_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Company_ = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.ContactName.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.ContactName.ToString, ContactName_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ContactName_ = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.Phone.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.Phone.ToString, Phone_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Phone_ = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.Email.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.Email.ToString, Email_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Email_ = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.Address.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.Address.ToString, Address_.StreetAddress, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.StreetAddress = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.City.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.City.ToString, Address_.City, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.City = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.State.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.State.ToString, Address_.State, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.State = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.Zip.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.Zip.ToString, Address_.Zip, Microsoft.Win32.RegistryValueKind.String)
                Else
                    Address_.Zip = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.FedID.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.FedID.ToString, FedID_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    FedID_ = Ret.ToString
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.FedIDType.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.FedIDType.ToString, FedIDType_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' SaveSettings stores the type as integer text, for example 2 becomes "2", and
                    ' this conversion turns that text back into the matching enum member.
                    FedIDType_ = CType(Ret.ToString, Constants.TaxIdType)
                End If
            Catch ex As Exception
            End Try

            Try
                Ret = RegKey.GetValue(FilerKey.RememberMe.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.RememberMe.ToString, RememberMe_.ToString, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' The flag is stored as Boolean text such as True or False; text that does not
                    ' convert is dropped by the Catch, and the flag keeps its current value.
                    RememberMe_ = CType(Ret.ToString, Boolean)
                End If
            Catch ex As Exception
            End Try
            Try
                Ret = RegKey.GetValue(FilerKey.IdKey.ToString)
                If Ret Is Nothing Then
                    RegKey.SetValue(FilerKey.IdKey.ToString, IdKey_, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' Loaded still encrypted; only GetFilerIdKey decrypts it.
                    IdKey_ = Ret.ToString
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' Only failures outside the per-value blocks, such as opening the key, reach this
            ' point, and they are rethrown, so the constructor fails with them.
            Throw
        Finally
            ' Closing in Finally releases the registry handle whether loading finished or threw.
            If RegKey IsNot Nothing Then
                RegKey.Close()
            End If
        End Try
    End Sub
    Public Sub SaveSettings()
        Dim RegKey As Microsoft.Win32.RegistryKey = Nothing
        Dim MyErrMsg As String = ""

        Try
            RegKey = GetFilerRegKey()
            ' Validation runs before any write, so invalid data throws its message and nothing is
            ' written, and Finally still closes the key that was already opened.
            ValidateData()

            'Filer
            Try
                ' Every field is attempted even after an earlier one fails, and each failure
                ' appends its own line to MyErrMsg.
                RegKey.SetValue(FilerKey.Company.ToString, Company_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Company." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.ContactName.ToString, ContactName_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Contact Name." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.Phone.ToString, Phone_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Phone." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.Email.ToString, Email_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Email." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.Address.ToString, Address_.StreetAddress, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Address." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.City.ToString, Address_.City, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving City." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.State.ToString, Address_.State, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving State." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.Zip.ToString, Address_.Zip, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Zip." & vbCrLf
            End Try
            Try
                RegKey.SetValue(FilerKey.FedID.ToString, FedID_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving FED ID." & vbCrLf
            End Try
            Try
                ' The enum is stored as its integer text, the form LoadSettings converts back.
                Dim ValInt As Integer = FedIDType_
                RegKey.SetValue(FilerKey.FedIDType.ToString, CStr(ValInt), Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving FED ID Type." & vbCrLf
            End Try

            ' If any write failed, one exception carries all collected messages and DataChanged
            ' stays True, so IsDirty still reports unsaved data.
            If MyErrMsg.Length > 0 Then Throw New Exception(MyErrMsg)
            DataChanged = False
        Catch ex As Exception
            Throw
        Finally
            If RegKey IsNot Nothing Then
                RegKey.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' NewVal is encrypted with FilerIdKeySecret before storage and RemMe replaces the remember-me
    ''' flag; neither goes through ValidateData or the dirty flag.
    ''' </summary>
    Public Sub SaveFilerIdKey(ByVal DecryptKey As String, ByVal NewVal As String, ByVal RemMe As Boolean)
        Dim RegKey As Microsoft.Win32.RegistryKey = Nothing
        Dim MyErrMsg As String = ""

        Try
            ' A wrong DecryptKey throws before the registry is opened, so neither value changes.
            If DecryptKey <> FilerIdKeySecret Then
                Throw New Exception("Can not save password.")
            End If

            RegKey = GetFilerRegKey()
            'ID Key
            Try
                ' Whitespace-only input counts as empty and clears the stored key instead of
                ' encrypting blanks.
                If NewVal.Trim.Length > 0 Then
                    IdKey_ = EncryptDecrypt.Encrypt(NewVal, FilerIdKeySecret, False)
                Else
                    IdKey_ = ""
                End If
                RegKey.SetValue(FilerKey.IdKey.ToString, IdKey_, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving password." & vbCrLf
            End Try

            'Remember Me
            Try
                ' The in-memory flag is updated before the write, so it keeps the new value even
                ' if the write fails.
                RememberMe_ = RemMe
                RegKey.SetValue(FilerKey.RememberMe.ToString, RememberMe_.ToString, Microsoft.Win32.RegistryValueKind.String)
            Catch ex As Exception
                MyErrMsg &= "Error Saving Email." & vbCrLf
            End Try
            ' Both writes are attempted first, and any failure is then reported as one exception
            ' with the collected messages.
            If MyErrMsg.Length > 0 Then Throw New Exception(MyErrMsg)

        Catch ex As Exception
            Throw
        Finally
            If RegKey IsNot Nothing Then
                RegKey.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the decrypted ID key, or an empty string when DecryptKey does not match, when no key
    ''' is stored or when decryption throws; the result alone does not tell these cases apart.
    ''' </summary>
    Public Function GetFilerIdKey(ByVal DecryptKey As String) As String
        Dim DecIdKey As String = ""

        Try
            If DecryptKey = FilerIdKeySecret Then
                If IdKey_.Trim.Length > 0 Then
                    DecIdKey = EncryptDecrypt.Decrypt(IdKey_, FilerIdKeySecret, False)
                Else
                    ' IdKey_ is blank here, so trimming yields an empty string.
                    DecIdKey = IdKey_.Trim
                End If
            End If
        Catch ex As Exception
            DecIdKey = ""
        End Try
        Return DecIdKey
    End Function

    'throws an error if the data is invalid
    Public Sub ValidateData()
        'Filer
        If Company.Trim.Length = 0 Then
            ' The checks run in a fixed order and the first failure throws, so each call reports
            ' only one problem; all lengths are measured on trimmed text, so surrounding spaces
            ' neither count toward a limit nor fill a required field.
            Throw New System.Exception("Filer Firm Name is required.")
        ElseIf Company.Trim.Length > Constants.NAME_MAX_LEN Then
            Throw New System.Exception("Filer Firm Name can not be more than " & Constants.NAME_MAX_LEN & " characters.")
        End If
        If ContactName.Trim.Length = 0 Then
            Throw New System.Exception("Filer Contact Name is required.")
        ElseIf ContactName.Trim.Length > Constants.CONTACT_NAME_MAX_LEN Then
            Throw New System.Exception("Filer Contact Name can not be more than " & Constants.CONTACT_NAME_MAX_LEN & " characters.")
        End If
        If Phone.Trim.Length = 0 Then
            Throw New System.Exception("Filer Phone # is required.")
        ElseIf Phone.Trim.Length > 30 Then
            Throw New System.Exception("Filer Phone # can not be more than " & 30 & " characters.")
        End If
        ' Email is optional: only its length is checked, so an empty email passes.
        If Email.Trim.Length > Constants.EMAIL_MAX_LEN Then
            Throw New System.Exception("Filer Email can not be more than " & Constants.EMAIL_MAX_LEN & " characters.")
        End If
        If Address.StreetAddress.Trim.Length = 0 Then
            Throw New System.Exception("Filer Address is required.")
        ElseIf Address.StreetAddress.Trim.Length > Constants.STREET_MAX_LEN Then
            Throw New System.Exception("Filer Address can not be more than " & Constants.STREET_MAX_LEN & " characters.")
        End If
        If Address.State.Trim.Length = 0 Then
            Throw New System.Exception("Filer State is required.")
        ElseIf Address.State.Trim.Length > Constants.STATE_MAX_LEN Then
            Throw New System.Exception("Filer State can not be more than " & Constants.STATE_MAX_LEN & " characters.")
        End If
        If Address.City.Trim.Length = 0 Then
            Throw New System.Exception("Filer City is required.")
        ElseIf Address.City.Trim.Length > Constants.CITY_MAX_LEN Then
            Throw New System.Exception("Filer City can not be more than " & Constants.CITY_MAX_LEN & " characters.")
        End If
        ' Zip must have exactly one of two lengths, so a length between ZIP_MIN_LEN and
        ' ZIP_MAX_LEN fails just as one outside them does.
        If Not (Address.Zip.Trim.Length = Constants.ZIP_MIN_LEN OrElse Address.Zip.Trim.Length = Constants.ZIP_MAX_LEN) Then
            Throw New System.Exception("Filer Zip must be " & Constants.ZIP_MIN_LEN & " or " & Constants.ZIP_MAX_LEN & " characters.")
        End If
        If FedID.Trim.Length = 0 Then
            Throw New System.Exception("Filer Fed ID # is required.")
        ElseIf FedID.Trim.Length <> Constants.TAXID_MAX_UNFORMATTED_LENGTH Then
            Throw New System.Exception("Filer Fed ID # must be " & Constants.TAXID_MAX_UNFORMATTED_LENGTH & " characters.")
        End If
        ' Compared through the Integer property, so any number other than Undefined's value
        ' passes, including one that names no TaxIdType member.
        If FedIDType = Constants.TaxIdType.Undefined Then
            Throw New System.Exception("Filer Fed ID Type is required.")
        End If
    End Sub

    Private Function GetFilerRegKey() As Microsoft.Win32.RegistryKey
        ' Every load and save uses this one fixed path under HKEY_CURRENT_USER, opened writable.
        Return GetRegKey("Software\ValdaLor\HUD\Preference\RT\Filer", True)
    End Function
    ''' <summary>
    ''' Ensures the path exists and then opens it; the result of MakeSureKeyExist is not checked, so
    ''' if the path still does not exist the caller receives whatever OpenSubKey returns.
    ''' </summary>
    Private Function GetRegKey(ByVal SubKeyName As String, ByVal Writable As Boolean) As Microsoft.Win32.RegistryKey
        Dim RegKey As Microsoft.Win32.RegistryKey = Nothing

        'make sure subkey exist
        MakeSureKeyExist(SubKeyName, True)

        'Open Key
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKeyName, Writable)

        'Return key
        Return RegKey
    End Function

    ''' <summary>
    ''' Walks up the path recursively: if A\B\C is missing it checks A\B, then A, and creates the
    ''' missing levels from the top down as the calls return; the result is True when the key
    ''' already existed or was created.
    ''' </summary>
    Private Function MakeSureKeyExist(ByVal SubKeyName As String, Optional ByVal CreateIfNot As Boolean = True) As Boolean
        Dim RetVal As Boolean = True
        Dim RegKey As Microsoft.Win32.RegistryKey = Nothing

        'Open subkey if exist
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKeyName)

        'Check if key exist  
        If RegKey Is Nothing Then
            'No key
            If CreateIfNot Then
                'try to create it
                RetVal = False
                Dim Indx As Integer = SubKeyName.LastIndexOf("\")
                Dim ParentKeyName As String = ""
                ' A name with no backslash, or one whose only backslash is its first character, is
                ' never created here and yields False, so the top level of the path must already
                ' exist.
                If Indx > 0 Then
                    ParentKeyName = SubKeyName.Substring(0, Indx)
                    'try to create parent keys
                    If MakeSureKeyExist(ParentKeyName, CreateIfNot) Then
                        'create this subkey
                        RegKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(SubKeyName)
                        RetVal = True
                    End If
                End If
            End If
        End If

        'close key
        RegKey.Close()
        RegKey = Nothing

        Return RetVal
    End Function


    Private Sub Address__BeforeDataChange(ByRef CanChange As Boolean) Handles Address_.BeforeDataChange
        ' Always allows the change, so this object sets no limit on address edits.
        CanChange = True
    End Sub
    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        ' Address edits mark these settings dirty in the same way as the setters of the other
        ' fields.
        DataChanged = True
    End Sub
End Class
