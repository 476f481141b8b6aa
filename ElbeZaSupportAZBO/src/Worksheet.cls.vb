' Represents one child support worksheet: its name, notes, comments, sign date and manual-check
' flag, plus the Husband, Wife, BasicInfo, WSCommon and WarningData parts it creates, each given
' the manager and this worksheet. It handles those parts' events to recompute the custodial parent
' and the noncustodial overnights, rebuild warnings and flag support order changes on the default
' worksheet. Setters report changes through the manager's dirty flag. SaveData writes this
' worksheet, then each part, to the manager's XML writer. GetPartyData turns role tags into
' case-level party objects for field lookups.
Imports System.ComponentModel
Imports Microsoft.VisualBasic


Public Class Worksheet
    Implements IEditableObject
    Implements IWorkSheetsXML

    Friend Event DefaultWSSupportOrderChanged()

    Private Const NumChildren As String = "NumChildren"
    ''' <summary>
    ''' Label placed before the notes text in GetFieldData's "wsMainNotes" result.
    ''' </summary>
    Private Const MainNotesLblValue As String = "Main Worksheet"
    ' Main Work Sheet Page - Information
    Private WorksheetID_ As String = ""
    Private WorksheetName_ As String = ""
    Private Notes_ As String = ""
    Private Comments_ As String = ""
    Private PreparedBy_ As String = ""
    Private Title_ As String = ""
    Private SignDt_ As Date = Nothing
    ''' <summary>
    ''' Only the SignDateExists setter writes this; the getter works from SignDt_ instead.
    ''' </summary>
    Private SignDtExists_ As Boolean = False
    Private ManualCheckOn_ As Boolean = False

    Private WithEvents HusbandBO_ As Husband
    Private WithEvents WifeBO_ As Wife

    Private WithEvents BasicInfoBO_ As WorkSheetBasicInfo
    Private WithEvents WSCommonBO_ As WSCommon
    Private WithEvents WarningBO_ As WarningData
    Private CustParent_ As Party = Nothing
    Private NonCustParent_ As Party = Nothing

    ''' <summary>
    ''' Collection this worksheet belongs to; it supplies the default name and receives the refresh
    ''' request on rename.
    ''' </summary>
    Private ChildSupWorksheets_ As ChildSupportWorksheets

    Private Manager_ As CaseManager
    Public ParentList As WorksheetsList

    ''' <summary>
    ''' Member names are the role tags matched as strings by GetMainPartyBO(String), e.g. "obgr"
    ''' from PartyAs.obgr.ToString.
    ''' </summary>
    Friend Enum PartyAs As Integer
        tp = 0
        op = 1
        cp = 2
        ncp = 3
        pl = 4
        de = 5
        mo = 6
        fa = 7
        obgr = 8
        obge = 9
    End Enum

    ''' <summary>
    ''' The default name counts existing worksheets: with two in the list the new one is "Worksheet
    ''' 3", and with no list yet it is "Worksheet 1".
    ''' </summary>
    Friend Sub New(ByVal ID As String, _
                   ByVal ChildSupWorksheets As ChildSupportWorksheets, _
                   ByVal Manager As CaseManager)
        WorksheetID_ = ID
        ChildSupWorksheets_ = ChildSupWorksheets
        Manager_ = Manager
        If ChildSupWorksheets_.WorksheetsList Is Nothing Then
            WorksheetName_ = "Worksheet 1"
        Else
            WorksheetName_ = "Worksheet " & (ChildSupWorksheets_.WorksheetsList.Count + 1)
        End If

        ' BasicInfo is created before the parents because the overnight-change handlers call
        ' BasicInfoBO_.CustodialParent; WSCommon comes after them, which is why the Wife handler
        ' checks it for Nothing.
        BasicInfoBO_ = New WorkSheetBasicInfo(Manager, Me)
        HusbandBO_ = New Husband(Manager, Me)
        ' new Worksheet has this initial value, this intial value will be changed when NumOfOverNights is set another value
        HusbandBO_.NumOfOverNights = 0
        ' new Worksheet has this initial value, this intial value will be changed when perc... is set another value
        HusbandBO_.PerShareOfIncome = 0
        WifeBO_ = New Wife(Manager, Me)
        ' new Worksheet has this initial value, this intial value will be changed when NumOfOverNights is set another value
        WifeBO_.NumOfOverNights = 365
        ' new Worksheet has this initial value, this intial value will be changed when perc... is set another value
        WifeBO_.PerShareOfIncome = 100
        WSCommonBO_ = New WSCommon(Manager, Me)
        WarningBO_ = New WarningData(Manager, Me)
    End Sub
    ''' <summary>
    ''' Forwards the flag to the case manager and does nothing when no manager was supplied.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ Is Nothing = False Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property


    Friend Property CustParent() As Party
        Get
            Return CustParent_
        End Get
        Set(ByVal Value As Party)
            CustParent_ = Value
        End Set
    End Property

    Friend Property NonCustParent() As Party
        Get
            Return NonCustParent_
        End Get
        Set(ByVal Value As Party)
            NonCustParent_ = Value
        End Set
    End Property
    Public Property WorksheetID() As String
        Get
            Return WorksheetID_
        End Get
        Friend Set(ByVal Value As String)
            ' Created On Add Case
            WorksheetID_ = Value
        End Set
    End Property

    Public Property WorksheetName() As String
        Get
            Return WorksheetName_
        End Get
        Set(ByVal Value As String)
            ' The rename asks the worksheet collection to refresh the user's view only outside
            ' data loading, so loading a saved case sends no refresh per worksheet.
            If WorksheetName_ <> Value Then
                WorksheetName_ = Value
                MarkDirty = True
                If Manager_.LoadingData = False Then
                    ChildSupWorksheets_.CallUserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks the case dirty; assigning the same text leaves it clean.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return Comments_
        End Get
        Set(ByVal Value As String)
            If Comments_ <> Value Then
                MarkDirty = True
                Comments_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unset date is Date.MinValue, so the getter then returns that date's short-date text
    ''' rather than an empty string.
    ''' </summary>
    Public Property SignDate() As String
        Get
            Return SignDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' The value is compared and stored as short-date text, so only the day counts: a
            ' different time on the same day changes nothing, and a new value is stored without
            ' its time. CDate throws an InvalidCastException on text that isn't a date.
            If SignDt_.ToShortDateString = CDate(Value).ToShortDateString = False Then
                MarkDirty = True
                SignDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property SignDateExists() As Boolean
        Get
            ' Derived from SignDt_ alone: True whenever the stored date isn't Date.MinValue.
            Return (SignDt_.ToShortDateString = Date.MinValue.ToShortDateString = False)
        End Get
        Set(ByVal Value As Boolean)
            If SignDtExists_ <> Value Then
                MarkDirty = True
                SignDtExists_ = Value
            End If
            ' Clearing the flag resets the date to Date.MinValue, so the getter turns False;
            ' setting it True leaves the date alone, so the getter stays False until a real
            ' SignDate is assigned.
            If SignDtExists_ = False Then
                SignDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property ManualCheckOn() As Boolean
        Get
            Return ManualCheckOn_
        End Get
        Set(ByVal Value As Boolean)
            If ManualCheckOn_ <> Value Then
                ManualCheckOn_ = Value
                ' Turning manual check off recomputes the reserve test amount and then the support
                ' to be ordered from WSCommon's current data; turning it on leaves those values as
                ' they are.
                If ManualCheckOn_ = False Then
                    WSCommon.CalcReserveTestAmt()
                    WSCommon.CalSupportToBeOrderd()
                End If
                MarkDirty = True
            End If
        End Set
    End Property

    Public ReadOnly Property BasicInfo() As WorkSheetBasicInfo
        Get
            Return BasicInfoBO_
        End Get
    End Property
    Public ReadOnly Property Husband() As Husband
        Get
            Return HusbandBO_
        End Get
    End Property
    Public ReadOnly Property Wife() As Wife
        Get
            Return WifeBO_
        End Get
    End Property
    Public ReadOnly Property WSCommon() As WSCommon
        Get
            Return WSCommonBO_
        End Get
    End Property
    Public ReadOnly Property WarningBO() As WarningData
        Get
            Return WarningBO_
        End Get
    End Property
    ''' <summary>
    ''' Half the combined adjusted gross income, rounded down: 5001 gives 2500.5 and returns 2500.
    ''' </summary>
    Private ReadOnly Property ExtraChildCostForParentingAdj() As Integer
        Get
            Dim ExtraChildCost = WSCommon.CombindAdjGrossIncome / 2
            Return CInt(Math.Floor(ExtraChildCost))
        End Get
    End Property
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit

    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit

    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit

    End Sub

    ''' <summary>
    ''' For each parent, the DataProvider looks up the other-children support from that parent's
    ''' count of children from other relationships and gross income, and the result is stored on
    ''' that parent.
    ''' </summary>
    Friend Sub CalcOtherChildSupport()
        HusbandBO_.OtherChildrenSupportAmount = Manager_.DataProvider.GetBasicAndOtherChildSupportAmount(CInt(HusbandBO_.OtherRelationChildren.GetAmount), HusbandBO_.GrossIncome)
        WifeBO_.OtherChildrenSupportAmount = Manager_.DataProvider.GetBasicAndOtherChildSupportAmount(CInt(WifeBO_.OtherRelationChildren.GetAmount), WifeBO_.GrossIncome)
    End Sub

    ''' <summary>
    ''' A change in either parent's overnights can change who is custodial, so BasicInfo recomputes
    ''' it.
    ''' </summary>
    Private Sub Husband__OnNumberOfOverNightsChanged() _
                            Handles HusbandBO_.OnNumberOfOverNightsChanged
        BasicInfoBO_.CustodialParent()
    End Sub
    Private Sub Wife__OnNumberOfOverNightsChanged() _
                            Handles WifeBO_.OnNumberOfOverNightsChanged
        BasicInfoBO_.CustodialParent()
        ' Only the Wife's change pushes the noncustodial overnights into WSCommon; the Nothing
        ' check covers construction, where Wife exists before WSCommon.
        If WSCommonBO_ IsNot Nothing Then
            WSCommonBO_.SetNCPOvernight()
        End If
    End Sub
    ''' <summary>
    ''' Any of the four parts can request this; it rebuilds the warning rows in place.
    ''' </summary>
    Private Sub WarningReferesh() _
            Handles HusbandBO_.RefereshWorksheetWarning, WifeBO_.RefereshWorksheetWarning, BasicInfoBO_.RefereshWorksheetWarning, WSCommonBO_.RefereshWorksheetWarning
        WarningBO_.LoadData()
    End Sub
    Private Sub BasicInfoBO__DefaultWSChanged(ByVal Value As Boolean) _
                            Handles BasicInfoBO_.DefaultWSChanged
        Manager_.DefaultWSSupportOrderChanged = Value
    End Sub

    Private Sub OnSupportOrderChanged() Handles HusbandBO_.OnSupportOrderChanged, WifeBO_.OnSupportOrderChanged
        ' Only the default worksheet reports support order changes, and this handler only ever
        ' sets the manager's flag to True.
        If BasicInfoBO_.IsDefault Then
            Manager_.DefaultWSSupportOrderChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Goes through the property setters, so dirty marking and the ManualCheckOn recalculation run
    ''' as if the user had entered the values; name, ID and sign date are not copied.
    ''' </summary>
    Private Sub ImportData(ByVal CurWorkSheetBO As Worksheet)
        With CurWorkSheetBO
            Notes = .Notes
            Comments = .Comments
            ManualCheckOn = .ManualCheckOn
            BasicInfoBO_.ImportData(.BasicInfo)
            Husband.ImportData(.Husband)
            Wife.ImportData(.Wife)
            Me.WSCommon.ImportData(.WSCommon)
        End With
    End Sub

    Friend Sub SaveData()
        ' Attributes must be written before the parts write child elements, because an XML writer
        ' rejects attributes once element content has started; anything the parts write to this
        ' writer lands inside this element until WriteEndElement.
        With Manager_.TextWriter
            .WriteStartElement("worksheet")
            .WriteAttributeString("name", WorksheetName)
            .WriteAttributeString("worksheet_id", WorksheetID)
            .WriteAttributeString("Comments", Comments)
            .WriteAttributeString("Notes", Notes)
            ' CStr of a Boolean gives "True" or "False".
            .WriteAttributeString("ManualCheckOn", CStr(ManualCheckOn))
            BasicInfo.SaveData()
            WSCommon.SaveData()
            Husband.Save("husband")
            Wife.Save("wife")
            .WriteEndElement()
        End With
    End Sub
    Private Sub IWorkSheetsXML_SaveData() Implements IWorkSheetsXML.SaveData
        SaveData()
    End Sub

    ''' <summary>
    ''' Only "wsMainNotes" is recognised: notes of " abc " give "Main Worksheet", a CRLF and "abc";
    ''' blank notes give ""; any other name returns Nothing.
    ''' </summary>
    Default Friend Overloads ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim strReturn As String = Nothing
            Select Case FieldName
                Case "wsMainNotes"
                    If Notes.Trim.Length > 0 Then
                        strReturn = MainNotesLblValue & ControlChars.CrLf & Notes.Trim
                    Else
                        strReturn = ""
                    End If
            End Select
            Return strReturn
        End Get
    End Property

    Public Sub CopyCurrentWorkSheetData(ByVal CurWorkSheetBO As Worksheet)
        ImportData(CurWorkSheetBO)
    End Sub

    ''' <summary>
    ''' Turns a role tag string into a call to the PartyAs overload; a tag matching no member name
    ''' returns Nothing.
    ''' </summary>
    Private Function GetMainPartyBO(ByVal PartyType As String) As MainParty
        Dim MainPartyBO As MainParty = Nothing
        Select Case PartyType
            Case PartyAs.tp.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.tp)
            Case PartyAs.op.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.op)
            Case PartyAs.cp.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.cp)
            Case PartyAs.ncp.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.ncp)
            Case PartyAs.pl.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.pl)
            Case PartyAs.de.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.de)
            Case PartyAs.mo.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.mo)
            Case PartyAs.fa.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.fa)
            Case PartyAs.obgr.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.obgr)
            Case PartyAs.obge.ToString
                MainPartyBO = GetMainPartyBO(PartyAs.obge)
        End Select
        Return MainPartyBO
    End Function

    ''' <summary>
    ''' Resolves a role to the case-level Wife or Husband info from the manager's general info and
    ''' support order; any code combination not matched below returns Nothing.
    ''' </summary>
    Private Function GetMainPartyBO(ByVal PartyType As PartyAs) As MainParty
        Dim MainPartyBO As MainParty = Nothing
        Select Case PartyType
            Case PartyAs.tp
                ' tp and op mirror each other: with AttorneyFor 1 or 3 and PetitionerIs 2, tp is
                ' the Wife info and op the Husband info. AttorneyFor 2 swaps them, and other
                ' AttorneyFor or PetitionerIs values leave Nothing.
                If Manager_.GeneralInfoBO.AttorneyFor = 1 Or Manager_.GeneralInfoBO.AttorneyFor = 3 Then
                    If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                        MainPartyBO = Manager_.WifeInfoBO
                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                        MainPartyBO = Manager_.HusbandInfoBO
                    End If
                ElseIf Manager_.GeneralInfoBO.AttorneyFor = 2 Then
                    If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                        MainPartyBO = Manager_.HusbandInfoBO
                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                        MainPartyBO = Manager_.WifeInfoBO
                    End If
                End If
            Case PartyAs.op
                If Manager_.GeneralInfoBO.AttorneyFor = 1 Or Manager_.GeneralInfoBO.AttorneyFor = 3 Then
                    If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                        MainPartyBO = Manager_.HusbandInfoBO
                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                        MainPartyBO = Manager_.WifeInfoBO
                    End If
                ElseIf Manager_.GeneralInfoBO.AttorneyFor = 2 Then
                    If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                        MainPartyBO = Manager_.WifeInfoBO
                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                        MainPartyBO = Manager_.HusbandInfoBO
                    End If
                End If
            Case PartyAs.cp
                ' Under equal parenting no parent is custodial or noncustodial, so cp and ncp
                ' return Nothing.
                If Not BasicInfo.ISEqualParenting Then
                    If BasicInfo.CustodialParentIs = Common.CustodialParent.Wife Then
                        MainPartyBO = Manager_.WifeInfoBO
                    Else
                        MainPartyBO = Manager_.HusbandInfoBO
                    End If
                End If
            Case PartyAs.ncp
                If Not BasicInfo.ISEqualParenting Then
                    If BasicInfo.CustodialParentIs = Common.CustodialParent.Wife Then
                        MainPartyBO = Manager_.HusbandInfoBO
                    Else
                        MainPartyBO = Manager_.WifeInfoBO
                    End If
                End If
            Case PartyAs.pl
                ' pl and de resolve to opposite parties whenever PetitionerIs is 1 or 2.
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    MainPartyBO = Manager_.WifeInfoBO
                ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                    MainPartyBO = Manager_.HusbandInfoBO
                End If
            Case PartyAs.de
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    MainPartyBO = Manager_.HusbandInfoBO
                ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                    MainPartyBO = Manager_.WifeInfoBO
                End If
            Case PartyAs.mo
                ' mo and fa map to fixed parties regardless of any setting.
                MainPartyBO = Manager_.WifeInfoBO
            Case PartyAs.fa
                MainPartyBO = Manager_.HusbandInfoBO
            Case PartyAs.obgr
                ' ObligorIs 1 resolves obgr to the Husband info and obge to the Wife info, 2 swaps
                ' them, and any other value gives Nothing.
                If Manager_.SupportOrderBO.ObligorIs = 1 Then
                    MainPartyBO = Manager_.HusbandInfoBO
                ElseIf Manager_.SupportOrderBO.ObligorIs = 2 Then
                    MainPartyBO = Manager_.WifeInfoBO
                End If
            Case PartyAs.obge
                If Manager_.SupportOrderBO.ObligorIs = 1 Then
                    MainPartyBO = Manager_.WifeInfoBO
                ElseIf Manager_.SupportOrderBO.ObligorIs = 2 Then
                    MainPartyBO = Manager_.HusbandInfoBO
                End If
        End Select
        Return MainPartyBO
    End Function

    ''' <summary>
    ''' Returns Party objects from the manager's default worksheet, not this one, chosen by this
    ''' worksheet's custodial parent; only the "pl" and "de" tags are handled, and others give
    ''' Nothing.
    ''' </summary>
    Private Function GetPartyBO(ByVal PartyType As String) As Party
        Dim PartyBO As Party = Nothing
        Select Case PartyType
            Case PartyAs.pl.ToString
                ' When CustodialParentIs is Wife or Husband, pl resolves to that custodial parent
                ' and de to the other, whatever PetitionerIs is. PetitionerIs decides only for any
                ' other CustodialParentIs value: 2 gives pl the Husband and 1 gives it the Wife.
                ' Other PetitionerIs values give Nothing.
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    If BasicInfo.CustodialParentIs = Common.CustodialParent.Wife Then
                        PartyBO = Manager_.DefaultWorkSheet.Wife
                    Else
                        PartyBO = Manager_.DefaultWorkSheet.Husband
                    End If
                ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                    If BasicInfo.CustodialParentIs = Common.CustodialParent.Husband Then
                        PartyBO = Manager_.DefaultWorkSheet.Husband
                    Else
                        PartyBO = Manager_.DefaultWorkSheet.Wife
                    End If
                End If
            Case PartyAs.de.ToString
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    If BasicInfo.CustodialParentIs = Common.CustodialParent.Wife Then
                        PartyBO = Manager_.DefaultWorkSheet.Husband
                    Else
                        PartyBO = Manager_.DefaultWorkSheet.Wife
                    End If
                ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                    If BasicInfo.CustodialParentIs = Common.CustodialParent.Husband Then
                        PartyBO = Manager_.DefaultWorkSheet.Wife
                    Else
                        PartyBO = Manager_.DefaultWorkSheet.Husband
                    End If
                End If
        End Select
        Return PartyBO
    End Function

    ''' <summary>
    ''' For the listed field names, the role tag in SubObjName1 picks the party, and its default
    ''' property reads the field with SubObjName2. A role resolving to Nothing yields "", e.g. "cp"
    ''' under equal parenting. An unlisted field name, or a lookup returning Nothing, throws.
    ''' </summary>
    Friend ReadOnly Property GetPartyData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim strReturn As String = Nothing
            Dim MainPartyBO As MainParty = Nothing
            Select Case FieldName
                Case "Name", "Name1", "Name2", "address1", "address2", "city", "state", "zip", "phone", "fax", "email", _
                     "VAddress", "HAddress", "County", "ssn", "dob", "VBirthAddress", "HBirthAddress", "BirthState"
                    MainPartyBO = GetMainPartyBO(SubObjName1)
                    strReturn = ""
                    If MainPartyBO IsNot Nothing Then
                        strReturn = MainPartyBO(SubObjName2, FieldName)
                    End If
            End Select
            If strReturn Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return strReturn
        End Get
    End Property
End Class
