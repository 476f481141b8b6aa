''' <summary>
''' Reader for the 2000 file format. Load calls the inherited section loaders one after another in a
''' fixed order, starting with the main and party nodes and ending with the miscellaneous texts,
''' numbers and dates.
''' </summary>
Public Class Ver2000 : Inherits BaseEzSuppAZFile

    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub

    Friend Overrides Sub Load()
        LoadMainNode()
        LoadGINode()
        LoadWifeNode()
        LoadHusbandNode()
        LoadChildrenNode()
        LoadCourtNode()

        ' The same loader fills two attorney objects, told apart only by the node name passed in;
        ' the three misc parties are handled the same way below.
        LoadAINode(CaseManager_.AttorneyInfoBO, "AI")
        LoadAINode(CaseManager_.OtherAttorneyBO, "OtherAttInfo")
        LoadTimerData()

        LoadFinanceGeneralInfoNode()
        LoadFinanceEmploymentNode()
        LoadFinancesIncomeNode()
        LoadFinanceChildrenExpensesNode()
        LoadFinanceExpensesNode()
        LoadAssetDebtNode()


        LoadWorksheets()
        LoadEndNotesNode()

        LoadDocuments()
        LoadMiscParty("MiscParty1", CaseManager_.MiscParty1)
        LoadMiscParty("MiscParty2", CaseManager_.MiscParty2)
        LoadMiscParty("MiscParty3", CaseManager_.MiscParty3)

        LoadMiscTexts()
        LoadMiscNumbers()
        LoadMiscDates()

    End Sub
End Class
