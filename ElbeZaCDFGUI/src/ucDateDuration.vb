' Binds start and end date pickers, an include-end-date checkbox and four duration text boxes to a
' DateDuration object taken from the data provider plugin's case manager. Load resolves the
' provider once and then binds, so binding never runs without a provider. The calculate button
' validates both dates, asks the object to calculate, and then rebinds everything. The object's
' OnCalculateResult event rebinds only the result boxes.
Imports ElbeZa.CDF.BO

Public Class ucDateDuration
  Implements ICDFControl

  Private CaseManager_ As CaseManager
  Private moDataProvider_ As Data.IDataProvider

  ''' <summary>
  ''' WithEvents lets the handler below receive OnCalculateResult; reassigning this field in
  ''' MapScreenControls moves that subscription to the new object.
  ''' </summary>
  Private WithEvents DateDurationBO_ As DateDuration
  Private mbLoaded As Boolean = False
#Region " ICDFControl Implementation "
  Public Sub RefreshControl() Implements ICDFControl.RefreshControl
    MapScreenControls()
  End Sub
#End Region

#Region " Validations "

#End Region

  Private Sub ucDateDuration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' The provider is resolved only when none is set yet, and it must exist before
    ' MapScreenControls dereferences it.
    If moDataProvider_ Is Nothing Then
      moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), Data.IDataProvider)
    End If

    MapScreenControls()

    mbLoaded = True

  End Sub

#Region " Screen Binding "

  Private Sub MapScreenControls()

    ' The object is fetched again on every mapping, so the bindings follow whatever instance the
    ' case manager currently holds.
    CaseManager_ = moDataProvider_.CaseManager
    DateDurationBO_ = CaseManager_.DateDurationBO


    ' Clearing first is needed because WinForms throws when the same property is bound twice.
    dtStartDt.DataBindings.Clear()
    dtStartDt.DataBindings.Add("Value", DateDurationBO_, "StartDt", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

    dtEndDt.DataBindings.Clear()
    dtEndDt.DataBindings.Add("Value", DateDurationBO_, "EndDt", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

    ckIncludeEndDt.DataBindings.Clear()
    ckIncludeEndDt.DataBindings.Add("Checked", DateDurationBO_, "IncludeEndDate", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

    MapResultControls()

  End Sub

  ''' <summary>
  ''' Kept apart so the calculate event can refresh results without rebinding the inputs.
  ''' </summary>
  Private Sub MapResultControls()

    txtDuration.DataBindings.Clear()
    txtDuration.DataBindings.Add("Text", DateDurationBO_, "Duration", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

    txtYears.DataBindings.Clear()
    txtYears.DataBindings.Add("Text", DateDurationBO_, "DurationYears", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

    txtMonths.DataBindings.Clear()
    txtMonths.DataBindings.Add("Text", DateDurationBO_, "DurationMonths", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)

    txtDays.DataBindings.Clear()
    txtDays.DataBindings.Add("Text", DateDurationBO_, "DurationDays", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
  End Sub

#End Region

  Private Sub btnCalculateDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculateDuration.Click
    Try
      ' CDate below throws on text it cannot parse; that is caught and shown like these checks.
      If dtStartDt.Text.Trim.Length = 0 Then
        Throw New Exception("Start date can not blank.")
      End If
      If dtEndDt.Text.Trim.Length = 0 Then
        Throw New Exception("End date can not blank.")
      End If

      Dim StartDate As DateTime
      Dim EndDate As DateTime
      Dim res As Integer
      StartDate = CDate(dtStartDt.Text)
      EndDate = CDate(dtEndDt.Text)
      ' Only a positive result is rejected, so equal start and end dates pass.
      res = Date.Compare(StartDate, EndDate)

      If res > 0 Then
        Throw New Exception("Start date can not greater than End date.")
      End If

      ' The parsed dates serve only the checks above; the calculation is left to the bound object.
      DateDurationBO_.CalculateDuration()
      MapScreenControls()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub uceControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEndDt.GotFocus, dtStartDt.GotFocus
    Try

      ' Late-bound call on the sender; any failure is ignored so focus still arrives.
      sender.SelectAll()

    Catch

    End Try
  End Sub

#Region " BO Event Handlers "

  Private Sub DateDurationBO__OnCalculateResult() Handles DateDurationBO_.OnCalculateResult
    MapResultControls()
  End Sub

#End Region

End Class
