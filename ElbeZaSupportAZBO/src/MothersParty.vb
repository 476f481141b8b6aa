' Mother's side of a party: when her overnight count changes, it notifies BasicInfo under
' "numberofovernights" and recomputes the other party's FICA deduction.
Imports ElbeZa.SupportAZ.CSDataTranslator
Public Class MothersParty
    Inherits Party

    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        MyBase.New(Manager, WorksheetBO)
    End Sub

    Friend Overrides Sub OnNumOverNightChanged()
        WorksheetBO_.BasicInfo.BP_OnMomPropertyChanged("numberofovernights")

        ' make sure dad's FICA is calculate
        WorksheetBO_.DadsParty.Deduction.CalculateFICA()
    End Sub

End Class
