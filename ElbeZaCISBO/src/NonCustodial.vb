''' <summary>
''' Specializes the shared parent logic for the noncustodial side: withholding recalculation and the
''' actual allowance come from the base class's noncustodial helpers, and a change to this party's
''' overnights rewrites the custodial party's count.
''' </summary>
Friend Class NonCustodial
Inherits MainParty
    '********************************************************************
    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        MyBase.New(Manager, WorksheetBO)
    End Sub
    '********************************************************************
    Friend Overrides Sub RecalculateWitholding(ByVal NumOfChildren As Integer)
        Dim RefreshUserInterface As Boolean

        'Use base class' method
        RefreshUserInterface = CalculateWitholdingAsNonCustodial()
        ' The refresh event is raised only when the helper returns False.
        If Not RefreshUserInterface Then RaiseUserNeedRefreshEvent()
    End Sub
    '***********************************************************************
    Friend Overrides ReadOnly Property GetActualWitholdingAllowence() As Integer
        Get
            Return GetActualWitholdingAsNonCustodial()
        End Get
    End Property
    '----------------------------------------------------------------
    'Respond to the overnight changes
    Friend Overrides Sub OnNumOverNightChanged()
        ' Keeps the two overnight counts summing to the case total. For example, a total of 365
        ' with 100 here gives the custodial party 265.
        WorksheetBO_.Custodial.NumOfOverNights.Amount = WorksheetBO_.CaseInfo.NumOfOverNights_Total.GetAmount - NumOfOverNights.GetAmount
    End Sub

End Class
