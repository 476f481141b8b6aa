''' <summary>
''' Reads a version-2100 case file section by section through the base class loaders;
''' SupportAzReader picks this reader for new cases and for files whose cis node names Version2100
''' or that have only a dfs node.
''' </summary>
Public Class Ver2100 : Inherits BaseEzSuppAZFile

    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub

    ''' <summary>
    ''' The same section order as Ver2000, with the support order and modification section read
    ''' last.
    ''' </summary>
    Friend Overrides Sub Load()
        LoadMainNode()
        LoadGINode()
        LoadWifeNode()
        LoadHusbandNode()
        LoadChildrenNode()
        LoadCourtNode()

        ' The same attorney loader fills two business objects, told apart only by the node name
        ' passed with each.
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
        ' Each misc party is read from its own named node into its own CaseManager slot.
        LoadMiscParty("MiscParty1", CaseManager_.MiscParty1)
        LoadMiscParty("MiscParty2", CaseManager_.MiscParty2)
        LoadMiscParty("MiscParty3", CaseManager_.MiscParty3)

        LoadMiscTexts()
        LoadMiscNumbers()
        LoadMiscDates()
        LoadSupporOrderAndModification()

    End Sub
End Class
