 ' Holds the basic facts behind a case's financial statement: who the statements are for, the
 ' statement date, prior-marriage alimony and child support choices and amounts, health, education
 ' and occupation text, notes, and two display flags. Every property setter first compares the new
 ' value with the stored one and flags the owning CaseManager dirty only when it changes. The
 ' exempt-assets setter also makes the manager's AssetsDebts recompute its totals. SaveData writes
 ' everything as attributes of one finances_basicinfo element on the manager's XmlTextWriter. The
 ' default indexer turns report field tags into display strings.
 Imports System.Xml.XmlTextWriter
Imports System.Xml
Imports System.IO
Imports ElbeZa.SupportNY.Common
Public Class FinancesBasicInfo
    REM********************************************************************************
    REM*** Notes: Private class variables.
    Private Manager_ As CaseManager


    REM*** Basic Info
    Private StatementsFor_ As Integer

    ''' <summary>
    ''' A Date initialised to Nothing is Date.MinValue, which StatementDateExists treats as "no
    ''' date", so a new object starts without a statement date.
    ''' </summary>
    Private StatementDate_ As Date = Nothing
    ''' <summary>
    ''' Only the StatementDateExists setter writes this flag; its getter ignores it and checks
    ''' StatementDate_ against MinValue instead.
    ''' </summary>
    Private StatementDateExists_ As Boolean = False


    REM*** Alimony and Maintenance
    REM*** Fields
    Private DisplayExpAs_ As Integer
    ''' <summary>
    ''' These four option values are cast to PriorMarriageFinancialsType in GetFieldData, so they
    ''' hold that enum's underlying numbers.
    ''' </summary>
    Private Husband_Alimony_Option_ As Integer
    Private Husband_ChildSupport_Option_ As Integer
    Private Wife_Alimony_Option_ As Integer
    Private Wife_ChildSupport_Option_ As Integer

    ''' <summary>
    ''' GetFieldData reads 1 as weekly and 2 as monthly, so a new object starts as monthly.
    ''' </summary>
    Private DisplayExpenseAs_ As Integer = 2

    REM*** Amounts
    Private Husband_Alimony_Amt_ As SupportNYNumericAmount
    Private Husband_ChildSupport_Amt_ As SupportNYNumericAmount
    Private Wife_Alimony_Amt_ As SupportNYNumericAmount
    Private Wife_ChildSupport_Amt_ As SupportNYNumericAmount

    Private Husband_Health_ As String = ""
    Private Wife_Health_ As String = ""
    Private Husband_Education_ As String = ""
    Private Wife_Education_ As String = ""
    Private Husband_Occupation_ As String = ""
    Private Wife_Occupation_ As String = ""
    Private Children_Health_ As String = ""


    Private Notes_ As String = ""

    ''' <summary>
    ''' These references are copied from the manager at construction, not looked up on each use.
    ''' </summary>
    Private WithEvents WifeInfo_ As WifeInfo
    Private WithEvents HusbandInfo_ As HusbandInfo




    Private IncludeExemptAssetsDebts_ As Boolean = True

    Public Event UserNeedRefresh()


    REM************************************************************
    Friend Sub New(ByVal Manager As CaseManager)
        REM*** Set Pointer to Manager 
        REM*** and initialize pointers to objects. 

        Manager_ = Manager

        REM*** Set pointers
        WifeInfo_ = Manager_.WifeInfoBO
        ' The manager must already expose WifeInfoBO and HusbandInfoBO when this object is
        ' constructed, or these fields stay Nothing.
        HusbandInfo_ = Manager.HusbandInfoBO

        REM*** Numeric Amounts
        Husband_Alimony_Amt_ = New SupportNYNumericAmount(Manager)
        Husband_ChildSupport_Amt_ = New SupportNYNumericAmount(Manager)
        Wife_Alimony_Amt_ = New SupportNYNumericAmount(Manager)
        Wife_ChildSupport_Amt_ = New SupportNYNumericAmount(Manager)
        REM*** End of Numeric Amounts

    End Sub


    ''' <summary>
    ''' Only the dirty flag is forwarded to the manager. The setters pass 1, which VB converts to
    ''' True.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property StatementsFor() As Integer
        Get
            Return StatementsFor_
        End Get
        Set(ByVal Value As Integer)
            If StatementsFor_ <> Value Then
                MarkDirty = 1
                StatementsFor_ = Value
            End If
        End Set
    End Property


    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = 1
                Notes_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The date travels as text: the getter returns the current culture's short date string, and
    ''' the setter parses with CDate, which throws on text it cannot read as a date.
    ''' </summary>
    Public Property StatementDate() As String
        Get
            Return StatementDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Comparing short date strings means a value differing only in its time of day is not
            ' a change and does not mark the case dirty.
            If StatementDate_.ToShortDateString <> CDate(Value).ToShortDateString() Then
                MarkDirty = 1
                ' Round-tripping through the short date string drops any time part, so a value
                ' with a time is stored at midnight.
                StatementDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter is derived from the stored date, not from StatementDateExists_. Setting True
    ''' therefore reports True only once a real date has been assigned.
    ''' </summary>
    Public Property StatementDateExists() As Boolean
        Get
            Return StatementDate_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If StatementDateExists_ <> Value Then
                MarkDirty = 1
                StatementDateExists_ = Value
            End If
            ' Setting False clears the date back to MinValue through the StatementDate setter,
            ' which marks the case dirty if a date had been set.
            If StatementDateExists_ = False Then
                StatementDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property IncludeExemptAssetsDebts() As Boolean
        Get
            Return IncludeExemptAssetsDebts_
        End Get
        Set(ByVal Value As Boolean)
            If IncludeExemptAssetsDebts_ <> Value Then
                MarkDirty = True
                IncludeExemptAssetsDebts_ = Value
                ' The flag is stored before the recalculation so the totals see the new value. Net
                ' worth is computed after both asset and debt totals.
                Manager_.AssetsDebts.Assets.UpdateTotals()
                Manager_.AssetsDebts.Debts.UpdateTotals()
                Manager_.AssetsDebts.CalculateNetWorth()
            End If
        End Set
    End Property


    Public Property Husband_Alimony_Option() As Integer
        Get
            Return Husband_Alimony_Option_
        End Get
        Set(ByVal Value As Integer)
            If Husband_Alimony_Option_ <> Value Then
                MarkDirty = 1
                Husband_Alimony_Option_ = Value
            End If
        End Set
    End Property

    Public Property Husband_ChildSupport_Option() As Integer
        Get
            Return Husband_ChildSupport_Option_
        End Get
        Set(ByVal Value As Integer)
            If Husband_ChildSupport_Option_ <> Value Then
                MarkDirty = 1
                Husband_ChildSupport_Option_ = Value
            End If
        End Set
    End Property

    Public Property Wife_Alimony_Option() As Integer
        Get
            Return Wife_Alimony_Option_
        End Get
        Set(ByVal Value As Integer)
            If Wife_Alimony_Option_ <> Value Then
                MarkDirty = 1
                Wife_Alimony_Option_ = Value
            End If
        End Set
    End Property

    Public Property Wife_ChildSupport_Option() As Integer
        Get
            Return Wife_ChildSupport_Option_
        End Get
        Set(ByVal Value As Integer)
            If Wife_ChildSupport_Option_ <> Value Then
                MarkDirty = 1
                Wife_ChildSupport_Option_ = Value
            End If
        End Set
    End Property


    REM*** Abstract    : Alimony Amount
    REM*** Arguments   : None
    REM*** Return Code : SupportNumericAmount

    Public ReadOnly Property Husband_Alimony_Amt() As SupportNYNumericAmount
        Get
            Return Husband_Alimony_Amt_
        End Get
    End Property

    Public ReadOnly Property Wife_Alimony_Amt() As SupportNYNumericAmount
        Get
            Return Wife_Alimony_Amt_
        End Get
    End Property

    Public ReadOnly Property Husband_ChildSupport_Amt() As SupportNYNumericAmount
        Get
            Return Husband_ChildSupport_Amt_
        End Get
    End Property

    Public ReadOnly Property Wife_ChildSupport_Amt() As SupportNYNumericAmount
        Get
            Return Wife_ChildSupport_Amt_
        End Get
    End Property

    Public Property Husband_Health() As String
        Get
            Return Husband_Health_
        End Get
        Set(ByVal Value As String)
            If Husband_Health_ <> Value Then
                MarkDirty = 1
                Husband_Health_ = Value
            End If
        End Set
    End Property

    Public Property Wife_Health() As String
        Get
            Return Wife_Health_
        End Get
        Set(ByVal Value As String)
            If Wife_Health_ <> Value Then
                MarkDirty = 1
                Wife_Health_ = Value
            End If
        End Set
    End Property

    Public Property Children_Health() As String
        Get
            Return Children_Health_
        End Get
        Set(ByVal Value As String)
            If Children_Health_ <> Value Then
                MarkDirty = 1
                Children_Health_ = Value
            End If
        End Set
    End Property
    Public Property DisplayExpenseAs() As Integer
        Get
            Return DisplayExpenseAs_
        End Get
        Set(ByVal Value As Integer)
            If DisplayExpenseAs_ <> Value Then
                MarkDirty = 1
                DisplayExpenseAs_ = Value
            End If
        End Set
    End Property
    Public Property Husband_Occupation() As String
        Get
            Return Husband_Occupation_
        End Get
        Set(ByVal Value As String)
            If Husband_Occupation_ <> Value Then
                MarkDirty = 1
                Husband_Occupation_ = Value
            End If
        End Set
    End Property


    Public Property Wife_Occupation() As String
        Get
            Return Wife_Occupation_
        End Get
        Set(ByVal Value As String)
            If Wife_Occupation_ <> Value Then
                MarkDirty = 1
                Wife_Occupation_ = Value
            End If
        End Set
    End Property


    Public Property Husband_Education() As String
        Get
            Return Husband_Education_
        End Get
        Set(ByVal Value As String)
            If Husband_Education_ <> Value Then
                MarkDirty = 1
                Husband_Education_ = Value
            End If
        End Set
    End Property


    Public Property Wife_Education() As String
        Get
            Return Wife_Education_
        End Get
        Set(ByVal Value As String)
            If Wife_Education_ <> Value Then
                MarkDirty = 1
                Wife_Education_ = Value
            End If
        End Set
    End Property


    REM************************************************************
    REM*** Public Methods

    Public Sub SaveData()

        REM*** Description:    Save member data to file.

        REM*** XmlTextWriter Element.
        Dim w As XmlTextWriter = Manager_.TextWriter()
        ' Integer and Boolean values are converted to text implicitly, so an option of 3 is
        ' written as "3" and the flag as "True" or "False". With no statement date, the MinValue
        ' short date string is written.
        With w
            REM*** XML element.
            .WriteStartElement("finances_basicinfo")

            REM*** Basic Info

            REM*** XML member attributes
            .WriteAttributeString("statements_for", StatementsFor)
            .WriteAttributeString("Notes", Notes)
            .WriteAttributeString("statements_date", StatementDate)
            .WriteAttributeString("display_expensesas", DisplayExpenseAs)
            .WriteAttributeString("include_exempt_assetsdebts", IncludeExemptAssetsDebts)
            .WriteAttributeString("husband_alimony_option", Husband_Alimony_Option)
            .WriteAttributeString("husband_cs_option", Husband_ChildSupport_Option)
            .WriteAttributeString("wife_alimony_option", Wife_Alimony_Option)
            .WriteAttributeString("wife_cs_option", Wife_ChildSupport_Option)

            REM*** XML member elements
            Husband_Alimony_Amt.SaveAttribute("husband_alimony_amt")
            Wife_Alimony_Amt.SaveAttribute("wife_alimony_amt")
            Husband_ChildSupport_Amt.SaveAttribute("husband_cs_amt")
            Wife_ChildSupport_Amt.SaveAttribute("wife_cs_amt")
            .WriteAttributeString("husband_health", Husband_Health)
            .WriteAttributeString("wife_health", Wife_Health)
            .WriteAttributeString("children_health", Children_Health)
            .WriteAttributeString("husband_education", Husband_Education)
            .WriteAttributeString("wife_education", Wife_Education)
            .WriteAttributeString("husband_occupation", Husband_Occupation)
            .WriteAttributeString("wife_occupation", Wife_Occupation)

            REM*** End of Basic Info
            REM*** End XML element.
            .WriteEndElement()

        End With

        REM*** Destroy local object references.
        w = Nothing
    End Sub

    ''' <summary>
    ''' This is the default indexer, so callers can write obj(sub, tag). SubObjName is not used;
    ''' only FieldName selects the value.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get

            Dim DataStr As String
            ' Nothing marks "no case matched". Every matched case assigns a string, and the string
            ' fields start as "".
            DataStr = Nothing
            Select Case FieldName
                REM Basic Information
                Case "StDate"
                    ' The date is reported only when it differs from MinValue; otherwise the field
                    ' prints empty instead of the MinValue date.
                    If StatementDateExists Then
                        DataStr = StatementDate.ToString
                    Else
                        DataStr = ""
                    End If
                Case "HusbandHealth"
                    DataStr = Husband_Health
                Case "WifeHealth"
                    DataStr = Wife_Health
                Case "ChildrenHealth"
                    DataStr = Children_Health
                Case "HusbandEducation"
                    DataStr = Husband_Education
                Case "WifeEducation"
                    DataStr = Wife_Education
                Case "HusbandOccupation"
                    DataStr = Husband_Occupation
                Case "WifeOccupation"
                    DataStr = Wife_Occupation
                Case "Husband_Alimony_Opt"
                    ' The enum's ToString gives the member name for a defined value and the bare
                    ' number for any other integer.
                    DataStr = CType(Husband_Alimony_Option, PriorMarriageFinancialsType).ToString
                Case "Wife_Alimony_Opt"
                    DataStr = CType(Wife_Alimony_Option, PriorMarriageFinancialsType).ToString
                Case "Husband_CS_Opt"
                    DataStr = CType(Husband_ChildSupport_Option, PriorMarriageFinancialsType).ToString
                Case "Wife_CS_Opt"
                    DataStr = CType(Wife_ChildSupport_Option, PriorMarriageFinancialsType).ToString
                Case "Husband_Alimony_Amt"
                    ' The amount objects format their own printable text.
                    DataStr = Husband_Alimony_Amt.GetPrintAmount
                Case "Wife_Alimony_Amt"
                    DataStr = Wife_Alimony_Amt.GetPrintAmount
                Case "Husband_CS_Amt"
                    DataStr = Husband_ChildSupport_Amt.GetPrintAmount
                Case "Wife_CS_Amt"
                    DataStr = Wife_ChildSupport_Amt.GetPrintAmount
                Case "chkDisplayAsWeekly"
                    ' CStr of a Boolean gives "True" or "False". With DisplayExpenseAs at 2, the
                    ' weekly tag returns "False" and the monthly tag "True". Any value other than
                    ' 1 or 2 makes both return "False".
                    DataStr = CStr(DisplayExpenseAs = 1)
                Case "chkDisplayAsMonthly"
                    DataStr = CStr(DisplayExpenseAs = 2)
            End Select

            REM*** If there is an invalid tag then throw an exception
            If DataStr Is Nothing Then
                ' Unknown tags fail loudly instead of printing blank, so a misspelled tag in a
                ' caller surfaces at once.
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return DataStr

        End Get
    End Property

End Class
