' Holds the default settlement agent and place-of-settlement details and keeps them in the current
' user's registry. The constructor loads both sets of values with the loading flag raised. Save
' validates the agent name, writes the same value names back, and gathers write errors into one
' exception. Changes to names, captions and the settlement place go to the parent settings
' object's dirty flag. Outside loading, edits to the agent address are copied into the settlement
' place and UserNeedRefresh is raised so the display can catch up.
#Region " Imports "

Imports Microsoft.Win32

Imports ElbeZa.HUD.Common

#End Region


Public Class DefaultSettleAgent
    Inherits grpParty

#Region " Base Class Events "
    ''' <summary>
    ''' Raised after an agent address field has been copied into the settlement place, so listeners
    ''' can redisplay the new value.
    ''' </summary>
    Public Event UserNeedRefresh()
#End Region

#Region " Data Members "

    ''' <summary>
    ''' Same object as the base class Address, declared WithEvents so its field-change events drive
    ''' the copy into the settlement place.
    ''' </summary>
    Private WithEvents AgentAddressBO_ As Address
    ''' <summary>
    ''' Separate address for where settlement happens; its DataChanged event marks the parent dirty.
    ''' </summary>
    Private WithEvents SettlementPlaceBO_ As Address
    ''' <summary>
    ''' Caption defaults; when the registry has no stored caption, these values are written there
    ''' during load.
    ''' </summary>
    Private LotCap_ As String = "Lot", BlockCap_ As String = "Block"
    ''' <summary>
    ''' Owner whose dirty flag this object sets; it must be assigned before anything writes
    ''' MarkDirty, or that write has no target.
    ''' </summary>
    Private ParentBO_ As DefaultSettings
    Private mbLoadingData_ As Boolean = False

#End Region

#Region " Constructors & Finalizes "
    ''' <summary>
    ''' Order matters: the parent is stored first because loading sets properties that write
    ''' MarkDirty through it, and the settlement place must exist before LoadSettlementPlace fills
    ''' it. LoadingData stays True for the whole load so the name and address handlers copy nothing,
    ''' and the Finally clears it even when loading throws.
    ''' </summary>
    Friend Sub New(ByVal Parent As DefaultSettings)
        Try
            LoadingData = True
            Me.ParentBO_ = Parent ' Set Pointer To Parent BO.
            Me.AgentAddressBO_ = MyBase.Address ' Set BO Link.
            SettlementPlaceBO_ = New Address

            ' Load Settlement Agent Information.
            Me.LoadSettlementAgent()

            ' Load Settlement Place Information.
            Me.LoadSettlementPlace()
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub

#Region " Event Handlers "

    ''' <summary>
    ''' Any change to the settlement place marks the parent settings dirty.
    ''' </summary>
    Private Sub SettlementPlaceBO__DataChanged() Handles SettlementPlaceBO_.DataChanged
        MarkDirty = True
    End Sub

#End Region

#End Region

#Region " Public Shared Properties "

#Region " Hidden Fields "

    ''' <summary>
    ''' Dirtiness is not kept here; each write is forwarded to the parent settings object, so there
    ''' is no getter.
    ''' </summary>
    Protected NotOverridable Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.ParentBO_.MarkDirty = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' True only while the constructor is loading from the registry; it suppresses the automatic
    ''' copies of Name1 into Name2 and of agent address fields into the settlement place.
    ''' </summary>
    Private Property LoadingData() As Boolean
        Get
            Return Me.mbLoadingData_
        End Get
        Set(ByVal Value As Boolean)
            Me.mbLoadingData_ = Value
        End Set
    End Property

#Region "Setup Page"

    ''' <summary>
    ''' Every Name1 change marks dirty; outside loading it also overwrites Name2, so a name2 read
    ''' during load is kept, but a later Name1 edit replaces it.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
        MarkDirty = True
        If Not Me.LoadingData Then Me.Name2 = Name1
    End Sub

    Protected Overrides Sub OnName2Changed()
        MarkDirty = True
    End Sub

    ''' <summary>
    ''' Read-only reference; callers edit the settlement place through the returned object rather
    ''' than replacing it.
    ''' </summary>
    Public ReadOnly Property SettlementPlace() As Address
        Get
            Return Me.SettlementPlaceBO_
        End Get
    End Property

    Public Property LotCaption() As String
        Get
            Return LotCap_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks dirty; assigning the same text leaves the parent untouched,
            ' and BlockCaption below follows the same rule.
            If Me.LotCap_ <> Value Then
                MarkDirty = True
                Me.LotCap_ = Value
            End If
        End Set
    End Property

    Public Property BlockCaption() As String
        Get
            Return BlockCap_
        End Get
        Set(ByVal Value As String)
            If Me.BlockCap_ <> Value Then
                MarkDirty = True
                Me.BlockCap_ = Value
            End If
        End Set
    End Property

#End Region

#End Region

#Region " Public Shared Methods "

#Region "Setup Page"

#Region " Load "

    ''' <summary>
    ''' Each value follows one rule: if the registry has no value of that name, the current
    ''' in-memory value is written there as the default; otherwise the stored text replaces the
    ''' in-memory value. For example, on a first run with no LotCaption value, "Lot" is written, and
    ''' later runs read it back. Each value has its own Try, so a failure on one is swallowed and
    ''' the rest still load.
    ''' </summary>
    Private Sub LoadSettlementAgent()
        Dim VarKey As RegistryKey
        Dim VarData As Object = Nothing

        VarKey = Nothing

        Try
            VarKey = Me.GetAgentRegKey() ' Get The Key.

            Try
                ' These value names must match the ones Save writes, or saved data would not be
                ' read back.
                VarData = VarKey.GetValue("Name")
                If VarData Is Nothing Then
                    VarKey.SetValue("Name", Me.Name1, RegistryValueKind.String)
                Else
                    Me.Name1 = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("name2")
                If VarData Is Nothing Then
                    VarKey.SetValue("name2", Me.Name2, RegistryValueKind.String)
                Else
                    Me.Name2 = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("Address")
                If VarData Is Nothing Then
                    VarKey.SetValue("Address", Me.Address.Address1, RegistryValueKind.String)
                Else
                    Me.Address.Address1 = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("city")
                If VarData Is Nothing Then
                    VarKey.SetValue("city", Me.Address.City, RegistryValueKind.String)
                Else
                    Me.Address.City = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("state")
                If VarData Is Nothing Then
                    VarKey.SetValue("state", Me.Address.State, RegistryValueKind.String)
                Else
                    Me.Address.State = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("zip")
                If VarData Is Nothing Then
                    VarKey.SetValue("zip", Me.Address.Zip, RegistryValueKind.String)
                Else
                    Me.Address.Zip = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("TIN")
                If VarData Is Nothing Then
                    VarKey.SetValue("TIN", Me.TIN, RegistryValueKind.String)
                Else
                    Me.TIN = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("phone")
                If VarData Is Nothing Then
                    VarKey.SetValue("phone", Me.Phone, RegistryValueKind.String)
                Else
                    Me.Phone = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("LotCaption")
                If VarData Is Nothing Then
                    VarKey.SetValue("LotCaption", Me.LotCaption, RegistryValueKind.String)
                Else
                    ' Goes through the property setter, so a stored caption that differs from the
                    ' default marks the parent dirty even during load.
                    Me.LotCaption = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("BlockCaption")
                If VarData Is Nothing Then
                    VarKey.SetValue("BlockCaption", Me.BlockCaption, RegistryValueKind.String)
                Else
                    Me.BlockCaption = VarData.ToString
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Throw
        Finally
            ' Closed in Finally so the handle is released whether the reads succeed or the outer
            ' block rethrows.
            If Not VarKey Is Nothing Then VarKey.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same read-or-seed rule as the agent load, applied to the PlaceOfSettlement subkey and the
    ''' separate settlement place address.
    ''' </summary>
    Private Sub LoadSettlementPlace()
        Dim VarKey As RegistryKey
        Dim VarData As Object = Nothing

        VarKey = Nothing

        Try
            VarKey = Me.GetSettlePlaceRegKey ' Get The Key.

            Try
                ' Uses the lowercase name "address1", unlike the agent's "Address";
                ' SaveSettlementPlace writes under the same name.
                VarData = VarKey.GetValue("address1")
                If VarData Is Nothing Then
                    VarKey.SetValue("address1", Me.SettlementPlace.Address1, RegistryValueKind.String)
                Else
                    Me.SettlementPlace.Address1 = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("city")
                If VarData Is Nothing Then
                    VarKey.SetValue("city", Me.SettlementPlace.City, RegistryValueKind.String)
                Else
                    Me.SettlementPlace.City = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("state")
                If VarData Is Nothing Then
                    VarKey.SetValue("state", Me.SettlementPlace.State, RegistryValueKind.String)
                Else
                    Me.SettlementPlace.State = VarData.ToString
                End If
            Catch ex As Exception
            End Try

            Try
                VarData = VarKey.GetValue("zip")
                If VarData Is Nothing Then
                    VarKey.SetValue("zip", Me.SettlementPlace.Zip, RegistryValueKind.String)
                Else
                    Me.SettlementPlace.Zip = VarData.ToString
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Throw
        Finally
            If Not VarKey Is Nothing Then VarKey.Close()
        End Try
    End Sub

#End Region

#Region " Get Key "
    ''' <summary>
    ''' The path matches the one Save opens under Registry.CurrentUser; the True argument is passed
    ''' through to GetRegKey.
    ''' </summary>
    Private Function GetAgentRegKey() As RegistryKey
        Return GetRegKey("Software\ValdaLor\HUD\Preference\SettlementAgent", True)
    End Function

    Private Function GetSettlePlaceRegKey() As RegistryKey
        ' Subkey beneath the agent key, keeping the settlement place values apart from the agent's
        ' own values.
        Return GetRegKey("Software\ValdaLor\HUD\Preference\SettlementAgent\PlaceOfSettlement", True)
    End Function
#End Region

#Region " Save "
    ''' <summary>
    ''' Validation runs first, so a blank agent name aborts before anything is written. Each
    ''' SetValue failure is appended to VarErr instead of stopping the save. The settlement place is
    ''' then saved into the same accumulator, and only at the end is a single exception raised
    ''' carrying all collected messages.
    ''' </summary>
    Public Overrides Sub Save()
        Dim VarErr As String = ""
        Dim VarKey As RegistryKey

        ' Save The Contact Information.
        VarKey = Me.GetAgentRegKey()
        Try
            ' Validate This Data.
            Me.ValidateData()

            ' When no agent key exists yet, it is created so the writable open below can succeed.
            If VarKey Is Nothing Then ' Create A New Key.
                VarKey = Registry.CurrentUser.CreateSubKey("Software\ValdaLor\HUD\Preference\SettlementAgent")
                VarKey.Close()
            End If

            ' More Efficient Way To Open A Writeable Key.
            If Not VarKey Is Nothing Then VarKey.Close()
            ' Opened with writable set to True so the SetValue calls below are permitted.
            VarKey = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference\SettlementAgent", True)

            Try
                VarKey.SetValue("Name", Me.Name1, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            Try
                VarKey.SetValue("name2", Me.Name2, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            Try
                VarKey.SetValue("Address", Me.Address.Address1, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            Try
                VarKey.SetValue("city", Me.Address.City, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try
            Try
                VarKey.SetValue("state", Me.Address.State, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try
            Try
                VarKey.SetValue("zip", Me.Address.Zip, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            Try
                VarKey.SetValue("TIN", Me.TIN, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try
            Try
                VarKey.SetValue("phone", Me.Phone, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            Try
                VarKey.SetValue("LotCaption", Me.LotCaption, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            Try
                VarKey.SetValue("BlockCaption", Me.BlockCaption, RegistryValueKind.String)
            Catch ex As Exception
                CombineMessage(VarErr, ex.Message)
            End Try

            ' Save the Settlement Place Information.
            Me.SaveSettlementPlace(VarErr)

            ' Non-empty text means at least one value failed; the values that were written
            ' successfully stay in the registry.
            If VarErr.Length > 0 Then Throw New Exception(VarErr)

        Catch ex As Exception
            Throw
        Finally
            If Not VarKey Is Nothing Then VarKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' ErrMsg is ByRef so failures here are added to the caller's accumulated message rather than
    ''' thrown one at a time.
    ''' </summary>
    Private Sub SaveSettlementPlace(ByRef ErrMsg As String)
        Dim VarKey As RegistryKey

        ' Save The Settlemnt Place Information.
        VarKey = Nothing

        Try
            ' If this returns Nothing, each SetValue below fails inside its own Try and its
            ' message is combined into ErrMsg.
            VarKey = Me.GetSettlePlaceRegKey ' Get The Settlement Place Key.
            With Me.SettlementPlace
                Try
                    VarKey.SetValue("address1", .Address1, RegistryValueKind.String)
                Catch ex As Exception
                    CombineMessage(ErrMsg, ex.Message)
                End Try
                Try
                    VarKey.SetValue("city", Me.SettlementPlace.City, RegistryValueKind.String)
                Catch ex As Exception
                    CombineMessage(ErrMsg, ex.Message)
                End Try
                Try
                    VarKey.SetValue("state", Me.SettlementPlace.State, RegistryValueKind.String)
                Catch ex As Exception
                    CombineMessage(ErrMsg, ex.Message)
                End Try
                Try
                    VarKey.SetValue("zip", Me.SettlementPlace.Zip, RegistryValueKind.String)
                Catch ex As Exception
                    CombineMessage(ErrMsg, ex.Message)
                End Try
            End With
        Catch ex As Exception
            Throw
        Finally
            If Not VarKey Is Nothing Then VarKey.Close()
        End Try
    End Sub

#End Region

#Region " Validate Data "
    Public Sub ValidateData()
        ' Whitespace-only names count as empty because of Trim; this is the only rule checked.
        If Me.Name1.Trim.Length = 0 Then Throw New Exception("Settlement Agent name is required.")
    End Sub
#End Region

#Region " Event Handler for settlement place change of SettlementAgentAddress "
    ''' <summary>
    ''' The handlers below share one pattern: outside loading, copy the changed agent field into the
    ''' settlement place and raise UserNeedRefresh. During load nothing is copied, so a stored
    ''' settlement place is not overwritten by the agent address.
    ''' </summary>
    Private Sub AgentAddressBO__Add1Changed() Handles AgentAddressBO_.Add1Changed
        If Not Me.LoadingData Then
            ' Assign the same value for both, user may change it later.
            Me.SettlementPlace.Address1 = Me.AgentAddressBO_.Address1
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub AgentAddressBO__Add2Changed() Handles AgentAddressBO_.Add2Changed
        If Not Me.LoadingData Then
            ' Assign the same value for both, user may change it later.
            Me.SettlementPlace.Address2 = Me.AgentAddressBO_.Address2
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub AgentAddressBO__CityChanged() Handles AgentAddressBO_.CityChanged
        If Not Me.LoadingData Then
            ' Assign the same value for both, user may change it later.
            Me.SettlementPlace.City = Me.AgentAddressBO_.City
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub AgentAddressBO__StateChanged() Handles AgentAddressBO_.StateChanged
        If Not Me.LoadingData Then
            ' Assign the same value for both, user may change it later.
            Me.SettlementPlace.State = Me.AgentAddressBO_.State
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub AgentAddressBO__ZipChanged() Handles AgentAddressBO_.ZipChanged
        If Not Me.LoadingData Then
            ' Assign the same value for both, user may change it later.
            Me.SettlementPlace.Zip = Me.AgentAddressBO_.Zip
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
#End Region

#End Region

#End Region

#Region "Base Class Overrides"

    ''' <summary>
    ''' Returns an empty string for every line, field and load type.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Ignores the row, leaving the registry-loaded values unchanged.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        ' Do Nothing.
    End Sub

    ''' <summary>
    ''' Throws on every read, so callers must not ask this object for a loaded file type.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Throw New Exception("Invalid Propterty Call.")
        End Get
    End Property
#End Region

End Class
