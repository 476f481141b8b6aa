' Binds the text fields of a user control to two correspondent business objects held by the case
' manager. One object feeds the name, address and contact fields; the other feeds the matching
' attorney and firm fields. RefreshControl fetches the data provider once, reads the current case
' manager from it, then rebinds both groups. Each field's bindings are cleared before the new one
' is added, so repeated refreshes move the controls onto whatever objects the case manager now
' holds.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Namespace Controls
Public Class ucCorrespondent
    Implements ICISControl

#Region "     Class Level Variables "

    ''' <summary>
    ''' Cached after the first registrar lookup and reused on later refreshes.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' Replaced on every refresh with the case manager's current objects; the controls below are
    ''' bound to these exact instances.
    ''' </summary>
    Private WithEvents CorrespondentBO_ As Correspondent
    Private WithEvents CorrespondentLFBO_ As Correspondent

    Private CountyDT_ As DataTable

#End Region

#Region "     Public Methods                "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        ' The plugin lookup runs only while no provider is cached.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

        ' Read again on every refresh, so a different case manager on the provider is picked up
        ' here.
        CaseManager_ = moDataProvider_.CaseManager

        ' Must run after CaseManager_ is set, because both mapping methods read their objects from
        ' it.
        MapScreenControls()

    End Sub

#End Region

#Region "     Private Methods                "

    Private Sub MapScreenControls()

        MapCorrespondentControls()
        MapCorrespondentLFControls()

    End Sub

    Private Sub MapCorrespondentControls()

        ' Address fields bind to the Address instance present at this moment. If the correspondent
        ' later gets a new Address object, these fields stay on the old one until the next
        ' refresh.
        CorrespondentBO_ = CaseManager_.CorrespondentBO

        With txtName
            ' Clearing first matters because adding a second binding for Text on the same control
            ' raises an exception.
            .DataBindings.Clear()
            ' OnPropertyChanged pushes each edit into the object as the text changes, not when the
            ' field loses focus.
            .DataBindings.Add("Text", CorrespondentBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtState
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapCorrespondentLFControls()

        ' Second correspondent object. Its Name1 feeds the attorney name and its Name2 feeds the
        ' firm name.
        CorrespondentLFBO_ = CaseManager_.CorrespondentLFBO

        With txtAttName
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttState
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskAttZip
            ' The masked zip field binds its Text like the plain fields do.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", CorrespondentLFBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


    End Sub

#End Region

End Class
End Namespace
