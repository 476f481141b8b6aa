' Holds one child-support worksheet: preparer details, free-text notes, case info, the custodial
' and non-custodial parties, their shared group data, the sole and shared calculations, warnings
' and comments. Every setter reports real changes to the shared CaseManager's dirty flag, and the
' manager's LoadingData flag mutes list refreshes and alimony mirroring while data is replaced in
' bulk. Tag-based lookups route a sub-object tag and a field name either to a sub-object's indexer
' or to the plaintiff and defendant records held by the manager. SaveData and ExportIncomeToDFS
' write elements through the manager's XML writer at its current position.
Imports ElbeZa.CIS.Common

Public Class Worksheet
    Implements ComponentModel.IEditableObject
    Implements IWorkSheetsXML


#Region "Variables"

    ''' <summary>
    ''' Tags compared with SubObjName1 in GetFieldData to pick the sub-object that answers a field
    ''' lookup.
    ''' </summary>
    Private Const Cust As String = "c"

    Private Const WS_Sole As String = "so"
    Private Const WS_Share As String = "sh"
    Private Const Comm_WS As String = "comm"
    Private Const Comment As String = "comment"

    ''' <summary>
    ''' Field names understood by GetCommFieldData; any other name there yields Nothing, which
    ''' GetFieldData turns into an exception.
    ''' </summary>
    Private Const NumChildren As String = "NumChildren"
    Private Const PrepBy As String = "PrepBy"
    Private Const PrepTitle As String = "PrepTitle"
    Private Const PrepDate As String = "PrepDate"
    Private Const ws_Plaintiff As String = "chkPlaintiff"
    Private Const ws_Defendant As String = "chkDefendant"
    Private Const NonTaxDesc As String = "NonTaxDesc"
    Private Const TotOverNightsNum As String = "TotOverNight"

    Public Event UserNeedRefresh As EventHandler

    Private WorksheetName_ As String = ""
    Private Notes_ As String = ""
    Private ODDIncome_CP_Notes_ As String = "" 'for case 30986
    Private ODDIncome_NCP_Notes_ As String = "" 'for case 30986
    Private PreparedBy_ As String = ""
    Private Title_ As String = ""
    ''' <summary>
    ''' Nothing on a DateTime is DateTime.MinValue, and that value means "no sign date" to
    ''' SignDateExists and PrepDate.
    ''' </summary>
    Private SignDt_ As DateTime = Nothing
    ''' <summary>
    ''' Written only by the SignDateExists setter; the getter answers from SignDt_ instead of this
    ''' flag.
    ''' </summary>
    Private SignDtExists_ As Boolean = False
    Private WorksheetID_ As String = ""
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever object is assigned,
    ''' including the replacement parties that FlipCP_NCP puts in place.
    ''' </summary>
    Private WithEvents CaseInfo_ As WorkSheetCaseInfo
    Private WithEvents Custodial_ As MainParty
    Private WithEvents NonCustodial_ As MainParty
    Private WithEvents CustNonCustGrp_ As GrpParty
    Private WithEvents Sole_ As Sole
    Private WithEvents Share_ As Share
    Private WithEvents WarningBO_ As WarningData
    Private WithEvents Comments_ As CommentsAndRebuttal

    ''' <summary>
    ''' Set once by the constructor; used for default naming and for the list refresh after a
    ''' rename.
    ''' </summary>
    Private ChildSupWorksheets_ As ChildSupportWorksheets
    Private Manager_ As CaseManager

    Public ParentList As WorksheetsList

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Builds every sub-object up front with this worksheet as owner, so none of the read-only
    ''' properties below returns Nothing.
    ''' </summary>
    Friend Sub New(ByVal ID As String, _
                   ByVal ChildSupWorksheets As ChildSupportWorksheets, _
                   ByVal Manager As CaseManager)
        WorksheetID_ = ID
        ChildSupWorksheets_ = ChildSupWorksheets
        Manager_ = Manager
        ' The default name counts existing worksheets: with 2 already in the list the new one is
        ' "Worksheet 3"; with no list yet it is "Worksheet 1".
        If ChildSupWorksheets_.WorksheetsList Is Nothing Then
            WorksheetName_ = "Worksheet 1"
        Else
            WorksheetName_ = "Worksheet " & (ChildSupWorksheets_.WorksheetsList.Count + 1)
        End If
        CaseInfo_ = New WorkSheetCaseInfo(Manager, Me)
        Custodial_ = New Custodial(Manager, Me)
        ' Default overnights give all 365 nights to the custodial party and none to the
        ' non-custodial party.
        Custodial_.NumOfOverNights.Amount = 365
        NonCustodial_ = New NonCustodial(Manager, Me)
        NonCustodial_.NumOfOverNights.Amount = 0
        CustNonCustGrp_ = New GrpParty(Manager_, Me)
        Sole_ = New Sole(Manager, Me)
        Share_ = New Share(Manager, Me)
        WarningBO_ = New WarningData(Manager, Me)
        Comments_ = New CommentsAndRebuttal(Manager, Me)
    End Sub

#End Region

#Region "Local Properties"

    ''' <summary>
    ''' Routes dirty marking to the case manager; with no manager the change is simply not recorded.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ IsNot Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property

#End Region


#Region "Properties"

    Public Property WorksheetID() As String
        Get
            Return WorksheetID_
        End Get
        Friend Set(ByVal Value As String)
            WorksheetID_ = Value
        End Set
    End Property

    Public Property WorksheetName() As String
        Get
            Return WorksheetName_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks dirty and asks the worksheet list to refresh; during
            ' loading the refresh is skipped so bulk loads do not redraw per field.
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
            ' Comparing first keeps reassignment of the same text, as ImportData does, from
            ' marking the case dirty.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Public Property ODDIncome_CP_Notes() As String
        Get
            Return ODDIncome_CP_Notes_
        End Get
        Set(ByVal Value As String)
            If ODDIncome_CP_Notes_ <> Value Then
                MarkDirty = True
                ODDIncome_CP_Notes_ = Value
            End If
        End Set
    End Property

    Public Property ODDIncome_NCP_Notes() As String
        Get
            Return ODDIncome_NCP_Notes_
        End Get
        Set(ByVal Value As String)
            If ODDIncome_NCP_Notes_ <> Value Then
                MarkDirty = True
                ODDIncome_NCP_Notes_ = Value
            End If
        End Set
    End Property

    Public Property PreparedBy() As String
        Get
            Return PreparedBy_
        End Get
        Set(ByVal Value As String)
            If PreparedBy_ <> Value Then
                PreparedBy_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Title_
        End Get
        Set(ByVal Value As String)
            If Title_ <> Value Then
                Title_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

    Public Property SignDate() As String
        Get
            ' The date is exposed as a culture-dependent short date string; an unset date returns
            ' MinValue's short form rather than an empty string.
            Return SignDt_.ToShortDateString()
        End Get
        Set(ByVal Value As String)
            ' Comparison is at day precision, so a value differing only in time of day is not a
            ' change; CDate parses with the current culture and throws on text it cannot read.
            If SignDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ' Round-tripping through the short date string drops the time part before storing.
                SignDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property SignDateExists() As Boolean
        Get
            ' Existence is inferred from the stored date: any date other than MinValue counts,
            ' whatever the flag holds.
            Return (SignDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If SignDtExists_ <> Value Then
                MarkDirty = True
                SignDtExists_ = Value
            End If
            ' Turning existence off also resets the date to MinValue, so the getter above then
            ' reports False.
            If Not SignDtExists_ Then
                SignDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public ReadOnly Property IsODDTrue() As Boolean
        Get
            ' True when either party's ODD-adjusted obligation is non-zero; it is False only when
            ' both are exactly 0.
            Dim tmpODD As Boolean = (NonCustodial.ChildSupportObligationAmountWithODD = 0 _
                 And Custodial.ChildSupportObligationAmountWithODD = 0)
            Return Not (tmpODD)
        End Get
    End Property

    'FB: 1746 - The following property will determine if we're going to use the sole worksheet.
    ' It's possible we might move to shared worksheet and the user makes some changes. Then the
    ' user clicks finished to save. At this point, the worksheet becomes this.

    ' This property had to be recreated for the do to wash work correctly:
    ' (Non_Cust_Total_DOTOvernights * 100 / Total_DOTOvernights) >= us_shared_minimum_overnights
    Public ReadOnly Property CanUseSharedWorkSheet() As Boolean
        Get
            ' Trace: non-custodial at 20% overnights sets tResult True and the property returns
            ' False; at 30% with an income test of 40000 below a threshold of 50000 it is also
            ' False; at 30% with the test at or above the threshold, or either value DBNull, it
            ' returns True.
            Dim tResult As Boolean = False
            tResult = NonCustodial.OverNightsPercentage < 28 '28%
            If tResult = False Then
                With Me.Share
                    ' The income comparison runs only when both values are present, since either
                    ' may hold DBNull.
                    If Not (.PPRHouseHoldIncomeTest Is DBNull.Value) And Not (.PPRHouseHoldIncomeThreshold Is DBNull.Value) Then
                        If .PPRHouseHoldIncomeTest < .PPRHouseHoldIncomeThreshold Then
                            tResult = True
                        End If
                    End If
                End With
            End If
            Return Not (tResult)
        End Get
    End Property

    'FB: 1746 - Make sure that the support amount is coming from the correct worksheet
    Public ReadOnly Property ChildSupportOrder() As Integer
        Get
            Dim tResult As Integer = 0
            ' Picks which calculation supplies the order amount from CanUseSharedWorkSheet: True
            ' reads the shared calculation, False the sole one.
            If CanUseSharedWorkSheet = True Then
                tResult = Me.Share.ChildSupportOrder
            Else
                tResult = Me.Sole.ChildSupportOrder
            End If
            Return (tResult)
        End Get
    End Property

    Public ReadOnly Property CaseInfo() As WorkSheetCaseInfo
        Get
            Return CaseInfo_
        End Get
    End Property

    Public ReadOnly Property Custodial() As MainParty
        Get
            Return Custodial_
        End Get
    End Property

    Public ReadOnly Property NonCustodial() As MainParty
        Get
            Return NonCustodial_
        End Get
    End Property

    Public ReadOnly Property CustNonCustGrp() As GrpParty
        Get
            Return CustNonCustGrp_
        End Get
    End Property

    Public ReadOnly Property Sole() As Sole
        Get
            Return Sole_
        End Get
    End Property

    Public ReadOnly Property Share() As Share
        Get
            Return Share_
        End Get
    End Property

    Public ReadOnly Property WarningBO() As WarningData
        Get
            Return WarningBO_
        End Get
    End Property

    Public ReadOnly Property Comments() As CommentsAndRebuttal
        Get
            Return Comments_
        End Get
    End Property

#End Region

#Region "Public Method"

    'EV - 64863 - the flip button functionality is used only when see see the data for the worksheets created by
    ' the probono and the 63636 wizard. in these worksheets the children amount assigend to the CP/ NCP are
    ' set by default, so the flip functionality switches the children from custodial to non custodial. this means
    'that the new custodial will see the children assigned by default to the older non - custodial.
    Public Sub FlipCP_NCP()
        Try
            ' LoadingData is raised while the parties are rebuilt so change handlers, including
            ' the alimony mirroring below, do not react to the intermediate copies.
            Manager_.LoadingData = True


            Dim CloneCustodial As MainParty
            Dim CloneNonCustodial As MainParty


            'MIP -cloned worksheet
            CloneCustodial = New Custodial(Manager_, Me)
            CloneNonCustodial = New NonCustodial(Manager_, Me)


            'Data filppping from worksheet which needs to be iterated
            CloneCustodial.ImportData(NonCustodial_)
            CloneNonCustodial.ImportData(Custodial_)


            'setting our original woroksheet
            Custodial_ = CloneCustodial
            NonCustodial_ = CloneNonCustodial
            Manager_.LoadingData = False

            Dim cp As CustodialParentIs = CType(CaseInfo.CustodialParentIs, CustodialParentIs)

            'The flip button holds the children only.
            'We dont want the case info to flip when this button is hit.
            'We want to mantain it so when we group and the NCP is at fault we do not
            'dont lose the information regarding Grouped attorney 
            If cp = CustodialParentIs.Defendant Then

                CaseInfo.CustodialParentIs = CustodialParentIs.Plaintiff
            Else
                CaseInfo.CustodialParentIs = CustodialParentIs.Defendant
            End If
            ' Withholding is recalculated for both parties with the grouped child count, since
            ' each party now holds the other's income data.
            Custodial.RecalculateWitholding(CType(CustNonCustGrp.NumOfChildren.GetAmount, Integer))
            NonCustodial.RecalculateWitholding(CType(CustNonCustGrp.NumOfChildren.GetAmount, Integer))
        Catch ex As Exception
            ' Rethrowing keeps the original exception and stack while the Finally block still
            ' resets LoadingData.
            Throw
        Finally
            Manager_.LoadingData = False
        End Try

        ' Raised only when the flip completes; an exception leaves the method before the refresh.
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub


    Public Sub CopyCurrentWorkSheetData(ByVal CurWorkSheetBO As Worksheet)
        ImportData(CurWorkSheetBO)
    End Sub

    Public Sub ImportIncomeFromCIS()

        ' Copies only the salary lines from the manager's income section; which side becomes
        ' custodial depends on whether the plaintiff or the defendant prepared it, and any other
        ' preparer value leaves both salaries unchanged.
        If Me.Manager_ IsNot Nothing Then
            'If Preparer is plaintiff (1)
            If Manager_.GroupAttorney.Preparer_C_Is = PlaintiffIsType.ThePlaintiff Then
                Me.Custodial.TaxableIncome.FicaIncome.Salaries.Amount = Me.Manager_.PartC.PartC2.Income.Yours.Amount
                Me.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount = Me.Manager_.PartC.PartC2.Income.Spouse.Amount
            End If

            'If Preparer is defendant (2)

            If Manager_.GroupAttorney.Preparer_C_Is = PlaintiffIsType.TheDefendant Then
                Me.Custodial.TaxableIncome.FicaIncome.Salaries.Amount = Me.Manager_.PartC.PartC2.Income.Spouse.Amount
                Me.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount = Me.Manager_.PartC.PartC2.Income.Yours.Amount
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' No edit buffering is done: setters apply and mark dirty at once, so CancelEdit restores
    ''' nothing and EndEdit commits nothing extra.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
    End Sub

    Friend Sub SaveData() Implements IWorkSheetsXML.SaveData
        ' Writes one worksheet element whose attributes hold the header fields, then nests each
        ' sub-object's data in this fixed order before closing it.
        With Manager_.TextWriter
            .WriteStartElement("worksheet")
            .WriteAttributeString("name", WorksheetName)
            .WriteAttributeString("worksheet_id", WorksheetID)
            .WriteAttributeString("notes", Notes)
            .WriteAttributeString("oddincome_cp_notes", ODDIncome_CP_Notes_)
            .WriteAttributeString("oddincome_ncp_notes", ODDIncome_NCP_Notes)
            .WriteAttributeString("preparedBy", PreparedBy)
            .WriteAttributeString("title", Title)
            ' The date attribute is the short date string, so an unset date is written as
            ' MinValue's short form.
            .WriteAttributeString("date", SignDate)
            CaseInfo.SaveData()
            Custodial.Save("custodial")
            NonCustodial.Save("non_custodial")
            CustNonCustGrp_.SaveData("group_data")
            Sole.SaveData()
            Share.SaveData()
            Comments.SaveData()
            .WriteEndElement()
        End With
    End Sub

    Private Function GetMainPartyBO(ByVal PartyType As String) As CaseInfoParty
        ' Maps a text tag to the enum by matching enum member names exactly, so "cp" works but
        ' "CP" or any unknown tag returns Nothing.
        Dim PartyBO As CaseInfoParty = Nothing
        Select Case PartyType
            Case PartyAs.tp.ToString
                PartyBO = GetMainPartyBO(PartyAs.tp)
            Case PartyAs.op.ToString
                PartyBO = GetMainPartyBO(PartyAs.op)
            Case PartyAs.cp.ToString
                PartyBO = GetMainPartyBO(PartyAs.cp)
            Case PartyAs.ncp.ToString
                PartyBO = GetMainPartyBO(PartyAs.ncp)
            Case PartyAs.pl.ToString
                PartyBO = GetMainPartyBO(PartyAs.pl)
            Case PartyAs.de.ToString
                PartyBO = GetMainPartyBO(PartyAs.de)
            Case PartyAs.mo.ToString
                PartyBO = GetMainPartyBO(PartyAs.mo)
            Case PartyAs.fa.ToString
                PartyBO = GetMainPartyBO(PartyAs.fa)
        End Select
        Return PartyBO
    End Function

    Private Function GetMainPartyBO(ByVal PartyType As PartyAs) As CaseInfoParty
        Dim PartyBO As CaseInfoParty = Nothing
        Select Case PartyType
            ' tp and op follow whom the attorney represents: for plaintiff or petitioner tp is the
            ' plaintiff record and op the defendant; for any other value the roles are reversed.
            Case PartyAs.tp
                'plaintiff/ deftenadt / mom and dad
                If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Petitioner Then
                    PartyBO = Manager_.PlaintiffInfoBO
                Else
                    PartyBO = Manager_.DefendantInfoBO
                End If
            Case PartyAs.op
                'plaintiff/ deftenadt / mom and dad
                If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Petitioner Then
                    PartyBO = Manager_.DefendantInfoBO
                Else
                    PartyBO = Manager_.PlaintiffInfoBO
                End If
            ' cp and ncp follow the worksheet's CustodialParentIs choice, which FlipCP_NCP
            ' toggles.
            Case PartyAs.cp
                If CaseInfo.CustodialParentIs = CustodialParentIs.Plaintiff Then
                    PartyBO = Manager_.PlaintiffInfoBO
                Else
                    PartyBO = Manager_.DefendantInfoBO
                End If
            Case PartyAs.ncp
                If CaseInfo.CustodialParentIs = CustodialParentIs.Plaintiff Then
                    PartyBO = Manager_.DefendantInfoBO
                Else
                    PartyBO = Manager_.PlaintiffInfoBO
                End If
            Case PartyAs.pl
                PartyBO = Manager_.PlaintiffInfoBO
            Case PartyAs.de
                PartyBO = Manager_.DefendantInfoBO
            ' Mother resolves to the plaintiff record only when PlaintiffIs is TheDefendant, and
            ' father to the plaintiff record only when it is ThePlaintiff; otherwise each resolves
            ' to the defendant record.
            Case PartyAs.mo
                If Manager_.GroupAttorney.PlaintiffIs = PlaintiffIsType.TheDefendant Then
                    PartyBO = Manager_.PlaintiffInfoBO
                Else
                    PartyBO = Manager_.DefendantInfoBO
                End If
            Case PartyAs.fa
                If Manager_.GroupAttorney.PlaintiffIs = PlaintiffIsType.ThePlaintiff Then
                    PartyBO = Manager_.PlaintiffInfoBO
                Else
                    PartyBO = Manager_.DefendantInfoBO
                End If
        End Select

        Return PartyBO
    End Function

    Private Function GetPartyBO(ByVal PartyType As PartyAs) As Party
        ' Reads the parties of the manager's default worksheet, not this one; tags other than cp
        ' and ncp return Nothing.
        Dim PartyBO As Party = Nothing
        Select Case PartyType
            Case PartyAs.ncp
                PartyBO = Manager_.DefaultWorkSheet.NonCustodial
            Case PartyAs.cp
                PartyBO = Manager_.DefaultWorkSheet.Custodial
        End Select
        Return PartyBO
    End Function

    Default Friend ReadOnly Property GetPartyData(ByVal SubObjName1 As String, _
                                                  ByVal SubObjName2 As String, _
                                                  ByVal FieldName As String) As String
        Get
            'SubObjName1: Tags: tp (true plaintiff), op (other party), cp (custodial), ncp (non-custodial)
            ' pl (plaintiff), de (defendant), mo (mother), fa (father)
            'SubObjName2: Tags: attorney, paralegal
            Dim Result As String = Nothing
            Dim SubObj As Party = Nothing
            Dim FlatSubObj As CaseInfoParty = Nothing
            ' Only the listed contact and identity field names are answered; every other name
            ' leaves Result as Nothing and ends in the exception below.
            Select Case FieldName
                Case "Name", "Name1", "Name2", "address1", "address2", "city", "state", "zip", "phone", "fax", "cellphone", "email", "VAddress", _
                                 "HAddress", "County", "ssn", "dob", "VBirthAddress", "HBirthAddress", "BirthState", "Locality"
                    'flat screen
                    FlatSubObj = GetMainPartyBO(SubObjName1)
                    Result = ""
                    ' An unresolved party tag gives an empty string instead of an exception.
                    If Not (FlatSubObj Is Nothing) Then

                        Result = FlatSubObj(SubObjName2, FieldName)

                    End If
            End Select
            ' Also throws when the party's own indexer returns Nothing for the requested pair.
            If Result Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            Else
                Return Result
            End If
        End Get
    End Property

    Private Sub ImportData(ByVal CurWorkSheetBO As Worksheet)
        ' Copies through the property setters, so each differing value marks the case dirty; the
        ' name and ID of this worksheet are kept.
        With CurWorkSheetBO
            Notes = .Notes
            ODDIncome_CP_Notes = .ODDIncome_CP_Notes
            ODDIncome_NCP_Notes = .ODDIncome_NCP_Notes
            PreparedBy = .PreparedBy
            Title = .Title
            ' The date travels as text and is parsed again by the SignDate setter, so both
            ' worksheets must share the same culture for the copy to succeed.
            SignDate = .SignDate
            CaseInfo.ImportData(.CaseInfo)
            Custodial.ImportData(.Custodial)
            NonCustodial.ImportData(.NonCustodial)
            CustNonCustGrp_.ImportData(.CustNonCustGrp)
            Sole.ImportData(.Sole)
            Share.ImportData(.Share)
            Comments.ImportData(.Comments)
        End With
    End Sub

    Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, _
                                          ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            ' Routes by tag to a sub-object's indexer or to one of the note fields; any tag not
            ' listed falls through to the non-custodial party.
            Select Case SubObjName1
                Case Comm_WS
                    Result = GetCommFieldData(FieldName)
                Case Comment
                    Result = Comments(FieldName)
                Case WS_Sole
                    Result = Sole(FieldName)
                Case WS_Share
                    Result = Share(FieldName)
                Case Cust
                    Result = Custodial(FieldName)
                Case "CaseInfoNotes"
                    ' Non-blank notes get a heading and CRLF: notes "  late payment " become "CIS
                    ' WORKSHEET – Case Info", a line break, then "late payment"; whitespace-only
                    ' notes give "".
                    If CaseInfo.Notes.Trim.Length > 0 Then
                        Result = "CIS WORKSHEET – Case Info" & Chr(13) & Chr(10) & CaseInfo.Notes.Trim
                    Else
                        Result = ""
                    End If

                Case "IncomeNotes"
                    If Notes.Trim.Length > 0 Then
                        Result = "CIS WORKSHEET – Income" & Chr(13) & Chr(10) & Notes.Trim
                    Else
                        Result = ""
                    End If

                Case "ODD_CPNotes"
                    If ODDIncome_CP_Notes.Trim.Length > 0 Then
                        Result = "CIS WORKSHEET – CP ODD" & Chr(13) & Chr(10) & ODDIncome_CP_Notes.Trim
                    Else
                        Result = ""
                    End If

                Case "ODD_NCPNotes"
                    If ODDIncome_NCP_Notes.Trim.Length > 0 Then
                        Result = "CIS WORKSHEET – NCP ODD" & Chr(13) & Chr(10) & ODDIncome_NCP_Notes.Trim
                    Else
                        Result = ""
                    End If

                ' Because unknown tags land here, a mistyped tag is reported only if the
                ' non-custodial indexer returns Nothing for the field.
                Case Else
                    'FB:1746- In order to be backwards compatible, default to non cust property
                    Result = NonCustodial(FieldName)
            End Select
            ' Nothing from any branch, including an unknown comm field name, is reported as an
            ' invalid field tag.
            If Result Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            Else
                Return Result
            End If
        End Get
    End Property

    Private ReadOnly Property GetCommFieldData(ByVal FieldName As String) As String
        Get
            ' Answers common worksheet fields, mostly as text from their save form; unknown names
            ' return Nothing.
            Dim Result As String = Nothing
            With Manager_
                Select Case FieldName
                    Case NumChildren : Result = CustNonCustGrp.NumOfChildren.GetSaveAmount
                    Case NonTaxDesc : Result = CustNonCustGrp.NonIncomeDescription
                    Case TotOverNightsNum : Result = (Me.CaseInfo.NumOfOverNights_Total.GetSaveAmount)
                    Case PrepBy : Result = PreparedBy
                    Case PrepTitle : Result = Title
                    ' The date is given only when one exists, so an unset date prints as ""
                    ' instead of MinValue's short form.
                    Case PrepDate : If SignDateExists Then Result = SignDate Else Result = ""
                    Case ws_Plaintiff
                        Dim cp As CustodialParentIs = CType(CaseInfo.CustodialParentIs, CustodialParentIs)
                        ' The Boolean is converted implicitly to the string "True" or "False" for
                        ' the checkbox fields.
                        Result = (cp = CustodialParentIs.Plaintiff)
                    Case ws_Defendant
                        Dim cp As CustodialParentIs = CType(CaseInfo.CustodialParentIs, CustodialParentIs)
                        Result = (cp = CustodialParentIs.Defendant)
                End Select
            End With
            Return Result
        End Get
    End Property

#Region "Private Events"

    ''' <summary>
    ''' Runs when the group raises RecalcWitholding; only the custodial party's withholding is
    ''' recomputed here, using the grouped child count.
    ''' </summary>
    Private Sub CustNonCustGrp__RecalcWitholding() Handles CustNonCustGrp_.RecalcWitholding
        Custodial.RecalculateWitholding(CType(CustNonCustGrp.NumOfChildren.GetAmount, Integer))
    End Sub

#End Region
#Region "Income to DFS Exports"


    Public Sub ExportIncomeToDFS()
        ' Wraps the FICA, state and federal items in one TaxItems element, in that order.
        With Manager_.TextWriter
            .WriteStartElement("TaxItems")
            WriteFicaItems()
            WriteStateItems()
            WriteFedItems()
            .WriteEndElement()
        End With
    End Sub

    Private Sub WriteTaxItem(ByVal id As Integer, ByVal Desc As String, ByVal CP As String, ByVal NCP As String)
        ' Element names carry the numeric id, so id 6 is written as an element named "item6" with
        ' an id attribute of "6".
        Dim modID As String = "item" & id
        With Manager_.TextWriter
            ' An item is skipped when both sides are blank or whitespace; one side filled is
            ' enough to write both values.
            If CP.Trim.Length > 0 Or NCP.Trim.Length > 0 Then
                .WriteStartElement(modID)
                .WriteAttributeString("id", id.ToString)
                .WriteAttributeString("description", Desc)
                .WriteAttributeString("CP", CP)
                .WriteAttributeString("NCP", NCP)
                .WriteEndElement()
            End If
        End With
    End Sub

    Private Sub WriteFicaItems()
        WriteTaxItem(1, "", Custodial.TaxableIncome.FicaIncome.Salaries.GetSaveAmount, NonCustodial.TaxableIncome.FicaIncome.Salaries.GetSaveAmount)
        WriteTaxItem(2, "", Custodial.TaxableIncome.FicaIncome.Business.GetSaveAmount, NonCustodial.TaxableIncome.FicaIncome.Business.GetSaveAmount)
        WriteTaxItem(3, "", Custodial.TaxableIncome.FicaIncome.Bonuses.GetSaveAmount, NonCustodial.TaxableIncome.FicaIncome.Bonuses.GetSaveAmount)
        WriteTaxItem(4, "", Custodial.TaxableIncome.FicaIncome.Overtime.GetSaveAmount, NonCustodial.TaxableIncome.FicaIncome.Overtime.GetSaveAmount)
        WriteTaxItem(5, "", Custodial.TaxableIncome.FicaIncome.ImputedIncome.GetSaveAmount, NonCustodial.TaxableIncome.FicaIncome.ImputedIncome.GetSaveAmount)
    End Sub

    Private Sub WriteStateItems()
        WriteTaxItem(6, "", Me.Custodial.TaxableIncome.StateIncome.GainsFromProperty.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.GainsFromProperty.GetSaveAmount)                         'strGainsFromPropRslt

        WriteTaxItem(7, "", Me.Custodial.TaxableIncome.StateIncome.Interests.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.Interests.GetSaveAmount)                                      'strInterestsRslt

        WriteTaxItem(9, "", Me.Custodial.TaxableIncome.StateIncome.Rents.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.Rents.GetSaveAmount)                                            'strRentsRslt

        WriteTaxItem(11, "", Me.Custodial.TaxableIncome.StateIncome.Annuities.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.Annuities.GetSaveAmount)                                      'strAnnuitiesRslt

        WriteTaxItem(12, "", Me.Custodial.TaxableIncome.StateIncome.LifeInsurance.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.LifeInsurance.GetSaveAmount)                                   'strLifeInsuranceRlst

        WriteTaxItem(13, "", Me.Custodial.TaxableIncome.StateIncome.RetirementPlan.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.RetirementPlan.GetSaveAmount)                                'strRetirementPlanRslt

        WriteTaxItem(14, "", Me.Custodial.TaxableIncome.StateIncome.PersonalInjury.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.PersonalInjury.GetSaveAmount)                                 'strPersonalInjuryRslt

        WriteTaxItem(15, "", Me.Custodial.TaxableIncome.StateIncome.InterestInDecedentsTrust.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.InterestInDecedentsTrust.GetSaveAmount)             'strDecedentsTrustRslt

        WriteTaxItem(16, "", Me.Custodial.TaxableIncome.StateIncome.DisabilityGrants.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.DisabilityGrants.GetSaveAmount)                               'strDisabilityGrantsRslt

        WriteTaxItem(17, "", Me.Custodial.TaxableIncome.StateIncome.ProfitSharingPlans.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.ProfitSharingPlans.GetSaveAmount)                            'strProfitSharingPlansRslt

        WriteTaxItem(18, "", Me.Custodial.TaxableIncome.StateIncome.GamblingWinnings.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.GamblingWinnings.GetSaveAmount)                                'strGamblingWinningsRslt

        ' Item 8 is emitted after item 18, so document order does not follow id order.
        WriteTaxItem(8, "", Me.Custodial.TaxableIncome.StateIncome.TradeCapitalAssets.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.TradeCapitalAssets.GetSaveAmount)                           'strTradeCapitalAssetsRslt

        WriteTaxItem(19, "", Me.Custodial.TaxableIncome.StateIncome.TaxCredits.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.TaxCredits.GetSaveAmount)                                              'strTaxCreditsRslt

        WriteTaxItem(20, "", Me.Custodial.TaxableIncome.StateIncome.UnreportedCashPayments.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.UnreportedCashPayments.GetSaveAmount)                    'strUnreportedCashPaymentsRslt

        WriteTaxItem(21, "", Me.Custodial.TaxableIncome.StateIncome.InKindBenefits.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.InKindBenefits.GetSaveAmount)                                      'strInKindBenefitsRslt

        ' Ids are not contiguous: this method writes 6 to 21 without 10, then 42, and the federal
        ' items continue at 22.
        WriteTaxItem(42, "", Me.Custodial.TaxableIncome.StateIncome.AllOtherTaxableIncome.GetSaveAmount, Me.NonCustodial.TaxableIncome.StateIncome.AllOtherTaxableIncome.GetSaveAmount)
    End Sub

    Private Sub WriteFedItems()
        WriteTaxItem(22, "", Me.Custodial.TaxableIncome.FedIncome.SocialSecRetirement.GetSaveAmount, Me.NonCustodial.TaxableIncome.FedIncome.SocialSecRetirement.GetSaveAmount)                             'strSocialSecRetirementRslt

        WriteTaxItem(23, "", Me.Custodial.TaxableIncome.FedIncome.SocialSecDisability.GetSaveAmount, Me.NonCustodial.TaxableIncome.FedIncome.SocialSecDisability.GetSaveAmount)                               'strSocialSecDisabilityRslt

        WriteTaxItem(24, "", Me.Custodial.TaxableIncome.FedIncome.RailroadBenefits.GetSaveAmount, Me.NonCustodial.TaxableIncome.FedIncome.RailroadBenefits.GetSaveAmount)                                        'strRailroadBenefitsRslt

        WriteTaxItem(26, "", Me.Custodial.TaxableIncome.FedIncome.WorkersComp.GetSaveAmount, Me.NonCustodial.TaxableIncome.FedIncome.WorkersComp.GetSaveAmount)                                                  'strWorkersCompRslt

        WriteTaxItem(27, "", Me.Custodial.TaxableIncome.FedIncome.UnEmploymentComp.GetSaveAmount, Me.NonCustodial.TaxableIncome.FedIncome.UnEmploymentComp.GetSaveAmount)                                      'strUnEmploymentCompRslt

        WriteTaxItem(43, "", Me.Custodial.TaxableIncome.FedIncome.AllOtherNonTaxableIncome.GetSaveAmount, Me.NonCustodial.TaxableIncome.FedIncome.AllOtherNonTaxableIncome.GetSaveAmount)                        'strAllOtherNonTaxableIncomeRslt
    End Sub


#End Region

#Region "Alimony Events"

    ''' <summary>
    ''' Mirrors alimony between the parties: what one pays is copied into what the other receives,
    ''' only when that target is still DBNull, so a value the user entered is never overwritten.
    ''' </summary>
    Private Sub OnCustAlimonyPaidChanged() Handles Custodial_.AlimonyPaidChanged
        If Manager_.LoadingData = False Then
            ' If setting the counterpart raises its own change event, the reverse handler finds
            ' this side already filled and stops, so the mirroring does not loop.
            If NonCustodial.AlimonyRecd.Amount Is DBNull.Value Then
                NonCustodial.AlimonyRecd.Amount = Custodial_.GrossTaxableAdjustment.AlimonyPaid.Amount
            End If
        End If
    End Sub

    Private Sub OnNonCustAlimonyPaidChanged() Handles NonCustodial_.AlimonyPaidChanged
        If Manager_.LoadingData = False Then
            If Custodial.AlimonyRecd.Amount Is DBNull.Value Then
                Custodial.AlimonyRecd.Amount = NonCustodial_.GrossTaxableAdjustment.AlimonyPaid.Amount
            End If
        End If
    End Sub

    ''' <summary>
    ''' The received-to-paid direction follows the same rule: the paying side is filled only while
    ''' empty and never during loading.
    ''' </summary>
    Private Sub OnCustAlimonyRecdChanged() Handles Custodial_.AlimonyRecdChanged
        If Manager_.LoadingData = False Then
            If NonCustodial.GrossTaxableAdjustment.AlimonyPaid.Amount Is DBNull.Value Then
                NonCustodial.GrossTaxableAdjustment.AlimonyPaid.Amount = Custodial_.AlimonyRecd.Amount
            End If
        End If
    End Sub

    Private Sub OnNonCustAlimonyRecdChanged() Handles NonCustodial_.AlimonyRecdChanged
        If Manager_.LoadingData = False Then
            If Custodial.GrossTaxableAdjustment.AlimonyPaid.Amount Is DBNull.Value Then
                Custodial.GrossTaxableAdjustment.AlimonyPaid.Amount = NonCustodial_.AlimonyRecd.Amount
            End If
        End If
    End Sub

#End Region

#Region " Private enums "
    ''' <summary>
    ''' Role tags for party lookup; the string overload of GetMainPartyBO matches these member names
    ''' exactly.
    ''' </summary>
    Friend Enum PartyAs
        tp 'true plaintiff
        op 'other party
        cp 'custodial
        ncp 'non-custodial
        pl 'plaintiff
        de 'defendant
        mo 'mother
        fa 'father
    End Enum
#End Region
End Class
