' Reads and writes one case file as XML. On read, the file's layout is checked to choose a
' version-specific BaseReader subclass (Ver200, Ver300 or Ver400), and that reader loads the file.
' On save, a version-400 dfs tree is built with an XmlTextWriter into a string, optionally
' alongside export blocks. That tree is reparsed and merged node by node into the reader's own
' document, which is then written to disk. DFReader_ must be set by CreateNewFile or ReadData
' before any member that delegates to it. textWriter_ exists only for the length of a SaveFile
' call, and every Create/Add helper writes through it. Each read and save is bracketed by
' FileSecurity.Security calls that use the same file name and key.
Imports System.Xml
Public Class DataKeeper

    ''' <summary>
    ''' Supplies every value written during a save, and is handed to each reader and exporter this
    ''' class creates.
    ''' </summary>
    Private ParentBO_ As CaseManager
    ''' <summary>
    ''' Nothing until CreateNewFile or ReadData runs, so GetTaxYear, GetTaxFillingState, ImportData,
    ''' FileDataLoad and SaveFile all need one of those first. Each later call to either replaces
    ''' the previous reader.
    ''' </summary>
    Private WithEvents DFReader_ As BaseReader = Nothing

    ''' <summary>
    ''' Recreated by each SaveFile over a StringWriter. The private helpers reach it through the
    ''' TextWriter property, so they only produce output while SaveFile has it open.
    ''' </summary>
    Private textWriter_ As XmlTextWriter
    ''' <summary>
    ''' Set True by ReadData for a file whose only dfs sits under cis. While True, SaveFile throws
    ''' before writing anything.
    ''' </summary>
    Private AskForBackup_ As Boolean = False

#Region " Properties & Methods "
    ' this is to read and write for ver400
    Friend Sub New(ByVal ParentBO As CaseManager)
        ParentBO_ = ParentBO
    End Sub
    ''' <summary>
    ''' ReadData sets this and CreateNewFile clears it. Otherwise only a caller using this setter
    ''' can clear it so that SaveFile will run again.
    ''' </summary>
    Public Property AskForBackup() As Boolean
        Get
            Return AskForBackup_
        End Get
        Set(ByVal Value As Boolean)
            AskForBackup_ = Value
        End Set
    End Property
    Friend ReadOnly Property GetTaxYear() As String
        Get
            Return DFReader_.GetTaxYear
        End Get
    End Property
    Friend ReadOnly Property GetTaxFillingState(ByVal Party As ElbeZa.CDF.Enum.CDFEnum.PartyType) As String
        Get
            Return DFReader_.GetTaxFillingState(Party)
        End Get
    End Property
    ''' <summary>
    ''' A new case always gets the version-400 reader, and the backup flag is cleared so the case
    ''' can be saved straight away.
    ''' </summary>
    Friend Sub CreateNewFile()
        AskForBackup = False
        SetDFDataReaderOject([Enum].CDFEnum.DFFileVersionNum.VER_400)
    End Sub
    ''' <summary>
    ''' An empty FileName does nothing at all: no security calls are made, no reader is created, and
    ''' DFReader_ keeps whatever it held before.
    ''' </summary>
    Friend Sub ReadData(ByVal FileName As String, ByVal KeyValue As String)
        Dim SecurityOpened As Boolean = False
        ' This default stands when the root has neither a dfs child nor a cis/dfs grandchild, so
        ' such a file is read as version 400.
        Dim SupportedVersion As [Enum].CDFEnum.DFFileVersionNum = [Enum].CDFEnum.DFFileVersionNum.VER_400
        Dim FileVersion As String = ""

        Dim SecurityObject As FileSecurity.Security = Nothing
        Dim XmlDoc As System.Xml.XmlDocument
        XmlDoc = Nothing
        Try
            If FileName.Length > 0 Then
                SecurityObject = New FileSecurity.Security
                ' SecurityOpened is set only after secureRead returns. The Finally block's
                ' secureWrite therefore runs only when secureRead succeeded, and it then runs even
                ' if loading or version detection throws.
                SecurityObject.secureRead(FileName.Trim, KeyValue)
                SecurityOpened = True

                XmlDoc = New System.Xml.XmlDocument
                ' This document is used only to detect the version; the chosen reader loads the
                ' file again itself.
                XmlDoc.Load(FileName.Trim)
                ' If the root element is not named valdalor, this returns Nothing and the next
                ' SelectSingleNode throws a NullReferenceException, which the general Catch
                ' rethrows unchanged.
                Dim ElbeZaNode As XmlNode = XmlDoc.SelectSingleNode("valdalor")

                Dim DFNode As XmlNode = ElbeZaNode.SelectSingleNode("dfs")
                ' The decision works like this. With no root/dfs, a cis/dfs selects VER_200 and
                ' sets FileVersion; without cis/dfs the version stays VER_400. With a root/dfs,
                ' the versionNumber attribute decides.
                If DFNode Is Nothing Then
                    SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_400
                    Dim CISNode As XmlNode = ElbeZaNode.SelectSingleNode("cis")
                    If CISNode IsNot Nothing Then
                        Dim DFCISNode As XmlNode = CISNode.SelectSingleNode("dfs")
                        If DFCISNode IsNot Nothing Then
                            ' cis data only
                            SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_200
                            ' A non-empty FileVersion is the only thing that later sets
                            ' AskForBackup and rewrites cis's docVersion, and only this branch
                            ' sets it.
                            FileVersion = CStr(2000)
                        End If
                    End If
                Else
                    ' A root/dfs that has no versionNumber attribute is read with the version-200
                    ' reader.
                    SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_200
                    Dim VerNode As XmlNode = DFNode.Attributes("versionNumber")
                    If VerNode IsNot Nothing Then
                        ' The attribute text is compared against the enum values, the same numeric
                        ' form that Save writes. A value matching none of the five cases,
                        ' including VER_200 itself, throws "Invalid file version."
                        Select Case VerNode.Value
                            Case [Enum].CDFEnum.DFFileVersionNum.VER_300
                                SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_300
                            Case [Enum].CDFEnum.DFFileVersionNum.VER_301
                                SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_301
                            Case [Enum].CDFEnum.DFFileVersionNum.VER_302
                                SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_302
                            Case [Enum].CDFEnum.DFFileVersionNum.VER_303
                                SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_303
                            Case [Enum].CDFEnum.DFFileVersionNum.VER_400
                                SupportedVersion = [Enum].CDFEnum.DFFileVersionNum.VER_400
                            Case Else
                                Throw New Exception("Invalid file version.")
                        End Select
                    End If
                End If
                ' Only now is DFReader_ replaced, so a failure in version detection leaves the
                ' previous reader in place.
                SetDFDataReaderOject(SupportedVersion)
                DFReader_.LoadFile(FileName.Trim)

                ' The docVersion change is made in DFReader_.xmlDoc in memory; nothing is written
                ' to disk here. The raised flag then blocks SaveFile until it is cleared.
                If FileVersion.Trim.Length > 0 Then
                    AskForBackup = True
                    UpdateCISFileVersionNumber(FileVersion.Trim)
                End If
            End If
        Catch ex1 As System.IO.IOException
            ' Any IOException raised while opening, loading or detecting the version is reported
            ' with its own message.
            Throw New Exception(FileName & " could not be opened: " & ex1.Message, ex1)
        Catch ex As Exception
            ' A bare Throw keeps the original stack trace. The IOException handler comes first so
            ' that its wrapping is not bypassed by this broader catch.
            Throw
        Finally
            If SecurityOpened = True Then
                ' secureWrite is called with the same name and key that secureRead used, pairing
                ' the two calls around the load.
                SecurityObject.secureWrite(FileName.Trim, KeyValue)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Precondition: valdalor/cis exists and carries a docVersion attribute. The only caller runs
    ''' this only after valdalor/cis/dfs was found.
    ''' </summary>
    Private Sub UpdateCISFileVersionNumber(ByVal NewVersionNum As String)
        Dim CISNode As XmlNode = Nothing
        Dim ElbeZaNode As XmlNode = DFReader_.xmlDoc.SelectSingleNode("valdalor")
        CISNode = ElbeZaNode.SelectSingleNode("cis")
        ' If cis lacks a docVersion attribute, Attributes returns Nothing and this assignment
        ' throws a NullReferenceException.
        CISNode.Attributes("docVersion").Value = NewVersionNum
    End Sub

    Friend Sub ImportData()
        DFReader_.ImportCISData()
    End Sub
    Friend Sub FileDataLoad()
        DFReader_.LoadData()
    End Sub
    ''' <summary>
    ''' Nothing before the first SaveFile, and already closed once a save finishes.
    ''' </summary>
    Friend ReadOnly Property TextWriter() As XmlTextWriter
        Get
            Return textWriter_
        End Get
    End Property

    ''' <summary>
    ''' Maps the version to its reader: 200 to Ver200, 300 through 303 to Ver300, and 400 to Ver400.
    ''' The callers in this class pass only these values.
    ''' </summary>
    Private Sub SetDFDataReaderOject(ByVal FileVersion As [Enum].CDFEnum.DFFileVersionNum)
        Select Case FileVersion
            Case [Enum].CDFEnum.DFFileVersionNum.VER_200
                DFReader_ = New Ver200(ParentBO_)
            Case [Enum].CDFEnum.DFFileVersionNum.VER_300, [Enum].CDFEnum.DFFileVersionNum.VER_301, [Enum].CDFEnum.DFFileVersionNum.VER_302, [Enum].CDFEnum.DFFileVersionNum.VER_303
                DFReader_ = New Ver300(ParentBO_)
            Case [Enum].CDFEnum.DFFileVersionNum.VER_400
                DFReader_ = New Ver400(ParentBO_)
            Case Else
                Throw New Exception("Invaild File Version.")
        End Select
    End Sub
    ''' <summary>
    ''' The XML is built in memory first, then merged into the reader's loaded document. That
    ''' document is what gets saved, so any content the reader holds that is not regenerated here is
    ''' written back as loaded.
    ''' </summary>
    Friend Sub SaveFile(ByVal FileName As String, ByVal KeyValue As String)
        Dim DFxmlNode, CISxmlNode, LSAxmlNode, ALxmlNode As XmlNode

        Dim XmlDoc As System.Xml.XmlDocument
        Dim sw As System.IO.TextWriter = New System.IO.StringWriter
        textWriter_ = New XmlTextWriter(sw)

        ' The check comes before anything is written, so a refused save leaves the file on disk
        ' untouched.
        If AskForBackup Then
            Throw New Exception(FileName & " can not be saved. File backup is required.")
        End If
        With textWriter_
            .WriteStartDocument()
            .WriteStartElement("valdalor")

            ' Save must run first under valdalor; the dfs lookup below relies on it being the
            ' first dfs in the document.
            Save()
            Dim CISExp As ExportIncomeToCIS
            Dim ALExp As ExportAssetsLiabilitiesToCIS
            Dim LSAExpenses As ExportLSAToCIS
            ' Each exporter runs only when its flag is set, and the flag is cleared right after.
            ' An export block is therefore produced by one save only, unless the flag is raised
            ' again.
            If ParentBO_.IncomeExportToCIS Or ParentBO_.ALExportToCIS Or ParentBO_.ExpenseExportToCIS Then
                If ParentBO_.IncomeExportToCIS = True Then
                    CISExp = New ExportIncomeToCIS(ParentBO_)
                    CISExp.Save()
                    ParentBO_.IncomeExportToCIS = False
                End If
                If ParentBO_.ALExportToCIS = True Then
                    ALExp = New ExportAssetsLiabilitiesToCIS(ParentBO_)
                    ALExp.Save()
                    ParentBO_.ALExportToCIS = False
                End If
                If ParentBO_.ExpenseExportToCIS = True Then
                    LSAExpenses = New ExportLSAToCIS(ParentBO_)
                    LSAExpenses.Save()
                    ParentBO_.ExpenseExportToCIS = False
                End If
            End If
            .WriteEndElement()
            .WriteEndDocument()
            ' Close flushes all output into sw and must come before sw.ToString is read.
            .Close()
        End With

        XmlDoc = New System.Xml.XmlDocument
        XmlDoc.LoadXml(sw.ToString)
        ' Item(0) takes the first dfs in document order. Save writes it first, right under
        ' valdalor, so this is the case data just built. Item returns Nothing when a tag is
        ' absent, which is why the export nodes are checked before merging.
        DFxmlNode = XmlDoc.GetElementsByTagName("dfs").Item(0)
        CISxmlNode = XmlDoc.GetElementsByTagName("ExportIncome").Item(0)
        ALxmlNode = XmlDoc.GetElementsByTagName("ExportAL").Item(0)
        LSAxmlNode = XmlDoc.GetElementsByTagName("ExportExpenses").Item(0)
        With DFReader_
            ' The dfs node is passed without a Nothing check because Save always writes one. The
            ' export nodes are passed only when present.
            .AppendOrReplaceNode(DFxmlNode, "dfs")
            If CISxmlNode IsNot Nothing Then
                .AppendOrReplaceNode(CISxmlNode, "ExportIncome")
            End If
            If ALxmlNode IsNot Nothing Then
                .AppendOrReplaceNode(ALxmlNode, "ExportAL")
            End If
            If LSAxmlNode IsNot Nothing Then
                .AppendOrReplaceNode(LSAxmlNode, "ExportExpenses")
            End If
            ' ParentBO_.ReleaseFile runs immediately before the reader's document is written to
            ' FileName.
            ParentBO_.ReleaseFile()
            .xmlDoc.Save(FileName)
        End With

        ' Runs secureWrite on the file just written, with the key the caller supplied.
        SecureFile(FileName, KeyValue)
    End Sub

    ''' <summary>
    ''' Every save writes the version-400 layout, whatever version was read. A file loaded through
    ''' Ver200 or Ver300 therefore comes back with versionNumber set to VER_400. The enum converts
    ''' to its numeric text, the form ReadData compares against. The children are written in a fixed
    ''' order: caseInfo, taxAnalysis, assetsAndLiabilities, report elements, Calculators and
    ''' LifeStyleAnalysis.
    ''' </summary>
    Private Sub Save()
        With TextWriter
            .WriteStartElement("dfs")
            .WriteAttributeString("versionNumber", [Enum].CDFEnum.DFFileVersionNum.VER_400)
            Call CreateCaseInformation()
            Call CreateTaxAnalysisItems()
            Call CreateAssetsAndLiabilities()
            Call CreateReportItems()
            Call Calculators()
            Call CreateLSA()
            .WriteEndElement()
        End With

    End Sub
    ''' <summary>
    ''' Notes are stored as the description attribute of an empty element rather than as element
    ''' text.
    ''' </summary>
    Private Sub CreateNotesNode(ByVal NodeName As String, ByVal Notes As String)
        With TextWriter
            .WriteStartElement(NodeName)
            .WriteAttributeString("description", Notes)
            .WriteEndElement()
        End With
    End Sub

    Private Sub SecureFile(ByVal FileName As String, ByVal KeyValue As String)
        Dim SecurityObject As FileSecurity.Security = Nothing
        SecurityObject = New FileSecurity.Security
        SecurityObject.secureWrite(FileName.Trim, KeyValue)
    End Sub

#Region " Income and Case Information "

    ''' <summary>
    ''' XmlTextWriter accepts attributes only before an element's first child, so every caseInfo
    ''' attribute is written before caseNotes and CaseItems.
    ''' </summary>
    Private Sub CreateCaseInformation()
        With TextWriter
            .WriteStartElement("caseInfo")
            .WriteAttributeString("docketNumber", ParentBO_.DocketNum)
            .WriteAttributeString("fileNumber", ParentBO_.FileNum)
            .WriteAttributeString("taxYearId", ParentBO_.CaseYearID)
            .WriteAttributeString("marriageDate", ParentBO_.MarriageDate)
            .WriteAttributeString("payorStatusId", ParentBO_.PayorStatusID)
            .WriteAttributeString("currentMarriageChildrenNum", ParentBO_.NumChildrenBelow12)
            .WriteAttributeString("childrenBetween12And17", ParentBO_.ChildrenBetween12And17)
            .WriteAttributeString("totalOverNights", ParentBO_.TotalOverNights)
            .WriteAttributeString("worksheetType", ParentBO_.WorkSheetType)
            CreateNotesNode("caseNotes", ParentBO_.CaseNotes)
            CreateCaseItems()
            .WriteEndElement()
        End With

    End Sub

    Private Sub CreateCaseItems()
        TextWriter.WriteStartElement("CaseItems")
        With ParentBO_
            ' create case elements
            CreateCaseRowItem(BaseReader.CaseItem.Name.ToString, .PayorName, .ReceiverName, .NameNotes)
            CreateCaseRowItem(BaseReader.CaseItem.Gender.ToString, .PayorGender, .ReceiverGender, .GenderNotes)
            CreateCaseRowItem(BaseReader.CaseItem.DOB.ToString, .PayorDOB, .ReceiverDOB, .DOBNotes)
            CreateCaseRowItem(BaseReader.CaseItem.TaxFilingState.ToString, .PayorStateID, .ReceiverStateID, .TFSNotes)
            CreateCaseRowItem(BaseReader.CaseItem.FilingStatus.ToString, .PayorTaxFillingStatusID, .ReceiverTaxFillingStatusID, .FillingNotes)
            CreateCaseRowItem(BaseReader.CaseItem.NumDependents.ToString, .PayorNumDepandent, .ReceiverNumDepandent, .DependentsNotes)
            CreateCaseRowItem(BaseReader.CaseItem.Age.ToString, .PayorAge, .ReceiverAge, .AgeNotes)
            CreateCaseRowItem(BaseReader.CaseItem.Blind.ToString, .PayorBlind, .ReceiverBlind, .BlindNotes)
            CreateCaseRowItem(BaseReader.CaseItem.Disable.ToString, .PayorDisable, .ReceiverDisable, .DisableNotes)
            CreateCaseRowItem(BaseReader.CaseItem.Education.ToString, .PayorEducation, .ReceiverEducation, .EduNotes)
            CreateCaseRowItem(BaseReader.CaseItem.Others.ToString, .PayorOther, .ReceiverOther, .OthersNotes)
            CreateCaseRowItem(BaseReader.CaseItem.OverNights.ToString, .PayorOverNights, .ReceiverOverNights, .OthersNotes)
            ' The health-care and child-care expense rows carry no notes, so their notes attribute
            ' is written as an empty string.
            CreateCaseRowItem(BaseReader.CaseItem.HealthCareExp.ToString, .PayorPaidHealthExp, .ReceiverPaidHealthExp, "")
            CreateCaseRowItem(BaseReader.CaseItem.ChildCareExp.ToString, .PayorPaidChildExp, .ReceiverPaidChildExp, "")
        End With
        ' end of case items

        TextWriter.WriteEndElement()
    End Sub
    ''' <summary>
    ''' The enum name serves as both the element name and the id. For CaseItem.DOB the output is an
    ''' empty DOB element with id "DOB" plus the payor, receiver and notes attributes.
    ''' </summary>
    Private Sub CreateCaseRowItem(ByVal NodeName As String, ByVal PayorVal As String, ByVal ReceiverVal As String, ByVal Notes As String)
        With TextWriter
            .WriteStartElement(NodeName)
            .WriteAttributeString("id", NodeName)
            .WriteAttributeString("payor", PayorVal)
            .WriteAttributeString("receiver", ReceiverVal)
            .WriteAttributeString("notes", Notes)
            .WriteEndElement()
        End With
    End Sub

#End Region

#Region " Tax Analysis Items "

    Private Sub CreateTaxAnalysisItems()
        With TextWriter
            .WriteStartElement("taxAnalysis")

            CreateNotesNode("IncomeNotes", ParentBO_.IncomeNotes)
            CreateNotesNode("FedTaxNotes", ParentBO_.FedTaxNotes)
            CreateNotesNode("StateTaxNotes", ParentBO_.StateTaxNotes)

            ' creating tax analysis items
            .WriteStartElement("TaxItems")
            Dim row As DataRow
            ' Every row is visited, but AddTaxAnalysisRowItem drops rows whose two values are both
            ' zero.
            For Each row In ParentBO_.DataItemsObject.DataTable.Rows
                Call AddTaxAnalysisRowItem(row)
            Next
            .WriteEndElement()
            ' end of of tax analysis items

            .WriteEndElement()
        End With
    End Sub

    Private Sub AddTaxAnalysisRowItem(ByVal row As DataRow)
        ' Both columns are assigned to Double, so a null PayorValue or ReceiverValue throws before
        ' the zero test.
        Dim PayorValue As Double = row("PayorValue")
        Dim ReceiverValue As Double = row("ReceiverValue")

        ' For example, payor 0 and receiver 1500 is written, while payor 0 and receiver 0 produces
        ' no element.
        If PayorValue <> 0 Or ReceiverValue <> 0 Then
            ' The element name embeds the id; DataItemID 17 gives an item17 element with id "17".
            ' The notes attribute is left out when the column is null.
            Dim NodeName As String = "item" & row("DataItemID").ToString()

            With TextWriter
                .WriteStartElement(NodeName)
                .WriteAttributeString("id", row("DataItemID").ToString())
                .WriteAttributeString("description", row("DataItemDesc").ToString())
                .WriteAttributeString("payor", PayorValue.ToString())
                .WriteAttributeString("receiver", ReceiverValue.ToString())
                If Not row.IsNull("Notes") Then
                    .WriteAttributeString("notes", row("Notes").ToString())
                End If
                .WriteEndElement()
            End With

        End If
    End Sub

#End Region

#Region " Assets and Liabilities "
    ''' <summary>
    ''' Assets are always written before Liabilities, each as its own child element.
    ''' </summary>
    Private Sub CreateAssetsAndLiabilities()
        With TextWriter
            .WriteStartElement("assetsAndLiabilities")
            Call CreateAssetsLiabilitiesItems([Enum].CDFEnum.AssetLiability.Asset)
            Call CreateAssetsLiabilitiesItems([Enum].CDFEnum.AssetLiability.Liability)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Only Asset and Liability are handled. Any other value leaves DT as Nothing and fails at
    ''' DT.Rows.
    ''' </summary>
    Private Sub CreateAssetsLiabilitiesItems(ByVal NodeType As [Enum].CDFEnum.AssetLiability)
        Dim LowerNodeName As String = ""
        Dim DT As DataTable = Nothing
        Select Case NodeType
            Case [Enum].CDFEnum.AssetLiability.Asset
                LowerNodeName = "Assets"
                DT = ParentBO_.Assets.DataTable
            Case [Enum].CDFEnum.AssetLiability.Liability
                LowerNodeName = "Liabilities"
                DT = ParentBO_.Liabilities.DataTable
        End Select
        With TextWriter
            Dim RowNum As Integer
            .WriteStartElement(LowerNodeName)
            ' RowNum is the row's position in the table, not a count of written rows. If row 1 is
            ' skipped, the output holds item0 and item2.
            For RowNum = 0 To DT.Rows.Count - 1
                Call AddAssetLiabilityRowItem(DT.Rows.Item(RowNum), RowNum)
            Next
            .WriteEndElement()
        End With
    End Sub

    Private Sub AddAssetLiabilityRowItem(ByVal row As DataRow, ByVal RowNum As Integer)
        Dim Description As String
        Description = ""
        If Not row.IsNull("Description") Then
            Description = row("Description")
        End If
        ' A row is written when any test holds: a non-blank description, non-zero TitleID, Exempt
        ' set, non-zero CurrentValue, non-zero AmtSubjectToDisburse, or a present EvalDate. Or
        ' does not short-circuit, so every conversion runs on every row.
        If Description.Trim.Length > 0 Or _
        Not CInt(row("TitleID")) = 0 Or _
        CBool(row("Exempt")) Or _
        row("CurrentValue") <> 0 Or _
        row("AmtSubjectToDisburse") <> 0 Or _
        Not row.IsNull("EvalDate") Then
            Dim NodeName As String = "item" & RowNum.ToString
            With TextWriter
                .WriteStartElement(NodeName)

                .WriteAttributeString("description", Description.Trim)
                .WriteAttributeString("groupId", row("GroupID").ToString)
                .WriteAttributeString("title", row("TitleID").ToString)
                .WriteAttributeString("exempt", row("Exempt").ToString)
                ' Money values are written with two decimals; 1234.5 becomes "1234.50".
                .WriteAttributeString("currentValue", Format(row("CurrentValue"), "0.00"))
                ' A null EvalDate is written as an empty string.
                .WriteAttributeString("dateOfEvaluation", row("EvalDate").ToString)
                .WriteAttributeString("distributionAmount", Format(row("AmtSubjectToDisburse"), "0.00"))
                .WriteAttributeString("eqValueH", Format(row("EquitableDistributionValue"), "0.00"))
                .WriteAttributeString("eqType", row("EquitableDistributionTypeID").ToString)
                .WriteAttributeString("efValueH", Format(row("EffectuatingDistributionValue"), "0.00"))
                .WriteAttributeString("efType", row("EffectuatingDistributionTypeID").ToString)

                .WriteEndElement()
            End With
        End If

    End Sub

#End Region

#Region " Reports "

    ''' <summary>
    ''' The two payment reports appear only when they hold a non-zero amount, while the tradeoff
    ''' element is always written.
    ''' </summary>
    Private Sub CreateReportItems()
        ' Report 2 ==> alimony/childsupport paid item
        Call CreateAlimonyChildPaymentReportItem([Enum].CDFEnum.AliVsCSReport.AlimonyChildPaymentReport)

        ' Report 3 ==> alimony received item
        Call CreateAlimonyChildPaymentReportItem([Enum].CDFEnum.AliVsCSReport.ReceiverAlimonyBudgetReport)

        ' CRLAliVsCSTradeBO ==> alimony/childsupport Tardeoff item
        Call CreateAlimonyChildTradeoffReportItem()

    End Sub

    Private Sub CreateReportParamItem(ByVal ParamName As String, ByVal ParamValue As String)
        With TextWriter
            .WriteStartElement(ParamName)
            .WriteAttributeString("description", ParamValue)
            .WriteEndElement()
        End With
    End Sub

    ' alimony and children payment
    Private Sub CreateAlimonyChildPaymentReportItem(ByVal ReportID As [Enum].CDFEnum.AliVsCSReport)

        Dim NodeName As String = ""

        Select Case ReportID
            Case [Enum].CDFEnum.AliVsCSReport.AlimonyChildPaymentReport
                NodeName = "AlimonyChildPaymentReport"
            Case [Enum].CDFEnum.AliVsCSReport.ReceiverAlimonyBudgetReport
                NodeName = "ReceiverAlimonyBudgetReport"
        End Select

        ' With no non-zero Case value, the report element is omitted entirely rather than written
        ' empty.
        If AlimonyChildReportDataExists(ReportID) Then
            With TextWriter
                .WriteStartElement(NodeName)

                ' Child-support parameters come before alimony parameters inside the report
                ' element.
                CreateACPReportParams(ReportID, [Enum].CDFEnum.AliCSPaymentParamType.ChildSupportParam)
                CreateACPReportParams(ReportID, [Enum].CDFEnum.AliCSPaymentParamType.AlimonyParam)

                .WriteEndElement()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Checks rows 1 and 2 from the report's business object, and columns Case1 to Case5 in each.
    ''' Null and zero cells are ignored, and rows that are Nothing are skipped. For example, row 1
    ''' all null and row 2 with Case3 = 250 returns True at that cell.
    ''' </summary>
    Private Function AlimonyChildReportDataExists(ByVal ReportID As [Enum].CDFEnum.AliVsCSReport) As Boolean
        Dim ParType As Integer
        For ParType = 1 To 2
            Dim ACPReportRow As DataRow = Nothing
            Select Case ReportID
                Case [Enum].CDFEnum.AliVsCSReport.AlimonyChildPaymentReport
                    ACPReportRow = ParentBO_.AlimonyChildPaymentBO(ParType)

                Case [Enum].CDFEnum.AliVsCSReport.ReceiverAlimonyBudgetReport
                    ACPReportRow = ParentBO_.ReceiverAlimonyBudgetBO(ParType)
            End Select
            If ACPReportRow IsNot Nothing Then
                Dim IndexNum As Integer = 1
                For IndexNum = 1 To 5
                    If ACPReportRow.IsNull("Case" & IndexNum.ToString) = False Then
                        If Not (ACPReportRow("Case" & IndexNum.ToString) = 0) Then
                            Return True
                        End If
                    End If
                Next
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Element names join the enum name with a suffix, giving for example
    ''' ChildSupportParamPaymentFrequencyID and ChildSupportParamCase1 through
    ''' ChildSupportParamCase5.
    ''' </summary>
    Private Sub CreateACPReportParams(ByVal ReportID As [Enum].CDFEnum.AliVsCSReport, ByVal ParamType As [Enum].CDFEnum.AliCSPaymentParamType)
        Dim ACPReportRow As DataRow = Nothing
        Select Case ReportID
            Case [Enum].CDFEnum.AliVsCSReport.AlimonyChildPaymentReport
                ACPReportRow = ParentBO_.AlimonyChildPaymentBO(ParamType)

            Case [Enum].CDFEnum.AliVsCSReport.ReceiverAlimonyBudgetReport
                ACPReportRow = ParentBO_.ReceiverAlimonyBudgetBO(ParamType)
        End Select

        If ACPReportRow IsNot Nothing Then
            CreateReportParamItem(ParamType.ToString & "PaymentFrequencyID", ACPReportRow("PaymentFrequencyID"))
            CreateReportParamItem(ParamType.ToString & "PayingPartyID", ACPReportRow("PayingPartyID"))
            Dim IndexNum As Integer = 1
            For IndexNum = 1 To 5
                ' A null Case cell is written as "0", so all five Case elements are always
                ' present.
                CreateReportParamItem(ParamType.ToString & "Case" & IndexNum.ToString, If(ACPReportRow.IsNull("Case" & IndexNum.ToString), 0, ACPReportRow("Case" & IndexNum.ToString)))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Both tradeoff attributes are written before the two child elements, because the writer
    ''' accepts attributes only before child content.
    ''' </summary>
    Private Sub CreateAlimonyChildTradeoffReportItem()
        Dim NodeName As String = "AlimonyChildTradeoffReport"
        With TextWriter
            .WriteStartElement(NodeName)
            .WriteAttributeString("AnalysisStepsNum", ParentBO_.AlimonyChildTradeoffBO.AnalysisSteps)
            .WriteAttributeString("FixedChildSupport", ParentBO_.AlimonyChildTradeoffBO.FixedChildSupportFlag)

            ' The child element names are the enum member names, ChildSupportParam and
            ' AlimonyParam. Only the alimony child also carries the from/to amount range.
            .WriteStartElement([Enum].CDFEnum.AliCSPaymentParamType.ChildSupportParam.ToString)
            .WriteAttributeString("PaymentFrequencyID", ParentBO_.AlimonyChildTradeoffBO.ChildSupportPayFrequencyID)
            .WriteAttributeString("AliCSValue", ParentBO_.AlimonyChildTradeoffBO.ChildSupportAmt)
            .WriteEndElement()

            .WriteStartElement([Enum].CDFEnum.AliCSPaymentParamType.AlimonyParam.ToString)
            .WriteAttributeString("PaymentFrequencyID", ParentBO_.AlimonyChildTradeoffBO.AlimonyPayFrequencyID)
            .WriteAttributeString("AliCSValue", ParentBO_.AlimonyChildTradeoffBO.AlimonyAmt)
            .WriteAttributeString("AliFromAmt", ParentBO_.AlimonyChildTradeoffBO.AlimonyFromAmt)
            .WriteAttributeString("AliToAmt", ParentBO_.AlimonyChildTradeoffBO.AlimonyToAmt)
            .WriteEndElement()

            .WriteEndElement()
        End With
    End Sub
#End Region

#Region " Calculators "

    ''' <summary>
    ''' The four calculator elements are written in a fixed order: MultiPaymentPresentValue,
    ''' AlimonyRecapture, PensionValue and DateDuration.
    ''' </summary>
    Private Sub Calculators()
        With TextWriter
            .WriteStartElement("Calculators")
            'NodeMultiPaymentPresentValue
            Call CreateMPPV()
            'NodeAlimonyRecapture
            Call CreateAlimonyRecapture()
            ' Pension value
            Call CreatePensionValue()

            'date duration
            CreateDateDuration()
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Each calculator is one empty element whose attributes are the business object's properties
    ''' converted to text, with no filtering of zero or empty values.
    ''' </summary>
    Private Sub CreateMPPV()
        With TextWriter
            .WriteStartElement("MultiPaymentPresentValue")
            .WriteAttributeString("paymentamount", ParentBO_.MultiPaymentPresentValueBO.PaymentAmount)
            .WriteAttributeString("paymenttype", ParentBO_.MultiPaymentPresentValueBO.PaymentType)
            .WriteAttributeString("paymentduration", ParentBO_.MultiPaymentPresentValueBO.PaymentDuration)
            .WriteAttributeString("paymentdurationtype", ParentBO_.MultiPaymentPresentValueBO.PaymentDurationType)
            .WriteAttributeString("probabilitycontinuation", ParentBO_.MultiPaymentPresentValueBO.ProbabilityContinuation)
            .WriteAttributeString("PayableType", ParentBO_.MultiPaymentPresentValueBO.PayableType)
            .WriteAttributeString("payormarginalfedtaxrate", ParentBO_.MultiPaymentPresentValueBO.PayorMarginalFedTaxRate)
            .WriteAttributeString("payormarginalstatetaxrate", ParentBO_.MultiPaymentPresentValueBO.PayorMarginalStateTaxRate)
            .WriteAttributeString("recievermarginalredtaxrate", ParentBO_.MultiPaymentPresentValueBO.RecieverMarginalFedTaxRate)
            .WriteAttributeString("recievermarginalstatetaxrate", ParentBO_.MultiPaymentPresentValueBO.RecieverMarginalStateTaxRate)
            .WriteAttributeString("payorpretaxinterestrateassumption", ParentBO_.MultiPaymentPresentValueBO.PayorPreTaxInterestRateAssumption)
            .WriteAttributeString("recieverpretaxinterestrateassumption", ParentBO_.MultiPaymentPresentValueBO.RecieverPreTaxInterestRateAssumption)
            .WriteEndElement()
        End With
    End Sub
    Private Sub CreateAlimonyRecapture()
        With TextWriter
            .WriteStartElement("AlimonyRecapture")
            .WriteAttributeString("Y1ProposedPaymentAmount", ParentBO_.AlimonyRecaptureBO.Y1ProposedPaymentAmount)
            .WriteAttributeString("Y2ProposedPaymentAmount", ParentBO_.AlimonyRecaptureBO.Y2ProposedPaymentAmount)
            .WriteAttributeString("Y3ProposedPaymentAmount", ParentBO_.AlimonyRecaptureBO.Y3ProposedPaymentAmount)
            .WriteAttributeString("PayorMarginalFedTaxRate", ParentBO_.AlimonyRecaptureBO.PayorMarginalFedTaxRate)
            .WriteAttributeString("PayorMarginalStateTaxRate", ParentBO_.AlimonyRecaptureBO.PayorMarginalStateTaxRate)
            .WriteAttributeString("ReceiverMarginalFedTaxRate", ParentBO_.AlimonyRecaptureBO.ReceiverMarginalFedTaxRate)
            .WriteAttributeString("ReceiverMarginalStateTaxRate", ParentBO_.AlimonyRecaptureBO.ReceiverMarginalStateTaxRate)
            .WriteEndElement()
        End With
    End Sub
    Private Sub CreatePensionValue()
        With TextWriter
            .WriteStartElement("PensionValue")

            .WriteAttributeString("PensionEstFor", ParentBO_.PensionValueBO.PensionEstFor)
            .WriteAttributeString("EqtDisCutOffDt", ParentBO_.PensionValueBO.EqtDisCutOffDt)
            .WriteAttributeString("ValuationDt", ParentBO_.PensionValueBO.ValuationDt)
            .WriteAttributeString("PlanEntryDt", ParentBO_.PensionValueBO.PlanEntryDt)
            .WriteAttributeString("RetirementAge", ParentBO_.PensionValueBO.RetirementAge)
            .WriteAttributeString("MonthlyPensionAmt", ParentBO_.PensionValueBO.MonthlyPensionAmt)
            .WriteAttributeString("CostOfLivingAdj", ParentBO_.PensionValueBO.CostOfLivingAdj)
            .WriteAttributeString("PreRetireInterestRateAssumption", ParentBO_.PensionValueBO.PreRetireInterestRateAssumption)
            .WriteAttributeString("PostRetireInterestRateAssumption", ParentBO_.PensionValueBO.PostRetireInterestRateAssumption)
            .WriteAttributeString("ExpectancyTable", ParentBO_.PensionValueBO.ExpectancyTable)
            .WriteAttributeString("ConvertureFactor", ParentBO_.PensionValueBO.ConvertureFactor)

            .WriteEndElement()
        End With
    End Sub
    Private Sub CreateDateDuration()
        With TextWriter
            .WriteStartElement("DateDuration")

            .WriteAttributeString("StartDate", ParentBO_.DateDurationBO.StartDt)
            .WriteAttributeString("EndDate", ParentBO_.DateDurationBO.EndDt)
            .WriteAttributeString("IncludeEndDate", ParentBO_.DateDurationBO.IncludeEndDate)

            .WriteEndElement()
        End With
    End Sub
#End Region


#Region " LSA "

    ''' <summary>
    ''' LSAFor is written before any AccountName child so that it stays an attribute of
    ''' LifeStyleAnalysis.
    ''' </summary>
    Private Sub CreateLSA()
        With TextWriter
            .WriteStartElement("LifeStyleAnalysis")
            .WriteAttributeString("LSAFor", ParentBO_.LifeStyleAnalyzerBO.LSAnalysis4)
            Call CreateAccounts()
            .WriteEndElement()
        End With
    End Sub

    Private Sub CreateAccounts()
        ' create accounts
        Dim AcNameTable As DataTable = ParentBO_.LifeStyleAnalyzerBO.AccountName()
        Dim AcNameRow As DataRow
        For Each AcNameRow In AcNameTable.Rows
            TextWriter.WriteStartElement("AccountName")
            ' The caller opens the AccountName element and AddAccount fills its attributes. Those
            ' must be written before CreateStatements adds Statement children.
            Call AddAccount(AcNameRow)
            TextWriter.WriteEndElement()
        Next
    End Sub
    Private Sub AddAccount(ByVal ActNameRow As DataRow)
        With TextWriter
            .WriteAttributeString("AccountNameID", ActNameRow("AccountNameID").ToString)
            .WriteAttributeString("AccountTypeID", ActNameRow("AccountTypeID"))
            .WriteAttributeString("Description", ActNameRow("Description"))
        End With
        Call CreateStatements(ActNameRow)
    End Sub
    Private Sub CreateStatements(ByVal ActNameRow As DataRow)
        ' Statements are found through the data relation named AcNameStatID, which must exist in
        ' the row's DataSet. An account with no statements gets an empty AccountName element.
        Dim StRows() As DataRow = ActNameRow.GetChildRows("AcNameStatID")
        Dim StRow As DataRow
        For Each StRow In StRows
            TextWriter.WriteStartElement("Statement")
            Call AddStatement(StRow)
            TextWriter.WriteEndElement()
        Next
    End Sub
    Private Sub AddStatement(ByVal StRow As DataRow)

        With TextWriter
            .WriteAttributeString("StatementID", StRow("StatementID").ToString)
            .WriteAttributeString("AccountNameID", StRow("AccountNameID").ToString)
            .WriteAttributeString("StatementDate", StRow("StatementDate").ToString)
            .WriteAttributeString("StatementBegBalance", Format(StRow("StatementBeginingBalance"), "0.00"))
            .WriteAttributeString("StatementEndBalance", Format(StRow("StatementEndingBalance"), "0.00"))
            ' Called after the statement's attributes, because Transaction children cannot precede
            ' them.
            Call CreateTransactions(StRow)
        End With
    End Sub

    Private Sub CreateTransactions(ByVal StRow As DataRow)
        ' Transactions are found through the AcStatTransID relation between statement rows and
        ' transaction rows.
        Dim TRows() As DataRow = StRow.GetChildRows("AcStatTransID")
        Dim TransRow As DataRow
        For Each TransRow In TRows
            TextWriter.WriteStartElement("Transaction")
            Call AddTransaction(TransRow)
            TextWriter.WriteEndElement()
        Next
    End Sub

    Private Sub AddTransaction(ByVal TransRow As DataRow)
        With TextWriter
            .WriteAttributeString("TransactionID", TransRow("TransactionID").ToString)
            .WriteAttributeString("StatementID", TransRow("StatementID").ToString)
            .WriteAttributeString("TransDate", TransRow("TransDate").ToString)
            .WriteAttributeString("Payee", TransRow("Payee").ToString)
            ' Amount is written with two decimals, matching the balances on the parent Statement.
            .WriteAttributeString("Amount", Format(TransRow("Amount"), "0.00"))
            .WriteAttributeString("Category", TransRow("Category").ToString)
            .WriteAttributeString("TransType", TransRow("TransType").ToString)
            .WriteAttributeString("ExemptFlag", TransRow("ExemptFlag").ToString)
            .WriteAttributeString("Memo", Format(TransRow("Memo").ToString, ""))
        End With
    End Sub

#End Region


#End Region
End Class
