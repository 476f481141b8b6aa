' Binds a Windows Forms user control to the current case's defendant record, so its text boxes,
' masked fields, combos and date picker edit that record directly. RefreshControl is the entry
' point. On its first call it gets the data provider from the registrar and fills the lookup
' combos. Every call then rebinds all controls to whatever DefendantInfoBO the case manager holds
' now, including its address, birth address and two employer objects. For the date of birth only
' the picker's checked state is bound, and the Format and Parse handlers copy the date itself.
Imports System
Imports System.Data

Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports ElbeZa.Registrar

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors


Namespace Controls
    Public Class ucDefendantInfo
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

        ''' <summary>
        ''' Stays Nothing until the first RefreshControl; that null test is what limits the provider
        ''' lookup and combo loading to one time.
        ''' </summary>
        Private moDataProvider_ As IDataProvider

        Private CaseManager_ As CaseManager


        Private LocalityDT_ As DataTable

        Private CountyDT_ As DataTable

        ''' <summary>
        ''' The defendant record being edited, replaced from the case manager on every refresh; all
        ''' bindings and both date handlers read this field, so it must be set before they run.
        ''' </summary>
        Private WithEvents DefendantInfoBO_ As DefendantInfo

        ''' <summary>
        ''' Cached lookup table; like the county table, it is loaded once and reused on later
        ''' refreshes.
        ''' </summary>
        Private MaidenNameResumedDT_ As DataTable

        Public Sub RefreshControl() Implements ICISControl.RefreshControl

            If (moDataProvider_ Is Nothing) Then
                ' The provider is resolved by plugin name at run time and stored through the
                ' IDataProvider interface.
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
                ' The combos are filled before MapScreenControls runs, so the SelectedValue
                ' bindings it adds already have DisplayMember and ValueMember in place.
                LoadLocalityCombo()
                LoadCountyCombo()
                LoadMedianNameResumedCombo()
            End If

            ' Runs on every refresh, so the screen follows a case change without reloading the
            ' lookup lists.
            MapScreenControls()
        End Sub

        Private Sub MapScreenControls()

            ' The case manager is read again each time rather than cached once, so a refresh picks
            ' up whichever defendant record it currently exposes.
            CaseManager_ = moDataProvider_.CaseManager

            DefendantInfoBO_ = CaseManager_.DefendantInfoBO

            MapPartyControls()

            MapEmp1Controls()

            MapEmp2Controls()

        End Sub

        Private Sub LoadLocalityCombo()

            LocalityDT_ = moDataProvider_.GetLocalityList

            ' If the provider returns Nothing, the combo keeps no data source, but
            ' MapPartyControls still binds its SelectedValue.
            If Not LocalityDT_ Is Nothing Then
                cboLocality.DataSource = LocalityDT_
                With cboLocality
                    .DisplayMember = "Description"
                    .ValueMember = "LocalityID"
                End With
            End If

        End Sub

        Private Sub LoadMedianNameResumedCombo()

            If (MaidenNameResumedDT_ Is Nothing) Then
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

        Private Sub LoadCountyCombo()

            If (CountyDT_ Is Nothing) Then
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

        Private Sub MapPartyControls()

            With txtHusband_FirstName
                ' Clearing first is required because adding a second binding for the same control
                ' property throws, and these methods run on every refresh.
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Name1")
            End With

            With txtHusband_MiddleName
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "MiddleInitial")
            End With

            With txtHusband_LastName
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Name2")
            End With

            With txtHusbandAddress1
                .DataBindings.Clear()
                ' The Address object is captured when the binding is made, so if the record later
                ' swaps in a new Address, these controls stay on the old one until the next
                ' refresh.
                .DataBindings.Add("Text", DefendantInfoBO_.Address, "Address1")
            End With

            With txtHusbandCity
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.Address, "City")
            End With

            With txtHusbandState
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.Address, "State")
            End With

            With mskHusbandZip
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.Address, "Zip")
            End With

            With cboLocality
                .DataBindings.Clear()
                ' SelectedValue carries the LocalityID column, and OnPropertyChanged writes it to
                ' the record as soon as the selection changes rather than on validation.
                .DataBindings.Add("SelectedValue", DefendantInfoBO_, "Locality", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With cboCounty
                .DataBindings.Clear()
                ' Binding Text rather than SelectedValue means County receives the displayed
                ' Description, not the CountyID.
                .DataBindings.Add("Text", DefendantInfoBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtHusbandPhone1
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Phone")
            End With

            With txtHusbandPhone2
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Phone2")
            End With

            With txtHusbandCellPhone
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Cell")
            End With

            With txtHusbandFax
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Fax")
            End With

            With txtHusbandEmail
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Email")
            End With

            With dtHusbandDob
                .DataBindings.Clear()
                ' Only the checked state is bound. Keeping the Binding in a WithEvents field lets
                ' its Format and Parse handlers move the actual date.
                dtHusbandDobCheckBinder = New Binding("Checked", DefendantInfoBO_, "BirthDateExists")
                .DataBindings.Add(dtHusbandDobCheckBinder)
            End With

            With mskSSN
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "SSN")
            End With

            With txtHusbandMaidenName
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "MaidenName")
            End With

            With cboMedienNameResumed
                .DataBindings.Clear()
                ' Stores the ID column of the yes/no list in MaidenNameResume.
                .DataBindings.Add("SelectedValue", DefendantInfoBO_, "MaidenNameResume", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtBirthAdd1
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.BirthAddress, "Address1")
            End With
            With txtBirthCity
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.BirthAddress, "City")
            End With
            With txtBirthState
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.BirthAddress, "State")
            End With
            With mskBirthZip
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_.BirthAddress, "Zip")
            End With

            With txtHusbandNotes
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Notes")
            End With

        End Sub

        Private Sub MapEmp1Controls()

            ' Employer1 and its Address must be non-null here, or reading Emp1_.Address throws
            ' before any binding is made.
            Dim Emp1_ As Employer = DefendantInfoBO_.Employer1

            ' Employer 1
            With txtEmployer1Name
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_, "Name1")
            End With

            With txtEmployer1Address1
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_.Address, "Address1")
            End With

            With txtEmployer1City
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_.Address, "City")
            End With

            With txtEmployer1State
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_.Address, "State")
            End With

            With mskEmployer1Zip
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_.Address, "Zip")
            End With

            With cboLocality
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", DefendantInfoBO_, "Locality", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtEmployer1Phone1
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_, "Phone")
            End With

            With txtEmployer1Fax
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp1_, "Fax")
            End With

        End Sub

        Private Sub MapEmp2Controls()

            ' Employer2 and its Address must be non-null here, just as for Employer1.
            Dim Emp2_ As Employer = DefendantInfoBO_.Employer2

            ' Employer 2
            With txtEmployer2Name
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_, "Name1")
            End With

            With txtEmployer2Address1
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_.Address, "Address1")
            End With

            With txtEmployer2City
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_.Address, "City")
            End With

            With txtEmployer2State
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_.Address, "State")
            End With

            With mskEmployer2Zip
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_.Address, "Zip")
            End With

            With txtEmployer2Phone1
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_, "Phone")
            End With

            With txtEmployer2Fax
                .DataBindings.Clear()
                .DataBindings.Add("Text", Emp2_, "Fax")
            End With

        End Sub

        ''' <summary>
        ''' Format fires when the record's value is pushed into the control. The handler leaves
        ''' e.Value alone, so the checked state binds normally and the date is set as a side effect.
        ''' </summary>
        Private Sub dtHusbandDobCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtHusbandDobCheckBinder.Format
            If DefendantInfoBO_.BirthDateExists Then
                dtHusbandDob.Value = DefendantInfoBO_.BirthDate
            Else
                ' With no stored birth date, the picker shows today, so checking the box starts
                ' from today's date.
                dtHusbandDob.Value = DateTime.Today.ToShortDateString
            End If
        End Sub

        ''' <summary>
        ''' Parse fires when the checked state is written back to the record, so BirthDate is
        ''' updated in the same step as BirthDateExists.
        ''' </summary>
        Private Sub dtHusbandDobCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtHusbandDobCheckBinder.Parse
            If dtHusbandDob.Checked Then
                DefendantInfoBO_.BirthDate = dtHusbandDob.Value.ToShortDateString
            Else
                ' Unchecking stores DateTime.MinValue as a short date string in the current
                ' culture, for example 1/1/0001 under en-US, rather than the picker's shown date.
                DefendantInfoBO_.BirthDate = DateTime.MinValue.ToShortDateString
            End If

        End Sub

        ''' <summary>
        ''' Being WithEvents, each new Binding assigned in MapPartyControls detaches the handlers
        ''' from the previous one and attaches them to the new one.
        ''' </summary>
        Private WithEvents dtHusbandDobCheckBinder As System.Windows.Forms.Binding

    End Class
End Namespace
