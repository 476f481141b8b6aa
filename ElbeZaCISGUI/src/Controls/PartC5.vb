' Binds this screen's text boxes, yes/no check box pairs and amount control to the PartC5 business
' object of the data provider's current case manager. RefreshControl fetches that object and binds
' everything to it. The object's UserNeedRefresh event rebinds to the same object, and the import
' button asks it to copy salary from C2. RefreshControl must run first, because the business
' object field is only set there.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Namespace Controls
Public Class PartC5
    Implements ICISControl


    Dim CaseManager_ As BO.CaseManager
    Dim moDataProvider_ As Data.IDataProvider
    ''' <summary>
    ''' WithEvents moves the UserNeedRefresh handler to whichever object is assigned on each
    ''' refresh.
    ''' </summary>
    Private WithEvents PartC5BO_ As BO.PartC5


    Public Sub New()
        MyBase.New()
        InitializeComponent()
        If moDataProvider_ Is Nothing Then
            ' Looked up once by its registered name; every later refresh reuses this provider.
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

    End Sub

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        ' Re-read on each refresh so that a case switched in the provider is picked up.
        CaseManager_ = moDataProvider_.CaseManager
        PartC5BO_ = CaseManager_.PartC.PartC5

        MapC5Controls()
    End Sub

    Private Sub MapC5Controls()

        With txtC5_1_Desc
            ' Clearing first is needed because a control rejects a second binding to the same
            ' property, and this method runs on every refresh and every UserNeedRefresh.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC5BO_, "N1Desc")
        End With

        With txtC5_11_Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC5BO_, "N11Desc")
        End With

        With txtC5_16_Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC5BO_, "N16Desc")
        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC5BO_, "Notes")
        End With

        ucaC5_2_Amt.MapScreenControls(PartC5BO_.N2Amt)


        ' Items 11 and 16 have only a description, bound above, so they are not in this list.
        MapYesNoAndDescControl(chkC5_3_Yes, chkC5_3_No, txtC5_3_Desc, PartC5BO_.N3)
        MapYesNoAndDescControl(chkC5_4_Yes, chkC5_4_No, txtC5_4_Desc, PartC5BO_.N4)
        MapYesNoAndDescControl(chkC5_5_Yes, chkC5_5_No, txtC5_5_Desc, PartC5BO_.N5)
        MapYesNoAndDescControl(chkC5_6_Yes, chkC5_6_No, txtC5_6_Desc, PartC5BO_.N6)
        MapYesNoAndDescControl(chkC5_7_Yes, chkC5_7_No, txtC5_7_Desc, PartC5BO_.N7)
        MapYesNoAndDescControl(chkC5_8_Yes, chkC5_8_No, txtC5_8_Desc, PartC5BO_.N8)
        MapYesNoAndDescControl(chkC5_9_Yes, chkC5_9_No, txtC5_9_Desc, PartC5BO_.N9)
        MapYesNoAndDescControl(chkC5_10_Yes, chkC5_10_No, txtC5_10_Desc, PartC5BO_.N10)

        MapYesNoAndDescControl(chkC5_12_Yes, chkC5_12_No, txtC5_12_Desc, PartC5BO_.N12)
        MapYesNoAndDescControl(chkC5_13_Yes, chkC5_13_No, txtC5_13_Desc, PartC5BO_.N13)
        MapYesNoAndDescControl(chkC5_14_Yes, chkC5_14_No, txtC5_14_Desc, PartC5BO_.N14)
        MapYesNoAndDescControl(chkC5_15_Yes, chkC5_15_No, txtC5_15_Desc, PartC5BO_.N15)


    End Sub

    Private Sub MapYesNoAndDescControl(ByVal CheckBoxYes As CheckBox, ByVal CheckBoxNo As CheckBox, ByVal txtDesc As TextBox, ByVal YesNoAndDesc_BO As BO.YesNoAndDesc)

        With CheckBoxYes
            .DataBindings.Clear()
            ' OnPropertyChanged writes each tick to the object at once instead of when focus
            ' leaves the box.
            .DataBindings.Add("Checked", YesNoAndDesc_BO.YesNo, "Yes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With CheckBoxNo
            .DataBindings.Clear()
            .DataBindings.Add("Checked", YesNoAndDesc_BO.YesNo, "No", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtDesc
            .DataBindings.Clear()
            .DataBindings.Add("Text", YesNoAndDesc_BO, "Description")
        End With

    End Sub

    Private Sub PartC5BO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartC5BO_.UserNeedRefresh
        ' Rebinds to the current object without fetching it again from the case manager.
        MapC5Controls()
    End Sub

    Private Sub btnC5_ImportIncomeFromC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC5_ImportIncomeFromC2.Click
        PartC5BO_.CopyAnnualSalaryFromC2()
    End Sub

End Class
End Namespace
