''' <summary>
''' Loads a case file's XML into the business objects held by the case manager. Load runs the base
''' class's section loaders in a fixed order. The overridden hooks read the extra attributes and
''' child nodes this file layout carries for deductions, income, spousal worksheets, main parties,
''' general info and children. Most values go straight from node attributes into properties.
''' GetDocumentRTFString passes a document's DocRTF attribute through GetDecompressdString.
''' </summary>
Public Class Ver2300
    Inherits BaseEzSuppNYFile

    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub

    ''' <summary>
    ''' Sections load in this fixed order. Each MyBase call runs the base implementation even when a
    ''' subclass overrides it, while LoadEndNotesNode is called without MyBase and so reaches the
    ''' most derived override.
    ''' </summary>
    Friend Overrides Sub Load()
        MyBase.LoadMainNode()
        MyBase.LoadGINode()
        MyBase.LoadWifeNode()
        MyBase.LoadHusbandNode()
        ' One loader serves several targets, each paired with the node name it reads, e.g.
        ' plaintiff other info from "PLOI" and defendant other info from "DEOI".
        MyBase.LoadOtherNode(CaseManager_.PlaintiffOtherInfoBO, "PLOI")
        MyBase.LoadOtherNode(CaseManager_.DefendantOtherInfoBO, "DEOI")
        MyBase.LoadChildrenNode()
        MyBase.LoadCourtNode()
        MyBase.LoadAINode(CaseManager_.AttorneyInfoBO, "AI")
        MyBase.LoadAINode(CaseManager_.OtherAttorneyBO, "OtherAttInfo")
        MyBase.LoadTimerData()
        MyBase.LoadFinancesBasicInfoNode()
        MyBase.LoadFinancesExpenseNode()
        MyBase.LoadFinancesIncomeNode()
        MyBase.LoadFinancesStatementsNode()
        LoadEndNotesNode()
        MyBase.LoadSpousalWorksheets()
        MyBase.LoadAssetDebtNode()
        MyBase.LoadDocuments()
        MyBase.LoadMiscParty("MiscParty1", CaseManager_.MiscParty1)
        MyBase.LoadMiscParty("MiscParty2", CaseManager_.MiscParty2)
        MyBase.LoadMiscParty("MiscParty3", CaseManager_.MiscParty3)
        MyBase.LoadMiscTexts()
        MyBase.LoadMiscNumbers()
        MyBase.LoadMiscDates()
    End Sub

    ''' <summary>
    ''' The base deduction fields load first, even when node is Nothing; InvestmentExp is read only
    ''' when the node exists.
    ''' </summary>
    Protected Overrides Sub LoadDeduction(ByVal Deductions As SpouseDeduction, ByVal node As System.Xml.XmlNode)
        MyBase.LoadDeduction(Deductions, node)
        If node Is Nothing Then Return
        With Deductions
            LoadSupportNYCalcAmount(.InvestmentExp, node, "investment_expenses")
        End With
    End Sub

    ''' <summary>
    ''' Follows the same order: the base income fields load first, then the four extra amounts, each
    ''' keyed by its own name, are read only when the node exists.
    ''' </summary>
    Protected Overrides Sub LoadIncome(ByVal Income As SpouseIncome, ByVal node As System.Xml.XmlNode)
        MyBase.LoadIncome(Income, node)
        If node Is Nothing Then Return
        With Income
            LoadSupportNYCalcAmount(.NonIncomeProducingAssets, node, "NonIncomeProducingAssets")
            LoadSupportNYCalcAmount(.EmploymentBenefits, node, "EmploymentBenefits")
            LoadSupportNYCalcAmount(.FringeBenefits, node, "FringeBenefits")
            LoadSupportNYCalcAmount(.FriendsOrRelativesMoney, node, "FriendsOrRelativesMoney")
        End With
    End Sub

    ''' <summary>
    ''' Has no null check, so Worksheetnode and its Custodial_Parent_Is and FicaFlag attributes must
    ''' exist: GetNamedItem returns Nothing for a missing attribute, and reading Value from it
    ''' throws NullReferenceException.
    ''' </summary>
    Protected Overrides Sub LoadWorkSheetAdditionalInfo(ByVal WorkSheetBO As SpousalWS, ByVal Worksheetnode As System.Xml.XmlNode)
        With WorkSheetBO
            .CustodialParentIs = Worksheetnode.Attributes.GetNamedItem("Custodial_Parent_Is").Value
            LoadSupportNYNumericAmount(.NumOfChildren, Worksheetnode, "num_children")
            .CalcFICAFlag = Worksheetnode.Attributes.GetNamedItem("FicaFlag").Value
            ' A missing worksheetBasicInfo child is allowed; LoadWorksheetBasicInfo returns early,
            ' and BasicInfo keeps its current values.
            LoadWorksheetBasicInfo(.BasicInfo, Worksheetnode.SelectSingleNode("worksheetBasicInfo"))
        End With
    End Sub

    Private Sub LoadWorksheetBasicInfo(ByVal basicInfoBO As BasicInfo, ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then Return
        With basicInfoBO
            ' The attribute text is assigned as it is, and any conversion is left to the type of
            ' IsDefault.
            .IsDefault = node.Attributes.GetNamedItem("Default").Value
        End With
    End Sub

    ''' <summary>
    ''' The Locality, County and ssn attributes are required. The birthAddress child is optional and
    ''' is skipped when absent. Group insurance is read from the party node in every case.
    ''' </summary>
    Protected Overrides Sub LoadMainPartyAdditionalInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As System.Xml.XmlNode)
        With Main_Party_BO
            .Locality = PartyNode.Attributes.GetNamedItem("Locality").Value
            .County = PartyNode.Attributes.GetNamedItem("County").Value
            .SSN = PartyNode.Attributes.GetNamedItem("ssn").Value
        End With
        Dim addnode As System.Xml.XmlNode = PartyNode.SelectSingleNode("birthAddress")
        If (Not addnode Is Nothing) Then
            Me.LoadPartyAddress(addnode, Main_Party_BO.BirthAddress)
        End If
        LoadGroupInsuranceInfo(PartyNode, Main_Party_BO.GroupInsurance)
    End Sub

    Protected Overrides Sub LoadGenAdditionalInfo(ByVal GINode As System.Xml.XmlNode)
        ' Starts at DateTime.MinValue with the time part dropped; each date read below overwrites
        ' this value.
        Dim defaultDate As System.DateTime = CDate((CDate(System.DateTime.MinValue)).ToShortDateString)

        With CaseManager_.GeneralInfoBO
            .MarriagePerformedBy = GINode.Attributes.GetNamedItem("MarriagePerformedBy").Value
            .MarriageCity = GINode.Attributes.GetNamedItem("MarriageCity").Value
            .MarriageZip = GINode.Attributes.GetNamedItem("MarriageZip").Value
            .MarriageCounty = GINode.Attributes.GetNamedItem("MarriageCounty").Value
            .MarriageState = GINode.Attributes.GetNamedItem("MarriageState").Value
            .ResidenceOccupiedBy = GINode.Attributes.GetNamedItem("ResidenceOccupiedBy").Value
            .OtherDefendantFlag = GINode.Attributes.GetNamedItem("IsDefOther").Value
            .CruelAndInhumanTreatmentFlag = GINode.Attributes.GetNamedItem("CruelTreatment").Value
            .AbandonmentFlag = GINode.Attributes.GetNamedItem("Abandonment").Value
            .ConfinementInPrisonFlag = GINode.Attributes.GetNamedItem("Confinement").Value
            .AdulteryFlag = GINode.Attributes.GetNamedItem("Adultery").Value
            .JudgmentOfSeparationFlag = GINode.Attributes.GetNamedItem("SeparationJudgment").Value
            .SeparationAgreementFlag = GINode.Attributes.GetNamedItem("SeparationAgreement").Value
            .BreakdownInRelationshipFlag = GINode.Attributes.GetNamedItem("BreakDown").Value
            .BasisOfVenue = GINode.Attributes.GetNamedItem("BasisVenue").Value
            .AddGroundNotes = GINode.Attributes.GetNamedItem("AddGroundNotes").Value
            .OtherReliefNotes = GINode.Attributes.GetNamedItem("OtherReliefNotes").Value
            ' Each date attribute is converted to a DateTime and stored as short-date text. Its
            ' Exists flag is set to True only when that text differs from MinValue's, and
            ' otherwise it is left as it was, not cleared. So an attribute holding MinValue stores
            ' that date and leaves the flag unchanged, and empty text fails the conversion and
            ' throws.
            defaultDate = GINode.Attributes.GetNamedItem("SummonFiledDate").Value
            .SummonFiledDate = defaultDate.ToShortDateString
            If (defaultDate.ToShortDateString <> (CDate(System.DateTime.MinValue)).ToShortDateString) Then .SummonFiledDateExists = True
            defaultDate = GINode.Attributes.GetNamedItem("SummonSrvDate").Value
            .SummonSrvDate = defaultDate.ToShortDateString
            If (defaultDate.ToShortDateString <> (CDate(System.DateTime.MinValue)).ToShortDateString) Then .SummonSrvDateExists = True
            defaultDate = GINode.Attributes.GetNamedItem("DivorceDate").Value
            .DivorceDate = defaultDate.ToShortDateString
            If (defaultDate.ToShortDateString <> (CDate(System.DateTime.MinValue)).ToShortDateString) Then .DivorceDateExists = True
        End With
    End Sub

    ''' <summary>
    ''' The InsProvidedBy attribute is required and is assigned as it is.
    ''' </summary>
    Protected Overrides Sub LoadChildrenAdditionalInfo(ByVal ChildrenNode As System.Xml.XmlNode)
        With CaseManager_.ChildrenBO
            .InsProvidedBy = ChildrenNode.Attributes.GetNamedItem("InsProvidedBy").Value
        End With

    End Sub

    ''' <summary>
    ''' The DocRTF attribute must exist; its text goes through GetDecompressdString, and that result
    ''' is returned as the RTF.
    ''' </summary>
    Friend Overrides Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String
        Dim RTF As String
        RTF = Me.GetDecompressdString(DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString)
        Return RTF
    End Function

End Class
