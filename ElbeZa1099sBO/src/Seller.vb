Imports ElbeZa.Common
Imports HUDREFDATAPROVIDERLib
Imports System.ComponentModel


Public Class Seller
    Implements IEditableObject, I1099sXml


    ''' <summary>
    ''' Also used as the limit for street and city.
    ''' </summary>
    Public Const NAME_MAX_LEN As Integer = 40
    ''' <summary>
    ''' 9 digits plus up to TAXID_MAX_DASH_ALLOWED dashes.
    ''' </summary>
    Public Const TAXID_MAX_LEN As Integer = 11
    Public Const ACCT_NUM_MAX_LEN As Integer = 20
    Public Const TAXID_MAX_DASH_ALLOWED As Integer = 2

    Private Const HUDSellerUri As String = "e"
    Friend Const HUD100Uri As String = "n100"
    Private Const TransferorNodeName As String = "transferor"
    Private Const c_AddressNodeName As String = "transferor_address"
    Private Const c_TransGUID As String = "transferorGuid"
    Private Const NodeName As String = "name"
    Friend Const c_Name1 As String = "name1"
    Friend Const c_Name2 As String = "name2"
    Friend Const c_n101 As String = "n101"
    Private Const c_SellerTin As String = "e_SellerTin"


#Region " Private Properties of the BO Class "

    Private WithEvents Address_ As Address

    Private TransID_ As String = "", ConfirmationID_ As String = "", _1099sSubmitionType_ As Common.Seller1099SubmitionType = 0

    Private TaxID_ As String = "", Name1_ As String = "", Name2_ As String = ""

    ''' <summary>
    ''' The percent defaults to 100 so that it agrees with the full-proceeds allocation set in the
    ''' constructor.
    ''' </summary>
    Private ForeignAddress_ As Boolean = False, GrossAllocation_ As Double = 0, GrossAllocationPct_ As Double = 100
    Private PropertyExchange_ As Boolean = False, AccountNum_ As String = ""

    Private ParentBO_ As _1099s
    Public ParentList As SellersList

    Private mbDataChanged As Boolean = False

    Private Const c_confirmationNum As String = "confirmationNum"
    Private Const c_account_no As String = "account_no"
    Private Const c_exchangeOption As String = "exchangeOption"
    Private Const c_foreignAddrOption As String = "foreignAddrOption"
    Private Const c_grossAllocation As String = "grossAllocation"
    Private Const c_GrossAllocationPct As String = "grossAllocationPct"
    Private Const c_submitType As String = "submitType"
    Private Const c_transferor_id As String = "transferor_id"

#End Region

    ' ONLY CTOR ALLOWED USED BY _1099s BO OBJECT.
    Friend Sub New(ByVal ID As String, ByVal Parent As _1099s)

        TransID_ = ID : ParentBO_ = Parent
        Address_ = New Address

        ' The new seller starts with the full proceeds, which matches the default percent of 100.
        GrossAllocation_ = ParentBO_.TransInfo.GrossProceed

    End Sub

    'to issue MarkDirty method from 1099s BO.
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            ' Seller has no dirty flag of its own. Every change is reported to the owning _1099s.
            ParentBO_.MarkDirty = Value
        End Set
    End Property

#Region "Public Properties of the BO Class"

    Public ReadOnly Property TransID() As String
        Get
            Return TransID_
        End Get
    End Property

    Public ReadOnly Property ConfirmationID() As String
        Get
            Return ConfirmationID_
        End Get
    End Property

    ''' <summary>
    ''' Exposed as Integer while the field holds a Seller1099SubmitionType. Assignments convert
    ''' between them implicitly.
    ''' </summary>
    Public Property _1099sSubmitionType() As Integer
        Get
            Return _1099sSubmitionType_
        End Get
        Set(ByVal Value As Integer)
            If _1099sSubmitionType_ <> Value Then
                DataChanged = True
                _1099sSubmitionType_ = Value
            End If
        End Set
    End Property

    Public Property TaxID() As String
        Get
            Return TaxID_
        End Get
        Set(ByVal Value As String)
            ' The parent is marked dirty only when the value actually changes. Assigning the same
            ' value again leaves the flag alone.
            If TaxID_ <> Value Then
                DataChanged = True
                TaxID_ = Value
            End If
        End Set
    End Property

    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            If Not Name1_ = Value Then
                DataChanged = True
                Name1_ = Value
            End If

        End Set
    End Property

    Public Property Name2() As String
        Get
            Return Name2_
        End Get
        Set(ByVal Value As String)
            If Name2_ <> Value Then
                DataChanged = True
                Name2_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return Address_
        End Get
    End Property

    Public Property ForeignAddress() As Boolean
        Get
            Return ForeignAddress_
        End Get
        Set(ByVal Value As Boolean)
            If ForeignAddress_ <> Value Then
                DataChanged = True
                ForeignAddress_ = Value
            End If
        End Set
    End Property

    Public Property GrossAllocation() As Double
        Get
            Return GrossAllocation_
        End Get
        Set(ByVal Value As Double)
            ' The percent is recalculated only on a real change.
            If GrossAllocation_ <> Value Then
                DataChanged = True
                GrossAllocation_ = Value

                ' RECALCULATE GrossAllocationPct AND SET NEW VALUE.
                CalcGrossAllocationPct()
            End If
        End Set
    End Property

    Public Property GrossAllocationPct() As Double
        Get
            Return GrossAllocationPct_
        End Get
        Set(ByVal Value As Double)
            If GrossAllocationPct_ <> Value Then
                DataChanged = True
                GrossAllocationPct_ = Value

                ' RECALCULATE GrossAllocation AND VALUE.
                CalcGrossAllocation()
            End If
        End Set
    End Property

    Public Property PropertyExchange() As Boolean
        Get
            Return PropertyExchange_
        End Get
        Set(ByVal Value As Boolean)
            If PropertyExchange_ <> Value Then
                DataChanged = True
                PropertyExchange_ = Value
            End If
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return AccountNum_
        End Get
        Set(ByVal Value As String)
            If AccountNum_ <> Value Then
                DataChanged = True
                AccountNum_ = Value
            End If
        End Set
    End Property

#End Region


#Region "Events/Methods Utilities of BO Class"

    Private Sub CalcGrossAllocationPct()

        ' Format rounds to two decimals and returns a string, which is converted back to Double on
        ' assignment. Example: allocation 25000 of proceeds 100000 gives 25.00. Writing the
        ' backing field keeps the two setters from triggering each other.
        If ParentBO_.TransInfo.GrossProceed = 0 Then Exit Sub
        GrossAllocationPct_ = Format(GrossAllocation / ParentBO_.TransInfo.GrossProceed * 100, "0.00")
    End Sub

    Friend Sub CalcGrossAllocation()
        ' The reverse of CalcGrossAllocationPct, also rounded to two decimals. Example: proceeds
        ' 100000 at 33.33 percent gives 33330.00, so switching back and forth between amount and
        ' percent can drift by a cent or more.
        GrossAllocation_ = Format(ParentBO_.TransInfo.GrossProceed * GrossAllocationPct / 100, "0.00")
    End Sub

    ''' <summary>
    ''' Any edit to the address also marks the parent dirty.
    ''' </summary>
    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged

        DataChanged = True
    End Sub

#End Region

#Region "Add Remove Edit Lock/UnLock Items on the list Object/BO Interface"

    ''' <summary>
    ''' BeginEdit, CancelEdit and EndEdit do nothing. Bound edits apply immediately and CancelEdit
    ''' does not revert them.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
    End Sub

#End Region


#Region "Save/Validate/Delete Seller Record in XML"

    ' UPDATE CLASS CONFIRMATION NUMBER AND ITS STATUS. 
    Private Sub UpdateConfirmationID(ByVal Value As String)
        ConfirmationID_ = Value

        If ConfirmationID_.Trim.Length > 0 Then
            ' Once a confirmation exists, the parent is flagged as submitted. Nothing here resets
            ' the flag for an empty value.
            ParentBO_.Submitted1099 = True
        End If
    End Sub

    ' FILTER TAXID NUMBER BEFORE SAVE/ASSIGN.
    Private Sub SetTaxID(ByVal Value As String)
        ' The filtered value can never exceed TAXID_MAX_LEN, so the truncation below only guards a
        ' change to those limits. Assigning through TaxID marks the parent dirty only when the
        ' value differs.
        Dim strTaxID As String = Value

        ' REMOVE NEEDLESS CHARCTERS BEFORE SAVE.
        strTaxID = GetTaxFormatString(strTaxID)

        ' REMOVE EXTRA CHARACTERS IF ANY.
        If strTaxID.Trim.Length > TAXID_MAX_LEN Then strTaxID = strTaxID.Substring(0, TAXID_MAX_LEN)

        ' SET NEW VALUE.
        TaxID = strTaxID
    End Sub

    ' RETURN ONLY DIGITS AND DASH CHARACTERS.
    Private Function GetTaxFormatString(ByVal Value As String) As String
        Dim Char1 As Integer, Digit1 As Integer
        Dim strArr() As Char = Value.ToCharArray
        Dim strTmp As String = "" : Digit1 = 0 : Char1 = 0

        ' FIND IF CURRENT CHARACTER IS DIGIT, DASH OR OTHER CHARACTER.
        For i As Integer = 0 To strArr.Length - 1
            ' Keeps the first 9 digits and the first TAXID_MAX_DASH_ALLOWED dashes wherever they
            ' appear, and drops everything else. Example: "12-345-6789x" becomes "12-345-6789" and
            ' "1-2-3-456789" becomes "1-2-3456789". The result is at most 11 characters, which
            ' equals TAXID_MAX_LEN.
            If IsNumeric(strArr(i)) And Digit1 < 9 Then strTmp &= strArr(i) : Digit1 += 1
            If strArr(i) = "-" And Char1 < TAXID_MAX_DASH_ALLOWED Then strTmp &= strArr(i) : Char1 += 1
        Next i

        Return strTmp
    End Function

    ' SET REMAINING DATA FROM HUDDATAPROVIDER TO BO CLASS, SUCH AS GROSS ALLOCATION AMOUNT AND IVALID EINS.
    Friend Sub ImportData() Implements I1099sXml.ImportData
        Dim strTmp As String = ""

        With ParentBO_.HUDDATAPROVIDER

            ' FIRST NAME AND LAST NAME ARE DIFFERENT THAN MOST OF TBE DATA IMPORT.
            ' SINCE THOSE INFO ARE DEFIEND HERE, WE NEED TO DEFINE THEM BEFORE BASE CLASS INITIALIZE IT.  
            Name1 = .getNodePropertyValue(ParentBO_.UriPrefix & HUDSellerUri, c_Name1) & ""
            ' Appending "" turns a Nothing result into an empty string, so the setters and later
            ' Trim calls never see Nothing.
            Name2 = .getNodePropertyValue(ParentBO_.UriPrefix & HUDSellerUri, c_Name2) & ""

            ' SET GROSS ALLOCATION IF ANY AVAILABLE. + GROSS ALLOCATION PERCENT.
            strTmp = .getNodePropertyValue(ParentBO_.UriPrefix & HUD100Uri, c_n101) & ""

            If strTmp.Trim.Length > 0 Then
                ' The amount is set and the percent is recalculated from it.
                GrossAllocation_ = Format(CDbl(strTmp), "0.00")
                CalcGrossAllocationPct()
            End If

            ' LOAD SELLER SSN/TAXID.
            SetTaxID(.getNodePropertyValue(ParentBO_.UriPrefix, c_SellerTin) & "")
        End With
    End Sub

    ' RETRIEVE/SET EXISTING SELLER INFO FROM XML FILE.
    Friend Sub LoadExistingData(ByVal arg As Object) Implements I1099sXml.LoadExistingData
        Dim _xmlDOC As Xml.XmlDocument = CType(arg, Xml.XmlDocument)
        ' The first child of the document is taken to be the transferor element. GetNamedItem
        ' returns null for a missing attribute, so every attribute read below must be present or
        ' .Value throws.
        Dim _xmlTransfer As Xml.XmlNode = _xmlDOC.ChildNodes.Item(0)

        ' INSERT NEW CONFIRMATION NUMBER (IF ANY)
        ' AND CHECK TO SEE IF CURRENT SUBMITION IS COMPLETE OR NOT.
        UpdateConfirmationID(_xmlTransfer.Attributes.GetNamedItem(c_confirmationNum).Value & "")

        ' SET TRANSACTION ID (GUID). VERY IMPORTANT! DO NOT REMOVE.
        TransID_ = _xmlTransfer.Attributes.GetNamedItem(c_TransGUID).Value
        ' Assigning through the property marks the parent dirty when the loaded value differs from
        ' the current one. The same applies to every setter used below.
        AccountNumber = _xmlTransfer.Attributes.GetNamedItem(c_account_no).Value

        ' An empty attribute keeps the current value. The field is written directly, so the
        ' percent is not recalculated and the parent is not marked dirty.
        If _xmlTransfer.Attributes.GetNamedItem(c_grossAllocation).Value.Trim.Length > 0 Then
            GrossAllocation_ = CDbl(_xmlTransfer.Attributes.GetNamedItem(c_grossAllocation).Value)
        End If

        If _xmlTransfer.Attributes.GetNamedItem(c_GrossAllocationPct).Value.Trim.Length > 0 Then
            GrossAllocationPct_ = CDbl(_xmlTransfer.Attributes.GetNamedItem(c_GrossAllocationPct).Value)
        End If

        If _xmlTransfer.Attributes.GetNamedItem(c_exchangeOption).Value.Trim.Length > 0 Then
            PropertyExchange = CBool(_xmlTransfer.Attributes.GetNamedItem(c_exchangeOption).Value)
        End If

        If _xmlTransfer.Attributes.GetNamedItem(c_foreignAddrOption).Value.Trim.Length > 0 Then
            ForeignAddress = CBool(_xmlTransfer.Attributes.GetNamedItem(c_foreignAddrOption).Value)
        End If

        ' SETS SELLER SUBMITION TYPE. (MEANING WHICH FORMS (STD/SUB) SHOULD PRINTED).
        _1099sSubmitionType = CInt(_xmlTransfer.Attributes.GetNamedItem(c_submitType).Value)

        ' UPDATE ADDRESS RECORD SET.
        SetTaxID(_xmlTransfer.Attributes.GetNamedItem(c_transferor_id).Value)
        Name1 = _xmlTransfer.Attributes.GetNamedItem(c_Name1).Value
        Name2 = _xmlTransfer.Attributes.GetNamedItem(c_Name2).Value

        Me.Address.StreetAddress = _xmlTransfer.Attributes.GetNamedItem("street").Value
        Me.Address.City = _xmlTransfer.Attributes.GetNamedItem("city").Value
        Me.Address.State = _xmlTransfer.Attributes.GetNamedItem("state").Value
        Me.Address.Zip = _xmlTransfer.Attributes.GetNamedItem("zip").Value
    End Sub

    ' SAVE CONFIRMATION NUMBER FROM WEBSERVICE
    Friend Sub SetConfirmationNumber(ByVal ConfirmationNum As String)
        Dim strName As String = "", strCriteria As String = ""
        '  STORE CONFIRMATION NUMBER.
        UpdateConfirmationID(ConfirmationNum)
        ' Writes the backing field, so the parent is not marked dirty for this change.
        AccountNum_ = ConfirmationNum

        ' RETRIEVE ITS NODE NAME.
        strName = FindChildNodeNameByProperty(ParentList.URI, c_TransGUID, TransID)

        ' INVALID NODE NAME.
        If strName.Trim.Length = 0 Then Throw New Exception("Set Confirmation Failed: Seller record not found.")

        ' CONTINUE . . .
        strCriteria = "name=" & strName

        With ParentBO_.HUDDATAPROVIDER
            ' Both the confirmation number and the account number attributes receive the
            ' confirmation ID, which matches AccountNum_ above. The file is written immediately,
            ' not left for the next save.
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_confirmationNum, ConfirmationID)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_account_no, ConfirmationID)

            ' SAVE CHANGES.
            .writeHUD(ParentBO_.CurrentFileName)
        End With
    End Sub

    ' SAVE BO CLASS DATA TO ITS CONVENTIONAL XML FORMAT.
    Friend Function SaveData(ByRef StopProceed As Boolean) As Integer Implements I1099sXml.SaveData
        Dim strCriteria As String = "", strNodeName As String = ""
        Dim intValue As Integer = Nothing

        ' Always returns 0 and never sets StopProceed. Unlike SetConfirmationNumber, this does not
        ' call writeHUD.
        SaveData = 0

        ' dont save info if seller submitted already successfully (WebServec).
        If ConfirmationID.Trim.Length > 0 Then Exit Function

        With ParentBO_.HUDDATAPROVIDER

            ' ADD ANY USER ADDED SELLERS HERE.
            ' WHEN NODE NAME IS ZERO LENGTH MEANS SELLER RECORD NOT FOUND AND SHOULD SAVE AS NEW RECORD.
            strNodeName = MakeSureNodeExist()
            ' Every write below targets the node whose name attribute equals strNodeName.
            strCriteria = "name=" & strNodeName

            ' THIS IS USER ADDED SELLERS. ADD AN NEW LINE ITEM TO THE END OF SELLERS LIST.
            ' INSERT SELLER GLOBAL UNIQUE IDENTIFIER FROM SESSION
            intValue = .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_TransGUID, TransID)

            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_Name1, Name1)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_Name2, Name2)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, "street", Me.Address.StreetAddress)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, "city", Me.Address.City)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, "state", Me.Address.State)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, "zip", Me.Address.Zip)

            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_account_no, AccountNumber)
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_grossAllocation, Format(GrossAllocation, "0.00"))
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_GrossAllocationPct, Format(GrossAllocationPct, "0.00"))

            If PropertyExchange Then
                .setNodePropertyByCriterion(ParentList.URI, strCriteria, _
                        c_exchangeOption, CInt(Common.YesNoBool.Yes_))
            Else
                .setNodePropertyByCriterion(ParentList.URI, strCriteria, _
                        c_exchangeOption, CInt(Common.YesNoBool.No_))
            End If

            If ForeignAddress Then
                .setNodePropertyByCriterion(ParentList.URI, strCriteria, _
                        c_foreignAddrOption, CInt(Common.YesNoBool.Yes_))
            Else
                .setNodePropertyByCriterion(ParentList.URI, strCriteria, _
                        c_foreignAddrOption, CInt(Common.YesNoBool.No_))
            End If

            ' SET SELLER SUBMITION TYPE.
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_submitType, CStr(_1099sSubmitionType))

            ' SET TAXID.
            .setNodePropertyByCriterion(ParentList.URI, strCriteria, c_transferor_id, TaxID)

        End With
    End Function

    Private Function MakeSureNodeExist() As String
        MakeSureNodeExist = ""

        ' The seller node is found by its stored transferorGuid. A new "transferor" node is
        ' created only when none matches, so repeated saves update one node instead of adding
        ' duplicates.
        MakeSureNodeExist = FindChildNodeNameByProperty(ParentList.URI, c_TransGUID, TransID)

        If MakeSureNodeExist.Trim.Length = 0 Then
            MakeSureNodeExist = ParentBO_.HUDDATAPROVIDER.createNode(TransferorNodeName, ParentList.URI)
        End If
    End Function

    Friend Sub DeleteNode()
        Dim strName As String = "", lngReturn As Integer = 0

        ' THROW ERROR IF CONFIRMATION NUMBER EXISTS FOR SUCH SELLER.
        If ConfirmationID.Trim.Length > 0 Then Throw New Exception("Selected Seller can not be deleted. This Seller information has already been submitted to Harbor Filing.")

        ' do nothing when parent node is not available.
        If ParentBO_.HUDDATAPROVIDER.isNodeExist(ParentBO_.URI) Then

            ' IS FOUND EARLIER OR NOT!
            strName = FindChildNodeNameByProperty(ParentList.URI, c_TransGUID, TransID) : lngReturn = 0

            With ParentBO_.HUDDATAPROVIDER
                ' Removes only the node matched by this seller's GUID. The change is not written
                ' to the file here.
                If strName IsNot Nothing AndAlso strName.Trim.Length > 0 Then
                    lngReturn = .removeChildNode(ParentList.URI, TransferorNodeName, "name=" & strName)
                End If
            End With
        End If
    End Sub

#End Region


#Region "WebServices Methods & Structures"

    Friend Function GetFilledClientData() As WebSvcHUD1099s.ClientData

        Dim tmpClientData As WebSvcHUD1099s.ClientData = Nothing
        Dim tmpAddrData As WebSvcHUD1099s.AddressData = Nothing

        ' INSTANTIATE PRIMARY OBJECTS.
        tmpClientData = New WebSvcHUD1099s.ClientData
        tmpAddrData = New WebSvcHUD1099s.AddressData

        ' ADDRESS OBJECT DATA.
        With tmpAddrData
            .StreetAddress = Me.Address.StreetAddress
            .City = Me.Address.City
            .State = Me.Address.State
            .Zip = Me.Address.Zip
        End With

        ' CLIENT DATA (TRANSACTION INFO).
        With tmpClientData
            .ConfirmationID = ConfirmationID
            .Name1 = Name1
            .Name2 = Name2
            .TaxID = TaxID
            ' The account number and submission type are not part of the submitted data.
            .GrossAllocation = GrossAllocation
            .ForeignAddress = ForeignAddress
            .PropertyExchange = PropertyExchange


            ' EXTRA DATA USED FOR PERCENT ALLOCATION CONDITION.
            .CaseFileNum = ParentBO_.TransInfo.FileNum
            .ClosingDate = ParentBO_.TransInfo.ClosingDate
            .PropDescription = ParentBO_.TransInfo.PropDescription

            ' SELLER PREPAID.
            .SellerPrePaidTaxCredit = ParentBO_.TransInfo.SellerPrePaidTaxCredit

            ' NESTED ADDRESS OBJECT.
            .Address = tmpAddrData
        End With

        ' RETURN OBJECT WITH VALUES.
        Return tmpClientData

    End Function

#End Region


#Region "Private Class Utillity Methods"

    ' FIND AND RETURN NODE NAME BY MATCHES SELECTION PROPERTY/VALUE.
    Private Function FindChildNodeNameByProperty(ByVal ParentUri As String, ByVal PropName As String, ByVal value As String) As String
        Dim tmpDOC As Xml.XmlDocument = Nothing, strNodeString As String = ""

        ' WHEN PARENT NODE IS NOT AVAILABLE EXIT.
        If ParentBO_.HUDDATAPROVIDER.isNodeExist(ParentUri) = 0 Then Return ""

        strNodeString = ParentBO_.HUDDATAPROVIDER.findChildNodeByProperty(ParentUri, PropName, value)
        Dim strReturn As String = ""

        ' WHEN MATCH WAS MADE CONVERT IT TO XML DOC, SO TAKE THE VALUE (NODE NAME).
        If strNodeString IsNot Nothing Then
            tmpDOC = ConvertNodeStringtoXmlDocument(strNodeString)
            ' The matched node's "name" attribute is what the provider's "name=..." criteria
            ' select on.
            strReturn = tmpDOC.ChildNodes.Item(0).Attributes.GetNamedItem(NodeName).Value
        End If

        ' Returns an empty string when no child matches.
        Return strReturn

    End Function

    ' CONVERT A STRING (NODE) TO XML DOCUMENT.
    Private Function ConvertNodeStringtoXmlDocument(ByVal NodeString As String) As Xml.XmlDocument
        Dim _xmlDoc As Xml.XmlDocument = New Xml.XmlDocument
        _xmlDoc.LoadXml(NodeString)

        Return _xmlDoc

    End Function


    ' VALIDATE DATA BEFORE SAVING IT TO XML FORMAT.
    Friend Sub ValidateSavingData(ByRef StopProceed As Boolean) Implements I1099sXml.ValidateSavingData
        ' CRITERIA # 1 DATA LENGTH VALIDATION.

        If Name1.Trim.Length > NAME_MAX_LEN Then Throw New Exception("Seller Name1 can not be more than " & NAME_MAX_LEN & " characters.")
        If Name2.Trim.Length > NAME_MAX_LEN Then Throw New Exception("Seller Name2 can not be more than " & NAME_MAX_LEN & " characters.")
        If Me.Address.StreetAddress.Trim.Length > NAME_MAX_LEN Then Throw New Exception("Seller Address can not be more than " & NAME_MAX_LEN & " characters.")
        ' State must be a two-character code.
        If Me.Address.State.Trim.Length > 2 Then Throw New Exception("Seller State can not be more than " & 2 & " characters.")
        If Me.Address.City.Trim.Length > NAME_MAX_LEN Then Throw New Exception("Seller City can not be more than " & NAME_MAX_LEN & " characters.")

        If Me.Address.Zip.Trim.Length > 0 Then
            ' Only 5 or 9 characters pass, so a dashed ZIP+4 such as "12345-6789" (10 characters)
            ' is rejected. An empty Zip passes this check.
            If Me.Address.Zip.Trim.Length <> 5 AndAlso _
                    Me.Address.Zip.Trim.Length <> 9 Then _
                    Throw New Exception("Seller Zip must be " & 5 & " or " & 9 & " characters.")
        End If

        ' The account number field also holds the confirmation number once one is set.
        If AccountNumber.Trim.Length > ACCT_NUM_MAX_LEN Then Throw New Exception("Seller Account # can not be more than " & ACCT_NUM_MAX_LEN & " characters.")

        ' SSN AND EIN ARE STORED AS A CHARACTER DATA TYPE.
        If TaxID.Trim.Length > 0 Then
            ' within 11 characters.
            If TaxID.Trim.Length < 9 Or TaxID.Trim.Length > TAXID_MAX_LEN Then Throw New Exception("Invalid Seller Tax ID #.")

            ' only digits and maximum dash characters.
            If Common.GetNumberString(TaxID.Trim()).Trim.Length <> 9 Then Throw New Exception("Invalid Seller Tax ID #.")

            ' if it contains more than two or invalid dash.
            If TaxID.Trim = GetTaxFormatString(TaxID.Trim) = False Then Throw New Exception("Invalid Seller Tax ID #.")
        End If
    End Sub

    ' THIS DATA IS USED FOR PRINTING 1099s FORM. WHEN REQUIRED FIELD WAS MISSING SHOW ERROR MESSAGE.
    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        ' PROBLEM LIST.
        Dim strList As String = ""

        ' USED BY ALL 1099s (EXEMPTION & SUBSTITUTION).
        If Name1.Trim.Length = 0 Then strList = setErrorMessage(strList, "Seller Name1 is missing.")
        If TaxID.Trim.Length = 0 Then strList = setErrorMessage(strList, "Seller Tax ID # is missing.")
        ' A zero or negative allocation is reported as missing.
        If GrossAllocation <= 0 Then strList = setErrorMessage(strList, "Gross allocation amount is missing.")

        ' The Exemption form needs only the name, tax ID and allocation checked above.
        Select Case PrintOption
            Case I1099sXml.PrintingForm.Exemption : ' AVAILABLE FIELDS BY NOW.
                ' DO NOTHING MORE.

            Case I1099sXml.PrintingForm.Substitute
                ' SELLER ADDRESS INFORMATION.
                If Me.Address.StreetAddress.Trim.Length = 0 Then strList = setErrorMessage(strList, "Seller Address is missing.")
                ' For a foreign address only the street is required; state, city and zip are not
                ' checked.
                If ForeignAddress = False Then
                    If Me.Address.State.Trim.Length = 0 Then strList = setErrorMessage(strList, "Seller State is missing.")
                    If Me.Address.City.Trim.Length = 0 Then strList = setErrorMessage(strList, "Seller City is missing.")
                    If Me.Address.Zip.Trim.Length = 0 Then strList = setErrorMessage(strList, "Seller Zip is missing.")
                End If
        End Select

        ' THROW AN ERROR WHEN THERE IS A PROBLEM.
        If strList.Trim.Length > 0 Then Throw New Exception(strList)
    End Sub

#End Region

End Class
