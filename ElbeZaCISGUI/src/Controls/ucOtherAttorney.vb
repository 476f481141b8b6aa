' Shows the case's other attorney in editable fields by binding each control to the AttorneyInfo
' object held by the case manager. The data provider comes from the plugin registrar, at
' construction or else on refresh. RefreshControl fetches the current object and calls
' MapScreenControls, which fills the gender list once and then rebinds every control to that
' object.
Imports ElbeZa.CIS.BO

Namespace Controls
Public Class ucOtherAttorney
    Implements ICISControl

    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Cached gender table; it stays Nothing until the provider returns a table, so the combo's
    ''' list is set at most once.
    ''' </summary>
    Private GenderDT_ As DataTable = Nothing
    Private WithEvents OtherAttBO_ As AttorneyInfo

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), ElbeZa.CIS.Data.IDataProvider)
        End If

    End Sub

#Region " ICISControl Interface Implementation "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), ElbeZa.CIS.Data.IDataProvider)
        End If
        ' A fresh business object is taken on each refresh, so the controls must be rebound after
        ' it rather than left on the old object.
        CaseManager_ = moDataProvider_.CaseManager()
        OtherAttBO_ = CaseManager_.OtherAttorneyBO

        MapScreenControls()


    End Sub

#End Region

    Private Sub LoadGenderCombo()

        If GenderDT_ Is Nothing Then
            GenderDT_ = moDataProvider_.GetGenderListWithBlank
            ' If the provider returns Nothing, the cache stays empty and the next refresh asks
            ' again.
            If GenderDT_ Is Nothing = False Then
                cboAttGender.DataSource = GenderDT_
                With cboAttGender
                    .DisplayMember = "description"
                    .ValueMember = "GenderID"
                End With
            End If
        End If

    End Sub
    Private Sub MapScreenControls()

        ' Runs first so the combo's ValueMember is GenderID before SelectedValue is bound to
        ' Gender.
        LoadGenderCombo()

        With txtAttName
            ' Clearing before adding lets refresh run repeatedly; WinForms throws if two bindings
            ' target the same property.
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Name1")
        End With

        With cboAttGender
            .DataBindings.Clear()
            ' OnPropertyChanged pushes a new gender to the object as soon as the selection
            ' changes, while the text boxes keep the default update on validation.
            .DataBindings.Add("SelectedValue", OtherAttBO_, "Gender", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Name2")
        End With

        With txtAttAdd1
            .DataBindings.Clear()
            ' Binds to the Address object as it is now; a different Address object is shown only
            ' after another refresh.
            .DataBindings.Add("Text", OtherAttBO_.Address, "Address1")
        End With

        With txtAttCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "City")
        End With

        With txtAttState
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "State")
        End With

        With mskAttZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_.Address, "Zip")
        End With

        With txtAttPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Phone")
        End With

        With txtAttFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Fax")
        End With

        With txtAttCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Cell")
        End With

        With txtAttEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Email")
        End With

        With txtFilieNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "FileNum")
        End With

        With txtParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Paralegal")
        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherAttBO_, "Notes")
        End With

    End Sub
End Class
End Namespace
