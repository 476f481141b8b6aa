''' <summary>A blank case as File > New gives it, and its default worksheet.</summary>
Public Module CaseFixture
    Public Function NewCase() As CaseManager
        Dim Manager As New CaseManager(Nothing)
        Manager.CreateNew()
        Return Manager
    End Function

    ''' <summary>
    ''' The default worksheet with the plaintiff (husband, non-custodial when the wife has the
    ''' children) and defendant gross incomes; FICA is off so net income equals gross.
    ''' </summary>
    Public Function Worksheet(ByVal Manager As CaseManager, ByVal Children As Integer, ByVal PlaintiffIncome As Integer, ByVal DefendantIncome As Integer) As SpousalWS
        Dim ws As SpousalWS = Manager.SpousalWorksheets.WorksheetsList(0)
        ws.CalcFICAFlag = False
        ws.CustodialParentIs = CustodialParentIs.Wife_is_Custodian
        ws.NumOfChildren.Amount = Children
        ws.Plaintiff.SpousalIncome.Salaries_Wages_Commissions.Amount = PlaintiffIncome
        ws.Defendant.SpousalIncome.Salaries_Wages_Commissions.Amount = DefendantIncome
        Return ws
    End Function
End Module
