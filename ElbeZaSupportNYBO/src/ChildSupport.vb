' Computes a support worksheet for one case. It decides which party is mother, father, custodial
' and noncustodial from the plaintiff and custodial-parent settings, then derives the worksheet
' lines H through Z and a final basic amount from combined and noncustodial income. ResetCSParties
' assigns the parties and runs CalculateAll. Each input setter marks the case dirty and reruns
' CalculateAll unless the manager is loading data, and CalculateAll raises CSSheetNeedRefresh at
' the end. SaveData writes only the entered values, comments and flags, and GetFieldData formats
' any value for output by tag.
Imports System.Xml


Public Class ChildSupport
    Implements ISpousalWSXML


    ''' <summary>
    ''' Raised at the end of every CalculateAll run except while the manager is loading data, so
    ''' listeners redraw once per recalculation.
    ''' </summary>
    Public Event CSSheetNeedRefresh()

    Private Manager_ As CaseManager
    Private WorksheetBO_ As SpousalWS

    ' Do not load names into these from WorksheetBO_.
    Private MotherBO_ As Party = Nothing
    Private FatherBO_ As Party = Nothing
    Private CustodialBO_ As Party = Nothing
    Private NonCustBO_ As Party = Nothing

    ''' <summary>
    ''' Percentage from Common.GetCombinedChildSupportMultiplierPct for the worksheet's number of
    ''' children, used as a whole number, so 17 means 17 percent.
    ''' </summary>
    Private CSPercentageUsed_ As Integer = 0
    Private CombinedCSAmount_ As Integer = 0
    Private ExcessIncomeOverCombCSIncomeLimit_ As Integer = 0
    ''' <summary>
    ''' Set by ResetCSParties to "Line E" when the wife is custodian and "Line F" when the husband
    ''' is, and left as "" when neither custodial value is set.
    ''' </summary>
    Private NonCustodialLine_ As String = ""
    Private NCP_CS_UptoCombIncomeLimit_ As Integer = 0
    ''' <summary>
    ''' While True, CalculateAll overwrites NCP_CS_OverCombIncomeLimit_ with a computed Line K.
    ''' While False, the value set through the property is kept and used as Line K.
    ''' </summary>
    Private CalcNCP_CS_OverCombIncomeLimitFlag_ As Boolean = True
    Private NCP_CS_OverCombIncomeLimit_ As Integer = 0
    Private NCP_CS_Share_ As Integer = 0
    Private ChildCareExp_ As Integer = 0
    Private ChildCareShare_ As Integer = 0
    Private HealthCareExp_ As Integer = 0
    Private HealthCareShare_ As Integer = 0
    Private EduExpNCP_ As Integer = 0
    Private CalculatedBasicCSAmount_ As Integer = 0
    Private IncomeAfterCalcBasicCSAmount_ As Integer = 0
    Private LowIncomeAdjustmentApplicable_ As Boolean = False
    Private LowIncomeBelowPowertyLine_ As Boolean = False
    ''' <summary>
    ''' The low-income lines are numeric-amount objects rather than Integers so ClearAll can blank
    ''' them with DBNull.Value. Lines for the branch CalculateAll does not take therefore print
    ''' empty rather than zero.
    ''' </summary>
    Private LUPayorIncome_ As SupportNYNumericAmount = Nothing
    Private LVSelfSupportReserveAmount_ As SupportNYNumericAmount = Nothing
    Private LWBCSAmt_ As SupportNYNumericAmount = Nothing
    Private ISBCSBelowPowerty_ As Boolean = False
    Private BCSBelowPowertyAmt_ As SupportNYNumericAmount = Nothing
    Private LowIncomeAbovePowertyLine_ As Boolean = False
    Private LXPayorIncome_ As SupportNYNumericAmount = Nothing
    Private LYSelfSupportReserveAmount_ As SupportNYNumericAmount = Nothing
    Private LZBCSAmt_ As SupportNYNumericAmount = Nothing
    Private ISBCSAbovePowerty_ As Boolean = False
    Private BCSAbovePowertyAmt_ As SupportNYNumericAmount = Nothing
    Private FinalBasicCSAmt_ As Integer = 0

    Private Comments_ As String = ""
    Private Notes_ As String = ""

    Private SeekingWorkFlag_ As Boolean = False
    Private WorkingFlag_ As Boolean = False
    Private ElementaryEduFlag_ As Boolean = False
    Private SecondaryEduFlag_ As Boolean = False
    Private HigherEduFlag_ As Boolean = False
    Private VocationalTrainingFlag_ As Boolean = False

    ''' <summary>
    ''' Manager_ and the numeric-amount objects must exist before ResetCSParties runs. It reads the
    ''' manager, and its CalculateAll call goes through ClearAll, which assigns .Amount on every one
    ''' of those objects.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As SpousalWS)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        LUPayorIncome_ = New SupportNYNumericAmount(Manager)
        LVSelfSupportReserveAmount_ = New SupportNYNumericAmount(Manager)
        LWBCSAmt_ = New SupportNYNumericAmount(Manager)
        BCSBelowPowertyAmt_ = New SupportNYNumericAmount(Manager)
        LXPayorIncome_ = New SupportNYNumericAmount(Manager)
        LYSelfSupportReserveAmount_ = New SupportNYNumericAmount(Manager)
        LZBCSAmt_ = New SupportNYNumericAmount(Manager)
        BCSAbovePowertyAmt_ = New SupportNYNumericAmount(Manager)
        ResetCSParties()
    End Sub

    ''' <summary>
    ''' Write-only relay to the case manager's dirty flag. It does nothing when no manager is
    ''' attached.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal NewValue As Boolean)
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = NewValue
            End If
        End Set
    End Property


    Public ReadOnly Property MotherBO() As Party
        Get
            Return MotherBO_
        End Get
    End Property

    Public ReadOnly Property FatherBO() As Party
        Get
            Return FatherBO_
        End Get
    End Property

    Public ReadOnly Property CustodialBO() As Party
        Get
            Return CustodialBO_
        End Get
    End Property

    Public ReadOnly Property NonCustBO() As Party
        Get
            Return NonCustBO_
        End Get
    End Property


    Public ReadOnly Property CSPercentageUsed() As Integer
        Get
            Return CSPercentageUsed_
        End Get
    End Property

    Public ReadOnly Property CombinedCSAmount() As Integer
        Get
            Return CombinedCSAmount_
        End Get
    End Property

    Public ReadOnly Property ExcessIncomeOverCombCSIncomeLimit() As Integer
        Get
            Return ExcessIncomeOverCombCSIncomeLimit_
        End Get
    End Property

    Public ReadOnly Property NonCustodialLine() As String
        Get
            Return NonCustodialLine_
        End Get
    End Property

    Public ReadOnly Property NCP_CS_UptoCombIncomeLimit() As Integer
        Get
            Return NCP_CS_UptoCombIncomeLimit_
        End Get
    End Property

    ''' <summary>
    ''' Changing the flag reruns CalculateAll, so switching it on replaces any manually entered Line
    ''' K with the computed one.
    ''' </summary>
    Public Property CalcNCP_CS_OverCombIncomeLimitFlag() As Boolean
        Get
            Return CalcNCP_CS_OverCombIncomeLimitFlag_
        End Get
        Set(ByVal Value As Boolean)
            If CalcNCP_CS_OverCombIncomeLimitFlag_ <> Value Then
                MarkDirty = True
                CalcNCP_CS_OverCombIncomeLimitFlag_ = Value
                If Manager_.LoadingData Then Exit Property
                Call CalculateAll()
            End If
        End Set
    End Property

    ''' <summary>
    ''' This value only survives recalculation while CalcNCP_CS_OverCombIncomeLimitFlag is False;
    ''' otherwise the next CalculateAll replaces it. During loading no recalculation happens, so the
    ''' stored value stays until the next run.
    ''' </summary>
    Public Property NCP_CS_OverCombIncomeLimit() As Integer
        Get
            Return NCP_CS_OverCombIncomeLimit_
        End Get
        Set(ByVal vData As Integer)
            If NCP_CS_OverCombIncomeLimit_ <> vData Then
                MarkDirty = True
                NCP_CS_OverCombIncomeLimit_ = vData
                If Manager_.LoadingData Then Exit Property
                Call CalculateAll()
            End If
        End Set
    End Property

    Public ReadOnly Property NCP_CS_Share() As Integer
        Get
            Return NCP_CS_Share_
        End Get
    End Property

    ''' <summary>
    ''' Like the other input setters, this ignores an unchanged value, marks the case dirty, and
    ''' skips recalculation while the manager is loading data.
    ''' </summary>
    Public Property ChildCareExp() As Integer
        Get
            Return ChildCareExp_
        End Get
        Set(ByVal vData As Integer)
            If ChildCareExp_ <> vData Then
                MarkDirty = True
                ChildCareExp_ = vData
                If Manager_.LoadingData Then Exit Property
                Call CalculateAll()
            End If
        End Set
    End Property

    Public ReadOnly Property ChildCareShare() As Integer
        Get
            Return ChildCareShare_
        End Get
    End Property

    Public Property HealthCareExp() As Integer
        Get
            Return HealthCareExp_
        End Get
        Set(ByVal vData As Integer)
            If HealthCareExp_ <> vData Then
                MarkDirty = True
                HealthCareExp_ = vData
                If Manager_.LoadingData Then Exit Property
                Call CalculateAll()
            End If
        End Set
    End Property

    Public ReadOnly Property HealthCareShare() As Integer
        Get
            Return HealthCareShare_
        End Get
    End Property

    Public Property EduExpNCP() As Integer
        Get
            Return EduExpNCP_
        End Get
        Set(ByVal vData As Integer)
            If EduExpNCP_ <> vData Then
                MarkDirty = True
                EduExpNCP_ = vData
                If Manager_.LoadingData Then Exit Property
                Call CalculateAll()
            End If
        End Set
    End Property

    Public ReadOnly Property CalculatedBasicCSAmount() As Integer
        Get
            Return CalculatedBasicCSAmount_
        End Get
    End Property

    Public ReadOnly Property IncomeAfterCalcBasicCSAmount() As Integer
        Get
            Return IncomeAfterCalcBasicCSAmount_
        End Get
    End Property

    ''' <summary>
    ''' Private Boolean behind the public String property of the same meaning. The two carry
    ''' different names so the String getter can test the flag.
    ''' </summary>
    Private ReadOnly Property IsLowIncomeAdjustmentApplicable() As Boolean
        Get
            Return LowIncomeAdjustmentApplicable_
        End Get
    End Property

    ''' <summary>
    ''' Returns a sentence for display rather than a Boolean, chosen by the private flag.
    ''' </summary>
    Public ReadOnly Property LowIncomeAdjustmentApplicable() As String
        Get
            LowIncomeAdjustmentApplicable = "Low income adjustment not applicable."
            If IsLowIncomeAdjustmentApplicable Then
                LowIncomeAdjustmentApplicable = "Low income adjustment applicable."
            End If
        End Get
    End Property

    Public ReadOnly Property IsLowIncomeBelowPowertyLine() As Boolean
        Get
            Return LowIncomeBelowPowertyLine_
        End Get
    End Property

    Public ReadOnly Property LUPayorIncome() As SupportNYNumericAmount
        Get
            Return LUPayorIncome_
        End Get
    End Property

    Public ReadOnly Property LVSelfSupportReserveAmount() As SupportNYNumericAmount
        Get
            Return LVSelfSupportReserveAmount_
        End Get
    End Property

    Public ReadOnly Property LWBCSAmt() As SupportNYNumericAmount
        Get
            Return LWBCSAmt_
        End Get
    End Property

    Public ReadOnly Property ISBCSBelowPowerty() As Boolean
        Get
            Return ISBCSBelowPowerty_
        End Get
    End Property

    Public ReadOnly Property BCSBelowPowertyAmt() As SupportNYNumericAmount
        Get
            Return BCSBelowPowertyAmt_
        End Get
    End Property

    Public ReadOnly Property IsLowIncomeAbovePowertyLine() As Boolean
        Get
            Return LowIncomeAbovePowertyLine_
        End Get
    End Property

    Public ReadOnly Property LXPayorIncome() As SupportNYNumericAmount
        Get
            Return LXPayorIncome_
        End Get
    End Property

    Public ReadOnly Property LYSelfSupportReserveAmount() As SupportNYNumericAmount
        Get
            Return LYSelfSupportReserveAmount_
        End Get
    End Property

    Public ReadOnly Property LZBCSAmt() As SupportNYNumericAmount
        Get
            Return LZBCSAmt_
        End Get
    End Property

    Public ReadOnly Property ISBCSAbovePowerty() As Boolean
        Get
            Return ISBCSAbovePowerty_
        End Get
    End Property

    Public ReadOnly Property BCSAbovePowertyAmt() As SupportNYNumericAmount
        Get
            Return BCSAbovePowertyAmt_
        End Get
    End Property

    Public ReadOnly Property FinalBasicCSAmt() As Integer
        Get
            Return FinalBasicCSAmt_
        End Get
    End Property

    ''' <summary>
    ''' Comments, Notes and the flags below do not enter the calculation, so their setters mark the
    ''' case dirty without calling CalculateAll.
    ''' </summary>
    Public Property Comments() As String
        Get
            Return Comments_
        End Get
        Set(ByVal vData As String)
            If Comments_ <> vData Then
                MarkDirty = True
                Comments_ = vData
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal vData As String)
            If Notes_ <> vData Then
                MarkDirty = True
                Notes_ = vData
            End If
        End Set
    End Property

    Public Property SeekingWorkFlag() As Boolean
        Get
            Return SeekingWorkFlag_
        End Get
        Set(ByVal vData As Boolean)
            If SeekingWorkFlag_ <> vData Then
                MarkDirty = True
                SeekingWorkFlag_ = vData
            End If
        End Set
    End Property

    Public Property WorkingFlag() As Boolean
        Get
            Return WorkingFlag_
        End Get
        Set(ByVal vData As Boolean)
            If WorkingFlag_ <> vData Then
                MarkDirty = True
                WorkingFlag_ = vData
            End If
        End Set
    End Property

    Public Property ElementaryEduFlag() As Boolean
        Get
            Return ElementaryEduFlag_
        End Get
        Set(ByVal vData As Boolean)
            If ElementaryEduFlag_ <> vData Then
                MarkDirty = True
                ElementaryEduFlag_ = vData
            End If
        End Set
    End Property

    Public Property SecondaryEduFlag() As Boolean
        Get
            Return SecondaryEduFlag_
        End Get
        Set(ByVal vData As Boolean)
            If SecondaryEduFlag_ <> vData Then
                MarkDirty = True
                SecondaryEduFlag_ = vData
            End If
        End Set
    End Property

    Public Property HigherEduFlag() As Boolean
        Get
            Return HigherEduFlag_
        End Get
        Set(ByVal vData As Boolean)
            If HigherEduFlag_ <> vData Then
                MarkDirty = True
                HigherEduFlag_ = vData
            End If
        End Set
    End Property

    Public Property VocationalTrainingFlag() As Boolean
        Get
            Return VocationalTrainingFlag_
        End Get
        Set(ByVal vData As Boolean)
            If VocationalTrainingFlag_ <> vData Then
                MarkDirty = True
                VocationalTrainingFlag_ = vData
            End If
        End Set
    End Property

    '--------------------------------------------------------------------------

    Friend Sub ResetCSParties()
        ' Clears every party role and the noncustodial line before reassigning, so a custodial
        ' setting that matches neither case leaves them empty rather than stale.
        CustodialBO_ = Nothing : NonCustBO_ = Nothing : MotherBO_ = Nothing : FatherBO_ = Nothing : NonCustodialLine_ = ""
        ' Both status labels are blanked first so only the branch below that matches writes a
        ' Custodial or NonCustodial label.
        Manager_.HusbandInfoBO.CP_NCP_Status = ""
        Manager_.WifeInfoBO.CP_NCP_Status = ""
        Dim enmPlaintiff As Common.PlaintiffIs = Manager_.GeneralInfoBO.PlaintiffIs()
        Select Case enmPlaintiff
            Case Common.PlaintiffIs.Husband
                ' Husband 
                MotherBO_ = WorksheetBO_.Defendant
                FatherBO_ = WorksheetBO_.Plaintiff
            ' Any plaintiff value other than Husband is treated as Wife.
            Case Else 'Common.PlaintiffIs.Wife
                ' Wife
                MotherBO_ = WorksheetBO_.Plaintiff
                FatherBO_ = WorksheetBO_.Defendant
        End Select
        ' Figure who is the custodian and set NonCustodialLine_
        If WorksheetBO_.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
            Manager_.WifeInfoBO.CP_NCP_Status = Common.CustNonCustType.Custodial.ToString()
            Manager_.HusbandInfoBO.CP_NCP_Status = Common.CustNonCustType.NonCustodial.ToString()
            NonCustodialLine_ = "Line E"
            Select Case enmPlaintiff
                Case Common.PlaintiffIs.Husband
                    ' Husband
                    CustodialBO_ = WorksheetBO_.Defendant
                    NonCustBO_ = WorksheetBO_.Plaintiff
                Case Else 'Common.PlaintiffIs.Wife
                    ' Wife
                    CustodialBO_ = WorksheetBO_.Plaintiff
                    NonCustBO_ = WorksheetBO_.Defendant
            End Select
        ElseIf WorksheetBO_.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
            Manager_.HusbandInfoBO.CP_NCP_Status = Common.CustNonCustType.Custodial.ToString()
            Manager_.WifeInfoBO.CP_NCP_Status = Common.CustNonCustType.NonCustodial.ToString()
            NonCustodialLine_ = "Line F"
            Select Case enmPlaintiff
                Case Common.PlaintiffIs.Husband
                    ' Husband
                    CustodialBO_ = WorksheetBO_.Plaintiff
                    NonCustBO_ = WorksheetBO_.Defendant
                Case Else 'Common.PlaintiffIs.Wife
                    ' Wife
                    CustodialBO_ = WorksheetBO_.Defendant
                    NonCustBO_ = WorksheetBO_.Plaintiff
            End Select
        End If
        ' Recomputes all lines with the new roles, which also raises CSSheetNeedRefresh unless the
        ' manager is loading data.
        CalculateAll()
    End Sub

    ''' <summary>
    ''' Resets every derived value that CalculateAll only sets on some paths. The shares, Line S and
    ''' Line T are always reassigned, and NCP_CS_OverCombIncomeLimit_ is left alone because it can
    ''' be a user entry.
    ''' </summary>
    Private Sub ClearAll()
        CSPercentageUsed_ = 0
        CombinedCSAmount_ = 0
        ExcessIncomeOverCombCSIncomeLimit_ = 0
        NCP_CS_UptoCombIncomeLimit_ = 0
        LowIncomeAdjustmentApplicable_ = False
        LowIncomeBelowPowertyLine_ = False
        LUPayorIncome_.Amount = DBNull.Value
        LVSelfSupportReserveAmount_.Amount = DBNull.Value
        LWBCSAmt_.Amount = DBNull.Value
        ISBCSBelowPowerty_ = False
        BCSBelowPowertyAmt_.Amount = DBNull.Value
        LowIncomeAbovePowertyLine_ = False
        LXPayorIncome_.Amount = DBNull.Value
        LYSelfSupportReserveAmount_.Amount = DBNull.Value
        LZBCSAmt_.Amount = DBNull.Value
        ISBCSAbovePowerty_ = False
        BCSAbovePowertyAmt_.Amount = DBNull.Value
        FinalBasicCSAmt_ = 0
    End Sub

    ''' <summary>
    ''' Derives each worksheet line in order, since later lines read earlier ones. Format(..., "0")
    ''' results are rounded to whole numbers and then stored in Integer fields.
    ''' </summary>
    Private Sub CalculateAll()
        ClearAll()

        CSPercentageUsed_ = Common.GetCombinedChildSupportMultiplierPct(WorksheetBO_.NumOfChildren.GetAmount)
        ' Line H
        If WorksheetBO_.NetConbinedIncome() <= 130000 Then
            ExcessIncomeOverCombCSIncomeLimit_ = 0
            CombinedCSAmount_ = Format((WorksheetBO_.NetConbinedIncome() * CSPercentageUsed_) / 100, "0")
        Else
            ExcessIncomeOverCombCSIncomeLimit_ = (WorksheetBO_.NetConbinedIncome - 130000)
            CombinedCSAmount_ = Format((130000 * CSPercentageUsed_) / 100, "0")
        End If

        ' Line J =I* NCP%
        NCP_CS_UptoCombIncomeLimit_ = Format(CombinedCSAmount_ * NonCustBO_.IncomePercentage / 100, "0")

        ' Line K
        If CalcNCP_CS_OverCombIncomeLimitFlag Then
            NCP_CS_OverCombIncomeLimit_ = Format(ExcessIncomeOverCombCSIncomeLimit_ * (CSPercentageUsed_ / 100) * (NonCustBO_.IncomePercentage / 100), "0")
        End If
        ' Line  L=j+k
        NCP_CS_Share_ = NCP_CS_UptoCombIncomeLimit_ + NCP_CS_OverCombIncomeLimit_

        ' Line O
        ChildCareShare_ = Format(ChildCareExp_ * NonCustBO_.IncomePercentage / 100, "0")
        ' Line Q
        HealthCareShare_ = Format(HealthCareExp_ * NonCustBO_.IncomePercentage / 100, "0")
        ' Line S
        CalculatedBasicCSAmount_ = NCP_CS_Share_ + ChildCareShare_ + HealthCareShare_ + EduExpNCP_

        ' Line T  = C -S
        IncomeAfterCalcBasicCSAmount_ = NonCustBO_.NetIncome - CalculatedBasicCSAmount_

        '''''' Line  U, V, W X , Y , Z
        If Not (WorksheetBO_.NetConbinedIncome() = 0) Or Not (NonCustBO_.NetIncome = 0) Or Not (CustodialBO_.NetIncome = 0) Then
            ' Below 14702, Line T takes one of two branches split at 10890. For example, Line T
            ' 12000 takes the X, Y, Z branch, and 9000 takes U, V, W. At or above 14702, the final
            ' amount is Line S unchanged.
            LowIncomeAdjustmentApplicable_ = (IncomeAfterCalcBasicCSAmount_ < 14702)
            If LowIncomeAdjustmentApplicable_ Then
                LowIncomeBelowPowertyLine_ = (IncomeAfterCalcBasicCSAmount_ < 10890)
                LowIncomeAbovePowertyLine_ = (IncomeAfterCalcBasicCSAmount_ >= 10890)
                If LowIncomeBelowPowertyLine_ Then
                    ' Lines U, V, W
                    LUPayorIncome_.Amount = NonCustBO_.NetIncome
                    LVSelfSupportReserveAmount_.Amount = 14702
                    ' Line W is the payor's net income less the 14702 reserve, floored at 300.
                    ' Payor income 14800 gives 98, so the final amount becomes 300; payor income
                    ' 16000 gives 1298, which is kept.
                    LWBCSAmt_.Amount = LUPayorIncome_.GetAmount - LVSelfSupportReserveAmount_.GetAmount
                    ISBCSBelowPowerty_ = (LWBCSAmt_.GetAmount < 300)
                    If ISBCSBelowPowerty_ Then
                        BCSBelowPowertyAmt_.Amount = 300
                    Else
                        BCSBelowPowertyAmt_.Amount = LWBCSAmt_.Amount
                    End If
                    FinalBasicCSAmt_ = BCSBelowPowertyAmt_.Amount
                Else
                    ' Lines X, Y, Z
                    LXPayorIncome_.Amount = NonCustBO_.NetIncome
                    LYSelfSupportReserveAmount_.Amount = 14702
                    ' Same steps as Lines U, V, W, but with a floor of 600. Payor income 20000
                    ' gives 20000 - 14702 = 5298, which is kept as the final amount.
                    LZBCSAmt_.Amount = LXPayorIncome_.GetAmount - LYSelfSupportReserveAmount_.GetAmount
                    ISBCSAbovePowerty_ = (LZBCSAmt_.GetAmount < 600)
                    If ISBCSAbovePowerty_ Then
                        BCSAbovePowertyAmt_.Amount = 600
                    Else
                        BCSAbovePowertyAmt_.Amount = LZBCSAmt_.Amount
                    End If
                    FinalBasicCSAmt_ = BCSAbovePowertyAmt_.Amount
                End If
            Else
                FinalBasicCSAmt_ = CalculatedBasicCSAmount
            End If
        End If
        ' No refresh event while the manager is loading data, because setters skip recalculation
        ' then and the sheet would show partial values.
        If Manager_.LoadingData Then Exit Sub
        RaiseEvent CSSheetNeedRefresh()
    End Sub

    ''' <summary>
    ''' Copies inputs through the public setters rather than the fields, so each changed value marks
    ''' the case dirty and, outside loading, recalculates. The flag is copied before the Line K
    ''' amount, so the amount is only kept when the copied flag is False.
    ''' </summary>
    Friend Sub ImportData(ByVal CSBO As ChildSupport)
        With CSBO
            Me.CalcNCP_CS_OverCombIncomeLimitFlag = .CalcNCP_CS_OverCombIncomeLimitFlag
            Me.NCP_CS_OverCombIncomeLimit = .NCP_CS_OverCombIncomeLimit
            Me.ChildCareExp = .ChildCareExp
            Me.HealthCareExp = .HealthCareExp
            Me.EduExpNCP = .EduExpNCP
            Me.Comments = .Comments
            Me.Notes = .Notes
            Me.SeekingWorkFlag = .SeekingWorkFlag
            Me.WorkingFlag = .WorkingFlag
            Me.ElementaryEduFlag = .ElementaryEduFlag
            Me.SecondaryEduFlag = .SecondaryEduFlag
            Me.HigherEduFlag = .HigherEduFlag
            Me.VocationalTrainingFlag = .VocationalTrainingFlag
        End With
    End Sub

    ''' <summary>
    ''' Writes one ChildSupport element with the entered values and flags as attributes on the
    ''' manager's shared writer. The writer must already be open and inside the parent element, and
    ''' only this element is closed here.
    ''' </summary>
    Public Sub SaveData() Implements ISpousalWSXML.SaveData
        Dim writer As XmlTextWriter = Manager_.TextWriter
        writer.WriteStartElement("ChildSupport")

        ' Booleans and Integers are converted implicitly to their string form, such as "True" or
        ' "15300". Attribute names differ from some property names, for example "SeekingWork" for
        ' SeekingWorkFlag.
        writer.WriteAttributeString("NCP_CS_OverCombIncomeLimitFlag", CalcNCP_CS_OverCombIncomeLimitFlag_)
        writer.WriteAttributeString("NCP_CS_OverCombIncomeLimit", NCP_CS_OverCombIncomeLimit_)
        writer.WriteAttributeString("ChildCareExp", ChildCareExp_)
        writer.WriteAttributeString("HealthCareExp", HealthCareExp_)
        writer.WriteAttributeString("EduExpNCP", EduExpNCP_)
        writer.WriteAttributeString("Comments", Comments_)
        writer.WriteAttributeString("Notes", Notes_)
        writer.WriteAttributeString("SeekingWork", SeekingWorkFlag_)
        writer.WriteAttributeString("Working", WorkingFlag_)
        writer.WriteAttributeString("ElementaryEdu", ElementaryEduFlag_)
        writer.WriteAttributeString("SecondaryEdu", SecondaryEduFlag_)
        writer.WriteAttributeString("HigherEdu", HigherEduFlag_)
        writer.WriteAttributeString("VocationalTraining", VocationalTrainingFlag_)

        writer.WriteEndElement()
        ' Only drops the local reference; the manager's writer stays open for the next section.
        writer = Nothing
    End Sub

    '-------------------------------------------------------------------

    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim s As String = Nothing
            Dim enmPlaintiff As Common.PlaintiffIs
            Dim intBaseLineAmt As Integer
            Select Case SubObjName1
                Case Is = "M"
                    s = Me.MotherBO.GetFieldData(SubObjName2, FieldName)
                Case Is = "F"
                    s = Me.FatherBO.GetFieldData(SubObjName2, FieldName)
                Case Is = "CP"
                    s = Me.CustodialBO.GetFieldData(SubObjName2, FieldName)
                Case Is = "NCP"
                    s = Me.NonCustBO.GetFieldData(SubObjName2, FieldName)
                Case Is = ""
                    Select Case FieldName
                        ' When the attorney is for the husband, this reports whether the plaintiff
                        ' is custodial; when for the wife, whether the defendant is. Any custodial
                        ' value other than the one tested yields "Noncustodial", and an attorney
                        ' value of neither kind leaves "".
                        Case "SubByCPOrNCP"
                            s = ""
                            enmPlaintiff = Manager_.GeneralInfoBO.PlaintiffIs()
                            Select Case Manager_.GeneralInfoBO.AttorneyFor()
                                Case Common.AttorneyForType.Husband
                                    If enmPlaintiff = Common.PlaintiffIs.Wife Then
                                        If WorksheetBO_.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                                            s = "Custodial"
                                        Else
                                            s = "Noncustodial"
                                        End If
                                    ElseIf enmPlaintiff = Common.PlaintiffIs.Husband Then
                                        If WorksheetBO_.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
                                            s = "Custodial"
                                        Else
                                            s = "Noncustodial"
                                        End If
                                    End If
                                Case Common.AttorneyForType.Wife
                                    If enmPlaintiff = Common.PlaintiffIs.Wife Then
                                        If WorksheetBO_.CustodialParentIs = Common.CustodialParentIs.Husb_is_Custodian Then
                                            s = "Custodial"
                                        Else
                                            s = "Noncustodial"
                                        End If
                                    ElseIf enmPlaintiff = Common.PlaintiffIs.Husband Then
                                        If WorksheetBO_.CustodialParentIs = Common.CustodialParentIs.Wife_is_Custodian Then
                                            s = "Custodial"
                                        Else
                                            s = "Noncustodial"
                                        End If
                                    End If
                            End Select
                        Case "CombNI"
                            ' Sums the mother's and father's net incomes here rather than reading
                            ' the worksheet's combined income.
                            intBaseLineAmt = Me.MotherBO.NetIncome + Me.FatherBO.NetIncome
                            ' The second format section handles negatives with parentheses. 1234
                            ' prints as "$1,234".
                            s = Format(intBaseLineAmt, "$#,##0;($-#,##0)")
                        Case "CSPctUsed"
                            s = Format(Me.CSPercentageUsed, "#,##0;(-#,##0)")
                        Case "CombCSAmt"
                            s = Format(Me.CombinedCSAmount, "$#,##0;($-#,##0)")
                        Case "LJValue"
                            s = Format(Me.NCP_CS_UptoCombIncomeLimit, "$#,##0;($-#,##0)")
                        Case "ExcessIncome"
                            s = Format(Me.ExcessIncomeOverCombCSIncomeLimit, "$#,##0;($-#,##0)")
                        Case "LKValue"
                            s = Format(Me.NCP_CS_OverCombIncomeLimit, "$#,##0;($-#,##0)")
                        Case "LLValue"
                            s = Format(Me.NCP_CS_Share, "$#,##0;($-#,##0)")
                        Case "ChildCareCost"
                            s = Format(Me.ChildCareExp, "$#,##0;($-#,##0)")
                        Case "ChildCareShare"
                            s = Format(Me.ChildCareShare, "$#,##0;($-#,##0)")
                        Case "HealthCareExp"
                            s = Format(Me.HealthCareExp, "$#,##0;($-#,##0)")
                        Case "HealthCareShare"
                            s = Format(Me.HealthCareShare, "$#,##0;($-#,##0)")
                        Case "EduExp"
                            s = Format(Me.EduExpNCP, "$#,##0;($-#,##0)")
                        Case "chkSeekingWork"
                            ' Boolean flags are returned through implicit conversion as "True" or
                            ' "False".
                            s = Me.SeekingWorkFlag
                        Case "chkWorking"
                            s = Me.WorkingFlag
                        Case "chkEleEdu"
                            s = Me.ElementaryEduFlag
                        Case "chkSecEdu"
                            s = Me.SecondaryEduFlag
                        Case "chkHigherEdu"
                            s = Me.HigherEduFlag
                        Case "chkVocational"
                            s = Me.VocationalTrainingFlag
                        Case "BCS"
                            s = Format(Me.CalculatedBasicCSAmount, "$#,##0;($-#,##0)")
                        Case "LTValue"
                            s = Format(Me.IncomeAfterCalcBasicCSAmount, "$#,##0;($-#,##0)")
                        Case "LUValue"
                            ' Low-income lines use the amount object's own print text, so lines
                            ' blanked by ClearAll print as that object formats an empty value.
                            s = Me.LUPayorIncome.GetPrintAmount
                        Case "LVValue"
                            s = Me.LVSelfSupportReserveAmount.GetPrintAmount
                        Case "LWValue"
                            s = Me.LWBCSAmt.GetPrintAmount
                        Case "BelowPowertyCSMsg"
                            s = ""
                            If Me.ISBCSBelowPowerty Then
                                ' The message is shown only when the floor of 300 replaced Line W,
                                ' matching the test in CalculateAll.
                                s = "Line W is less than $" & 300
                            End If
                        Case "BelowPowertyBCS"
                            s = Me.BCSBelowPowertyAmt.GetPrintAmount
                        Case "LXValue"
                            s = Me.LXPayorIncome.GetPrintAmount
                        Case "LYValue"
                            s = Me.LYSelfSupportReserveAmount.GetPrintAmount
                        Case "LZValue"
                            s = Me.LZBCSAmt.GetPrintAmount
                        Case "AbovePowertyCSMsg"
                            s = ""
                            If Me.ISBCSAbovePowerty Then
                                s = "Line Z is less than $" & 600
                            End If
                        Case "AbovePowertyBCS"
                            s = Me.BCSAbovePowertyAmt.GetPrintAmount
                        Case "Comments"
                            s = Me.Comments
                        Case "FinalBasicCSAmt"
                            s = Format(Me.FinalBasicCSAmt, "$#,##0;($-#,##0)")
                    End Select
            End Select
            ' Reached for an unknown field name, or when a party lookup returns Nothing. Tags that
            ' match always set s, even to "".
            If s Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return s
        End Get
    End Property

End Class
