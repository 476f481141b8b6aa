' Holds the employment, income and education details for one side of a support case, tracks edits
' by flagging the shared case manager as dirty, writes itself out through the manager's writer,
' and answers field-tag lookups with display strings. Every setter compares against the stored
' value first and only then marks the manager dirty, so reassigning an unchanged value leaves the
' dirty flag alone. Dates are kept as Date values but exchanged as culture-formatted short date
' strings, with Date.MinValue standing for no date. Changing the first tax-return year raises an
' internal event whose handler renumbers the other two years. The current employer can be copied
' from whichever spouse the general finance info selects.
Imports ElbeZa.SupportAZ.Common
Imports System.ComponentModel

Public Class FinancesEmployment
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Heading placed in front of the trimmed notes when GetFieldData is asked for the Notes_Label
    ''' tag.
    ''' </summary>
    Private Const EmploymentNotesLblValue As String = "Financials Employment Info"
    ''' <summary>
    ''' Shared case manager: it receives the dirty flag, supplies the writer used by SaveData, and
    ''' is passed to every child amount and education object.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Spouse records are captured once in the constructor; CopyEmpInfo reads Employer1 from one of
    ''' them.
    ''' </summary>
    Private CaseInfoHusbandBO_ As HusbandInfo
    Private CaseInfoWifeBO_ As WifeInfo

    ''' <summary>
    ''' Its StatementsFor value decides which spouse CopyEmpInfo copies from.
    ''' </summary>
    Private FinanceGeneralInfoBO_ As FinancesGeneralInfo

    Private Notes_ As String = ""

    Private Cur_JobTitle_ As String = ""
    Private Cur_EmployerName_ As String = ""
    Private WithEvents Cur_EmpAddBO_ As Address
    ''' <summary>
    ''' Date.MinValue marks an unset date; the matching _Exists property tests against it.
    ''' </summary>
    Private Cur_JobBeginDate_ As Date = Date.MinValue
    ''' <summary>
    ''' The Exists setter writes this flag, but the Exists getter ignores it and derives its answer
    ''' from the date itself.
    ''' </summary>
    Private Cur_JobBeginDate_Exists_ As Boolean = False
    ''' <summary>
    ''' Pay-period code. GetFieldData maps 1 to weekly, 2 to the bi-weekly tag, 3 to twice a month,
    ''' 4 to monthly, and 5 or 6 to other. Zero, the default, and any other value tick no box.
    ''' </summary>
    Private Cur_PayPeriod_ As Integer = 0

    Private NotWorkingReson_ As String = ""

    Private Prev_EmployerName_ As String = ""
    Private WithEvents Prev_EmpAddBO_ As Address
    Private Prev_JobTitle_ As String = ""
    Private Prev_JobBeginDate_ As Date = Date.MinValue
    Private Prev_JobBeginDate_Exists_ As Boolean = False
    Private Prev_JobEndDate_ As Date = Date.MinValue
    Private Prev_JobEndDate_Exists_ As Boolean = False

    Private Prev_ResonForLeft_ As String = ""
    Private WithEvents Prev_GrossMonthlyPay_ As SupportAZAmount

    ''' <summary>
    ''' Three tax-return years, each with a matching amount object. Whenever year 1 is changed
    ''' through its property, FinancesEmployment_TaxYearChanged sets the other two to the years just
    ''' before it.
    ''' </summary>
    Private TaxReturnYear1_ As Integer = 2010
    Private WithEvents TaxReturnYear1Amt_ As SupportAZAmount
    Private TaxReturnYear2_ As Integer = 2009
    Private WithEvents TaxReturnYear2Amt_ As SupportAZAmount
    Private TaxReturnYear3_ As Integer = 2008
    Private WithEvents TaxReturnYear3Amt_ As SupportAZAmount
    Private WithEvents YearToDateIncome_ As SupportAZAmount

    ''' <summary>
    ''' There is one education record per EducationalInfoGroup, each created with its group so
    ''' SaveData can name its element after that group.
    ''' </summary>
    Private HighSchoolBO_ As EducationalInfo
    Private CollegeBO_ As EducationalInfo
    Private Post_GraduateBO_ As EducationalInfo
    Private OccupationalBO_ As EducationalInfo

    ''' <summary>
    ''' Raised only by the TaxReturnYear1 setter; this class handles it itself to cascade the other
    ''' two years.
    ''' </summary>
    Friend Event TaxYearChanged()
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' References are read from the manager only once, here, so the manager's spouse and general
    ''' finance objects must already exist. Every child object receives the same manager.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        CaseInfoHusbandBO_ = Manager_.HusbandInfoBO
        CaseInfoWifeBO_ = Manager_.WifeInfoBO
        FinanceGeneralInfoBO_ = Manager_.FinancesGeneralInfo

        ' Assigning the WithEvents fields wires their DataChanged events to the handlers below.
        ' Edits made directly on the returned Address objects therefore still mark the case dirty.
        Cur_EmpAddBO_ = New Address
        Prev_EmpAddBO_ = New Address
        Prev_GrossMonthlyPay_ = New SupportAZAmount(Manager)

        TaxReturnYear1Amt_ = New SupportAZAmount(Manager)
        TaxReturnYear2Amt_ = New SupportAZAmount(Manager)
        TaxReturnYear3Amt_ = New SupportAZAmount(Manager)
        YearToDateIncome_ = New SupportAZAmount(Manager)

        HighSchoolBO_ = New EducationalInfo(Manager, Common.EducationalInfoGroup.HighSchool)
        CollegeBO_ = New EducationalInfo(Manager, Common.EducationalInfoGroup.College)
        Post_GraduateBO_ = New EducationalInfo(Manager, Common.EducationalInfoGroup.PostGraduate)
        OccupationalBO_ = New EducationalInfo(Manager, Common.EducationalInfoGroup.Occupational)
    End Sub

    ''' <summary>
    ''' Forwards to the manager. The setters in this class only ever pass True, and only after
    ''' confirming that a value actually changed.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    ''' <summary>
    ''' Only the TaxReturnYear2 and TaxReturnYear3 setters call this, so bound views learn of the
    ''' cascade from year 1. Year 1 itself raises no PropertyChanged.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Private Sub Cur_EmpAddBO__DataChanged() Handles Cur_EmpAddBO_.DataChanged
        MarkDirty = True
    End Sub

    Private Sub Prev_EmpAddBO__DataChanged() Handles Prev_EmpAddBO_.DataChanged
        MarkDirty = True
    End Sub

    ''' <summary>
    ''' Returns the live Address object itself. Changes to it are noticed through its DataChanged
    ''' event rather than through a setter here.
    ''' </summary>
    Public ReadOnly Property Cur_EmpAddress() As Address
        Get
            Return Cur_EmpAddBO_
        End Get
    End Property

    Public ReadOnly Property Prev_EmpAddress() As Address
        Get
            Return Prev_EmpAddBO_
        End Get
    End Property

    Public ReadOnly Property HighSchoolBO() As EducationalInfo
        Get
            Return HighSchoolBO_
        End Get
    End Property

    Public ReadOnly Property CollegeBO() As EducationalInfo
        Get
            Return CollegeBO_
        End Get
    End Property

    Public ReadOnly Property Post_GraduateBO() As EducationalInfo
        Get
            Return Post_GraduateBO_
        End Get
    End Property

    Public ReadOnly Property OccupationalBO() As EducationalInfo
        Get
            Return OccupationalBO_
        End Get
    End Property

    ''' <summary>
    ''' VB string comparison treats Nothing as equal to an empty string, so replacing "" with
    ''' Nothing counts as no change and does not mark the case dirty.
    ''' </summary>
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = value
            End If
        End Set
    End Property

    Public Property Cur_JobTitle() As String
        Get
            Return Cur_JobTitle_
        End Get
        Set(ByVal value As String)
            If Cur_JobTitle_ <> value Then
                MarkDirty = True
                Cur_JobTitle_ = value
            End If
        End Set
    End Property

    Public Property Prev_JobTitle() As String
        Get
            Return Prev_JobTitle_
        End Get
        Set(ByVal value As String)
            If Prev_JobTitle_ <> value Then
                MarkDirty = True
                Prev_JobTitle_ = value
            End If
        End Set
    End Property

    Public Property Cur_EmployerName() As String
        Get
            Return Cur_EmployerName_
        End Get
        Set(ByVal value As String)
            If Cur_EmployerName_ <> value Then
                MarkDirty = True
                Cur_EmployerName_ = value
            End If
        End Set
    End Property

    Public Property Prev_EmployerName() As String
        Get
            Return Prev_EmployerName_
        End Get
        Set(ByVal value As String)
            If Prev_EmployerName_ <> value Then
                MarkDirty = True
                Prev_EmployerName_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposed as a short date string in the current culture. The setter parses with CDate, so an
    ''' empty or unparsable string throws InvalidCastException. Both the comparison and the stored
    ''' value go through ToShortDateString, which drops any time part. A value with a time of day
    ''' stores midnight of that day, and setting the same day again without a time counts as
    ''' unchanged.
    ''' </summary>
    Public Property Cur_JobBeginDate() As String
        Get
            Return Cur_JobBeginDate_.ToShortDateString()
        End Get
        Set(ByVal value As String)
            If Cur_JobBeginDate_.ToShortDateString <> CDate(value).ToShortDateString Then
                MarkDirty = True
                Cur_JobBeginDate_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter reports whether the date differs from Date.MinValue, not the stored flag. Setting
    ''' True alone therefore still reads False until a real date is assigned. Setting False clears
    ''' the date back to Date.MinValue through the string setter, which marks dirty if a date was
    ''' present.
    ''' </summary>
    Public Property Cur_JobBeginDate_Exists() As Boolean
        Get
            Return (Cur_JobBeginDate_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal value As Boolean)
            If Cur_JobBeginDate_Exists_ <> value Then
                MarkDirty = True
                Cur_JobBeginDate_Exists_ = value
            End If
            ' This runs on every False assignment, even when the flag was already False.
            If Cur_JobBeginDate_Exists_ = False Then
                Cur_JobBeginDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string round-trip and culture rules as Cur_JobBeginDate.
    ''' </summary>
    Public Property Prev_JobBeginDate() As String
        Get
            Return Prev_JobBeginDate_.ToShortDateString()
        End Get
        Set(ByVal value As String)
            If Prev_JobBeginDate_.ToShortDateString <> CDate(value).ToShortDateString Then
                MarkDirty = True
                Prev_JobBeginDate_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same derivation as Cur_JobBeginDate_Exists: the getter reflects the date, and assigning
    ''' False resets the date to Date.MinValue.
    ''' </summary>
    Public Property Prev_JobBeginDate_Exists() As Boolean
        Get
            Return (Prev_JobBeginDate_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal value As Boolean)
            If Prev_JobBeginDate_Exists_ <> value Then
                MarkDirty = True
                Prev_JobBeginDate_Exists_ = value
            End If
            If Prev_JobBeginDate_Exists_ = False Then
                Prev_JobBeginDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same parsing rules as the begin dates; an unparsable string throws before
    ''' anything is stored.
    ''' </summary>
    Public Property Prev_JobEndDate() As String
        Get
            Return Prev_JobEndDate_.ToShortDateString()
        End Get
        Set(ByVal value As String)
            If Prev_JobEndDate_.ToShortDateString <> CDate(value).ToShortDateString Then
                MarkDirty = True
                Prev_JobEndDate_ = CDate(CDate(value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter reflects whether an end date is set, and assigning False clears the end date.
    ''' </summary>
    Public Property Prev_JobEndDate_Exists() As Boolean
        Get
            Return (Prev_JobEndDate_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal value As Boolean)
            If Prev_JobEndDate_Exists_ <> value Then
                MarkDirty = True
                Prev_JobEndDate_Exists_ = value
            End If
            If Prev_JobEndDate_Exists_ = False Then
                Prev_JobEndDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    ''' <summary>
    ''' GetFieldData reads the codes 1 through 6; nothing here restricts the range.
    ''' </summary>
    Public Property Cur_PayPeriod() As Integer
        Get
            Return Cur_PayPeriod_
        End Get
        Set(ByVal value As Integer)
            If Cur_PayPeriod_ <> value Then
                MarkDirty = True
                Cur_PayPeriod_ = value
            End If
        End Set
    End Property

    Public Property NotWorkingReson() As String
        Get
            Return NotWorkingReson_
        End Get
        Set(ByVal value As String)
            If NotWorkingReson_ <> value Then
                MarkDirty = True
                NotWorkingReson_ = value
            End If
        End Set
    End Property

    Public Property Prev_ResonForLeft() As String
        Get
            Return Prev_ResonForLeft_
        End Get
        Set(ByVal value As String)
            If Prev_ResonForLeft_ <> value Then
                MarkDirty = True
                Prev_ResonForLeft_ = value
            End If
        End Set
    End Property

    Public ReadOnly Property Prev_GrossMonthlyPay() As SupportAZAmount
        Get
            Return Prev_GrossMonthlyPay_
        End Get
    End Property

    ''' <summary>
    ''' A real change raises TaxYearChanged, whose handler rewrites years 2 and 3. Assigning the
    ''' same year does nothing, so the other two keep their values.
    ''' </summary>
    Public Property TaxReturnYear1() As Integer
        Get
            Return TaxReturnYear1_
        End Get
        Set(ByVal value As Integer)
            If TaxReturnYear1_ <> value Then
                MarkDirty = True
                TaxReturnYear1_ = value
                RaiseEvent TaxYearChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting year 2 directly does not touch year 1 or year 3.
    ''' </summary>
    Public Property TaxReturnYear2() As Integer
        Get
            Return TaxReturnYear2_
        End Get
        Set(ByVal value As Integer)
            If TaxReturnYear2_ <> value Then
                MarkDirty = True
                TaxReturnYear2_ = value
                NotifyPropertyChanged("TaxReturnYear2")
            End If
        End Set
    End Property

    Public Property TaxReturnYear3() As Integer
        Get
            Return TaxReturnYear3_
        End Get
        Set(ByVal value As Integer)
            If TaxReturnYear3_ <> value Then
                MarkDirty = True
                TaxReturnYear3_ = value
                NotifyPropertyChanged("TaxReturnYear3")
            End If
        End Set
    End Property

    Public ReadOnly Property TaxReturnYear1Amt() As SupportAZAmount
        Get
            Return TaxReturnYear1Amt_
        End Get
    End Property

    Public ReadOnly Property TaxReturnYear2Amt() As SupportAZAmount
        Get
            Return TaxReturnYear2Amt_
        End Get
    End Property

    Public ReadOnly Property TaxReturnYear3Amt() As SupportAZAmount
        Get
            Return TaxReturnYear3Amt_
        End Get
    End Property

    Public ReadOnly Property YearToDateIncome() As SupportAZAmount
        Get
            Return YearToDateIncome_
        End Get
    End Property

    ''' <summary>
    ''' Copies the employer name and the five address parts from Employer1 of the wife when
    ''' StatementsFor is Wife, and from the husband for any other value. Job title, start date and
    ''' pay period are left unchanged. The name goes through its property, so it marks dirty only
    ''' when different. The address parts are assigned on the Address object, whose own DataChanged
    ''' event decides whether the case becomes dirty.
    ''' </summary>
    Public Sub CopyEmpInfo()

        If FinanceGeneralInfoBO_.StatementsFor = Common.SpouceType.Wife Then
            Cur_EmployerName = CaseInfoWifeBO_.Employer1.Name1

            Cur_EmpAddBO_.Address1 = CaseInfoWifeBO_.Employer1.Address.Address1
            Cur_EmpAddBO_.Address2 = CaseInfoWifeBO_.Employer1.Address.Address2
            Cur_EmpAddBO_.City = CaseInfoWifeBO_.Employer1.Address.City
            Cur_EmpAddBO_.State = CaseInfoWifeBO_.Employer1.Address.State
            Cur_EmpAddBO_.Zip = CaseInfoWifeBO_.Employer1.Address.Zip
        Else
            Cur_EmployerName = CaseInfoHusbandBO_.Employer1.Name1

            Cur_EmpAddBO_.Address1 = CaseInfoHusbandBO_.Employer1.Address.Address1
            Cur_EmpAddBO_.Address2 = CaseInfoHusbandBO_.Employer1.Address.Address2
            Cur_EmpAddBO_.City = CaseInfoHusbandBO_.Employer1.Address.City
            Cur_EmpAddBO_.State = CaseInfoHusbandBO_.Employer1.Address.State
            Cur_EmpAddBO_.Zip = CaseInfoHusbandBO_.Employer1.Address.Zip
        End If

    End Sub

    ''' <summary>
    ''' Keeps the years consecutive and descending: setting year 1 to 2015 gives 2014 and 2013. Each
    ''' assignment goes through the property, so it marks dirty and raises PropertyChanged whenever
    ''' the value changes.
    ''' </summary>
    Private Sub FinancesEmployment_TaxYearChanged() Handles Me.TaxYearChanged
        TaxReturnYear2 = TaxReturnYear1 - 1
        TaxReturnYear3 = TaxReturnYear2 - 1
    End Sub

    ''' <summary>
    ''' Writes one finance_employment element on the manager's writer. All attributes are written
    ''' right after the start element, before any child element is added. Then come the addresses,
    ''' the amounts, and an educational_info wrapper holding the four education records, and the two
    ''' end elements close in reverse order. Dates are written as culture-dependent short date
    ''' strings, so an unset date appears as Date.MinValue's short form.
    ''' </summary>
    Public Sub SaveData()
        With Manager_.TextWriter
            .WriteStartElement("finance_employment")

            ' Employment
            .WriteAttributeString("Notes", Notes)
            .WriteAttributeString("current_job_title", Cur_JobTitle)
            .WriteAttributeString("previous_job_title", Prev_JobTitle)
            .WriteAttributeString("current_employer_name", Cur_EmployerName)
            .WriteAttributeString("previous_employer_name", Prev_EmployerName)
            .WriteAttributeString("cur_employment_begaindate", Cur_JobBeginDate)
            .WriteAttributeString("prev_employment_begaindate", Prev_JobBeginDate)
            .WriteAttributeString("prev_employment_enddate", Prev_JobEndDate)
            .WriteAttributeString("pay_period", CStr(Cur_PayPeriod))
            .WriteAttributeString("reson_for_not_working", NotWorkingReson)
            .WriteAttributeString("reson_for_left_job", Prev_ResonForLeft)
            .WriteAttributeString("tax_return_year1", CStr(TaxReturnYear1))
            .WriteAttributeString("tax_return_year2", CStr(TaxReturnYear2))
            .WriteAttributeString("tax_return_year3", CStr(TaxReturnYear3))

            ' Each child writes itself under the name given here, still inside finance_employment.
            Cur_EmpAddBO_.Save(Manager_, "curr_emp_add")
            Prev_EmpAddBO_.Save(Manager_, "prev_emp_add")
            Prev_GrossMonthlyPay.SaveCompElement("prev_gross_monthly_pay")

            TaxReturnYear1Amt.SaveCompElement("tax_return_year1")
            TaxReturnYear2Amt.SaveCompElement("tax_return_year2")
            TaxReturnYear3Amt.SaveCompElement("tax_return_year3")
            YearToDateIncome.SaveCompElement("year_todate_income")

            .WriteStartElement("educational_info")

            ' Element names come from the group enum names, matching the group each record was
            ' created with.
            HighSchoolBO_.Save(Manager_, Common.EducationalInfoGroup.HighSchool.ToString())
            CollegeBO_.Save(Manager_, Common.EducationalInfoGroup.College.ToString())
            Post_GraduateBO_.Save(Manager_, Common.EducationalInfoGroup.PostGraduate.ToString())
            OccupationalBO_.Save(Manager_, Common.EducationalInfoGroup.Occupational.ToString())

            .WriteEndElement()  ' education info

            .WriteEndElement() ' finance_employment
        End With
    End Sub

    ''' <summary>
    ''' Default indexer that turns a template field tag into display text. Only FieldName selects
    ''' the result; SubObjName is not read. Unset dates come back empty, pay-period check boxes come
    ''' back as the strings "True" or "False", and amounts come from GetPrintAmount.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            ' Starts as Nothing so that an unmatched tag can be detected after the Select Case.
            Dim returnValue As String = Nothing

            Select Case FieldName
                Case "CurJobTitle"
                    returnValue = Cur_JobTitle
                Case "CurEmpName"
                    returnValue = Cur_EmployerName
                Case "CurEmpFullAddress"
                    returnValue = GetFullAddress(Cur_EmpAddBO_.Address1, Cur_EmpAddBO_.Address2, Cur_EmpAddBO_.City, Cur_EmpAddBO_.State, Cur_EmpAddBO_.Zip, AddressCombinedType.OneLine)
                Case "CurEmpBeganDt"
                    ' Cur_JobBeginDate is already a string, so ToString returns it unchanged. An
                    ' unset date gives "" rather than Date.MinValue's short form.
                    If Cur_JobBeginDate_Exists = True Then
                        returnValue = Cur_JobBeginDate.ToString
                    Else
                        returnValue = ""
                    End If
                ' For codes 1 to 6, exactly one of the five pay-period tags yields "True", so a
                ' form shows at most one ticked box.
                Case "chkWeeklyPaid"
                    returnValue = CStr(False)
                    If Cur_PayPeriod = 1 Then
                        returnValue = CStr(True)
                    Else
                        returnValue = CStr(False)
                    End If
                Case "chkByWeeklyPaid"
                    returnValue = CStr(False)
                    If Cur_PayPeriod = 2 Then
                        returnValue = CStr(True)
                    Else
                        returnValue = CStr(False)
                    End If
                Case "chkMonthlyPaid"
                    returnValue = CStr(False)
                    If Cur_PayPeriod = 4 Then
                        returnValue = CStr(True)
                    Else
                        returnValue = CStr(False)
                    End If
                Case "chkTwiceAMonthPaid"
                    returnValue = CStr(False)
                    If Cur_PayPeriod = 3 Then
                        returnValue = CStr(True)
                    Else
                        returnValue = CStr(False)
                    End If
                Case "chkOtherPaid"
                    returnValue = CStr(False)
                    ' Codes 5 and 6 share the Other box.
                    If Cur_PayPeriod = 5 Or Cur_PayPeriod = 6 Then
                        returnValue = CStr(True)
                    End If
                Case "NotWorkingReson"
                    returnValue = NotWorkingReson
                Case "PrevEmpName"
                    returnValue = Prev_EmployerName
                Case "PrevEmpFullAddress"
                    returnValue = GetFullAddress(Prev_EmpAddBO_.Address1, Prev_EmpAddBO_.Address2, Prev_EmpAddBO_.City, Prev_EmpAddBO_.State, Prev_EmpAddBO_.Zip, AddressCombinedType.OneLine)
                Case "PrevJobTitle"
                    returnValue = Prev_JobTitle
                Case "PrevEmpBeganDt"
                    ' Same rule as the current job: an unset previous begin date yields an empty
                    ' string.
                    If Prev_JobBeginDate_Exists = True Then
                        returnValue = Prev_JobBeginDate.ToString
                    Else
                        returnValue = ""
                    End If
                Case "PrevJobEndedDt"
                    ' An unset previous end date also yields an empty string rather than a
                    ' placeholder date.
                    If Prev_JobEndDate_Exists = True Then
                        returnValue = Prev_JobEndDate.ToString
                    Else
                        returnValue = ""
                    End If
                Case "PrevJObResonLeft"
                    returnValue = Prev_ResonForLeft
                Case "PrevMonthlyPay"
                    ' All amount tags, including the tax-return and year-to-date amounts below,
                    ' are formatted by the amount object's GetPrintAmount.
                    returnValue = Prev_GrossMonthlyPay.GetPrintAmount
                Case "TaxRetYear1"
                    returnValue = TaxReturnYear1.ToString
                Case "TaxRetYear1Amt"
                    returnValue = TaxReturnYear1Amt.GetPrintAmount
                Case "TaxRetYear2"
                    returnValue = TaxReturnYear2.ToString
                Case "TaxRetYear2Amt"
                    returnValue = TaxReturnYear2Amt.GetPrintAmount
                Case "TaxRetYear3"
                    returnValue = TaxReturnYear3.ToString
                Case "TaxRetYear3Amt"
                    returnValue = TaxReturnYear3Amt.GetPrintAmount
                Case "YTDGrossInc"
                    returnValue = YearToDateIncome.GetPrintAmount
                Case "HIName"
                    returnValue = HighSchoolBO_.Name
                Case "HILength"
                    returnValue = HighSchoolBO_.TimeThere
                Case "HIYearLastAtt"
                    ' Year of last attendance is held as an amount; its numeric value is turned
                    ' into text with CStr.
                    returnValue = CStr(HighSchoolBO_.YearOfLastAttendance.GetAmount)
                Case "HIDegree"
                    returnValue = HighSchoolBO_.Degreeearned
                Case "CName"
                    returnValue = CollegeBO_.Name
                Case "CLength"
                    returnValue = CollegeBO_.TimeThere
                Case "CYearLastAtt"
                    returnValue = CStr(CollegeBO_.YearOfLastAttendance.GetAmount)
                Case "CDegree"
                    returnValue = CollegeBO_.Degreeearned
                Case "PGName"
                    returnValue = Post_GraduateBO_.Name
                Case "PGLength"
                    returnValue = Post_GraduateBO_.TimeThere
                Case "PGYearLastAtt"
                    returnValue = CStr(Post_GraduateBO_.YearOfLastAttendance.GetAmount)
                Case "PGDegree"
                    returnValue = Post_GraduateBO_.Degreeearned
                Case "OTName"
                    returnValue = OccupationalBO_.Name
                Case "OTLength"
                    returnValue = OccupationalBO_.TimeThere
                Case "OTYearLastAtt"
                    returnValue = CStr(OccupationalBO_.YearOfLastAttendance.GetAmount)
                Case "OTDegree"
                    returnValue = OccupationalBO_.Degreeearned
                Case "Notes_Label"
                    ' Notes that are Nothing, empty or only whitespace give an empty label.
                    ' Otherwise the trimmed text follows the heading on a new line.
                    If Notes IsNot Nothing AndAlso Notes.Trim.Length > 0 Then
                        returnValue = EmploymentNotesLblValue & ControlChars.NewLine & Notes.Trim
                    Else
                        returnValue = ""
                    End If
            End Select

            ' An unmatched tag, or a matched string property whose value is Nothing, leaves
            ' returnValue as Nothing and is reported as an invalid field tag.
            If returnValue Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return returnValue
        End Get
    End Property

End Class
