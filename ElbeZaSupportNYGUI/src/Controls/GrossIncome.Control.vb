Imports ElbeZa.SupportNY.BO

Namespace Controls

    ''' <summary>
    ''' The constructor and refresh of the Gross Income page: its three lists sit in their panels,
    ''' the pick lists are loaded once and every field is bound to the current case on each refresh.
    ''' </summary>
    Partial Public Class GrossIncome

        Public Sub New()
            InitializeComponent()
            moDataProvider_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), ElbeZa.SupportNY.Data.IDataProvider)
            SalaryOrWagesCtrl_ = New ucSalaryOrWages(CaseManager_)
            DependentsClaimedCtrl_ = New ucDependentsClaimed(CaseManager_)
            OtherEmployedMemberCtrl_ = New ucOtherEmployedMember(CaseManager_)
            For Each Pair As KeyValuePair(Of Panel, Control) In New KeyValuePair(Of Panel, Control)() { _
                    New KeyValuePair(Of Panel, Control)(pnlSalaryOrWages, SalaryOrWagesCtrl_), _
                    New KeyValuePair(Of Panel, Control)(pnlDependents, DependentsClaimedCtrl_), _
                    New KeyValuePair(Of Panel, Control)(pnlOtherEmployedMember, OtherEmployedMemberCtrl_)}
                Pair.Value.Dock = DockStyle.Fill
                Pair.Key.Controls.Add(Pair.Value)
                Pair.Value.BringToFront()
            Next
            LoadPayPeriodList()
            LoadTaxApplicationList(cboDivAndInterests)
            LoadTaxApplicationList(cboAwardsAndGifts)
            LoadYesNoNAList()
        End Sub

        Public Sub RefreshControl()
            CaseManager_ = moDataProvider_.CaseManager
            IncomeBO_ = CaseManager_.FinancesIncome
            SalaryOrWagesBO_ = IncomeBO_.SalaryOrWage
            SalaryOrWagesCtrl_.RefreshControl()
            DependentsClaimedCtrl_.RefreshControl()
            OtherEmployedMemberCtrl_.RefreshControl()
            MapIncomeCtrls()
            SetImages()
        End Sub

    End Class

End Namespace
