''' <summary>
''' Holds the comments and rebuttal part of a worksheet: the order flag, the guideline reason text,
''' the guideline award, court approved expenses and a switch for auto-inserted notes. While the
''' switch is on, reading ChildSupportGuideReason rewrites the stored text. Two marker-delimited
''' note blocks, one for the over-12 age adjustment and one for equal parenting time, are removed
''' and rebuilt from current worksheet values. Setters mark the case manager dirty only when the
''' value actually changes. SaveData writes everything as attributes of one XML element, and the
''' default GetFieldData property serves printed form fields by key.
''' </summary>
Public Class CommentsAndRebuttal
    Implements IWorkSheetsXML

#Region " Field Name Constants "

    Const ChildSupGuideAward = "CSGuideAward"
    Const ChildSupOrderGuideAward_Reason = "CSOGuideAwardReason"
    Const CourtAppExp = "CourtApprovedExp"
    Const CSOWas = "chkCSOWas"
    Const CSOWasNot = "chkCSOWasNot"

#End Region

#Region " Notes Auto Insert Constants "

    ''' <summary>
    ''' Each note block starts and ends with the same marker line, and the reason getter finds a
    ''' block by searching for this marker twice.
    ''' </summary>
    Const ES_AgeAdj_Text_Prefix = "***Support Adjustment due to Child(ren) over 12 year age***"
    Const ES_ParentTime_CostAdj_Text_Prefix = "***Controlled cost adjustment for equal parenting time***"

#End Region

#Region " Member Variables "

    Private Manager_ As CaseManager
    Private WorksheetBO_ As Worksheet
    Public Event OnAutoInsertOver12Notes As EventHandler
    ''' <summary>
    ''' Holds a Common.ChildSupportOrderFlagType value stored as an Integer; GetFieldData converts
    ''' it back to compare.
    ''' </summary>
    Private ChildSupportOrderFlag_ As Integer
    Private ChildSupportGuideReason_ As String = ""
    Private ChildSupportGuideAward_ As CISNumericAmount
    Private CourtApprovedExp_ As String = ""
    ''' <summary>
    ''' Starts True, so a new instance auto-inserts notes until this is switched off.
    ''' </summary>
    Private AutoInsertOver12NotesFlag_ As Boolean = True

#End Region

#Region " Constructors "

    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As BO.Worksheet)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        ChildSupportGuideAward_ = New CISNumericAmount(Manager)
    End Sub

#End Region

#Region " Private Properties "

    ''' <summary>
    ''' Write-only pass-through that forwards the dirty state to the case manager; this class keeps
    ''' no dirty state of its own.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region

#Region " Public Properties "

    Public ReadOnly Property ChildSupportGuideAward() As CISNumericAmount
        Get
            Return ChildSupportGuideAward_
        End Get
    End Property

    Public Property ChildSupportOrderFlag() As Integer
        Get
            Return ChildSupportOrderFlag_
        End Get
        Set(ByVal Value As Integer)
            If ChildSupportOrderFlag_ <> Value Then
                MarkDirty = True
                ChildSupportOrderFlag_ = Value
            End If
        End Set
    End Property

    Public Property ChildSupportGuideReason() As String
        Get
            ' The getter has a side effect: it edits the stored text itself, without calling
            ' MarkDirty, so each read makes the text match the current adjustment.
            If AutoInsertOver12NotesFlag Then
                'Age Adj for Custodial and Noncustodial Parties 
                Dim Result As Integer = WorksheetBO_.NonCustodial.AgeAdjustmentSupportAmount
                Dim AgeAdjText As String = GetAgeAdjText(Result)
                Dim AgeAdjExist As Boolean = False
                Dim EqualParentTimeCostAdjText As String
                Dim EqualParentTimeCostAdjExist As Boolean

                'Similar function is used for Equal Parenting Time early development.
                'Equal Parenting notes should be moved to this section after controlled cost report is DONE.

                '**************** Age Adj and controlled cost adjustment for equal parenting time
                ' Insert "Age Adj" to the beginning of Guide Reason
                ' Delete all that is started with "Age Adj" and ended with "Age Adj" then add a new "Age Adj" if the amount of Result is greater than 0
                Dim PrefixOffset As Integer = ChildSupportGuideReason_.IndexOf(ES_AgeAdj_Text_Prefix)
                Dim SuffixOffset As Integer = 0
                If PrefixOffset >= 0 Then
                    SuffixOffset = ChildSupportGuideReason_.IndexOf(ES_AgeAdj_Text_Prefix, PrefixOffset + ES_AgeAdj_Text_Prefix.Length)
                    ' PrefixOffset is at least 0 and the second search starts past it, so a
                    ' positive SuffixOffset just means the closing marker was found.
                    If SuffixOffset > 0 Then
                        ' Example: with markers at 10 and 80 and a marker length of 60, 130
                        ' characters are removed starting at 10, and a new block, if any, is
                        ' inserted at 10.
                        ChildSupportGuideReason_ = ChildSupportGuideReason_.Remove(PrefixOffset, SuffixOffset - PrefixOffset + ES_AgeAdj_Text_Prefix.Length)
                        If Result > 0 Then
                            ChildSupportGuideReason_ = ChildSupportGuideReason_.Insert(PrefixOffset, AgeAdjText)
                        End If
                        AgeAdjExist = True
                    End If
                End If

                ' No complete block was found, so a new one goes in front of the text, and only
                ' when the age adjustment is positive.
                If AgeAdjExist = False Then
                    If Result > 0 Then
                        ChildSupportGuideReason_ = AgeAdjText & ChildSupportGuideReason_
                    End If
                End If

                '////////////////////////////////////////////////////////////////////////////////////////////////////////
                'Add controlled cost adjustment for equal parenting time
                Dim EC As Integer = CInt(Math.Abs(WorksheetBO_.Custodial.NumOfOverNights.GetAmount - WorksheetBO_.NonCustodial.NumOfOverNights.GetAmount))

                EqualParentTimeCostAdjText = ""

                EqualParentTimeCostAdjExist = False

                ' When the difference exceeds 1 the text stays empty, an existing block is removed
                ' below and nothing is added back.
                If EC <= 1 Then
                    EqualParentTimeCostAdjText = GetEqualParentingTimeCostAdjText()
                End If

                PrefixOffset = 0
                SuffixOffset = 0

                PrefixOffset = ChildSupportGuideReason_.IndexOf(ES_ParentTime_CostAdj_Text_Prefix)

                If PrefixOffset >= 0 Then
                    SuffixOffset = ChildSupportGuideReason_.IndexOf(ES_ParentTime_CostAdj_Text_Prefix, PrefixOffset + ES_ParentTime_CostAdj_Text_Prefix.Length)
                    If SuffixOffset > 0 Then
                        ChildSupportGuideReason_ = ChildSupportGuideReason_.Remove(PrefixOffset, SuffixOffset - PrefixOffset + ES_ParentTime_CostAdj_Text_Prefix.Length)
                        If EC <= 1 Then
                            ChildSupportGuideReason_ = ChildSupportGuideReason_.Insert(PrefixOffset, EqualParentTimeCostAdjText)
                        End If
                        EqualParentTimeCostAdjExist = True
                    End If
                End If

                ' When both blocks are newly added in one read, this one is prepended last, so it
                ' comes before the age adjustment block.
                If EqualParentTimeCostAdjExist = False Then
                    If EC <= 1 Then
                        ChildSupportGuideReason_ = EqualParentTimeCostAdjText & ChildSupportGuideReason_
                    End If
                End If

            End If

            Return ChildSupportGuideReason_
        End Get
        Set(ByVal Value As String)
            If ChildSupportGuideReason_ <> Value Then
                MarkDirty = True
                ChildSupportGuideReason_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Builds the age adjustment block for the amount AASA. A count of children over 12 of 1 or
    ''' less, 0 included, uses the singular wording.
    ''' </summary>
    Private Function GetAgeAdjText(ByVal AASA As Integer) As String
        Dim AdjText As String = ""
        Dim Temp As Integer = CInt(WorksheetBO_.CustNonCustGrp.ChildrenOver12.GetAmount)
        If Temp <= 1 Then
            AdjText = ES_AgeAdj_Text_Prefix & _
                        vbCrLf & "The child support amount was adjusted higher by $" & _
                        AASA & " in accordance with Appendix IX-A, Section 17, as one child is over the age of 12." & _
                        vbCrLf & ES_AgeAdj_Text_Prefix
        Else
            AdjText = ES_AgeAdj_Text_Prefix & _
                        vbCrLf & "The child support amount was adjusted higher by $" & _
                        AASA & " in accordance with Appendix IX-A, Section 17, as " & _
                        Temp & " children are over the age of 12." & _
                        vbCrLf & ES_AgeAdj_Text_Prefix
        End If
        Return AdjText
    End Function

    ''' <summary>
    ''' Builds the equal parenting time block. The amount is the basic support times the income
    ''' percentage times 0.25, over 100, rounded to whole dollars with "0". Example: 800 × 60 × 0.25
    ''' / 100 = 120.
    ''' </summary>
    Private Function GetEqualParentingTimeCostAdjText() As String
        Dim EqParentTimeCostAdj As Integer = 0
        With WorksheetBO_.NonCustodial
            EqParentTimeCostAdj = CInt(Format(.BasicChildSupportAmount * .IncomePercentageWithMain * 0.25 / 100, "0"))
        End With

        Dim AdjText As String = ES_ParentTime_CostAdj_Text_Prefix & _
                        vbCrLf & "If the adjustment that is called for in the Wunsch-Deffler v. Deffler case is " & _
                        "applicable, then the child support amount at Line 34 should be reduced by $" & EqParentTimeCostAdj & _
                        " as an adjustment for controlled costs being equally paid by both parents." & _
                        vbCrLf & ES_ParentTime_CostAdj_Text_Prefix
        Return AdjText
    End Function

    Public Property CourtApprovedExp() As String
        Get
            Return CourtApprovedExp_
        End Get
        Set(ByVal Value As String)
            If CourtApprovedExp_ <> Value Then
                MarkDirty = True
                CourtApprovedExp_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Controls whether the reason getter maintains the note blocks.
    ''' </summary>
    Public Property AutoInsertOver12NotesFlag() As Boolean
        Get
            Return AutoInsertOver12NotesFlag_
        End Get
        Set(ByVal Value As Boolean)
            ' The dirty flag is set before the event is raised, and the event is held back while
            ' data is loading.
            If AutoInsertOver12NotesFlag_ <> Value Then
                AutoInsertOver12NotesFlag_ = Value
                MarkDirty = True
                If Not Manager_.LoadingData Then
                    RaiseEvent OnAutoInsertOver12Notes(Nothing, Nothing)

                End If
            End If
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Goes through the public setters, so each field that differs marks the case manager dirty.
    ''' The auto-insert flag is copied last and may raise its event if data is not loading.
    ''' </summary>
    Public Sub ImportData(ByVal BO As BO.CommentsAndRebuttal)
        With BO
            ChildSupportOrderFlag = .ChildSupportOrderFlag
            ChildSupportGuideReason = .ChildSupportGuideReason
            ChildSupportGuideAward.Amount = .ChildSupportGuideAward.Amount
            CourtApprovedExp = .CourtApprovedExp
            AutoInsertOver12NotesFlag = .AutoInsertOver12NotesFlag
        End With
    End Sub

    ''' <summary>
    ''' Everything is written as attributes of one element, so the order of these calls is free.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            .WriteStartElement("comments_rebuttals")
            .WriteAttributeString("child_support_order_flag", ChildSupportOrderFlag)
            ' Read through the getter, so the saved text includes the rebuilt note blocks when
            ' auto-insert is on.
            .WriteAttributeString("child_support_guide_reason", ChildSupportGuideReason)
            ChildSupportGuideAward.SaveAttribute("child_support_guide_award")
            .WriteAttributeString("court_approved_exp", CourtApprovedExp)
            ' The Boolean and Integer values are converted to strings implicitly, for example
            ' "True" or "False".
            .WriteAttributeString("child_support_auto_ins_over12_flag", AutoInsertOver12NotesFlag)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Unknown keys return Nothing. The two check-box keys return "True" or "False" strings by
    ''' comparing the stored flag with one enum value each.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Data As String = Nothing
            Select Case FieldName
                Case ChildSupGuideAward
                    Data = ChildSupportGuideAward.GetPrintAmount
                Case ChildSupOrderGuideAward_Reason
                    Data = ChildSupportGuideReason
                Case CourtAppExp
                    Data = CourtApprovedExp
                Case CSOWas
                    Dim CSO_Flag As Common.ChildSupportOrderFlagType = ChildSupportOrderFlag
                    Data = (CSO_Flag = Common.ChildSupportOrderFlagType.IsPrinted).ToString()
                Case CSOWasNot
                    Dim CSO_Flag As Common.ChildSupportOrderFlagType = ChildSupportOrderFlag
                    Data = (CSO_Flag = Common.ChildSupportOrderFlagType.IsNotPrinted).ToString()
            End Select
            Return Data
        End Get
    End Property

#End Region

End Class
