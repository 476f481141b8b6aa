' Binds three matching groups of text boxes to the three miscellaneous parties of the current
' case, so that edits go straight back into the business objects. RefreshControl resolves the data
' provider once, fetches the case manager again on every call, and then rebinds each party group
' in turn. In each group, six boxes bind to the party object and five address boxes bind to the
' party's Address object. Rebinding can run any number of times because each box drops its old
' bindings before it gets new ones.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

Namespace Controls
Public Class ucMiscParties
    Implements ISupportNYControl

    ''' <summary>
    ''' Resolved on the first RefreshControl call and then reused by every later refresh.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    ''' <summary>
    ''' Replaced on each refresh. The mapping methods read the parties from it, so it must be set
    ''' before they run.
    ''' </summary>
    Private CaseManager_ As CaseManager

#Region " Properties "

    ''' <summary>
    ''' Each of these three fields holds the party object that its group of boxes is bound to. The
    ''' matching MapMiscPartyNControls method replaces it.
    ''' </summary>
    Private WithEvents Misc1PartyBO_ As OtherParty
    Private WithEvents Misc2PartyBO_ As OtherParty
    Private WithEvents Misc3PartyBO_ As OtherParty

#End Region

#Region "Methods"

    ''' <summary>
    ''' Each call takes the case manager from the provider again, so the boxes show whatever parties
    ''' the provider holds at that moment.
    ''' </summary>
    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl

        If moDataProvider_ Is Nothing Then
            ' CType throws InvalidCastException if the plugin is not an IDataProvider. If
            ' GetPlugin returns Nothing, the field stays Nothing, and the CaseManager call below
            ' then raises NullReferenceException.
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        End If

        ' This is fetched on every refresh and not cached with the provider, so a changed case is
        ' picked up.
        CaseManager_ = moDataProvider_.CaseManager()

        Call MapMiscPartiesControls()

    End Sub

    ''' <summary>
    ''' Each step reads a different party and touches only its own boxes, so the order of the three
    ''' calls does not change the result.
    ''' </summary>
    Private Sub MapMiscPartiesControls()

        Call MapMiscParty1Controls()

        Call MapMiscParty2Controls()

        Call MapMiscParty3Controls()

    End Sub

    Private Sub MapMiscParty1Controls()

        ' The party must not be Nothing, because the address bindings below dereference its
        ' Address property.
        Misc1PartyBO_ = CaseManager_.MiscParty1

        ' Name
        With txtMisc1Name
            ' WinForms throws ArgumentException when two bindings target the same Text property.
            ' Without this Clear, a second RefreshControl would fail here.
            .DataBindings.Clear()
            ' False turns off formatting. OnPropertyChanged writes Name1 each time Text changes,
            ' such as on every keystroke, rather than when the box is validated.
            .DataBindings.Add("Text", Misc1PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Firm
        With txtMisc1Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Adress1
        With txtMisc1Add1
            .DataBindings.Clear()
            ' The data source is the Address instance as read right now. If the party later gets a
            ' different Address object, these boxes stay on the old one until the next refresh.
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Adress2
        With txtMisc1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' City
        With txtMisc1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' State
        With txtMisc1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Zip
        With txtMisc1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Phone
        With txtMisc1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Fax
        With txtMisc1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Email
        With txtMisc1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' File_num
        With txtMisc1FileNum
            .DataBindings.Clear()
            ' The file number box writes into the party's MiddleInitial property, as bound here.
            .DataBindings.Add("Text", Misc1PartyBO_, "MiddleInitial", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapMiscParty2Controls()

        ' This has the same shape as party 1; only the source property and the box names differ.
        ' Any change to one group's list of bindings has to be repeated in the other two.
        Misc2PartyBO_ = CaseManager_.MiscParty2

        ' Name
        With txtMisc2Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Firm
        With txtMisc2Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Adress1
        With txtMisc2Add1
            .DataBindings.Clear()
            ' As with party 1, the address boxes follow the Address object captured at bind time.
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Adress2
        With txtMisc2Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' City
        With txtMisc2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' State
        With txtMisc2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Zip
        With txtMisc2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Phone
        With txtMisc2Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Fax
        With txtMisc2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Email
        With txtMisc2Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' File_num
        With txtMisc2FileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "MiddleInitial", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapMiscParty3Controls()

        ' This follows the same pattern for the third party, which also must not be Nothing
        ' because .Address is read below.
        Misc3PartyBO_ = CaseManager_.MiscParty3

        ' Name
        With txtMisc3Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Firm
        With txtMisc3Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Adress1
        With txtMisc3Add1
            .DataBindings.Clear()
            ' This and the next four bindings go through Address. The remaining six bind directly
            ' to Misc3PartyBO_.
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Adress2
        With txtMisc3Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' City
        With txtMisc3City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' State
        With txtMisc3State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Zip
        With txtMisc3Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Phone
        With txtMisc3Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Fax
        With txtMisc3Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Email
        With txtMisc3Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' File_num
        With txtMisc3FileNum
            .DataBindings.Clear()
            ' After this binding, all eleven boxes in the third group track Misc3PartyBO_ or its
            ' Address.
            .DataBindings.Add("Text", Misc3PartyBO_, "MiddleInitial", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

End Class
End Namespace
