' Supplies the custodial side of a main party. Withholding is recalculated through the custodial
' calculation, and a False result asks the user to refresh. Changing this party's overnights sets
' the non-custodial party's count to the case total minus this party's count.
Imports ElbeZa.CIS.Common.Utility.PublicClasses
Imports ElbeZa.CIS.Common.Utility.Enumerations

Friend Class Custodial
    Inherits MainParty

#Region "Constructors"
    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        MyBase.New(Manager, WorksheetBO)
    End Sub
#End Region

#Region "Methods"
    Friend Overrides Sub RecalculateWitholding(ByVal NumOfChildren As Integer)
        Dim ReturnValue As Boolean = CalculateWitholdingAsCustodial(NumOfChildren)
        If ReturnValue = False Then RaiseUserNeedRefreshEvent()
    End Sub
#End Region

#Region "Events"
    Friend Overrides Sub OnNumOverNightChanged()
        ' Example: a case total of 365 with 200 here gives the non-custodial party 165.
        WorksheetBO_.NonCustodial.NumOfOverNights.Amount = WorksheetBO_.CaseInfo.NumOfOverNights_Total.GetAmount - NumOfOverNights.GetAmount
    End Sub

    Friend Overrides ReadOnly Property GetActualWitholdingAllowence() As Integer
        Get
            Return GetActualWitholdingAsCustodial(WorksheetBO_.CustNonCustGrp.NumOfChildren.GetAmount)
        End Get
    End Property
#End Region

End Class
