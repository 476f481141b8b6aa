' Holds the support-request, counsel-fee, accountant-fee, attached-page, signature-date and notes
' answers of a financial statement for one case, and reports every real change to the owning
' CaseManager so it can track unsaved edits. Scalar setters compare the new value with the stored
' one and only then set the manager's dirty flag. Money amounts are exposed as read-only
' SupportNYNumericAmount objects built with the same manager. SaveData writes all values as
' attributes of one element through the manager's writer. The default indexer turns short field
' keys into display text for printing, with blanks for unset values. Sign dates are held as Date
' but exposed as short-date strings, and Date.MinValue means no date.
Imports ElbeZa.FileSecurity
Imports ElbeZa.StringCompression


Public Class Statements

    ''' <summary>
    ''' Shared owner: it receives the dirty flag from every setter, supplies the writer used by
    ''' SaveData, and is handed to each amount object in the constructor.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Holds a Common.PriorMarriageFinancialsType value as an Integer; GetFieldData casts it back
    ''' to that enum only when formatting.
    ''' </summary>
    Private SupReq_A_PresentOption_ As Integer
    Private SupReq_A_PresentAmt_ As SupportNYNumericAmount
    ''' <summary>
    ''' Pay-period fields use 0 for "not chosen"; any other value is formatted as a
    ''' Common.FinancialsStPayPeriodType member by GetPayPeriodType.
    ''' </summary>
    Private SupReq_A_PresentPayPeriod_ As Integer
    ''' <summary>
    ''' Holds a Common.PriorSepFinancialsType value, cast back only in GetFieldData.
    ''' </summary>
    Private SupReq_A_PriorOption_ As Integer
    Private SupReq_A_PriorAmt_ As SupportNYNumericAmount
    Private SupReq_A_PriorPayPeriod_ As Integer
    Private SupReq_A_Expenses_ As String = ""
    ''' <summary>
    ''' Holds a Common.PaymentMadeType value; only two of its members produce printed wording in
    ''' GetPaymentTypeDesc.
    ''' </summary>
    Private SupReq_A_PaymentOption_ As Integer

    ''' <summary>
    ''' ArrearsAmt_ is kept and saved whatever this flag says; the flag only changes the "A_Arrears"
    ''' wording.
    ''' </summary>
    Private HasArrears_ As Boolean = False
    Private ArrearsAmt_ As SupportNYNumericAmount

    Private SupReq_B_ChildSupAmt_ As SupportNYNumericAmount
    Private SupReq_B_ChildSupPayPeriod_ As Integer
    Private SupReq_B_TotalForChildren_ As SupportNYNumericAmount

    Private SupReq_C_SelfSupAmt_ As SupportNYNumericAmount
    Private SupReq_C_SelfSupPayPeriod_ As Integer

    ''' <summary>
    ''' Although named as a day option, it is printed through GetPayPeriodType, so 0 prints blank
    ''' and other values print a pay-period enum name.
    ''' </summary>
    Private SupReq_D_DayOption_ As Integer
    Private SupReq_D_DayDesc_ As String = ""

    Private CounselFee_A_Disbursement_ As SupportNYNumericAmount
    Private CounselFee_B_AmtPaid_ As SupportNYNumericAmount
    Private CounselFee_B_Desc_ As String = ""
    Private CounselFee_C_HasAgreement_ As Boolean

    Private AccountantFee_A_Amt_ As SupportNYNumericAmount
    Private AccountantFee_A_Desc_ As String = ""
    Private AccountantFee_B_Amt_ As SupportNYNumericAmount
    Private AccountantFee_B_Desc_ As String = ""
    Private AccountantFee_C_Desc_ As String = ""
    Private AccountantFee_D_Desc_ As String = ""

    Private OtherDataDesc_ As String = ""

    Private NumOfAttachedPages_ As Integer
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, which the Exists getters read as "no date", so a new
    ''' instance starts with both dates absent.
    ''' </summary>
    Private DeponentSignDate_ As Date = Nothing
    ''' <summary>
    ''' The Exists getter reads the date itself, not this field; the field only decides whether the
    ''' Exists setter clears the date.
    ''' </summary>
    Private DeponentSignDateExists_ As Boolean = False
    Private AttorneySignDate_ As Date = Nothing
    Private AttorneySignDateExists_ As Boolean = False

    Private Notes_ As String = ""

    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Friend, so only code in the same assembly creates it. Every amount object is built here, so
    ''' the read-only amount properties never return Nothing.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        SupReq_A_PresentAmt_ = New SupportNYNumericAmount(Manager)
        SupReq_A_PriorAmt_ = New SupportNYNumericAmount(Manager)
        ArrearsAmt_ = New SupportNYNumericAmount(Manager)
        SupReq_B_ChildSupAmt_ = New SupportNYNumericAmount(Manager)
        SupReq_B_TotalForChildren_ = New SupportNYNumericAmount(Manager)
        SupReq_C_SelfSupAmt_ = New SupportNYNumericAmount(Manager)
        CounselFee_A_Disbursement_ = New SupportNYNumericAmount(Manager)
        CounselFee_B_AmtPaid_ = New SupportNYNumericAmount(Manager)
        AccountantFee_A_Amt_ = New SupportNYNumericAmount(Manager)
        AccountantFee_B_Amt_ = New SupportNYNumericAmount(Manager)
    End Sub

    ''' <summary>
    ''' Write-only forwarder to the manager's flag. Setters assign it only when the value really
    ''' changes, so reassigning an equal value leaves the case's unsaved state as it was.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' All scalar setters follow this pattern: compare, mark the manager dirty, then store.
    ''' Assigning the current value is a complete no-op.
    ''' </summary>
    Public Property SupReq_A_PresentOption() As Integer
        Get
            Return SupReq_A_PresentOption_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_A_PresentOption_ <> Value Then
                MarkDirty = True
                SupReq_A_PresentOption_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_A_PresentPayPeriod() As Integer
        Get
            Return SupReq_A_PresentPayPeriod_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_A_PresentPayPeriod_ <> Value Then
                MarkDirty = True
                SupReq_A_PresentPayPeriod_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_A_PriorOption() As Integer
        Get
            Return SupReq_A_PriorOption_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_A_PriorOption_ <> Value Then
                MarkDirty = True
                SupReq_A_PriorOption_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_A_PriorPayPeriod() As Integer
        Get
            Return SupReq_A_PriorPayPeriod_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_A_PriorPayPeriod_ <> Value Then
                MarkDirty = True
                SupReq_A_PriorPayPeriod_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_A_PaymentOption() As Integer
        Get
            Return SupReq_A_PaymentOption_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_A_PaymentOption_ <> Value Then
                MarkDirty = True
                SupReq_A_PaymentOption_ = Value
            End If
        End Set
    End Property

    Public Property HasArrears() As Boolean
        Get
            Return HasArrears_
        End Get
        Set(ByVal Value As Boolean)
            If HasArrears_ <> Value Then
                MarkDirty = True
                HasArrears_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_A_Expenses() As String
        Get
            Return SupReq_A_Expenses_
        End Get
        Set(ByVal Value As String)
            ' The VB string <> operator treats Nothing as "", so assigning Nothing to a field that
            ' holds "" is seen as no change and the field stays "", not Nothing.
            If SupReq_A_Expenses_ <> Value Then
                MarkDirty = True
                SupReq_A_Expenses_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_B_ChildSupPayPeriod() As Integer
        Get
            Return SupReq_B_ChildSupPayPeriod_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_B_ChildSupPayPeriod_ <> Value Then
                MarkDirty = True
                SupReq_B_ChildSupPayPeriod_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_C_SelfSupPayPeriod() As Integer
        Get
            Return SupReq_C_SelfSupPayPeriod_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_C_SelfSupPayPeriod_ <> Value Then
                MarkDirty = True
                SupReq_C_SelfSupPayPeriod_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_D_DayOption() As Integer
        Get
            Return SupReq_D_DayOption_
        End Get
        Set(ByVal Value As Integer)
            If SupReq_D_DayOption_ <> Value Then
                MarkDirty = True
                SupReq_D_DayOption_ = Value
            End If
        End Set
    End Property

    Public Property SupReq_D_DayDesc() As String
        Get
            Return SupReq_D_DayDesc_
        End Get
        Set(ByVal Value As String)
            If SupReq_D_DayDesc_ <> Value Then
                MarkDirty = True
                SupReq_D_DayDesc_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Amount properties are read-only: callers edit the returned object rather than replace it, so
    ''' SaveData and GetFieldData always see the same instances made in the constructor.
    ''' </summary>
    Public ReadOnly Property SupReq_A_PresentAmt() As SupportNYNumericAmount
        Get
            Return SupReq_A_PresentAmt_
        End Get
    End Property

    Public ReadOnly Property SupReq_A_PriorAmt() As SupportNYNumericAmount
        Get
            Return SupReq_A_PriorAmt_
        End Get
    End Property

    Public ReadOnly Property SupReq_B_ChildSupAmt() As SupportNYNumericAmount
        Get
            Return SupReq_B_ChildSupAmt_
        End Get
    End Property

    Public ReadOnly Property SupReq_B_TotalForChildren() As SupportNYNumericAmount
        Get
            Return SupReq_B_TotalForChildren_
        End Get
    End Property

    Public ReadOnly Property SupReq_C_SelfSupAmt() As SupportNYNumericAmount
        Get
            Return SupReq_C_SelfSupAmt_
        End Get
    End Property

    Public ReadOnly Property ArrearsAmt() As SupportNYNumericAmount
        Get
            Return ArrearsAmt_
        End Get
    End Property

    Public ReadOnly Property CounselFee_A_Disbursement() As SupportNYNumericAmount
        Get
            Return CounselFee_A_Disbursement_
        End Get
    End Property

    Public ReadOnly Property CounselFee_B_AmtPaid() As SupportNYNumericAmount
        Get
            Return CounselFee_B_AmtPaid_
        End Get
    End Property

    Public ReadOnly Property AccountantFee_A_Amt() As SupportNYNumericAmount
        Get
            Return AccountantFee_A_Amt_
        End Get
    End Property

    Public ReadOnly Property AccountantFee_B_Amt() As SupportNYNumericAmount
        Get
            Return AccountantFee_B_Amt_
        End Get
    End Property

    Public Property CounselFee_B_Desc() As String
        Get
            Return CounselFee_B_Desc_
        End Get
        Set(ByVal Value As String)
            If CounselFee_B_Desc_ <> Value Then
                MarkDirty = True
                CounselFee_B_Desc_ = Value
            End If
        End Set
    End Property

    Public Property CounselFee_C_HasAgreement() As Boolean
        Get
            Return CounselFee_C_HasAgreement_
        End Get
        Set(ByVal Value As Boolean)
            If CounselFee_C_HasAgreement_ <> Value Then
                MarkDirty = True
                CounselFee_C_HasAgreement_ = Value
            End If
        End Set
    End Property

    Public Property AccountantFee_A_Desc() As String
        Get
            Return AccountantFee_A_Desc_
        End Get
        Set(ByVal Value As String)
            If AccountantFee_A_Desc_ <> Value Then
                MarkDirty = True
                AccountantFee_A_Desc_ = Value
            End If
        End Set
    End Property

    Public Property AccountantFee_B_Desc() As String
        Get
            Return AccountantFee_B_Desc_
        End Get
        Set(ByVal Value As String)
            If AccountantFee_B_Desc_ <> Value Then
                MarkDirty = True
                AccountantFee_B_Desc_ = Value
            End If
        End Set
    End Property

    Public Property AccountantFee_C_Desc() As String
        Get
            Return AccountantFee_C_Desc_
        End Get
        Set(ByVal Value As String)
            If AccountantFee_C_Desc_ <> Value Then
                MarkDirty = True
                AccountantFee_C_Desc_ = Value
            End If
        End Set
    End Property

    Public Property AccountantFee_D_Desc() As String
        Get
            Return AccountantFee_D_Desc_
        End Get
        Set(ByVal Value As String)
            If AccountantFee_D_Desc_ <> Value Then
                MarkDirty = True
                AccountantFee_D_Desc_ = Value
            End If
        End Set
    End Property

    Public Property OtherDataDesc() As String
        Get
            Return OtherDataDesc_
        End Get
        Set(ByVal Value As String)
            If OtherDataDesc_ <> Value Then
                MarkDirty = True
                OtherDataDesc_ = Value
            End If
        End Set
    End Property

    Public Property NumOfAttachedPages() As Integer
        Get
            Return NumOfAttachedPages_
        End Get
        Set(ByVal Value As Integer)
            If NumOfAttachedPages_ <> Value Then
                MarkDirty = True
                NumOfAttachedPages_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the date in the current culture's short form. With no date, this is that
    ''' culture's form of Date.MinValue, not an empty string.
    ''' </summary>
    Public Property DeponentSignDate() As String
        Get
            Return DeponentSignDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' CType parses the text with the current culture and throws before anything changes if
            ' it is not a date. Comparing short-date strings ignores the time of day, so a value
            ' on the same day as the stored one is not a change.
            If DeponentSignDate_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
                MarkDirty = True
                ' The round trip through ToShortDateString drops any time part, so the stored
                ' value is always midnight of the given day.
                DeponentSignDate_ = CType(CType(Value, Date).ToShortDateString, Date)
            End If
        End Set
    End Property

    Public Property DeponentSignDateExists() As Boolean
        Get

            ' Derived from the date, so assigning any date other than Date.MinValue makes it exist
            ' even if this property's setter was never called.
            Return (DeponentSignDate_.ToShortDateString <> (Date.MinValue.ToShortDateString))

        End Get
        Set(ByVal Value As Boolean)

            ' Setting True only records the flag; it does not invent a date, so Exists still reads
            ' False until a real date is assigned.
            If DeponentSignDateExists_ <> Value Then
                MarkDirty = True
                DeponentSignDateExists_ = Value
            End If

            ' The check reads the field after the update, so passing False clears the date even
            ' when the flag was already False. It routes through the DeponentSignDate setter,
            ' which marks the case dirty only if a date was actually stored.
            If DeponentSignDateExists_ = False Then
                DeponentSignDate = Date.MinValue.ToShortDateString
            End If

        End Set
    End Property

    Public Property AttorneySignDate() As String
        Get
            Return AttorneySignDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Same day-level parsing and comparison as DeponentSignDate: bad text throws, time of
            ' day is ignored, and the stored value is midnight.
            If AttorneySignDate_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
                MarkDirty = True
                AttorneySignDate_ = CType(CType(Value, Date).ToShortDateString, Date)
            End If
        End Set
    End Property

    Public Property AttorneySignDateExists() As Boolean
        Get
            ' Like DeponentSignDateExists, this is true for any stored date other than
            ' Date.MinValue, whatever AttorneySignDateExists_ holds.
            Return AttorneySignDate_.ToShortDateString <> (Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)

            If AttorneySignDateExists_ <> Value Then
                MarkDirty = True
                AttorneySignDateExists_ = Value
            End If

            ' Clearing goes through the AttorneySignDate setter so the dirty flag is raised only
            ' if a date is actually removed.
            If AttorneySignDateExists_ = False Then
                AttorneySignDate = Date.MinValue.ToShortDateString
            End If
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

    ''' <summary>
    ''' Writes one element whose attributes carry every value of this object. The manager's writer
    ''' must already be open and able to start an element at this point. Integers and Booleans are
    ''' passed directly and converted to text implicitly, so Booleans appear as "True"/"False".
    ''' </summary>
    Public Sub SaveData()
        With Manager_.TextWriter
            .WriteStartElement("Finances_statements")

            .WriteAttributeString("Notes", Notes)

            .WriteAttributeString("SupReq_A_PresentOption", SupReq_A_PresentOption)
            ' Amounts are saved by their own SaveAttribute calls with the attribute name, while
            ' this element is still open; the call order here sets the order of attributes in the
            ' element.
            SupReq_A_PresentAmt.SaveAttribute("SupReq_A_PresentAmt")
            .WriteAttributeString("SupReq_A_PresentPayPeriod", SupReq_A_PresentPayPeriod)
            .WriteAttributeString("SupReq_A_PriorOption", SupReq_A_PriorOption)
            SupReq_A_PriorAmt.SaveAttribute("SupReq_A_PriorAmt")
            .WriteAttributeString("SupReq_A_PriorPayPeriod", SupReq_A_PriorPayPeriod)
            .WriteAttributeString("SupReq_A_Expenses", SupReq_A_Expenses)
            .WriteAttributeString("SupReq_A_PaymentOption", SupReq_A_PaymentOption)

            .WriteAttributeString("HasArrears", HasArrears)
            ArrearsAmt.SaveAttribute("ArrearsAmt")

            SupReq_B_ChildSupAmt.SaveAttribute("SupReq_B_ChildSupAmt")
            .WriteAttributeString("SupReq_B_ChildSupPayPeriod", SupReq_B_ChildSupPayPeriod)
            SupReq_B_TotalForChildren.SaveAttribute("SupReq_B_TotalForChildren")

            SupReq_C_SelfSupAmt.SaveAttribute("SupReq_C_SelfSupAmt")
            .WriteAttributeString("SupReq_C_SelfSupPayPeriod", SupReq_C_SelfSupPayPeriod)

            .WriteAttributeString("SupReq_D_DayOption", SupReq_D_DayOption)
            .WriteAttributeString("SupReq_D_DayDesc", SupReq_D_DayDesc)

            CounselFee_A_Disbursement.SaveAttribute("CounselFee_A_Disbursement")
            CounselFee_B_AmtPaid.SaveAttribute("CounselFee_B_AmtPaid")
            .WriteAttributeString("CounselFee_B_Desc", CounselFee_B_Desc)
            .WriteAttributeString("CounselFee_C_HasAgreement", CounselFee_C_HasAgreement)

            AccountantFee_A_Amt.SaveAttribute("AccountantFee_A_Amt")
            .WriteAttributeString("AccountantFee_A_Desc", AccountantFee_A_Desc)
            AccountantFee_B_Amt.SaveAttribute("AccountantFee_B_Amt")
            .WriteAttributeString("AccountantFee_B_Desc", AccountantFee_B_Desc)
            .WriteAttributeString("AccountantFee_C_Desc", AccountantFee_C_Desc)
            .WriteAttributeString("AccountantFee_D_Desc", AccountantFee_D_Desc)

            .WriteAttributeString("OtherDataDesc", OtherDataDesc)

            .WriteAttributeString("NumOfAttachedPages", NumOfAttachedPages)
            ' Dates are written as culture-dependent short-date strings. A missing date is written
            ' as the short form of Date.MinValue, with the matching Exists attribute written as
            ' False.
            .WriteAttributeString("DeponentSignDate", DeponentSignDate)
            .WriteAttributeString("DeponentSignDateExists", DeponentSignDateExists)
            .WriteAttributeString("AttorneySignDate", AttorneySignDate)
            .WriteAttributeString("AttorneySignDateExists", AttorneySignDateExists)

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Default indexer, so callers in the assembly can write statements("A_PresentAmt"). Keys are
    ''' fixed strings; any key not listed falls through the Select and returns Nothing, not "".
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Res As String = Nothing

            Select Case FieldName

                Case "A_PresentOpt"
                    ' Enum ToString gives the member name; an integer that matches no member comes
                    ' back as its digits, e.g. 7 gives "7" if 7 is not defined.
                    Res = CType(SupReq_A_PresentOption, Common.PriorMarriageFinancialsType).ToString()

                Case "A_PriorOpt"
                    Res = CType(SupReq_A_PriorOption, Common.PriorSepFinancialsType).ToString()

                Case "A_PresentAmt"
                    Res = SupReq_A_PresentAmt.GetPrintAmount

                Case "A_PriorAmt"
                    Res = SupReq_A_PriorAmt.GetPrintAmount

                Case "A_PresentPayPeriod"
                    Res = GetPayPeriodType(SupReq_A_PresentPayPeriod)

                Case "A_PriorPayPeriod"
                    Res = GetPayPeriodType(SupReq_A_PriorPayPeriod)

                Case "A_ExpensesFor"
                    Res = SupReq_A_Expenses

                Case "A_PaymentOpt"
                    ' The stored integer is cast to the enum first so GetPaymentTypeDesc can
                    ' choose the wording; unmatched values print blank.
                    Res = GetPaymentTypeDesc(CType(SupReq_A_PaymentOption, Common.PaymentMadeType))

                Case "A_Arrears"
                    ' Prints "no" only when there are no arrears and stays blank otherwise, so the
                    ' word can be placed inside fixed sentence text.
                    If Not HasArrears Then Res = "no" Else Res = ""

                Case "A_ArrearsAmt"
                    Res = ArrearsAmt.GetPrintAmount

                Case "B_ChildSupportAmt"
                    Res = SupReq_B_ChildSupAmt.GetPrintAmount

                Case "B_ChildSupportPayPeriod"
                    Res = GetPayPeriodType(SupReq_B_ChildSupPayPeriod)

                Case "B_TotalForChildren"
                    Res = SupReq_B_TotalForChildren.GetPrintAmount

                Case "C_SelfSupAmt"
                    Res = SupReq_C_SelfSupAmt.GetPrintAmount

                Case "C_SelfSupPayPeriod"
                    Res = GetPayPeriodType(SupReq_C_SelfSupPayPeriod)

                Case "D_DayOption"
                    ' Formatted with the pay-period enum, the same as the real pay-period fields.
                    Res = GetPayPeriodType(SupReq_D_DayOption)

                Case "D_Desc"
                    Res = SupReq_D_DayDesc

                Case "DisbursementAmt"
                    Res = CounselFee_A_Disbursement.GetPrintAmount

                Case "PaidAmt"
                    Res = CounselFee_B_AmtPaid.GetPrintAmount

                Case "CounselFeeDesc"
                    Res = CounselFee_B_Desc


                Case "HasAgreement"
                    ' Produces "is" or "is not" to fit into fixed sentence text about an
                    ' agreement.
                    If CounselFee_C_HasAgreement Then Res = "is" Else Res = "is not"

                Case "AccountantFee_A_Amt"
                    Res = AccountantFee_A_Amt.GetPrintAmount

                Case "AccountantFee_A_Desc"
                    Res = AccountantFee_A_Desc

                Case "AccountantFee_B_Amt"
                    Res = AccountantFee_B_Amt.GetPrintAmount

                Case "AccountantFee_B_Desc"
                    Res = AccountantFee_B_Desc

                Case "AccountantFee_C_Desc"
                    Res = AccountantFee_C_Desc

                Case "AccountantFee_D_Desc"
                    Res = AccountantFee_D_Desc

                Case "OtherData"
                    Res = OtherDataDesc


                Case "NumOfAttachedPages"
                    ' The integer is converted to text implicitly, so zero pages prints "0" rather
                    ' than a blank.
                    Res = NumOfAttachedPages

                Case "AttorneySignDate"
                    ' Uses the Exists getter, which is derived from the date, so a cleared date
                    ' prints blank instead of the short form of Date.MinValue. AttorneySignDate is
                    ' already a string, so ToString returns it unchanged.
                    If AttorneySignDateExists Then
                        Res = AttorneySignDate.ToString
                    Else
                        Res = ""
                    End If

                Case "DeponentSignDate"
                    ' Same rule as the attorney date: blank when no date is stored.
                    If DeponentSignDateExists Then
                        Res = DeponentSignDate.ToString
                    Else
                        Res = ""
                    End If

            End Select

            Return Res
        End Get

    End Property

    ''' <summary>
    ''' Shared by every pay-period key. Period 0 gives "" because 0 means "not chosen"; any other
    ''' value gives its Common.FinancialsStPayPeriodType member name, or its digits if no member
    ''' matches.
    ''' </summary>
    Private Function GetPayPeriodType(ByVal Period As Integer) As String
        Dim Res As String = ""

        If Period = 0 Then
            Res = ""
        Else
            Res = CType(Period, Common.FinancialsStPayPeriodType).ToString()
        End If
        Return Res
    End Function

    ''' <summary>
    ''' Maps the two prior-separation payment types to fixed phrases; any other value, including 0,
    ''' yields "" so the printed sentence is left blank.
    ''' </summary>
    Private Function GetPaymentTypeDesc(ByVal Type As Common.PaymentMadeType) As String
        Dim Res As String = ""

        Select Case Type
            Case Common.PaymentMadeType.PaymentMadePriorSep_PaymentDuty
                Res = "pursuant to court order or judgment"
            Case Common.PaymentMadeType.PaymentMadePriorSep_VoluntaryPayment
                Res = "pursuant to separation agreement"
        End Select

        Return Res
    End Function

End Class
