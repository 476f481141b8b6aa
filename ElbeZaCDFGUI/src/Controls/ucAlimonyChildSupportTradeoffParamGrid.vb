' A Windows Forms user control for editing the alimony and child support tradeoff parameters kept
' on the case manager's AlimonyChildTradeoffBO. The constructor gets the data provider from the
' registrar and fills the step-count and pay-frequency combos. RefreshControl then binds every
' editor to that business object through one BindingSource, pushing each change as soon as a
' property changes. The fixed-child-support checkbox swaps the single alimony amount for a from/to
' range. The auto-calculate button fills in child support from the alimony entered, and
' AlimonyData and ChildSupportData read the current values back as UserCase objects.
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.Enum.CDFEnum
Imports System.Data
Imports ElbeZa.CDF.BO.AliCSTradeoffReport
Namespace Controls
Public Class ucAlimonyChildSupportTradeoffParamGrid
    Implements ICDFControl


    ''' <summary>
    ''' Used both as the column name in GetCaseNumList and as the combo's ValueMember, so the two
    ''' always agree.
    ''' </summary>
    Private Const CaseNumID As String = "ID"

    ''' <summary>
    ''' Set once in the constructor; every member reads the business objects through it.
    ''' </summary>
    Private moDataProvider_ As Data.IDataProvider
    ''' <summary>
    ''' Created lazily in MapScreenControls and shared by all bindings. RefreshControl must run
    ''' before the auto-calc button is used, because that handler calls ResetBindings on it.
    ''' </summary>
    Private WithEvents AliCSTradeoffControlParamDataBinder_ As BindingSource

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
        ' Both combos are filled before any binding, so the bound SelectedValue finds matching
        ' ValueMember entries.
        LoadCaseNumCombo()
        LoadPayFrequencyCombo()
        ' Puts the range panel in the same spot as the single amount editor, so SetAliControls
        ' swaps one for the other in place.
        pnlAliAmtRange.Top = uceAliAmt.Top - 3
        ' Wired by hand because the handler has no Handles clause.
        AddHandler btnAutoCalcCS.Click, AddressOf btnAutoCalcCS_Click
    End Sub

    ''' <summary>
    ''' Builds a new UserCase on each get from the business object's current values. The paying
    ''' party is fixed whatever the screen shows.
    ''' </summary>
    Public ReadOnly Property ChildSupportData() As UserCase
        Get
            Dim tmpChildData As New UserCase
            'Populate Child Support Info
            With moDataProvider_.CaseManager().AlimonyChildTradeoffBO()
                tmpChildData.PayingParty = PartyType.NONEJERSEY 'Set party to No. NJ 
                tmpChildData.Frequency = .ChildSupportPayFrequencyID
                tmpChildData.Value = .ChildSupportAmt
            End With
            Return tmpChildData
        End Get
    End Property

    Public ReadOnly Property AlimonyData() As UserCase
        Get
            Dim tmpAlimonyData As New UserCase
            'Populate Alimony Info
            With moDataProvider_.CaseManager().AlimonyChildTradeoffBO()
                tmpAlimonyData.PayingParty = PartyType.NONEJERSEY
                tmpAlimonyData.Frequency = .AlimonyPayFrequencyID
                tmpAlimonyData.Value = .AlimonyAmt
            End With
            Return tmpAlimonyData
        End Get
    End Property

    Private Sub LoadCaseNumCombo()
        With cboAnalysisSteps
            .DataSource = GetCaseNumList()
            .DisplayMember = "Description"
            .ValueMember = CaseNumID
        End With
    End Sub


    ''' <summary>
    ''' Gives ten rows, 5, 10, ... 50, and each row holds the same number in ID and Description.
    ''' </summary>
    Private Function GetCaseNumList() As DataTable
        Dim nDT As New DataTable
        With nDT
            .Columns.Add(CaseNumID, Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With
        'Load num of Case combos
        Dim nDR As DataRow
        For ndx As Integer = 5 To 50 Step 5
            nDR = nDT.NewRow
            nDR(CaseNumID) = ndx
            nDR("Description") = ndx
            nDT.Rows.Add(nDR)
        Next
        Return nDT
    End Function

    ''' <summary>
    ''' Both frequency combos show the same list keyed by PFID, which is the value stored in the
    ''' business object's frequency IDs.
    ''' </summary>
    Private Sub LoadPayFrequencyCombo()
        With cboCSPayFrequency
            .DataSource = moDataProvider_.GetPaymentFrequencyList
            .DisplayMember = "Description"
            .ValueMember = "PFID"
        End With
        With cboAliPayFrequency
            .DataSource = moDataProvider_.GetPaymentFrequencyList
            .DisplayMember = "Description"
            .ValueMember = "PFID"
        End With
    End Sub

    ''' <summary>
    ''' True shows the from/to range panel and hides the single alimony amount and its label; false
    ''' does the reverse.
    ''' </summary>
    Private Sub SetAliControls(ByVal FixedCS As Boolean)
        pnlAliAmtRange.Visible = FixedCS
        llbAliValue.Visible = Not (FixedCS)
        uceAliAmt.Visible = Not (FixedCS)
    End Sub

#Region "Spousal Support Section"
    Private Sub MapScreenControls()
        ' Which BO/SubCollection
        If AliCSTradeoffControlParamDataBinder_ Is Nothing Then AliCSTradeoffControlParamDataBinder_ = New BindingSource

        ' Set data source in bindingsource
        AliCSTradeoffControlParamDataBinder_.DataSource = moDataProvider_.CaseManager().AlimonyChildTradeoffBO
        ' Sets visibility from the stored flag, because binding the checkbox may not raise
        ' CheckedChanged when the value is already the same.
        SetAliControls(moDataProvider_.CaseManager().AlimonyChildTradeoffBO.FixedChildSupportFlag)
        With cboAnalysisSteps
            ' Each editor clears its bindings before adding one. Without this, a repeated
            ' RefreshControl would bind the same property twice, which Windows Forms rejects.
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", AliCSTradeoffControlParamDataBinder_, "AnalysisSteps", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkFixedCS_
            .DataBindings.Clear()
            .DataBindings.Add("Checked", AliCSTradeoffControlParamDataBinder_, "FixedChildSupportFlag", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboCSPayFrequency
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", AliCSTradeoffControlParamDataBinder_, "ChildSupportPayFrequencyID", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceCSAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", AliCSTradeoffControlParamDataBinder_, "ChildSupportAmt", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboAliPayFrequency
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", AliCSTradeoffControlParamDataBinder_, "AlimonyPayFrequencyID", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceAliAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", AliCSTradeoffControlParamDataBinder_, "AlimonyAmt", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAliFromAmt_
            .DataBindings.Clear()
            .DataBindings.Add("Value", AliCSTradeoffControlParamDataBinder_, "AlimonyFromAmt", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAliToAmt_
            .DataBindings.Clear()
            .DataBindings.Add("Value", AliCSTradeoffControlParamDataBinder_, "AlimonyToAmt", _
                False, DataSourceUpdateMode.OnPropertyChanged)
        End With


    End Sub
#End Region

#Region "ICDFControl Functions"
    ''' <summary>
    ''' Reload DataBinding
    ''' </summary>
    ''' <remarks>Reload current control - refresh</remarks>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        ' The auto-calculate button is offered only when the default sync setting is not NONE.
        btnAutoCalcCS.Visible = (moDataProvider_.CaseManager().DefaultSettingsBO.DefaultSyncCIS <> SyncCISType.NONE)
        MapScreenControls()
    End Sub
#End Region

    ''' <summary>
    ''' Puts NJ's yearly child support for the alimony entered into ChildSupportAmt; data item 45
    ''' (which the calculator overwrites) is put back as it was.
    ''' </summary>
    Private Sub btnAutoCalcCS_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Warn As String = ""
        ' Can return no rows, and then nothing is saved or restored.
        Dim Item45() As DataRow = moDataProvider_.CaseManager.DataItemsObject.DataTable.Select("DataItemID = " & CInt(DataItems.DataItem.AlimonyPaidPriorMarriage))
        Dim Saved() As Object = Nothing
        ' Keeps the case's dirty state so a failed calculation leaves it as it was; a successful
        ' one forces it to True.
        Dim Dirty As Boolean = moDataProvider_.CaseManager.IsDirty
        Try
            ' Commits any pending edit in the focused editor to the business object before
            ' AlimonyAmt is read.
            Me.Validate()
            If Item45.Length > 0 Then Saved = New Object() {Item45(0)("PayorValue"), Item45(0)("ReceiverValue")}
            With moDataProvider_.CaseManager().AlimonyChildTradeoffBO()
                ' Uses the alimony frequency and amount as seen by the payor. Any warning text
                ' comes back in Warn.
                .ChildSupportAmt = moDataProvider_.CaseManager.ChildSupportCalculatorBO.GetChildSupportAmount(.AlimonyPayFrequencyID, .AlimonyAmt, PartyType.Payor, Warn)
                ' The calculator's result is stored as a yearly amount, so the frequency is set to
                ' match.
                .ChildSupportPayFrequencyID = PaymentFrequency.Yearly
            End With
            Dirty = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs in Finally, so the data item's payor and receiver values come back even when
            ' the calculation throws.
            If Saved IsNot Nothing Then
                Item45(0)("PayorValue") = Saved(0)
                Item45(0)("ReceiverValue") = Saved(1)
            End If
            moDataProvider_.CaseManager.MarkDirty = Dirty
        End Try
        ' The business object was changed directly rather than through the controls, so the bound
        ' editors must be refreshed.
        AliCSTradeoffControlParamDataBinder_.ResetBindings(False)
        ' Shown only when the calculator set non-empty warning text, and after the screen is
        ' refreshed.
        If Warn.Length > 0 Then MessageBox.Show(Warn, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub chkFixedCS__CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFixedCS_.CheckedChanged
        SetAliControls(chkFixedCS_.Checked)
    End Sub

    ' select field on got focus
    Private Sub uceControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles uceCSAmt.GotFocus, uceAliAmt.GotFocus, uceAliToAmt_.GotFocus, uceAliFromAmt_.GotFocus
        Try
            ' The call is late-bound on sender, and any exception is swallowed, so a sender
            ' without SelectAll is simply ignored.
            sender.SelectAll()
        Catch nErr As Exception
        End Try
    End Sub

End Class
End Namespace
