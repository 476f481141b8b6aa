' Keeps one case's header data for its parent Purchase: loan type, file, loan and case numbers,
' status, transaction and representation types, amounts, key dates, preparer and notary details,
' and notes. Each property setter compares the new value with the stored one and, only on a
' change, raises the parent manager's dirty flag before storing it. GetFieldData is the default
' indexed property that turns a line name and field tag into a display string. It formats amounts,
' blanks unset dates, and hands line "C" on to the borrower or seller party group and the mortgage
' amount on to the parent's Group200. Save writes every field as attributes of one "b" element on
' the manager's shared XmlTextWriter.
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.Common.Constants
Imports System.Xml
#Region " grpB "
Public Class grpB
    ''' <summary>
    ''' The owning Purchase, stored once by the constructor and never replaced. Setters that change
    ''' a value, the party and MortAmount lookups in GetFieldData, and Save all reach through it, so
    ''' they fail if it is Nothing.
    ''' </summary>
    Private ParentBO_ As Purchase
#Region " Constants "
    ''' <summary>
    ''' Single-letter field tags that GetFieldData accepts on line L0. Each one answers "True" or
    ''' "False" according to whether LoanType equals the matching LoanType member.
    ''' </summary>
    Private Const c_FHA As String = "F"
    Private Const c_RHS As String = "R"
    Private Const c_Unins As String = "U"
    Private Const c_VA As String = "V"
    Private Const c_Ins As String = "I"
#End Region
#Region " Private member variables "
    ''' <summary>
    ''' Initial values of a new, unloaded group: FHA loan type, Pending status, no transaction type,
    ''' both parties represented, and empty strings and zero amounts elsewhere.
    ''' </summary>
    Private LType_ As LoanType = LoanType.FHA
    Private FileNo_ As String = ""
    Private LoanNo_ As String = ""
    Private Creator_ As String = ""
    Private MortInsCaseNo_ As String = ""
    Private StatusID_ As StatusType = StatusType.Pending
    Private FileTitle_ As String = ""
    Private TransType_ As CaseTransType = CaseTransType.NONE
    Private RepType_ As CaseRepresentType = CaseRepresentType.BOTH
    ''' <summary>
    ''' DateTime.MinValue is the "no date" marker: the *Exists getters compare against it, and
    ''' GetFieldData then renders the date as an empty string.
    ''' </summary>
    Private ContractDt_ As DateTime = DateTime.MinValue
    ''' <summary>
    ''' The *DtExists_ flags are written only by the *Exists setters. The *Exists getters ignore
    ''' them and derive their answer from the date itself.
    ''' </summary>
    Private ContractDtExists_ As Boolean = False
    Private ContCloseDt_ As DateTime = DateTime.MinValue
    Private ContCloseDtExists_ As Boolean = False
    ''' <summary>
    ''' GetFieldData renders a zero amount as an empty string, except BalDueAtClosing, which renders
    ''' as "0".
    ''' </summary>
    Private TransAmt_ As Double = 0.0
    Private InitAmt_ As Double = 0.0
    Private InitialDt_ As DateTime = DateTime.MinValue
    Private InitialDtExists_ As Boolean = False
    Private SecondDepositAmt_ As Double = 0.0
    Private SecondDepositDt_ As DateTime = DateTime.MinValue
    Private SecondDepositDtExists_ As Boolean = False
    Private TotDepAmt_ As Double = 0.0
    Private MortContingDt_ As DateTime = DateTime.MinValue
    Private MortContingDtExists_ As Boolean = False
    Private SellerConcession_ As Double = 0.0
    Private ConcessionPctFlag_ As Boolean = False
    Private InspectionDt_ As DateTime = DateTime.MinValue
    Private InspectionDtExists_ As Boolean = False
    Private DetailDesc_ As String = ""
    Private PreparedBy_ As String = ""
    Private PrepairerTitle_ As String = ""
    Private PrepairerInit_ As String = ""
    Private NotaryName_ As String = ""
    Private NotaryTitle_ As String = ""
    Private Notes_ As String = ""
    Private BalDueAtClosing_ As Double = 0.0
    Private EscrowAgent_ As String = ""
#End Region
    ''' <summary>
    ''' Friend, so only code in the same assembly creates groups. The parent reference is kept, not
    ''' copied.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    ' this boolean marks dirtiness of grpB; a proper manager's MarkDirty property is set.
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

#Region " Properties "
    ''' <summary>
    ''' Every setter below follows one pattern: an equal value returns early, so assigning the
    ''' current value never marks the manager dirty. For Strings, VB's = treats Nothing and "" as
    ''' equal, so assigning Nothing to an empty field is ignored too.
    ''' </summary>
    Public Property LoanType() As LoanType
        Get
            Return LType_
        End Get
        Set(ByVal vNewValue As LoanType)
            If LType_ = vNewValue Then Return
            MarkDirty = True
            LType_ = vNewValue
        End Set
    End Property
    Public Property FileNum() As String
        Get
            Return FileNo_
        End Get
        Set(ByVal vNewValue As String)
            If FileNo_ = vNewValue Then Return
            MarkDirty = True
            FileNo_ = vNewValue
        End Set
    End Property
    Public Property LoanNum() As String
        Get
            Return LoanNo_
        End Get
        Set(ByVal vNewValue As String)
            If LoanNo_ = vNewValue Then Return
            MarkDirty = True
            LoanNo_ = vNewValue
        End Set
    End Property
    Public Property CreatedBy() As String
        Get
            Return Creator_
        End Get
        Set(ByVal vNewValue As String)
            If Creator_ = vNewValue Then Return
            MarkDirty = True
            Creator_ = vNewValue
        End Set
    End Property
    Public Property MortInsCaseNum() As String
        Get
            Return MortInsCaseNo_
        End Get
        Set(ByVal vNewValue As String)
            If MortInsCaseNo_ = vNewValue Then Return
            MarkDirty = True
            MortInsCaseNo_ = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Exposes the StatusType enum as an Integer. The setter casts any integer without a range
    ''' check, so an undefined number is stored as is and written out by Save.
    ''' </summary>
    Public Property StatusID() As Integer
        Get
            Return CType(StatusID_, Integer)
        End Get
        Set(ByVal vNewValue As Integer)
            If CType(StatusID_, Integer) = vNewValue Then Return
            MarkDirty = True
            StatusID_ = CType(vNewValue, StatusType)
        End Set
    End Property
    Public Property FileTitle() As String
        Get
            Return FileTitle_
        End Get
        Set(ByVal vNewValue As String)
            If FileTitle_ = vNewValue Then Return
            MarkDirty = True
            FileTitle_ = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Integer view of CaseTransType, with the same unchecked cast as StatusID. GetFieldData's
    ''' "TransType" tag returns the enum member name, which is the digits for an undefined value.
    ''' </summary>
    Public Property TransactionType() As Integer
        Get
            Return CType(TransType_, Integer)
        End Get
        Set(ByVal vNewValue As Integer)
            If CType(TransType_, Integer) = vNewValue Then Return
            MarkDirty = True
            TransType_ = CType(vNewValue, CaseTransType)
        End Set
    End Property
    ''' <summary>
    ''' Integer view of CaseRepresentType. The value chooses which party group answers line "C" in
    ''' GetFieldData.
    ''' </summary>
    Public Property RepresentType() As Integer
        Get
            Return CType(RepType_, Integer)
        End Get
        Set(ByVal vNewValue As Integer)
            If CType(RepType_, Integer) = vNewValue Then Return
            MarkDirty = True
            RepType_ = CType(vNewValue, CaseRepresentType)
        End Set
    End Property
    ''' <summary>
    ''' Amount setters compare Doubles exactly, so a value that differs only by rounding noise still
    ''' counts as a change and marks the manager dirty.
    ''' </summary>
    Public Property TransactionAmount() As Double
        Get
            Return TransAmt_
        End Get
        Set(ByVal vNewValue As Double)
            If TransAmt_ = vNewValue Then Return
            MarkDirty = True
            TransAmt_ = vNewValue
        End Set
    End Property
    Public Property InitialAmount() As Double
        Get
            Return InitAmt_
        End Get
        Set(ByVal vNewValue As Double)
            If InitAmt_ = vNewValue Then Return
            MarkDirty = True
            InitAmt_ = vNewValue
        End Set
    End Property
    Public Property SecondDepositAmount() As Double
        Get
            Return SecondDepositAmt_
        End Get
        Set(ByVal vNewValue As Double)
            If SecondDepositAmt_ = vNewValue Then Return
            MarkDirty = True
            SecondDepositAmt_ = vNewValue
        End Set
    End Property
    Public Property TotalDeposit() As Double
        Get
            Return TotDepAmt_
        End Get
        Set(ByVal vNewValue As Double)
            If TotDepAmt_ = vNewValue Then Return
            MarkDirty = True
            TotDepAmt_ = vNewValue
        End Set
    End Property
    Public Property BalDueAtClosing() As Double
        Get
            Return BalDueAtClosing_
        End Get
        Set(ByVal vNewValue As Double)
            If BalDueAtClosing_ = vNewValue Then Return
            MarkDirty = True
            BalDueAtClosing_ = vNewValue
        End Set
    End Property
    Public Property SellerConcession() As Double
        Get
            Return SellerConcession_
        End Get
        Set(ByVal vNewValue As Double)
            If SellerConcession_ = vNewValue Then Return
            MarkDirty = True
            SellerConcession_ = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Saved and rendered as the text "True" or "False". No code here applies it to
    ''' SellerConcession.
    ''' </summary>
    Public Property IsConcessionPercentage() As Boolean
        Get
            Return ConcessionPctFlag_
        End Get
        Set(ByVal vNewValue As Boolean)
            If ConcessionPctFlag_ = vNewValue Then Return
            MarkDirty = True
            ConcessionPctFlag_ = vNewValue
        End Set
    End Property
    Public Property DetailDescription() As String
        Get
            Return DetailDesc_
        End Get
        Set(ByVal vNewValue As String)
            If DetailDesc_ = vNewValue Then Return
            MarkDirty = True
            DetailDesc_ = vNewValue
        End Set
    End Property
    Public Property EscrowAgent() As String
        Get
            Return EscrowAgent_
        End Get
        Set(ByVal vNewValue As String)
            If EscrowAgent_ = vNewValue Then Return
            MarkDirty = True
            EscrowAgent_ = vNewValue
        End Set
    End Property
    Public Property PreparedBy() As String
        Get
            Return PreparedBy_
        End Get
        Set(ByVal vNewValue As String)
            If PreparedBy_ = vNewValue Then Return
            MarkDirty = True
            PreparedBy_ = vNewValue
        End Set
    End Property
    Public Property PrepairerTitle() As String
        Get
            Return PrepairerTitle_
        End Get
        Set(ByVal vNewValue As String)
            If PrepairerTitle_ = vNewValue Then Return
            MarkDirty = True
            PrepairerTitle_ = vNewValue
        End Set
    End Property
    Public Property PrepairerInitials() As String
        Get
            Return PrepairerInit_
        End Get
        Set(ByVal vNewValue As String)
            If PrepairerInit_ = vNewValue Then Return
            MarkDirty = True
            PrepairerInit_ = vNewValue
        End Set
    End Property
    Public Property NotaryName() As String
        Get
            Return NotaryName_
        End Get
        Set(ByVal vNewValue As String)
            If NotaryName_ = vNewValue Then Return
            MarkDirty = True
            NotaryName_ = vNewValue
        End Set
    End Property
    Public Property NotaryTitle() As String
        Get
            Return NotaryTitle_
        End Get
        Set(ByVal vNewValue As String)
            If NotaryTitle_ = vNewValue Then Return
            MarkDirty = True
            NotaryTitle_ = vNewValue
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal vNewValue As String)
            If Notes_ = vNewValue Then Return
            MarkDirty = True
            Notes_ = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' The getter formats with the current culture's short date pattern. The setter parses the
    ''' string with CType under that culture, so unparsable text throws InvalidCastException. Only
    ''' the date part is compared and stored: setting "3/5/2010 14:30" stores midnight of that day,
    ''' and a later "3/5/2010 09:00" counts as equal and is ignored.
    ''' </summary>
    Public Property ContractDate() As String
        Get
            ' return only the date components
            Return ContractDt_.ToShortDateString
        End Get
        Set(ByVal vNewValue As String)
            ' take only the date components
            If ContractDt_.ToShortDateString = CType(vNewValue, Date).ToShortDateString Then Return
            MarkDirty = True
            ContractDt_ = CType(CType(vNewValue, Date).ToShortDateString, Date)
        End Set
    End Property
    ''' <summary>
    ''' The getter answers True whenever the date differs from MinValue, whatever the flag holds.
    ''' Setting False marks dirty if the flag changes and then resets the date through ContractDate,
    ''' which marks dirty again if a date was set. Setting True leaves the date alone, so the getter
    ''' stays False until a real date is assigned.
    ''' </summary>
    Public Property ContractDateExists() As Boolean
        Get
            Return ContractDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal vNewValue As Boolean)
            If ContractDtExists_ <> vNewValue Then
                MarkDirty = True
                ContractDtExists_ = vNewValue
            End If
            If Not ContractDtExists_ Then
                ContractDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same date-only parse, compare and store as ContractDate.
    ''' </summary>
    Public Property ContCloseDate() As String
        Get
            ' return only the date components
            Return ContCloseDt_.ToShortDateString
        End Get
        Set(ByVal vNewValue As String)
            ' take only the date components
            If ContCloseDt_.ToShortDateString = CType(vNewValue, Date).ToShortDateString Then Return
            MarkDirty = True
            ContCloseDt_ = CType(CType(vNewValue, Date).ToShortDateString, Date)
        End Set
    End Property
    ''' <summary>
    ''' Same derivation and reset behaviour as ContractDateExists, applied to the closing date.
    ''' </summary>
    Public Property ContCloseDateExists() As Boolean
        Get
            Return ContCloseDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal vNewValue As Boolean)
            If ContCloseDtExists_ <> vNewValue Then
                MarkDirty = True
                ContCloseDtExists_ = vNewValue
            End If
            If Not ContCloseDtExists_ Then
                ContCloseDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same date-only handling as ContractDate, for the initial deposit date.
    ''' </summary>
    Public Property InitialDate() As String
        Get
            ' return only the date components
            Return InitialDt_.ToShortDateString
        End Get
        Set(ByVal vNewValue As String)
            ' take only the date components
            If InitialDt_.ToShortDateString = CType(vNewValue, Date).ToShortDateString Then Return
            MarkDirty = True
            InitialDt_ = CType(CType(vNewValue, Date).ToShortDateString, Date)
        End Set
    End Property
    ''' <summary>
    ''' The getter is derived from InitialDt_. Passing False clears the date to MinValue.
    ''' </summary>
    Public Property InitialDateExists() As Boolean
        Get
            Return InitialDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal vNewValue As Boolean)
            If InitialDtExists_ <> vNewValue Then
                MarkDirty = True
                InitialDtExists_ = vNewValue
            End If
            If Not InitialDtExists_ Then
                InitialDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same date-only handling, for the second deposit date.
    ''' </summary>
    Public Property SecondDepositDate() As String
        Get
            ' return only the date components
            Return SecondDepositDt_.ToShortDateString
        End Get
        Set(ByVal vNewValue As String)
            ' take only the date components
            If SecondDepositDt_.ToShortDateString = CType(vNewValue, Date).ToShortDateString Then Return
            MarkDirty = True
            SecondDepositDt_ = CType(CType(vNewValue, Date).ToShortDateString, Date)
        End Set
    End Property
    ''' <summary>
    ''' Passing False clears SecondDepositDt_ to MinValue; the getter reads only the date.
    ''' </summary>
    Public Property SecondDepositDateExists() As Boolean
        Get
            Return SecondDepositDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal vNewValue As Boolean)
            If SecondDepositDtExists_ <> vNewValue Then
                MarkDirty = True
                SecondDepositDtExists_ = vNewValue
            End If
            If Not SecondDepositDtExists_ Then
                SecondDepositDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same date-only handling, for the mortgage contingency date.
    ''' </summary>
    Public Property MortContingDate() As String
        Get
            ' return only the date components
            Return MortContingDt_.ToShortDateString
        End Get
        Set(ByVal vNewValue As String)
            ' take only the date components
            If MortContingDt_.ToShortDateString = CType(vNewValue, Date).ToShortDateString Then Return
            MarkDirty = True
            MortContingDt_ = CType(CType(vNewValue, Date).ToShortDateString, Date)
        End Set
    End Property
    ''' <summary>
    ''' Passing False clears MortContingDt_ to MinValue; the getter reads only the date.
    ''' </summary>
    Public Property MortContingDateExists() As Boolean
        Get
            Return MortContingDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal vNewValue As Boolean)
            If MortContingDtExists_ <> vNewValue Then
                MarkDirty = True
                MortContingDtExists_ = vNewValue
            End If
            If Not MortContingDtExists_ Then
                MortContingDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same date-only handling, for the inspection date.
    ''' </summary>
    Public Property InspectionDate() As String
        Get
            ' return only the date components
            Return InspectionDt_.ToShortDateString
        End Get
        Set(ByVal vNewValue As String)
            ' take only the date components
            If InspectionDt_.ToShortDateString = CType(vNewValue, Date).ToShortDateString Then Return
            MarkDirty = True
            InspectionDt_ = CType(CType(vNewValue, Date).ToShortDateString, Date)
        End Set
    End Property
    ''' <summary>
    ''' Passing False clears InspectionDt_ to MinValue; the getter reads only the date.
    ''' </summary>
    Public Property InspectionDateExists() As Boolean
        Get
            Return InspectionDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal vNewValue As Boolean)
            If InspectionDtExists_ <> vNewValue Then
                MarkDirty = True
                InspectionDtExists_ = vNewValue
            End If
            If Not InspectionDtExists_ Then
                InspectionDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region

#Region " DataLoading "
    '''<summary>
    ''' This method targets a specific field in an section.
    ''' reads the data in Sting format from the field
    ''' </summary>
    ''' <param name="LineName">Line name:L1</param>
    ''' <param name="FieldName">field name: SellerName</param>
    ''' <returns>returns the string value for the property</returns>
    ''' <remarks></remarks>
    Friend Default ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            ' Nothing means "tag not handled". Any line or tag that no case assigns falls through
            ' to the throw at the end, so every recognised tag must assign a non-Nothing string,
            ' even an empty one. LoadType is used only when line "C" is passed on to a party
            ' group.
            Dim FieldValue As String = Nothing
            Dim BaseParty As grpParty
            ' Only "L0", served from this group's own fields, and "C", served by a party group,
            ' are recognised. Any other line name ends in the exception.
            Select Case LineName
                Case "L0"
                    Dim FieldProperty As String = FieldName
                    Select Case FieldProperty
                        ' These two tags return fixed text that does not depend on any stored
                        ' field.
                        Case "ESVer"
                            FieldValue = "Example HUD 5.0 ©2009-2011 Example Vendor LLC."
                        Case "ESVer1"
                            FieldValue = "© 2009-2011 Example Vendor. Previous editions are obsolete."
                        Case "FileNum"
                            FieldValue = FileNum
                        Case "LoanNum"
                            FieldValue = LoanNum
                        Case "MortInsCaseNum"
                            FieldValue = MortInsCaseNum
                        ' CType of a Boolean to String gives "True" or "False". With LoanType set
                        ' to VA, tag "V" returns "True" and tag "F" returns "False".
                        Case c_FHA
                            FieldValue = CType(LoanType = Constants.LoanType.FHA, String)
                        Case c_RHS
                            FieldValue = CType(LoanType = Constants.LoanType.RHS, String)
                        Case c_Unins
                            FieldValue = CType(LoanType = Constants.LoanType.Uninsured, String)
                        Case c_VA
                            FieldValue = CType(LoanType = Constants.LoanType.VA, String)
                        Case c_Ins
                            FieldValue = CType(LoanType = Constants.LoanType.Insured, String)
                        ' A zero amount gives an empty string. Any other amount uses "#,##0.00"
                        ' with the current culture's separators, so 1234.5 gives "1,234.50" under
                        ' en-US.
                        Case "InitialAmt"
                            FieldValue = ""
                            If InitialAmount <> 0 Then
                                FieldValue = Format(InitialAmount, "#,##0.00")
                            End If
                        Case "FileTitle"
                            FieldValue = FileTitle
                        ' Returns the enum member name. Save, by contrast, writes the numeric
                        ' value of the same field.
                        Case "TransType"
                            FieldValue = TransType_.ToString
                        Case "RepresentType"
                            FieldValue = RepType_.ToString
                        ' A date still at MinValue renders as an empty string. A set date renders
                        ' as the culture's short date with no time.
                        Case "ContractDate"
                            If ContractDateExists Then
                                FieldValue = ContractDate
                            Else
                                FieldValue = ""
                            End If
                        Case "ContCloseDate"
                            If ContCloseDateExists Then
                                FieldValue = ContCloseDate
                            Else
                                FieldValue = ""
                            End If
                        Case "TransAmt"
                            FieldValue = ""
                            If TransactionAmount <> 0 Then
                                FieldValue = Format(TransactionAmount, "#,##0.00")
                            End If
                        Case "InitialAmt"
                            FieldValue = ""
                            If InitialAmount <> 0 Then
                                FieldValue = Format(InitialAmount, "#,##0.00")
                            End If
                        Case "InitialDate"
                            If InitialDateExists Then
                                FieldValue = InitialDate
                            Else
                                FieldValue = ""
                            End If
                        Case "SecDepositAmt"
                            FieldValue = ""
                            If SecondDepositAmount <> 0 Then
                                FieldValue = Format(SecondDepositAmount, "#,##0.00")
                            End If
                        Case "SecDepositDate"
                            If SecondDepositDateExists Then
                                FieldValue = SecondDepositDate
                            Else
                                FieldValue = ""
                            End If

                        Case "TotDepAmt"
                            FieldValue = ""
                            If TotalDeposit <> 0 Then
                                FieldValue = Format(TotalDeposit, "#,##0.00")
                            End If

                            ' Puting this dirty piece of code to preserve the symmertry in the loading propety.
                            ' --  Mortgage amount is the total loan amount. And total loan amount is one of the variables in many
                            ' --   of the hud calculations. Currently it is loaded in the latter part of this same procedure.
                            ' --   Moreover, the section 200 loaded after this line. So this Cirlular reference to mortagage amount 
                            ' --   raises a null exception. It is necessary to calculate the 100 percent deposit and get the difference 
                            ' --   to get the amount that needs to be financed. In all invidual routines which deal with the case
                            ' --   where percent deposits of initial and second depost were entered....
                            ' -- ... the total deposit will be used to calculate the difference and correct field values will be set.
                        Case "MortAmount"
                            FieldValue = ""
                            ' The parent's Group200 is read through its default indexed property,
                            ' always as Textual whatever LoadType was passed. Its answer is
                            ' returned unchanged, and if it is Nothing the exception below names
                            ' this group's tag.
                            FieldValue = ParentBO_.Group200("L2", "Amt", Constants.DataType.Textual)
                        Case "BalDueAtClosing"
                            ' Unlike the other amounts, zero renders as "0" here rather than as an
                            ' empty string.
                            FieldValue = "0"
                            If BalDueAtClosing <> 0 Then
                                FieldValue = Format(BalDueAtClosing, "#,##0.00")
                            End If
                        Case "EscrowAgent"
                            FieldValue = EscrowAgent
                        Case "MortContDate"
                            If MortContingDateExists Then
                                FieldValue = MortContingDate
                            Else
                                FieldValue = ""
                            End If
                        Case "SellerConcession"
                            FieldValue = ""
                            If SellerConcession <> 0 Then
                                FieldValue = Format(SellerConcession, "#,##0.00")
                            End If
                        Case "ConcessionPctFlag"
                            ' Boolean.ToString gives "True" or "False".
                            FieldValue = IsConcessionPercentage.ToString

                        Case "InspectionDate"
                            If InspectionDateExists Then
                                FieldValue = InspectionDate
                            Else
                                FieldValue = ""
                            End If
                        Case "DetailDescription"
                            FieldValue = DetailDescription
                        Case "PreparedBy"
                            FieldValue = PreparedBy
                        Case "PreparerTitle"
                            FieldValue = PrepairerTitle
                        Case "PreparerInitials"
                            FieldValue = PrepairerInitials
                        Case "NotaryName"
                            FieldValue = NotaryName
                        Case "NotaryTitle"
                            FieldValue = NotaryTitle
                        Case "Notes"
                            FieldValue = Notes
                        ' Each of the three check tags answers "True" only for its own
                        ' CaseTransType. With NONE, or any other value, all three answer "False".
                        Case "chkPurchase"
                            FieldValue = CType(False, String)
                            If TransType_ = CaseTransType.PURCHASE Then
                                FieldValue = CType(True, String)
                            End If
                        Case "chkRefinance"
                            FieldValue = CType(False, String)
                            If TransType_ = CaseTransType.REFINANCE Then
                                FieldValue = CType(True, String)
                            End If
                        Case "chkSale"
                            FieldValue = CType(False, String)
                            If TransType_ = CaseTransType.SALE Then
                                FieldValue = CType(True, String)
                            End If
                    End Select
                Case "C"
                    ' Defining BaseParty as grpParty, variable which collects the borrower or seller group based on the RepType. 
                    ' This is used to extract further data form the party group.
                    BaseParty = Nothing
                    ' BOTH is served by the borrower group. Any RepType_ value outside the listed
                    ' members leaves BaseParty Nothing, so FieldValue stays Nothing and the
                    ' request ends in the exception.
                    Select Case RepType_
                        Case CaseRepresentType.BORROWER, CaseRepresentType.BOTH
                            BaseParty = ParentBO_.Borrower
                        Case CaseRepresentType.SELLER
                            BaseParty = ParentBO_.Seller
                    End Select
                    If Not BaseParty Is Nothing Then
                        ' The party group is always asked for its line "L0", with the caller's
                        ' field tag and load type, through its default indexed property.
                        FieldValue = BaseParty("L0", FieldName, LoadType)
                    End If
            End Select
            ' An unknown line or tag, or a party lookup that returned Nothing, lands here. For
            ' example, line "L9" with tag "Foo" raises a message that starts "L9.Foo".
            If FieldValue Is Nothing Then
                Throw New System.Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return FieldValue
        End Get
    End Property
#End Region

#Region " DataSaving "
    ''' <summary>
    ''' Appends a single "b" element to the manager's shared writer. It opens no document and closes
    ''' no outer element, so it must be called while the parent element is open and in its place in
    ''' the output. It does not clear the dirty flag.
    ''' </summary>
    Friend Sub Save()
        Dim XmlTW As XmlTextWriter = ParentBO_.Manager.TextWriter
        XmlTW.WriteStartElement("b")
        ' CType of an enum to String gives its numeric value, so loanOption, Status, transType and
        ' RepresentType are stored as numbers, unlike the names GetFieldData returns.
        XmlTW.WriteAttributeString("loanOption", CType(LType_, String))
        XmlTW.WriteAttributeString("fileNo_6", FileNo_)
        XmlTW.WriteAttributeString("loanNo_7", LoanNo_)
        XmlTW.WriteAttributeString("caseNo_8", MortInsCaseNo_)
        XmlTW.WriteAttributeString("createdBy", Creator_)
        XmlTW.WriteAttributeString("Status", CType(StatusID_, String))
        XmlTW.WriteAttributeString("FileTitle", FileTitle_)
        XmlTW.WriteAttributeString("transType", CType(TransType_, String))
        XmlTW.WriteAttributeString("RepresentType", CType(RepType_, String))
        ' Dates are written through the public properties as current-culture short dates. An unset
        ' date is written as MinValue's short date rather than an empty string, and no *Exists
        ' flag is written, so whether a date exists can only be recovered by comparing it with
        ' MinValue, as the getters do.
        XmlTW.WriteAttributeString("ContractDate", ContractDate)
        XmlTW.WriteAttributeString("ContCloseDate", ContCloseDate)
        ' Doubles become text through CType with the current culture, so the decimal separator in
        ' the attribute follows that culture.
        XmlTW.WriteAttributeString("TransAmt", CType(TransAmt_, String))
        XmlTW.WriteAttributeString("InitialAmt", CType(InitAmt_, String))
        XmlTW.WriteAttributeString("InitialDate", InitialDate)
        XmlTW.WriteAttributeString("SecDepositAmt", CType(SecondDepositAmt_, String))
        XmlTW.WriteAttributeString("SecDepositDate", SecondDepositDate)
        XmlTW.WriteAttributeString("TotDepAmt", CType(TotDepAmt_, String))
        XmlTW.WriteAttributeString("MortContDate", MortContingDate)
        XmlTW.WriteAttributeString("SellerConcession", CType(SellerConcession_, String))
        ' The flag is written as the text "True" or "False", not as a number.
        XmlTW.WriteAttributeString("ConcessionPctFlag", IsConcessionPercentage.ToString)
        XmlTW.WriteAttributeString("InspectionDate", InspectionDate)
        XmlTW.WriteAttributeString("DetailDesc", DetailDesc_)
        XmlTW.WriteAttributeString("PreparedBy", PreparedBy_)
        XmlTW.WriteAttributeString("PrepairerTitle", PrepairerTitle_)
        XmlTW.WriteAttributeString("PrepairerInit", PrepairerInit_)
        XmlTW.WriteAttributeString("NotaryName", NotaryName_)
        XmlTW.WriteAttributeString("NotaryTitle", NotaryTitle_)
        ' Unlike GetFieldData, the raw value is written here, so a zero balance is stored as "0"
        ' rather than being formatted.
        XmlTW.WriteAttributeString("bal_due_at_closing", CType(BalDueAtClosing_, String))
        XmlTW.WriteAttributeString("escrow_agent", EscrowAgent)
        XmlTW.WriteAttributeString("Notes", Notes_)
        XmlTW.WriteEndElement()
        ' Clears only this local reference. The writer itself belongs to the manager and stays
        ' open for the sections written after this one.
        XmlTW = Nothing
    End Sub
#End Region
End Class
#End Region
