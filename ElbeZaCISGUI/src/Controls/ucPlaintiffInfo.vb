' Binds a plaintiff's personal details, home and birth addresses and two employers to the current
' case's plaintiff object through WinForms data binding. RefreshControl is the entry point. On its
' first call it gets the data provider plugin and fills the three lookup combo boxes. On every
' call it re-reads the case manager and rebinds every control. Each control's bindings are cleared
' before new ones are added, so refreshing again replaces the bindings instead of stacking them.
' The birth date picker is bound only through its Checked box, and Format and Parse handlers copy
' the date across by hand.
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.GUI.Common

Namespace Controls
Public Class ucPlaintiffInfo
    Implements ICISControl

    ''' <summary>
    ''' Stays Nothing until the first RefreshControl, and that Nothing is the test for one-time
    ''' setup.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
    Private CaseManager_ As BO.CaseManager
    ''' <summary>
    ''' The lookup tables are kept once loaded, so the combo boxes are filled a single time per
    ''' control instance.
    ''' </summary>
    Private LocalityDT_ As DataTable
    Private CountyDT_ As DataTable
    Private MaidenNameResumedDT_ As DataTable
#Region " Public Methods"

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' The combo loads sit inside this guard so they run once. They need the provider, so they
        ' must come after it is fetched.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
            LoadLocalityCombo()
            LoadCountyCombo()
            LoadMedianNameResumedCombo()
        End If
        ' Runs on every refresh, so a case that has changed behind the provider is picked up here.
        MapScreenControls()
    End Sub

#End Region

#Region " Private Methods"

    Private Sub MapScreenControls()
        ' Re-read on each call rather than cached, so the bindings always target the provider's
        ' current case.
        CaseManager_ = moDataProvider_.CaseManager
        PlaintiffInfoBO_ = CaseManager_.PlaintiffInfoBO
        MapPartyControls()
        MapEmp1Controls()
        MapEmp2Controls()
    End Sub

    Private Sub MapPartyControls()
        With txtWife_FirstName
            ' Clearing first matters because adding a second binding for the same control property
            ' throws. Without it, a second refresh would fail.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Name1")
        End With
        With txtWife_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "MiddleInitial")
        End With
        With txtWife_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Name2")
        End With
        With txtWifeAddress1
            .DataBindings.Clear()
            ' The binding holds the Address object that exists at this moment. If the plaintiff
            ' later gets a new Address object, these boxes stay on the old one until the next
            ' refresh.
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "Address1")
        End With
        With txtWifeCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "City")
        End With
        With txtWifeState
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "State")
        End With
        With mskWifeZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.Address, "Zip")
        End With
        With cboLocality
            .DataBindings.Clear()
            ' The selected LocalityID is written back as soon as the selection changes, not when
            ' the box loses focus. This relies on ValueMember having been set in LoadLocalityCombo
            ' before this runs.
            .DataBindings.Add("SelectedValue", PlaintiffInfoBO_, "Locality", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboCounty
            .DataBindings.Clear()
            ' County is bound through Text, not SelectedValue, so the object receives the shown
            ' Description and never the CountyID.
            .DataBindings.Add("Text", PlaintiffInfoBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtWifePhone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Phone")
        End With
        With txtWifePhone2
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Phone2")
        End With
        With txtWifeCellPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Cell")
        End With
        With txtWifeFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Fax")
        End With
        With txtWifeEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Email")
        End With
        With dtWifeDob
            .DataBindings.Clear()
            ' The binding is kept in a WithEvents field so its Format and Parse handlers apply. A
            ' new Binding is made on each refresh, and assigning it to the field moves the
            ' handlers to the new instance.
            dtPlaintiffDobCheckBinder = New Binding("Checked", PlaintiffInfoBO_, "BirthDateExists")
            .DataBindings.Add(dtPlaintiffDobCheckBinder)
        End With
        With mskSSN
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "SSN")
        End With
        With txtWifeMaidenName
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "MaidenName")
        End With
        With cboMedienNameResumed
            .DataBindings.Clear()
            ' Stores the ID column of the yes/no list chosen in LoadMedianNameResumedCombo.
            .DataBindings.Add("SelectedValue", PlaintiffInfoBO_, "MaidenNameResume", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtBirthAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.BirthAddress, "Address1")
        End With
        With txtBirthCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.BirthAddress, "City")
        End With
        With txtBirthState
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.BirthAddress, "State")
        End With
        With mskBirthZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_.BirthAddress, "Zip")
        End With
        With txtWifeNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffInfoBO_, "Notes")
        End With
    End Sub

    Private Sub MapEmp1Controls()
        Dim objEmp1 As ElbeZa.CIS.BO.Employer
        ' The employer object is read once here. Both it and its Address are captured by the
        ' bindings below, just as in MapPartyControls.
        objEmp1 = PlaintiffInfoBO_.Employer1
        With txtEmployer1Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1, "Name1")
        End With
        With txtEmployer1Address1
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1.Address, "Address1")
        End With
        With txtEmployer1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1.Address, "City")
        End With
        With txtEmployer1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1.Address, "State")
        End With
        With mskEmployer1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1.Address, "Zip")
        End With
        With txtEmployer1Phone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1, "Phone")
        End With
        With txtEmployer1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp1, "Fax")
        End With
    End Sub

    Private Sub MapEmp2Controls()
        Dim objEmp2 As ElbeZa.CIS.BO.Employer
        objEmp2 = PlaintiffInfoBO_.Employer2
        With txtEmployer2Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2, "Name1")
        End With
        With txtEmployer2Address1
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2.Address, "Address1")
        End With
        With txtEmployer2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2.Address, "City")
        End With
        With txtEmployer2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2.Address, "State")
        End With
        With mskEmployer2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2.Address, "Zip")
        End With
        With txtEmployer2Phone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2, "Phone")
        End With
        With txtEmployer2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", objEmp2, "Fax")
        End With
    End Sub

    ''' <summary>
    ''' Unlike the other two loaders, this one has no cache check of its own. It still runs only
    ''' once, because it is called only inside RefreshControl's first-call guard.
    ''' </summary>
    Private Sub LoadLocalityCombo()
        LocalityDT_ = moDataProvider_.GetLocalityList
        If Not LocalityDT_ Is Nothing Then
            cboLocality.DataSource = LocalityDT_
            With cboLocality
                .DisplayMember = "Description"
                .ValueMember = "LocalityID"
            End With
        End If
    End Sub

    Private Sub LoadCountyCombo()

        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList
            If Not CountyDT_ Is Nothing Then
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadMedianNameResumedCombo()
        If MaidenNameResumedDT_ Is Nothing Then
            MaidenNameResumedDT_ = moDataProvider_.GetYesNoList
            If Not MaidenNameResumedDT_ Is Nothing Then
                cboMedienNameResumed.DataSource = MaidenNameResumedDT_
                With cboMedienNameResumed
                    .DisplayMember = "Description"
                    .ValueMember = "ID"
                End With
            End If
        End If
    End Sub

    Private Sub dtPlaintiffDobCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPlaintiffDobCheckBinder.Format
        ' Format runs when BirthDateExists is pushed into Checked. The handler leaves e.Value
        ' alone, so Checked gets the flag as is. As a side effect it moves the picker's Value,
        ' because the date itself has no binding.
        If PlaintiffInfoBO_.BirthDateExists Then
            ' BirthDate is held as text, so CDate parses it with the current culture.
            dtWifeDob.Value = CDate(PlaintiffInfoBO_.BirthDate)
        Else
            ' Formatting today as a short date and parsing it back drops the time part. An
            ' unchecked picker therefore shows today's date at midnight.
            dtWifeDob.Value = CDate(DateTime.Today.ToShortDateString())
        End If
    End Sub

    Private Sub dtPlaintiffDobCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPlaintiffDobCheckBinder.Parse
        ' Parse runs when Checked is written back. Because e.Value is untouched, BirthDateExists
        ' receives the Checked state, and this handler writes the date text alongside it.
        If dtWifeDob.Checked Then
            PlaintiffInfoBO_.BirthDate = dtWifeDob.Value.ToShortDateString()
        Else
            ' An unchecked picker stores the short-date text of DateTime.MinValue, which in a US
            ' culture is 1/1/0001. That text serves as the no-date value.
            PlaintiffInfoBO_.BirthDate = DateTime.MinValue.ToShortDateString()
        End If
    End Sub

#End Region

#Region " Private Properties"

    ''' <summary>
    ''' Declared WithEvents, but no handler for its events appears in this class. It is replaced on
    ''' every MapScreenControls call.
    ''' </summary>
    Private WithEvents PlaintiffInfoBO_ As ElbeZa.CIS.BO.PlaintiffInfo
    ''' <summary>
    ''' Recreated in MapPartyControls on every refresh. Its Format and Parse events drive the birth
    ''' date handlers above.
    ''' </summary>
    Private WithEvents dtPlaintiffDobCheckBinder As System.Windows.Forms.Binding

#End Region

End Class
End Namespace
