' Reads an XML case file into the business objects reached through CaseManager_, one element under
' /valdalor/cis at a time. LoadFile loads the file into xmlDoc_ and then calls the subclass's
' Load, which picks which loaders run and in what order. Most Protected Overridable loaders find
' their own element under cis and return quietly when it is absent. Private helpers fill layered
' party objects, expense lines, calculated amounts and DataRow lists, and abstract hooks let
' subclasses read format-specific extras at fixed points. AppendOrReplaceNode and DeleteNode edit
' the same in-memory document, and two functions normalise phone and SSN text.
Imports ElbeZa.SupportNY.Common

''' <summary>
''' Base class that reads an XML case file laid out as /valdalor/cis/&lt;section&gt; into the
''' business objects held by CaseManager. Subclasses decide the order of the Load steps and read
''' the parts that depend on the file format.
''' </summary>
Public MustInherit Class BaseEzSuppNYFile
#Region "Private Variables"
    ''' <summary>
    ''' Protected so that a subclass's Load order and its hook methods write into the same case
    ''' objects the base loaders fill. The constructor sets it once and nothing here replaces it, so
    ''' every loader targets one case manager for the life of the instance.
    ''' </summary>
    Protected CaseManager_ As CaseManager
    ''' <summary>
    ''' The one document that every loader and both editing methods work on. It exists from
    ''' construction but stays empty until LoadFile succeeds, so loaders that check for valdalor
    ''' return at once, and those that require valdalor cannot run before then.
    ''' </summary>
    Private xmlDoc_ As System.Xml.XmlDocument
    ''' <summary>
    ''' Used both as the cap on digits gathered by GetFormattedPhoneString and as the exact count
    ''' the result must reach to be kept. Changing it changes both rules at once.
    ''' </summary>
    Const MAX_PHONE_LENGTH = 10
    ''' <summary>
    ''' The same double role for GetFormattedSSNString: the digit cap and the exact length required
    ''' before the value is formatted.
    ''' </summary>
    Const MAX_SSN_LENGTH = 9
#End Region
#Region "Properties"
    ''' <summary>
    ''' Returns the live document, not a copy. Nodes added through AppendOrReplaceNode or removed
    ''' through DeleteNode are what a caller sees when it reads or saves the document from here.
    ''' </summary>
    Public ReadOnly Property xmlDoc() As System.Xml.XmlDocument
        Get
            Return xmlDoc_
        End Get
    End Property
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Friend, so only code in this assembly can construct a subclass. The case manager is stored
    ''' and an empty document is created before any loading, so every loader has a target and a
    ''' document to read even before a file is given.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager
        xmlDoc_ = New System.Xml.XmlDocument
    End Sub
#End Region
#Region "Generic Load File Function"
    ''' <summary>
    ''' Loads FileName into xmlDoc_, replacing whatever the document held, and only then passes
    ''' control to the subclass's Load. An empty name makes the whole call do nothing, so Load never
    ''' runs and the case objects keep their current values. A file that cannot be opened or parsed
    ''' makes XmlDocument.Load throw before Load is reached.
    ''' </summary>
    Friend Sub LoadFile(ByVal FileName As String)
        If (FileName.Length > 0) Then
            'Copy copy of the input file into the output file
            xmlDoc_.Load(FileName)
            ' Load has to follow the document load because every loader navigates xmlDoc_ from its
            ' valdalor root. Calling the loaders in any other way would read the previous document
            ' or an empty one.
            Load()
        End If
    End Sub
#End Region
#Region "Generic Delete Form"
#Region "Add Or Replace Form Node in Xml Doc"
    ''' <summary>
    ''' Adds node under the valdalor root, or replaces the first element named strCompName. A
    ''' node of Nothing is ignored.
    ''' </summary>
    Friend Sub AppendOrReplaceNode(ByVal node As System.Xml.XmlNode, ByVal strCompName As String)
        ' A Nothing node makes the call do nothing, so callers can pass the result of a lookup
        ' without checking it first.
        If node Is Nothing Then
            Exit Sub
        End If

        Dim elbeZaNode As System.Xml.XmlNode
        Dim tmpNode As System.Xml.XmlNode

        With xmlDoc_
            ' ImportNode makes a deep copy owned by xmlDoc_, so node may belong to another
            ' document. The caller's own node is never inserted, and changes made to it afterwards
            ' do not reach this document.
            tmpNode = .ImportNode(node, True)

            ' Indexing a node list past its end returns Nothing, so an empty document falls
            ' through to creating the valdalor root.
            elbeZaNode = .GetElementsByTagName("valdalor")(0)

            If elbeZaNode Is Nothing Then
                ' When there is no valdalor element, the root is created and appended to the
                ' document.
                elbeZaNode = .CreateElement("valdalor")
                ' Appending at document level only works while the document has no root element
                ' yet, because XmlDocument allows a single document element. A document whose root
                ' has another name would make this append throw.
                .AppendChild(elbeZaNode)
            End If
            'See if the form node exists before adding it to the doc
            Dim xmlStateNode As System.Xml.XmlNode = .GetElementsByTagName(strCompName)(0)

            ' strCompName is looked up by tag name across the whole document, so the first match
            ' anywhere decides between appending and replacing. Example: calling this twice with
            ' elements named X appends the first X under valdalor and then replaces it, leaving
            ' one X child.
            If xmlStateNode Is Nothing Then
                elbeZaNode.AppendChild(tmpNode)
            Else
                ' ReplaceChild requires the found node to be a direct child of the valdalor
                ' element; a match deeper in the tree makes it throw instead of replacing.
                elbeZaNode.ReplaceChild(tmpNode, xmlStateNode)
            End If

        End With
    End Sub
#End Region
#Region "Delete Form Node from the Xml Doc"
    'Takes in the Node Name(Form Name) and Deletes it from the Doc
    Friend Sub DeleteNode(ByVal parentName As String, ByVal NodeToBeRemoved As String)
        ' The parent is the first element named parentName anywhere in the document. When no such
        ' element exists, or nothing matches below it, the call changes nothing.
        Dim xmlParentNode, xmlNodeToBeRemoved As System.Xml.XmlNode
        xmlParentNode = xmlDoc_.GetElementsByTagName(parentName)(0)
        If xmlParentNode IsNot Nothing Then
            ' NodeToBeRemoved is evaluated as an XPath expression relative to the parent.
            ' RemoveChild accepts only a direct child, so the expression has to select one; a
            ' plain element name does this.
            xmlNodeToBeRemoved = xmlParentNode.SelectSingleNode(NodeToBeRemoved)
            'Remove it from the Doc
            If xmlNodeToBeRemoved IsNot Nothing Then
                xmlParentNode.RemoveChild(xmlNodeToBeRemoved)
            End If
        End If
    End Sub

#End Region
#End Region
#Region "Load Functions"
#Region "Document Specific Functions"
    ''' <summary>
    ''' Each subclass implements this to call the loaders below in the order its file format needs.
    ''' LoadFile calls it once the document is loaded; the base class calls it nowhere else.
    ''' </summary>
    Friend MustOverride Sub Load()

    ''' <summary>
    ''' Called by LoadMainPartyInfo after the PartyBase fields, mi, phone2 and cellphone are set and
    ''' before Notes and dob are read. An override therefore sees those fields filled, and anything
    ''' it puts in Notes or BirthDate is overwritten straight afterwards.
    ''' </summary>
    Protected MustOverride Sub LoadMainPartyAdditionalInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As System.Xml.XmlNode)

    ''' <summary>
    ''' Called by LoadGINode with the GI element, after the four dates are read and before
    ''' GeneralInfoNotes.
    ''' </summary>
    Protected MustOverride Sub LoadGenAdditionalInfo(ByVal GINode As System.Xml.XmlNode)

    ''' <summary>
    ''' Called by LoadChildrenNode with the CI element, after childinfonotes is read and before
    ''' either group of child rows is added.
    ''' </summary>
    Protected MustOverride Sub LoadChildrenAdditionalInfo(ByVal ChildrenNode As System.Xml.XmlNode)

    'move common nodes to here
    Protected Overridable Sub LoadMainNode()
        ' Checks the ezsupportstate attribute on cis. A cis without that attribute, or with any
        ' value other than NY, makes this throw; a file with no cis element at all passes. There
        ' is no early return for a missing valdalor, so that element has to exist before this
        ' runs.
        Dim elbeZaNode, cisNode, StateNode As System.Xml.XmlNode
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")

        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode IsNot Nothing Then
            StateNode = cisNode.Attributes.GetNamedItem("ezsupportstate")
            If StateNode Is Nothing Then
                Throw New System.Exception("Invalid EZSupport File.")
            Else
                If cisNode.Attributes.GetNamedItem("ezsupportstate").Value <> "NY" Then
                    If cisNode.Attributes.GetNamedItem("ezsupportstate").Value <> "NY" Then
                        Throw New System.Exception("Invalid EZSupport File.")
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies the GI element's attributes into GeneralInfoBO. Every attribute read here is
    ''' required: GetNamedItem returns Nothing for a missing attribute, and reading Value from it
    ''' throws, so an incomplete GI ends the load partway through.
    ''' </summary>
    Protected Overridable Sub LoadGINode()
        Dim elbeZaNode, cisNode, GINode As System.Xml.XmlNode
        Dim tmpDate As DateTime = DateTime.MinValue.ToShortDateString

        'See if there is General Info node
        'if there is load it else give defaults
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        GINode = cisNode.SelectSingleNode("GI")
        If GINode Is Nothing Then Exit Sub

        With CaseManager_.GeneralInfoBO
            'Load all General info node attributes and child nodes
            tmpDate = GINode.Attributes.GetNamedItem("PrepareDate").Value
            .PreparedDate = tmpDate.ToShortDateString
            If tmpDate.ToShortDateString <> DateTime.MinValue.ToShortDateString Then .PrepareDateExists = True
            .Court = GINode.Attributes.GetNamedItem("Court").Value
            .County = GINode.Attributes.GetNamedItem("County").Value
            .InternalFileNoOrCaseName = GINode.Attributes.GetNamedItem("InternalFileNo_CaseName").Value
            .IndexNo = GINode.Attributes.GetNamedItem("IndexNo").Value
            .DocketNo = GINode.Attributes.GetNamedItem("DocketNo").Value
            .AttorneyFor = GINode.Attributes.GetNamedItem("AttFor").Value
            .PlaintiffIs = GINode.Attributes.GetNamedItem("Petitioner_Es").Value
            ' MarriageDate follows the same conversion and flag rule as PrepareDate.
            tmpDate = GINode.Attributes.GetNamedItem("MarriageDate").Value
            .MarriageDate = tmpDate.ToShortDateString
            If tmpDate.ToShortDateString <> DateTime.MinValue.ToShortDateString Then .MarriageDateExists = True

            ' The attribute is read under the spelling SeperationDate, and the file has to use
            ' that spelling or the read throws. The same flag rule as the other dates then applies
            ' to SeparationDateExists.
            tmpDate = GINode.Attributes.GetNamedItem("SeperationDate").Value
            .SeparationDate = tmpDate.ToShortDateString
            If tmpDate.ToShortDateString <> DateTime.MinValue.ToShortDateString Then .SeparationDateExists = True

            tmpDate = GINode.Attributes.GetNamedItem("ComplaintDate").Value
            .ComplaintDate = tmpDate.ToShortDateString
            If tmpDate.ToShortDateString <> DateTime.MinValue.ToShortDateString Then .ComplaintDateExists = True

            ' The subclass hook runs before Notes is read, so an override that sets Notes has its
            ' value replaced by GeneralInfoNotes.
            LoadGenAdditionalInfo(GINode)

            .Notes = GINode.Attributes.GetNamedItem("GeneralInfoNotes").Value
        End With
    End Sub

    ''' <summary>
    ''' Fills WifeInfoBO from the WI element through the shared main-party path. It then adds
    ''' maidenname, which only this party reads and which is required whenever WI exists.
    ''' </summary>
    Protected Overridable Sub LoadWifeNode()
        Dim elbeZaNode, cisNode, WINode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        WINode = cisNode.SelectSingleNode("WI")
        If WINode Is Nothing Then Exit Sub

        LoadMainPartyInfo(CaseManager_.WifeInfoBO, WINode)
        With CaseManager_.WifeInfoBO
            .MaidenName = WINode.Attributes.GetNamedItem("maidenname").Value
        End With
    End Sub
#End Region
    ''' <summary>
    ''' Follows the same path as LoadWifeNode for the HI element and HusbandInfoBO, with no extra
    ''' attribute. In this method the variable WINode holds the cis element.
    ''' </summary>
    Protected Overridable Sub LoadHusbandNode()
        Dim elbeZaNode, WINode, HINode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        WINode = elbeZaNode.SelectSingleNode("cis")
        If WINode Is Nothing Then Exit Sub
        HINode = WINode.SelectSingleNode("HI")
        If HINode Is Nothing Then Exit Sub
        LoadMainPartyInfo(CaseManager_.HusbandInfoBO, HINode)
    End Sub

    ''' <summary>
    ''' Loads an extra party from the cis child named OtherNodeName, so one method serves several
    ''' such elements. After the main-party fields it reads Sex and Relation; both are required
    ''' whenever the element exists.
    ''' </summary>
    Protected Overridable Sub LoadOtherNode(ByVal Other_Party_BO As OtherInfo, ByVal OtherNodeName As String)
        Dim elbeZaNode, WINode, OtherNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        WINode = elbeZaNode.SelectSingleNode("cis")
        If WINode Is Nothing Then Exit Sub
        OtherNode = WINode.SelectSingleNode(OtherNodeName)
        If OtherNode Is Nothing Then Exit Sub

        LoadMainPartyInfo(Other_Party_BO, OtherNode)

        With Other_Party_BO
            .Gender = OtherNode.Attributes.GetNamedItem("Sex").Value
            .Relationship = OtherNode.Attributes.GetNamedItem("Relation").Value
        End With
    End Sub


    Protected Overridable Sub LoadChildrenNode()
        Dim elbeZaNode, cisNode As System.Xml.XmlNode
        Dim ChildrenNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")

        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        ChildrenNode = cisNode.SelectSingleNode("CI")
        If ChildrenNode Is Nothing Then Exit Sub

        ' childinfonotes is required whenever CI exists. It is read before the hook so an override
        ' can rely on it.
        With CaseManager_.ChildrenBO
            .Notes = ChildrenNode.Attributes.GetNamedItem("childinfonotes").Value
        End With

        ' The hook runs before any child row is added, so an override cannot see the rows loaded
        ' below.
        LoadChildrenAdditionalInfo(ChildrenNode)
        Dim childrenNodeChild = ChildrenNode.SelectSingleNode("childrenThisRelationShip")
        If childrenNodeChild IsNot Nothing Then
            ' Both groups are optional and load independently. Rows from childrenThisRelationShip
            ' are tagged ChildParty.Husband, and rows from childrenOtherRelationShip are tagged
            ' ChildParty.Wife.
            LoadChildren(CaseManager_.ChildrenBO, childrenNodeChild, ChildParty.Husband)
        End If

        Dim childrenNodeOther = ChildrenNode.SelectSingleNode("childrenOtherRelationShip")
        If childrenNodeOther IsNot Nothing Then
            LoadChildren(CaseManager_.ChildrenBO, childrenNodeOther, ChildParty.Wife)
        End If

    End Sub
    ''' <summary>
    ''' Adds one row per child node of the group through childrenBO.AddNew, then commits all of them
    ''' with a single Update. Every child node is treated as a child record, so the group must
    ''' contain only elements: a comment node has no attributes and would throw. The table is not
    ''' cleared first, so the rows from both groups end up in one table.
    ''' </summary>
    Private Sub LoadChildren(ByVal childrenBO As CaseChildren, ByVal GroupChildrenNode As System.Xml.XmlNode, ByVal party As Common.ChildParty)
        If GroupChildrenNode Is Nothing Then Exit Sub

        ' The count is taken once before the loop; the loop reads the XML and does not change it.
        Dim CldCount As Integer = GroupChildrenNode.ChildNodes.Count

        Dim r As DataRow
        Dim ChildNode As System.Xml.XmlNode
        For i As Integer = 0 To CldCount - 1
            r = childrenBO.AddNew(party)

            ChildNode = GroupChildrenNode.ChildNodes(i)

            ' PartyID is written from party here, even though party was already passed to AddNew.
            r("PartyID") = party
            r("FName") = ChildNode.Attributes.GetNamedItem("childFirstName").Value
            r("MidInitials") = ChildNode.Attributes.GetNamedItem("childMidInitial").Value
            r("LName") = ChildNode.Attributes.GetNamedItem("childLastName").Value
            r("ResideWith") = ChildNode.Attributes.GetNamedItem("guardian").Value
            ' dob is optional, and a row without it keeps whatever DOB value AddNew gave it. All
            ' the other attributes except SSN are required.
            If ChildNode.Attributes.GetNamedItem("dob") IsNot Nothing Then
                r("DOB") = ChildNode.Attributes.GetNamedItem("dob").Value
            End If
            r("Address1") = ChildNode.Attributes.GetNamedItem("address1").Value
            r("City") = ChildNode.Attributes.GetNamedItem("city").Value
            r("State") = ChildNode.Attributes.GetNamedItem("state").Value
            r("Zip") = ChildNode.Attributes.GetNamedItem("zip").Value
            r("Sex") = ChildNode.Attributes.GetNamedItem("Sex").Value
            r("Race") = ChildNode.Attributes.GetNamedItem("Race").Value
            r("PlaceOfBirth") = ChildNode.Attributes.GetNamedItem("PlaceOfBirth").Value
            ' SSN goes through GetAttributeValue, which gives an empty string for a missing
            ' attribute, and then through GetFormattedSSNString, which returns an empty string
            ' unless exactly nine digits are present. Example: 123 45 6789 is stored as
            ' 123-45-6789, while 12345 is stored as an empty string.
            r("SSN") = GetFormattedSSNString(CStr(GetAttributeValue(ChildNode, "SSN")))
        Next

        ' A single Update after the loop commits every row added for this group.
        childrenBO.Update()

    End Sub
    ''' <summary>
    ''' County is required. JudgeInfo and ClerkInfo are optional child elements, each loaded with
    ''' the OtherParty fields: names, address, phone, fax, email and mi.
    ''' </summary>
    Protected Overridable Sub LoadCourtNode()
        Dim elbeZaNode, cisNode, CourtInfoNode, JudgeNode, ClerkNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        CourtInfoNode = cisNode.SelectSingleNode("CourtInfo")
        If CourtInfoNode Is Nothing Then Exit Sub

        With CaseManager_.CourtInfoBO
            .County = CourtInfoNode.Attributes.GetNamedItem("County").Value
            '
            JudgeNode = CourtInfoNode.SelectSingleNode("JudgeInfo")
            If JudgeNode IsNot Nothing Then LoadOtherPartyInfo(.JudgeInfoBO, JudgeNode)
            '
            ClerkNode = CourtInfoNode.SelectSingleNode("ClerkInfo")
            ' Returning here when ClerkInfo is absent keeps the County and any judge data already
            ' set.
            If ClerkNode Is Nothing Then Exit Sub
            LoadOtherPartyInfo(.ClerkInfoBO, ClerkNode)
        End With
    End Sub
    ''' <summary>
    ''' Attorney elements carry only the PartyBase fields, with no mi, so LoadPartyInfo is called
    ''' directly. Passing AINodeName lets one loader serve every attorney element under cis.
    ''' AttCounty, WebSite, Paralegal and FileNum are required whenever the element exists.
    ''' </summary>
    Protected Overridable Sub LoadAINode(ByVal AttorneyBO As AttorneyInfo, ByVal AINodeName As String)
        Dim elbeZaNode, cisNode, AttorneyNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        AttorneyNode = cisNode.SelectSingleNode(AINodeName)
        If AttorneyNode Is Nothing Then Exit Sub
        '
        LoadPartyInfo(AttorneyBO, AttorneyNode)

        With AttorneyBO
            .County = AttorneyNode.Attributes.GetNamedItem("AttCounty").Value
            .WebSite = AttorneyNode.Attributes.GetNamedItem("WebSite").Value
            .Paralegal = AttorneyNode.Attributes.GetNamedItem("Paralegal").Value
            .FileNum = AttorneyNode.Attributes.GetNamedItem("FileNum").Value
        End With
    End Sub

    Protected Overridable Sub LoadMiscTexts()
        Dim elbeZaNode, cisNode, MiscTextNode As System.Xml.XmlNode

        ' Unlike most loaders here, this one does not return early, so valdalor and cis must
        ' both exist before it is called.
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = elbeZaNode.SelectSingleNode("cis")
        MiscTextNode = cisNode.SelectSingleNode("MiscTexts")

        If MiscTextNode IsNot Nothing Then
            With CaseManager_.MiscTexts
                ' Attribute names fld1 to fld10 are built by joining the prefix and the number.
                ' All ten are required once MiscTexts exists.
                .Field1 = MiscTextNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2 = MiscTextNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3 = MiscTextNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4 = MiscTextNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5 = MiscTextNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6 = MiscTextNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7 = MiscTextNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8 = MiscTextNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9 = MiscTextNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10 = MiscTextNode.Attributes.GetNamedItem("fld" & 10).Value

            End With
        End If
    End Sub

    Protected Overridable Sub LoadMiscNumbers()
        Dim elbeZaNode, cisNode, MiscNumberNode As System.Xml.XmlNode

        ' The valdalor and cis elements must both exist before this is called; only a missing
        ' MiscNumbers element is tolerated.
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = elbeZaNode.SelectSingleNode("cis")
        MiscNumberNode = cisNode.SelectSingleNode("MiscNumbers")

        If MiscNumberNode IsNot Nothing Then
            With CaseManager_.MiscNumbers
                ' Uses the same fld1 to fld10 layout as MiscTexts, copied into the ten MiscNumbers
                ' fields. Each value is assigned as text, and any conversion is left to the
                ' property that receives it.
                .Field1 = MiscNumberNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2 = MiscNumberNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3 = MiscNumberNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4 = MiscNumberNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5 = MiscNumberNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6 = MiscNumberNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7 = MiscNumberNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8 = MiscNumberNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9 = MiscNumberNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10 = MiscNumberNode.Attributes.GetNamedItem("fld" & 10).Value
            End With
        End If
    End Sub

    Protected Overridable Sub LoadMiscDates()
        Dim elbeZaNode, cisNode, MiscDateNode As System.Xml.XmlNode

        ' The valdalor and cis elements must both exist before this is called; only a missing
        ' MiscDates element is tolerated.
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = elbeZaNode.SelectSingleNode("cis")
        MiscDateNode = cisNode.SelectSingleNode("MiscDates")

        If MiscDateNode IsNot Nothing Then
            With CaseManager_.MiscDates
                ' Uses the same fld1 to fld10 layout, copied into the ten date fields. Each value
                ' is assigned as text to a property named for a date.
                .Field1Date = MiscDateNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2Date = MiscDateNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3Date = MiscDateNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4Date = MiscDateNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5Date = MiscDateNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6Date = MiscDateNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7Date = MiscDateNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8Date = MiscDateNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9Date = MiscDateNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10Date = MiscDateNode.Attributes.GetNamedItem("fld" & 10).Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds a main party in three layers: the PartyBase fields through LoadPartyInfo, then the
    ''' main-party attributes, then the optional employers. The subclass hook runs between cellphone
    ''' and Notes, so Notes and the birth date always come from this file after the hook has run.
    ''' </summary>
    Private Sub LoadMainPartyInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As System.Xml.XmlNode)
        LoadPartyInfo(Main_Party_BO, PartyNode)

        Dim Employer1Node, Employer2Node As System.Xml.XmlNode
        Dim tmpDate As Date = DateTime.MinValue.ToShortDateString

        '
        With Main_Party_BO
            ' mi, phone2 and cellphone are required. They are stored exactly as written;
            ' GetFormattedPhoneString is not applied here.
            .MiddleInitial = PartyNode.Attributes.GetNamedItem("mi").Value
            .Phone2 = PartyNode.Attributes.GetNamedItem("phone2").Value
            .CellPhone = PartyNode.Attributes.GetNamedItem("cellphone").Value
            LoadMainPartyAdditionalInfo(Main_Party_BO, PartyNode)
            .Notes = PartyNode.Attributes.GetNamedItem("Notes").Value
            ' dob follows the same rule as the GI dates. A value that does not convert to a date
            ' throws, and BirthDateExists is set only when the date differs from
            ' DateTime.MinValue.
            tmpDate = PartyNode.Attributes.GetNamedItem("dob").Value
            .BirthDate = tmpDate.ToShortDateString
            If tmpDate.ToShortDateString <> DateTime.MinValue.ToShortDateString Then .BirthDateExists = True
        End With

        ' E1 and E2 are optional child elements of the party element. Each is filled with the
        ' PartyBase fields plus phone2, and a missing one leaves that employer as it was.
        Employer1Node = PartyNode.SelectSingleNode("E1")
        If Employer1Node IsNot Nothing Then
            LoadPartyInfo(Main_Party_BO.Employer1, Employer1Node)
            With Main_Party_BO.Employer1
                .Phone2 = Employer1Node.Attributes.GetNamedItem("phone2").Value
            End With
        End If

        Employer2Node = PartyNode.SelectSingleNode("E2")
        If Employer2Node IsNot Nothing Then
            LoadPartyInfo(Main_Party_BO.Employer2, Employer2Node)
            With Main_Party_BO.Employer2
                .Phone2 = Employer2Node.Attributes.GetNamedItem("phone2").Value
            End With
        End If
    End Sub

    Protected Overridable Sub LoadMiscParty(ByVal NodeName As String, ByVal MiscPartyBO As OtherParty)
        Dim elbeZaNode, cisNode, MiscPartyNode As System.Xml.XmlNode

        ' The valdalor and cis elements must both exist before this is called; only a missing
        ' party element is tolerated.
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = elbeZaNode.SelectSingleNode("cis")
        MiscPartyNode = cisNode.SelectSingleNode(NodeName)

        If MiscPartyNode IsNot Nothing Then
            ' Parties loaded here get the same fields as judges and clerks: the PartyBase set plus
            ' mi.
            LoadOtherPartyInfo(MiscPartyBO, MiscPartyNode)
        End If
    End Sub

    'Load Judge, Clerk and Casesharing
    Private Sub LoadOtherPartyInfo(ByVal Other_Party_BO As OtherParty, ByVal PartyNode As System.Xml.XmlNode)
        ' OtherParty adds only mi on top of the PartyBase fields, and mi is required.
        LoadPartyInfo(Other_Party_BO, PartyNode)

        With Other_Party_BO
            .MiddleInitial = PartyNode.Attributes.GetNamedItem("mi").Value
        End With
    End Sub
    'Load Judge, Clerk, Attorneys and Casesharing
    Private Sub LoadPartyInfo(ByVal Party_Base_BO As PartyBase, ByVal PartyNode As System.Xml.XmlNode)
        ' name1, name2, phone, fax and email are required attributes. The address is read from
        ' attributes on this same element, not from a child element.
        With Party_Base_BO
            .Name1 = PartyNode.Attributes.GetNamedItem("name1").Value
            .Name2 = PartyNode.Attributes.GetNamedItem("name2").Value
            LoadPartyAddress(PartyNode, .Address)
            .Phone = PartyNode.Attributes.GetNamedItem("phone").Value
            .Fax = PartyNode.Attributes.GetNamedItem("fax").Value
            .Email = PartyNode.Attributes.GetNamedItem("email").Value
        End With
    End Sub

    ''' <summary>
    ''' Takes the address from five attributes of PartyNode itself. A Nothing node leaves AddressBO
    ''' untouched, but a present node missing any of the five attributes throws.
    ''' </summary>
    Protected Sub LoadPartyAddress(ByVal PartyNode As System.Xml.XmlNode, ByVal AddressBO As Address)
        If PartyNode IsNot Nothing Then
            With AddressBO
                .Address1 = PartyNode.Attributes.GetNamedItem("address1").Value
                .Address2 = PartyNode.Attributes.GetNamedItem("address2").Value
                .City = PartyNode.Attributes.GetNamedItem("city").Value
                .State = PartyNode.Attributes.GetNamedItem("state").Value
                .Zip = PartyNode.Attributes.GetNamedItem("zip").Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads the optional GrpIns child of a party element into GrpIns. PartyNode must not be
    ''' Nothing, because SelectSingleNode is called on it before any check. Plan, Address, ID_No,
    ''' Admin and CoverageType are all required once GrpIns exists.
    ''' </summary>
    Protected Sub LoadGroupInsuranceInfo(ByVal PartyNode As System.Xml.XmlNode, ByVal GrpIns As GrpInsurance)
        Dim GrpInsNode As System.Xml.XmlNode

        GrpInsNode = PartyNode.SelectSingleNode("GrpIns")

        If GrpInsNode Is Nothing Then Exit Sub
        With GrpIns
            .Plan = GrpInsNode.Attributes.GetNamedItem("Plan").Value
            .Address = GrpInsNode.Attributes.GetNamedItem("Address").Value
            .ID_No = GrpInsNode.Attributes.GetNamedItem("ID_No").Value
            .Administrator = GrpInsNode.Attributes.GetNamedItem("Admin").Value
            .CoverageType = GrpInsNode.Attributes.GetNamedItem("CoverageType").Value
        End With
    End Sub


    Protected Overridable Sub LoadTimerData()
        Dim elbeZaNode, cisNode, TimerLogNode As System.Xml.XmlNode
        Dim Cnt As Integer

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        TimerLogNode = cisNode.SelectSingleNode("Timer_Log")
        If TimerLogNode Is Nothing Then Exit Sub

        ' Clearing first means a load replaces the timer rows already held instead of adding to
        ' them.
        CaseManager_.TimerBO.ClearDataTable()

        ' Every child of Timer_Log becomes one row, so the element must hold only timer entries.
        Cnt = TimerLogNode.ChildNodes.Count
        Dim TimeSpent As String = ""
        Dim r As DataRow
        Dim TimerNode As System.Xml.XmlNode

        For i As Integer = 0 To Cnt - 1
            r = CaseManager_.TimerBO.AddNew
            TimerNode = TimerLogNode.ChildNodes(i)
            ' Date is optional; a row without it keeps the default that AddNew gave it.
            If TimerNode.Attributes.GetNamedItem("Date") IsNot Nothing Then
                r("Date") = TimerNode.Attributes.GetNamedItem("Date").Value
            End If
            TimeSpent = TimerNode.Attributes.GetNamedItem("TimeSpent").Value
            ' TimeSpent is required, but it is not trusted to be numeric. Text that IsNumeric
            ' accepts is stored as written, and anything else, including an empty string, is
            ' stored as 0. Example: 1.5 stays 1.5, while abc becomes 0.
            If IsNumeric(TimeSpent) Then
                r("TimeSpent") = TimeSpent
            Else
                r("TimeSpent") = 0
            End If
            ' UserName and Description are required on every entry.
            r("UserName") = TimerNode.Attributes.GetNamedItem("UserName").Value
            r("Description") = TimerNode.Attributes.GetNamedItem("Description").Value
        Next

        ' All rows are committed with one Update after the loop.
        CaseManager_.TimerBO.Update()

    End Sub

    Protected Overridable Sub LoadFinancesBasicInfoNode()
        Dim elbeZaNode, cisNode, BasicInfoNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        BasicInfoNode = cisNode.SelectSingleNode("finances_basicinfo")
        If BasicInfoNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesBasicInfo
            ' statements_for must hold the numeric value of an ALPartyType member. CType converts
            ' the digits, and text that is not a number throws.
            .StatementsFor = CType(BasicInfoNode.Attributes.GetNamedItem("statements_for").Value, Common.ALPartyType)
            .StatementDate = BasicInfoNode.Attributes.GetNamedItem("statements_date").Value
            .Notes = BasicInfoNode.Attributes.GetNamedItem("Notes").Value
            ' The option fields go through CInt and the flag through CBool, so each must be
            ' present and convertible. CBool accepts True or False and numeric text, where zero is
            ' False.
            .DisplayExpenseAs = CInt(BasicInfoNode.Attributes.GetNamedItem("display_expensesas").Value)
            .IncludeExemptAssetsDebts = CBool(BasicInfoNode.Attributes.GetNamedItem("include_exempt_assetsdebts").Value)
            .Husband_Alimony_Option = CInt(BasicInfoNode.Attributes.GetNamedItem("husband_alimony_option").Value)
            .Husband_ChildSupport_Option = CInt(BasicInfoNode.Attributes.GetNamedItem("husband_cs_option").Value)
            .Wife_Alimony_Option = CInt(BasicInfoNode.Attributes.GetNamedItem("wife_alimony_option").Value)
            .Wife_ChildSupport_Option = CInt(BasicInfoNode.Attributes.GetNamedItem("wife_cs_option").Value)

            ' The four amounts go through LoadSupportNYNumericAmount, which tolerates a missing
            ' attribute by leaving the existing amount in place. The required attributes around
            ' them do not have that tolerance.
            LoadSupportNYNumericAmount(.Husband_ChildSupport_Amt, BasicInfoNode, "husband_cs_amt")
            LoadSupportNYNumericAmount(.Wife_ChildSupport_Amt, BasicInfoNode, "wife_cs_amt")
            LoadSupportNYNumericAmount(.Husband_Alimony_Amt, BasicInfoNode, "husband_alimony_amt")
            LoadSupportNYNumericAmount(.Wife_Alimony_Amt, BasicInfoNode, "wife_alimony_amt")

            ' The health, occupation and education attributes are required text, stored as
            ' written.
            .Husband_Health = BasicInfoNode.Attributes.GetNamedItem("husband_health").Value
            .Wife_Health = BasicInfoNode.Attributes.GetNamedItem("wife_health").Value
            .Children_Health = BasicInfoNode.Attributes.GetNamedItem("children_health").Value
            .Husband_Occupation = BasicInfoNode.Attributes.GetNamedItem("husband_occupation").Value
            .Wife_Occupation = BasicInfoNode.Attributes.GetNamedItem("wife_occupation").Value
            .Husband_Education = BasicInfoNode.Attributes.GetNamedItem("husband_education").Value
            .Wife_Education = BasicInfoNode.Attributes.GetNamedItem("wife_education").Value
        End With
    End Sub


    ''' <summary>
    ''' Reads finances_expense two levels deep. Each category is an optional child element, and each
    ''' expense line inside a category is an optional grandchild whose figures sit in a further
    ''' child named amount. Example path: finances_expense, then housing_expense, then rent with its
    ''' Notes attribute, then amount carrying amount, tbd, num_of_hours, Notes and the frequency
    ''' attributes.
    ''' </summary>
    Protected Overridable Sub LoadFinancesExpenseNode()
        Dim elbeZaNode, cisNode, ExpenseNode As System.Xml.XmlNode
        '
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        ExpenseNode = cisNode.SelectSingleNode("finances_expense")
        If ExpenseNode Is Nothing Then Exit Sub
        '
        With CaseManager_.FinancesExpense
            ' expense1notes and expense2notes are required whenever finances_expense exists.
            .Exp1Notes = ExpenseNode.Attributes.GetNamedItem("expense1notes").Value
            .Exp2Notes = ExpenseNode.Attributes.GetNamedItem("expense2notes").Value

            LoadHousingExpInfo(.HousingExp, ExpenseNode, "housing_expense")
            LoadUtilExpInfo(.UtilExp, ExpenseNode, "utility_expense")
            LoadFoodExpInfo(.FoodExp, ExpenseNode, "food_expense")
            LoadClothingExpInfo(.ClothingExp, ExpenseNode, "clothing_expense")
            LoadLaundryExpInfo(.LaundryExp, ExpenseNode, "laundry_expense")
            LoadInsExpInfo(.InsuranceExp, ExpenseNode, "insurance_expense")
            LoadUnReimbExpInfo(.UnReimbursedExp, ExpenseNode, "unreimbursed_expense")
            LoadHouseholdMaintExpInfo(.HouseholdMaintExp, ExpenseNode, "householdmaint_expense")
            LoadHouseholdHelpExpInfo(.HouseholdHelpExp, ExpenseNode, "householdhelp_expense")
            LoadAutoExpInfo(.AutoExp, ExpenseNode, "auto_expense")
            LoadEduExpInfo(.EduExp, ExpenseNode, "edu_expense")
            LoadRecExpInfo(.RecExp, ExpenseNode, "rec_expense")
            LoadIncomeTaxesExpInfo(.IncomeTaxesExp, ExpenseNode, "incometaxes_expense")
            LoadMiscExpInfo(.MiscExp, ExpenseNode, "misc_expense")
            ' Other expenses form a row-based list rather than fixed lines. The element name
            ' other_Expenses is matched with its capital E, since XPath names are case-sensitive.
            LoadOtherExpInfo(.OtherExp, ExpenseNode, "other_Expenses")
        End With
    End Sub

    ''' <summary>
    ''' Each category helper returns quietly when its element is missing, so a file may leave out
    ''' whole categories, and the lines inside a category may also be left out one by one.
    ''' </summary>
    Private Sub LoadHousingExpInfo(ByVal BO As HousingExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim HousingExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        HousingExpenseNode = parentNode.SelectSingleNode(ChildName)

        If HousingExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.Rent, HousingExpenseNode, "rent")
            LoadExpenseLine(.Mort, HousingExpenseNode, "mortgage")
            LoadExpenseLine(.RETaxes, HousingExpenseNode, "retaxes")
            LoadExpenseLine(.CondoCharges, HousingExpenseNode, "condo_charges")
            LoadExpenseLine(.ApartmentMaint, HousingExpenseNode, "apartment_maint")
            LoadExpenseLine(.Other1, HousingExpenseNode, "other1")
        End With
    End Sub

    Private Sub LoadUtilExpInfo(ByVal BO As UtilExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim UtilExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        UtilExpenseNode = parentNode.SelectSingleNode(ChildName)

        If UtilExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.Fuel, UtilExpenseNode, "fuel")
            LoadExpenseLine(.Gas, UtilExpenseNode, "gas")
            LoadExpenseLine(.Electricity, UtilExpenseNode, "electricity")
            LoadExpenseLine(.Telephone, UtilExpenseNode, "telephone")
            LoadExpenseLine(.Water, UtilExpenseNode, "water")
            LoadExpenseLine(.Other1, UtilExpenseNode, "other1")
            LoadExpenseLine(.Other2, UtilExpenseNode, "other2")

        End With
    End Sub

    Private Sub LoadFoodExpInfo(ByVal BO As FoodExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim FoodExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        FoodExpenseNode = parentNode.SelectSingleNode(ChildName)

        If FoodExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.Groceries, FoodExpenseNode, "groceries")
            LoadExpenseLine(.SchoolLunch, FoodExpenseNode, "school_lunch")
            LoadExpenseLine(.WorkLunch, FoodExpenseNode, "work_lunch")
            LoadExpenseLine(.Liquor, FoodExpenseNode, "liquor")
            LoadExpenseLine(.HomeEntertainment, FoodExpenseNode, "home_entertainment")
            LoadExpenseLine(.Other1, FoodExpenseNode, "other1")
            LoadExpenseLine(.Other2, FoodExpenseNode, "other2")

        End With
    End Sub

    Private Sub LoadClothingExpInfo(ByVal BO As ClothingExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim ClothingExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        ClothingExpenseNode = parentNode.SelectSingleNode(ChildName)

        If ClothingExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.Husband, ClothingExpenseNode, "husband")
            LoadExpenseLine(.Wife, ClothingExpenseNode, "wife")
            LoadExpenseLine(.Children, ClothingExpenseNode, "children")
            LoadExpenseLine(.Other1, ClothingExpenseNode, "other1")
            LoadExpenseLine(.Other2, ClothingExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadLaundryExpInfo(ByVal BO As LaundryExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim LaundryExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        LaundryExpenseNode = parentNode.SelectSingleNode(ChildName)

        If LaundryExpenseNode Is Nothing Then Exit Sub

        With BO
            LoadExpenseLine(.AtHome, LaundryExpenseNode, "at_home")
            LoadExpenseLine(.DryCleaning, LaundryExpenseNode, "dry_cleaning")
            LoadExpenseLine(.Other1, LaundryExpenseNode, "other1")
            LoadExpenseLine(.Other2, LaundryExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadInsExpInfo(ByVal BO As InsuranceExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim InsuranceExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        InsuranceExpenseNode = parentNode.SelectSingleNode(ChildName)

        If InsuranceExpenseNode Is Nothing Then Exit Sub

        With BO
            LoadExpenseLine(.Life, InsuranceExpenseNode, "life")
            LoadExpenseLine(.HomeOwnerOrRent, InsuranceExpenseNode, "homeowner_rent")
            LoadExpenseLine(.Fire, InsuranceExpenseNode, "fire")
            LoadExpenseLine(.UmbrellaPolicy, InsuranceExpenseNode, "umbrella_policy")
            LoadExpenseLine(.Medical, InsuranceExpenseNode, "medical")
            LoadExpenseLine(.Dental, InsuranceExpenseNode, "dental")
            LoadExpenseLine(.Optical, InsuranceExpenseNode, "optical")
            LoadExpenseLine(.Disability, InsuranceExpenseNode, "disability")
            LoadExpenseLine(.WorkersComp, InsuranceExpenseNode, "workers_comp")
            LoadExpenseLine(.Other1, InsuranceExpenseNode, "other1")
            LoadExpenseLine(.Other2, InsuranceExpenseNode, "other2")
            LoadExpenseLine(.Other3, InsuranceExpenseNode, "other3")
        End With
    End Sub

    Private Sub LoadUnReimbExpInfo(ByVal BO As UnReimbursedExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim UnreimbursedExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        UnreimbursedExpenseNode = parentNode.SelectSingleNode(ChildName)

        If UnreimbursedExpenseNode Is Nothing Then Exit Sub

        With BO
            LoadExpenseLine(.Medical, UnreimbursedExpenseNode, "medical")
            LoadExpenseLine(.Dental, UnreimbursedExpenseNode, "dental")
            LoadExpenseLine(.Optical, UnreimbursedExpenseNode, "optical")
            LoadExpenseLine(.Pharmaceutical, UnreimbursedExpenseNode, "pharmaceutical")
            LoadExpenseLine(.Surgical, UnreimbursedExpenseNode, "surgical")
            LoadExpenseLine(.Other1, UnreimbursedExpenseNode, "other1")
            LoadExpenseLine(.Other2, UnreimbursedExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadHouseholdMaintExpInfo(ByVal BO As HouseholdMaintExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim HouseholdMaintExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        HouseholdMaintExpenseNode = parentNode.SelectSingleNode(ChildName)

        If HouseholdMaintExpenseNode Is Nothing Then Exit Sub

        With BO
            LoadExpenseLine(.Repairs, HouseholdMaintExpenseNode, "repairs")
            LoadExpenseLine(.Furniture, HouseholdMaintExpenseNode, "furniture")
            LoadExpenseLine(.CleaningSupplies, HouseholdMaintExpenseNode, "cleaning_supplies")
            LoadExpenseLine(.Appliance, HouseholdMaintExpenseNode, "appliance")
            LoadExpenseLine(.Painting, HouseholdMaintExpenseNode, "painting")
            LoadExpenseLine(.Sanitation, HouseholdMaintExpenseNode, "sanitation")
            LoadExpenseLine(.Gardening, HouseholdMaintExpenseNode, "gardening")
            LoadExpenseLine(.SnowRemoval, HouseholdMaintExpenseNode, "snow_removal")
            LoadExpenseLine(.Extermination, HouseholdMaintExpenseNode, "extermination")
            LoadExpenseLine(.Other1, HouseholdMaintExpenseNode, "other1")
            LoadExpenseLine(.Other2, HouseholdMaintExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadHouseholdHelpExpInfo(ByVal BO As HouseholdHelpExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim HouseholdHelpExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        HouseholdHelpExpenseNode = parentNode.SelectSingleNode(ChildName)

        If HouseholdHelpExpenseNode Is Nothing Then Exit Sub

        With BO
            LoadExpenseLine(.Babysitter, HouseholdHelpExpenseNode, "babysitter")
            LoadExpenseLine(.Domestic, HouseholdHelpExpenseNode, "domestic")
            LoadExpenseLine(.Nurse, HouseholdHelpExpenseNode, "nurse")
            LoadExpenseLine(.Other1, HouseholdHelpExpenseNode, "other1")
            LoadExpenseLine(.Other2, HouseholdHelpExpenseNode, "other2")
        End With
    End Sub

    ''' <summary>
    ''' Auto expenses add a further level: each vehicle is its own child element, loaded by
    ''' LoadVehicleExpense.
    ''' </summary>
    Private Sub LoadAutoExpInfo(ByVal BO As AutoExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim AutoExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        AutoExpenseNode = parentNode.SelectSingleNode(ChildName)

        If AutoExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadVehicleExpense(.Vehicle1Expense, AutoExpenseNode, "vehicle1_expense")
            LoadVehicleExpense(.Vehicle2Expense, AutoExpenseNode, "vehicle2_expense")
        End With
    End Sub

    ''' <summary>
    ''' A vehicle element, unlike the other categories, carries required attributes of its own
    ''' (usage percentages, number, year, make and Notes). These are read before its expense lines,
    ''' which come from child elements like any other line.
    ''' </summary>
    Private Sub LoadVehicleExpense(ByVal BO As VehicleExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim VehicleExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        VehicleExpenseNode = parentNode.SelectSingleNode(ChildName)

        If VehicleExpenseNode Is Nothing Then Exit Sub

        With BO
            .BusinessUsePer = VehicleExpenseNode.Attributes.GetNamedItem("businessuse_per").Value
            .PersonalUsePer = VehicleExpenseNode.Attributes.GetNamedItem("personaluse_per").Value
            .Number = VehicleExpenseNode.Attributes.GetNamedItem("vehicle_number").Value
            .Year = VehicleExpenseNode.Attributes.GetNamedItem("vehicle_year").Value
            .Make = VehicleExpenseNode.Attributes.GetNamedItem("vehicle_make").Value
            .Notes = VehicleExpenseNode.Attributes.GetNamedItem("Notes").Value

            LoadExpenseLine(.Payments, VehicleExpenseNode, "payments")
            LoadExpenseLine(.GasAndOil, VehicleExpenseNode, "gasandoil")
            LoadExpenseLine(.Repairs, VehicleExpenseNode, "repairs")
            LoadExpenseLine(.CarWash, VehicleExpenseNode, "carwash")
            LoadExpenseLine(.Registration, VehicleExpenseNode, "registration")
            LoadExpenseLine(.Parking, VehicleExpenseNode, "parking")
            LoadExpenseLine(.Insurance, VehicleExpenseNode, "insurance")
            LoadExpenseLine(.Other1, VehicleExpenseNode, "other1")
            LoadExpenseLine(.Other2, VehicleExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadEduExpInfo(ByVal BO As EduExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim EduExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        EduExpenseNode = parentNode.SelectSingleNode(ChildName)

        If EduExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.PreSchool, EduExpenseNode, "preschool")
            LoadExpenseLine(.PrimaryAndSecSchool, EduExpenseNode, "primary_sec_school")
            LoadExpenseLine(.College, EduExpenseNode, "college")
            LoadExpenseLine(.PostGraduate, EduExpenseNode, "post_graduate")
            LoadExpenseLine(.ReligiousInstructions, EduExpenseNode, "religious_inst")
            LoadExpenseLine(.Transportation, EduExpenseNode, "transportation")
            LoadExpenseLine(.Supplies, EduExpenseNode, "supplies")
            LoadExpenseLine(.Tutoring, EduExpenseNode, "tutoring")
            LoadExpenseLine(.Events, EduExpenseNode, "events")
            LoadExpenseLine(.Other1, EduExpenseNode, "other1")
            LoadExpenseLine(.Other2, EduExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadRecExpInfo(ByVal BO As RecExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim RecExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        RecExpenseNode = parentNode.SelectSingleNode(ChildName)

        If RecExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.SummerCamp, RecExpenseNode, "summercamp")
            LoadExpenseLine(.Vacations, RecExpenseNode, "vacations")
            LoadExpenseLine(.Movies, RecExpenseNode, "movies")
            LoadExpenseLine(.Theatre, RecExpenseNode, "theatre")
            LoadExpenseLine(.VideoRentals, RecExpenseNode, "videorentals")
            LoadExpenseLine(.TapesAndCDs, RecExpenseNode, "tapesandcds")
            LoadExpenseLine(.CableTV, RecExpenseNode, "cabletv")
            LoadExpenseLine(.TeamSports, RecExpenseNode, "teamsports")
            LoadExpenseLine(.DiningOut, RecExpenseNode, "diningout")
            LoadExpenseLine(.PoolClub, RecExpenseNode, "poolclub")
            LoadExpenseLine(.HealthClub, RecExpenseNode, "healthclub")
            LoadExpenseLine(.SportingGoods, RecExpenseNode, "sporting_goods")
            LoadExpenseLine(.Hobbies, RecExpenseNode, "hobbies")
            LoadExpenseLine(.MusicDanceLessons, RecExpenseNode, "musicdancelessons")
            LoadExpenseLine(.SportsLessons, RecExpenseNode, "sportslessons")
            LoadExpenseLine(.BirthdayParties, RecExpenseNode, "birthdayparties")
            LoadExpenseLine(.Other1, RecExpenseNode, "other1")
            LoadExpenseLine(.Other2, RecExpenseNode, "other2")
            LoadExpenseLine(.Other3, RecExpenseNode, "other3")
        End With
    End Sub

    Private Sub LoadIncomeTaxesExpInfo(ByVal BO As IncomeTaxesExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim IncomeTaxesExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        IncomeTaxesExpenseNode = parentNode.SelectSingleNode(ChildName)

        If IncomeTaxesExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.Federal, IncomeTaxesExpenseNode, "federal")
            LoadExpenseLine(.State, IncomeTaxesExpenseNode, "state")
            LoadExpenseLine(.City, IncomeTaxesExpenseNode, "city")
            LoadExpenseLine(.SocialSecAndMedicare, IncomeTaxesExpenseNode, "socialsec_medicare")
            LoadExpenseLine(.Other1, IncomeTaxesExpenseNode, "other1")
            LoadExpenseLine(.Other2, IncomeTaxesExpenseNode, "other2")
        End With
    End Sub

    Private Sub LoadMiscExpInfo(ByVal BO As MiscExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim MiscExpenseNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        MiscExpenseNode = parentNode.SelectSingleNode(ChildName)

        If MiscExpenseNode Is Nothing Then Exit Sub
        With BO
            LoadExpenseLine(.BeautyParlour, MiscExpenseNode, "beauty_parlour")
            LoadExpenseLine(.BeautyAids, MiscExpenseNode, "beauty_aids")
            LoadExpenseLine(.Cigarettes, MiscExpenseNode, "cigarettes")
            LoadExpenseLine(.Magazines, MiscExpenseNode, "magazines")
            LoadExpenseLine(.ChildrenAllowances, MiscExpenseNode, "children_allowances")
            LoadExpenseLine(.Gifts, MiscExpenseNode, "gifts")
            LoadExpenseLine(.Charity, MiscExpenseNode, "charity")
            LoadExpenseLine(.ReligiousDues, MiscExpenseNode, "religious_dues")
            LoadExpenseLine(.SundaySchool, MiscExpenseNode, "sunday_school")
            LoadExpenseLine(.DiaperSvc, MiscExpenseNode, "diaper_svc")
            LoadExpenseLine(.UnionDues, MiscExpenseNode, "union_dues")
            LoadExpenseLine(.Transportation, MiscExpenseNode, "transportation")
            LoadExpenseLine(.PetExpenses, MiscExpenseNode, "pet_expenses")
            LoadExpenseLine(.ChildSupPayments, MiscExpenseNode, "child_support_payments")
            LoadExpenseLine(.Alimony, MiscExpenseNode, "alimony")
            LoadExpenseLine(.LoanPayments, MiscExpenseNode, "loan_payments")
            LoadExpenseLine(.BusExpenses, MiscExpenseNode, "business_expenses")
            LoadExpenseLine(.Other1, MiscExpenseNode, "other1")
            LoadExpenseLine(.Other2, MiscExpenseNode, "other2")
            LoadExpenseLine(.Other3, MiscExpenseNode, "other3")
            LoadExpenseLine(.Other4, MiscExpenseNode, "other4")
        End With
    End Sub
    ''' <summary>
    ''' Replaces the list's rows with one row per child element. The table is cleared, each row gets
    ''' OtherExpID and Notes, and Amount is assigned only when the attribute has non-blank text, so
    ''' an empty amount leaves the default from AddNew.
    ''' </summary>
    Private Sub LoadOtherExpInfo(ByVal BO As OtherExpense, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim OtherExpenseNode As System.Xml.XmlNode
        Dim OtherExpenseNodeChild As System.Xml.XmlNode
        Dim CldCount As Integer
        Dim r As DataRow

        If parentNode Is Nothing Then Exit Sub

        OtherExpenseNode = parentNode.SelectSingleNode(ChildName)

        If OtherExpenseNode Is Nothing Then Exit Sub

        ' Every child is read as a row, so other_Expenses must hold only row elements.
        CldCount = OtherExpenseNode.ChildNodes.Count
        Dim Amount As String = ""

        BO.ClearDataTable()

        For i As Integer = 0 To CldCount - 1
            r = BO.AddNew
            OtherExpenseNodeChild = OtherExpenseNode.ChildNodes(i)
            r("OtherExpID") = OtherExpenseNodeChild.Attributes.GetNamedItem("OtherExpID").Value
            r("Notes") = OtherExpenseNodeChild.Attributes.GetNamedItem("Notes").Value
            Amount = OtherExpenseNodeChild.Attributes.GetNamedItem("Amount").Value
            If Amount.Trim.Length > 0 Then
                r("Amount") = Amount
            End If
        Next

        ' FillMinReqdRows runs only after Update has committed the loaded rows.
        BO.Update()
        BO.FillMinReqdRows()
    End Sub

    ''' <summary>
    ''' An expense line element holds a required Notes attribute, and its figures are in a child
    ''' element named amount, which LoadSupportNYCalcAmount reads. A missing line element leaves the
    ''' line object unchanged.
    ''' </summary>
    Private Sub LoadExpenseLine(ByVal BO As ExpenseLine, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim ExpesneLineNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        ExpesneLineNode = parentNode.SelectSingleNode(ChildName)

        If ExpesneLineNode Is Nothing Then Exit Sub

        With BO
            .Notes = ExpesneLineNode.Attributes.GetNamedItem("Notes").Value
            LoadSupportNYCalcAmount(.Amount, ExpesneLineNode, "amount")
        End With
    End Sub

    ''' <summary>
    ''' Notes is required. The four sections are optional children of finances_income and load
    ''' independently, so a missing one leaves its object as it was.
    ''' </summary>
    Protected Overridable Sub LoadFinancesIncomeNode()
        Dim elbeZaNode, cisNode, FinancesIncomeNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        FinancesIncomeNode = cisNode.SelectSingleNode("finances_income")
        If FinancesIncomeNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesIncome
            .Notes = FinancesIncomeNode.Attributes.GetNamedItem("Notes").Value

            LoadDependentsClaimed(.DependentsClaimed, FinancesIncomeNode, "dependents_claimed")
            LoadOtherEmployedMember(.OtherEmployedMember, FinancesIncomeNode, "otheremployed_member")
            LoadSalaryOrWages(.SalaryOrWage, FinancesIncomeNode, "salaries_wages")
            LoadGrossIncome(.GrossIncome, FinancesIncomeNode, "gross_income")

        End With

    End Sub
    ''' <summary>
    ''' Uses the clear, add, Update, FillMinReqdRows sequence of the other lists. All three
    ''' attributes are required, and SSN is stored as written, without GetFormattedSSNString.
    ''' </summary>
    Private Sub LoadDependentsClaimed(ByVal dependentsClaimedBO As DependentsClaimed, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim DependentsClaimedNode As System.Xml.XmlNode
        Dim DependentsClaimedNodeChild As System.Xml.XmlNode
        Dim CldCount As Integer
        Dim r As DataRow

        If parentNode Is Nothing Then Exit Sub

        DependentsClaimedNode = parentNode.SelectSingleNode(ChildName)

        If DependentsClaimedNode Is Nothing Then Exit Sub

        ' As in the other lists, every child is read as a row, so the element must contain only
        ' row elements.
        CldCount = DependentsClaimedNode.ChildNodes.Count

        dependentsClaimedBO.ClearDataTable()

        For i As Integer = 0 To CldCount - 1
            r = dependentsClaimedBO.AddNew
            DependentsClaimedNodeChild = DependentsClaimedNode.ChildNodes(i)
            r("DependentsClaimedID") = DependentsClaimedNodeChild.Attributes.GetNamedItem("DependentsClaimedID").Value
            r("DependentName") = DependentsClaimedNodeChild.Attributes.GetNamedItem("DependentName").Value
            r("SSN") = DependentsClaimedNodeChild.Attributes.GetNamedItem("SSN").Value
        Next

        dependentsClaimedBO.Update()
        dependentsClaimedBO.FillMinReqdRows()
    End Sub

    ''' <summary>
    ''' Uses the same list sequence. OtherEmployedMemberID and Name are required, and Amount is
    ''' stored only when it is not blank after trimming.
    ''' </summary>
    Private Sub LoadOtherEmployedMember(ByVal OtherEmployedMemberBO As OtherEmployedMember, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim OtherEmployedMemberNode As System.Xml.XmlNode
        Dim OtherEmployedMemberNodeChild As System.Xml.XmlNode
        Dim CldCount As Integer
        Dim r As DataRow

        If parentNode Is Nothing Then Exit Sub

        OtherEmployedMemberNode = parentNode.SelectSingleNode(ChildName)

        If OtherEmployedMemberNode Is Nothing Then Exit Sub

        CldCount = OtherEmployedMemberNode.ChildNodes.Count
        Dim Amount As String = ""

        OtherEmployedMemberBO.ClearDataTable()

        For i As Integer = 0 To CldCount - 1
            r = OtherEmployedMemberBO.AddNew
            OtherEmployedMemberNodeChild = OtherEmployedMemberNode.ChildNodes(i)
            r("OtherEmployedMemberID") = OtherEmployedMemberNodeChild.Attributes.GetNamedItem("OtherEmployedMemberID").Value
            r("Name") = OtherEmployedMemberNodeChild.Attributes.GetNamedItem("Name").Value
            Amount = OtherEmployedMemberNodeChild.Attributes.GetNamedItem("Amount").Value
            If Amount.Trim.Length > 0 Then
                r("Amount") = Amount
            End If
        Next

        OtherEmployedMemberBO.Update()
        OtherEmployedMemberBO.FillMinReqdRows()
    End Sub

    ''' <summary>
    ''' Uses the same list sequence. PayPeriod is skipped only when it is exactly empty, while the
    ''' two amounts are skipped when blank after trimming, so a PayPeriod of only spaces is still
    ''' assigned.
    ''' </summary>
    Private Sub LoadSalaryOrWages(ByVal SalaryOrWagesBO As SalaryOrWage, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim SalaryOrWagesNode As System.Xml.XmlNode
        Dim SalaryOrWagesNodeChild As System.Xml.XmlNode
        Dim CldCount As Integer
        Dim r As DataRow

        If parentNode Is Nothing Then Exit Sub

        SalaryOrWagesNode = parentNode.SelectSingleNode(ChildName)

        If SalaryOrWagesNode Is Nothing Then Exit Sub

        CldCount = SalaryOrWagesNode.ChildNodes.Count
        Dim Amount As String = ""

        SalaryOrWagesBO.ClearDataTable()

        For i As Integer = 0 To CldCount - 1
            r = SalaryOrWagesBO.AddNew
            SalaryOrWagesNodeChild = SalaryOrWagesNode.ChildNodes(i)
            ' SalaryOrWagesID, EmpNameAndAddress and PayPeriod must be present on every row, even
            ' when PayPeriod is empty.
            r("SalaryOrWagesID") = SalaryOrWagesNodeChild.Attributes.GetNamedItem("SalaryOrWagesID").Value
            r("EmpNameAndAddress") = SalaryOrWagesNodeChild.Attributes.GetNamedItem("EmpNameAndAddress").Value
            If SalaryOrWagesNodeChild.Attributes.GetNamedItem("PayPeriod").Value <> "" Then
                r("PayPeriod") = SalaryOrWagesNodeChild.Attributes.GetNamedItem("PayPeriod").Value
            End If
            Amount = SalaryOrWagesNodeChild.Attributes.GetNamedItem("AmountPerPayPeriod").Value

            If Amount.Trim.Length > 0 Then
                r("AmountPerPayPeriod") = Amount
            End If
            Amount = SalaryOrWagesNodeChild.Attributes.GetNamedItem("OvertimeEarnings").Value
            If Amount.Trim.Length > 0 Then
                r("OvertimeEarnings") = Amount
            End If
        Next

        SalaryOrWagesBO.Update()
        SalaryOrWagesBO.FillMinReqdRows()
    End Sub

    ''' <summary>
    ''' The eight text attributes are required. Every income and deduction figure is an optional
    ''' child element read through LoadSupportNYCalcAmount. Element names must match case exactly:
    ''' Depreciation is capitalised and the others are lower-case.
    ''' </summary>
    Private Sub LoadGrossIncome(ByVal GrossIncomeBO As GrossIncome, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim GrossIncomeNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        GrossIncomeNode = parentNode.SelectSingleNode(ChildName)

        If GrossIncomeNode Is Nothing Then Exit Sub

        With GrossIncomeBO
            .OtherDed1_Desc = GrossIncomeNode.Attributes.GetNamedItem("other_ded1_desc").Value
            .OtherDed2_Desc = GrossIncomeNode.Attributes.GetNamedItem("other_ded2_desc").Value
            .OtherDed3_Desc = GrossIncomeNode.Attributes.GetNamedItem("other_ded3_desc").Value
            .yourSSN = GrossIncomeNode.Attributes.GetNamedItem("your_ssn").Value
            .PayPeriod = GrossIncomeNode.Attributes.GetNamedItem("pay_period").Value
            .IncomeChangedOption = GrossIncomeNode.Attributes.GetNamedItem("income_changed_option").Value
            .InterestTaxApplnType = GrossIncomeNode.Attributes.GetNamedItem("interest_taxApplnType").Value
            ' The value for GiftsTaxApplnType is read from the attribute named
            ' GiftsApplnApplnType, and the file has to use that name.
            .GiftsTaxApplnType = GrossIncomeNode.Attributes.GetNamedItem("GiftsApplnApplnType").Value

            LoadSupportNYCalcAmount(.FederalTax, GrossIncomeNode, "federal_tax")
            LoadSupportNYCalcAmount(.NYStateTax, GrossIncomeNode, "nystate_tax")
            LoadSupportNYCalcAmount(.LocalTax, GrossIncomeNode, "local_tax")
            LoadSupportNYCalcAmount(.SocialSecurityTax, GrossIncomeNode, "socialsecurity_tax")
            LoadSupportNYCalcAmount(.MedicareTax, GrossIncomeNode, "medicare_tax")
            LoadSupportNYCalcAmount(.OtherDed1, GrossIncomeNode, "other_ded1")
            LoadSupportNYCalcAmount(.OtherDed2, GrossIncomeNode, "other_ded2")
            LoadSupportNYCalcAmount(.OtherDed3, GrossIncomeNode, "other_ded3")
            LoadSupportNYCalcAmount(.Bonus, GrossIncomeNode, "bonus")
            LoadSupportNYCalcAmount(.Commissions, GrossIncomeNode, "commissions")
            LoadSupportNYCalcAmount(.FringeBenefits, GrossIncomeNode, "fringe_benefits")
            LoadSupportNYCalcAmount(.PartnershipIncome, GrossIncomeNode, "partnership_income")
            LoadSupportNYCalcAmount(.Royalties, GrossIncomeNode, "royalties")
            LoadSupportNYCalcAmount(.SaleOfAssets, GrossIncomeNode, "saleofassets")
            LoadSupportNYCalcAmount(.DividendsIncome, GrossIncomeNode, "dividends_income")
            LoadSupportNYCalcAmount(.InterestIncome, GrossIncomeNode, "interest_income")
            LoadSupportNYCalcAmount(.RealEstateIncome, GrossIncomeNode, "realestate_income")
            LoadSupportNYCalcAmount(.TrustIncome, GrossIncomeNode, "trust_income")
            LoadSupportNYCalcAmount(.PensionIncome, GrossIncomeNode, "pension_income")
            LoadSupportNYCalcAmount(.AwardsAndPrizes, GrossIncomeNode, "awards_and_prizes")
            LoadSupportNYCalcAmount(.LegaciesAndGifts, GrossIncomeNode, "legacies_and_gifts")
            LoadSupportNYCalcAmount(.AlimonyFromPriorMarriage, GrossIncomeNode, "alimonyfrompriormarriage")
            LoadSupportNYCalcAmount(.ChildSupFromPriorMarriage, GrossIncomeNode, "childsupfrompriormarriage")
            LoadSupportNYCalcAmount(.DeferredComp, GrossIncomeNode, "deferred_comp")
            LoadSupportNYCalcAmount(.WageLikeIncome, GrossIncomeNode, "wagelikeincome")
            LoadSupportNYCalcAmount(.CapitalGainDed, GrossIncomeNode, "capitalgain_ded")
            LoadSupportNYCalcAmount(.Depreciation, GrossIncomeNode, "Depreciation")
            LoadSupportNYCalcAmount(.StockOptions, GrossIncomeNode, "stockoptions")
            LoadSupportNYCalcAmount(.SSIncome, GrossIncomeNode, "ssincome")
            LoadSupportNYCalcAmount(.UnEmpComp, GrossIncomeNode, "unemp_comp")
            LoadSupportNYCalcAmount(.DisabilityComp, GrossIncomeNode, "disability_comp")
            LoadSupportNYCalcAmount(.WorkersComp, GrossIncomeNode, "workers_comp")
            LoadSupportNYCalcAmount(.DisabilityBenefits, GrossIncomeNode, "disability_benefits")
            LoadSupportNYCalcAmount(.PublicAssistance, GrossIncomeNode, "public_assistance")
            LoadSupportNYCalcAmount(.Other, GrossIncomeNode, "other")

        End With
    End Sub

    Protected Overridable Sub LoadFinancesStatementsNode()
        Dim elbeZaNode, cisNode, FinancesStatementsNode As System.Xml.XmlNode

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        ' The element name starts with a capital F, and XPath matching is case-sensitive, so an
        ' element named finances_statements would not be found.
        FinancesStatementsNode = cisNode.SelectSingleNode("Finances_statements")

        If FinancesStatementsNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesStatements
            .Notes = FinancesStatementsNode.Attributes.GetNamedItem("Notes").Value
            ' Options, pay periods and the page count go through CInt, and the flags go through
            ' CBool, so each must be present and convertible. Only the amounts may be missing.
            .SupReq_A_PresentOption = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_A_PresentOption").Value)
            LoadSupportNYNumericAmount(.SupReq_A_PresentAmt, FinancesStatementsNode, "SupReq_A_PresentAmt")
            .SupReq_A_PresentPayPeriod = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_A_PresentPayPeriod").Value)
            .SupReq_A_PriorOption = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_A_PriorOption").Value)
            LoadSupportNYNumericAmount(.SupReq_A_PriorAmt, FinancesStatementsNode, "SupReq_A_PriorAmt")
            .SupReq_A_PriorPayPeriod = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_A_PriorPayPeriod").Value)
            .SupReq_A_Expenses = FinancesStatementsNode.Attributes.GetNamedItem("SupReq_A_Expenses").Value
            .SupReq_A_PaymentOption = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_A_PaymentOption").Value)
            .HasArrears = CBool(FinancesStatementsNode.Attributes.GetNamedItem("HasArrears").Value)

            LoadSupportNYNumericAmount(.ArrearsAmt, FinancesStatementsNode, "ArrearsAmt")
            LoadSupportNYNumericAmount(.SupReq_B_ChildSupAmt, FinancesStatementsNode, "SupReq_B_ChildSupAmt")

            .SupReq_B_ChildSupPayPeriod = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_B_ChildSupPayPeriod").Value)

            LoadSupportNYNumericAmount(.SupReq_B_TotalForChildren, FinancesStatementsNode, "SupReq_B_TotalForChildren")
            LoadSupportNYNumericAmount(.SupReq_C_SelfSupAmt, FinancesStatementsNode, "SupReq_C_SelfSupAmt")

            .SupReq_C_SelfSupPayPeriod = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_C_SelfSupPayPeriod").Value)
            .SupReq_D_DayOption = CInt(FinancesStatementsNode.Attributes.GetNamedItem("SupReq_D_DayOption").Value)
            .SupReq_D_DayDesc = FinancesStatementsNode.Attributes.GetNamedItem("SupReq_D_DayDesc").Value

            LoadSupportNYNumericAmount(.CounselFee_A_Disbursement, FinancesStatementsNode, "CounselFee_A_Disbursement")
            LoadSupportNYNumericAmount(.CounselFee_B_AmtPaid, FinancesStatementsNode, "CounselFee_B_AmtPaid")

            .CounselFee_B_Desc = FinancesStatementsNode.Attributes.GetNamedItem("CounselFee_B_Desc").Value
            .CounselFee_C_HasAgreement = CBool(FinancesStatementsNode.Attributes.GetNamedItem("CounselFee_C_HasAgreement").Value)

            LoadSupportNYNumericAmount(.AccountantFee_A_Amt, FinancesStatementsNode, "AccountantFee_A_Amt")

            .AccountantFee_A_Desc = FinancesStatementsNode.Attributes.GetNamedItem("AccountantFee_A_Desc").Value

            LoadSupportNYNumericAmount(.AccountantFee_B_Amt, FinancesStatementsNode, "AccountantFee_B_Amt")

            .AccountantFee_B_Desc = FinancesStatementsNode.Attributes.GetNamedItem("AccountantFee_B_Desc").Value
            .AccountantFee_C_Desc = FinancesStatementsNode.Attributes.GetNamedItem("AccountantFee_C_Desc").Value
            .AccountantFee_D_Desc = FinancesStatementsNode.Attributes.GetNamedItem("AccountantFee_D_Desc").Value
            .OtherDataDesc = FinancesStatementsNode.Attributes.GetNamedItem("OtherDataDesc").Value

            .NumOfAttachedPages = CInt(FinancesStatementsNode.Attributes.GetNamedItem("NumOfAttachedPages").Value)
            ' The sign dates are assigned as read, and their Exists flags come straight from the
            ' file, unlike the GI dates, whose flags are worked out from the date itself.
            .DeponentSignDate = FinancesStatementsNode.Attributes.GetNamedItem("DeponentSignDate").Value
            .DeponentSignDateExists = CBool(FinancesStatementsNode.Attributes.GetNamedItem("DeponentSignDateExists").Value)
            .AttorneySignDate = FinancesStatementsNode.Attributes.GetNamedItem("AttorneySignDate").Value
            .AttorneySignDateExists = CBool(FinancesStatementsNode.Attributes.GetNamedItem("AttorneySignDateExists").Value)
        End With
    End Sub

    ''' <summary>
    ''' Adds one Document per child of Documents without clearing the collection first, so documents
    ''' already held stay and the loaded ones are added after them.
    ''' </summary>
    Protected Overridable Sub LoadDocuments()
        Dim elbeZaNode As System.Xml.XmlNode = Nothing
        Dim cisNode As System.Xml.XmlNode = Nothing
        Dim DocumentsNode As System.Xml.XmlNode = Nothing

        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        DocumentsNode = cisNode.SelectSingleNode("Documents")

        If DocumentsNode Is Nothing Then Exit Sub

        Dim DocNode As System.Xml.XmlNode = Nothing
        Dim Doc As Document = Nothing
        ' Every child of Documents is read as a document, so the element must hold only document
        ' elements.
        Dim ChldCount As Integer = DocumentsNode.ChildNodes.Count
        Dim RTFString As String = ""

        For i As Integer = 0 To ChldCount - 1
            DocNode = DocumentsNode.ChildNodes(i)
            With DocNode.Attributes

                ' The RTF text comes from the subclass, which reads it in whatever way its format
                ' stores it. GetDecompressdString is the base helper an override can use for that.
                RTFString = GetDocumentRTFString(DocNode)
                ' DocID must be in a form the Guid constructor accepts, or a FormatException ends
                ' the load. DocName, DocShowPath and DocFullPath are required.
                Dim gui As New Guid(.GetNamedItem("DocID").Value.ToString)

                Doc = New Document(gui, .GetNamedItem("DocName").Value.ToString, .GetNamedItem("DocShowPath").Value.ToString, .GetNamedItem("DocFullPath").Value.ToString, RTFString)
            End With
            CaseManager_.Documents.AddDocument(Doc)
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the worksheet list from SpousalWorksheets/worksheets: the list is cleared, then
    ''' each child becomes a new SpousalWS filled in a fixed order. Header attributes come first,
    ''' then the subclass hook, then both parties and child support. AfterLoadWS runs last, so it
    ''' sees the worksheet fully loaded.
    ''' </summary>
    Protected Overridable Sub LoadSpousalWorksheets()
        Dim elbeZaNode, cisNode, WorksheetsNode As System.Xml.XmlNode
        Dim Cnt As Integer
        '
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub
        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        WorksheetsNode = cisNode.SelectSingleNode("SpousalWorksheets")
        If WorksheetsNode Is Nothing Then Exit Sub

        Dim WSNode As System.Xml.XmlNode
        Dim WorkSheets_Node As System.Xml.XmlNode
        Dim PlaintiffNode As System.Xml.XmlNode
        Dim DefendantNode As System.Xml.XmlNode
        Dim ChildSupportNode As System.Xml.XmlNode

        Dim WorksheetBO As SpousalWS

        WSNode = WorksheetsNode.SelectSingleNode("worksheets")

        ' A SpousalWorksheets element without a worksheets child returns before the list is
        ' cleared, so the existing worksheets stay.
        If WSNode Is Nothing Then Exit Sub
        '
        Cnt = WSNode.ChildNodes.Count
        '
        CaseManager_.SpousalWorksheets.WorksheetsList.Clear()
        '
        For i As Integer = 0 To Cnt - 1
            WorkSheets_Node = WSNode.ChildNodes(i)

            If WorkSheets_Node IsNot Nothing Then
                PlaintiffNode = WorkSheets_Node.SelectSingleNode("Plaintiff")
                DefendantNode = WorkSheets_Node.SelectSingleNode("Defendant")
                ChildSupportNode = WorkSheets_Node.SelectSingleNode("ChildSupport")

                ' AddNew returns an object that CType narrows to SpousalWS. A Nothing result is
                ' skipped by the check below, while an object of another type makes CType throw.
                WorksheetBO = CType(CaseManager_.SpousalWorksheets.WorksheetsList.AddNew(), SpousalWS)

                If WorksheetBO IsNot Nothing Then
                    With WorksheetBO
                        .WorksheetName = WorkSheets_Node.Attributes.GetNamedItem("name").Value
                        .WorksheetID = WorkSheets_Node.Attributes.GetNamedItem("worksheet_id").Value
                        .Notes = WorkSheets_Node.Attributes.GetNamedItem("Notes").Value
                        .IncomeNote = WorkSheets_Node.Attributes.GetNamedItem("IncomeNote").Value
                        .DeductionNote = WorkSheets_Node.Attributes.GetNamedItem("DeductionNote").Value
                        .MaintenanceNote = WorkSheets_Node.Attributes.GetNamedItem("MaintenanceNote").Value
                        ' PartiesAgreed goes through CBool and must be present. AgreedAmount may
                        ' be missing.
                        .ArePartiesAgreed = CBool(WorkSheets_Node.Attributes.GetNamedItem("PartiesAgreed").Value)
                        LoadSupportNYNumericAmount(.AgreedAmount, WorkSheets_Node, "AgreedAmount")

                        ' The hook runs before the parties are loaded, so it cannot see their
                        ' income or deductions.
                        LoadWorkSheetAdditionalInfo(WorksheetBO, WorkSheets_Node)
                        ' Plaintiff, Defendant and ChildSupport are each optional. The loaders
                        ' called here return without change when their node is Nothing.
                        LoadWSMainPartyData(.Plaintiff, PlaintiffNode)
                        LoadWSMainPartyData(.Defendant, DefendantNode)
                        LoadChildSupportData(.ChildSupportBO, ChildSupportNode)
                        ' AfterLoadWS comes after every part of the worksheet has been read, so
                        ' moving any load below it would hide that data from it.
                        .AfterLoadWS()
                    End With
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called for each worksheet with the worksheet element, after its header fields and before its
    ''' parties.
    ''' </summary>
    Protected MustOverride Sub LoadWorkSheetAdditionalInfo(ByVal WorkSheetBO As SpousalWS, ByVal Worksheetnode As System.Xml.XmlNode)

    ''' <summary>
    ''' Overridable so a subclass can change how a worksheet party is read. A missing party element
    ''' leaves BO untouched and skips its net-income calculation.
    ''' </summary>
    Protected Overridable Sub LoadWSMainPartyData(ByVal BO As Party, ByVal node As System.Xml.XmlNode)
        If node Is Nothing Then
            Exit Sub
        End If
        LoadWSPartyInfo(BO, node)
    End Sub

    ''' <summary>
    ''' income and deduction are both optional, but CalculatNetIncome runs whenever the party
    ''' element exists. It always comes after whichever of the two parts are present have been
    ''' loaded.
    ''' </summary>
    Private Sub LoadWSPartyInfo(ByVal BO As Party, ByVal parentNode As System.Xml.XmlNode)
        If parentNode Is Nothing Then Exit Sub

        Dim IncomeNode As System.Xml.XmlNode
        Dim DeductionNode As System.Xml.XmlNode

        IncomeNode = parentNode.SelectSingleNode("income")
        DeductionNode = parentNode.SelectSingleNode("deduction")

        With BO
            LoadIncome(.SpousalIncome, IncomeNode)
            LoadDeduction(.SpousalDeduction, DeductionNode)
            ' The calculation has to follow both loads; run earlier, it would work from the values
            ' BO held before this worksheet was read.
            .CalculatNetIncome()
        End With
    End Sub

    ''' <summary>
    ''' Each income line is an optional child element read through LoadSupportNYCalcAmount. Names
    ''' are matched case-sensitively, so Investment, DeferredCompensation, Veterans, Fellowship and
    ''' Depreciation keep their capitals while the rest are lower-case.
    ''' </summary>
    Protected Overridable Sub LoadIncome(ByVal Income As SpouseIncome, ByVal Node As System.Xml.XmlNode)
        'Exit if the income node is nothing
        If Node Is Nothing Then Exit Sub

        With Income

            LoadSupportNYCalcAmount(.Salaries_Wages_Commissions, Node, "salaries_wages_commissions")
            LoadSupportNYCalcAmount(.Investment, Node, "Investment")
            LoadSupportNYCalcAmount(.DeferredCompensation, Node, "DeferredCompensation")
            LoadSupportNYCalcAmount(.WorkersCompensation, Node, "workerscompensation")
            LoadSupportNYCalcAmount(.DisabilityInsuranceBenefits, Node, "disabilityinsurancebenefits")
            LoadSupportNYCalcAmount(.UnemploymentCompensation, Node, "unemploymentcompensation")
            LoadSupportNYCalcAmount(.SocialSecurityRetirement, Node, "socialsecurityretirement")
            LoadSupportNYCalcAmount(.Veterans, Node, "Veterans")
            LoadSupportNYCalcAmount(.Pensions, Node, "pensions")
            LoadSupportNYCalcAmount(.Fellowship, Node, "Fellowship")
            LoadSupportNYCalcAmount(.Annuities_Incometrusts, Node, "annuities_incometrusts")
            LoadSupportNYCalcAmount(.SeverancePay, Node, "severancepay")
            LoadSupportNYCalcAmount(.Depreciation, Node, "Depreciation")
            LoadSupportNYCalcAmount(.ValueofInKindBenefits, Node, "valueofinkindbenefits")
        End With
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadIncome. The element for business expenses is named
    ''' business_selfemployment_other_expenses, and the other names keep their capitals.
    ''' </summary>
    Protected Overridable Sub LoadDeduction(ByVal Deductions As SpouseDeduction, ByVal Node As System.Xml.XmlNode)
        'Exit if the deductions node is nothing
        If Node Is Nothing Then Exit Sub

        With Deductions

            LoadSupportNYCalcAmount(.Business_Selfemployment_expenses, Node, "business_selfemployment_other_expenses")
            LoadSupportNYCalcAmount(.NonPartySpouseAlimony, Node, "NonPartyAlimony")
            LoadSupportNYCalcAmount(.PartySpouseAlimony, Node, "PartyAlimony")
            LoadSupportNYCalcAmount(.ChildSupport, Node, "ChildSupport")
            LoadSupportNYCalcAmount(.PublicAssist, Node, "PublicAssist")
            LoadSupportNYCalcAmount(.SSIncome, Node, "SSIncome")
            LoadSupportNYCalcAmount(.NYCTax, Node, "NYCTax")
            LoadSupportNYCalcAmount(.FicaTax, Node, "FicaTax")

        End With
    End Sub

    ''' <summary>
    ''' Every attribute is required once ChildSupport exists. The flag attributes go through CBool,
    ''' and the expense, limit and text values are assigned as read.
    ''' </summary>
    Private Sub LoadChildSupportData(ByVal CSBO As ChildSupport, ByVal node As System.Xml.XmlNode)
        'Exit if the Child Support node is nothing
        If node Is Nothing Then Exit Sub

        With CSBO

            .CalcNCP_CS_OverCombIncomeLimitFlag = CBool(node.Attributes.GetNamedItem("NCP_CS_OverCombIncomeLimitFlag").Value)
            .NCP_CS_OverCombIncomeLimit = node.Attributes.GetNamedItem("NCP_CS_OverCombIncomeLimit").Value
            .ChildCareExp = node.Attributes.GetNamedItem("ChildCareExp").Value
            .HealthCareExp = node.Attributes.GetNamedItem("HealthCareExp").Value
            .EduExpNCP = node.Attributes.GetNamedItem("EduExpNCP").Value
            .Comments = node.Attributes.GetNamedItem("Comments").Value
            .Notes = node.Attributes.GetNamedItem("Notes").Value
            .SeekingWorkFlag = CBool(node.Attributes.GetNamedItem("SeekingWork").Value)
            .WorkingFlag = CBool(node.Attributes.GetNamedItem("Working").Value)
            .ElementaryEduFlag = CBool(node.Attributes.GetNamedItem("ElementaryEdu").Value)
            .SecondaryEduFlag = CBool(node.Attributes.GetNamedItem("SecondaryEdu").Value)
            .HigherEduFlag = CBool(node.Attributes.GetNamedItem("HigherEdu").Value)
            .VocationalTrainingFlag = CBool(node.Attributes.GetNamedItem("VocationalTraining").Value)

        End With
    End Sub

    ''' <summary>
    ''' Public and not Overridable, unlike the other section loaders. It clears the end-note table
    ''' and sets PrintEndNotes only when print_endnotes is present. It then adds one row per child,
    ''' with LinkID and Note both required.
    ''' </summary>
    Public Sub LoadEndNotesNode()
        Dim elbeZaNode, cisNode, endNotesNode As System.Xml.XmlNode
        Dim Cnt As Integer
        '
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub

        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        endNotesNode = cisNode.SelectSingleNode("endnotes")
        If endNotesNode Is Nothing Then Exit Sub

        CaseManager_.EndNotes.ClearDataTable()

        ' Every child of endnotes becomes a row, so the element must hold only end-note elements.
        Cnt = endNotesNode.ChildNodes.Count
        '
        If endNotesNode.Attributes.GetNamedItem("print_endnotes") IsNot Nothing Then CaseManager_.EndNotes.PrintEndNotes = CBool(endNotesNode.Attributes.GetNamedItem("print_endnotes").Value)
        '
        For i As Integer = 0 To Cnt - 1
            Dim r As DataRow = CaseManager_.EndNotes.AddNew
            Dim endNoteNode As System.Xml.XmlNode = endNotesNode.ChildNodes(i)
            r("LinkID") = endNoteNode.Attributes.GetNamedItem("LinkID").Value
            r("Note") = endNoteNode.Attributes.GetNamedItem("Note").Value
        Next
    End Sub

    ''' <summary>
    ''' Loads the transferred-assets list first, then the assets and debts elements. Each of the
    ''' three is optional, and each loads independently.
    ''' </summary>
    Protected Overridable Sub LoadAssetDebtNode()
        Dim elbeZaNode, cisNode, assetDebtNode, AssetNode, DebtNode As System.Xml.XmlNode
        elbeZaNode = xmlDoc_.SelectSingleNode("/valdalor")
        If elbeZaNode Is Nothing Then Exit Sub

        cisNode = elbeZaNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        assetDebtNode = cisNode.SelectSingleNode("asset_debt")
        If assetDebtNode Is Nothing Then Exit Sub

        LoadAssetsTransferred(CaseManager_.AssetsDebts.AssetsTransferred, assetDebtNode, "Assets_Transferred")

        AssetNode = assetDebtNode.SelectSingleNode("assets")
        DebtNode = assetDebtNode.SelectSingleNode("debts")

        LoadAssets(AssetNode)
        LoadDebts(DebtNode)
    End Sub

    ''' <summary>
    ''' Uses the clear, add, Update, FillMinReqdRows sequence of the other lists. Value is stored
    ''' only when it is not blank after trimming, and every other attribute is required.
    ''' </summary>
    Private Sub LoadAssetsTransferred(ByVal AssetsTransferredBO As AssetsTransferred, ByVal parentNode As System.Xml.XmlNode, ByVal ChildName As String)
        Dim AssetsTransferredNode As System.Xml.XmlNode
        Dim AssetsTransferredNodeChild As System.Xml.XmlNode
        Dim CldCount As Integer
        Dim r As DataRow

        If parentNode Is Nothing Then Exit Sub

        AssetsTransferredNode = parentNode.SelectSingleNode(ChildName)

        If AssetsTransferredNode Is Nothing Then Exit Sub

        CldCount = AssetsTransferredNode.ChildNodes.Count
        Dim Value As String = ""

        AssetsTransferredBO.ClearDataTable()

        For i As Integer = 0 To CldCount - 1
            r = AssetsTransferredBO.AddNew
            AssetsTransferredNodeChild = AssetsTransferredNode.ChildNodes(i)
            r("AssetsTransferredID") = AssetsTransferredNodeChild.Attributes.GetNamedItem("AssetsTransferredID").Value
            r("Description") = AssetsTransferredNodeChild.Attributes.GetNamedItem("Description").Value
            r("TransferredTo") = AssetsTransferredNodeChild.Attributes.GetNamedItem("TransferredTo").Value
            r("TransferDate") = AssetsTransferredNodeChild.Attributes.GetNamedItem("TransferDate").Value
            Value = AssetsTransferredNodeChild.Attributes.GetNamedItem("Value").Value
            If Value.Trim.Length > 0 Then
                r("Value") = Value
            End If
            r("Status") = AssetsTransferredNodeChild.Attributes.GetNamedItem("Status").Value
        Next

        AssetsTransferredBO.Update()
        AssetsTransferredBO.FillMinReqdRows()
    End Sub

    ''' <summary>
    ''' The Notes attribute is required whenever assets exists. Existing rows are cleared only when
    ''' there is at least one child, so an empty assets element keeps whatever rows were there. Each
    ''' child's GroupID picks the AssetGroup the row is added to, and LoadAssetDebtRow fills the
    ''' row.
    ''' </summary>
    Private Sub LoadAssets(ByVal AssetNode As System.Xml.XmlNode)
        If AssetNode Is Nothing Then Exit Sub

        Dim AssetBO As Asset
        CaseManager_.AssetsDebts.AssetsNotes = AssetNode.Attributes.GetNamedItem("Notes").Value

        AssetBO = CaseManager_.AssetsDebts.Assets
        Dim CldCount As Integer = AssetNode.ChildNodes.Count
        If CldCount > 0 Then

            Dim r As DataRow
            Dim assetNodeChild As System.Xml.XmlNode
            Dim dv As DataView
            Dim grp As Common.AssetGroup
            AssetBO.ClearDataTable()
            r = Nothing
            dv = Nothing
            For i As Integer = 0 To CldCount - 1
                assetNodeChild = AssetNode.ChildNodes(i)
                ' GroupID must hold the numeric value of an AssetGroup member. CType converts the
                ' digits, and text that is not a number throws.
                grp = CType(assetNodeChild.Attributes.GetNamedItem("GroupID").Value, Common.AssetGroup)
                dv = AssetBO.GetDataView(grp)
                r = AssetBO.AddNew(grp)
                LoadAssetDebtRow(assetNodeChild, r)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirrors LoadAssets for the debts element, using DebtGroup. Both share LoadAssetDebtRow, so
    ''' asset rows and debt rows carry the same attribute set.
    ''' </summary>
    Private Sub LoadDebts(ByVal DebtNode As System.Xml.XmlNode)
        If DebtNode Is Nothing Then Exit Sub
        CaseManager_.AssetsDebts.DebtsNotes = DebtNode.Attributes.GetNamedItem("Notes").Value
        Dim debtBO As Debt = Nothing
        debtBO = CaseManager_.AssetsDebts.Debts

        Dim CldCount As Integer = DebtNode.ChildNodes.Count
        If CldCount > 0 Then
            Dim debtNodeChild As System.Xml.XmlNode
            Dim r As DataRow
            Dim dv As DataView
            Dim grp As Common.DebtGroup
            ' As with assets, the clear happens only when at least one debt child exists.
            debtBO.ClearDataTable()
            r = Nothing
            dv = Nothing

            For i As Integer = 0 To CldCount - 1
                debtNodeChild = DebtNode.ChildNodes(i)
                grp = CType(debtNodeChild.Attributes.GetNamedItem("GroupID").Value, Common.DebtGroup)
                dv = debtBO.GetDataView(grp)
                r = debtBO.AddNew(grp)
                LoadAssetDebtRow(debtNodeChild, r)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only AssetDebtID may be missing; every other attribute must be present, even when empty. The
    ''' Catch rethrows any exception unchanged, so a failure leaves the row partly filled.
    ''' </summary>
    Private Sub LoadAssetDebtRow(ByVal node As System.Xml.XmlNode, ByVal row As DataRow)
        If node Is Nothing Then
            Exit Sub
        End If
        Try
            If (node.Attributes.GetNamedItem("AssetDebtID") IsNot Nothing) Then
                row("AssetDebtID") = node.Attributes.GetNamedItem("AssetDebtID").Value
            End If
            ' GroupID is written again here, although AddNew already received the group.
            row("GroupID") = node.Attributes.GetNamedItem("GroupID").Value
            row("Description") = node.Attributes.GetNamedItem("Description").Value
            row("Location") = node.Attributes.GetNamedItem("Location").Value
            row("Address") = node.Attributes.GetNamedItem("Address").Value
            row("PropertyAddress") = node.Attributes.GetNamedItem("PropertyAddress").Value
            row("AccountNo") = node.Attributes.GetNamedItem("AccountNo").Value
            row("NameOfInsured") = node.Attributes.GetNamedItem("NameOfInsured").Value
            row("TypeOfAccount") = node.Attributes.GetNamedItem("TypeOfAccount").Value
            row("TypeOfVehicle") = node.Attributes.GetNamedItem("TypeOfVehicle").Value
            row("TypeOfSecurity1") = node.Attributes.GetNamedItem("TypeOfSecurity1").Value
            row("TypeOfSecurity2") = node.Attributes.GetNamedItem("TypeOfSecurity2").Value
            row("TypeOfBusiness") = node.Attributes.GetNamedItem("TypeOfBusiness").Value
            row("NameOfOwners") = node.Attributes.GetNamedItem("NameOfOwners").Value
            ' An empty TitleID, like the empty status IDs below, is replaced by ALPartyType.None,
            ' and an empty Exempt becomes False. These columns therefore always receive a value.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("TitleID").Value) Then
                row("TitleID") = Common.ALPartyType.None
            Else
                row("TitleID") = node.Attributes.GetNamedItem("TitleID").Value
            End If

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("Exempt").Value) Then
                row("Exempt") = False
            Else
                row("Exempt") = CBool(node.Attributes.GetNamedItem("Exempt").Value)
            End If

            row("DateOpened") = node.Attributes.GetNamedItem("DateOpened").Value
            row("MaturityDate") = node.Attributes.GetNamedItem("MaturityDate").Value
            row("MethodOfValuation") = node.Attributes.GetNamedItem("MethodOfValuation").Value
            row("OtherRelevantInfo") = node.Attributes.GetNamedItem("OtherRelevantInfo").Value
            row("SourceOfFunds") = node.Attributes.GetNamedItem("SourceOfFunds").Value
            row("Notes") = node.Attributes.GetNamedItem("Notes").Value

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("BalanceStatusID").Value) Then
                row("BalanceStatusID") = Common.ALPartyType.None
            Else
                row("BalanceStatusID") = node.Attributes.GetNamedItem("BalanceStatusID").Value
            End If

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("CreditBalStatusID").Value) Then
                row("CreditBalStatusID") = Common.ALPartyType.None
            Else
                row("CreditBalStatusID") = node.Attributes.GetNamedItem("CreditBalStatusID").Value
            End If

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("OriginalPriceStatusID").Value) Then
                row("OriginalPriceStatusID") = Common.ALPartyType.None
            Else
                row("OriginalPriceStatusID") = node.Attributes.GetNamedItem("OriginalPriceStatusID").Value
            End If

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("CurrentEquityStatusID").Value) Then
                row("CurrentEquityStatusID") = Common.ALPartyType.None
            Else
                row("CurrentEquityStatusID") = node.Attributes.GetNamedItem("CurrentEquityStatusID").Value
            End If

            ' Money, percentage and share columns are assigned only when the attribute has text.
            ' An empty attribute leaves the row's current value, unlike the ID columns above.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("Balance").Value) Then
                row("Balance") = node.Attributes.GetNamedItem("Balance").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("OriginalPrice").Value) Then
                row("OriginalPrice") = node.Attributes.GetNamedItem("OriginalPrice").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("CreditBalance").Value) Then
                row("CreditBalance") = node.Attributes.GetNamedItem("CreditBalance").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("CurrentEquity").Value) Then
                row("CurrentEquity") = node.Attributes.GetNamedItem("CurrentEquity").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_H").Value) Then
                row("DistribPer_H") = node.Attributes.GetNamedItem("DistribPer_H").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_W").Value) Then
                row("DistribPer_W") = node.Attributes.GetNamedItem("DistribPer_W").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribAmt_H").Value) Then
                row("DistribAmt_H") = node.Attributes.GetNamedItem("DistribAmt_H").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribAmt_W").Value) Then
                row("DistribAmt_W") = node.Attributes.GetNamedItem("DistribAmt_W").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribDebtMthlyAmt_H").Value) Then
                row("DistribDebtMthlyAmt_H") = node.Attributes.GetNamedItem("DistribDebtMthlyAmt_H").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribDebtMthlyAmt_W").Value) Then
                row("DistribDebtMthlyAmt_W") = node.Attributes.GetNamedItem("DistribDebtMthlyAmt_W").Value
            End If

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistributionOptionID").Value) Then
                row("DistributionOptionID") = node.Attributes.GetNamedItem("DistributionOptionID").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("YourPerInt").Value) Then
                row("YourPerInt") = node.Attributes.GetNamedItem("YourPerInt").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("YourCapitalContrib").Value) Then
                row("YourCapitalContrib") = node.Attributes.GetNamedItem("YourCapitalContrib").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("YourShare").Value) Then
                row("YourShare") = node.Attributes.GetNamedItem("YourShare").Value
            End If
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("OtherPartyShare").Value) Then
                row("OtherPartyShare") = node.Attributes.GetNamedItem("OtherPartyShare").Value
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "Misc Functions"
    ''' <summary>
    ''' Reads an attribute of node, not a child element, into NumericAmtBO.Amount. A Nothing node or
    ''' a missing attribute leaves Amount untouched. Example: on an element with husband_cs_amt set
    ''' to 250, passing husband_cs_amt assigns the text 250 to Amount.
    ''' </summary>
    Protected Sub LoadSupportNYNumericAmount(ByVal NumericAmtBO As SupportNYNumericAmount, _
                                         ByVal node As System.Xml.XmlNode, _
                                         ByVal childNodeName As String)
        If node Is Nothing Then
            Exit Sub
        End If
        With NumericAmtBO

            If node.Attributes.GetNamedItem(childNodeName) IsNot Nothing Then
                .Amount = node.Attributes.GetNamedItem(childNodeName).Value
            End If
        End With
    End Sub
    ''' <summary>
    ''' Works like LoadSupportNYNumericAmount but writes the attribute text into the caller's
    ''' variable through ByRef. When the node or the attribute is missing, the variable keeps its
    ''' value.
    ''' </summary>
    Protected Sub LoadUltraNumericAmount(ByRef NumericAmt As Object, _
                                         ByVal node As System.Xml.XmlNode, _
                                         ByVal childNodeName As String)
        If node Is Nothing Then
            Exit Sub
        End If

        If node.Attributes.GetNamedItem(childNodeName) IsNot Nothing Then
            NumericAmt = node.Attributes.GetNamedItem(childNodeName).Value
        End If

    End Sub

    ''' <summary>
    ''' Reads a calculated amount from the child element childNodeName, not from an attribute. On
    ''' that element, amount and the eight frequency attributes are optional, while tbd,
    ''' num_of_hours and Notes are required. Example: an element with amount and monthly set fills
    ''' Amount and Monthly.Amount and leaves the other frequencies as they were.
    ''' </summary>
    Protected Sub LoadSupportNYCalcAmount(ByVal CalcAmtBO As SupportNYCalcAmount, ByVal parentNode As System.Xml.XmlNode, ByVal childNodeName As String)
        Dim calcAmtNode As System.Xml.XmlNode

        If parentNode Is Nothing Then Exit Sub

        calcAmtNode = parentNode.SelectSingleNode(childNodeName)

        If calcAmtNode Is Nothing Then Exit Sub

        With CalcAmtBO
            If calcAmtNode.Attributes.GetNamedItem("amount") IsNot Nothing Then
                .Amount = calcAmtNode.Attributes.GetNamedItem("amount").Value
            End If
            .TBD = calcAmtNode.Attributes.GetNamedItem("tbd").Value
            .NumOfHours = calcAmtNode.Attributes.GetNamedItem("num_of_hours").Value
            .Notes = calcAmtNode.Attributes.GetNamedItem("Notes").Value

            LoadSupportNYNumericAmount(.Annually, calcAmtNode, "annually")
            LoadSupportNYNumericAmount(.SemiAnnually, calcAmtNode, "semiAnnually")
            LoadSupportNYNumericAmount(.Quarterly, calcAmtNode, "quarterly")
            LoadSupportNYNumericAmount(.Monthly, calcAmtNode, "monthly")
            LoadSupportNYNumericAmount(.SemiMonthly, calcAmtNode, "semiMonthly")
            LoadSupportNYNumericAmount(.BiWeekly, calcAmtNode, "biWeekly")
            LoadSupportNYNumericAmount(.Weekly, calcAmtNode, "weekly")
            LoadSupportNYNumericAmount(.Hourly, calcAmtNode, "hourly")
        End With
    End Sub

    ''' <summary>
    ''' Returns the attribute's text, or an empty string when the node or the attribute is missing.
    ''' The result is typed Object but is always that String, and any exception is rethrown
    ''' unchanged.
    ''' </summary>
    Private Function GetAttributeValue(ByVal Node As System.Xml.XmlNode, ByVal AttName As String) As Object
        Dim ReturnValue As String = ""
        Try
            If (Node IsNot Nothing) AndAlso Node.Attributes.GetNamedItem(AttName) IsNot Nothing Then
                ReturnValue = Node.Attributes.GetNamedItem(AttName).Value
            End If
        Catch ex As Exception
            Throw
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Collects the first ten characters that IsNumeric accepts, skips everything else, and keeps
    ''' the result only when exactly ten were found. Example: 555.123.4567 x89 gives 5551234567 and
    ''' then (555) 123-4567; the cap drops the extension digits. A value with only seven digits
    ''' returns an empty string.
    ''' </summary>
    Friend Function GetFormattedPhoneString(ByVal Value As String) As String
        Dim NextChar, Idx As Integer
        Dim ReturnValue As String = ""

        ' A value that is empty or only spaces returns an empty string at once. A Nothing value
        ' throws here.
        If Value.Trim.Length = 0 Then Return ReturnValue

        Dim cArr = Value.ToCharArray()
        Idx = 0 'To Increment length
        NextChar = 0 'To read each character from the value

        For NextChar = 0 To cArr.Length - 1 'Read one character at a time
            If IsNumeric(cArr(NextChar)) And Idx < MAX_PHONE_LENGTH Then
                ReturnValue = ReturnValue & cArr(NextChar)
                Idx = Idx + 1
            End If
        Next

        If ReturnValue.Length <> MAX_PHONE_LENGTH Then ReturnValue = "" 'invalid phone number

        If ReturnValue.Trim.Length > 0 Then
            Dim tmpPhoneVal As Long
            ' The digits pass through a Long so that Format can apply the phone pattern to them.
            tmpPhoneVal = CLng(ReturnValue)
            ReturnValue = Format(tmpPhoneVal, "(###) ###-####")
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Gathers digits the same way as the phone function, with a nine-digit cap and an exact
    ''' length. Example: 123 45 6789 becomes 123-45-6789. The 0 placeholders keep leading zeros, so
    ''' 012345678 becomes 012-34-5678, while eight digits return an empty string.
    ''' </summary>
    Friend Function GetFormattedSSNString(ByVal Value As String) As String
        Dim NextChar, Idx As Integer
        Dim ReturnValue As String = ""

        If Value.Trim.Length = 0 Then Return ReturnValue

        Dim cArr = Value.ToCharArray()
        Idx = 0 'To Increment length
        NextChar = 0 'To read each character from the value

        For NextChar = 0 To cArr.Length - 1 'Read one character at a time
            If IsNumeric(cArr(NextChar)) And Idx < MAX_SSN_LENGTH Then
                ReturnValue = ReturnValue & cArr(NextChar)
                Idx = Idx + 1
            End If
        Next

        If ReturnValue.Length <> MAX_SSN_LENGTH Then ReturnValue = "" 'invalid SSN

        If ReturnValue.Trim.Length > 0 Then
            Dim tmpPhoneVal As Long
            tmpPhoneVal = CLng(ReturnValue)
            ReturnValue = Format(tmpPhoneVal, "000-00-0000")
        End If

        Return ReturnValue
    End Function
#End Region


#Region "Documents"
    ''' <summary>
    ''' Gives LoadDocuments the RTF text of each document element, read in whatever form the
    ''' subclass's format stores it.
    ''' </summary>
    Friend MustOverride Function GetDocumentRTFString(ByVal DocNode As System.Xml.XmlNode) As String

    ''' <summary>
    ''' Hands CompressedStr to ElbeZa.StringCompression, set up with UTF-8 and the passphrase from
    ''' Documents.PassPhraseKey, and returns its UnCompressed property.
    ''' </summary>
    Protected Function GetDecompressdString(ByVal CompressedStr As String) As String
        Dim ReturnVal As String = ""

        Dim tempSC As New ElbeZa.StringCompression(System.Text.Encoding.UTF8)
        With tempSC
            .Passphrase = Documents.PassPhraseKey
            .Compressed = CompressedStr
            ReturnVal = .UnCompressed
        End With
        Return ReturnVal
    End Function
#End Region

End Class
