' Opens a support file, works out which layout it uses, and hands the reading to a
' version-specific loader that fills the shared CaseManager. SupportNYReader checks the XML root
' and reads the version from the docVersion attribute of the cis element. When there is no cis
' element but a dfs element is present, it assumes the 2300 layout. SetFileReaderVersion then
' creates Ver2000, Ver2100, Ver2200 or Ver2300, and LoadFile is called on that object. Each Ver
' class overrides Load to run the base-class loaders in a fixed order, and overrides the hooks
' that read attributes only its layout has.
Imports System.Xml
Imports System.IO
Imports ElbeZa.FileSecurity.Security

Public Class SupportNYReader
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' The loader chosen by the last CreateNew or LoadFile call; it stays Nothing until one of them
    ''' runs, and a blank file name in LoadFile leaves it unchanged.
    ''' </summary>
    Private FileVerBO_ As BaseEzSuppNYFile
    Private Message_ As String = ""

#Region " Properties "
    Friend ReadOnly Property FileVer() As BaseEzSuppNYFile
        Get
            Return Me.FileVerBO_
        End Get
    End Property

    Public ReadOnly Property Message() As String
        Get
            Return Me.Message_
        End Get
    End Property
#End Region

    ''' <summary>
    ''' This CaseManager is handed to every loader SetFileReaderVersion creates, so all versions
    ''' write into the same case objects.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        Me.CaseManager_ = CManager
    End Sub

''' <summary>
''' Prepares a reader for a new case with the 2300 loader, without opening any file.
''' </summary>
Friend Sub CreateNew()
SetFileReaderVersion(Common.EzSuppFileVersion.v2300)
End Sub

''' <summary>
''' FileName is trimmed at every use, and a blank or whitespace-only name skips the whole body: no
''' exception, and no loader is created. KeyValue goes unchanged to both secureRead and secureWrite.
''' </summary>
Friend Sub LoadFile(ByVal FileName As String, ByVal KeyValue As String)
' Kept only when the file has a dfs element but no cis element.
Dim FileVersion As Common.EzSuppFileVersion = Common.EzSuppFileVersion.v2300
Dim xmlEzsuppNode, xmlCiNode, xmlSecNode As XmlNode
Dim xmlDom As XmlDocument
xmlSecNode = Nothing
xmlCiNode = Nothing
xmlDom = Nothing
Dim fileSecurity As ElbeZa.FileSecurity.Security = Nothing
Dim bFileSecurity As Boolean = False
Try
If FileName.Trim.Length > 0 Then
	fileSecurity = New ElbeZa.FileSecurity.Security
	fileSecurity.secureRead(FileName.Trim, KeyValue)
	' Set only after secureRead returns, so the Finally block calls secureWrite only when
	' secureRead itself did not throw.
	bFileSecurity = True

	xmlDom = New XmlDocument
	' With no resolver, Load does not fetch external DTDs or entities referenced by the file.
	xmlDom.XmlResolver = Nothing
	xmlDom.Load(FileName.Trim)

	' The root element must be valdalor, and anything else is rejected with the same message used
	' when both cis and dfs are missing.
	xmlEzsuppNode = xmlDom.SelectSingleNode("/valdalor")
	If xmlEzsuppNode Is Nothing Then Throw New Exception("This is not a EzSupport-NY file.")

	xmlCiNode = xmlEzsuppNode.SelectSingleNode("cis")
	' Without cis, a dfs element is enough to accept the file and FileVersion keeps its 2300
	' default; with neither element, the file is rejected.
	If xmlCiNode Is Nothing Then
		xmlSecNode = xmlEzsuppNode.SelectSingleNode("dfs")
		If xmlSecNode Is Nothing Then Throw New Exception("This is not a EzSupport-NY file.")
	Else
		' The attribute string is converted implicitly to the enum. If docVersion is missing,
		' GetNamedItem returns Nothing and the .Value access throws; a value matching no listed
		' version is rejected by SetFileReaderVersion.
		FileVersion = xmlCiNode.Attributes.GetNamedItem("docVersion").Value
	End If

	' Replaces any earlier loader. The loader receives only the trimmed file name, not xmlDom, so
	' xmlDom serves here only to detect the version.
	SetFileReaderVersion(FileVersion)
	'---- Load File
	Me.FileVerBO_.LoadFile(FileName.Trim)

End If

Catch IoEx As System.IO.IOException
' Every IOException, including one from secureRead or xmlDom.Load, is reported
' with its own message and kept as the inner exception.
Throw New Exception(FileName & " could not be opened: " & IoEx.Message, IoEx)

Catch Ex As Exception
' The bare Throw rethrows every other exception unchanged with its original stack trace, including
' the format and version errors raised above.
Throw

Finally
' Runs on success and on failure, but only once secureRead has completed; an exception raised here
' replaces one that is already propagating.
If bFileSecurity Then fileSecurity.secureWrite(FileName.Trim, KeyValue)

End Try

End Sub

''' <summary>
''' Maps each of the four supported versions to its loader class, all built with the same
''' CaseManager; any other value throws and leaves FileVerBO_ as it was.
''' </summary>
Private Sub SetFileReaderVersion(ByVal FileVersion As Common.EzSuppFileVersion)
Select Case FileVersion
Case Common.EzSuppFileVersion.v2000
	Me.FileVerBO_ = New Ver2000(Me.CaseManager_)

Case Common.EzSuppFileVersion.v2100
	Me.FileVerBO_ = New Ver2100(Me.CaseManager_)

Case Common.EzSuppFileVersion.v2200
	Me.FileVerBO_ = New Ver2200(Me.CaseManager_)

            Case Common.EzSuppFileVersion.v2300
                Me.FileVerBO_ = New Ver2300(Me.CaseManager_)

Case Else
	Throw New Exception("Invalid File Version Number")

End Select
End Sub
End Class

''' <summary>
''' Loader for the v2000 layout; it reads fewer sections than Ver2100 and Ver2200 and maps a few
''' single attributes onto fields that those layouts read from separate attributes or elements.
''' </summary>
Public Class Ver2000
Inherits BaseEzSuppNYFile

Friend Sub New(ByVal CManager As CaseManager)
MyBase.New(CManager)
End Sub

''' <summary>
''' Reads only the main, general, wife, husband, children, attorney, timer and spousal-worksheet
''' data. Other-info, court, finance, asset, document and misc sections are not read, so those
''' CaseManager objects are not touched by this loader.
''' </summary>
Friend Overrides Sub Load()
MyBase.LoadMainNode()
MyBase.LoadGINode()
MyBase.LoadWifeNode()
MyBase.LoadHusbandNode()
MyBase.LoadChildrenNode()
' Calls the override below rather than the base version, so attorney data comes from the AI
' element inside cis.
Me.LoadAINode(Me.CaseManager_.AttorneyInfoBO, "AI")
MyBase.LoadTimerData()
MyBase.LoadSpousalWorksheets()
End Sub

''' <summary>
''' Walks valdalor/cis/AI and returns silently if any step is missing; the values go into
''' CaseManager_.AttorneyInfoBO regardless of the arguments passed.
''' </summary>
Protected Overrides Sub LoadAINode(ByVal AttorneyBO As AttorneyInfo, ByVal AINodeName As String)
Dim xmlAINode, xmlEzsuppNode, xmlCiNode As XmlNode
xmlEzsuppNode = xmlDoc.SelectSingleNode("/valdalor")
If xmlEzsuppNode Is Nothing Then Exit Sub

xmlCiNode = xmlEzsuppNode.SelectSingleNode("cis")
If xmlCiNode Is Nothing Then Exit Sub

xmlAINode = xmlCiNode.SelectSingleNode("AI")
If xmlAINode Is Nothing Then Exit Sub

With Me.CaseManager_.AttorneyInfoBO
' Once AI exists, every attribute must be present: GetNamedItem returns Nothing for a missing one
' and .Value then throws, leaving the fields before it already set.
.Name1 = xmlAINode.Attributes.GetNamedItem("AttName").Value
.Name2 = xmlAINode.Attributes.GetNamedItem("AttFirm").Value
.Address.Address1 = xmlAINode.Attributes.GetNamedItem("AttAddress1").Value
.Address.Address2 = xmlAINode.Attributes.GetNamedItem("AttAddress2").Value
.Address.City = xmlAINode.Attributes.GetNamedItem("AttCity").Value
.Address.State = xmlAINode.Attributes.GetNamedItem("AttState").Value
.Address.Zip = xmlAINode.Attributes.GetNamedItem("AttZip").Value
.Phone = xmlAINode.Attributes.GetNamedItem("AttPhone").Value
.Fax = xmlAINode.Attributes.GetNamedItem("AttFax").Value
.Email = xmlAINode.Attributes.GetNamedItem("AttEmail").Value
.County = xmlAINode.Attributes.GetNamedItem("AttCounty").Value
End With
End Sub

''' <summary>
''' Runs the base income loading first, then reads the one extra amount this layout stores; a
''' Nothing node still reaches the base call and is skipped only here.
''' </summary>
Protected Overrides Sub LoadIncome(ByVal Income As SpouseIncome, ByVal node As XmlNode)
MyBase.LoadIncome(Income, node)
If node Is Nothing Then Exit Sub

With Income
' In this layout the value for NonIncomeProducingAssets is stored under the name
' allotherrecurringincome.
Me.LoadSupportNYCalcAmount(.NonIncomeProducingAssets, node, "allotherrecurringincome")
End With
End Sub

Protected Overrides Sub LoadWorkSheetAdditionalInfo(ByVal WorkSheetBO As SpousalWS, ByVal Worksheetnode As XmlNode)
With WorkSheetBO
' Here Default is an attribute of the worksheet element itself, whereas Ver2100 and Ver2200 read
' it from a worksheetBasicInfo child.
.BasicInfo.IsDefault = Worksheetnode.Attributes.GetNamedItem("Default").Value
' This layout carries no FICA flag, so the flag is always False after loading.
.CalcFICAFlag = False

End With

End Sub

Protected Overrides Sub LoadMainPartyAdditionalInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As XmlNode)
With Main_Party_BO
' The whole birthplace text goes into Address1 of the birth address, whereas Ver2100 and Ver2200
' read a structured birthAddress element instead.
.BirthAddress.Address1 = PartyNode.Attributes.GetNamedItem("birthplace").Value
End With
End Sub

Protected Overrides Sub LoadGenAdditionalInfo(ByVal GINode As XmlNode)
With Me.CaseManager_.GeneralInfoBO
' MarriagePlace fills MarriageState, and OtherName becomes the plaintiff other-info Name1; Ver2100
' reads these from separate attributes and the PLOI node.
.MarriageState = GINode.Attributes.GetNamedItem("MarriagePlace").Value
End With

With Me.CaseManager_.PlaintiffOtherInfoBO
.Name1 = GINode.Attributes.GetNamedItem("OtherName").Value
End With
End Sub

Protected Overrides Sub LoadChildrenAdditionalInfo(ByVal ChildrenNode As XmlNode)
'Do Nothing
End Sub

''' <summary>
''' Returns the DocRTF attribute; a missing attribute throws, because GetNamedItem yields Nothing.
''' ToString on the string value leaves it unchanged.
''' </summary>
Friend Overrides Function GetDocumentRTFString(ByVal DocNode As XmlNode) As String
Dim DocRTF As String = ""
DocRTF = DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString
Return DocRTF
End Function
End Class

''' <summary>
''' Loader for the v2100 layout. Compared with Ver2000, it adds other-info, court, second-attorney,
''' finance, end-note, asset/debt and misc sections, and uses the base attorney loader.
''' </summary>
Public Class Ver2100
Inherits BaseEzSuppNYFile

Friend Sub New(ByVal CManager As CaseManager)
MyBase.New(CManager)
End Sub

''' <summary>
''' Sections are loaded into CaseManager_ in this order; unlike Ver2200, this loader does not call
''' LoadDocuments.
''' </summary>
Friend Overrides Sub Load()
MyBase.LoadMainNode()
MyBase.LoadGINode()
MyBase.LoadWifeNode()
MyBase.LoadHusbandNode()
MyBase.LoadOtherNode(Me.CaseManager_.PlaintiffOtherInfoBO, "PLOI")
MyBase.LoadOtherNode(Me.CaseManager_.DefendantOtherInfoBO, "DEOI")
MyBase.LoadChildrenNode()
MyBase.LoadCourtNode()
MyBase.LoadAINode(Me.CaseManager_.AttorneyInfoBO, "AI")
MyBase.LoadAINode(Me.CaseManager_.OtherAttorneyBO, "OtherAttInfo")
MyBase.LoadTimerData()
MyBase.LoadFinancesBasicInfoNode()
MyBase.LoadFinancesExpenseNode()
MyBase.LoadFinancesIncomeNode()
MyBase.LoadFinancesStatementsNode()
Me.LoadEndNotesNode()
MyBase.LoadSpousalWorksheets()
MyBase.LoadAssetDebtNode()
MyBase.LoadMiscParty("MiscParty1", Me.CaseManager_.MiscParty1)
MyBase.LoadMiscParty("MiscParty2", Me.CaseManager_.MiscParty2)
MyBase.LoadMiscParty("MiscParty3", Me.CaseManager_.MiscParty3)
MyBase.LoadMiscTexts()
MyBase.LoadMiscNumbers()
MyBase.LoadMiscDates()

End Sub

''' <summary>
''' Loads the base deductions first, then the investment_expenses amount this layout adds; a Nothing
''' node is skipped after the base call.
''' </summary>
Protected Overrides Sub LoadDeduction(ByVal Deductions As SpouseDeduction, ByVal node As XmlNode)
MyBase.LoadDeduction(Deductions, node)
If node Is Nothing Then Exit Sub

With Deductions
Me.LoadSupportNYCalcAmount(.InvestmentExp, node, "investment_expenses")
End With
End Sub

''' <summary>
''' Four extra income amounts are read after the base ones, each under the same name as its
''' property.
''' </summary>
Protected Overrides Sub LoadIncome(ByVal Income As SpouseIncome, ByVal node As XmlNode)
MyBase.LoadIncome(Income, node)
If node Is Nothing Then Exit Sub

With Income
Me.LoadSupportNYCalcAmount(.NonIncomeProducingAssets, node, "NonIncomeProducingAssets")
Me.LoadSupportNYCalcAmount(.EmploymentBenefits, node, "EmploymentBenefits")
Me.LoadSupportNYCalcAmount(.FringeBenefits, node, "FringeBenefits")
Me.LoadSupportNYCalcAmount(.FriendsOrRelativesMoney, node, "FriendsOrRelativesMoney")
End With
End Sub

Protected Overrides Sub LoadWorkSheetAdditionalInfo(ByVal WorkSheetBO As SpousalWS, ByVal Worksheetnode As XmlNode)
Dim xmlWorksheetBasicNode As XmlNode

With WorkSheetBO
' Custodial_Parent_Is and FicaFlag must be attributes of the worksheet element, and their strings
' are assigned through implicit conversion to the property types. num_children goes through
' LoadSupportNYNumericAmount.
.CustodialParentIs = Worksheetnode.Attributes.GetNamedItem("Custodial_Parent_Is").Value
Me.LoadSupportNYNumericAmount(.NumOfChildren, Worksheetnode, "num_children")
.CalcFICAFlag = Worksheetnode.Attributes.GetNamedItem("FicaFlag").Value

xmlWorksheetBasicNode = Worksheetnode.SelectSingleNode("worksheetBasicInfo")
' A missing worksheetBasicInfo child is tolerated: the helper returns without changing BasicInfo.
LoadWorksheetBasicInfo(.BasicInfo, xmlWorksheetBasicNode)
End With
End Sub

''' <summary>
''' Sets only IsDefault, and only when the child node exists; the other BasicInfo members are left
''' as they were.
''' </summary>
Private Sub LoadWorksheetBasicInfo(ByVal basicInfoBO As BasicInfo, ByVal node As XmlNode)
If node Is Nothing Then Exit Sub

With basicInfoBO
.IsDefault = node.Attributes.GetNamedItem("Default").Value
End With
End Sub

Protected Overrides Sub LoadMainPartyAdditionalInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As XmlNode)
Dim xmlBirthAddress As XmlNode

With Main_Party_BO
' Locality, County and ssn are required attributes. birthAddress is an optional child element, and
' when it is absent BirthAddress is left unchanged.
.Locality = PartyNode.Attributes.GetNamedItem("Locality").Value
.County = PartyNode.Attributes.GetNamedItem("County").Value
.SSN = PartyNode.Attributes.GetNamedItem("ssn").Value
End With

xmlBirthAddress = PartyNode.SelectSingleNode("birthAddress")
If Not xmlBirthAddress Is Nothing Then Me.LoadPartyAddress(xmlBirthAddress, Main_Party_BO.BirthAddress)

' Group insurance is read from the party element itself, after the birth address.
Me.LoadGroupInsuranceInfo(PartyNode, Main_Party_BO.GroupInsurance)
End Sub


Protected Overrides Sub LoadGenAdditionalInfo(ByVal GINode As XmlNode)
Dim DateValue As Date
Dim DefaultDateValue As Date = Date.MinValue
DateValue = DefaultDateValue.ToShortDateString

With Me.CaseManager_.GeneralInfoBO
' Every attribute read below must exist on the general-info element, and values convert implicitly
' to the property types.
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

' The attribute text is converted to a Date using the current culture, then stored back as a short
' date string. Example: text holding 1 January 0001 gives Date.MinValue, whose short string
' matches the default, so SummonFiledDateExists is not set; any other date sets it to True. The
' flag is never set to False here, so an earlier True survives.
DateValue = GINode.Attributes.GetNamedItem("SummonFiledDate").Value
.SummonFiledDate = DateValue.ToShortDateString
If DateValue.ToShortDateString <> DefaultDateValue.ToShortDateString Then .SummonFiledDateExists = True

' The service date and the divorce date below follow the same rule as the filed date.
DateValue = GINode.Attributes.GetNamedItem("SummonSrvDate").Value
.SummonSrvDate = DateValue.ToShortDateString
If DateValue.ToShortDateString <> DefaultDateValue.ToShortDateString Then .SummonSrvDateExists = True

DateValue = GINode.Attributes.GetNamedItem("DivorceDate").Value
.DivorceDate = DateValue.ToShortDateString
If DateValue.ToShortDateString <> DefaultDateValue.ToShortDateString Then .DivorceDateExists = True

End With
End Sub

Protected Overrides Sub LoadChildrenAdditionalInfo(ByVal ChildrenNode As XmlNode)
'Do Nothing
End Sub

Friend Overrides Function GetDocumentRTFString(ByVal DocNode As XmlNode) As String
Dim DocRTF As String = ""
DocRTF = DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString
Return DocRTF
End Function
End Class

''' <summary>
''' Loader for the v2200 layout; it matches Ver2100 except that Load also calls LoadDocuments and
''' the children hook reads InsProvidedBy.
''' </summary>
Public Class Ver2200
Inherits BaseEzSuppNYFile

Friend Sub New(ByVal CManager As CaseManager)
MyBase.New(CManager)
End Sub

Friend Overrides Sub Load()
MyBase.LoadMainNode()
MyBase.LoadGINode()
MyBase.LoadWifeNode()
MyBase.LoadHusbandNode()
MyBase.LoadOtherNode(Me.CaseManager_.PlaintiffOtherInfoBO, "PLOI")
MyBase.LoadOtherNode(Me.CaseManager_.DefendantOtherInfoBO, "DEOI")
MyBase.LoadChildrenNode()
MyBase.LoadCourtNode()
MyBase.LoadAINode(Me.CaseManager_.AttorneyInfoBO, "AI")
MyBase.LoadAINode(Me.CaseManager_.OtherAttorneyBO, "OtherAttInfo")
MyBase.LoadTimerData()
MyBase.LoadFinancesBasicInfoNode()
MyBase.LoadFinancesExpenseNode()
MyBase.LoadFinancesIncomeNode()
MyBase.LoadFinancesStatementsNode()
Me.LoadEndNotesNode()
MyBase.LoadSpousalWorksheets()
MyBase.LoadAssetDebtNode()
' Of Ver2000, Ver2100 and Ver2200, only this loader reads documents, after the asset/debt data and
' before the misc parties.
MyBase.LoadDocuments()
MyBase.LoadMiscParty("MiscParty1", Me.CaseManager_.MiscParty1)
MyBase.LoadMiscParty("MiscParty2", Me.CaseManager_.MiscParty2)
MyBase.LoadMiscParty("MiscParty3", Me.CaseManager_.MiscParty3)
MyBase.LoadMiscTexts()
MyBase.LoadMiscNumbers()
MyBase.LoadMiscDates()

End Sub

''' <summary>
''' Same as Ver2100: base deductions first, then investment_expenses.
''' </summary>
Protected Overrides Sub LoadDeduction(ByVal Deductions As SpouseDeduction, ByVal node As XmlNode)
MyBase.LoadDeduction(Deductions, node)
If node Is Nothing Then Exit Sub

With Deductions
Me.LoadSupportNYCalcAmount(.InvestmentExp, node, "investment_expenses")
End With
End Sub

Protected Overrides Sub LoadIncome(ByVal Income As SpouseIncome, ByVal node As XmlNode)
MyBase.LoadIncome(Income, node)
If node Is Nothing Then Exit Sub

With Income
Me.LoadSupportNYCalcAmount(.NonIncomeProducingAssets, node, "NonIncomeProducingAssets")
Me.LoadSupportNYCalcAmount(.EmploymentBenefits, node, "EmploymentBenefits")
Me.LoadSupportNYCalcAmount(.FringeBenefits, node, "FringeBenefits")
Me.LoadSupportNYCalcAmount(.FriendsOrRelativesMoney, node, "FriendsOrRelativesMoney")
End With
End Sub

''' <summary>
''' Identical to the Ver2100 override: required worksheet attributes, plus an optional
''' worksheetBasicInfo child.
''' </summary>
Protected Overrides Sub LoadWorkSheetAdditionalInfo(ByVal WorkSheetBO As SpousalWS, ByVal Worksheetnode As XmlNode)
        Dim xmlWorksheetBasicNode As XmlNode

        With WorkSheetBO
            .CustodialParentIs = Worksheetnode.Attributes.GetNamedItem("Custodial_Parent_Is").Value
            Me.LoadSupportNYNumericAmount(.NumOfChildren, Worksheetnode, "num_children")
            .CalcFICAFlag = Worksheetnode.Attributes.GetNamedItem("FicaFlag").Value

            xmlWorksheetBasicNode = Worksheetnode.SelectSingleNode("worksheetBasicInfo")
            LoadWorksheetBasicInfo(.BasicInfo, xmlWorksheetBasicNode)
        End With
    End Sub

    ''' <summary>
    ''' Private copy of the Ver2100 helper; a missing worksheetBasicInfo node leaves IsDefault
    ''' unchanged.
    ''' </summary>
    Private Sub LoadWorksheetBasicInfo(ByVal basicInfoBO As BasicInfo, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub

        With basicInfoBO
            .IsDefault = node.Attributes.GetNamedItem("Default").Value
        End With
    End Sub


Protected Overrides Sub LoadMainPartyAdditionalInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As XmlNode)
Dim xmlBirthAddress As XmlNode

With Main_Party_BO
.Locality = PartyNode.Attributes.GetNamedItem("Locality").Value
.County = PartyNode.Attributes.GetNamedItem("County").Value
.SSN = PartyNode.Attributes.GetNamedItem("ssn").Value
End With

xmlBirthAddress = PartyNode.SelectSingleNode("birthAddress")
If Not xmlBirthAddress Is Nothing Then Me.LoadPartyAddress(xmlBirthAddress, Main_Party_BO.BirthAddress)

Me.LoadGroupInsuranceInfo(PartyNode, Main_Party_BO.GroupInsurance)
End Sub

''' <summary>
''' Reads the same attributes as Ver2100 and applies the same date rule: each date turns its Exists
''' flag on only when it differs from Date.MinValue's short string.
''' </summary>
Protected Overrides Sub LoadGenAdditionalInfo(ByVal GINode As XmlNode)
Dim DateValue As Date
Dim DefaultDateValue As Date = Date.MinValue
DateValue = DefaultDateValue.ToShortDateString

With Me.CaseManager_.GeneralInfoBO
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

DateValue = GINode.Attributes.GetNamedItem("SummonFiledDate").Value
.SummonFiledDate = DateValue.ToShortDateString
If DateValue.ToShortDateString <> DefaultDateValue.ToShortDateString Then .SummonFiledDateExists = True

DateValue = GINode.Attributes.GetNamedItem("SummonSrvDate").Value
.SummonSrvDate = DateValue.ToShortDateString
If DateValue.ToShortDateString <> DefaultDateValue.ToShortDateString Then .SummonSrvDateExists = True

DateValue = GINode.Attributes.GetNamedItem("DivorceDate").Value
.DivorceDate = DateValue.ToShortDateString
If DateValue.ToShortDateString <> DefaultDateValue.ToShortDateString Then .DivorceDateExists = True

End With
End Sub

''' <summary>
''' Unlike the older loaders, this one requires InsProvidedBy on the children element; a Nothing
''' node or a missing attribute throws.
''' </summary>
Protected Overrides Sub LoadChildrenAdditionalInfo(ByVal ChildrenNode As XmlNode)
With Me.CaseManager_.ChildrenBO
.InsProvidedBy = ChildrenNode.Attributes.GetNamedItem("InsProvidedBy").Value
End With
End Sub

''' <summary>
''' Same DocRTF lookup as the other versions, with the same failure on a missing attribute.
''' </summary>
Friend Overrides Function GetDocumentRTFString(ByVal DocNode As XmlNode) As String
Dim DocRTF As String = ""
DocRTF = DocNode.Attributes.GetNamedItem("DocRTF").Value.ToString
Return DocRTF
End Function
End Class
