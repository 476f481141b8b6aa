''' <summary>
''' Asks the user for a From and To statement date, picked from the analyzer's unique statement
''' dates. OK checks that both are present, parse as dates and run in order, then stores them and
''' closes the form. The caller reads ShowReport, FromDate and ToDate after the form closes.
''' </summary>
Public Class frmAnalysisDuration
  Inherits System.Windows.Forms.Form

#Region " Constructors "
  Public Sub New(ByVal LifeStyleAnalyzerBO As ElbeZa.CDF.BO.LifeStyleAnalyzer)

    MyBase.new()

    'This call is required by the Windows Form Designer.
    Me.InitializeComponent()

    LifeStyleAnalyzerBO_ = LifeStyleAnalyzerBO
    
  End Sub

#End Region

#Region " Class Level Variables"

  Private LifeStyleAnalyzerBO_ As ElbeZa.CDF.BO.LifeStyleAnalyzer = Nothing
  ''' <summary>
  ''' This becomes True only after OK passes validation; closing any other way leaves it False and
  ''' both dates at the Date default.
  ''' </summary>
  Private ShowReport_ As Boolean = False
  Private FromDate_, ToDate_ As Date
#End Region

#Region "Form Event Handlers"

  Private Sub frmAnalysisDuration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadCategoryCombo()
  End Sub
#End Region

#Region "Properties"
  Public ReadOnly Property ShowReport() As Boolean
    Get
      Return ShowReport_
    End Get
  End Property

  Public ReadOnly Property FromDate() As DateTime
    Get
      Return FromDate_
    End Get
  End Property

  Public ReadOnly Property ToDate() As DateTime
    Get
      Return ToDate_
    End Get
  End Property

#End Region

#Region "Event Handlers"

  Private Sub LoadCategoryCombo()
    With cboFromDate
      ' Both combos list the analyzer's unique statement dates, using the date column for both the
      ' shown text and the value.
      .DataSource = LifeStyleAnalyzerBO_.GetUniqueStatementDates
      .DisplayMember = "StatementDate"
      .ValueMember = "StatementDate"
    End With

    Dim DV As DataView
    DV = LifeStyleAnalyzerBO_.GetUniqueStatementDates
    ' To preselects the last row's date when any dates exist; From keeps the combo's default
    ' selection, and with no dates the To combo is left unbound.
    If DV.Count > 0 Then
      Dim iMaxCount As Integer
      Dim dtMaxDate As Date
      iMaxCount = DV.Count - 1
      dtMaxDate = CDate(DV.Item(iMaxCount).Item("StatementDate"))
      With cboToDate
        .DataSource = LifeStyleAnalyzerBO_.GetUniqueStatementDates
        .DisplayMember = "StatementDate"
        .ValueMember = "StatementDate"
        .SelectedValue = dtMaxDate
      End With
    End If


  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Try
      Dim iCpmpare As Integer
      Dim dtFromDate, dtToDate As Date
      ' Validation failures are thrown and then reported by the Catch below, which keeps the form
      ' open for correction.
      If cboFromDate.Text.Trim.Length = 0 Then Throw New Exception("From date can not blank.")
      If cboToDate.Text.Trim.Length = 0 Then Throw New Exception("To date can not blank.")

      ' The dates are read from the combo text, so typed text is accepted too; text that CDate
      ' cannot parse raises an exception shown in the same message box.
      dtFromDate = CDate(cboFromDate.Text)
      dtToDate = CDate(cboToDate.Text)

      iCpmpare = DateTime.Compare(dtFromDate, dtToDate)
      ' Compare is positive only when From is later than To, so equal dates are accepted as a
      ' single-date range.
      If iCpmpare > 0 Then Throw New Exception("From date can not greater than To date.")

      FromDate_ = dtFromDate
      ToDate_ = dtToDate
      ShowReport_ = True
      Me.Close()

    Catch ex As Exception
      System.Windows.Forms.MessageBox.Show(ex.Message, "Invalid", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

#End Region

 
End Class
