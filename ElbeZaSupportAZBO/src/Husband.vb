''' <summary>
''' Keeps the wife's overnight count equal to the case total minus the husband's, recomputed each
''' time the husband's count changes through the Party hook.
''' </summary>
Public Class Husband
    Inherits Party

    Friend Sub New(ByVal Manager As BO.CaseManager, ByVal WorksheetBO As Worksheet)
        MyBase.New(Manager, WorksheetBO)
    End Sub

    Friend Overrides Sub OnNumOverNightChanged()
        ' Wife gets the remainder, e.g. total 365, husband 100 gives 265.
        Me.WorksheetBO_.Wife.NumOfOverNights = Me.WorksheetBO_.BasicInfo.NumOfOverNights_Total - MyBase.NumOfOverNights
    End Sub

End Class
