' Holds four case sections that each keep a reference to the shared CaseManager, flag the case as
' changed only when a value actually differs, and answer tag lookups through a default indexed
' property that returns display text or throws for an unknown tag. PartE derives net worth and
' defendant/plaintiff distribution splits from its asset and liability collections, recomputing
' cached figures whenever either collection raises OnTotalsChanged. AdditionalInfo, CaseInfo and
' ConfidentialLitigantSheet write themselves through the manager's shared XML writer, each opening
' an element, writing its attributes, letting child sections write nested content, then closing
' it. Lookups pass the tag names down so child sections can resolve their own fields.
Option Strict On
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CIS.Config
Imports System.Xml
Imports System.Data.SqlClient
Imports System.IO

#Region " Partner Class - E "
''' <summary>
''' Combines the asset and liability collections into totals and distribution figures; most values
''' are read live from the collections on every call, while the CIS total and net worth are cached
''' and refreshed only by CalculateNetWorth.
''' </summary>
Public Class PartE
#Region " Ctor "

    ''' <summary>
    ''' Assigning the collections to the WithEvents fields attaches CalculateNetWorth to their
    ''' OnTotalsChanged events from this point on.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
        Assets_ = New Asset(Manager_)
        Liabilities_ = New Liability(Manager_)
    End Sub
#End Region

#Region " Fields "

    ''' <summary>
    ''' Cached result of CalculateNetWorth; stays 0 until a collection total changes or
    ''' IncludeAssetExempt is toggled.
    ''' </summary>
    Dim NetWorthDistribution_ As Int64 = 0
    Dim IncludeAssetExempt_ As Boolean = False

    Private Manager_ As CaseManager = Nothing

    Private TotalAssetsValue_ As Int64 = 0
    Private TotalLiabilitiesValue_ As Int64 = 0

    Private AssetsNotes_ As String = ""
    Private LiabilitiesNotes_ As String = ""

    Private AssetsDistributionCISTotal_ As Int64 = 0
    Private AssetsNoDistributionTotal_ As Int64 = 0

#End Region

#Region " Properites "

    Private WithEvents Assets_ As Asset
    Private WithEvents Liabilities_ As Liability

    Public Event OnTotalsChanged As EventHandler

    ''' <summary>
    ''' Forwards to the owning manager, so any edit in this section flags the whole case as changed;
    ''' setters call it only when the new value differs.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property


    Public ReadOnly Property NetWorthDistribution() As Int64
        Get
            Return NetWorthDistribution_
        End Get
    End Property


    ''' <summary>
    ''' Toggling this recalculates net worth at once, so NetWorthDistribution reflects the new
    ''' choice without waiting for a collection event.
    ''' </summary>
    Public Property IncludeAssetExempt() As Boolean
        Get
            Return IncludeAssetExempt_
        End Get
        Set(ByVal Value As Boolean)
            If IncludeAssetExempt_ <> Value Then
                MarkDirty = True
                IncludeAssetExempt_ = Value
                CalculateNetWorth(Nothing, Nothing)
            End If
        End Set
    End Property


    ' Parent Class Properties

    Public ReadOnly Property Assets() As Asset
        Get
            Return Assets_
        End Get
    End Property

    Public ReadOnly Property Liabilities() As Liability
        Get
            Return Liabilities_
        End Get
    End Property


    ' Calculated Fields

    Public ReadOnly Property TotalAssetsValue() As Int64
        Get
            Return Assets.TotalCurrentValue
        End Get
    End Property

    Public ReadOnly Property TotalLiabilitiesValue() As Int64
        Get
            Return Liabilities.TotalOwedValue
        End Get
    End Property

    Public ReadOnly Property AssetsDistributionTotal() As Int64
        Get
            Return Assets.TotalSubToDisValue
        End Get
    End Property

    ''' <summary>
    ''' Cached copy from the last CalculateNetWorth run, unlike AssetsDistributionTotal, which asks
    ''' the collection each time.
    ''' </summary>
    Public ReadOnly Property AssetsDistributionCISTotal() As Int64
        Get
            Return AssetsDistributionCISTotal_
        End Get
    End Property

    Public ReadOnly Property LiabilitiesDistributionTotal() As Int64
        Get
            Return Liabilities.TotalSubToDisValue
        End Get
    End Property

    ''' <summary>
    ''' Assets subject to distribution minus liabilities subject to distribution, e.g. 200,000 -
    ''' 50,000 = 150,000; the plaintiff amounts below are this total minus the defendant's share.
    ''' </summary>
    Public ReadOnly Property NetDistributionTotal() As Int64
        Get
            Return (Me.AssetsDistributionTotal - Me.LiabilitiesDistributionTotal)
        End Get
    End Property

    Public ReadOnly Property NetEquitableDistributionAmttoDefendant() As Int64
        Get
            Return (Me.Assets.EquitableDistributionAmttoDefendant - Me.Liabilities.EquitableDistributionAmttoDefendant)
        End Get
    End Property

    Public ReadOnly Property NetEquitableDistributionAmttoPlaintiff() As Int64
        Get
            ' Because this is the net total minus the defendant's amount, e.g. 150,000 - 60,000 =
            ' 90,000, the two equitable shares always sum to NetDistributionTotal.
            Return (Me.NetDistributionTotal - Me.NetEquitableDistributionAmttoDefendant)
        End Get
    End Property

    Public ReadOnly Property NetEquitableDistributionPertoDefendant() As Double
        Get
            ' With a zero net total the division is skipped; Nothing converts to 0.0 for a Double,
            ' so the defendant shows 0 and the plaintiff 100.
            If Me.NetDistributionTotal = 0 Then Return Nothing
            ' The / operator yields a Double even for Int64 operands, e.g. 60,000 / 150,000 * 100
            ' = 40.0, then rounded to two decimals.
            Return Math.Round(Me.NetEquitableDistributionAmttoDefendant / Me.NetDistributionTotal * 100, 2)
        End Get
    End Property


    Public ReadOnly Property NetEquitableDistributionPertoPlaintiff() As Double
        Get
            ' Taken from the rounded defendant percentage, so the pair always adds to 100, e.g.
            ' 100 - 40 = 60.
            Return (100.0# - Me.NetEquitableDistributionPertoDefendant)
        End Get
    End Property

    Public ReadOnly Property NetEffectuationgDistributionAmttoDefendant() As Int64
        Get
            Return (Me.Assets.EffDisAmttoDefendant - Me.Liabilities.EffDisAmttoDefendant)
        End Get
    End Property

    Public ReadOnly Property NetEffectuationDistributionAmttoPlaintiff() As Int64
        Get
            Return (Me.NetDistributionTotal - Me.NetEffectuationgDistributionAmttoDefendant)
        End Get
    End Property

    Public ReadOnly Property NetEffectuationDistributionPertoDefendant() As Double
        Get
            ' Same zero guard and rounding as the equitable percentage, applied to the
            ' effectuation amount.
            If Me.NetDistributionTotal = 0 Then Return Nothing
            Return Math.Round(Me.NetEffectuationgDistributionAmttoDefendant / Me.NetDistributionTotal * 100, 2)
        End Get
    End Property


    Public ReadOnly Property NetEffectuationDistributionPertoPlaintiff() As Double
        Get
            Return (100.0# - Me.NetEffectuationDistributionPertoDefendant)
        End Get
    End Property


    Public ReadOnly Property AssetsNoDistributionTotal() As Int64
        Get
            Return Assets.TotalExemptValue
        End Get
    End Property


    Public Property AssetsNotes() As String
        Get
            Return AssetsNotes_
        End Get
        Set(ByVal Value As String)
            ' VB's <> treats Nothing and an empty string as equal, so assigning Nothing over empty
            ' notes leaves the case clean.
            If AssetsNotes_ <> Value Then
                MarkDirty = True
                AssetsNotes_ = Value
            End If
        End Set
    End Property


    Public Property LiabilitiesNotes() As String
        Get
            Return LiabilitiesNotes_
        End Get
        Set(ByVal Value As String)
            If LiabilitiesNotes_ <> Value Then
                MarkDirty = True
                LiabilitiesNotes_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Runs when either collection raises OnTotalsChanged and when IncludeAssetExempt changes.
    ''' Example: current 500,000, exempt 100,000 and owed 150,000 give a CIS total of 400,000, and
    ''' net worth of 350,000 with exempt assets included or 250,000 without.
    ''' </summary>
    Private Sub CalculateNetWorth(ByVal sender As Object, ByVal e As EventArgs) Handles Assets_.OnTotalsChanged, Liabilities_.OnTotalsChanged
        AssetsDistributionCISTotal_ = Assets.TotalCurrentValue - Assets.TotalExemptValue

        If IncludeAssetExempt Then
            NetWorthDistribution_ = Assets.TotalCurrentValue - Liabilities_.TotalOwedValue
        Else
            NetWorthDistribution_ = AssetsDistributionCISTotal_ - Liabilities_.TotalOwedValue
        End If
        ' Raised only after both caches are updated, so listeners read the new
        ' NetWorthDistribution and AssetsDistributionCISTotal.
        RaiseEvent OnTotalsChanged(Nothing, Nothing)
    End Sub
#End Region

#Region " Get Field Value "
    ''' <summary>
    ''' An empty SubObjName1 selects the summary figures, while "Assets" or "Liabilities" selects
    ''' that section's notes. Every match returns directly, so falling through means the pair was
    ''' not recognized and an exception is thrown.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing

            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "TotalAssets"
                            ' The pattern has a positive section and a negative section with
                            ' literal characters, so 1234567 shows as $1,234,567 and -1500 as
                            ' ($-1,500).
                            Return Format(TotalAssetsValue, "$#,##0;($-#,##0)")

                        Case "TotalSubjectToDistribution"
                            Return Format(AssetsDistributionTotal, "$#,##0;($-#,##0)")

                        Case "TotalCISSubjectToDistribution"
                            Return Format(AssetsDistributionCISTotal, "$#,##0;($-#,##0)")

                        Case "TotalLiabilitiesSubjectToDistribution"
                            Return Format(LiabilitiesDistributionTotal, "$#,##0;($-#,##0)")

                        Case "NetDistributionTotal"
                            Return Format(NetDistributionTotal, "$#,##0;($-#,##0)")

                        Case "TotalNotSubjectToDistribution"
                            Return Format(AssetsNoDistributionTotal, "$#,##0;($-#,##0)")

                        Case "NetWorthDistribution"
                            Return Format(NetWorthDistribution, "$#,##0;($-#,##0)")

                        Case "TotalLiabilities"
                            Return Format(TotalLiabilitiesValue, "$#,##0;($-#,##0)")

                        Case "NetEquDisAmttoDE", _
                        "NetEquDisAmttoPL", _
                        "NetEquDisPertoDE", _
                        "NetEquDisPertoPL", _
                        "NetEffDisAmttoDE", _
                        "NetEffDisAmttoPL", _
                        "NetEffDisPertoDE", _
                        "NetEffDisPertoPL", _
                        "Sur_Short_DE", _
                        "Sur_Short_PE", _
                        "Monthly_DebtPmt_DE", _
                        "Monthly_DebtPmt_PE", _
                        "SurShort_DE", _
                        "SurShort_PE"
                            ' Every tag in this group runs these update calls on both collections,
                            ' in this order, before reading any net figure; the plain totals above
                            ' skip them.
                            Assets.UpdateEquitableDistribution()
                            Liabilities.UpdateEquitableDistribution()
                            Assets.UpdateEffectuationDistribution()
                            Liabilities.UpdateEffectuationDistribution()
                            Liabilities.UpdateDebtMonthlyPmt()

                            Select Case FieldName
                                Case "NetEquDisAmttoDE"
                                    Return Format(NetEquitableDistributionAmttoDefendant, "$#,##0;($-#,##0)")

                                Case "NetEquDisAmttoPL"
                                    Return Format(NetEquitableDistributionAmttoPlaintiff, "$#,##0;($-#,##0)")

                                Case "NetEquDisPertoDE"
                                    ' Percent tags append % to the Double's default text, e.g. 40
                                    ' becomes 40% and 33.33 becomes 33.33%.
                                    Return NetEquitableDistributionPertoDefendant & "%"

                                Case "NetEquDisPertoPL"
                                    Return NetEquitableDistributionPertoPlaintiff & "%"

                                Case "NetEffDisAmttoDE"
                                    Return Format(NetEffectuationgDistributionAmttoDefendant, "$#,##0;($-#,##0)")

                                Case "NetEffDisAmttoPL"
                                    Return Format(NetEffectuationDistributionAmttoPlaintiff, "$#,##0;($-#,##0)")

                                Case "NetEffDisPertoDE"
                                    Return NetEffectuationDistributionPertoDefendant & "%"

                                Case "NetEffDisPertoPL"
                                    Return NetEffectuationDistributionPertoPlaintiff & "%"

                                Case "Sur_Short_DE"
                                    ' Effectuation minus equitable for the defendant, e.g. 65,000
                                    ' - 60,000 gives $5,000.
                                    Return Format(Me.NetEffectuationgDistributionAmttoDefendant - Me.NetEquitableDistributionAmttoDefendant, "$#,##0;($-#,##0)")

                                Case "Sur_Short_PE"
                                    ' Both plaintiff amounts are NetDistributionTotal minus the
                                    ' defendant's, so this difference is always the negative of
                                    ' the defendant's, e.g. -5,000 shown as ($-5,000).
                                    Return Format(Me.NetEffectuationDistributionAmttoPlaintiff - Me.NetEquitableDistributionAmttoPlaintiff, "$#,##0;($-#,##0)")

                                Case "SurShort_DE"
                                    ' A zero difference counts as Surplus, so when the two methods
                                    ' agree both parties show Surplus; otherwise exactly one side
                                    ' shows Shortfall.
                                    Return If((Me.NetEffectuationgDistributionAmttoDefendant - Me.NetEquitableDistributionAmttoDefendant) >= 0, "Surplus", "Shortfall")

                                Case "SurShort_PE"
                                    Return If((Me.NetEffectuationDistributionAmttoPlaintiff - Me.NetEquitableDistributionAmttoPlaintiff) >= 0, "Surplus", "Shortfall")

                                Case "Monthly_DebtPmt_DE"
                                    ' These payment figures are read after UpdateDebtMonthlyPmt
                                    ' has run above.
                                    Return Format(Liabilities_.DebtMonthlyPmtDefendant, "$#,##0;($-#,##0)")

                                Case "Monthly_DebtPmt_PE"
                                    Return Format(Liabilities_.DebtMonthlyPmtPlaintiff, "$#,##0;($-#,##0)")
                            End Select
                    End Select

                Case "Assets"
                    Select Case FieldName
                        Case "Notes_Label"
                            ' Blank or whitespace-only notes give an empty string rather than a
                            ' heading with nothing after it.
                            If AssetsNotes.Trim.Length > 0 Then
                                Return "CIS: Assets : " & AssetsNotes.Trim
                            Else
                                Return ""
                            End If

                        Case "Notes"
                            Return AssetsNotes.Trim
                    End Select

                Case "Liabilities"
                    Select Case FieldName
                        Case "Notes_Label"
                            If LiabilitiesNotes.Trim.Length > 0 Then
                                Return "CIS: Liabilities : " & LiabilitiesNotes.Trim
                            Else
                                Return ""
                            End If

                        Case "Notes"
                            Return LiabilitiesNotes.Trim
                    End Select
            End Select

            If FieldValue Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return FieldValue
        End Get
    End Property
#End Region
End Class

#End Region

#Region " Partner Class - F "
''' <summary>
''' Owns the employment, dependant health and driving sections plus free-text notes, and routes
''' saves and tag lookups to them.
''' </summary>
Public Class AdditionalInfo

#Region " Pseudo Events "
    Public Event UserNeedRefresh()
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Each child section is given this same manager, which ties it to the same case.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        EmploymentInfo_ = New EmploymentInfo(Manager_)
        DependantHealthInfo_ = New DependantHealthInfo(Manager_)

        DrivingInfo_ = New DrivingInfo(Manager_)
    End Sub

#End Region

#Region " Fields "

    Private Manager_ As CaseManager

    Private Notes_ As String = ""
    Private EmploymentInfo_ As EmploymentInfo
    Private DependantHealthInfo_ As DependantHealthInfo
    Private DrivingInfo_ As DrivingInfo

#End Region

#Region " Property Methods "

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Child Classes "

    Public ReadOnly Property DrivingInfo() As DrivingInfo
        Get
            Return DrivingInfo_
        End Get
    End Property

    Public ReadOnly Property DependantHealthInfo() As DependantHealthInfo
        Get
            Return DependantHealthInfo_
        End Get
    End Property

    Public ReadOnly Property EmploymentInfo() As EmploymentInfo
        Get
            Return EmploymentInfo_
        End Get
    End Property

#End Region

#Region " Save() - Saves to XML File "

    ''' <summary>
    ''' The notes attribute must come before any child content, because an XmlWriter rejects
    ''' WriteAttributeString once nested elements have started. The child saves run between start
    ''' and end, so anything they write through the shared writer nests inside additional_info.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("additional_info")

            .WriteAttributeString("notes", Notes)
            EmploymentInfo.Save()
            DependantHealthInfo.Save()
            DrivingInfo.Save()

            .WriteEndElement()
        End With

    End Sub

#End Region

#Region " Get Field Value "
    ''' <summary>
    ''' SubObjName1 picks the child section, which receives all three names unchanged and resolves
    ''' the rest itself; an empty SubObjName1 covers this class's own notes.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing

            Select Case SubObjName1
                Case "EmpInfo"
                    FieldValue = EmploymentInfo(SubObjName1, SubObjName2, FieldName)

                Case "DepInfo"
                    FieldValue = DependantHealthInfo(SubObjName1, SubObjName2, FieldName)

                Case "DrivingInfo"
                    FieldValue = DrivingInfo(SubObjName1, SubObjName2, FieldName)

                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            If Notes.Trim.Length > 0 Then
                                ' The label puts a fixed attachment title on its own line (vbCrLf)
                                ' above the trimmed notes, and is empty when the notes are blank.
                                Return "CIS ATTACHMENT – Confidential Litigant - Additional Info" & vbCrLf & Notes.Trim
                            Else
                                Return ""
                            End If

                        Case "Notes"
                            Return Notes.Trim
                    End Select
            End Select

            ' Any combination that matched nothing ends here with an exception naming the tag.
            If FieldValue Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return FieldValue
        End Get
    End Property
#End Region
End Class

#End Region

#Region " Partner Class - I "
''' <summary>
''' Holds the case's CS text and its domestic-violence yes/no answer, and reports which side
''' prepared the statement from the manager's attorney group.
''' </summary>
Public Class CaseInfo

#Region " Pseudo Events "
    Public Event UserNeedRefresh()
#End Region

#Region " Constructor "

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        DomesticViolence_ = New YesNo(Manager_)

    End Sub

#End Region

#Region " Fields "

    Private Manager_ As CaseManager

    Private CS_ As String = ""
    Private DomesticViolence_ As YesNo
#End Region

#Region " Property Methods "

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property CS() As String
        Get
            Return CS_
        End Get
        Set(ByVal Value As String)
            If CS_ <> Value Then
                MarkDirty = True
                CS_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property DomesticViolence() As YesNo
        Get
            Return DomesticViolence_
        End Get
    End Property

#End Region

#Region " Save() - Saves to XML File "

    ''' <summary>
    ''' The cs attribute is written before the nested domesticViolence content, as the writer
    ''' requires.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("caseinfo")
            .WriteAttributeString("cs", CS)
            DomesticViolence_.Save("domesticViolence")
            .WriteEndElement()
        End With

    End Sub

#End Region

#Region " Get Field Value "
    ''' <summary>
    ''' Unlike the sibling sections, dispatch here is on SubObjName2: an empty value selects the
    ''' plain tags, and "DomesticViolence" hands SubObjName2 and FieldName to the YesNo object.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing

            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        Case "CS"
                            FieldValue = CS

                        Case "chkPlaintiff"
                            ' Checkbox tags return "True" or "False" from CStr; if Preparer_A_Is
                            ' is neither Plaintiff nor Defendant, both checkboxes read "False".
                            If Manager_.GroupAttorney.Preparer_A_Is = CaseAttorneyType.Plaintiff Then
                                FieldValue = CStr(True)
                            Else
                                FieldValue = CStr(False)
                            End If

                        Case "chkDefendant"
                            If Manager_.GroupAttorney.Preparer_A_Is = CaseAttorneyType.Defendant Then
                                FieldValue = CStr(True)
                            Else
                                FieldValue = CStr(False)
                            End If
                    End Select

                Case "DomesticViolence"
                    FieldValue = DomesticViolence(SubObjName2, FieldName)
            End Select

            If FieldValue Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return FieldValue
        End Get
    End Property

#End Region
End Class

#End Region

#Region " Partner Class - J "
''' <summary>
''' Top of the confidential litigant attachment: owns the litigant profile and the additional-info
''' section, and keeps notes about children.
''' </summary>
Public Class ConfidentialLitigantSheet

#Region " Pseudo Events "
    Public Event UserNeedRefresh()
#End Region

#Region " Constructor "

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        LitigantProfile_ = New LitigantProfile(Manager_)

        AdditionalInfo_ = New AdditionalInfo(Manager_)

    End Sub

#End Region

#Region " Fields "

    Private Manager_ As CaseManager

    Private LitigantProfile_ As LitigantProfile
    Private AdditionalInfo_ As AdditionalInfo

    Private ChildrenInfoNotes_ As String = ""

#End Region

#Region " Property Methods "

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property


    Public ReadOnly Property LitigantProfile() As LitigantProfile
        Get
            Return LitigantProfile_
        End Get
    End Property


    Public ReadOnly Property AdditionalInfo() As AdditionalInfo
        Get
            Return AdditionalInfo_
        End Get
    End Property


    Public Property ChildrenInfoNotes() As String
        Get
            Return ChildrenInfoNotes_
        End Get
        Set(ByVal Value As String)
            If ChildrenInfoNotes_ <> Value Then
                MarkDirty = True
                ChildrenInfoNotes_ = Value
            End If
        End Set
    End Property


#End Region

#Region " Save() - Saves to XML File "

    ''' <summary>
    ''' The childrenInfoNotes attribute goes first, then the profile and additional info nest inside
    ''' confidential_litigant_sheet in that order.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("confidential_litigant_sheet")

            .WriteAttributeString("childrenInfoNotes", ChildrenInfoNotes)
            LitigantProfile.Save()
            AdditionalInfo.Save()

            .WriteEndElement()
        End With

    End Sub

#End Region

#Region " Get Field Value "
    ''' <summary>
    ''' Only "Notes_Label" with an empty SubObjName1 resolves here; every other tag, including
    ''' "Notes", throws below.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing

            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            If ChildrenInfoNotes.Trim.Length > 0 Then
                                Return "CIS ATTACHMENT – Confidential Litigant - Children Info" & vbCrLf & ChildrenInfoNotes.Trim
                            Else
                                Return ""
                            End If

                    End Select
            End Select

            If FieldValue Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return FieldValue
        End Get
    End Property

#End Region
End Class

#End Region
