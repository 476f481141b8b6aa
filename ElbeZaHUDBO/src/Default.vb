' Keeps two groups of default preferences, firm contact details and printer choices, as string
' values under registry keys in Software\ValdaLor\HUD\Preference, and exposes them as properties.
' Each class fills its properties in its constructor and writes them all back in Save. When a
' registry value is missing, the property's current in-memory value is written to the registry
' instead. Both classes forward every change to the same DefaultSettings parent through MarkDirty,
' so the parent holds the dirty state rather than either class. Each value is read or written in
' its own Try block, so a failure on one value does not stop the others.
Imports System.Data
Imports System.Data.SqlServerCe

Imports ElbeZa.Data.SqlCeServer

Imports Microsoft.Win32

''' <summary>
''' Firm contact record backed by the Firm registry key. Name, address, TIN, phone, fax and email
''' are inherited members, while website, paralegal and county are stored in this class.
''' </summary>
Public Class DefaultFirm
    Inherits grpParty

#Region "Declaration"

    ''' <summary>
    ''' These start as empty strings, so the first load against an empty key writes empty strings
    ''' for these three values.
    ''' </summary>
    Private WebSite_ As String = "", ParaName_ As String = "", County_ As String = ""
    ''' <summary>
    ''' Parent that owns the dirty flag. It is set only in the constructor, and every property
    ''' setter reaches it through MarkDirty.
    ''' </summary>
    Private ParentBO_ As DefaultSettings
    ''' <summary>
    ''' True only while the constructor is loading; the Finally block resets it even when loading
    ''' fails.
    ''' </summary>
    Private mbLoadingData_ As Boolean = False

#End Region

#Region "Constructor"

    Friend Sub New(ByVal Parent As DefaultSettings)

        Try
            LoadingData = True

            ' The parent must be assigned before LoadFirmData runs. The setters called during
            ' loading mark the parent dirty first, and with no parent that call would throw inside
            ' the per-value Try, leaving the value unassigned.
            ParentBO_ = Parent

            ' Load default settings.
            LoadFirmData()

        Catch ex As Exception
            ' The bare Throw keeps the original stack trace, and the Finally block still clears
            ' LoadingData.
            Throw
        Finally
            LoadingData = False
        End Try

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Sealed override that redirects the base class's dirty marking to the parent, so firm and
    ''' printer changes raise one shared flag. It is write-only, so the dirty state cannot be read
    ''' back here.
    ''' </summary>
    Protected NotOverridable Overrides WriteOnly Property MarkDirty() As Boolean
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

    ''' <summary>
    ''' Name changes mark the parent dirty; when these hooks fire is decided by grpParty.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
        Me.MarkDirty = True
    End Sub
    Protected Overrides Sub OnName2Changed()
        Me.MarkDirty = True
    End Sub
    Public Property WebSite() As String
        Get
            Return WebSite_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks the parent dirty. VB string comparison treats Nothing as
            ' equal to "", so setting Nothing while "" is stored neither marks dirty nor replaces
            ' the value.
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
    Public Property County() As String
        Get
            Return County_
        End Get
        Set(ByVal Value As String)
            If County_ <> Value Then
                MarkDirty = True
                County_ = Value
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' For each named value, reads the registry and copies a stored value into its property, or
    ''' writes the property's current value when the name is absent. Loading goes through the public
    ''' setters, so a stored value that differs from the default marks the parent dirty.
    ''' </summary>
    Private Sub LoadFirmData()
        Dim loItem As Object = Nothing

        Dim moRegKey As RegistryKey = Nothing

        Try
            ' If this returns Nothing, every GetValue below throws inside its own Try and is
            ' swallowed. The properties then keep their defaults and nothing is written.
            moRegKey = GetFirmRegKey()

            'Name
            Try
                ' GetValue returns Nothing when the value name does not exist in the key.
                loItem = moRegKey.GetValue("Name")

                If loItem Is Nothing Then
                    ' Writing back the in-memory value seeds the key, so the next load finds it.
                    ' This needs the writable handle requested by GetFirmRegKey.
                    moRegKey.SetValue("Name", Name1, RegistryValueKind.String)
                Else
                    ' ToString accepts any stored kind, so a DWORD value of 5 loads as "5".
                    Name1 = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'FirmName
            Try
                loItem = moRegKey.GetValue("FirmName")

                If loItem Is Nothing Then
                    moRegKey.SetValue("FirmName", Name2, RegistryValueKind.String)
                Else
                    Name2 = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            ' address1
            Try
                loItem = moRegKey.GetValue("address1")

                If loItem Is Nothing Then
                    moRegKey.SetValue("address1", Address.Address1, RegistryValueKind.String)
                Else
                    Address.Address1 = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'address2
            Try
                loItem = moRegKey.GetValue("address2")

                If loItem Is Nothing Then
                    moRegKey.SetValue("address2", Address.Address2, RegistryValueKind.String)
                Else
                    Address.Address2 = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'city
            Try
                loItem = moRegKey.GetValue("city")

                If loItem Is Nothing Then
                    moRegKey.SetValue("city", Address.City, RegistryValueKind.String)
                Else
                    Address.City = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try

            'state
            Try
                loItem = moRegKey.GetValue("state")

                If loItem Is Nothing Then
                    moRegKey.SetValue("state", Address.State, RegistryValueKind.String)
                Else
                    Address.State = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'zip
            Try
                loItem = moRegKey.GetValue("zip")

                If loItem Is Nothing Then
                    moRegKey.SetValue("zip", Address.Zip, RegistryValueKind.String)
                Else
                    Address.Zip = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'TIN
            Try
                loItem = moRegKey.GetValue("TIN")

                If loItem Is Nothing Then
                    moRegKey.SetValue("TIN", TIN, RegistryValueKind.String)
                Else
                    TIN = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'phone
            Try
                loItem = moRegKey.GetValue("phone")

                If loItem Is Nothing Then
                    moRegKey.SetValue("phone", Phone, RegistryValueKind.String)
                Else
                    Phone = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'fax
            Try
                loItem = moRegKey.GetValue("fax")

                If loItem Is Nothing Then
                    moRegKey.SetValue("fax", Fax, RegistryValueKind.String)
                Else
                    Fax = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'email
            Try
                loItem = moRegKey.GetValue("email")

                If loItem Is Nothing Then
                    moRegKey.SetValue("email", Email, RegistryValueKind.String)
                Else
                    Email = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'county
            Try
                loItem = moRegKey.GetValue("county")

                If loItem Is Nothing Then
                    moRegKey.SetValue("county", County, RegistryValueKind.String)
                Else
                    County = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'WebSite
            Try
                loItem = moRegKey.GetValue("WebSite")

                If loItem Is Nothing Then
                    moRegKey.SetValue("WebSite", WebSite, RegistryValueKind.String)
                Else
                    WebSite = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
            'Paralegal
            Try
                loItem = moRegKey.GetValue("Paralegal")

                If loItem Is Nothing Then
                    moRegKey.SetValue("Paralegal", Paralegal, RegistryValueKind.String)
                Else
                    Paralegal = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
        Catch ex As Exception
            Throw
        Finally
            ' The handle is closed on every path, including when a rethrown exception leaves the
            ' method.
            If moRegKey Is Nothing = False Then
                moRegKey.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This path must stay identical to the one Save passes to CreateSubKey and OpenSubKey, or
    ''' loading and saving would use different keys. The value names also have to match between
    ''' LoadFirmData and Save.
    ''' </summary>
    Private Function GetFirmRegKey() As RegistryKey
        Return GetRegKey("Software\ValdaLor\HUD\Preference\Firm", True)
    End Function

    ''' <summary>
    ''' Makes sure the Firm key exists under the current user, then reopens it writable and writes
    ''' all fourteen values. Each failed write is gathered into lsMessage instead of ending the
    ''' method.
    ''' </summary>
    Public Overrides Sub Save()
        Dim lsMessage As String = ""

        Dim moRegKey As RegistryKey = GetFirmRegKey()

        Try
            ' A missing key is created and closed at once, an existing one is just closed. Either
            ' way the code below opens a new writable handle.
            If moRegKey Is Nothing Then
                ' Creating the registry key.
                moRegKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference\Firm")
                moRegKey.Close()
            Else
                moRegKey.Close()
            End If

            ' Setting registry values.
            moRegKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference\Firm", True)
            'Name
            Try
                ' If reopening failed and moRegKey is Nothing, every SetValue throws, and each
                ' message is added to lsMessage.
                moRegKey.SetValue("Name", Name1, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'FirmName
            Try
                moRegKey.SetValue("FirmName", Name2, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            ' address1
            Try
                moRegKey.SetValue("address1", Address.Address1, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'address2
            Try
                moRegKey.SetValue("address2", Address.Address2, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'city
            Try
                moRegKey.SetValue("city", Address.City, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try

            'state
            Try
                moRegKey.SetValue("state", Address.State, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'zip
            Try
                moRegKey.SetValue("zip", Address.Zip, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'TIN
            Try
                moRegKey.SetValue("TIN", TIN, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'phone
            Try
                moRegKey.SetValue("phone", Phone, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'fax
            Try
                moRegKey.SetValue("fax", Fax, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'email
            Try
                moRegKey.SetValue("email", Email, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'county
            Try
                moRegKey.SetValue("county", County, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'WebSite
            Try
                moRegKey.SetValue("WebSite", WebSite, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try
            'Paralegal
            Try
                moRegKey.SetValue("Paralegal", Paralegal, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try

            ' Every write has been attempted before one exception is raised. For example, failures
            ' on "TIN" and "fax" produce a single exception whose message combines both texts.
            If lsMessage <> "" Then
                Throw New Exception(lsMessage)
            End If

        Catch ex As Exception
            Throw
        Finally
            If moRegKey Is Nothing = False Then
                moRegKey.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Empty override, so firm defaults ignore any DataRow and come only from the registry.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As DataRow)
    End Sub

#Region "Virtual Methods"

    ''' <summary>
    ''' Returns "" for every line name, field name and load type.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, _
                                                            ByVal FieldName As String, _
                                                            ByVal LoadType As Constants.DataType) As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Always throws, so callers must not ask this object for a loaded file type.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Throw New Exception("Invalid Propterty Call.")
        End Get
    End Property

#End Region

#End Region

End Class


''' <summary>
''' Printer preferences backed by the PrinterSettings registry key. It is a standalone class that
''' shares the dirty flag of its DefaultSettings parent.
''' </summary>
Public Class DefaultPrintSettings

#Region "Declaration"

    ' Printer settings
    Private PrinterName_ As String = "", PrinterPaperSize_ As String = 0, PrinterPaperSource_ As String = 0

    ''' <summary>
    ''' Set only in the constructor; MarkDirty dereferences it on every change.
    ''' </summary>
    Private ParentBO_ As DefaultSettings
    ''' <summary>
    ''' True only while the constructor loads the printer settings.
    ''' </summary>
    Private mbLoadingData_ As Boolean = False
#End Region

#Region "Events"

    Public Event UserNeedRefresh()

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The parent is assigned before loading because the setters used by LoadPrinterSettings mark
    ''' the parent dirty first.
    ''' </summary>
    Friend Sub New(ByVal Parent As DefaultSettings)

        Try
            LoadingData = True

            ParentBO_ = Parent

            LoadPrinterSettings()


        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Private forwarder, so only this class's setters can mark the shared parent dirty.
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

    Public Property PrinterName() As String
        Get
            Return PrinterName_
        End Get
        Set(ByVal Value As String)
            If PrinterName_ <> Value Then
                MarkDirty = True
                PrinterName_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Paper size is kept as text. The integer initializer 0 converts to the string "0", which is
    ''' written when the registry has no stored value.
    ''' </summary>
    Public Property PrinterPaperSize() As String
        Get
            Return PrinterPaperSize_
        End Get
        Set(ByVal Value As String)
            If PrinterPaperSize_ <> Value Then
                MarkDirty = True
                PrinterPaperSize_ = Value
            End If
        End Set
    End Property

    Public Property PrinterPaperSource() As String
        Get
            Return PrinterPaperSource_
        End Get
        Set(ByVal Value As String)
            If PrinterPaperSource_ <> Value Then
                MarkDirty = True
                PrinterPaperSource_ = Value
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Same read-or-seed pattern as the firm loader: a stored value is copied into its property,
    ''' and a missing value name gets the property's current value written. Failures on one value do
    ''' not affect the other two.
    ''' </summary>
    Private Sub LoadPrinterSettings()
        Dim loItem As Object = Nothing

        Dim moRegKey As RegistryKey = Nothing

        Try
            moRegKey = GetPrintSettingsRegKey()

            ' A Nothing key makes this GetValue throw, and the Try swallows it, so the printer
            ' name stays "".
            Try
                loItem = moRegKey.GetValue("PrinterName")

                If loItem Is Nothing Then
                    moRegKey.SetValue("PrinterName", PrinterName, RegistryValueKind.String)
                Else
                    PrinterName = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try

            Try
                loItem = moRegKey.GetValue("PrinterPaperSize")

                If loItem Is Nothing Then
                    moRegKey.SetValue("PrinterPaperSize", PrinterPaperSize, RegistryValueKind.String)
                Else
                    PrinterPaperSize = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try

            Try
                loItem = moRegKey.GetValue("PrinterPaperSource")

                If loItem Is Nothing Then
                    moRegKey.SetValue("PrinterPaperSource", PrinterPaperSource, RegistryValueKind.String)
                Else
                    PrinterPaperSource = loItem.ToString()
                End If
            Catch ex As Exception
                ' To do nothing.
            End Try
        Catch ex As Exception
            Throw
        Finally
            If moRegKey Is Nothing = False Then
                moRegKey.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the three printer values to the existing key, collecting each failed write's message
    ''' into lsMessage. Unlike the firm Save, it does not create a missing key.
    ''' </summary>
    Public Sub Save()
        Dim lsMessage As String = ""

        Dim moRegKey As RegistryKey = GetPrintSettingsRegKey()

        Try
            ' Setting registry values.
            Try
                moRegKey.SetValue("PrinterName", PrinterName, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try

            Try
                ' ToString on a String returns the same text, so the value is written exactly as
                ' held.
                moRegKey.SetValue("PrinterPaperSize", PrinterPaperSize.ToString, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try

            Try
                moRegKey.SetValue("PrinterPaperSource", PrinterPaperSource.ToString, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(lsMessage, ex.Message)
            End Try

        Catch ex As Exception
            Throw
        Finally
            ' The handle from GetPrintSettingsRegKey is closed on every path out of Save.
            If moRegKey Is Nothing = False Then
                moRegKey.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The same path is used by both LoadPrinterSettings and Save, so those two methods always read
    ''' and write the same key.
    ''' </summary>
    Private Function GetPrintSettingsRegKey() As RegistryKey
        Return GetRegKey("Software\ValdaLor\HUD\Preference\PrinterSettings", True)
    End Function

#End Region

End Class
