' CaseManager holds one support case as a set of business objects, each built with a reference
' back to the manager, and moves that case between those objects and an XML file. CreateNew
' rebuilds every object through ResetBaseData, and LoadFile starts from such a blank case, lets
' FileReader fill it, then recomputes expense and income figures. SaveFile has each object write
' its own element into one shared XmlTextWriter, splices the resulting "cis" element into the
' reader's document, writes that to disk and secures it. While LoadingData is True, MarkDirty
' ignores attempts to raise the dirty flag, so loading never counts as editing. After a load or
' save, the named file stays open with exclusive access until it is released.
Imports ElbeZa.SupportNY
Imports ElbeZa.SupportNY.Common
Public Class CaseManager
    ''' <summary>
    ''' The same constant is handed to the reader in LoadFile and to SecureFile in SaveFile, so
    ''' loading and securing always use one key.
    ''' </summary>
    Private Const Securekey_ As String = "YOUR_FILE_SECURITY_KEY"

    Private iData_ As Data.IDataServer
    Private GeneralInfoBO_ As GeneralInfo
    Private WifeInfoBO_ As WifeInfo
    Private HusbandInfoBO_ As HusbandInfo
    ''' <summary>
    ''' The two OtherInfo instances share a type and are told apart in the file only by the element
    ''' name each gets in Save, "PLOI" or "DEOI"; the two AttorneyInfo and three OtherParty fields
    ''' below work the same way.
    ''' </summary>
    Private PlaintiffOtherInfoBO_ As OtherInfo
    Private DefendantOtherInfoBO_ As OtherInfo
    Private ChildrenBO_ As CaseChildren
    Private CourtInfoBO_ As CourtInfo
    Private AttorneyInfoBO_ As AttorneyInfo
    Private OtherAttorneyBO_ As AttorneyInfo
    Private TimerBO_ As Timer
    Private WithEvents DefaultSettingsBO_ As DefaultSettings
    Private OtherDocs_ As Documents
    ''' <summary>
    ''' An empty string means no file is held open; ReleaseFile relies on this to decide whether fs_
    ''' needs closing.
    ''' </summary>
    Private LoadedFile_ As String = ""
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False
    ''' <summary>
    ''' Set only inside SaveFile, so it is Nothing before the first save and already closed after
    ''' each save returns.
    ''' </summary>
    Private textWriter_ As Xml.XmlTextWriter
    ''' <summary>
    ''' Opened with FileShare.None, so while a case file is loaded no other stream, in this process
    ''' or another, can open it.
    ''' </summary>
    Private fs_ As IO.FileStream

    Private FileReaderBO_ As SupportNYReader
    Private SupportNYLiteReaderBO_ As SupportNYLiteReader

    Private EndNotes_ As EndNotes
    Private WithEvents SpousalWorksheetsBO_ As SpousalWorksheets
    Private PrintBO_ As Print
    Private FinancesBasicInfo_ As FinancesBasicInfo
    Private Expense_ As FinancesExpense
    Private Income_ As FinancesIncome
    Private AssetsDebts_ As AssetsDebts
    Private FinancesStatements_ As Statements
    Private MiscParty1_ As OtherParty
    Private MiscParty2_ As OtherParty
    Private MiscParty3_ As OtherParty
    Private MiscTextFlds_ As MiscTextFlds
    Private MiscNumFlds_ As MiscNumberFlds
    Private MiscDateFlds_ As MiscDateFlds

    ''' <summary>
    ''' Only the two readers are created here; the business objects exist only after CreateNew or
    ''' LoadFile, so their properties return Nothing until then.
    ''' </summary>
    Public Sub New(ByVal Server As Data.IDataServer)
        iData_ = Server
        FileReaderBO_ = New SupportNYReader(Me)
        SupportNYLiteReaderBO_ = New SupportNYLiteReader(Me)
    End Sub

    ''' <summary>
    ''' Replaces every business object with a new one wired to this manager, discarding all previous
    ''' case data.
    ''' </summary>
    Private Sub ResetBaseData()
        GeneralInfoBO_ = New GeneralInfo(Me)
        OtherDocs_ = New Documents(Me) 'Must be before clients and children

        WifeInfoBO_ = New WifeInfo(Me)
        HusbandInfoBO_ = New HusbandInfo(Me)
        PlaintiffOtherInfoBO_ = New OtherInfo(Me)
        DefendantOtherInfoBO_ = New OtherInfo(Me)
        ChildrenBO_ = New CaseChildren(Me)
        CourtInfoBO_ = New CourtInfo(Me)
        ' Called only once the spouse, children and court objects have been constructed.
        GeneralInfoBO_.SetPetitionerBO()

        AttorneyInfoBO_ = New AttorneyInfo(Me)
        ' Only the primary attorney receives default values; OtherAttorneyBO_ starts without them.
        AttorneyInfoBO_.SetDefaultValues()
        OtherAttorneyBO_ = New AttorneyInfo(Me)
        TimerBO_ = New Timer(Me)
        SpousalWorksheetsBO_ = New SpousalWorksheets(Me)
        EndNotes_ = New EndNotes(Me)
        PrintBO_ = New Print(Me)
        FinancesBasicInfo_ = New FinancesBasicInfo(Me)
        Expense_ = New FinancesExpense(Me)
        Income_ = New FinancesIncome(Me)
        AssetsDebts_ = New AssetsDebts(Me)
        FinancesStatements_ = New Statements(Me)
        MiscParty1_ = New OtherParty(Me)
        MiscParty2_ = New OtherParty(Me)
        MiscParty3_ = New OtherParty(Me)
        MiscTextFlds_ = New MiscTextFlds(Me)
        MiscNumFlds_ = New MiscNumberFlds(Me)
        MiscDateFlds_ = New MiscDateFlds(Me)
    End Sub

    Public ReadOnly Property FileReader() As SupportNYReader
        Get
            Return FileReaderBO_
        End Get
    End Property
    Private ReadOnly Property SupportNYLiteFileReader() As SupportNYLiteReader
        Get
            Return SupportNYLiteReaderBO_
        End Get
    End Property

    ''' <summary>
    ''' During a load, setting True is ignored while setting False still applies. For example, with
    ''' LoadingData True, MarkDirty = True leaves the flag as it was, but MarkDirty = False clears
    ''' it.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Value And LoadingData Then Return
            mbDataChanged = Value
        End Set
    End Property
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mbDataChanged
        End Get
    End Property
    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property
    Public ReadOnly Property LoadedFileName() As String
        Get
            Return LoadedFile_
        End Get
    End Property
    Public ReadOnly Property TextWriter() As Xml.XmlTextWriter
        Get
            Return textWriter_
        End Get
    End Property
    Public ReadOnly Property EndNotes() As EndNotes
        Get
            Return EndNotes_
        End Get
    End Property
    Public ReadOnly Property FinancesStatements() As Statements
        Get
            Return FinancesStatements_
        End Get
    End Property
#Region "BO Properties"

    ''' <summary>
    ''' Each read assigns a new DefaultSettings to the WithEvents field, so every caller gets a
    ''' fresh instance and handlers follow the latest one.
    ''' </summary>
    Public ReadOnly Property DefaultSettingsBO() As DefaultSettings
        Get
            DefaultSettingsBO_ = New DefaultSettings
            Return DefaultSettingsBO_
        End Get
    End Property
    Public ReadOnly Property GeneralInfoBO() As GeneralInfo
        Get
            Return GeneralInfoBO_
        End Get
    End Property
    Public ReadOnly Property WifeInfoBO() As WifeInfo
        Get
            Return WifeInfoBO_
        End Get
    End Property
    Public ReadOnly Property HusbandInfoBO() As HusbandInfo
        Get
            Return HusbandInfoBO_
        End Get
    End Property
    Public ReadOnly Property PlaintiffOtherInfoBO() As OtherInfo
        Get
            Return PlaintiffOtherInfoBO_
        End Get
    End Property
    Public ReadOnly Property DefendantOtherInfoBO() As OtherInfo
        Get
            Return DefendantOtherInfoBO_
        End Get
    End Property
    Public ReadOnly Property ChildrenBO() As CaseChildren
        Get
            Return ChildrenBO_
        End Get
    End Property
    Public ReadOnly Property CourtInfoBO() As CourtInfo
        Get
            Return CourtInfoBO_
        End Get
    End Property
    Public ReadOnly Property AttorneyInfoBO() As AttorneyInfo
        Get
            Return AttorneyInfoBO_
        End Get
    End Property
    Public ReadOnly Property OtherAttorneyBO() As AttorneyInfo
        Get
            Return OtherAttorneyBO_
        End Get
    End Property
    Public ReadOnly Property TimerBO() As Timer
        Get
            Return TimerBO_
        End Get
    End Property
    Public ReadOnly Property FinancesBasicInfo() As FinancesBasicInfo
        Get
            Return FinancesBasicInfo_
        End Get
    End Property
    Public ReadOnly Property FinancesExpense() As FinancesExpense
        Get
            Return Expense_
        End Get
    End Property
    Public ReadOnly Property FinancesIncome() As FinancesIncome
        Get
            Return Income_
        End Get
    End Property
    Public ReadOnly Property AssetsDebts() As AssetsDebts
        Get
            Return AssetsDebts_
        End Get
    End Property
    Public ReadOnly Property SpousalWorksheets() As SpousalWorksheets
        Get
            Return SpousalWorksheetsBO_
        End Get
    End Property
    Public ReadOnly Property Documents() As Documents
        Get
            Return OtherDocs_
        End Get
    End Property
    Public ReadOnly Property PrintBO() As Print
        Get
            Return PrintBO_
        End Get
    End Property
    Public ReadOnly Property MiscParty1() As OtherParty
        Get
            Return MiscParty1_
        End Get
    End Property
    Public ReadOnly Property MiscParty2() As OtherParty
        Get
            Return MiscParty2_
        End Get
    End Property
    Public ReadOnly Property MiscParty3() As OtherParty
        Get
            Return MiscParty3_
        End Get
    End Property
    Public ReadOnly Property MiscTexts() As MiscTextFlds
        Get
            Return MiscTextFlds_
        End Get
    End Property
    Public ReadOnly Property MiscNumbers() As MiscNumberFlds
        Get
            Return MiscNumFlds_
        End Get
    End Property
    Public ReadOnly Property MiscDates() As MiscDateFlds
        Get
            Return MiscDateFlds_
        End Get
    End Property

#End Region

    ''' <summary>
    ''' LoadingData is raised first so nothing done while rebuilding marks the case dirty.
    ''' ChangeLoadedFile("") closes any held file and clears the name before the reader and objects
    ''' are reset. The Finally lowers LoadingData even when a step throws, and the exception is
    ''' passed on unchanged.
    ''' </summary>
    Public Sub CreateNew()
        Try
            LoadingData = True
            ChangeLoadedFile("")
            FileReader.CreateNew()
            ResetBaseData()
            MarkDirty = False
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    ''' <summary>
    ''' CreateNew lowers LoadingData in its Finally, which is why it has to be raised again before
    ''' reading. On any failure the case is reset to blank and the exception rethrown, so callers
    ''' never see a half-loaded case.
    ''' </summary>
    Public Sub LoadFile(ByVal FileName As String)
        Try
            CreateNew()
            LoadingData = True
            FileReader.LoadFile(FileName, Securekey_)
            ' The file is locked and recorded only after the read succeeded, so a failed read
            ' leaves no name recorded.
            ChangeLoadedFile(FileName)
            ' These recalculations run while LoadingData is still True, and the flag is cleared
            ' afterwards anyway, so a freshly loaded case reports IsDirty as False.
            FinancesExpense.UpdateCalculations()
            FinancesIncome.UpdateCalculations()
            MarkDirty = False
        Catch ex As Exception
            LoadingData = False
            CreateNew()
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    ''' <summary>
    ''' With no recorded name there is no open stream, so nothing is closed.
    ''' </summary>
    Private Sub ReleaseFile()
        If LoadedFileName.Trim.Length > 0 Then
            fs_.Close()
        End If
    End Sub

    ''' <summary>
    ''' The previous file is always released before the new one is opened for read/write with
    ''' exclusive sharing. An empty name only releases and clears. If opening fails, the name is
    ''' reset to "" and the exception rethrown.
    ''' </summary>
    Private Sub ChangeLoadedFile(ByVal FileName As String)
        Try
            ReleaseFile()
            If FileName.Trim.Length > 0 Then
                Dim fi As New System.IO.FileInfo(FileName)
                fs_ = fi.Open(IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            End If
            LoadedFile_ = FileName
        Catch ex As Exception
            LoadedFile_ = ""
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Unlike LoadFile, this neither calls CreateNew first nor changes LoadedFileName, so data is
    ''' read into the current objects. LoadingData is lowered before the recalculations and the case
    ''' is then marked dirty, so the imported data counts as unsaved until SaveFile is called.
    ''' </summary>
    Public Sub LoadSupportNYLite(ByVal FileName As String)
        Try
            LoadingData = True
            SupportNYLiteReaderBO_.LoadFile(FileName)
            LoadingData = False
            FinancesExpense.UpdateCalculations()
            FinancesIncome.UpdateCalculations()
            MarkDirty = True
        Catch ex As Exception
            LoadingData = False
            CreateNew()
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' The result is always 0; failures surface as exceptions instead.
    ''' </summary>
    Public Function SaveFile(ByVal FileName As String) As Integer
        SaveFile = 0
        ' The case is first written to memory. The "valdalor" wrapper exists only to make the text
        ' a well-formed document, and only its "cis" element is kept.
        Dim textWriter As IO.TextWriter = New IO.StringWriter()
        textWriter_ = New Xml.XmlTextWriter(textWriter)

        With textWriter_
            .WriteStartDocument()
            .WriteStartElement("valdalor")
            Save()
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With


        'Load the EasySupportNY file and Replace the Case_Info node
        Dim xmlDoc As New Xml.XmlDocument()
        ' Parsing the text back lets the "cis" element be moved as a node; Save writes exactly one
        ' "cis" directly under the wrapper, so index 0 finds it.
        xmlDoc.LoadXml(textWriter.ToString)
        Dim caseNode As Xml.XmlNode
        caseNode = Nothing
        caseNode = xmlDoc.GetElementsByTagName("cis")(0)

        ' What gets written to disk is FileVer's xmlDoc, not the document parsed here; the new
        ' "cis" node is handed to it first.
        With FileReader.FileVer
            Call .AppendOrReplaceNode(caseNode, "cis")
            ' The held stream must be closed before saving, because FileShare.None would block
            ' writing over the currently loaded file.
            ReleaseFile()
            .xmlDoc.Save(FileName)
        End With

        ' Securing runs on the finished file; ChangeLoadedFile then opens and locks the saved
        ' name, so after a save under a new name that file becomes the loaded one.
        Call SecureFile(FileName, Securekey_)
        ChangeLoadedFile(FileName)

        MarkDirty = False
    End Function
    Private Sub SecureFile(ByVal FileName As String, ByVal KeyValue As String)
        Dim ef As ElbeZa.FileSecurity.Security = Nothing
        ef = New ElbeZa.FileSecurity.Security()
        ef.secureWrite(FileName.Trim, KeyValue)
    End Sub

    ''' <summary>
    ''' Writes the single "cis" root whose attributes mark the document type, format version and
    ''' state; CStr gives the version enum's numeric value. Child elements appear in the file in the
    ''' order of the calls below.
    ''' </summary>
    Private Sub Save()
        With textWriter_
            .WriteStartElement("cis")
            .WriteAttributeString("document_type", "EzSupport")
            .WriteAttributeString("docVersion", CStr(Common.EzSuppFileVersion.v2300))
            .WriteAttributeString("ezsupportstate", "NY")

            GeneralInfoBO_.Save()
            WifeInfoBO_.Save()
            HusbandInfoBO_.Save()
            PlaintiffOtherInfoBO_.Save("PLOI")
            DefendantOtherInfoBO_.Save("DEOI")
            ChildrenBO_.Save()
            CourtInfoBO_.Save()
            AttorneyInfoBO_.Save("AI")
            OtherAttorneyBO_.Save("OtherAttInfo")
            TimerBO_.Save()
            FinancesBasicInfo_.SaveData()
            Expense_.Save()
            Income_.Save()
            FinancesStatements_.SaveData()
            ' The manager writes the asset and debt section itself: transferred assets first, then
            ' "assets", then "debts", all inside one "asset_debt" element.
            .WriteStartElement("asset_debt")
            AssetsDebts.AssetsTransferred.Save()
            CreateAssetsDebtsItems(AssetDebt.Asset)
            CreateAssetsDebtsItems(AssetDebt.Debt)
            .WriteEndElement()
            SpousalWorksheetsBO_.SaveData()
            EndNotes_.Save()
            OtherDocs_.Save()
            MiscParty1_.Save("MiscParty1")
            MiscParty2_.Save("MiscParty2")
            MiscParty3_.Save("MiscParty3")
            MiscTextFlds_.Save()
            MiscNumFlds_.Save()
            MiscDateFlds_.Save()
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' The worksheet is added with LoadingData raised, so nothing done during the add raises the
    ''' dirty flag.
    ''' </summary>
    Public Function AddNewWorkSheet() As SpousalWS
        LoadingData = True
        AddNewWorkSheet = SpousalWorksheets.WorksheetsList.Add
        LoadingData = False
    End Function

    ''' <summary>
    ''' Default indexer for merge fields: "Yr" is the only name recognised, and any other name
    ''' returns Nothing. For example manager("Yr") returns the GetFooterMerge text.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing
            Select Case FieldName
                Case "Yr" : GetFieldData = GetFooterMerge()
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Returns fixed text; no case data changes it.
    ''' </summary>
    Friend Function GetFooterMerge() As String
        Return "Effective January 1, 2011"
    End Function

#Region "Assets Debts"
    ''' <summary>
    ''' Picks the element name, the row table and the notes for the requested type, writes the
    ''' element with a Notes attribute, then offers each row to AddAssetLiabilityRowItem. Rows that
    ''' are filtered out leave gaps: with three rows where only the middle one is blank, elements n0
    ''' and n2 are written.
    ''' </summary>
    Friend Sub CreateAssetsDebtsItems(ByVal NodeType As Common.AssetDebt)
        Dim Node As String = ""
        Dim tblAD As DataTable = Nothing
        Dim Notes As String = ""
        Select Case NodeType
            Case AssetDebt.Asset
                Node = "assets"
                tblAD = AssetsDebts.Assets.DataTable
                Notes = AssetsDebts.AssetsNotes
            Case AssetDebt.Debt
                Node = "debts"
                tblAD = AssetsDebts.Debts.DataTable
                Notes = AssetsDebts.DebtsNotes
        End Select
        With textWriter_
            .WriteStartElement(Node)
            .WriteAttributeString("Notes", Notes)

            Dim rc As Integer
            For rc = 0 To tblAD.Rows.Count - 1
                AddAssetLiabilityRowItem(tblAD.Rows(rc), rc, NodeType)
            Next
            .WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' A row is written only if it carries something: any non-blank text column, a non-zero title,
    ''' status or distribution ID, Exempt set, any of the four amounts non-zero by GetAmount, or an
    ''' end note stored under its AssetDebtID. Because Or is used rather than OrElse, every column
    ''' in the condition is read for every row.
    ''' </summary>
    Private Sub AddAssetLiabilityRowItem(ByVal row As DataRow, ByVal RowNum As Integer, ByVal NodeType As Common.AssetDebt)
        Dim Description As String = ""
        If Not row.IsNull("Description") Then Description = row("Description").ToString
        If Description.Trim.Length > 0 Or _
            row("Location").ToString.Trim.Length > 0 Or _
            row("Address").ToString.Trim.Length > 0 Or _
            row("PropertyAddress").ToString.Trim.Length > 0 Or _
            row("AccountNo").ToString.Trim.Length > 0 Or _
            row("NameOfInsured").ToString.Trim.Length > 0 Or _
            row("TypeOfAccount").ToString.Trim.Length > 0 Or _
            row("TypeOfVehicle").ToString.Trim.Length > 0 Or _
            row("TypeOfSecurity1").ToString.Trim.Length > 0 Or _
            row("TypeOfSecurity2").ToString.Trim.Length > 0 Or _
            row("TypeOfBusiness").ToString.Trim.Length > 0 Or _
            row("NameOfOwners").ToString.Trim.Length > 0 Or _
            row("DateOpened").ToString.Trim.Length > 0 Or _
            row("MaturityDate").ToString.Trim.Length > 0 Or _
            CInt(row("TitleID")) <> 0 Or _
            CBool(row("Exempt")) Or _
            AssetsDebts.Assets.GetAmount(row("Balance"), CInt(row("BalanceStatusID"))) <> 0 Or _
            AssetsDebts.Assets.GetAmount(row("CreditBalance"), CInt(row("CreditBalStatusID"))) <> 0 Or _
            AssetsDebts.Assets.GetAmount(row("OriginalPrice"), CInt(row("OriginalPriceStatusID"))) <> 0 Or _
            AssetsDebts.Assets.GetAmount(row("CurrentEquity"), CInt(row("CurrentEquityStatusID"))) <> 0 Or _
            CInt(row("BalanceStatusID")) <> 0 Or _
            CInt(row("CreditBalStatusID")) <> 0 Or _
            CInt(row("OriginalPriceStatusID")) <> 0 Or _
            CInt(row("CurrentEquityStatusID")) <> 0 Or _
            CInt(row("DistributionOptionID")) <> 0 Or _
            row("Notes").ToString.Trim.Length > 0 Or _
            EndNotes.GetNote(row("AssetDebtID").ToString).Trim.Length > 0 Then

            ' The element name carries the row's index in the table, for example row 4 becomes
            ' "n4", not its position among written rows.
            Dim NodeType_ As String = "n" & RowNum.ToString

            With textWriter_
                .WriteStartElement(NodeType_)

                .WriteAttributeString("AssetDebtID", row("AssetDebtID").ToString)
                .WriteAttributeString("GroupID", CStr(row("GroupID")))
                .WriteAttributeString("Location", row("Location").ToString)
                .WriteAttributeString("Description", row("Description").ToString)
                .WriteAttributeString("Address", row("Address").ToString)
                .WriteAttributeString("PropertyAddress", row("PropertyAddress").ToString)
                .WriteAttributeString("AccountNo", row("AccountNo").ToString)
                .WriteAttributeString("NameOfInsured", row("NameOfInsured").ToString)
                .WriteAttributeString("TypeOfAccount", row("TypeOfAccount").ToString)
                .WriteAttributeString("TypeOfVehicle", row("TypeOfVehicle").ToString)
                .WriteAttributeString("TypeOfSecurity1", row("TypeOfSecurity1").ToString)
                .WriteAttributeString("TypeOfSecurity2", row("TypeOfSecurity2").ToString)
                .WriteAttributeString("TypeOfBusiness", row("TypeOfBusiness").ToString)
                .WriteAttributeString("NameOfOwners", row("NameOfOwners").ToString)
                .WriteAttributeString("TitleID", CStr(row("TitleID")))
                .WriteAttributeString("Exempt", CStr(row("Exempt")))
                .WriteAttributeString("DateOpened", CStr(row("DateOpened")))
                .WriteAttributeString("MaturityDate", CStr(row("MaturityDate")))
                .WriteAttributeString("MethodOfValuation", CStr(row("MethodOfValuation")))
                .WriteAttributeString("OtherRelevantInfo", CStr(row("OtherRelevantInfo")))
                .WriteAttributeString("SourceOfFunds", CStr(row("SourceOfFunds")))
                .WriteAttributeString("DistribPer_H", CStr(row("DistribPer_H")))
                .WriteAttributeString("DistribPer_W", CStr(row("DistribPer_W")))
                .WriteAttributeString("DistributionOptionID", CStr(row("DistributionOptionID")))
                .WriteAttributeString("Notes", CStr(row("Notes")))
                .WriteAttributeString("BalanceStatusID", CStr(row("BalanceStatusID")))
                .WriteAttributeString("CreditBalStatusID", CStr(row("CreditBalStatusID")))
                .WriteAttributeString("OriginalPriceStatusID", CStr(row("OriginalPriceStatusID")))
                .WriteAttributeString("CurrentEquityStatusID", CStr(row("CurrentEquityStatusID")))
                .WriteAttributeString("YourPerInt", CStr(row("YourPerInt")))
                ' These four amounts are saved together with their status IDs as current values;
                ' the amounts from YourCapitalContrib on use the overload that takes only the
                ' value.
                .WriteAttributeString("OriginalPrice", AssetsDebts.Assets.GetSaveAmount(row("OriginalPrice"), CInt(row("OriginalPriceStatusID")), AssetDebtBase.AmountType.CurrentValue))
                .WriteAttributeString("CreditBalance", AssetsDebts.Assets.GetSaveAmount(row("CreditBalance"), CInt(row("CreditBalStatusID")), AssetDebtBase.AmountType.CurrentValue))
                .WriteAttributeString("CurrentEquity", AssetsDebts.Assets.GetSaveAmount(row("CurrentEquity"), CInt(row("CurrentEquityStatusID")), AssetDebtBase.AmountType.CurrentValue))
                .WriteAttributeString("Balance", AssetsDebts.Assets.GetSaveAmount(row("Balance"), CInt(row("BalanceStatusID")), AssetDebtBase.AmountType.CurrentValue))
                .WriteAttributeString("YourCapitalContrib", AssetsDebts.Assets.GetSaveAmount(row("YourCapitalContrib")))
                .WriteAttributeString("YourShare", AssetsDebts.Assets.GetSaveAmount(row("YourShare")))
                .WriteAttributeString("OtherPartyShare", AssetsDebts.Assets.GetSaveAmount(row("OtherPartyShare")))
                .WriteAttributeString("DistribAmt_H", AssetsDebts.Assets.GetSaveAmount(row("DistribAmt_H")))
                .WriteAttributeString("DistribAmt_W", AssetsDebts.Assets.GetSaveAmount(row("DistribAmt_W")))
                .WriteAttributeString("DistribDebtMthlyAmt_H", AssetsDebts.Assets.GetSaveAmount(row("DistribDebtMthlyAmt_H")))
                .WriteAttributeString("DistribDebtMthlyAmt_W", AssetsDebts.Assets.GetSaveAmount(row("DistribDebtMthlyAmt_W")))

                .WriteEndElement()
            End With
        End If
    End Sub

#End Region

End Class
