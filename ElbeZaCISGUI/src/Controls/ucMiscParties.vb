' Lets the user view and edit three miscellaneous parties of the current case, plus a notes field,
' through Windows Forms data binding. RefreshControl drives everything. On its first call it gets
' the data provider from the registrar and fills the three role combos. On every call it takes the
' provider's case manager and rebinds each text box and combo to the three party objects and the
' general info object. Each binding is cleared before it is added again, so the control can be
' refreshed any number of times.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Namespace Controls
Public Class ucMiscParties

    Implements ICISControl

    ''' <summary>
    ''' Besides holding the provider, a Nothing value here marks the first refresh, which is when
    ''' the role combos get filled.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider

    ''' <summary>
    ''' Replaced on every refresh, so the bindings always follow the case manager the provider
    ''' returns at that moment.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Holds the party that the first set of fields is bound to. It is reassigned on each refresh
    ''' before that set is rebound.
    ''' </summary>
    Private WithEvents Misc1PartyBO_ As ElbeZa.CIS.BO.OtherParty
    Private WithEvents Misc2PartyBO_ As ElbeZa.CIS.BO.OtherParty
    Private WithEvents Misc3PartyBO_ As ElbeZa.CIS.BO.OtherParty
#Region " ICISControl "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        ' The role lists are loaded only once. Later refreshes rebind only the Text of each combo
        ' and keep the list it already has.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
            LoadRoleCombo(Me.cboRole_M1)
            LoadRoleCombo(Me.cboRole_M2)
            LoadRoleCombo(Me.cboRole_M3)
        End If

        ' This needs moDataProvider_ from the block above, so RefreshControl must be the entry
        ' point before any Map method runs.
        CaseManager_ = moDataProvider_.CaseManager()


        MapMiscPartiesControls()

    End Sub


#End Region

    ''' <summary>
    ''' Each party is bound independently of the others. The notes field is bound last, from the
    ''' same CaseManager_.
    ''' </summary>
    Private Sub MapMiscPartiesControls()
        MapMiscParty1Controls()
        MapMiscParty2Controls()
        MapMiscParty3Controls()
        MapMIscValue()
    End Sub

    Private Sub MapMiscParty1Controls()

        ' A binding keeps the object it was given. If the case manager returns a different party
        ' object, the fields only see it after this rebind.
        Misc1PartyBO_ = CaseManager_.MiscParty1

        With Me.txtMisc1Name
            ' A control accepts only one binding per property. Adding a second "Text" binding
            ' without clearing first would throw on the second refresh.
            .DataBindings.Clear()
            ' Formatting is off, and OnPropertyChanged writes every keystroke straight into the
            ' party object, not only when focus leaves the box.
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1Add1
            .DataBindings.Clear()
            ' Bound to the Address object the party holds right now. If the party later gets a new
            ' Address, these fields stay on the old one until the next refresh.
            .DataBindings.Add("Text", Me.Misc1PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)

        End With


        With Me.txtMisc1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc1FileNum
            .DataBindings.Clear()
            ' The file number box reads and writes the party's MiddleInitial property.
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "MiddleInitial", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.cboRole_M1
            .DataBindings.Clear()
            ' Binding Text rather than SelectedValue stores the role as the shown Description, not
            ' the ID from ValueMember. Text that matches no list item is still written back as
            ' typed.
            .DataBindings.Add("Text", Me.Misc1PartyBO_, "Role", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

    End Sub

    ''' <summary>
    ''' Same bindings as the first party, on the second party object and the cboRole_M2 combo.
    ''' </summary>
    Private Sub MapMiscParty2Controls()
        Misc2PartyBO_ = CaseManager_.MiscParty2

        With Me.txtMisc2Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2Add1
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)

        End With


        With Me.txtMisc2Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc2FileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "MiddleInitial", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.cboRole_M2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc2PartyBO_, "Role", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

    End Sub

    ''' <summary>
    ''' Same bindings as the first party, on the third party object and the cboRole_M3 combo.
    ''' </summary>
    Private Sub MapMiscParty3Controls()
        Misc3PartyBO_ = CaseManager_.MiscParty3

        With Me.txtMisc3Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3Add1
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)

        End With


        With Me.txtMisc3Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.txtMisc3FileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "MiddleInitial", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With Me.cboRole_M3
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.Misc3PartyBO_, "Role", False, DataSourceUpdateMode.OnPropertyChanged)

        End With
    End Sub

    Private Sub MapMIscValue()
        With Me.txtNotes
            .DataBindings.Clear()
            ' The short Add overload uses the default update mode, OnValidation. Notes therefore
            ' reach MiscNotes when the box is validated, not on each keystroke like the party
            ' fields. GeneralInfoBO() is fetched again on each refresh.
            .DataBindings.Add("Text", Me.CaseManager_.GeneralInfoBO(), "MiscNotes")
        End With
    End Sub

    ''' <summary>
    ''' Fills one role combo from the provider's role types. It is called once per combo, on the
    ''' first refresh only.
    ''' </summary>
    Private Sub LoadRoleCombo(ByVal cbostrl As System.Windows.Forms.ComboBox)

        ' Each combo gets the result of its own GetRoleType call as its list. DisplayMember and
        ' ValueMember are then set to pick which member is shown and which is the value.
        cbostrl.DataSource = moDataProvider_.GetRoleType()
        With cbostrl
            .DisplayMember = "Description"
            ' This sets SelectedValue to the role ID, but the party bindings use only the combo's
            ' Text.
            .ValueMember = "ID"
        End With
    End Sub
End Class
End Namespace
