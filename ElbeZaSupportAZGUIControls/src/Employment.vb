' Binds one case's employment, education, tax-return and income data to a Windows Forms control,
' and manages the note buttons beside several fields. The constructor gets a data provider plugin
' from the registrar, reads the case manager and its FinancesEmployment object, and fills the
' pay-period and tax-year lists once. RefreshControl re-reads FinancesEmployment from the case
' manager, clears and rebuilds every binding, and then updates each note button's image. Three
' date pickers bind their Checked state through Binding fields declared WithEvents, so their
' Format and Parse handlers can move dates between the pickers and the object's date strings.
Option Explicit On
Option Strict On

Public Class Employment

#Region " Desinger Code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        If moDataProvider_ Is Nothing Then
            ' The plugin is looked up by name and cast to IDataProvider. It must be registered,
            ' because the case manager is read from it right after.
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider)
        End If

        ' The constructor creates no bindings. RefreshControl must be called before the controls
        ' show any case data.
        CaseManager_ = moDataProvider_.CaseManager()
        FinancesEmployment_ = CaseManager_.FinancesEmployment
        ' The lists are filled before any binding exists, so the SelectedValue bindings made later
        ' can match stored IDs against a populated list.
        LoadPayPeriodCombo()
        LoadTaxReturnYearCombo()
    End Sub

#End Region

#Region " Public Function "

    ''' <summary>
    ''' Bindings are rebuilt before the images are set. Both read from CaseManager_, so this should
    ''' run after the case manager holds the case to show.
    ''' </summary>
    Public Sub RefreshControl()
        MapScreenControls()
        SetImages()
    End Sub

#End Region

#Region " Private Function "

    ''' <summary>
    ''' Runs only while PayPeriodDT_ is Nothing, so the list loads once. If the provider returns
    ''' Nothing, the combo gets no data source and a later call tries again. The combo shows
    ''' Description, so the bound Cur_PayPeriod holds a PayPeriodID.
    ''' </summary>
    Private Sub LoadPayPeriodCombo()
        If PayPeriodDT_ Is Nothing Then
            PayPeriodDT_ = moDataProvider_.GetPayPeriodList()
            If Not PayPeriodDT_ Is Nothing Then
                cboPayPeriod.DataSource = PayPeriodDT_
                With cboPayPeriod
                    .DisplayMember = "Description"
                    .ValueMember = "PayPeriodID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same load-once rule as the pay-period list. Here the value member is YearID, so
    ''' TaxReturnYear1 stores a YearID and not the displayed text.
    ''' </summary>
    Private Sub LoadTaxReturnYearCombo()
        If CalanderYearDT_ Is Nothing Then
            CalanderYearDT_ = moDataProvider_.GetCalYearList()
            If Not CalanderYearDT_ Is Nothing Then
                cboTaxReturnsYears.DataSource = CalanderYearDT_
                With cboTaxReturnsYears
                    .DisplayMember = "Description"
                    .ValueMember = "YearID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each Map method clears a control's bindings before adding one. DataBindings.Add throws if a
    ''' property is already bound, so this is what lets RefreshControl run again and again.
    ''' </summary>
    Private Sub MapScreenControls()
        FinancesEmployment_ = CaseManager_.FinancesEmployment

        MapEmploymentControl()
        MapOtherControl()
        MapEducationInfoControl()

        MapCurrentEmploymentControl()
        With txtNotes
            .DataBindings.Clear()
            ' With formattingEnabled False, no Format or Parse conversion is applied to the value.
            .DataBindings.Add("Text", FinancesEmployment_, "Notes", False)
        End With
    End Sub

    ''' <summary>
    ''' Also called on its own after the copy button. The address boxes bind to the nested
    ''' Cur_EmpAddress object, so they only pick up a replaced address object when this method runs
    ''' again.
    ''' </summary>
    Private Sub MapCurrentEmploymentControl()
        FinancesEmployment_ = CaseManager_.FinancesEmployment

        With txtJobTitle_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "Cur_JobTitle", False)
        End With

        With txtEmpName_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "Cur_EmployerName", False)
        End With

        With txtEmpAdd1_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Cur_EmpAddress, "Address1", False)
        End With

        With txtEmpAdd2_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Cur_EmpAddress, "Address2", False)
        End With

        With txtEmpCity_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Cur_EmpAddress, "City", False)
        End With

        With txtEmpStat_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Cur_EmpAddress, "State", False)
        End With

        With mskEmpZip_Cur
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Cur_EmpAddress, "Zip", False)
        End With
    End Sub

    ''' <summary>
    ''' Despite its name, this also binds the current job's begin-date check and the current pay
    ''' period, as well as the previous-job fields.
    ''' </summary>
    Private Sub MapEmploymentControl()
        FinancesEmployment_ = CaseManager_.FinancesEmployment
        With txtJobTitle_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "Prev_JobTitle", False)
        End With

        With txtEmpName_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "Prev_EmployerName", False)
        End With

        With txtEmpAdd1_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Prev_EmpAddress, "Address1", False)
        End With

        With txtEmpAdd2_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Prev_EmpAddress, "Address2", False)
        End With

        With txtEmpCity_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Prev_EmpAddress, "City", False)
        End With

        With txtEmpStat_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Prev_EmpAddress, "State", False)
        End With

        With mskEmpZip_Prev
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Prev_EmpAddress, "Zip", False)
        End With

        With txtNotWorkingResion
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "NotWorkingReson", False)
        End With

        With txtJobLeftReason
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "Prev_ResonForLeft", False)
        End With

        With FinancesEmployment_
            ' The salary user control receives the amount object and does its own binding.
            ucaPrevSalary.MapScreenControls(.Prev_GrossMonthlyPay)
        End With

        With dtEmpBegain_Cur
            .DataBindings.Clear()
            ' A new Binding is stored in the WithEvents field on each refresh. Assigning it moves
            ' the Format and Parse handlers from the old binding to the new one.
            dtEmpBegain_CurCheckBinder = New Binding("Checked", FinancesEmployment_, "Cur_JobBeginDate_Exists")
            .DataBindings.Add(dtEmpBegain_CurCheckBinder)
        End With

        With dtEmpBegain_Prev
            .DataBindings.Clear()
            dtEmpBegain_PrevCheckBinder = New Binding("Checked", FinancesEmployment_, "Prev_JobBeginDate_Exists")
            .DataBindings.Add(dtEmpBegain_PrevCheckBinder)
        End With

        With dtEmpEnd_Prev
            .DataBindings.Clear()
            dtEmpEnd_PrevCheckBinder = New Binding("Checked", FinancesEmployment_, "Prev_JobEndDate_Exists")
            .DataBindings.Add(dtEmpEnd_PrevCheckBinder)
        End With

        With cboPayPeriod
            .DataBindings.Clear()
            ' Binding SelectedValue means Cur_PayPeriod gets the selected row's PayPeriodID.
            .DataBindings.Add("SelectedValue", FinancesEmployment_, "Cur_PayPeriod", False)
        End With

    End Sub

    Private Sub MapOtherControl()
        FinancesEmployment_ = CaseManager_.FinancesEmployment

        With cboTaxReturnsYears
            .DataBindings.Clear()
            ' Only this binding uses OnPropertyChanged, so a new year choice is written to the
            ' object as soon as the selection changes, not when the control is validated.
            .DataBindings.Add("SelectedValue", FinancesEmployment_, "TaxReturnYear1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneTaxReturnYear2
            .DataBindings.Clear()
            ' Years two and three are typed as numbers bound to Text; they are not chosen from the
            ' year list.
            .DataBindings.Add("Text", FinancesEmployment_, "TaxReturnYear2", False)
        End With

        With uneTaxReturnYear3
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_, "TaxReturnYear3", False)
        End With

        With FinancesEmployment_
            ' Each amount object goes to its own user control, which binds it.
            ucaTaxReturn1.MapScreenControls(.TaxReturnYear1Amt)
            ucaTaxReturn2.MapScreenControls(.TaxReturnYear2Amt)
            ucaTaxReturn3.MapScreenControls(.TaxReturnYear3Amt)
            ucaYearToDateIncome.MapScreenControls(.YearToDateIncome)
        End With

    End Sub

    ''' <summary>
    ''' Binds four education blocks (high school, college, post-graduate and occupational), each
    ''' with the same four properties. The years-out editors bind to Amount on a nested
    ''' YearOfLastAttendance object and use the three-argument Add overload.
    ''' </summary>
    Private Sub MapEducationInfoControl()
        FinancesEmployment_ = CaseManager_.FinancesEmployment
        With txtName_HighSchool
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.HighSchoolBO, "Name", False)
        End With

        With txtLengthIn_HighSchool
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.HighSchoolBO, "TimeThere", False)
        End With

        With uneYearsOut_HighSchool
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.HighSchoolBO.YearOfLastAttendance, "Amount")
        End With

        With txtDegree_HighSchool
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.HighSchoolBO, "Degreeearned", False)
        End With

        With txtName_College
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.CollegeBO, "Name", False)
        End With

        With txtLengthIn__College
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.CollegeBO, "TimeThere", False)
        End With

        With uneYearsOut_College
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.CollegeBO.YearOfLastAttendance, "Amount")
        End With

        With txtDegree_College
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.CollegeBO, "Degreeearned", False)
        End With

        With txtName_Post_Graduate
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Post_GraduateBO, "Name", False)
        End With

        With txtLengthIn_Post_Graduate
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Post_GraduateBO, "TimeThere", False)
        End With

        With uneYearsOut_Post_Graduate
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Post_GraduateBO.YearOfLastAttendance, "Amount")
        End With

        With txtDegree_Post_Graduate
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.Post_GraduateBO, "Degreeearned", False)
        End With

        With txtName_Occupational
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.OccupationalBO, "Name", False)
        End With

        With txtLengthIn_Occupational
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.OccupationalBO, "TimeThere", False)
        End With

        With uneYearsOut_Occupational
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.OccupationalBO.YearOfLastAttendance, "Amount")
        End With

        With txtDegree_Occupational
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesEmployment_.OccupationalBO, "Degreeearned", False)
        End With
    End Sub

    ''' <summary>
    ''' Runs when the binding pushes Cur_JobBeginDate_Exists into the Checked state. e.Value is left
    ''' alone, so Checked follows that flag. As a side effect, the picker's Value is set to the
    ''' stored date string parsed by CDate, or to today when no date exists. For example, if the
    ''' flag is False, the picker shows today's date, unchecked.
    ''' </summary>
    Private Sub dtEmpBegain_CurCheckBinder_Format(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.ConvertEventArgs) _
                              Handles dtEmpBegain_CurCheckBinder.Format
        If (FinancesEmployment_.Cur_JobBeginDate_Exists) Then
            dtEmpBegain_Cur.Value = CDate(FinancesEmployment_.Cur_JobBeginDate)
        Else
            ' Today's short-date string parsed back gives today at midnight in the current
            ' culture.
            dtEmpBegain_Cur.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Runs when Checked is written back. Before the flag is set, the date string is updated: the
    ''' picker's date if it is checked, or Date.MinValue's short string if not (for example,
    ''' 1/1/0001 under an en-US culture).
    ''' </summary>
    Private Sub dtEmpBegain_CurCheckBinder_Parse(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.ConvertEventArgs) _
                                 Handles dtEmpBegain_CurCheckBinder.Parse
        If dtEmpBegain_Cur.Checked Then
            FinancesEmployment_.Cur_JobBeginDate = dtEmpBegain_Cur.Value.ToShortDateString
        Else
            FinancesEmployment_.Cur_JobBeginDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the current begin-date Format handler, using the previous job's begin-date flag and
    ''' string.
    ''' </summary>
    Private Sub dtEmpBegain_PrevCheckBinder_Format(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.ConvertEventArgs) _
                             Handles dtEmpBegain_PrevCheckBinder.Format
        If (FinancesEmployment_.Prev_JobBeginDate_Exists) Then
            dtEmpBegain_Prev.Value = CDate(FinancesEmployment_.Prev_JobBeginDate)
        Else
            dtEmpBegain_Prev.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the current begin-date Parse handler: a checked picker stores its date, and an
    ''' unchecked one stores Date.MinValue's short string.
    ''' </summary>
    Private Sub dtEmpBegain_PrevCheckBinder_Parse(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.ConvertEventArgs) _
                                Handles dtEmpBegain_PrevCheckBinder.Parse
        If dtEmpBegain_Prev.Checked Then
            FinancesEmployment_.Prev_JobBeginDate = dtEmpBegain_Prev.Value.ToShortDateString
        Else
            FinancesEmployment_.Prev_JobBeginDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the begin-date Format handlers, using the previous job's end-date flag and string.
    ''' </summary>
    Private Sub dtEmpEnd_PrevCheckBinder_Format(ByVal sender As Object, _
                     ByVal e As System.Windows.Forms.ConvertEventArgs) _
                     Handles dtEmpEnd_PrevCheckBinder.Format
        If FinancesEmployment_.Prev_JobEndDate_Exists Then
            dtEmpEnd_Prev.Value = CDate(FinancesEmployment_.Prev_JobEndDate)
        Else
            dtEmpEnd_Prev.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the begin-date Parse handlers for the previous job's end date.
    ''' </summary>
    Private Sub dtEmpEnd_PrevCheckBinder_Parse(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.ConvertEventArgs) _
                     Handles dtEmpEnd_PrevCheckBinder.Parse
        If (dtEmpEnd_Prev.Checked) Then
            FinancesEmployment_.Prev_JobEndDate = dtEmpEnd_Prev.Value.ToShortDateString
        Else
            FinancesEmployment_.Prev_JobEndDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Covers the same eleven buttons as OnButtonClick's Handles clause. A button added to one list
    ''' but not the other would either show a stale image or never open its note.
    ''' </summary>
    Private Sub SetImages()
        RefreshButtonImage(CurEmpBeganDt_EN)
        RefreshButtonImage(PayPeriodCur_EN)
        RefreshButtonImage(NotWokringResion_EN)
        RefreshButtonImage(EmpBegainPrev_EN)
        RefreshButtonImage(EmpEndPrev_EN)
        RefreshButtonImage(JobLeftReason_EN)
        RefreshButtonImage(PrevSalary_EN)
        RefreshButtonImage(TaxReturn1_EN)
        RefreshButtonImage(TaxReturn2_EN)
        RefreshButtonImage(TaxReturn3_EN)
        RefreshButtonImage(YearToDateIncome_EN)
    End Sub

#Region "Note Button"
    Private Sub OnButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles NotWokringResion_EN.Click, PayPeriodCur_EN.Click, CurEmpBeganDt_EN.Click, EmpBegainPrev_EN.Click, EmpEndPrev_EN.Click, JobLeftReason_EN.Click, PrevSalary_EN.Click, TaxReturn1_EN.Click, TaxReturn2_EN.Click, TaxReturn3_EN.Click, YearToDateIncome_EN.Click
        ' DirectCast is valid because every event in the Handles clause is a button's Click.
        Dim btn As Button = DirectCast(sender, Button)
        AddEditEndNote(btn.Name.ToString(), btn)
    End Sub

    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Try
            ' The note key is the button name with underscores turned into dots; for example,
            ' TaxReturn1_EN becomes TaxReturn1.EN. RefreshButtonImage uses the same rule, so the
            ' editor and the image lookup use the same key.
            Dim sKeyName As String = Name.Replace("_", ".")
            ' Using disposes the dialog after ShowDialog returns, because a form shown modally is
            ' not disposed when it closes.
            Using frmENEdit As New frmEndNote
                With frmENEdit
                    .init(sKeyName)
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' The image is refreshed only on OK; cancelling leaves it as it was.
                        RefreshButtonImage(btn)
                    End If
                End With
            End Using
        Catch eOP As Exception
            ' Any exception from init or the dialog is shown in a message box and not passed to
            ' the caller.
            MessageBox.Show(eOP.Message, "Invalid", Windows.Forms.MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim sKeyName As String = btn.Name.Replace("_", ".")
        ' The note is trimmed first, so a note of only whitespace counts as empty and gets the
        ' new-note image.
        If (CaseManager_.EndNotes.GetNote(sKeyName).Trim().Length > 0) Then
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub
#End Region


#End Region

#Region " Private Member Variables "

    Private CaseManager_ As ElbeZa.SupportAZ.BO.CaseManager
    Private moDataProvider_ As ElbeZa.SupportAZ.Data.IDataProvider
    Private WithEvents FinancesEmployment_ As ElbeZa.SupportAZ.BO.FinancesEmployment
    ''' <summary>
    ''' These cached tables double as the load-once flags checked in the two Load methods.
    ''' </summary>
    Private PayPeriodDT_ As System.Data.DataTable
    Private CalanderYearDT_ As System.Data.DataTable
    ''' <summary>
    ''' WithEvents lets the Handles clauses above attach to whichever Binding instance
    ''' MapEmploymentControl last assigned.
    ''' </summary>
    Private WithEvents dtEmpBegain_CurCheckBinder As Binding
    Private WithEvents dtEmpBegain_PrevCheckBinder As Binding
    Private WithEvents dtEmpEnd_PrevCheckBinder As Binding

#End Region

    ''' <summary>
    ''' After the business object copies its employment info, only the current-employment fields are
    ''' rebound; the other sections keep their existing bindings.
    ''' </summary>
    Private Sub btnCopyCurrEmp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyCurrEmp.Click
        FinancesEmployment_.CopyEmpInfo()
        MapCurrentEmploymentControl()
    End Sub

End Class
