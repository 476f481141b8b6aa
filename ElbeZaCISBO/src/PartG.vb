' Holds a case part made of a description, free-text notes and a set of integer document flags.
' Every property setter reports real changes to the owning CaseManager through MarkDirty. Save
' serialises all values as attributes of one element on the manager's shared XmlTextWriter. The
' default GetFieldData property turns a tag name into display text. Flags go through
' GetYesNoNAFlagValue, and notes can be returned raw or behind a heading line.
Imports System.Xml
Public Class PartG

#Region "Member Variables"
    Private Manager_ As CaseManager
    Private Description_ As String = ""
    Private Notes_ As String = ""
    ''' <summary>
    ''' Every flag starts at 1, which GetYesNoNAFlagValue turns into the No text, so a newly created
    ''' part reports No for every document until a setter changes it.
    ''' </summary>
    Private FedStTaxReturnsFlag_ As Integer = 1
    Private W2StatementFlag_ As Integer = 1
    Private RecentPayStubsFlag_ As Integer = 1
    Private BonusFlag_ As Integer = 1
    Private CorporateBenefitFlag_ As Integer = 1
    Private WageExecutionFlag_ As Integer = 1
    Private InsuranceCovFlag_ As Integer = 1
    Private FamilyActionsFlag_ As Integer = 1
    Private PaymentScheduleFlag_ As Integer = 1
    Private AgreementFlag_ As Integer = 1
    Private App9HFlag_ As Integer = 1
#End Region

#Region "Constructor and Destructor"
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub
#End Region

#Region "Helper Properties"
    ''' <summary>
    ''' Write-only bridge to the owning CaseManager's dirty flag; the setters below only ever assign
    ''' True through it.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Integer
        Set(ByVal value As Integer)
            Manager_.MarkDirty = value
        End Set
    End Property
#End Region

#Region "Functional Properties"

#Region "Header"
    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing as equal to "", so assigning Nothing while the
            ' field is "" changes nothing and does not mark the manager dirty.
            If Description_ <> value Then
                MarkDirty = True
                Description_ = value
            End If
        End Set
    End Property
#End Region

#Region "Notes"
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            ' Same change-only rule as Description: the manager is flagged only when the stored
            ' text actually differs.
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = value
            End If
        End Set
    End Property

#End Region

#Region "11.Federal.State.tax.returnHasFlag"
    Public Property FedStTaxReturnsFlag() As Integer
        Get
            Return FedStTaxReturnsFlag_
        End Get
        Set(ByVal value As Integer)
            ' Every flag setter follows this pattern; the value is stored as given, without any
            ' range check, so codes outside 0 to 2 are kept.
            If FedStTaxReturnsFlag_ <> value Then
                MarkDirty = True
                FedStTaxReturnsFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "W2 Statement"
    Public Property W2StatementFlag() As Integer
        Get
            Return W2StatementFlag_
        End Get
        Set(ByVal value As Integer)
            If W2StatementFlag_ <> value Then
                MarkDirty = True
                W2StatementFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Recent Pay Stubs"
    Public Property RecentPayStubsFlag() As Integer
        Get
            Return RecentPayStubsFlag_
        End Get
        Set(ByVal value As Integer)
            If RecentPayStubsFlag_ <> value Then
                MarkDirty = True
                RecentPayStubsFlag_ = value
            End If
        End Set
    End Property
#End Region
#Region "Bonus"
    Public Property BonusFlag() As Integer
        Get
            Return BonusFlag_
        End Get
        Set(ByVal value As Integer)
            If BonusFlag_ <> value Then
                MarkDirty = True
                BonusFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Corporate Benefit"
    Public Property CorporateBenefitFlag() As Integer
        Get
            Return CorporateBenefitFlag_
        End Get
        Set(ByVal value As Integer)
            If CorporateBenefitFlag_ <> value Then
                MarkDirty = True
                CorporateBenefitFlag_ = value
            End If
        End Set
    End Property
#End Region
#Region "Wage Execution"
    Public Property WageExecutionFlag() As Integer
        Get
            Return WageExecutionFlag_
        End Get
        Set(ByVal value As Integer)
            If WageExecutionFlag_ <> value Then
                MarkDirty = True
                WageExecutionFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Insurance"
    Public Property InsuranceCovFlag() As Integer
        Get
            Return InsuranceCovFlag_
        End Get
        Set(ByVal value As Integer)
            If InsuranceCovFlag_ <> value Then
                MarkDirty = True
                InsuranceCovFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Family Actions"
    Public Property FamilyActionsFlag() As Integer
        Get
            Return FamilyActionsFlag_
        End Get
        Set(ByVal value As Integer)
            If FamilyActionsFlag_ <> value Then
                MarkDirty = True
                FamilyActionsFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Payment Schedule"
    Public Property PaymentScheduleFlag() As Integer
        Get
            Return PaymentScheduleFlag_
        End Get
        Set(ByVal value As Integer)
            If PaymentScheduleFlag_ <> value Then
                MarkDirty = True
                PaymentScheduleFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Agreement"
    Public Property AgreementFlag() As Integer
        Get
            Return AgreementFlag_
        End Get
        Set(ByVal value As Integer)
            If AgreementFlag_ <> value Then
                MarkDirty = True
                AgreementFlag_ = value
            End If
        End Set
    End Property
#End Region

#Region "Appendix IX-H"
    Public Property App9HFlag() As Integer
        Get
            Return App9HFlag_
        End Get
        Set(ByVal value As Integer)
            If App9HFlag_ <> value Then
                MarkDirty = True
                App9HFlag_ = value
            End If
        End Set
    End Property
#End Region
#End Region

#Region "To XML"
    ''' <summary>
    ''' Writes one empty part_g element whose attributes carry every stored value. The manager must
    ''' already have opened the writer and placed it inside the right parent element.
    ''' </summary>
    Public Sub Save()
        Dim A As XmlTextWriter = Manager_.TextWriter
        A.WriteStartElement("part_g")
        A.WriteAttributeString("description", Description)
        A.WriteAttributeString("notes", Notes)
        ' The Integer flag is converted implicitly to its decimal text, so the default 1 is
        ' written as "1".
        A.WriteAttributeString("fed_st_taxreturns", FedStTaxReturnsFlag)
        A.WriteAttributeString("w2_statement", W2StatementFlag)
        ' bonus_info is written before pay_stubs, unlike the property order above; XML parsers
        ' attach no meaning to attribute order.
        A.WriteAttributeString("bonus_info", BonusFlag)
        A.WriteAttributeString("pay_stubs", RecentPayStubsFlag)
        A.WriteAttributeString("corporate_benefit", CorporateBenefitFlag)
        A.WriteAttributeString("wageExecution", WageExecutionFlag)
        A.WriteAttributeString("insurance_coverage", InsuranceCovFlag)
        A.WriteAttributeString("family_actions", FamilyActionsFlag)
        A.WriteAttributeString("payment_schedule", PaymentScheduleFlag)
        A.WriteAttributeString("agreement", AgreementFlag)
        A.WriteAttributeString("app_ix", App9HFlag)
        A.WriteEndElement()
        ' Only drops the local reference; closing and flushing the writer are left to the manager.
        A = Nothing
    End Sub
#End Region

#Region "Access Data By Tag Name - Internal"
    ''' <summary>
    ''' Looks up display text by tag name. Only an empty SubObjName1 is handled, and unknown field
    ''' names throw. Some tags differ from property names, such as "W2", "InsCov" and "CorpBenefit".
    ''' The Notes tag has no matching attribute in Save.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "Description" : Return Description()
                        ' Flags come back as text rather than numbers, so with the default value 1
                        ' this returns the No text of Common.YesNoNAType.
                        Case "FedStTaxReturn" : Return GetYesNoNAFlagValue(FedStTaxReturnsFlag)
                        Case "W2" : Return GetYesNoNAFlagValue(W2StatementFlag)
                        Case "RecentPayStubs" : Return GetYesNoNAFlagValue(RecentPayStubsFlag)
                        Case "Bonus" : Return GetYesNoNAFlagValue(BonusFlag)
                        Case "CorpBenefit" : Return GetYesNoNAFlagValue(CorporateBenefitFlag)
                        Case "InsCov" : Return GetYesNoNAFlagValue(InsuranceCovFlag)
                        Case "FamilyActions" : Return GetYesNoNAFlagValue(FamilyActionsFlag)
                        Case "WageExecution" : Return GetYesNoNAFlagValue(WageExecutionFlag)
                        Case "PaymentSchedule" : Return GetYesNoNAFlagValue(PaymentScheduleFlag)
                        Case "Agreement" : Return GetYesNoNAFlagValue(AgreementFlag)
                        Case "App9H" : Return GetYesNoNAFlagValue(App9HFlag)
                        ' Returns "" when the notes are empty or only whitespace. Otherwise it
                        ' returns a fixed heading, a line break and the trimmed notes, so "  call
                        ' back " becomes the heading followed by "call back".
                        Case "Notes_Label" : If Notes.Trim.Length > 0 Then Return "CIS: Part F" & vbNewLine & Notes.Trim() Else Return ""
                        ' Trimmed like the labelled form above, but without the heading.
                        Case "Notes" : Return Notes.Trim
                    End Select
            End Select
            Throw New Exception(FieldName + " Not a valid field tag.")
        End Get
    End Property
#End Region

#Region "Utility"
    ''' <summary>
    ''' Maps the Part F page's codes to their texts: 0 to the Yes text and 1 to the No text of
    ''' Common.YesNoNAType, and 2 to "N/A". Any other value gives "". The result is always a
    ''' String even though the declared type is Object.
    ''' </summary>
    Private Function GetYesNoNAFlagValue(ByVal value As Integer) As Object
        ' Starts at "", so any code outside 0 to 2 leaves this empty string as the result.
        Dim flagText As String = ""
        Select Case value
            Case 0 : flagText = Common.YesNoNAType.Yes.ToString
            Case 1 : flagText = Common.YesNoNAType.No.ToString
            Case 2 : flagText = "N/A"
        End Select
        Return flagText
    End Function

#End Region

#Region "Events"

#End Region

#Region "Events Reponse"

#End Region

#Region "Event"
    Public Event UserNeedRefresh()
#End Region

End Class
