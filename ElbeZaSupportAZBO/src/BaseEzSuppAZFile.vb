' Reads an XML case file into the business objects reached through a CaseManager, and offers a few
' helpers for editing the loaded document and for formatting phone and SSN text. LoadFile parses
' the file into one shared XmlDocument and then calls Load, which a derived class supplies to run
' the section loaders it needs. Each section loader walks from the valdalor root through cis to
' its own element, returns quietly when a level is missing, and then copies attributes and child
' elements into the matching object. Shared helpers read amounts, addresses, party details and
' member lists, so most section loaders are thin wrappers around them.
Imports System.Xml
Imports System.IO
Imports ElbeZa.SupportAZ.Common


''' <summary>
''' Holds the parsed document and the shared readers. A derived class decides which sections are
''' loaded, and in what order, by implementing Load and overriding the Overridable section loaders.
''' </summary>
Public MustInherit Class BaseEzSuppAZFile

    ''' <summary>
    ''' The single target of every loader. Each Load routine reads from xmlDoc_ and writes into
    ''' objects obtained from this CaseManager, so both must refer to the same case while Load runs.
    ''' </summary>
    Protected CaseManager_ As CaseManager

    ''' <summary>
    ''' Created once per instance and reused. LoadFile replaces its content, and the section loaders
    ''' and editing helpers all work on this same document.
    ''' </summary>
    Private xmlDoc_ As XmlDocument
    ''' <summary>
    ''' Ten digits are kept for a phone number. The Misc loaders also append this constant to "fld"
    ''' to build their tenth attribute name.
    ''' </summary>
    Private Const MAX_PHONE_LENGTH As Integer = 10
    ''' <summary>
    ''' Nine digits are kept for an SSN before it is formatted.
    ''' </summary>
    Private Const MAX_SSN_LENGTH As Integer = 9

    ''' <summary>
    ''' Gives callers the document instance itself, so they can read or change its nodes but cannot
    ''' replace it with another document.
    ''' </summary>
    Public ReadOnly Property xmlDoc() As XmlDocument
        Get
            Return xmlDoc_
        End Get
    End Property

    ''' <summary>
    ''' Only code in the same assembly can construct a derived file object. The document stays empty
    ''' until LoadFile runs.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager
        xmlDoc_ = New XmlDocument
        ' With no resolver, XmlDocument.Load does not fetch external DTDs or entities that the
        ' file refers to, so parsing uses only the file's own content.
        xmlDoc_.XmlResolver = Nothing
    End Sub


    ''' <summary>
    ''' Parses the named file and then hands control to the derived class's Load, so the business
    ''' objects are filled only after the whole document has parsed.
    ''' </summary>
    Friend Sub LoadFile(ByVal FileName As String)
        ' An empty name loads nothing and skips Load, leaving the objects as they were. A Nothing
        ' name throws NullReferenceException here.
        If FileName.Length > 0 Then
            ' XmlDocument.Load discards any earlier content. Malformed XML throws XmlException
            ' before Load runs, so no business object is touched when parsing fails.
            xmlDoc_.Load(FileName)
            Load()
        End If
    End Sub

    ''' <summary>
    ''' Each derived class supplies this to call the Load routines below in its chosen order. Most
    ''' of those routines are Overridable, so one file format can change a single section.
    ''' </summary>
    Friend MustOverride Sub Load()

    ''' <summary>
    ''' Copies a node, possibly from another document, into this one under valdalor. It replaces the
    ''' first element named strCompName, or appends the copy when no such element exists.
    ''' </summary>
    Friend Sub AppendOrReplaceNode(ByVal node As XmlNode, ByVal strCompName As String)
        Dim childNode As XmlNode
        Dim ECMainNode As XmlNode
        Dim compNode As XmlNode

        ' A Nothing node leaves the document unchanged.
        If node Is Nothing Then Exit Sub
        With Me.xmlDoc_
            ' ImportNode with True copies the node and all its descendants into this document. A
            ' node owned by another document cannot be inserted directly, and the caller's node is
            ' left untouched.
            childNode = .ImportNode(node, True)
            ' The XmlNodeList indexer returns Nothing for an empty list instead of throwing, which
            ' is what lets the next check detect a missing valdalor.
            ECMainNode = .GetElementsByTagName("valdalor")(0)
            If ECMainNode Is Nothing Then
                ECMainNode = .CreateElement("valdalor")
                ' The valdalor element is created only when none exists anywhere in the
                ' document. If the document already has a different root element, AppendChild
                ' throws InvalidOperationException, because a document holds one root.
                .AppendChild(ECMainNode)
            End If
            ' GetElementsByTagName searches the whole document, case-sensitively, in document
            ' order. ReplaceChild needs the match to be a direct child of valdalor, so
            ' strCompName must name an element directly under it; a first match found deeper
            ' throws ArgumentException.
            compNode = .GetElementsByTagName(strCompName)(0)
            ' When there is no existing match, the copy becomes the last child of valdalor.
            If compNode Is Nothing Then
                ECMainNode.AppendChild(childNode)
            Else
                ECMainNode.ReplaceChild(childNode, compNode)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removes one element, found by XPath, under the first element named parentName anywhere in
    ''' the document. A missing parent or child is a no-op.
    ''' </summary>
    Friend Sub DeleteNode(ByVal parentName As String, ByVal NodeToBeRemoved As String)
        Dim parentNode As XmlNode
        Dim childNode As XmlNode
        ' Only the first element with this name, in document order, is used as the parent. Later
        ' elements with the same name are not searched.
        parentNode = Me.xmlDoc_.GetElementsByTagName(parentName)(0)
        If Not parentNode Is Nothing Then
            ' NodeToBeRemoved is an XPath relative to the parent, and only the first match is
            ' taken. Malformed XPath throws XPathException.
            childNode = parentNode.SelectSingleNode(NodeToBeRemoved)
            If Not childNode Is Nothing Then
                ' RemoveChild accepts only a direct child. A path such as "a/b" that matches a
                ' grandchild throws ArgumentException.
                parentNode.RemoveChild(childNode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejects a file whose cis element lacks ezsupportstate or has a value other than "AZ";
    ''' the comparison is exact and case-sensitive. A file without cis passes. Unlike the other
    ''' loaders, the root is not checked for Nothing, so a root other than valdalor ends in
    ''' NullReferenceException here.
    ''' </summary>
    Protected Overridable Sub LoadMainNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim ezsStateNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = ECMainNode.SelectSingleNode("cis")

        If Not cisNode Is Nothing Then
            ' The Attributes indexer returns Nothing for a missing attribute rather than throwing.
            ' That is how an absent ezsupportstate is told apart from a present one with the wrong
            ' value.
            ezsStateNode = cisNode.Attributes("ezsupportstate")

            If Not ezsStateNode Is Nothing Then
                If cisNode.Attributes.GetNamedItem("ezsupportstate").Value <> "AZ" Then
                    If cisNode.Attributes.GetNamedItem("ezsupportstate").Value <> "AZ" Then
                        Throw New Exception("Invalid EZSupport File.")
                    End If
                End If
            Else
                Throw New Exception("Invalid EZSupport File.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the five address attributes of AddressNode. A Nothing node leaves AddressBo
    ''' unchanged, but once the node exists each attribute is required, and a missing one throws
    ''' NullReferenceException at .Value.
    ''' </summary>
    Private Sub LoadAddress(ByVal AddressBo As Address, ByVal AddressNode As XmlNode)
        If AddressNode Is Nothing Then Exit Sub
        With AddressBo
            .Address1 = AddressNode.Attributes.GetNamedItem("address1").Value
            .Address2 = AddressNode.Attributes.GetNamedItem("address2").Value
            .City = AddressNode.Attributes.GetNamedItem("city").Value
            .State = AddressNode.Attributes.GetNamedItem("state").Value
            .Zip = AddressNode.Attributes.GetNamedItem("zip").Value
        End With
    End Sub

    ''' <summary>
    ''' Does the same copy as the other overload, after first selecting the child named childName. A
    ''' missing parent or child leaves BO unchanged.
    ''' </summary>
    Private Sub LoadAddress(ByVal BO As Address, ByVal parentNode As XmlNode, ByVal childName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim addressNode As XmlNode
        addressNode = parentNode.SelectSingleNode(childName)
        If addressNode Is Nothing Then Exit Sub
        With BO
            .Address1 = addressNode.Attributes.GetNamedItem("address1").Value
            .Address2 = addressNode.Attributes.GetNamedItem("address2").Value
            .City = addressNode.Attributes.GetNamedItem("city").Value
            .State = addressNode.Attributes.GetNamedItem("state").Value
            .Zip = addressNode.Attributes.GetNamedItem("zip").Value
        End With
    End Sub

    ''' <summary>
    ''' Fills one education group from its element, and a missing element leaves the group
    ''' unchanged. Once the element exists, edu_name, edu_time_there and edu_degree_earned are
    ''' required attributes.
    ''' </summary>
    Private Sub LoadEducationInfo(ByVal EduInfoBO As EducationalInfo, ByVal EducationInfoTypeNode As XmlNode)
        If EducationInfoTypeNode Is Nothing Then Exit Sub
        With EduInfoBO
            .Name = EducationInfoTypeNode.Attributes.GetNamedItem("edu_name").Value
            .TimeThere = EducationInfoTypeNode.Attributes.GetNamedItem("edu_time_there").Value
            .Degreeearned = EducationInfoTypeNode.Attributes.GetNamedItem("edu_degree_earned").Value
            ' The year is an optional attribute on the same element. When it is absent, the
            ' previous value stays.
            LoadSupportAZNumericAmount(.YearOfLastAttendance, EducationInfoTypeNode, "edu_year_last_attendance")
        End With
    End Sub

    ''' <summary>
    ''' Fills the general information object from valdalor/cis/GI. Each missing level ends the
    ''' routine silently, but once GI exists every attribute read below is required.
    ''' </summary>
    Protected Overridable Sub LoadGINode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim GINode As XmlNode

        ' The absolute path "/valdalor" matches only when valdalor is the document's root element.
        ' A valdalor element nested deeper is not found, and the routine then returns.
        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        GINode = cisNode.SelectSingleNode("GI")
        If GINode Is Nothing Then Exit Sub
        With CaseManager_.GeneralInfoBO
            .PreparedDate = GINode.Attributes.GetNamedItem("PrepareDate").Value
            .County = GINode.Attributes.GetNamedItem("County").Value
            .InternalFileNoOrCaseName = GINode.Attributes.GetNamedItem("InternalFileNo_CaseName").Value
            .CaseNo = GINode.Attributes.GetNamedItem("CaseNo").Value
            .ATLASNo = GINode.Attributes.GetNamedItem("AtlasNo").Value
            ' CInt needs numeric text. An empty value throws InvalidCastException, and a fraction
            ' is rounded to even, so "2.5" becomes 2 and "3.5" becomes 4.
            .AttorneyFor = CInt(GINode.Attributes.GetNamedItem("AttFor").Value)
            .PetitionerIs = CInt(GINode.Attributes.GetNamedItem("Petitioner_Es").Value)
            .OtherName = GINode.Attributes.GetNamedItem("OtherName").Value
            .ResidenceOccupiedBy = CInt(GINode.Attributes.GetNamedItem("ResidenceOccupiedBy").Value)
            .MarriageDate = GINode.Attributes.GetNamedItem("MarriageDate").Value
            ' A date whose text equals the current culture's short-date form of Date.MinValue
            ' marks the date as absent; any other value marks it present. The same test is
            ' repeated for the separation, complaint, summons and divorce dates below.
            .MarriageDateExists = (.MarriageDate <> Date.MinValue.ToShortDateString)

            ' The attribute is named SeperationDate in the file. The lookup is exact and
            ' case-sensitive, so files must use that spelling.
            .SeparationDate = GINode.Attributes.GetNamedItem("SeperationDate").Value
            .SeparationDateExists = (.SeparationDate <> Date.MinValue.ToShortDateString)

            .ComplaintDate = GINode.Attributes.GetNamedItem("ComplaintDate").Value
            .ComplaintDateExists = (.ComplaintDate <> Date.MinValue.ToShortDateString)

            .SummonDate = GINode.Attributes.GetNamedItem("SummonDate").Value
            .SummonDateExists = (.SummonDate <> Date.MinValue.ToShortDateString)

            .DivorceDate = GINode.Attributes.GetNamedItem("DivorceDate").Value
            .DivorceDateExists = (.DivorceDate <> Date.MinValue.ToShortDateString)

            .MarriageCity = GINode.Attributes.GetNamedItem("MarriageCity").Value
            .MarriageZip = GINode.Attributes.GetNamedItem("MarriageZip").Value
            .MarriageCounty = GINode.Attributes.GetNamedItem("MarriageCounty").Value
            .MarriageState = GINode.Attributes.GetNamedItem("MarriageState").Value
            .Notes = GINode.Attributes.GetNamedItem("GeneralInfoNotes").Value
            .MiscNotes = GINode.Attributes.GetNamedItem("miscnotes").Value
        End With

    End Sub


    ''' <summary>
    ''' Fills the wife's object from valdalor/cis/WI using the shared main-party loader, then adds
    ''' the one field only this party has.
    ''' </summary>
    Protected Overridable Sub LoadWifeNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim WINode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        WINode = cisNode.SelectSingleNode("WI")
        If WINode Is Nothing Then Exit Sub

        ' This runs first so the shared fields are in place. The maidenname attribute read next is
        ' required.
        LoadMainPartyInfo(CaseManager_.WifeInfoBO, WINode)

        With CaseManager_.WifeInfoBO
            .MaidenName = WINode.Attributes.GetNamedItem("maidenname").Value
        End With
    End Sub

    ''' <summary>
    ''' Fills the husband's object from valdalor/cis/HI with the shared main-party loader only, so
    ''' no extra attribute is read for him.
    ''' </summary>
    Protected Overridable Sub LoadHusbandNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim HINode As XmlNode


        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        HINode = cisNode.SelectSingleNode("HI")
        If HINode Is Nothing Then Exit Sub

        LoadMainPartyInfo(CaseManager_.HusbandInfoBO, HINode)

    End Sub


    ''' <summary>
    ''' Reads the CI notes, then turns each child element of the two relationship groups into a row
    ''' of the children object, tagged with the party it belongs to.
    ''' </summary>
    Protected Overridable Sub LoadChildrenNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode

        Dim CINode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        CINode = cisNode.SelectSingleNode("CI")
        If CINode Is Nothing Then Exit Sub

        With CaseManager_.ChildrenBO
            ' childinfonotes is required once CI exists.
            .Notes = CINode.Attributes.GetNamedItem("childinfonotes").Value
        End With

        Dim childrenNular As XmlNode
        Dim childrenNonWife As XmlNode

        ' Children under childrenThisRelationShip are added with ChildParty.Mr, and those under
        ' childrenOtherRelationShip with ChildParty.Ms. Either group may be absent. No clearing
        ' call is made here before rows are added.
        childrenNonWife = CINode.SelectSingleNode("childrenThisRelationShip")

        If Not childrenNonWife Is Nothing Then
            LoadChildren(CaseManager_.ChildrenBO, childrenNonWife, Common.ChildParty.Mr)
        End If

        childrenNular = CINode.SelectSingleNode("childrenOtherRelationShip")
        If Not childrenNular Is Nothing Then
            LoadChildren(CaseManager_.ChildrenBO, childrenNular, Common.ChildParty.Ms)
        End If

    End Sub


    ''' <summary>
    ''' Fills the general finance object from valdalor/cis/finance/finances_basicinfo, then the
    ''' household-income and support-to-others lists found under that same element.
    ''' </summary>
    Protected Overridable Sub LoadFinanceGeneralInfoNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim FINode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        Dim financeNode As XmlNode
        financeNode = cisNode.SelectSingleNode("finance")
        If financeNode Is Nothing Then Exit Sub
        FINode = financeNode.SelectSingleNode("finances_basicinfo")
        If FINode Is Nothing Then Exit Sub

        Dim peopleWithIncomeNode As XmlNode
        Dim contributionForOtherNode As XmlNode

        With CaseManager_.FinancesGeneralInfo
            .Notes = FINode.Attributes.GetNamedItem("Notes").Value
            ' statements_for must be integer text. The other attributes read here are stored as
            ' text.
            .StatementsFor = CInt(FINode.Attributes.GetNamedItem("statements_for").Value)
            .StatementDate = FINode.Attributes.GetNamedItem("statements_dat").Value
            .SourceOfFound = FINode.Attributes.GetNamedItem("source_of_found").Value

            ' att_fee is a child element carrying amount and tbd attributes, not an attribute of
            ' finances_basicinfo.
            LoadSupportAZAmount(.AttFee, FINode, "att_fee")
        End With

        ' Each child of this element becomes one household-income row. The list is optional.
        peopleWithIncomeNode = FINode.SelectSingleNode("house_hold_people_w_income_details")
        If Not peopleWithIncomeNode Is Nothing Then

            LoadHouseHoldPeopleWithIncome(CaseManager_.FinanceHoudholdIncomeBO, peopleWithIncomeNode)

        End If

        ' Each child of this element becomes one support-contribution row. The list is optional.
        contributionForOtherNode = FINode.SelectSingleNode("support_contribution_for_other_details")
        If Not contributionForOtherNode Is Nothing Then

            LoadSupportContributionForOther(CaseManager_.Fin_SupportContrbuForOtherBO, contributionForOtherNode)

        End If

        With CaseManager_.FinancesGeneralInfo
            LoadSupportAZAmount(.AttFee, FINode, "att_fee")
        End With

    End Sub

    ''' <summary>
    ''' Fills the employment object from valdalor/cis/finance/finance_employment: employer names,
    ''' addresses, pay period, job dates, tax years, amounts and four education groups.
    ''' </summary>
    Protected Overridable Sub LoadFinanceEmploymentNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim finance_employmentNode As XmlNode
        Dim financeNode As XmlNode
        Dim employmentNode As XmlNode
        Dim addressNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        financeNode = cisNode.SelectSingleNode("finance")
        If financeNode Is Nothing Then Exit Sub

        finance_employmentNode = financeNode.SelectSingleNode("finance_employment")
        If finance_employmentNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesEmployment
            .Notes = finance_employmentNode.Attributes.GetNamedItem("Notes").Value
            .Cur_JobTitle = finance_employmentNode.Attributes.GetNamedItem("current_job_title").Value
            .Prev_JobTitle = finance_employmentNode.Attributes.GetNamedItem("previous_job_title").Value

            .Cur_EmployerName = finance_employmentNode.Attributes.GetNamedItem("current_employer_name").Value
            ' A missing curr_emp_add ends the whole routine here. The previous employer, pay
            ' period, dates, tax years, amounts and education groups are then left unchanged.
            addressNode = finance_employmentNode.SelectSingleNode("curr_emp_add")
            If addressNode Is Nothing Then Exit Sub
            LoadAddress(.Cur_EmpAddress, addressNode)

            ' In the same way, a missing prev_emp_add ends the routine before anything after it is
            ' read. previous_employer_name is read only when this element exists.
            employmentNode = finance_employmentNode.SelectSingleNode("prev_emp_add")
            If employmentNode Is Nothing Then Exit Sub

            .Prev_EmployerName = finance_employmentNode.Attributes.GetNamedItem("previous_employer_name").Value
            LoadAddress(.Prev_EmpAddress, employmentNode)

            ' pay_period is an integer attribute, and an empty value throws InvalidCastException.
            .Cur_PayPeriod = CInt(finance_employmentNode.Attributes.GetNamedItem("pay_period").Value)


            .Cur_JobBeginDate = finance_employmentNode.Attributes.GetNamedItem("cur_employment_begaindate").Value
            .Prev_JobBeginDate = finance_employmentNode.Attributes.GetNamedItem("prev_employment_begaindate").Value
            .Prev_JobEndDate = finance_employmentNode.Attributes.GetNamedItem("prev_employment_enddate").Value

            .NotWorkingReson = finance_employmentNode.Attributes.GetNamedItem("reson_for_not_working").Value
            .Prev_ResonForLeft = finance_employmentNode.Attributes.GetNamedItem("reson_for_left_job").Value

            ' The tax-return year is read from an attribute named tax_return_year1 on this
            ' element. The amount below is read from a child element with the same name. Both
            ' share the name, and the attribute is required, because CInt of a missing or
            ' empty value throws.
            .TaxReturnYear1 = CInt(finance_employmentNode.Attributes.GetNamedItem("tax_return_year1").Value)
            .TaxReturnYear2 = CInt(finance_employmentNode.Attributes.GetNamedItem("tax_return_year2").Value)
            .TaxReturnYear3 = CInt(finance_employmentNode.Attributes.GetNamedItem("tax_return_year3").Value)

            ' Each amount is a child element with amount and tbd attributes. A missing element
            ' leaves that amount unchanged.
            LoadSupportAZAmount(.Prev_GrossMonthlyPay, finance_employmentNode, "prev_gross_monthly_pay")
            LoadSupportAZAmount(.TaxReturnYear1Amt, finance_employmentNode, "tax_return_year1")
            LoadSupportAZAmount(.TaxReturnYear2Amt, finance_employmentNode, "tax_return_year2")
            LoadSupportAZAmount(.TaxReturnYear3Amt, finance_employmentNode, "tax_return_year3")
            LoadSupportAZAmount(.YearToDateIncome, finance_employmentNode, "year_todate_income")

            Dim eduInfoNode As XmlNode
            Dim HighschoolEduNode As XmlNode
            Dim collegeEduNode As XmlNode
            Dim postGraduateEduNode As XmlNode
            Dim occupationEduNode As XmlNode

            ' Once this point is reached, educational_info must exist. Each group is looked up by
            ' its enum member's name, which Enum.ToString returns, so HighSchool reads an element
            ' named HighSchool and renaming a member changes the element sought. A missing group
            ' is skipped by LoadEducationInfo.
            eduInfoNode = finance_employmentNode.SelectSingleNode("educational_info")
            HighschoolEduNode = eduInfoNode.SelectSingleNode(Common.EducationalInfoGroup.HighSchool.ToString)
            LoadEducationInfo(.HighSchoolBO, HighschoolEduNode)
            collegeEduNode = eduInfoNode.SelectSingleNode(Common.EducationalInfoGroup.College.ToString)
            LoadEducationInfo(.CollegeBO, collegeEduNode)
            postGraduateEduNode = eduInfoNode.SelectSingleNode(Common.EducationalInfoGroup.PostGraduate.ToString)
            LoadEducationInfo(.Post_GraduateBO, postGraduateEduNode)
            occupationEduNode = eduInfoNode.SelectSingleNode(Common.EducationalInfoGroup.Occupational.ToString)
            LoadEducationInfo(.OccupationalBO, occupationEduNode)

        End With

    End Sub

    ''' <summary>
    ''' Reads the payroll and deductions element named ChildName under parentNode into BO. A missing
    ''' parent or child leaves BO unchanged.
    ''' </summary>
    Private Sub LoadPayrollAndDedInfo(ByVal BO As PayrollIncomeAndDed, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO

            ' Both codes must be integer text and the four descriptions are required text. Each
            ' amount below is an optional child element, whose tbd attribute is required.
            .PayPeriod = CInt(childNode.Attributes.GetNamedItem("pay_period").Value)
            .PayRateType = CInt(childNode.Attributes.GetNamedItem("pay_payrate_type").Value)
            .Other1_Desc = childNode.Attributes.GetNamedItem("other1_desc").Value
            .Other2_Desc = childNode.Attributes.GetNamedItem("other2_desc").Value
            .Other3_Desc = childNode.Attributes.GetNamedItem("other3_desc").Value
            .Other4_Desc = childNode.Attributes.GetNamedItem("other4_desc").Value

            LoadSupportAZAmount(.GrossPayPerPeriod, childNode, "gross_pay_period")
            LoadSupportAZAmount(.RateOfPay, childNode, "rate_of_paye")
            LoadSupportAZAmount(.FedWithholding, childNode, "fed_withholding")
            LoadSupportAZAmount(.FICA, childNode, "fica")
            LoadSupportAZAmount(.LocalWageTax, childNode, "local_wage_tax")
            LoadSupportAZAmount(.StateIncomeTax, childNode, "state_inc_tax")
            LoadSupportAZAmount(.MandatoryRet, childNode, "mandatory_ret")
            LoadSupportAZAmount(.UnionDues, childNode, "union_dues")
            LoadSupportAZAmount(.HealthIns, childNode, "health_ins")
            LoadSupportAZAmount(.Other1_Amt, childNode, "other1")
            LoadSupportAZAmount(.Other2_Amt, childNode, "other2")
            LoadSupportAZAmount(.Other3_Amt, childNode, "other3")
            LoadSupportAZAmount(.Other4_Amt, childNode, "other4")

        End With
    End Sub

    ''' <summary>
    ''' Reads the other-income element into BO. Every amount goes through LoadSupportAZCalcAmount,
    ''' so each child element that is present also needs tbd, num_of_hours and Notes attributes.
    ''' </summary>
    Private Sub LoadOtherIncomeInfo(ByVal BO As OtherIncome, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO

            .Other1_Desc = childNode.Attributes.GetNamedItem("other1_desc").Value
            .Other2_Desc = childNode.Attributes.GetNamedItem("other2_desc").Value
            .Other3_Desc = childNode.Attributes.GetNamedItem("other3_desc").Value
            .Other4_Desc = childNode.Attributes.GetNamedItem("other4_desc").Value
            .EPBE_Other_Desc = childNode.Attributes.GetNamedItem("epbe_other_desc").Value

            LoadSupportAZCalcAmount(.Emp_AutoAllowance, childNode, "auto_allowance")
            LoadSupportAZCalcAmount(.Emp_AutoOther, childNode, "emp_auto_other")
            LoadSupportAZCalcAmount(.Emp_Lodging, childNode, "emp_lodging")
            LoadSupportAZCalcAmount(.Emp_Other, childNode, "emp_other")
            LoadSupportAZCalcAmount(.CommissionsAndBonuses, childNode, "commission_bonuses")
            LoadSupportAZCalcAmount(.Tips, childNode, "tips")
            LoadSupportAZCalcAmount(.Self_Employment, childNode, "self_employment_income")
            LoadSupportAZCalcAmount(.SocialSecurity, childNode, "socialsecurity")
            LoadSupportAZCalcAmount(.WorkersComp, childNode, "workers_comp")
            LoadSupportAZCalcAmount(.UnEmpComp, childNode, "unempComp")
            LoadSupportAZCalcAmount(.GiftsAndPrizes, childNode, "gift_prizes")
            LoadSupportAZCalcAmount(.PaymentFromSpouse, childNode, "payment_from_spouse")
            LoadSupportAZCalcAmount(.Rents, childNode, "rents")
            LoadSupportAZCalcAmount(.HouseHoldContriPaymentFromOth, childNode, "household_contribution_payment_from_other")

            LoadSupportAZCalcAmount(.Other1_Amt, childNode, "other1")
            LoadSupportAZCalcAmount(.Other2_Amt, childNode, "other2")
            LoadSupportAZCalcAmount(.Other3_Amt, childNode, "other3")
            LoadSupportAZCalcAmount(.Other4_Amt, childNode, "other4")

        End With
    End Sub


    ''' <summary>
    ''' Fills the income object from valdalor/cis/finance/finances_income: its Notes, then the
    ''' payroll, other-income and business data, each from its own optional child.
    ''' </summary>
    Protected Overridable Sub LoadFinancesIncomeNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim FinanceNode As XmlNode
        Dim financesIncomeNode As XmlNode


        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        FinanceNode = cisNode.SelectSingleNode("finance")
        If FinanceNode Is Nothing Then Exit Sub

        financesIncomeNode = FinanceNode.SelectSingleNode("finances_income")
        If financesIncomeNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesIncome
            .Notes = financesIncomeNode.Attributes.GetNamedItem("Notes").Value

            LoadPayrollAndDedInfo(.PayrollIncome, financesIncomeNode, "payroll_and_deductions")
            LoadOtherIncomeInfo(.OtherIncome, financesIncomeNode, "other_income")
            LoadBusinessInfo(.BusinessIncome, financesIncomeNode, "business_info")
        End With


    End Sub

    ''' <summary>
    ''' Fills the children's expense object from valdalor/cis/finance/Finances_children_expenses
    ''' section by section, together with the member lists for health, dental, child-care and
    ''' court-ordered support.
    ''' </summary>
    Protected Overridable Sub LoadFinanceChildrenExpensesNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim FinanceNode As XmlNode
        Dim Finances_children_expensesNode As XmlNode
        Dim fin_ce_employer_pretax_programNode As XmlNode
        Dim epp_participateNode As XmlNode
        Dim fin_ce_health_insuranceNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        FinanceNode = cisNode.SelectSingleNode("finance")
        If FinanceNode Is Nothing Then Exit Sub

        Finances_children_expensesNode = FinanceNode.SelectSingleNode("Finances_children_expenses")
        If Finances_children_expensesNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesChildrensExpense
            .Notes = Finances_children_expensesNode.Attributes.GetNamedItem("Notes").Value
        End With

        ' The sub-loader returns on a missing element, but the yes/no reads below do not. From
        ' here on, fin_ce_health_insurance, hi_available and hi_enrolled must all exist.
        LoadFin_Ce_HI(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_health_insurance")
        fin_ce_health_insuranceNode = Finances_children_expensesNode.SelectSingleNode("fin_ce_health_insurance")
        Dim fin_ce_hi_available_yes_noNode As XmlNode
        Dim fin_ce_hi_enrolled_yes_noNode As XmlNode


        fin_ce_hi_available_yes_noNode = fin_ce_health_insuranceNode.SelectSingleNode("hi_available")
        fin_ce_hi_enrolled_yes_noNode = fin_ce_health_insuranceNode.SelectSingleNode("hi_enrolled")
        With CaseManager_.FinancesChildrensExpense.HI_Available

            ' Yes and No are stored as two separate flags from two required attributes. CBool
            ' accepts text such as True or False, and an empty value throws InvalidCastException.
            .Yes = CBool(fin_ce_hi_available_yes_noNode.Attributes.GetNamedItem("yes").Value)
            .No = CBool(fin_ce_hi_available_yes_noNode.Attributes.GetNamedItem("no").Value)

        End With

        With CaseManager_.FinancesChildrensExpense.HI_Enrolled
            .Yes = CBool(fin_ce_hi_enrolled_yes_noNode.Attributes.GetNamedItem("yes").Value)
            .No = CBool(fin_ce_hi_enrolled_yes_noNode.Attributes.GetNamedItem("no").Value)
        End With

        ' The dental, unreimbursed and child-care sections are each optional, and they load
        ' through helpers that return on a missing element.
        LoadFin_Ce_DI(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_dental_insurance")
        LoadFin_Ce_UI(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_unreimbursed_expenses")
        LoadFin_Ce_CCC(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_child_care_cost")

        ' The pretax program element and its epp_participate child must exist. Both of its flags
        ' are required attributes.
        fin_ce_employer_pretax_programNode = Finances_children_expensesNode.SelectSingleNode("fin_ce_employer_pretax_program")
        epp_participateNode = fin_ce_employer_pretax_programNode.SelectSingleNode("epp_participate")
        With CaseManager_.FinancesChildrensExpense.EPP_Participate
            .Yes = CBool(epp_participateNode.Attributes.GetNamedItem("yes").Value)
            .No = CBool(epp_participateNode.Attributes.GetNamedItem("no").Value)
        End With

        ' Court-ordered support, alimony and extraordinary expenses are optional sections, and
        ' they are loaded last.
        LoadFin_Ce_COCS(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_court_ordered_child_support")
        LoadFin_Ce_Alimony(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_alimony")
        LoadFin_Ce_EE(CaseManager_.FinancesChildrensExpense, Finances_children_expensesNode, "fin_ce_extraordinary_expenses")


    End Sub


    ''' <summary>
    ''' Reads the Notes of valdalor/cis/finance/finances_expense, then fills the six expense
    ''' categories. Each category element is optional.
    ''' </summary>
    Protected Overridable Sub LoadFinanceExpensesNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim FinanceNode As XmlNode
        Dim Finances_expenseNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        FinanceNode = cisNode.SelectSingleNode("finance")
        If FinanceNode Is Nothing Then Exit Sub

        Finances_expenseNode = FinanceNode.SelectSingleNode("finances_expense")
        If Finances_expenseNode Is Nothing Then Exit Sub

        With CaseManager_.FinancesExpense
            .Notes = Finances_expenseNode.Attributes.GetNamedItem("Notes").Value
        End With

        LoadFin_Exp_HE(CaseManager_.FinancesExpense.HouseExpenses, Finances_expenseNode, "house_expense")
        LoadFin_Exp_UE(CaseManager_.FinancesExpense.UtilitiesExpenses, Finances_expenseNode, "utilities_expenses")
        LoadFin_Exp_FE(CaseManager_.FinancesExpense.FoodExpenses, Finances_expenseNode, "food_expense")
        LoadFin_Exp_CE(CaseManager_.FinancesExpense.ClothingExpenses, Finances_expenseNode, "clothing_expense")
        LoadFin_Exp_AE(CaseManager_.FinancesExpense.AutoMobileExpenses, Finances_expenseNode, "automobile_expense")
        LoadFin_Exp_MiscE(CaseManager_.FinancesExpense.MiscExpenses, Finances_expenseNode, "misc_expense")

    End Sub

    ''' <summary>
    ''' Reads the support order and the support modification from
    ''' valdalor/cis/supportorder_and_modification. Each child is optional, and each one triggers
    ''' its own recalculation once loaded.
    ''' </summary>
    Protected Overridable Sub LoadSupporOrderAndModification()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim SupportorderAndModificationNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        SupportorderAndModificationNode = cisNode.SelectSingleNode("supportorder_and_modification")
        If SupportorderAndModificationNode Is Nothing Then Exit Sub


        LoadSupportOrder(CaseManager_.SupportOrderBO, SupportorderAndModificationNode, "support_order")
        LoadSupportModification(CaseManager_.SupportModificationBO, SupportorderAndModificationNode, "support_modification")


    End Sub

    ''' <summary>
    ''' Copies the support order element into BO and then recalculates its totals. A missing parent
    ''' or child leaves BO unchanged and skips the recalculation.
    ''' </summary>
    Private Sub LoadSupportOrder(ByVal BO As SupportOrder, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO

            ' Every flag here needs Boolean text and every obligor code needs integer text. All of
            ' these attributes are required.
            .ISGuidelineDeviation = CBool(childNode.Attributes.GetNamedItem("guideline_deviation").Value)
            .IsSeparateAgreement = CBool(childNode.Attributes.GetNamedItem("separate_agreement").Value)
            .IsOtherReasonForDeviation = CBool(childNode.Attributes.GetNamedItem("otherresonfor_deviation").Value)
            .OtherReasonDeviationExplain = childNode.Attributes.GetNamedItem("other_reasondeviation_explain").Value
            .IsChildSupportObligor = CBool(childNode.Attributes.GetNamedItem("child_support_obligor").Value)
            .Obligor = CInt(childNode.Attributes.GetNamedItem("obligor").Value)
            .FirstCSPmtDueNotes = childNode.Attributes.GetNamedItem("firstcsamtduenotes").Value


            .PresumptiveTrminationDTNotes = childNode.Attributes.GetNamedItem("presumptive_ter_dt_notes").Value
            .IsCSArrears = CBool(childNode.Attributes.GetNamedItem("childsupport_arrears").Value)
            .CSAObligor = CInt(childNode.Attributes.GetNamedItem("cs_arrears_obligor").Value)
            .Arrears_Period_From = childNode.Attributes.GetNamedItem("arrears_period_from_notes").Value
            .Arrears_Period_To = childNode.Attributes.GetNamedItem("arrears_period_to_notes").Value

            .Arrears_Findings = childNode.Attributes.GetNamedItem("arrears_finding").Value

            .IsPastCareAndSupObligor = CBool(childNode.Attributes.GetNamedItem("CS_PAST_CARE").Value)
            .PastCareAndSupObligor = CInt(childNode.Attributes.GetNamedItem("CS_PASTCARE_OBLIGOR").Value)
            .PastCareAndSup_Period_From = childNode.Attributes.GetNamedItem("CS_PASTCARE_FROM").Value
            .PastCareAndSup_Period_To = childNode.Attributes.GetNamedItem("CS_PASTCARE_TO").Value
            .PastCareAndSup_Findings = childNode.Attributes.GetNamedItem("CS_PASTCARE_FINDINGS").Value

            .Ins1_Obligor = CInt(childNode.Attributes.GetNamedItem("INS1_OBLIGOR").Value)
            .Ins2_Obligor = CInt(childNode.Attributes.GetNamedItem("INS2_OBLIGOR").Value)
            .IsIns1 = CBool(childNode.Attributes.GetNamedItem("INSURANCE_1").Value)
            .IsIns2 = CBool(childNode.Attributes.GetNamedItem("INSURANCE_2").Value)

            .IsMedical1 = CBool(childNode.Attributes.GetNamedItem("MEDIAL_INSURANCE_1").Value)
            .IsMedical2 = CBool(childNode.Attributes.GetNamedItem("MEDIAL_INSURANCE_2").Value)
            .IsDental1 = CBool(childNode.Attributes.GetNamedItem("DENTAL_INSURANCE_1").Value)
            .IsDental2 = CBool(childNode.Attributes.GetNamedItem("DENTAL_INSURANCE_2").Value)
            .IsVision1 = CBool(childNode.Attributes.GetNamedItem("VISION_INSURANCE_1").Value)
            .IsVision2 = CBool(childNode.Attributes.GetNamedItem("VISION_INSURANCE_2").Value)



            ' CDbl parses with the current culture's number format, so the decimal separator in
            ' the file must match that culture. An empty value throws InvalidCastException.
            .UninsShared_Pet = CDbl(childNode.Attributes.GetNamedItem("UNINSURENSESHARE_PETITIONER").Value)
            .UninsShared_Res = CDbl(childNode.Attributes.GetNamedItem("UNINSURENSESHARE_RESPONDENT").Value)

            .TravelCostShared_Pet = CDbl(childNode.Attributes.GetNamedItem("TRAVEL_COST_PETITIONER").Value)
            .TravelCostShared_Res = CDbl(childNode.Attributes.GetNamedItem("TRAVEL_COST_RESPONDENT").Value)

            .CourtAllTaxExempt_Note = childNode.Attributes.GetNamedItem("COURTALLOCATEDTAXEXEMPTION_NOTES").Value

            .ClearinghouseHandFee = CDbl(childNode.Attributes.GetNamedItem("CLEARING_HOUSE_HAND_FEE").Value)
            .Notes = childNode.Attributes.GetNamedItem("Notes").Value

            ' Each amount is an optional child element read with LoadSupportAZCalcAmount.
            LoadSupportAZCalcAmount(.Before_Deviation_Amt, childNode, "before_deviation_amount")
            LoadSupportAZCalcAmount(.After_Deviation_Amt, childNode, "after_deviation_amount")
            LoadSupportAZCalcAmount(.Monthly_CS_Amt, childNode, "child_support_amt")

            LoadSupportAZCalcAmount(.Principal_Arres_Amt, childNode, "principal_arres_amt")
            LoadSupportAZCalcAmount(.Total_Arres_Amt, childNode, "total_arres_amt")
            LoadSupportAZCalcAmount(.Monthly_Arres_Amt, childNode, "monthly_arres_amt")

            LoadSupportAZCalcAmount(.Principal_PastCareAndSup_Amt, childNode, "principal_pastcare_support_amt")
            LoadSupportAZCalcAmount(.Total_PastCareAndSup_Amt, childNode, "Total_PASTCARE_SUPPORT_Amt")
            LoadSupportAZCalcAmount(.Monthly_PastCareAndSup_Amt, childNode, "MONTHLY_PASTCARE_SUPPORT_Amt")

            LoadSupportAZCalcAmount(.CurrChildSupport, childNode, "CURRENT_CHILD_SUPPORT")
            LoadSupportAZCalcAmount(.CurrSpousalMain, childNode, "CURRENT_SPOUSAL_MAINTENANCE")
            LoadSupportAZCalcAmount(.ChildSupportArresInt, childNode, "CHILD_SUPPORT_ARREARAGES_INTEREST")
            LoadSupportAZCalcAmount(.SpousalMainInt, childNode, "SPOUSAL_MAINTENANCE_ARREARAGES_INTEREST")
        End With


        ' Runs after every field is set, so the total uses the loaded values. It is called on
        ' CaseManager_.SupportOrderBO, which is the object LoadSupporOrderAndModification passes
        ' as BO.
        CaseManager_.SupportOrderBO.CalTotalOrderAssignment()
    End Sub
    ''' <summary>
    ''' Copies the support modification element into BO, then recalculates. A missing parent or
    ''' child leaves BO unchanged and skips the recalculation.
    ''' </summary>
    Private Sub LoadSupportModification(ByVal BO As SupportModification, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO

            .Obligor = CInt(childNode.Attributes.GetNamedItem("obligor").Value)
            .ChildSupportOrderDt = childNode.Attributes.GetNamedItem("CHILD_SUPPORT_ORDER_DATE").Value
            .EnteredBy = childNode.Attributes.GetNamedItem("ENTEREDBY").Value
            .County = childNode.Attributes.GetNamedItem("LOCATED_IN_COUNTY").Value
            .CaseNumber = childNode.Attributes.GetNamedItem("CaseNo").Value
            ' The pay period, pay day and pay types are stored as text. Obligors are parsed with
            ' CInt and flags with CBool.
            .SupportAmtPayPeriod = childNode.Attributes.GetNamedItem("SUPPORT_AMT_PAY_PERIOD").Value
            .SupportAmtPayDay = childNode.Attributes.GetNamedItem("SUPPORT_AMT_PAY_DAY").Value
            .SposalMaint_PayType = childNode.Attributes.GetNamedItem("SPOUSAL_MAINTENANCE_PAYTYPE").Value
            .ChildSupArreInt_PayType = childNode.Attributes.GetNamedItem("CHILD_SUPPORT_ARREARAGES_INTEREST_PAYTYPE").Value
            .SpousalSupArreInt_PayType = childNode.Attributes.GetNamedItem("SPOUSAL_MAINTENANCE_ARREARAGES_INTEREST_PAYYTPE").Value
            .Other_PayType = childNode.Attributes.GetNamedItem("OTHER_PAYTYPE").Value
            .IsMedical_MO = CBool(childNode.Attributes.GetNamedItem("MEDICAL_MOTHER").Value)
            .IsMedical_FA = CBool(childNode.Attributes.GetNamedItem("MEDICAL_FATHER").Value)
            .IsMedical_NE = CBool(childNode.Attributes.GetNamedItem("MEDICAL_NEITHER").Value)
            .IsVision_MO = CBool(childNode.Attributes.GetNamedItem("VISION_MOTHER").Value)
            .IsVision_FA = CBool(childNode.Attributes.GetNamedItem("VISION_FATHER").Value)
            .IsVision_NE = CBool(childNode.Attributes.GetNamedItem("VISION_NEITHER").Value)
            .IsDental_MO = CBool(childNode.Attributes.GetNamedItem("DENTAL_MOTHER").Value)
            .IsDental_FA = CBool(childNode.Attributes.GetNamedItem("DENTAL_FATHER").Value)
            .IsDental_NE = CBool(childNode.Attributes.GetNamedItem("DENTAL_NEITHER").Value)
            .NewObligor = CInt(childNode.Attributes.GetNamedItem("NEWOBLIGOR").Value)

            .Ins1_Obligor = CInt(childNode.Attributes.GetNamedItem("INS1_OBLIGOR").Value)
            .Ins2_Obligor = CInt(childNode.Attributes.GetNamedItem("INS2_OBLIGOR").Value)
            .IsIns1 = CBool(childNode.Attributes.GetNamedItem("INSURANCE_1").Value)
            .IsIns2 = CBool(childNode.Attributes.GetNamedItem("INSURANCE_2").Value)

            .IsMedical1 = CBool(childNode.Attributes.GetNamedItem("MEDIAL_INSURANCE_1").Value)
            .IsMedical2 = CBool(childNode.Attributes.GetNamedItem("MEDIAL_INSURANCE_2").Value)
            .IsDental1 = CBool(childNode.Attributes.GetNamedItem("DENTAL_INSURANCE_1").Value)
            .IsDental2 = CBool(childNode.Attributes.GetNamedItem("DENTAL_INSURANCE_2").Value)
            .IsVision1 = CBool(childNode.Attributes.GetNamedItem("VISION_INSURANCE_1").Value)
            .IsVision2 = CBool(childNode.Attributes.GetNamedItem("VISION_INSURANCE_2").Value)

            .UninsShared_Pet = CDbl(childNode.Attributes.GetNamedItem("UNINSURENSESHARE_PETITIONER").Value)
            .CasePetitioner = CInt(childNode.Attributes.GetNamedItem("CASE_PETITIONER").Value)
            .DESProvEnfo = CInt(childNode.Attributes.GetNamedItem("DES_PROVIDE_CS_ENF").Value)

            .UninsShared_Res = CDbl(childNode.Attributes.GetNamedItem("UNINSURENSESHARE_RESPONDENT").Value)

            .Notes = childNode.Attributes.GetNamedItem("Notes").Value
            LoadSupportAZCalcAmount(.CurrSupportAmt, childNode, "SUPPORT_AMT")
            LoadSupportAZCalcAmount(.SposalMaint_Amt, childNode, "SPOUSAL_MAINTENANCE_AMT")
            LoadSupportAZCalcAmount(.ChildSupArreInt, childNode, "CHILD_SUPPORT_ARREARAGES_INTEREST")
            LoadSupportAZCalcAmount(.SpousalSupArreInt, childNode, "SPOUSAL_MAINTENANCE_ARREARAGES_INTEREST")
            LoadSupportAZCalcAmount(.Other, childNode, "other")
            LoadSupportAZCalcAmount(.NewSupporr_Amt, childNode, "NEWSUPPORT_AMT")
        End With

        ' Called on CaseManager_.SupportModificationBO, the object LoadSupporOrderAndModification
        ' passes as BO, after all amounts are loaded.
        CaseManager_.SupportModificationBO.UpdateCalculations()
    End Sub

    ''' <summary>
    ''' Each house expense has a required integer attribute ending in _ct and an optional child
    ''' element with the same base name that holds the amount. For example, mortgage1_ct is an
    ''' attribute and mortgage1 is an element.
    ''' </summary>
    Private Sub LoadFin_Exp_HE(ByVal BO As HouseExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO
            .Mortgage1_CT = CInt(childNode.Attributes.GetNamedItem("mortgage1_ct").Value)
            .Mortgage2_CT = CInt(childNode.Attributes.GetNamedItem("mortgage2_ct").Value)
            .HomeOwner_AssosFee_CT = CInt(childNode.Attributes.GetNamedItem("homeowner_assosfee_ct").Value)
            .Rent_CT = CInt(childNode.Attributes.GetNamedItem("rent_ct").Value)
            .Repair_CT = CInt(childNode.Attributes.GetNamedItem("repair_ct").Value)
            .YardWorkPoolPestControl_CT = CInt(childNode.Attributes.GetNamedItem("yardworkpoolpestcontrol_ct").Value)
            .InsuranceAndTaxes_CT = CInt(childNode.Attributes.GetNamedItem("insuranceandtaxes_ct").Value)
            .Other_CT = CInt(childNode.Attributes.GetNamedItem("other_ct").Value)
            ' The single description is read from other1_desc.
            .OtherDesc = childNode.Attributes.GetNamedItem("other1_desc").Value

            LoadSupportAZCalcAmount(.Mortgage1, childNode, "mortgage1")
            LoadSupportAZCalcAmount(.Mortgage2, childNode, "mortgage2")
            LoadSupportAZCalcAmount(.HomeOwner_AssosFee, childNode, "homeowner_assosfee")
            LoadSupportAZCalcAmount(.Rent, childNode, "rent")
            LoadSupportAZCalcAmount(.Repair, childNode, "repair")
            LoadSupportAZCalcAmount(.YardWorkPoolPestControl, childNode, "yardworkpoolpestcontrol")
            LoadSupportAZCalcAmount(.InsuranceAndTaxes, childNode, "insuranceandtaxes")
            LoadSupportAZCalcAmount(.Other, childNode, "other")

        End With
    End Sub

    ''' <summary>
    ''' Uses the same layout as the house expenses: required _ct integer attributes, the other1_desc
    ''' text, and optional amount elements with the same base names.
    ''' </summary>
    Private Sub LoadFin_Exp_UE(ByVal BO As UtilitiesExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .Water_Sewer_Garbage_CT = CInt(childNode.Attributes.GetNamedItem("water_sewer_garbage_ct").Value)
            .Electricity_CT = CInt(childNode.Attributes.GetNamedItem("electricity_ct").Value)
            .Gas_CT = CInt(childNode.Attributes.GetNamedItem("gas_ct").Value)
            .Telephone_CT = CInt(childNode.Attributes.GetNamedItem("telephone_ct").Value)
            .MobilePhone_CT = CInt(childNode.Attributes.GetNamedItem("mobilephone_ct").Value)
            .InternetProvider_CT = CInt(childNode.Attributes.GetNamedItem("internetprovider_ct").Value)
            .Cable_SatelliteTvProvider_CT = CInt(childNode.Attributes.GetNamedItem("cable_satellitetvprovider_ct").Value)
            .Other_CT = CInt(childNode.Attributes.GetNamedItem("other_ct").Value)
            .OtherDesc = childNode.Attributes.GetNamedItem("other1_desc").Value

            LoadSupportAZCalcAmount(.Water_Sewer_Garbage, childNode, "water_sewer_garbage")
            LoadSupportAZCalcAmount(.Electricity, childNode, "electricity")
            LoadSupportAZCalcAmount(.Gas, childNode, "gas")
            LoadSupportAZCalcAmount(.Telephone, childNode, "telephone")
            LoadSupportAZCalcAmount(.MobilePhone, childNode, "mobilephone")
            LoadSupportAZCalcAmount(.InternetProvider, childNode, "internetprovider")
            LoadSupportAZCalcAmount(.Cable_SatelliteTvProvider, childNode, "cable_satellitetvprovider")
            LoadSupportAZCalcAmount(.Other, childNode, "other")

        End With
    End Sub

    ''' <summary>
    ''' The three food expenses follow the layout of a _ct attribute plus an amount element.
    ''' </summary>
    Private Sub LoadFin_Exp_FE(ByVal BO As FoodExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .HouseSupplies_CT = CInt(childNode.Attributes.GetNamedItem("housesupplies_ct").Value)
            .SchoolLunch_CT = CInt(childNode.Attributes.GetNamedItem("schoollunch_ct").Value)
            .DinningOut_CT = CInt(childNode.Attributes.GetNamedItem("dinningout_ct").Value)

            LoadSupportAZCalcAmount(.HouseSupplies, childNode, "housesupplies")
            LoadSupportAZCalcAmount(.SchoolLunch, childNode, "schoollunch")
            LoadSupportAZCalcAmount(.DinningOut, childNode, "dinningout")
        End With
    End Sub

    ''' <summary>
    ''' The four clothing expenses follow the layout of a _ct attribute plus an amount element.
    ''' </summary>
    Private Sub LoadFin_Exp_CE(ByVal BO As ClothingExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .Clothing_For_You_CT = CInt(childNode.Attributes.GetNamedItem("clothing_for_you_ct").Value)
            .Clothing_For_Work_CT = CInt(childNode.Attributes.GetNamedItem("clothing_for_work_ct").Value)
            .Clothing_For_Children_CT = CInt(childNode.Attributes.GetNamedItem("clothing_for_children_ct").Value)
            .Laundry_CT = CInt(childNode.Attributes.GetNamedItem("laundry_ct").Value)

            LoadSupportAZCalcAmount(.Clothing_For_You, childNode, "clothing_for_you")
            LoadSupportAZCalcAmount(.Clothing_For_Work, childNode, "clothing_for_work")
            LoadSupportAZCalcAmount(.Clothing_For_Children, childNode, "clothing_for_children")
            LoadSupportAZCalcAmount(.Laundry, childNode, "laundry")
        End With
    End Sub

    ''' <summary>
    ''' Automobile expenses use the same layout. The three inscovered attributes are required text.
    ''' </summary>
    Private Sub LoadFin_Exp_AE(ByVal BO As AutomobileExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .Insurance_CT = CInt(childNode.Attributes.GetNamedItem("insurance_ct").Value)
            .Payment_CT = CInt(childNode.Attributes.GetNamedItem("payment_ct").Value)
            .Maintenance_CT = CInt(childNode.Attributes.GetNamedItem("maintenance_ct").Value)
            .Fuel_CT = CInt(childNode.Attributes.GetNamedItem("fuel_ct").Value)
            .FareAndParkingFee_CT = CInt(childNode.Attributes.GetNamedItem("fareandparkingfee_ct").Value)
            .Other_CT = CInt(childNode.Attributes.GetNamedItem("other_ct").Value)
            .OtherDesc = childNode.Attributes.GetNamedItem("other1_desc").Value
            .InsCovered1 = childNode.Attributes.GetNamedItem("inscovered1").Value
            .InsCovered2 = childNode.Attributes.GetNamedItem("inscovered2").Value
            .InsCovered3 = childNode.Attributes.GetNamedItem("inscovered3").Value

            LoadSupportAZCalcAmount(.Insurance, childNode, "insurance")
            LoadSupportAZCalcAmount(.Payment, childNode, "payment")
            LoadSupportAZCalcAmount(.Maintenance, childNode, "maintenance")
            LoadSupportAZCalcAmount(.Fuel, childNode, "fuel")
            LoadSupportAZCalcAmount(.FareAndParkingFee, childNode, "fareandparkingfee")
            LoadSupportAZCalcAmount(.Other, childNode, "other")
        End With
    End Sub

    ''' <summary>
    ''' Misc expenses use the same layout with twenty-one items. Each _ct attribute, each
    ''' description and lifeinsbenficiary are required, while each amount element is optional.
    ''' </summary>
    Private Sub LoadFin_Exp_MiscE(ByVal BO As MiscExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .SchoolTution_CT = CInt(childNode.Attributes.GetNamedItem("schooltution_ct").Value)
            .SchoolSupplies_CT = CInt(childNode.Attributes.GetNamedItem("schoolsupplies_ct").Value)
            .SchoolActivetiesFee_CT = CInt(childNode.Attributes.GetNamedItem("schoolactivetiesfee_ct").Value)
            .ExtraCurrActivitiesOfChildFee_CT = CInt(childNode.Attributes.GetNamedItem("extracurractivitiesofchildfee_ct").Value)

            .ChurchContritution_CT = CInt(childNode.Attributes.GetNamedItem("churchcontritution_ct").Value)
            .NewspapersOrMagzinesOrBooks_CT = CInt(childNode.Attributes.GetNamedItem("newspapersormagzinesorbooks_ct").Value)
            .BeautyShop_CT = CInt(childNode.Attributes.GetNamedItem("beautyshop_ct").Value)

            .LifeIns_CT = CInt(childNode.Attributes.GetNamedItem("lifeins_ct").Value)
            .LifeInsBenficiary = childNode.Attributes.GetNamedItem("lifeinsbenficiary").Value
            .DisabilityIns_CT = CInt(childNode.Attributes.GetNamedItem("disabilityins_ct").Value)
            .Entertment_CT = CInt(childNode.Attributes.GetNamedItem("entertment_ct").Value)
            .ChildrenAllowance_CT = CInt(childNode.Attributes.GetNamedItem("childrenallowance_ct").Value)

            .UnionDues_CT = CInt(childNode.Attributes.GetNamedItem("uniondues_ct").Value)
            .RetireContribution_CT = CInt(childNode.Attributes.GetNamedItem("retirecontribution_ct").Value)
            .FamilyGifes_CT = CInt(childNode.Attributes.GetNamedItem("familygifes_ct").Value)
            .PetExpenses_CT = CInt(childNode.Attributes.GetNamedItem("petexpenses_ct").Value)

            .Cigrate_CT = CInt(childNode.Attributes.GetNamedItem("cigrate_ct").Value)
            .Alochol_CT = CInt(childNode.Attributes.GetNamedItem("alochol_ct").Value)

            .Other1_CT = CInt(childNode.Attributes.GetNamedItem("other1_ct").Value)
            .Other2_CT = CInt(childNode.Attributes.GetNamedItem("other2_ct").Value)
            .Other3_CT = CInt(childNode.Attributes.GetNamedItem("other3_ct").Value)
            .Other4_CT = CInt(childNode.Attributes.GetNamedItem("other4_ct").Value)

            .Other1Desc = childNode.Attributes.GetNamedItem("other1_desc").Value
            .Other2Desc = childNode.Attributes.GetNamedItem("other2_desc").Value
            .Other3Desc = childNode.Attributes.GetNamedItem("other3_desc").Value
            .Other4Desc = childNode.Attributes.GetNamedItem("other4_desc").Value

            LoadSupportAZCalcAmount(.SchoolTution, childNode, "schooltution")
            LoadSupportAZCalcAmount(.SchoolSupplies, childNode, "schoolsupplies")
            LoadSupportAZCalcAmount(.SchoolActivetiesFee, childNode, "schoolactivetiesfee")
            LoadSupportAZCalcAmount(.ExtraCurrActivitiesOfChildFee, childNode, "extracurractivitiesofchildfee")
            LoadSupportAZCalcAmount(.ChurchContritution, childNode, "churchcontritution")
            LoadSupportAZCalcAmount(.NewspapersOrMagzinesOrBooks, childNode, "newspapersormagzinesorbooks")
            LoadSupportAZCalcAmount(.BeautyShop, childNode, "beautyshop")
            LoadSupportAZCalcAmount(.LifeIns, childNode, "lifeins")
            LoadSupportAZCalcAmount(.DisabilityIns, childNode, "disabilityins")
            LoadSupportAZCalcAmount(.Entertment, childNode, "entertment")
            LoadSupportAZCalcAmount(.ChildrenAllowance, childNode, "childrenallowance")
            LoadSupportAZCalcAmount(.UnionDues, childNode, "uniondues")
            LoadSupportAZCalcAmount(.RetireContribution, childNode, "retirecontribution")
            LoadSupportAZCalcAmount(.FamilyGifes, childNode, "familygifes")
            LoadSupportAZCalcAmount(.PetExpenses, childNode, "petexpenses")
            LoadSupportAZCalcAmount(.Cigrate, childNode, "cigrate")
            LoadSupportAZCalcAmount(.Alochol, childNode, "alochol")
            LoadSupportAZCalcAmount(.Other1, childNode, "other1")
            LoadSupportAZCalcAmount(.Other2, childNode, "other2")
            LoadSupportAZCalcAmount(.Other3, childNode, "other3")
            LoadSupportAZCalcAmount(.Other4, childNode, "other4")

        End With
    End Sub

    ''' <summary>
    ''' Reads the health insurance costs into BO, then fills the separate health-insurance member
    ''' list from the healthinsmembers child.
    ''' </summary>
    Private Sub LoadFin_Ce_HI(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub

        Dim childNode As XmlNode
        Dim membersNode As XmlNode

        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO
            .HI_TotalMonthlyCost_CT = CInt(childNode.Attributes.GetNamedItem("hi_totalmonthlycost_ct").Value)
            .HI_PrimCost_For_Alone_CT = CInt(childNode.Attributes.GetNamedItem("hi_primcost_for_alone_ct").Value)
            .HI_PrimCost_For_Children_CT = CInt(childNode.Attributes.GetNamedItem("hi_primcost_for_children_ct").Value)

            .HI_CompanyName = childNode.Attributes.GetNamedItem("hi_company_name").Value
            .HI_PoliceNumber = childNode.Attributes.GetNamedItem("hi_police_number").Value

            LoadSupportAZCalcAmount(BO.HI_TotalMonthlyCost, childNode, "hi_totalmonthlycost")
            LoadSupportAZCalcAmount(BO.HI_PrimCost_For_Alone, childNode, "hi_primcost_for_alone")
            LoadSupportAZCalcAmount(BO.HI_PrimCost_For_Children, childNode, "hi_primcost_for_children")

        End With

        membersNode = childNode.SelectSingleNode("healthinsmembers")
        ' membersNode may be Nothing. The member loader then adds no rows but still calls
        ' CompleteGroupRows.
        LoadHealthInsMembers(CaseManager_.HealthInsMembersBO, membersNode)

    End Sub

    ''' <summary>
    ''' Dental counterpart of LoadFin_Ce_HI, with members read from dentalinsmembers.
    ''' </summary>
    Private Sub LoadFin_Ce_DI(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub

        Dim childNode As XmlNode
        Dim membersNode As XmlNode

        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO
            .DI_TotalMonthlyCost_CT = CInt(childNode.Attributes.GetNamedItem("di_totalmonthlycost_ct").Value)
            .DI_PrimCost_For_Alone_CT = CInt(childNode.Attributes.GetNamedItem("di_primcost_for_alone_ct").Value)
            .DI_PrimCost_For_Children_CT = CInt(childNode.Attributes.GetNamedItem("di_primcost_for_children_ct").Value)

            .DI_CompanyName = childNode.Attributes.GetNamedItem("di_company_name").Value
            .DI_PoliceNumber = childNode.Attributes.GetNamedItem("di_police_number").Value

            LoadSupportAZCalcAmount(BO.DI_TotalMonthlyCost, childNode, "di_totalmonthlycost")
            LoadSupportAZCalcAmount(BO.DI_PrimCost_For_Alone, childNode, "di_primcost_for_alone")
            LoadSupportAZCalcAmount(BO.DI_PrimCost_For_Children, childNode, "di_primcost_for_children")

        End With

        membersNode = childNode.SelectSingleNode("dentalinsmembers")
        LoadDentalInsMembers(CaseManager_.DentalInsMembersBO, membersNode)
    End Sub

    ''' <summary>
    ''' Two unreimbursed expenses, each with a required _ct attribute and an optional amount
    ''' element. ue_other_name is required text.
    ''' </summary>
    Private Sub LoadFin_Ce_UI(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .UE_DrugAndMedicalSup_CT = CInt(childNode.Attributes.GetNamedItem("ue_drug_and_medical_sup_ct").Value)
            .UE_OtherSup_CT = CInt(childNode.Attributes.GetNamedItem("ue_other_sup_ct").Value)
            .UE_OtherName = childNode.Attributes.GetNamedItem("ue_other_name").Value

            LoadSupportAZCalcAmount(BO.UE_DrugAndMedicalSup, childNode, "ue_drug_and_medical_sup_cost")
            LoadSupportAZCalcAmount(BO.UE_OtherSup, childNode, "ue_other_sup_cost")

        End With
    End Sub

    ''' <summary>
    ''' Reads the child-care cost and provider lines, then the member list. A missing
    ''' ChildCareCostMembers element ends the routine without touching that list.
    ''' </summary>
    Private Sub LoadFin_Ce_CCC(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub

        Dim childNode As XmlNode
        Dim membernode As XmlNode

        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO
            .CCC_Cost_CT = CInt(childNode.Attributes.GetNamedItem("ccc_cost_ct").Value)
            .CCC_Provider_NameAndAdd1 = childNode.Attributes.GetNamedItem("ccc_provider_name_add1").Value
            .CCC_Provider_NameAndAdd2 = childNode.Attributes.GetNamedItem("ccc_provider_name_add2").Value
            LoadSupportAZCalcAmount(BO.CCC_Cost, childNode, "ccc_cost")

        End With

        membernode = childNode.SelectSingleNode("ChildCareCostMembers")
        If membernode Is Nothing Then Exit Sub
        LoadChildCareCostMembers(CaseManager_.Child_Care_Cost_MembersBO, membernode)

    End Sub

    ''' <summary>
    ''' Adds one row per child element of the members node and calls Update once after the loop.
    ''' CompleteGroupRows is called every time, even for a Nothing node.
    ''' </summary>
    Private Sub LoadChildCareCostMembers(ByVal ChildCareCostMembersBO As ChildCareCostMembers, ByVal ChildCareCostMembersNode As XmlNode)
        If Not ChildCareCostMembersNode Is Nothing Then
            Dim memberCount As Integer = ChildCareCostMembersNode.ChildNodes.Count
            Dim row As DataRow
            Dim memberNode As XmlNode
            Dim i As Long

            ' The members node must hold only elements. A comment or text child has no Attributes
            ' and would throw at the first read.
            For i = 0 To memberCount - 1
                row = ChildCareCostMembersBO.AddNew
                memberNode = ChildCareCostMembersNode.ChildNodes.Item(CInt(i))

                row.Item("HealthInsMemberID") = memberNode.Attributes.GetNamedItem("childcarecostmemberID").Value
                row.Item("Name") = memberNode.Attributes.GetNamedItem("name").Value
                ' An empty amount leaves the column as AddNew set it, instead of storing empty
                ' text.
                If Not String.IsNullOrEmpty(memberNode.Attributes.GetNamedItem("amount").Value) Then _
                    row.Item("Amount") = memberNode.Attributes.GetNamedItem("amount").Value

            Next
            ChildCareCostMembersBO.Update()
        End If
        ChildCareCostMembersBO.CompleteGroupRows()
    End Sub


    ''' <summary>
    ''' Adds one row per child element, with a required id, name and relationship. Update runs only
    ''' when the node exists; CompleteGroupRows always runs.
    ''' </summary>
    Private Sub LoadCourtOrderdSupportMembers(ByVal CourtSupportMembersBO As CortOrderSupportMembers, ByVal CourtSupportMembersNode As XmlNode)
        If Not CourtSupportMembersNode Is Nothing Then
            Dim memberCount As Integer = CourtSupportMembersNode.ChildNodes.Count
            Dim row As DataRow
            Dim memberNode As XmlNode
            Dim i As Long

            For i = 0 To memberCount - 1
                row = CourtSupportMembersBO.AddNew
                memberNode = CourtSupportMembersNode.ChildNodes.Item(CInt(i))

                row.Item("CourtOrderdSupportMember") = memberNode.Attributes.GetNamedItem("courtorderssupporttmemberID").Value
                row.Item("Name") = memberNode.Attributes.GetNamedItem("name").Value
                row.Item("Relationship to you") = memberNode.Attributes.GetNamedItem("relationshipwith").Value

            Next
            CourtSupportMembersBO.Update()
        End If
        CourtSupportMembersBO.CompleteGroupRows()
    End Sub

    ''' <summary>
    ''' Reads four court-ordered support amounts, each a required _ct attribute plus an optional
    ''' amount element, then the optional member list.
    ''' </summary>
    Private Sub LoadFin_Ce_COCS(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim coursOrderedsupportCSNode As XmlNode
        Dim membernode As XmlNode
        coursOrderedsupportCSNode = parentNode.SelectSingleNode(ChildName)
        If coursOrderedsupportCSNode Is Nothing Then Exit Sub
        With BO
            .COCS_Cur_Amt_CT = CInt(coursOrderedsupportCSNode.Attributes.GetNamedItem("cocs_current_amount_ct").Value)
            .COCS_Arrears_Payment_Amt_CT = CInt(coursOrderedsupportCSNode.Attributes.GetNamedItem("cocs_arrears_payment_ct").Value)
            .COCS_PaidLast12Month_PerMon_Amt_CT = CInt(coursOrderedsupportCSNode.Attributes.GetNamedItem("cocs_paidlast12month_ct").Value)
            .COCS_CashMedicalSupForChild_Amt_CT = CInt(coursOrderedsupportCSNode.Attributes.GetNamedItem("cocs_cashmedicalsupportforchildren_ct").Value)

            LoadSupportAZCalcAmount(BO.COCS_Cur_Amt, coursOrderedsupportCSNode, "cocs_current_amount")
            LoadSupportAZCalcAmount(BO.COCS_Arrears_Payment_Amt, coursOrderedsupportCSNode, "cocs_arrears_payment")
            LoadSupportAZCalcAmount(BO.COCS_PaidLast12Month_PerMon_Amt, coursOrderedsupportCSNode, "cocs_paidlast12month")
            LoadSupportAZCalcAmount(BO.COCS_CashMedicalSupForChild_Amt, coursOrderedsupportCSNode, "cocs_cashmedicalsupportforchildren")

        End With

        membernode = coursOrderedsupportCSNode.SelectSingleNode("cortorderdsupportMembers")
        If membernode Is Nothing Then Exit Sub
        LoadCourtOrderdSupportMembers(CaseManager_.Court_Odered_Support_MemberBO, membernode)

    End Sub

    ''' <summary>
    ''' One alimony amount: a required _ct attribute and an optional amount element.
    ''' </summary>
    Private Sub LoadFin_Ce_Alimony(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .Alimony_PaymentToPrevSpouse_CT = CInt(childNode.Attributes.GetNamedItem("alimony_payment_to_prev_spouse_ct").Value)

            LoadSupportAZCalcAmount(BO.Alimony_PaymentToPrevSpouse, childNode, "alimony_payment_to_prev_spouse")

        End With
    End Sub

    ''' <summary>
    ''' Two extraordinary expenses, one for the child and one for self. Each has a required _ct
    ''' attribute, a required explanation and an optional amount element.
    ''' </summary>
    Private Sub LoadFin_Ce_EE(ByVal BO As FinanceChildrenExpenses, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub
        With BO
            .EE_ForChild_CT = CInt(childNode.Attributes.GetNamedItem("ee_forchild_ct").Value)
            .EE_ForSelf_CT = CInt(childNode.Attributes.GetNamedItem("ee_forself_ct").Value)
            .EE_ForChild_Explain = childNode.Attributes.GetNamedItem("ee_forchild_explain").Value
            .EE_ForSelf_Explain = childNode.Attributes.GetNamedItem("ee_forself_explain").Value

            LoadSupportAZCalcAmount(BO.EE_ForChild, childNode, "ee_forchild")
            LoadSupportAZCalcAmount(BO.EE_ForSelf, childNode, "ee_forself")

        End With
    End Sub

    ''' <summary>
    ''' Walks valdalor/cis/finance/asset_debt and hands its assets and debts children to their
    ''' loaders. Either child may be missing, because the loaders return on Nothing.
    ''' </summary>
    Protected Overridable Sub LoadAssetDebtNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim assetDebtNode As XmlNode
        Dim financeNode As XmlNode

        Dim assetsNode As XmlNode
        Dim debtsNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        financeNode = cisNode.SelectSingleNode("finance")
        If financeNode Is Nothing Then Exit Sub
        assetDebtNode = financeNode.SelectSingleNode("asset_debt")
        If assetDebtNode Is Nothing Then Exit Sub
        assetsNode = assetDebtNode.SelectSingleNode("assets")
        debtsNode = assetDebtNode.SelectSingleNode("debts")

        'LoadAssets / LoadDebts
        LoadAssets(assetsNode)
        LoadDebts(debtsNode)

    End Sub


    ''' <summary>
    ''' Reads the assets Notes, then rebuilds the asset table from the child elements, placing each
    ''' one in the group named by its GroupID.
    ''' </summary>
    Private Sub LoadAssets(ByVal AssetNode As XmlNode)
        If AssetNode Is Nothing Then Exit Sub
        CaseManager_.AssetDebt.AssetsNotes = AssetNode.Attributes.GetNamedItem("Notes").Value
        Dim NumChilds As Integer
        Dim assetBO As Asset
        Dim dv As DataView
        Dim groupID As Common.AssetGroup
        Dim row As DataRow
        Dim node As XmlNode
        Dim i As Long

        assetBO = CaseManager_.AssetDebt.Assets
        NumChilds = AssetNode.ChildNodes.Count
        ' The table is cleared only when at least one child exists. An empty assets element
        ' therefore updates the notes but keeps the rows already loaded.
        If NumChilds > 0 Then
            assetBO.ClearDataTable()
            row = Nothing
            dv = Nothing
            For i = 0 To NumChilds - 1
                node = AssetNode.ChildNodes.Item(CInt(i))
                ' GroupID must be integer text. Casting an integer to an enum does not check that
                ' it names a member, so an unknown number is passed on as it is.
                groupID = CType(CInt(node.Attributes.GetNamedItem("GroupID").Value), Common.AssetGroup)
                dv = assetBO.GetDataView(groupID)
                row = assetBO.AddNew(groupID)
                LoadAssetDebtRow(node, row)
            Next
            ' Called once, after all rows are added, not once per row.
            assetBO.CompleteAllGroupRows()

        End If
        assetBO = Nothing
    End Sub

    ''' <summary>
    ''' Works like LoadAssets for the debt table: notes first, rows replaced only when the debts
    ''' element has children, then CompleteAllGroupRows once.
    ''' </summary>
    Private Sub LoadDebts(ByVal DebtNode As XmlNode)
        If DebtNode Is Nothing Then Exit Sub
        CaseManager_.AssetDebt.DebtsNotes = DebtNode.Attributes.GetNamedItem("Notes").Value
        Dim NumChilds As Integer
        Dim debtBO As Debt
        Dim dv As DataView
        Dim groupID As Common.AssetGroup
        Dim row As DataRow
        Dim node As XmlNode
        Dim i As Long

        debtBO = CaseManager_.AssetDebt.Debts
        NumChilds = DebtNode.ChildNodes.Count
        If NumChilds > 0 Then
            debtBO.ClearDataTable()
            row = Nothing
            dv = Nothing
            For i = 0 To NumChilds - 1
                node = DebtNode.ChildNodes.Item(CInt(i))
                groupID = CType(CInt(node.Attributes.GetNamedItem("GroupID").Value), Common.AssetGroup)
                dv = debtBO.GetDataView(groupID)
                row = debtBO.AddNew(groupID)
                LoadAssetDebtRow(node, row)
            Next
            debtBO.CompleteAllGroupRows()
        End If
        debtBO = Nothing
    End Sub

    ''' <summary>
    ''' Copies one asset or debt element into a row. Text attributes are required, while ids, codes
    ''' and numbers may be empty; an empty number leaves its column untouched.
    ''' </summary>
    Private Sub LoadAssetDebtRow(ByVal node As XmlNode, ByVal row As DataRow)
        If node Is Nothing Then Exit Sub
        Try

            ' AssetDebtID is optional. When it is absent, the row keeps the id that AddNew gave
            ' it.
            If Not node.Attributes.GetNamedItem("AssetDebtID") Is Nothing Then _
                                row.Item("AssetDebtID") = node.Attributes.GetNamedItem("AssetDebtID").Value

            row.Item("Description") = node.Attributes.GetNamedItem("Description").Value
            row.Item("Details") = node.Attributes.GetNamedItem("Details").Value
            row.Item("EvalDate") = node.Attributes.GetNamedItem("EvalDate").Value
            row.Item("Description") = node.Attributes.GetNamedItem("Description").Value
            row.Item("Reason") = node.Attributes.GetNamedItem("Reason").Value
            row.Item("LastPaymentDate") = node.Attributes.GetNamedItem("LastPaymentDate").Value
            row.Item("NameOfOwners") = node.Attributes.GetNamedItem("NameOfOwners").Value
            row.Item("Notes") = node.Attributes.GetNamedItem("Notes").Value

            ' An empty TitleID or StatusID becomes ALPartyType.None rather than an empty value.
            ' Both attributes must still exist.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("TitleID").Value) Then
                row.Item("TitleID") = Common.ALPartyType.None
            Else
                row.Item("TitleID") = node.Attributes.GetNamedItem("TitleID").Value
            End If

            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("StatusID").Value) Then
                row.Item("StatusID") = Common.ALPartyType.None
            Else
                row.Item("StatusID") = node.Attributes.GetNamedItem("StatusID").Value
            End If

            ' An empty Exempt means False. Otherwise the value needs Boolean text.
            If String.IsNullOrEmpty(node.Attributes.GetNamedItem("Exempt").Value) Then
                row.Item("Exempt") = False
            Else
                row.Item("Exempt") = CBool(node.Attributes.GetNamedItem("Exempt").Value)
            End If

            ' Each numeric field below is set only when its attribute has text, so an empty value
            ' leaves the column unchanged. The attribute itself must still exist.
            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("CurrentValue").Value) Then _
                row.Item("CurrentValue") = node.Attributes.GetNamedItem("CurrentValue").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("TotalOwed").Value) Then _
                row.Item("TotalOwed") = node.Attributes.GetNamedItem("TotalOwed").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("NetValue").Value) Then _
                row.Item("NetValue") = node.Attributes.GetNamedItem("NetValue").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_H").Value) Then _
                row.Item("DistribPer_H") = node.Attributes.GetNamedItem("DistribPer_H").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribPer_W").Value) Then _
                row.Item("DistribPer_W") = node.Attributes.GetNamedItem("DistribPer_W").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistribAmt_H").Value) Then _
                row.Item("DistribAmt_H") = node.Attributes.GetNamedItem("DistribAmt_H").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("DistributionOptionID").Value) Then _
                row.Item("DistributionOptionID") = node.Attributes.GetNamedItem("DistributionOptionID").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("MonthlyPayments_H").Value) Then _
                row.Item("MonthlyPayments_H") = node.Attributes.GetNamedItem("MonthlyPayments_H").Value

            If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem("MonthlyPayments_W").Value) Then _
                row.Item("MonthlyPayments_W") = node.Attributes.GetNamedItem("MonthlyPayments_W").Value

        Catch ex As Exception
            ' Throw with no operand rethrows the same exception with its original stack trace, so
            ' callers see where the failure happened.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads business details into BO from the element named ChildName. A missing parent or child
    ''' leaves BO unchanged.
    ''' </summary>
    Private Sub LoadBusinessInfo(ByVal BO As BusinessIncome, ByVal parentNode As XmlNode, ByVal ChildName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim childNode As XmlNode
        childNode = parentNode.SelectSingleNode(ChildName)
        If childNode Is Nothing Then Exit Sub

        With BO
            .BusinessName = childNode.Attributes.GetNamedItem("business_name").Value
            .Phone = childNode.Attributes.GetNamedItem("phone").Value
            .TypeOfBusinessEntity = childNode.Attributes.GetNamedItem("business_type_of_entity").Value
            ' State of incorporation is an integer code, and percent_ownership is a Double parsed
            ' with the current culture.
            .StateOfIncorporation = CInt(childNode.Attributes.GetNamedItem("business_state_of_incorporation").Value)
            .DateOfIncorporation = childNode.Attributes.GetNamedItem("business_date_of_incorporation").Value

            .NatureOfInterest = childNode.Attributes.GetNamedItem("business_interest").Value
            .NatureOfBusiness = childNode.Attributes.GetNamedItem("business_business").Value
            .PercentOwnership = CDbl(childNode.Attributes.GetNamedItem("percent_ownership").Value)

            ' The stock counts are optional attributes of this element. Gross sales is read from a
            ' child element as an amount.
            LoadSupportAZNumericAmount(BO.NumberOfStock, childNode, "num_of_stock")
            LoadSupportAZNumericAmount(BO.NumberOfOutStandingStock, childNode, "num_of_outstanding_stock")
            LoadSupportAZAmount(.GrossSalesInThisYear, childNode, "num_of_outstanding_stock")

            ' The address comes from the optional business_address child.
            LoadAddress(.Address, childNode, "business_address")

        End With
    End Sub

    'childrenNodes
    Private Sub LoadChildren(ByVal childrenBO As CaseChildren, ByVal GroupChildrenNode As XmlNode, ByVal party As Common.ChildParty)
        ' Appends one row to childrenBO for each child element of GroupChildrenNode, tagged with
        ' party, then calls Update once. A Nothing group does nothing.
        If Not GroupChildrenNode Is Nothing Then
            Dim childCount As Integer = GroupChildrenNode.ChildNodes.Count
            Dim row As DataRow
            Dim childNode As XmlNode
            Dim i As Long

            For i = 0 To childCount - 1
                ' The row is created through childrenBO with the party, and PartyID is also
                ' written on the row below.
                row = childrenBO.AddNew(party)
                childNode = GroupChildrenNode.ChildNodes.Item(CInt(i))

                row.Item("PartyID") = party
                row.Item("FName") = childNode.Attributes.GetNamedItem("childFirstName").Value
                row.Item("MidInitials") = childNode.Attributes.GetNamedItem("childMidInitial").Value
                row.Item("LName") = childNode.Attributes.GetNamedItem("childLastName").Value
                row.Item("ResideWith") = childNode.Attributes.GetNamedItem("guardian").Value

                ' dob is optional. Every other attribute read in this loop, except SSN, is
                ' required.
                If Not childNode.Attributes.GetNamedItem("dob") Is Nothing Then _
                row.Item("Date of Birth") = childNode.Attributes.GetNamedItem("dob").Value

                row.Item("Address1") = childNode.Attributes.GetNamedItem("address1").Value
                row.Item("City") = childNode.Attributes.GetNamedItem("city").Value
                row.Item("State") = childNode.Attributes.GetNamedItem("state").Value
                row.Item("Zip") = childNode.Attributes.GetNamedItem("zip").Value
                row.Item("Sex") = childNode.Attributes.GetNamedItem("Sex").Value
                row.Item("Race") = childNode.Attributes.GetNamedItem("Race").Value
                row.Item("PlaceOfBirth") = childNode.Attributes.GetNamedItem("PlaceOfBirth").Value
                ' SSN is optional: GetAttributeValue gives "" when it is missing, and "" formats
                ' to "". Nine digits such as "123 45 6789" become "123-45-6789", and fewer than
                ' nine digits also give "".
                row.Item("SSN") = GetFormattedSSNString(CStr(GetAttributeValue(childNode, "SSN")))
            Next
            childrenBO.Update()
        End If
    End Sub

    ''' <summary>
    ''' Adds one row per household member and calls Update when the node exists. CompleteGroupRows
    ''' is called every time.
    ''' </summary>
    Private Sub LoadHouseHoldPeopleWithIncome(ByVal FinanceHoudholdIncomeBO As HouseholdIncome, ByVal GroupPeopleWithIncomeNode As XmlNode)
        If Not GroupPeopleWithIncomeNode Is Nothing Then
            Dim memberCount As Integer = GroupPeopleWithIncomeNode.ChildNodes.Count
            Dim row As DataRow
            Dim memberNode As XmlNode
            Dim i As Long

            For i = 0 To memberCount - 1
                row = FinanceHoudholdIncomeBO.AddNew
                memberNode = GroupPeopleWithIncomeNode.ChildNodes.Item(CInt(i))

                row.Item("HouseholdIncomeID") = memberNode.Attributes.GetNamedItem("HOUSEHOLDINCOMEID").Value
                row.Item("Name") = memberNode.Attributes.GetNamedItem("name").Value
                row.Item("Relationship to you") = memberNode.Attributes.GetNamedItem("relationshipwith").Value
                ' An empty income leaves the column unset, and dob may be missing altogether.
                If Not String.IsNullOrEmpty(memberNode.Attributes.GetNamedItem("income").Value) Then _
                    row.Item("Income") = memberNode.Attributes.GetNamedItem("income").Value
                If Not memberNode.Attributes.GetNamedItem("dob") Is Nothing Then _
                row.Item("Date of Birth") = memberNode.Attributes.GetNamedItem("dob").Value


            Next
            FinanceHoudholdIncomeBO.Update()
        End If
        FinanceHoudholdIncomeBO.CompleteGroupRows()
    End Sub

    ''' <summary>
    ''' Adds one row per insured member with its id and name. Update runs only for a present node;
    ''' CompleteGroupRows always runs.
    ''' </summary>
    Private Sub LoadHealthInsMembers(ByVal HealthInsMembersBO As HealthInsInfo, ByVal HealthInsMembersNode As XmlNode)
        If Not HealthInsMembersNode Is Nothing Then
            Dim memberCount As Integer = HealthInsMembersNode.ChildNodes.Count
            Dim row As DataRow
            Dim memberNode As XmlNode
            Dim i As Long

            For i = 0 To memberCount - 1
                row = HealthInsMembersBO.AddNew
                memberNode = HealthInsMembersNode.ChildNodes.Item(CInt(i))

                row.Item("HealthInsMemberID") = memberNode.Attributes.GetNamedItem("HEALTHINSMEMBERID").Value
                row.Item("Name") = memberNode.Attributes.GetNamedItem("name").Value
            Next
            HealthInsMembersBO.Update()
        End If
        HealthInsMembersBO.CompleteGroupRows()
    End Sub


    ''' <summary>
    ''' Dental counterpart of LoadHealthInsMembers, with the same Update and CompleteGroupRows
    ''' pattern.
    ''' </summary>
    Private Sub LoadDentalInsMembers(ByVal DentalInsMembersBO As DentalIns, ByVal DentalInsMembersNode As XmlNode)
        If Not DentalInsMembersNode Is Nothing Then
            Dim memberCount As Integer = DentalInsMembersNode.ChildNodes.Count
            Dim row As DataRow
            Dim memberNode As XmlNode
            Dim i As Long

            For i = 0 To memberCount - 1
                row = DentalInsMembersBO.AddNew
                memberNode = DentalInsMembersNode.ChildNodes.Item(CInt(i))

                row.Item("DentalInsMemberID") = memberNode.Attributes.GetNamedItem("ColChildCareCostMemberID").Value
                row.Item("Name") = memberNode.Attributes.GetNamedItem("name").Value
            Next
            DentalInsMembersBO.Update()
        End If
        DentalInsMembersBO.CompleteGroupRows()
    End Sub


    ''' <summary>
    ''' Adds one row per supported person. An empty age is left unset, while the other attributes
    ''' are required.
    ''' </summary>
    Private Sub LoadSupportContributionForOther(ByVal FinanceSupportContributionForOtherBO As SupportContributionToOther, ByVal GroupContributionForOtherNode As XmlNode)
        If Not GroupContributionForOtherNode Is Nothing Then
            Dim memberCount As Integer = GroupContributionForOtherNode.ChildNodes.Count
            Dim row As DataRow
            Dim memberNode As XmlNode
            Dim i As Long

            For i = 0 To memberCount - 1
                row = FinanceSupportContributionForOtherBO.AddNew
                memberNode = GroupContributionForOtherNode.ChildNodes.Item(CInt(i))

                row.Item("ColSupportContributionToOtherID") = memberNode.Attributes.GetNamedItem("SupportContributionToOtherID").Value
                row.Item("Name") = memberNode.Attributes.GetNamedItem("name").Value
                If Not String.IsNullOrEmpty(memberNode.Attributes.GetNamedItem("age").Value) Then _
                    row.Item("Age") = memberNode.Attributes.GetNamedItem("age").Value
                row.Item("Relationship to you") = memberNode.Attributes.GetNamedItem("relationshipwith").Value
                row.Item("ResideWith") = memberNode.Attributes.GetNamedItem("residewithyou").Value

                row.Item("Court Order to Support") = memberNode.Attributes.GetNamedItem("courtordertosupport").Value
            Next
            FinanceSupportContributionForOtherBO.Update()
        End If
        FinanceSupportContributionForOtherBO.CompleteGroupRows()
    End Sub

    ''' <summary>
    ''' Replaces the end-notes table with one row per child of valdalor/cis/endnotes. Unlike most
    ''' loaders, it is Public and not Overridable.
    ''' </summary>
    Public Sub LoadEndNotesNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim endNotesNode As XmlNode
        Dim count As Integer
        Dim i As Long

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        endNotesNode = cisNode.SelectSingleNode("endnotes")
        If endNotesNode Is Nothing Then Exit Sub

        Dim row As DataRow
        Dim node As XmlNode

        ' The table is cleared whenever the endnotes element exists, even when it has no children,
        ' so an empty element removes the existing notes.
        CaseManager_.EndNotes.ClearDataTable()
        count = endNotesNode.ChildNodes.Count

        For i = 0 To count - 1
            row = CaseManager_.EndNotes.AddNew
            node = endNotesNode.ChildNodes.Item(CInt(i))

            ' LinkID and Note are required on every child.
            row.Item("LinkID") = node.Attributes.GetNamedItem("LinkID").Value
            row.Item("Note") = node.Attributes.GetNamedItem("Note").Value
        Next
    End Sub

    ''' <summary>
    ''' Fills court information from valdalor/cis/CourtInfo: county and notes, then the optional
    ''' judge and clerk parties.
    ''' </summary>
    Protected Overridable Sub LoadCourtNode()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim CourtNode As XmlNode


        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        CourtNode = cisNode.SelectSingleNode("CourtInfo")
        If CourtNode Is Nothing Then Exit Sub

        With CaseManager_.CourtInfoBO
            .County = CourtNode.Attributes.GetNamedItem("County").Value
            .Notes = CourtNode.Attributes.GetNamedItem("Notes").Value
            Dim JudgeNode As XmlNode
            JudgeNode = CourtNode.SelectSingleNode("JudgeInfo")
            ' The judge is optional. A missing clerk just ends the routine, since the clerk is the
            ' last step.
            If JudgeNode IsNot Nothing Then LoadOtherPartyInfo(.JudgeInfoBO, JudgeNode)

            Dim clerkNode As XmlNode
            clerkNode = CourtNode.SelectSingleNode("ClerkInfo")
            If clerkNode Is Nothing Then Exit Sub
            LoadOtherPartyInfo(.ClerkInfoBO, clerkNode)

        End With
    End Sub

    ''' <summary>
    ''' Loads one attorney element whose name the caller passes, so the same routine can fill
    ''' several attorney objects from different elements under cis.
    ''' </summary>
    Protected Overridable Sub LoadAINode(ByVal AttorneyBO As AttorneyInfo, ByVal AINodeName As String)
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim AINode As XmlNode


        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        AINode = cisNode.SelectSingleNode(AINodeName)
        If AINode Is Nothing Then Exit Sub
        ' The shared party fields are loaded first, then the attorney-only attributes, all of
        ' which are required.
        LoadPartyInfo(AttorneyBO, AINode)
        With AttorneyBO
            .County = AINode.Attributes.GetNamedItem("AttCounty").Value
            .WebSite = AINode.Attributes.GetNamedItem("WebSite").Value
            .Paralegal = AINode.Attributes.GetNamedItem("Paralegal").Value
            .FileNum = AINode.Attributes.GetNamedItem("FileNum").Value
            .Notes = AINode.Attributes.GetNamedItem("Notes").Value
        End With
    End Sub


    ''' <summary>
    ''' Reads ten text fields and Notes from valdalor/cis/MiscTexts. valdalor and cis must exist
    ''' here because neither is checked before use, while MiscTexts itself is optional.
    ''' </summary>
    Protected Overridable Sub LoadMiscTexts()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim miscTextNode As XmlNode
        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = ECMainNode.SelectSingleNode("cis")

        miscTextNode = cisNode.SelectSingleNode("MiscTexts")

        If Not miscTextNode Is Nothing Then
            With CaseManager_.MiscTexts
                ' "fld" & 1 builds the name fld1, and the numbers run from 1 to 9 on these lines.
                .Field1 = miscTextNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2 = miscTextNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3 = miscTextNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4 = miscTextNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5 = miscTextNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6 = miscTextNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7 = miscTextNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8 = miscTextNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9 = miscTextNode.Attributes.GetNamedItem("fld" & 9).Value
                ' MAX_PHONE_LENGTH is 10, so this reads fld10.
                .Field10 = miscTextNode.Attributes.GetNamedItem("fld" & MAX_PHONE_LENGTH).Value

                .Notes = miscTextNode.Attributes.GetNamedItem("Notes").Value

            End With
        End If

    End Sub


    ''' <summary>
    ''' Reads ten numeric fields from valdalor/cis/MiscNumbers with CDbl, so each needs text in the
    ''' current culture's number format. valdalor and cis must exist.
    ''' </summary>
    Protected Overridable Sub LoadMiscNumbers()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim miscNumberNode As XmlNode
        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = ECMainNode.SelectSingleNode("cis")

        miscNumberNode = cisNode.SelectSingleNode("MiscNumbers")

        If Not miscNumberNode Is Nothing Then
            With CaseManager_.MiscNumbers
                .Field1 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 1).Value)
                .Field2 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 2).Value)
                .Field3 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 3).Value)
                .Field4 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 4).Value)
                .Field5 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 5).Value)
                .Field6 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 6).Value)
                .Field7 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 7).Value)
                .Field8 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 8).Value)
                .Field9 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & 9).Value)
                .Field10 = CDbl(miscNumberNode.Attributes.GetNamedItem("fld" & MAX_PHONE_LENGTH).Value)

            End With
        End If
    End Sub


    ''' <summary>
    ''' Reads ten date fields, fld1 to fld10, from valdalor/cis/MiscDates as text. valdalor and cis
    ''' must exist.
    ''' </summary>
    Protected Overridable Sub LoadMiscDates()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim miscDateNode As XmlNode
        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = ECMainNode.SelectSingleNode("cis")

        miscDateNode = cisNode.SelectSingleNode("MiscDates")

        If Not miscDateNode Is Nothing Then
            With CaseManager_.MiscDates
                .Field1Date = miscDateNode.Attributes.GetNamedItem("fld" & 1).Value
                .Field2Date = miscDateNode.Attributes.GetNamedItem("fld" & 2).Value
                .Field3Date = miscDateNode.Attributes.GetNamedItem("fld" & 3).Value
                .Field4Date = miscDateNode.Attributes.GetNamedItem("fld" & 4).Value
                .Field5Date = miscDateNode.Attributes.GetNamedItem("fld" & 5).Value
                .Field6Date = miscDateNode.Attributes.GetNamedItem("fld" & 6).Value
                .Field7Date = miscDateNode.Attributes.GetNamedItem("fld" & 7).Value
                .Field8Date = miscDateNode.Attributes.GetNamedItem("fld" & 8).Value
                .Field9Date = miscDateNode.Attributes.GetNamedItem("fld" & 9).Value
                .Field10Date = miscDateNode.Attributes.GetNamedItem("fld" & MAX_PHONE_LENGTH).Value
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds one Document to the case for each child of valdalor/cis/Documents.
    ''' </summary>
    Protected Overridable Sub LoadDocuments()
        Dim ECMainNode As XmlNode = Nothing
        Dim cisNode As XmlNode = Nothing
        Dim documentsNode As XmlNode = Nothing

        Dim docNode As XmlNode
        Dim docBo As Document

        Dim NumChilds As Integer
        Dim i As Long

        ' valdalor and cis must exist for these lookups. The Documents element may be absent.
        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = ECMainNode.SelectSingleNode("cis")
        documentsNode = cisNode.SelectSingleNode("Documents")

        If ECMainNode Is Nothing Then Exit Sub
        If cisNode Is Nothing Then Exit Sub
        If documentsNode Is Nothing Then Exit Sub

        docNode = Nothing
        docBo = Nothing

        NumChilds = documentsNode.ChildNodes.Count

        For i = 0 To NumChilds - 1
            docNode = documentsNode.ChildNodes.Item(CInt(i))

            With docNode.Attributes

                Dim docGuid As Guid
                ' DocID must be GUID text, or New Guid throws FormatException. The other four
                ' attributes are required.
                docGuid = New Guid(.GetNamedItem("DocID").Value.ToString)
                docBo = New Document(docGuid, _
                        .GetNamedItem("DocName").Value.ToString, _
                        .GetNamedItem("DocShowPath").Value.ToString, _
                        .GetNamedItem("DocFullPath").Value.ToString, _
                        .GetNamedItem("DocRTF").Value.ToString)


            End With

            ' Each document is added as soon as it is read, so a failure on a later child leaves
            ' the earlier documents added.
            CaseManager_.Documents.AddDocument(docBo)


        Next


    End Sub

    ''' <summary>
    ''' Fills a wife or husband object: the shared party fields, then extra personal attributes, up
    ''' to two employers and a birth address. PartyNode must not be Nothing, and the callers check
    ''' this before calling.
    ''' </summary>
    Private Sub LoadMainPartyInfo(ByVal Main_Party_BO As MainParty, ByVal PartyNode As XmlNode)
        LoadPartyInfo(Main_Party_BO, PartyNode)
        Dim e1Node As XmlNode
        Dim e2Node As XmlNode
        Dim birthAddressNode As XmlNode
        With Main_Party_BO
            .MiddleInitial = PartyNode.Attributes.GetNamedItem("mi").Value
            .Phone2 = PartyNode.Attributes.GetNamedItem("phone2").Value
            .CellPhone = PartyNode.Attributes.GetNamedItem("cellphone").Value
            .Notes = PartyNode.Attributes.GetNamedItem("Notes").Value
            .BirthDate = PartyNode.Attributes.GetNamedItem("dob").Value
            ' Locality must be integer text.
            .Locality = CInt(PartyNode.Attributes.GetNamedItem("Locality").Value)
            .County = PartyNode.Attributes.GetNamedItem("County").Value
            ' The party's SSN is stored as read. Unlike the children's SSN in LoadChildren, it is not
            ' reformatted.
            .SSN = PartyNode.Attributes.GetNamedItem("ssn").Value
        End With
        e1Node = PartyNode.SelectSingleNode("E1")

        If Not e1Node Is Nothing Then
            ' Each employer is optional. When present, it uses the shared party fields plus
            ' phone2.
            LoadPartyInfo(Main_Party_BO.Employer1, e1Node)
            With Main_Party_BO.Employer1
                .Phone2 = e1Node.Attributes.GetNamedItem("phone2").Value
            End With
        End If

        e2Node = PartyNode.SelectSingleNode("E2")
        If Not e2Node Is Nothing Then
            LoadPartyInfo(Main_Party_BO.Employer2, e2Node)
            With Main_Party_BO.Employer2
                .Phone2 = e2Node.Attributes.GetNamedItem("phone2").Value
            End With
        End If

        birthAddressNode = PartyNode.SelectSingleNode("birthAddress")
        If Not birthAddressNode Is Nothing Then
            ' LoadPartyAddress takes the node first and the address second, the reverse of the
            ' LoadAddress order.
            LoadPartyAddress(birthAddressNode, Main_Party_BO.BirthAddress)
        End If

    End Sub

    ''' <summary>
    ''' Fills an other-party object from the element named NodeName under cis. The element is
    ''' optional, but valdalor and cis must exist.
    ''' </summary>
    Protected Overridable Sub LoadMiscParty(ByVal NodeName As String, ByVal MiscPartyBO As OtherParty)
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim PartyNode As XmlNode

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        cisNode = ECMainNode.SelectSingleNode("cis")

        PartyNode = cisNode.SelectSingleNode(NodeName)
        If Not PartyNode Is Nothing Then
            LoadOtherPartyInfo(MiscPartyBO, PartyNode)
        End If

    End Sub

    ''' <summary>
    ''' Loads the shared party fields plus the middle initial. The node must not be Nothing.
    ''' </summary>
    Private Sub LoadOtherPartyInfo(ByVal Other_Party_BO As OtherParty, ByVal PartyNode As XmlNode)
        LoadPartyInfo(Other_Party_BO, PartyNode)
        With Other_Party_BO
            .MiddleInitial = PartyNode.Attributes.GetNamedItem("mi").Value
        End With
    End Sub

    ''' <summary>
    ''' Name, phone, fax and email come from the party element, and the address attributes sit on
    ''' that same element rather than on a child. All of them are required.
    ''' </summary>
    Private Sub LoadPartyInfo(ByVal Party_Base_BO As PartyBase, ByVal PartyNode As XmlNode)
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
    ''' Copies the five address attributes of PartyNode. A Nothing node leaves AddressBO unchanged.
    ''' </summary>
    Private Sub LoadPartyAddress(ByVal PartyNode As XmlNode, ByVal AddressBO As Address)
        If PartyNode Is Nothing Then Exit Sub
        With AddressBO
            .Address1 = PartyNode.Attributes.GetNamedItem("address1").Value
            .Address2 = PartyNode.Attributes.GetNamedItem("address2").Value
            .City = PartyNode.Attributes.GetNamedItem("city").Value
            .State = PartyNode.Attributes.GetNamedItem("state").Value
            .Zip = PartyNode.Attributes.GetNamedItem("zip").Value
        End With
    End Sub

    ''' <summary>
    ''' Replaces the timer table with one row per child of valdalor/cis/Timer_Log, then calls Update
    ''' once.
    ''' </summary>
    Protected Overridable Sub LoadTimerData()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim timerdataNode As XmlNode
        Dim count As Integer
        Dim i As Long

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub

        timerdataNode = cisNode.SelectSingleNode("Timer_Log")
        If timerdataNode Is Nothing Then Exit Sub

        Dim row As DataRow
        Dim node As XmlNode

        ' The table is cleared whenever Timer_Log exists, so an empty log empties the table.
        CaseManager_.TimerBO.ClearDataTable()
        count = timerdataNode.ChildNodes.Count

        Dim timespent As String = ""
        For i = 0 To count - 1
            row = CaseManager_.TimerBO.AddNew
            node = timerdataNode.ChildNodes.Item(CInt(i))
            ' Date is optional. TimeSpent, UserName and Description must exist.
            If Not node.Attributes.GetNamedItem("Date") Is Nothing Then _
                row.Item("Date") = node.Attributes.GetNamedItem("Date").Value
            timespent = node.Attributes.GetNamedItem("TimeSpent").Value
            ' Numeric text is kept and anything else becomes 0: "1.5" is stored as given, while ""
            ' or "abc" store 0.
            If IsNumeric(timespent) Then
                row.Item("TimeSpent") = timespent
            Else
                row.Item("TimeSpent") = 0
            End If


            row.Item("UserName") = node.Attributes.GetNamedItem("UserName").Value
            row.Item("Description") = node.Attributes.GetNamedItem("Description").Value
        Next
        CaseManager_.TimerBO.Update()
    End Sub

    ''' <summary>
    ''' Rebuilds the worksheet list from valdalor/cis/childSupportWorksheets/worksheets. Each child
    ''' becomes a new Worksheet: its four sections are loaded and then its derived values are
    ''' computed.
    ''' </summary>
    Protected Overridable Sub LoadWorksheets()
        Dim ECMainNode As XmlNode
        Dim cisNode As XmlNode
        Dim childSupportWorksheetsNode As XmlNode
        Dim worksheetNodeList As XmlNode
        Dim worksheet As Worksheet
        Dim worksheetnode As XmlNode

        Dim wsBasicInfoNode As XmlNode
        Dim wsCommonNode As XmlNode
        Dim husbandNode As XmlNode
        Dim wifeNode As XmlNode


        Dim noOfChild As Integer
        Dim i As Long

        ECMainNode = Me.xmlDoc_.SelectSingleNode("/valdalor")
        If ECMainNode Is Nothing Then Exit Sub
        cisNode = ECMainNode.SelectSingleNode("cis")
        If cisNode Is Nothing Then Exit Sub
        childSupportWorksheetsNode = cisNode.SelectSingleNode("childSupportWorksheets")
        If childSupportWorksheetsNode Is Nothing Then Exit Sub

        worksheetNodeList = childSupportWorksheetsNode.SelectSingleNode("worksheets")
        If worksheetNodeList Is Nothing Then Exit Sub
        noOfChild = worksheetNodeList.ChildNodes.Count
        ' The list is emptied before any worksheet is read, so a failure partway through leaves
        ' only the worksheets added before it.
        CaseManager_.ChildSupportWorksheets.WorksheetsList.Clear()
        For i = 0 To noOfChild - 1
            worksheetnode = worksheetNodeList.ChildNodes.Item(CInt(i))
            If Not worksheetnode Is Nothing Then
                wsBasicInfoNode = worksheetnode.SelectSingleNode("worksheetBasicInfo")
                wsCommonNode = worksheetnode.SelectSingleNode("worksheet_common")
                husbandNode = worksheetnode.SelectSingleNode("husband")
                wifeNode = worksheetnode.SelectSingleNode("wife")

                ' The result of AddNew is cast to Worksheet, and when it is Nothing the element is
                ' skipped.
                worksheet = CType(CaseManager_.ChildSupportWorksheets.WorksheetsList.AddNew, Worksheet)
                If Not worksheet Is Nothing Then
                    With worksheet
                        .WorksheetName = worksheetnode.Attributes.GetNamedItem("name").Value
                        .WorksheetID = worksheetnode.Attributes.GetNamedItem("worksheet_id").Value
                        .Comments = worksheetnode.Attributes.GetNamedItem("Comments").Value
                        .Notes = worksheetnode.Attributes.GetNamedItem("Notes").Value
                        ' Each worksheet element needs name, worksheet_id, Comments, Notes and
                        ' ManualCheckOn attributes. The four section children are optional.
                        .ManualCheckOn = CBool(worksheetnode.Attributes.GetNamedItem("ManualCheckOn").Value)

                        LoadWorksheetBasicInfo(.BasicInfo, wsBasicInfoNode)
                        LoadWSCommonData(.WSCommon, wsCommonNode)
                        LoadWSMainPartyData(.Husband, husbandNode)
                        LoadWSMainPartyData(.Wife, wifeNode)

                        ' These calculations run, in this fixed order, only after all four
                        ' sections of this worksheet are filled, so they start from the loaded
                        ' amounts.
                        .Husband.ChildCare.CalcNetCCC()
                        .Wife.ChildCare.CalcNetCCC()
                        .WSCommon.CalComMedicalSupport()
                        .WSCommon.CalComEducationExpenses()
                        .WSCommon.CalComExtraordinaryChildExpenses()
                        .WSCommon.CalComTotalChildRelatedExpenses()

                        .BasicInfo.CustodialParent()
                        .WSCommon.SetNCPOvernight()
                        .WSCommon.CalPrelimarySupAmt()
                    End With
                End If
            End If

        Next


    End Sub

    ''' <summary>
    ''' Overridable entry for one parent's worksheet data. A missing node leaves the party
    ''' unchanged.
    ''' </summary>
    Protected Overridable Sub LoadWSMainPartyData(ByVal BO As Party, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        LoadWSPartyInfo(BO, node)
    End Sub

    ''' <summary>
    ''' Reads the party's attributes and three optional children, then computes FICA and gross
    ''' income and loads the overnight data.
    ''' </summary>
    Private Sub LoadWSPartyInfo(ByVal BO As Party, ByVal parentNode As XmlNode)
        If parentNode Is Nothing Then Exit Sub
        Dim deductionNode As XmlNode
        Dim incomeNode As XmlNode
        Dim childCareNode As XmlNode

        incomeNode = parentNode.SelectSingleNode("income")
        deductionNode = parentNode.SelectSingleNode("deduction")
        childCareNode = parentNode.SelectSingleNode("child_care")


        With BO
            ' num_overnight and supporttobeorder are required integer attributes. The two counts
            ' below are optional attributes.
            .NumOfOverNights = CInt(parentNode.Attributes.GetNamedItem("num_overnight").Value)
            .SupportToBeOrder = CInt(parentNode.Attributes.GetNamedItem("supporttobeorder").Value)

            LoadSupportAZNumericAmount(BO.ChildOtherCourtOrder, parentNode, "childothercourtorder")
            LoadSupportAZNumericAmount(BO.OtherRelationChildren, parentNode, "otherrelationchildren")
            LoadSupportAZCalcAmount(.AlimonyPaidCurrentOrPastRelation, parentNode, "alimonypaidcurrentorpast")
            LoadSupportAZCalcAmount(.AlimonyReceivedCurrentOrPastRelation, parentNode, "alimonyreceivedcurrentorpast")
            LoadSupportAZCalcAmount(.SupportBeingPaidForOtherChildren, parentNode, "courtorderedsupportforotherchild")

            ' Each loader returns on a Nothing node, so a missing income, deduction or child_care
            ' section leaves that part unchanged.
            LoadIncome(.Income, incomeNode)
            LoadDeduction(.Deduction, deductionNode)
            LoadChildCare(.ChildCare, childCareNode)

            childCareNode = parentNode.SelectSingleNode("child_care")

            ' Computed after income and deductions are loaded, so the results use the file's
            ' values.
            .Deduction.CalculateFICA()
            .CalculatGrossIncome()
            ' The overnight data is in the child named overnight_.
            LoadOvernightData(.Overnight, parentNode, "overnight_")
        End With
    End Sub

    ''' <summary>
    ''' Reads eighteen income amounts, each from an optional child element.
    ''' </summary>
    Private Sub LoadIncome(ByVal Income As Income, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With Income
            LoadSupportAZCalcAmount(.Salaries_Wages_Commissions, node, "salaries_wages_commissions")
            LoadSupportAZCalcAmount(.BusinessSelfemployment, node, "businessselfemployment")
            LoadSupportAZCalcAmount(.Bonuses_Royalties, node, "bonuses_royalties")
            LoadSupportAZCalcAmount(.CapitalGains, node, "capitalgains")
            LoadSupportAZCalcAmount(.Interest_Dividends, node, "interest_dividends")
            LoadSupportAZCalcAmount(.Rents, node, "rents")
            LoadSupportAZCalcAmount(.SeverancePay, node, "severancepay")
            LoadSupportAZCalcAmount(.Pensions, node, "pensions")
            LoadSupportAZCalcAmount(.Annuities_Incometrusts, node, "annuities_incometrusts")
            LoadSupportAZCalcAmount(.SocialSecurityRetirement, node, "socialsecurityretirement")
            LoadSupportAZCalcAmount(.SocialSecurityDisability, node, "socialsecuritydisability")
            LoadSupportAZCalcAmount(.WorkersCompensation, node, "workerscompensation")
            LoadSupportAZCalcAmount(.UnemploymentCompensation, node, "unemploymentcompensation")
            LoadSupportAZCalcAmount(.DisabilityInsuranceBenefits, node, "disabilityinsurancebenefits")
            LoadSupportAZCalcAmount(.Gifts_Recurring, node, "gifts_recurring")
            LoadSupportAZCalcAmount(.UnreportedCashPayments, node, "unreportedcashpayments")
            LoadSupportAZCalcAmount(.ValueofInKindBenefits, node, "valueofinkindbenefits")
            LoadSupportAZCalcAmount(.AllOtherRecurringIncome, node, "allotherrecurringincome")

        End With
    End Sub


    ''' <summary>
    ''' Reads three deduction amounts, each from an optional child element.
    ''' </summary>
    Private Sub LoadDeduction(ByVal Deductions As Deduction, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With Deductions

            LoadSupportAZCalcAmount(.Business_Selfemployment_expenses, node, "business_selfemployment_other_expenses")
            LoadSupportAZCalcAmount(.Rents, node, "rents_expenses")
            LoadSupportAZCalcAmount(.Royalties, node, "royalties_expenses")

        End With
    End Sub

    ''' <summary>
    ''' Reads four child-care amounts from optional children. child_taxcredit is a required integer
    ''' attribute.
    ''' </summary>
    Private Sub LoadChildCare(ByVal BO As ChildCare, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With BO
            LoadSupportAZCalcAmount(.Med_Vis_Den_ChildCareCost, node, "med_vis_den_childcarecost")
            LoadSupportAZCalcAmount(.ChildCareCost, node, "childcarecost")
            LoadSupportAZCalcAmount(.EducationExp, node, "educationexpenses")
            LoadSupportAZCalcAmount(.ExtraordinaryExp, node, "extraordinarychildexpenses")
            .TaxCredit = CInt(node.Attributes.GetNamedItem("child_taxcredit").Value)
        End With
    End Sub

    ''' <summary>
    ''' Reads the arrears paid, three flags and the preparation date. The flags need Boolean text,
    ''' and the date must parse with CDate.
    ''' </summary>
    Private Sub LoadWSCommonData(ByVal BO As WSCommon, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With BO
            LoadSupportAZCalcAmount(.CurtOrderedArrearsActPaid, node, "court_orderd_arrears_payment_paid")
            .ChildTaxCreditFlag = CBool(node.Attributes.GetNamedItem("child_taxcredit_flag").Value)
            .PTTableAFlag = CBool(node.Attributes.GetNamedItem("tableaflag").Value)
            .PTTableBFlag = CBool(node.Attributes.GetNamedItem("tablebflag").Value)
            ' CDate parses with the current culture, so the order of day and month in the file
            ' must match that culture.
            .DatePrepared = CDate(node.Attributes.GetNamedItem("date_worksheet_prepared").Value)
            ' Both sides are dates, so a file value equal to Date.MinValue sets DatePreparedExists
            ' to False, and any other date sets it to True.
            .DatePreparedExists = (.DatePrepared <> CDate(Date.MinValue.ToShortDateString))

        End With
    End Sub

    ''' <summary>
    ''' The Default and equalparenting flags and the overnight total are required. The two child
    ''' counts are optional attributes.
    ''' </summary>
    Private Sub LoadWorksheetBasicInfo(ByVal basicInfoBO As WorkSheetBasicInfo, ByVal node As XmlNode)
        If node Is Nothing Then Exit Sub
        With basicInfoBO
            .IsDefault = CBool(node.Attributes.GetNamedItem("Default").Value)
            .ISEqualParenting = CBool(node.Attributes.GetNamedItem("equalparenting").Value)
            .NumOfOverNights_Total = CInt(node.Attributes.GetNamedItem("numofovernight_total").Value)
            LoadSupportAZNumericAmount(.ChildThisGuidelines, node, "childinthisguidline")
            LoadSupportAZNumericAmount(.ChildThisGuidelinesOver12, node, "childinthisguidlineover12")
            .Notes = node.Attributes.GetNamedItem("Notes").Value
            .IncomeNotes = node.Attributes.GetNamedItem("IncomeNotes").Value
        End With
    End Sub

    ''' <summary>
    ''' Reads the overnight calculator from the child named childNodeName. Each count is a required
    ''' integer attribute.
    ''' </summary>
    Private Sub LoadOvernightData(ByVal OvernightBO As OvernightCalculator, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim node As XmlNode
        node = parentNode.SelectSingleNode(childNodeName)

        If node Is Nothing Then Exit Sub

        With OvernightBO
            .Weekly3to5hr = CInt(node.Attributes.GetNamedItem("weekly3to5hr").Value)
            .Weekly6to11hr = CInt(node.Attributes.GetNamedItem("weekly6to11hr").Value)
            .Weekly12to24hr = CInt(node.Attributes.GetNamedItem("weekly12to24hr").Value)
            .BiWeeklyFullDays = CInt(node.Attributes.GetNamedItem("biWeeklyfulldays").Value)
            .MonthlyFullDays = CInt(node.Attributes.GetNamedItem("monthlyfulldays").Value)
            .AdditionalAnnulaDays = CInt(node.Attributes.GetNamedItem("addAnnualfulldays").Value)
            .Notes = node.Attributes.GetNamedItem("Notes").Value
        End With

    End Sub

    ''' <summary>
    ''' Despite the parameter name, this sets Amount from an attribute on node itself, not from a
    ''' child element. A missing attribute leaves the amount unchanged.
    ''' </summary>
    Protected Sub LoadSupportAZNumericAmount(ByVal NumericAmtBO As SupportAZNumericAmount, ByVal node As XmlNode, ByVal childNodeName As String)
        If node Is Nothing Then Exit Sub
        With NumericAmtBO
            If Not node.Attributes.GetNamedItem(childNodeName) Is Nothing Then _
                .Amount = node.Attributes.GetNamedItem(childNodeName).Value
        End With
    End Sub

    ''' <summary>
    ''' Reads an amount from the child element childNodeName: amount is optional and tbd is required
    ''' Boolean text. A missing parent or child leaves AmtBO unchanged.
    ''' </summary>
    Protected Sub LoadSupportAZAmount(ByVal AmtBO As SupportAZAmount, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim node As XmlNode
        node = parentNode.SelectSingleNode(childNodeName)
        If node Is Nothing Then Exit Sub
        With AmtBO
            If Not node.Attributes.GetNamedItem("amount") Is Nothing Then _
                .Amount = node.Attributes.GetNamedItem("amount").Value
            .TBD = CBool(node.Attributes.GetNamedItem("tbd").Value)
        End With
    End Sub

    ''' <summary>
    ''' Works like LoadSupportAZAmount with more fields. On the child element, tbd, num_of_hours and
    ''' Notes are required, while amount and the eight frequency attributes are optional.
    ''' </summary>
    Private Sub LoadSupportAZCalcAmount(ByVal CalcAmtBO As SupportAZCalcAmount, ByVal parentNode As XmlNode, ByVal childNodeName As String)
        If parentNode Is Nothing Then Exit Sub
        Dim node As XmlNode
        node = parentNode.SelectSingleNode(childNodeName)
        If node Is Nothing Then Exit Sub
        With CalcAmtBO
            If Not node.Attributes.GetNamedItem("amount") Is Nothing Then _
                .Amount = node.Attributes.GetNamedItem("amount").Value
            .TBD = CBool(node.Attributes.GetNamedItem("tbd").Value)
            ' num_of_hours must be integer text, and an empty value throws InvalidCastException.
            .NumOfHours = CInt(node.Attributes.GetNamedItem("num_of_hours").Value)
            .Notes = node.Attributes.GetNamedItem("Notes").Value


            LoadSupportAZNumericAmount(.Annually, node, "annually")
            LoadSupportAZNumericAmount(.SemiAnnually, node, "semiAnnually")
            LoadSupportAZNumericAmount(.Quarterly, node, "quarterly")
            LoadSupportAZNumericAmount(.Monthly, node, "monthly")
            LoadSupportAZNumericAmount(.SemiMonthly, node, "semiMonthly")
            LoadSupportAZNumericAmount(.BiWeekly, node, "biWeekly")
            LoadSupportAZNumericAmount(.Weekly, node, "weekly")
            LoadSupportAZNumericAmount(.Hourly, node, "hourly")
        End With
    End Sub

    ''' <summary>
    ''' Returns the attribute's text, or "" when the node or the attribute is missing, so callers
    ''' can pass the result on without a Nothing check.
    ''' </summary>
    Private Function GetAttributeValue(ByVal Node As XmlNode, ByVal AttName As String) As Object
        Dim retStr As String = ""
        Try
            If Not Node Is Nothing AndAlso _
                Not Node.Attributes.GetNamedItem(AttName) Is Nothing Then
                retStr = Node.Attributes.GetNamedItem(AttName).Value
            End If
        Catch ex As Exception
            ' Rethrows the same exception unchanged.
            Throw
        End Try
        GetAttributeValue = retStr
    End Function

    ''' <summary>
    ''' Keeps the first ten numeric characters and formats them as a phone number. Any other count
    ''' of numeric characters gives "".
    ''' </summary>
    Friend Function GetFormattedPhoneString(ByVal Value As String) As String
        Dim i As Integer
        Dim strTmp As String = ""

        ' Blank input returns "", while Nothing throws NullReferenceException on Trim.
        If Value.Trim.Length = 0 Then Return strTmp

        Dim cArr() As Char = Value.ToCharArray
        Dim count As Integer = 0
        i = 0
        Dim index As Integer
        For index = 0 To cArr.Length - 1
            ' Non-numeric characters are dropped and only the first ten numeric ones are kept, so
            ' "123.456.7890 x5" yields 1234567890.
            If IsNumeric(cArr(index)) And count < MAX_PHONE_LENGTH Then
                strTmp = strTmp & cArr(index)
                count += 1
            End If
        Next

        ' Fewer than ten numeric characters give "" rather than a partial number.
        If strTmp.Length <> MAX_PHONE_LENGTH Then
            strTmp = ""
        End If
        If strTmp.Trim.Length > 0 Then
            Dim z As Long
            z = CLng(strTmp)
            ' The # placeholders print no leading zero, so 1234567890 becomes "(123) 456-7890",
            ' but a number that starts with 0 loses that digit.
            strTmp = Format(z, "(###) ###-####")
        End If
        GetFormattedPhoneString = strTmp
    End Function
    ''' <summary>
    ''' Keeps the first nine numeric characters and formats them as ddd-dd-dddd. Any other count of
    ''' numeric characters gives "".
    ''' </summary>
    Friend Function GetFormattedSSNString(ByVal Value As String) As String
        Dim i As Integer
        Dim strTmp As String = ""

        ' Blank input returns "". Nothing is not accepted here; LoadChildren passes ""
        ' instead of Nothing for a missing attribute.
        If Value.Trim.Length = 0 Then Return strTmp

        Dim cArr() As Char = Value.ToCharArray
        Dim count As Integer = 0
        i = 0
        Dim index As Integer
        For index = 0 To cArr.Length - 1
            ' Non-numeric characters are skipped and digits after the ninth are ignored, so
            ' "1234567890" keeps 123456789.
            If IsNumeric(cArr(index)) And count < MAX_SSN_LENGTH Then
                strTmp = strTmp & cArr(index)
                count += 1
            End If
        Next

        ' Fewer than nine numeric characters give "".
        If strTmp.Length <> MAX_SSN_LENGTH Then
            strTmp = ""
        End If
        If strTmp.Trim.Length > 0 Then
            Dim z As Long
            z = CLng(strTmp)
            ' CLng drops leading zeros, and the 0 placeholders restore them. "012345678"
            ' becomes 12345678 and formats as "012-34-5678".
            strTmp = Format(z, "000-00-0000")
        End If
        GetFormattedSSNString = strTmp
    End Function


End Class
