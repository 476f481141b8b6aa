' Holds one case and coordinates the objects that work on it: a CaseData record with payor and
' receiver parties, tax-year tables read from the data server, asset and liability lists, and
' calculator and report objects that each receive this manager. Property setters write into DFData
' and set the dirty flag only when the value actually changes. CreateNew, LoadFile and SaveFile
' drive a DataKeeper for file input and output, and keep the current case file open under an
' exclusive lock. ResetBaseData rebuilds the case for a tax year and two filing states, and
' ReLoadDataItems carries entered values across a later reload of those tables. Clone makes a deep
' copy by binary serialization.
Imports ElbeZa.Data
Imports ElbeZa.CDF.Enum
Imports System.Data.SqlClient
Imports System.IO
Imports ElbeZa.CIS.Common
Imports System.Windows.Forms
''' <summary>
''' Serializable so that Clone can copy the whole object graph through a BinaryFormatter; every
''' field not marked NonSerialized, including DFData and iData_, must therefore be serializable too,
''' or Clone throws.
''' </summary>
<Serializable()> _
Public Class CaseManager
#Region "Case Data Definitions"
    ''' <summary>
    ''' Column keys for case values. The text usually matches the constant's name, but not always:
    ''' ColPayorOverNightsPercent, for example, holds "PayorOverNightsPercentage".
    ''' </summary>
    Public Const colCaseInfoID As String = "CaseInfoID"
    Public Const colDocketNum As String = "DocketNum"
    Public Const colFileNum As String = "FileNum"
    Public Const colPayorStatusID As String = "PayorStatusID"
    Public Const colCaseYearID As String = "CaseYearID"
    Public Const ColMarriageDate As String = "MarriageDate"
    Public Const colPayorStateID As String = "PayorStateID"
    Public Const colReceiverStateID As String = "ReceiverStateID"
    Public Const colPayorTaxFillingStatusID As String = "PayorTaxFillingStatusID"
    Public Const colReceiverTaxFillingStatusID As String = "ReceiverTaxFillingStatusID"
    Public Const colPayorTaxFillingStatusDesc As String = "PayorTaxFillingStatusDesc"
    Public Const colReceiverTaxFillingStatusDesc As String = "ReceiverTaxFillingStatusDesc"

    Public Const ColPayorNumDepandent As String = "PayorNumDepandent"
    Public Const ColReceiverNumDepandent As String = "ReceiverNumDepandent"
    Public Const ColPayorName As String = "PayorName"
    Public Const ColReceiverName As String = "ReceiverName"
    Public Const ColPayorGender As String = "PayorGender"
    Public Const ColReceiverGender As String = "ReceiverGender"
    Public Const ColPayorDOB As String = "PayorDOB"
    Public Const ColReceiverDOB As String = "ReceiverDOB"
    Public Const ColPayorAge As String = "PayorAge"
    Public Const ColReceiverAge As String = "ReceiverAge"
    Public Const ColPayorBlind As String = "PayorBlind"
    Public Const ColReceiverBlind As String = "ReceiverBlind"
    Public Const ColPayorDisable As String = "PayorDisable"
    Public Const ColReceiverDisable As String = "ReceiverDisable"
    Public Const ColPayorEducation As String = "PayorEducation"
    Public Const ColReceiverEducation As String = "ReceiverEducation"
    Public Const ColPayorOther As String = "PayorOther"
    Public Const ColReceiverOther As String = "ReceiverOther"

    ''' <summary>
    ''' These two keys are Friend, unlike the rest, so they can be used only inside this assembly;
    ''' their values are sums computed by the matching read-only properties below.
    ''' </summary>
    Friend Const ColPayorAddiotionalDependentNum As String = "PayorAddiotionalDependentNum"
    Friend Const ColReceiverAddiotionalDependentNum As String = "ReceiverAddiotionalDependentNum"

    Public Const ColCaseNotes As String = "CaseNotes"
    Public Const ColIncomeNotes As String = "IncomeNotes"
    Public Const ColFedTaxNotes As String = "FedTaxNotes"
    Public Const ColStateTaxNotes As String = "StateTaxNotes"
    Public Const ColNameNotes As String = "NameNotes"
    Public Const ColGenderNotes As String = "GenderNotes"
    Public Const ColDOBNotes As String = "DOBNotes"
    Public Const ColTFSNotes As String = "TFSNotes"
    Public Const ColFillingNotes As String = "FillingNotes"
    Public Const ColDependentsNotes As String = "DependentsNotes"
    Public Const ColAgeNotes As String = "AgeNotes"
    Public Const ColBlindNotes As String = "BlindNotes"
    Public Const ColDisableNotes As String = "DisableNotes"
    Public Const ColEduNotes As String = "EduNotes"
    Public Const ColOthersNotes As String = "OthersNotes"

    Public Const colNumChildrenBelow12 As String = "NumChildrenBelow12"
    Public Const colChildrenBetween12And17 As String = "ChildrenBetween12And17"
    Public Const ColPayorOverNights As String = "PayorOverNights"
    Public Const ColReceiverOverNights As String = "ReceiverOverNights"
    Public Const ColTotalOverNights As String = "TotalOverNights"
    Public Const ColPayorOverNightsPercent As String = "PayorOverNightsPercentage"
    Public Const ColReceiverOverNightsPercent As String = "ReceiverOverNightsPercentage"
    Public Const ColEnableShare As String = "EnableShare"

    Public Const ColPayorPaidHealthExp As String = "PayorPaidHealthExp"
    Public Const ColReceiverPaidHealthExp As String = "ReceiverPaidHealthExp"
    Public Const ColPayorPaidChildExp As String = "PayorPaidChildExp"
    Public Const ColReceiverPaidChildExp As String = "ReceiverPaidChildExp"

#End Region
#Region "Variables"
    ''' <summary>
    ''' The live case record. ResetBaseData replaces it with a new CaseData and new parties, so any
    ''' reference to the old record or its parties taken before a reset no longer reflects this
    ''' manager.
    ''' </summary>
    Friend DFData As CaseData
    ''' <summary>
    ''' Handed to DataKeeper on every read and save of a case file; the same value must be used for
    ''' both.
    ''' </summary>
    Private Securekey_ As String = "<SECURE_KEY>"
    Private WithEvents DataItemBO_ As DataItems
    Private WithEvents TaxYearBO_ As TaxYear
    Private WithEvents YearTaxBracketBO_ As YearTaxBracket
    Private WithEvents YearIncomeReductionBO_ As YearIncomeReduction
    ''' <summary>
    ''' NonSerialized fields come back as Nothing in a Clone copy. Lazily created objects are
    ''' rebuilt on first read; the rest stay Nothing until ResetBaseData runs in that copy.
    ''' </summary>
    <NonSerialized()> _
    Private WithEvents AlimonyChildPaymentBO_ As AlimonyChildPayment
    <NonSerialized()> _
    Private WithEvents ReceiverAlimonyBudgetBO_ As AlimonyChildPayment
    <NonSerialized()> _
    Private WithEvents AlimonyChildTradeoffBO_ As AlimonyChildTradeoff
    <NonSerialized()> _
    Private WithEvents TaxAnalysisReportBO_ As TaxAnalysisReport
    <NonSerialized()> _
    Private WithEvents AliCSPayemtReportBO_ As AliCSPaymentReport
    <NonSerialized()> _
    Private WithEvents AliCSTradeoffReportBO_ As AliCSTradeoffReport
    <NonSerialized()> _
    Private WithEvents AssetLiabReportBO_ As AssetLiabReport
    <NonSerialized()> _
    Private WithEvents ChildSupportCalculatorBO_ As ChildSupportCalculator
    <NonSerialized()> _
    Private WithEvents MultiPaymentPresentValueBO_ As MultiPaymentPresentValue
    <NonSerialized()> _
    Private WithEvents CalculatorsReportHeaderBO_ As CalculatorsReportHeader
    <NonSerialized()> _
    Private WithEvents MPPVReportBO_ As MPPVReport
    <NonSerialized()> _
    Private WithEvents AlimonyRecaptureBO_ As AlimonyRecapture
    <NonSerialized()> _
    Private WithEvents PensionValueReportBO_ As PensionValueReport
    <NonSerialized()> _
    Private WithEvents DateDurationReportBO_ As DateDurationReport
    <NonSerialized()> _
    Private WithEvents AlimonyRecaptureReportBO_ As AlimonyRecaptureReport
    <NonSerialized()> _
    Private WithEvents PensionValueBO_ As PensionValue
    <NonSerialized()> _
    Private WithEvents DateDurationBO_ As DateDuration
    <NonSerialized()> _
    Private WithEvents LifeStyleAnalyzerBO_ As LifeStyleAnalyzer
    <NonSerialized()> _
    Private WithEvents DefaultSettingsBO_ As DefaultSettings
    <NonSerialized()> _
    Private WithEvents DataKeeperBO_ As DataKeeper
    ''' <summary>
    ''' Assets_ and Liabilities_ are created only in ResetBaseData, so NetCurrentValue,
    ''' NetSubjectToDistributeAmount and the distribution percentages need CreateNew or LoadFile to
    ''' have run first.
    ''' </summary>
    <NonSerialized()> _
    Private Assets_ As Asset
    <NonSerialized()> _
    Private Liabilities_ As Liability
    <NonSerialized()> _
    Private StateView_ As StateView
    ''' <summary>
    ''' Open stream that keeps the loaded case file exclusively locked; set by LockFile and closed
    ''' by ReleaseFile.
    ''' </summary>
    <NonSerialized()> _
    Private fs_ As FileStream
    Private iData_ As IDataServer
    ''' <summary>
    ''' True only while ResetBaseData runs (cleared in its Finally); ReLoadDataItems does nothing
    ''' while it is set.
    ''' </summary>
    Private LoadingData As Boolean = False
    Private LoadedFile_ As String = ""
    ''' <summary>
    ''' Read through IsDirty and written through MarkDirty; the setters below raise it only when a
    ''' value differs from the stored one.
    ''' </summary>
    Private mbDataChanged As Boolean = False
    Private ExportIncomeToCIS_ As Boolean = False
    Private ExportALToCIS_ As Boolean = False
    Private ExportExpenseToCIS_ As Boolean = False
    ''' <summary>
    ''' Lowest and highest Income in the IXF table, filled by GetIXFDataTable; both stay 0 until
    ''' that method finds at least one row.
    ''' </summary>
    Private IXFTableStartIncome_ As Integer = 0
    Private IXFTableEndIncome_ As Integer = 0
    ''' <summary>
    ''' Kept outside DFData, so ResetBaseData does not reset it; it starts as the date the manager
    ''' was built.
    ''' </summary>
    Private MarriageDate_ As Date = DateTime.Today
    ''' <summary>
    ''' Highest YearYear in the TaxYear table, used by CreateNew and as the fallback when a loaded
    ''' file holds no tax year; it stays empty if the query returns no rows.
    ''' </summary>
    Private DefaultTaxYear_ As String = ""
#End Region
#Region "Constructor/Destructors"
    ''' <summary>
    ''' Builds only a skeleton case: the tax-year objects are created here but loaded with data only
    ''' when ResetBaseData calls LoadDataItems, which CreateNew and LoadFile do.
    ''' </summary>
    Public Sub New(ByVal server As IDataServer)
        MyBase.New()

        ' Must be set before SetDefaultTaxYear, which queries through it.
        iData_ = server
        SetDefaultTaxYear()

        DFData = New CaseData

        TaxYearBO_ = New TaxYear(iData_)
        YearTaxBracketBO_ = New YearTaxBracket(iData_)
        YearIncomeReductionBO_ = New YearIncomeReduction(iData_)

        ' DataKeeper receives this manager, so it can read and write case values through its
        ' members during file operations.
        DataKeeperBO_ = New DataKeeper(Me)

        With DFData
            .Payor = New PartyPayor(Me)
            .Receiver = New PartyReceiver(Me)
            ' A fresh CaseData supplies TotalOverNights, so the receiver starts with all the
            ' overnights and the payor with none.
            .Receiver.OverNights = TotalOverNights

        End With

        ' A first DataItems built without a year or states; LoadDataItems replaces it with one
        ' built for a specific year and both filing states.
        DataItemBO_ = New DataItems(iData_, Me)
    End Sub


    ''' <summary>
    ''' Reads the single aggregate row and stores its DefYr value as text.
    ''' </summary>
    Private Sub SetDefaultTaxYear()
        Dim tbl As DataTable
        Dim SQL As String
        SQL = "Select max(YearYear) as DefYr From TaxYear"

        tbl = ElbeZa.CIS.Common.ExecuteQuery(iData_, SQL)
        If tbl.Rows.Count > 0 Then
            DefaultTaxYear_ = CStr(tbl.Rows(0).Item("DefYr"))
        End If
    End Sub
#End Region
#Region "Properties"
    Public ReadOnly Property Payor() As PartyPayor
        Get
            Return DFData.Payor
        End Get
    End Property


    Public ReadOnly Property Receiver() As PartyReceiver
        Get
            Return DFData.Receiver
        End Get
    End Property

    Public ReadOnly Property DataItemsObject() As DataItems
        Get
            Return DataItemBO_
        End Get
    End Property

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
    ''' <summary>
    ''' Each report and calculator property below creates its object on first read and passes this
    ''' manager in. Those that ResetBaseData also creates (MultiPaymentPresentValue,
    ''' AlimonyRecapture, PensionValue, DateDuration, LifeStyaleAnalyzer) are replaced by a reset;
    ''' the report objects are kept across resets.
    ''' </summary>
    Public ReadOnly Property TaxAnalysisReportBO() As TaxAnalysisReport
        Get
            If TaxAnalysisReportBO_ Is Nothing Then
                TaxAnalysisReportBO_ = New TaxAnalysisReport(Me)
            End If
            Return TaxAnalysisReportBO_
        End Get
    End Property
    Public ReadOnly Property AliCSPayemtReportBO() As AliCSPaymentReport
        Get
            If AliCSPayemtReportBO_ Is Nothing Then
                AliCSPayemtReportBO_ = New AliCSPaymentReport(Me)
            End If
            Return AliCSPayemtReportBO_
        End Get
    End Property

    Public ReadOnly Property AliCSTradeoffReportBO() As AliCSTradeoffReport
        Get
            If AliCSTradeoffReportBO_ Is Nothing Then
                AliCSTradeoffReportBO_ = New AliCSTradeoffReport(Me)
            End If
            Return AliCSTradeoffReportBO_
        End Get
    End Property

    Public ReadOnly Property AssetLiabReportBO() As AssetLiabReport
        Get
            If AssetLiabReportBO_ Is Nothing Then
                AssetLiabReportBO_ = New AssetLiabReport(Me)
            End If
            Return AssetLiabReportBO_
        End Get
    End Property

    Public ReadOnly Property ChildSupportCalculatorBO() As ChildSupportCalculator
        Get
            If ChildSupportCalculatorBO_ Is Nothing Then
                ChildSupportCalculatorBO_ = New ChildSupportCalculator(Me)
            End If
            Return ChildSupportCalculatorBO_
        End Get
    End Property

    Public ReadOnly Property MultiPaymentPresentValueBO() As MultiPaymentPresentValue
        Get
            If MultiPaymentPresentValueBO_ Is Nothing Then
                MultiPaymentPresentValueBO_ = New MultiPaymentPresentValue(Me)
            End If
            Return MultiPaymentPresentValueBO_
        End Get
    End Property
    Public ReadOnly Property PensionValueBO() As PensionValue
        Get
            If PensionValueBO_ Is Nothing Then
                PensionValueBO_ = New PensionValue(Me)
            End If
            Return PensionValueBO_
        End Get

    End Property
    Public ReadOnly Property DateDurationBO() As DateDuration
        Get
            If DateDurationBO_ Is Nothing Then
                DateDurationBO_ = New DateDuration(Me)
            End If
            Return DateDurationBO_
        End Get

    End Property
    Public ReadOnly Property AlimonyRecaptureBO() As AlimonyRecapture
        Get
            If AlimonyRecaptureBO_ Is Nothing Then
                AlimonyRecaptureBO_ = New AlimonyRecapture(Me)
            End If
            Return AlimonyRecaptureBO_
        End Get

    End Property

    Public ReadOnly Property CalculatorsReportHeaderBO() As CalculatorsReportHeader
        Get
            If CalculatorsReportHeaderBO_ Is Nothing Then
                CalculatorsReportHeaderBO_ = New CalculatorsReportHeader(Me)
            End If
            Return CalculatorsReportHeaderBO_
        End Get

    End Property

    Public ReadOnly Property AlimonyRecaptureReportBO() As AlimonyRecaptureReport
        Get
            If AlimonyRecaptureReportBO_ Is Nothing Then
                AlimonyRecaptureReportBO_ = New AlimonyRecaptureReport(Me)
            End If
            Return AlimonyRecaptureReportBO_
        End Get
    End Property
    Public ReadOnly Property MPPVReportBO() As MPPVReport
        Get
            If MPPVReportBO_ Is Nothing Then
                MPPVReportBO_ = New MPPVReport(Me)
            End If
            Return MPPVReportBO_
        End Get
    End Property
    Public ReadOnly Property PensionValueReportBO() As PensionValueReport
        Get
            If PensionValueReportBO_ Is Nothing Then
                PensionValueReportBO_ = New PensionValueReport(Me)
            End If
            Return PensionValueReportBO_

        End Get

    End Property
    Public ReadOnly Property DateDurationReportBO() As DateDurationReport
        Get
            If DateDurationReportBO_ Is Nothing Then
                DateDurationReportBO_ = New DateDurationReport(Me)
            End If
            Return DateDurationReportBO_
        End Get

    End Property

    Public ReadOnly Property LifeStyleAnalyzerBO() As LifeStyleAnalyzer
        Get
            If LifeStyleAnalyzerBO_ Is Nothing Then
                LifeStyleAnalyzerBO_ = New LifeStyleAnalyzer(Me)
            End If
            Return LifeStyleAnalyzerBO_
        End Get
    End Property
    ''' <summary>
    ''' Builds a new DefaultSettings on every read, so each caller gets a separate instance rather
    ''' than a cached one.
    ''' </summary>
    Public ReadOnly Property DefaultSettingsBO() As DefaultSettings
        Get
            DefaultSettingsBO_ = New DefaultSettings
            Return DefaultSettingsBO_
        End Get
    End Property

    ''' <summary>
    ''' Not created lazily: this and the next two properties return Nothing until ResetBaseData has
    ''' run, including in a Clone copy.
    ''' </summary>
    Public ReadOnly Property AlimonyChildPaymentBO() As AlimonyChildPayment
        Get
            Return AlimonyChildPaymentBO_
        End Get
    End Property

    Public ReadOnly Property ReceiverAlimonyBudgetBO() As AlimonyChildPayment
        Get
            Return ReceiverAlimonyBudgetBO_
        End Get
    End Property

    Public ReadOnly Property AlimonyChildTradeoffBO() As AlimonyChildTradeoff
        Get
            Return AlimonyChildTradeoffBO_
        End Get
    End Property

    Public ReadOnly Property DataKeeper() As DataKeeper
        Get
            Return DataKeeperBO_
        End Get
    End Property

    ''' <summary>
    ''' Write-only; the flag is read back through IsDirty. Setting it to False is how CreateNew,
    ''' LoadFile and SaveFile mark the case as matching its file.
    ''' </summary>
    Public WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            mbDataChanged = value
        End Set
    End Property


    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mbDataChanged
        End Get
    End Property
    Public ReadOnly Property LoadedFileName() As String
        Get
            Return LoadedFile_
        End Get
    End Property

    Public ReadOnly Property HusbandEquitableDistributionPercent() As Double
        Get
            Return GetHisNetEquitableDistributablePercent()
        End Get
    End Property

    Public ReadOnly Property HusbandEffectuatingDistributionPercent() As Double
        Get
            Return GetHisNetEffectuatingDistributablePercent()
        End Get
    End Property

    ''' <summary>
    ''' Complement of the husband's percentage, e.g. a husband share of 62.5 gives 37.5; 0 when
    ''' nothing is subject to distribution, so the two sides then don't add up to 100.
    ''' </summary>
    Public ReadOnly Property WifeEquitableDistributionPercent() As Double
        Get
            If NetSubjectToDistributeAmount = 0 Then
                Return 0
            End If
            Return 100 - HusbandEquitableDistributionPercent
        End Get
    End Property

    Public ReadOnly Property WifeEffectuatingDistributionPercent() As Double
        Get
            If NetSubjectToDistributeAmount = 0 Then
                Return 0
            End If
            Return 100 - HusbandEffectuatingDistributionPercent
        End Get
    End Property

    ''' <summary>
    ''' Example: assets with a current value of 500000 and liabilities of 150000 give 350000.
    ''' </summary>
    Public ReadOnly Property NetCurrentValue() As Double
        Get
            Return Assets.TotalCurrentValue - Liabilities.TotalCurrentValue
        End Get
    End Property

    Public ReadOnly Property NetSubjectToDistributeAmount() As Double
        Get
            Return Assets.TotalAmountSubjectToDistribute - Liabilities.TotalAmountSubjectToDistribute
        End Get
    End Property

    ''' <summary>
    ''' Comes from the TaxYear data loaded for the case year, so it changes when the year or tax
    ''' tables are reloaded.
    ''' </summary>
    Public ReadOnly Property ChildTaxCreditAmount() As Integer
        Get
            Return TaxYearData.ChildTaxCreditAmt
        End Get
    End Property

    Friend ReadOnly Property TaxYearData() As TaxYear
        Get
            Return TaxYearBO_
        End Get
    End Property

    Friend ReadOnly Property YearTaxBracket() As YearTaxBracket
        Get
            Return YearTaxBracketBO_
        End Get
    End Property

    Friend ReadOnly Property YearIncomeReduction() As YearIncomeReduction
        Get
            Return YearIncomeReductionBO_
        End Get
    End Property

    Public Property IncomeExportToCIS() As Boolean
        Get
            Return ExportIncomeToCIS_
        End Get
        Set(ByVal Value As Boolean)
            ExportIncomeToCIS_ = Value
        End Set
    End Property

    Public Property ALExportToCIS() As Boolean
        Get
            Return ExportALToCIS_
        End Get
        Set(ByVal Value As Boolean)
            ExportALToCIS_ = Value
        End Set
    End Property

    Public Property ExpenseExportToCIS() As Boolean
        Get
            Return ExportExpenseToCIS_
        End Get
        Set(ByVal Value As Boolean)
            ExportExpenseToCIS_ = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter is Private, so only GetIXFDataTable in this class changes these bounds.
    ''' </summary>
    Friend Property IXFTableStartIncome() As Integer
        Get
            Return IXFTableStartIncome_
        End Get
        Private Set(ByVal Value As Integer)
            IXFTableStartIncome_ = Value
        End Set
    End Property

    Friend Property IXFTableEndIncome() As Integer
        Get
            Return IXFTableEndIncome_
        End Get
        Private Set(ByVal Value As Integer)
            IXFTableEndIncome_ = Value
        End Set
    End Property
#End Region
#Region "Case Data Property"
    ''' <summary>
    ''' Each setter below follows the same pattern: it marks the case dirty and stores the value
    ''' only when it differs, so assigning the current value again leaves IsDirty unchanged.
    ''' </summary>
    Public Property DocketNum() As String
        Get
            Return DFData.DocketNum
        End Get
        Set(ByVal Nval As String)
            If DFData.DocketNum <> Nval Then
                MarkDirty = True
                DFData.DocketNum = Nval
            End If

        End Set
    End Property
    Public Property FileNum() As String
        Get

            Return DFData.FileNum

        End Get
        Set(ByVal Nval As String)
            If DFData.FileNum <> Nval Then
                MarkDirty = True
                DFData.FileNum = Nval
            End If
        End Set
    End Property
    Public Property PayorStatusID() As Integer
        Get

            Return DFData.PayorStatusID

        End Get
        Set(ByVal Nval As Integer)
            If DFData.PayorStatusID <> Nval Then
                MarkDirty = True
                DFData.PayorStatusID = Nval
            End If
        End Set
    End Property

    Public Property NumChildrenBelow12() As Integer
        Get
            Return DFData.NumChildrenBelow12
        End Get
        Set(ByVal Nval As Integer)
            If DFData.NumChildrenBelow12 <> Nval Then
                MarkDirty = True
                DFData.NumChildrenBelow12 = Nval
            End If
        End Set
    End Property

    Public Property ChildrenBetween12And17() As Integer
        Get
            Return DFData.ChildrenBetween12And17
        End Get
        Set(ByVal Nval As Integer)
            If DFData.ChildrenBetween12And17 <> Nval Then
                MarkDirty = True
                DFData.ChildrenBetween12And17 = Nval
            End If
        End Set
    End Property

    Public Property TotalOverNights() As Integer
        Get
            Return DFData.TotalOverNights
        End Get
        Set(ByVal Nval As Integer)
            If DFData.TotalOverNights <> Nval Then
                MarkDirty = True
                DFData.TotalOverNights = Nval
                ' Giving the total to the receiver also sets the payor to Total - Receiver, which
                ' is 0. For example, a total of 365 gives receiver 365 and payor 0. If the
                ' receiver already held that count, the receiver setter does nothing, so the payor
                ' is also set here.
                ReceiverOverNights = Nval
                Payor.OverNights = TotalOverNights - DFData.Receiver.OverNights
                UpdateWsType()
            End If
        End Set
    End Property

    Public Property WorkSheetType() As Integer
        Get
            Return DFData.WorkSheetType
        End Get
        Set(ByVal Nval As Integer)
            If DFData.WorkSheetType <> Nval Then
                MarkDirty = True
                DFData.WorkSheetType = Nval
            End If
        End Set
    End Property

    ''' <summary>
    ''' After the new year is stored, each party's tax state and filing status are reassigned to the
    ''' values they already hold, so the party setters run again with the new year already in
    ''' DFData.
    ''' </summary>
    Public Property CaseYearID() As String
        Get
            Return DFData.CaseYear
        End Get
        Set(ByVal Nval As String)
            If DFData.CaseYear <> Nval Then
                MarkDirty = True
                DFData.CaseYear = Nval
                DFData.Payor.TaxStateID = PayorStateID
                DFData.Receiver.TaxStateID = ReceiverStateID
                DFData.Payor.FillingStatusID = DFData.Payor.FillingStatusID
                DFData.Receiver.FillingStatusID = DFData.Receiver.FillingStatusID
            End If
        End Set
    End Property
    Public Property PayorStateID() As String
        Get
            Return DFData.Payor.TaxStateID
        End Get
        Set(ByVal Nval As String)
            If DFData.Payor.TaxStateID <> Nval Then
                MarkDirty = True
                DFData.Payor.TaxStateID = Nval
            End If
        End Set
    End Property
    Public Property ReceiverStateID() As String
        Get
            Return DFData.Receiver.TaxStateID
        End Get
        Set(ByVal Nval As String)
            If DFData.Receiver.TaxStateID <> Nval Then
                MarkDirty = True
                DFData.Receiver.TaxStateID = Nval
            End If
        End Set
    End Property
    Public Property PayorTaxFillingStatusID() As Integer
        Get
            Return CInt(DFData.Payor.FillingStatusID)
        End Get
        Set(ByVal Nval As Integer)
            ' The stored enum is compared with the integer, and the integer is cast back to
            ' CDFEnum.TaxFilingStatus on store; no range check is made on the value.
            If DFData.Payor.FillingStatusID <> Nval Then
                MarkDirty = True
                DFData.Payor.FillingStatusID = CType(Nval, CDFEnum.TaxFilingStatus)
            End If
        End Set
    End Property
    Public Property ReceiverTaxFillingStatusID() As Integer
        Get
            Return CInt(DFData.Receiver.FillingStatusID)
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.FillingStatusID <> Nval Then
                MarkDirty = True
                DFData.Receiver.FillingStatusID = CType(Nval, CDFEnum.TaxFilingStatus)
            End If
        End Set
    End Property

    Public Property PayorNumDepandent() As Integer
        Get
            Return DFData.Payor.NumDepandent
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.NumDepandent <> Nval Then
                MarkDirty = True
                DFData.Payor.NumDepandent = Nval
            End If
        End Set
    End Property
    Public Property ReceiverNumDepandent() As Integer
        Get
            Return DFData.Receiver.NumDepandent
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.NumDepandent <> Nval Then
                MarkDirty = True
                DFData.Receiver.NumDepandent = Nval
            End If
        End Set
    End Property
    Public Property PayorName() As String
        Get
            Return DFData.Payor.Name
        End Get
        Set(ByVal Nval As String)
            If DFData.Payor.Name <> Nval Then
                MarkDirty = True
                DFData.Payor.Name = Nval
            End If
        End Set
    End Property
    Public Property ReceiverName() As String
        Get
            Return DFData.Receiver.Name
        End Get
        Set(ByVal Nval As String)
            If DFData.Receiver.Name <> Nval Then
                MarkDirty = True
                DFData.Receiver.Name = Nval
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike most case values, this one lives in MarriageDate_ rather than DFData.
    ''' </summary>
    Public Property MarriageDate() As Date
        Get
            Return MarriageDate_
        End Get
        Set(ByVal Value As Date)
            If MarriageDate_ <> Value Then
                MarkDirty = True
                MarriageDate_ = Value

                ' Reading PensionValueBO creates the PensionValue object if needed, so a date
                ' change always reaches a pension object.
                PensionValueBO.PensionerValueChange()

            End If
        End Set
    End Property

    Public Property PayorGender() As Integer
        Get
            Return DFData.Payor.Gender
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.Gender <> Nval Then
                MarkDirty = True
                DFData.Payor.Gender = Nval
            End If
        End Set
    End Property
    Public Property ReceiverGender() As Integer
        Get
            Return DFData.Receiver.Gender
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.Gender <> Nval Then
                MarkDirty = True
                DFData.Receiver.Gender = Nval
            End If
        End Set
    End Property

    Public Property PayorDOB() As Date
        Get
            Return DFData.Payor.DOB
        End Get
        Set(ByVal Nval As Date)
            If DFData.Payor.DOB <> Nval Then
                MarkDirty = True
                DFData.Payor.DOB = Nval
            End If
        End Set
    End Property

    Public Property ReceiverDOB() As Date
        Get
            Return DFData.Receiver.DOB
        End Get
        Set(ByVal Nval As Date)
            If DFData.Receiver.DOB <> Nval Then
                MarkDirty = True
                DFData.Receiver.DOB = Nval
            End If
        End Set
    End Property

    Public Property PayorAge() As Integer
        Get
            Return DFData.Payor.Age
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.Age <> Nval Then
                MarkDirty = True
                DFData.Payor.Age = Nval
            End If
        End Set
    End Property
    Public Property ReceiverAge() As Integer
        Get
            Return DFData.Receiver.Age
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.Age <> Nval Then
                MarkDirty = True
                DFData.Receiver.Age = Nval
            End If
        End Set
    End Property
    Public Property PayorBlind() As Integer
        Get
            Return DFData.Payor.Blind
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.Blind <> Nval Then
                MarkDirty = True
                DFData.Payor.Blind = Nval
            End If
        End Set
    End Property
    Public Property ReceiverBlind() As Integer
        Get
            Return DFData.Receiver.Blind
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.Blind <> Nval Then
                MarkDirty = True
                DFData.Receiver.Blind = Nval
            End If
        End Set
    End Property

    Public Property PayorDisable() As Integer
        Get
            Return DFData.Payor.Disable
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.Disable <> Nval Then
                MarkDirty = True
                DFData.Payor.Disable = Nval
            End If
        End Set
    End Property

    Public Property ReceiverDisable() As Integer
        Get
            Return DFData.Receiver.Disable
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.Disable <> Nval Then
                MarkDirty = True
                DFData.Receiver.Disable = Nval
            End If
        End Set
    End Property

    Public Property PayorEducation() As Integer
        Get
            Return DFData.Payor.Education
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.Education <> Nval Then
                MarkDirty = True
                DFData.Payor.Education = Nval
            End If
        End Set
    End Property

    Public Property ReceiverEducation() As Integer
        Get
            Return DFData.Receiver.Education
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.Education <> Nval Then
                MarkDirty = True
                DFData.Receiver.Education = Nval
            End If
        End Set
    End Property

    Public Property PayorOther() As Integer
        Get
            Return DFData.Payor.Other
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.Other <> Nval Then
                MarkDirty = True
                DFData.Payor.Other = Nval
            End If
        End Set
    End Property

    Public Property ReceiverOther() As Integer
        Get
            Return DFData.Receiver.Other
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.Other <> Nval Then
                MarkDirty = True
                DFData.Receiver.Other = Nval
            End If
        End Set
    End Property
    ''' <summary>
    ''' Keeps the two shares summing to the total: with a total of 365, setting the payor to 100
    ''' gives the receiver 265.
    ''' </summary>
    Public Property PayorOverNights() As Integer
        Get
            Return DFData.Payor.OverNights
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.OverNights <> Nval Then
                MarkDirty = True
                DFData.Payor.OverNights = Nval
                ' Writes the receiver party directly rather than through ReceiverOverNights, so
                ' the partner setter in this class is not re-entered.
                Receiver.OverNights = TotalOverNights - Nval
            End If
            ' Runs on every assignment, even one that leaves the count unchanged; the receiver
            ' setter runs it only on a change.
            UpdateWsType()
        End Set
    End Property
    Public Property ReceiverOverNights() As Integer
        Get
            Return DFData.Receiver.OverNights
        End Get
        Set(ByVal Nval As Integer)

            If DFData.Receiver.OverNights <> Nval Then
                MarkDirty = True
                DFData.Receiver.OverNights = Nval
                ' Example: a total of 365 and a receiver count of 200 leave the payor with 165.
                Payor.OverNights = TotalOverNights - Nval
                UpdateWsType()
            End If

        End Set
    End Property

    ''' <summary>
    ''' Chooses worksheet type 2 when the payor's EnableShare is True, otherwise 1; the
    ''' WorkSheetType setter marks the case dirty only if the type actually changes.
    ''' </summary>
    Private Sub UpdateWsType()
        If Payor.EnableShare = True Then
            WorkSheetType = 2
        Else
            WorkSheetType = 1
        End If
    End Sub

    Public ReadOnly Property PayorOverNightsPercentage() As Double
        Get
            Return DFData.Payor.OverNightsPercentage
        End Get

    End Property
    Public ReadOnly Property ReceiverOverNightsPercentage() As Double
        Get
            Return DFData.Receiver.OverNightsPercentage
        End Get

    End Property
    Public Property PayorPaidHealthExp() As Integer
        Get
            Return DFData.Payor.HealthExp
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.HealthExp <> Nval Then
                MarkDirty = True
                DFData.Payor.HealthExp = Nval
            End If
        End Set
    End Property
    Public Property ReceiverPaidHealthExp() As Integer
        Get
            Return DFData.Receiver.HealthExp
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.HealthExp <> Nval Then
                MarkDirty = True
                DFData.Receiver.HealthExp = Nval
            End If
        End Set
    End Property

    Public Property PayorPaidChildExp() As Integer
        Get
            Return DFData.Payor.ChildExp
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Payor.ChildExp <> Nval Then
                MarkDirty = True
                DFData.Payor.ChildExp = Nval
            End If
        End Set
    End Property
    Public Property ReceiverPaidChildExp() As Integer
        Get
            Return DFData.Receiver.ChildExp
        End Get
        Set(ByVal Nval As Integer)
            If DFData.Receiver.ChildExp <> Nval Then
                MarkDirty = True
                DFData.Receiver.ChildExp = Nval
            End If
        End Set
    End Property

    Public ReadOnly Property EnableShare() As Boolean
        Get
            Return DFData.Receiver.EnableShare
        End Get
    End Property

    ''' <summary>
    ''' Sums the payor's five counts; for example Age 1, Blind 1 and the others 0 give 2. The
    ''' receiver property below does the same for the receiver.
    ''' </summary>
    Public ReadOnly Property PayorAddiotionalDependentNum() As Integer
        Get
            Dim p As PartyBase
            p = DFData.Payor
            Return p.Age + p.Blind + p.Disable + p.Education + p.Other
        End Get
    End Property

    Public ReadOnly Property ReceiverAddiotionalDependentNum() As Integer
        Get
            Dim p As PartyBase
            p = DFData.Receiver
            Return p.Age + p.Blind + p.Disable + p.Education + p.Other
        End Get
    End Property

    ''' <summary>
    ''' Looks the status up in the filing-status list by TFSID and returns its Description; zero
    ''' matches or more than one give an empty string.
    ''' </summary>
    Public Function GetFilingStatusDesc(ByVal FillingStatus As CDFEnum.TaxFilingStatus) As String
        Dim fltr As String
        Dim aRows() As DataRow
        Dim retStr As String

        Dim tbl As DataTable
        tbl = Common.GetTaxFilingStatusList()

        retStr = ""
        ' CStr on the enum gives its numeric value, so a status whose value is 2 produces the
        ' filter "TFSID = 2".
        fltr = "TFSID = " & CStr(FillingStatus)
        aRows = tbl.Select(fltr)

        If aRows.Length = 1 Then
            retStr = CStr(aRows(0).Item("Description"))
        End If

        Return retStr
    End Function

    ''' <summary>
    ''' Returns the ShortDescription of the state whose StateID matches; an unknown ID or duplicate
    ''' matches give an empty string.
    ''' </summary>
    Public Function GetStateShortDesc(ByVal StateID As String) As String
        Dim fltr As String
        Dim retStr As String
        retStr = ""
        fltr = "StateID = '" & StateID & "'"
        ' The state view is filled once and reused for later lookups; being NonSerialized, it is
        ' refilled on first use in a Clone copy.
        If StateView_ Is Nothing Then
            StateView_ = New StateView(iData_, "StateView2")
            StateView_.Fill()
        End If
        Dim aRows() As DataRow = StateView_.DataTable.Select(fltr)

        If aRows.Length = 1 Then
            retStr = CStr(aRows(0).Item("ShortDescription"))
        End If
        Return retStr
    End Function

    Public Property CaseNotes() As String
        Get
            Return DFData.CaseNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.CaseNotes <> Nval Then
                MarkDirty = True
                DFData.CaseNotes = Nval
            End If
        End Set
    End Property
    Public Property IncomeNotes() As String
        Get
            Return DFData.IncomeNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.IncomeNotes <> Nval Then
                MarkDirty = True
                DFData.IncomeNotes = Nval
            End If
        End Set
    End Property
    Public Property FedTaxNotes() As String
        Get
            Return DFData.FedTaxNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.FedTaxNotes <> Nval Then
                MarkDirty = True
                DFData.FedTaxNotes = Nval
            End If
        End Set
    End Property

    Public Property StateTaxNotes() As String
        Get
            Return DFData.StateTaxNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.StateTaxNotes <> Nval Then
                MarkDirty = True
                DFData.StateTaxNotes = Nval
            End If
        End Set
    End Property
    Public Property NameNotes() As String
        Get
            Return DFData.NameNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.NameNotes <> Nval Then
                MarkDirty = True
                DFData.NameNotes = Nval
            End If
        End Set
    End Property

    Public Property GenderNotes() As String
        Get
            Return DFData.GenderNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.GenderNotes <> Nval Then
                MarkDirty = True
                DFData.GenderNotes = Nval
            End If
        End Set
    End Property

    Public Property DOBNotes() As String
        Get
            Return DFData.DOBNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.DOBNotes <> Nval Then
                MarkDirty = True
                DFData.DOBNotes = Nval
            End If
        End Set
    End Property
    Public Property TFSNotes() As String
        Get
            Return DFData.TFSNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.TFSNotes <> Nval Then
                MarkDirty = True
                DFData.TFSNotes = Nval
            End If
        End Set
    End Property
    Public Property FillingNotes() As String
        Get
            Return DFData.FillingNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.FillingNotes <> Nval Then
                MarkDirty = True
                DFData.FillingNotes = Nval
            End If
        End Set
    End Property
    Public Property DependentsNotes() As String
        Get
            Return DFData.DependentsNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.DependentsNotes <> Nval Then
                MarkDirty = True
                DFData.DependentsNotes = Nval
            End If
        End Set
    End Property

    Public Property AgeNotes() As String
        Get
            Return DFData.AgeNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.AgeNotes <> Nval Then
                MarkDirty = True
                DFData.AgeNotes = Nval
            End If
        End Set
    End Property

    Public Property BlindNotes() As String
        Get
            Return DFData.BlindNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.BlindNotes <> Nval Then
                MarkDirty = True
                DFData.BlindNotes = Nval
            End If
        End Set
    End Property

    Public Property DisableNotes() As String
        Get
            Return DFData.DisableNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.DisableNotes <> Nval Then
                MarkDirty = True
                DFData.DisableNotes = Nval
            End If
        End Set
    End Property

    Public Property EduNotes() As String
        Get
            Return DFData.EduNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.EduNotes <> Nval Then
                MarkDirty = True
                DFData.EduNotes = Nval
            End If
        End Set
    End Property

    Public Property OthersNotes() As String
        Get
            Return DFData.OthersNotes
        End Get
        Set(ByVal Nval As String)
            If DFData.OthersNotes <> Nval Then
                MarkDirty = True
                DFData.OthersNotes = Nval
            End If
        End Set
    End Property

#End Region
#Region "Public Methods"
    ''' <summary>
    ''' Resets to an empty case: releases any locked file, rebuilds base data for the default tax
    ''' year with the default filing state for both parties, then lets DataKeeper start a new file.
    ''' </summary>
    Public Sub CreateNew()
        Dim DefaultSettings As DefaultSettings = DefaultSettingsBO
        ' Runs first so the previous file's lock is released and LoadedFileName becomes empty
        ' before the reset.
        ChangeLoadedFile("")
        ResetBaseData(DefaultTaxYear_, DefaultSettings.DefaultFillingState, DefaultSettings.DefaultFillingState)
        DataKeeperBO_.CreateNewFile()
        ' Cleared last, so nothing set during the reset steps leaves the new case flagged as
        ' changed.
        MarkDirty = False
    End Sub

    ''' <summary>
    ''' On success the case holds the file's data, the file is locked and IsDirty is False. On any
    ''' failure CreateNew runs again, so the manager is left with an empty case and no lock before
    ''' the exception is rethrown.
    ''' </summary>
    Public Sub LoadFile(ByVal FileName As String)

        Try
            CreateNew()
            ' The read happens before ChangeLoadedFile takes the exclusive lock; after that lock,
            ' another open of the same path would be refused.
            DataKeeperBO_.ReadData(FileName, Securekey_)
            ChangeLoadedFile(FileName)
            AfterCISFileRead(FileName)
            MarkDirty = False
        Catch Ex As Exception
            CreateNew()
            Throw
        End Try
    End Sub

    Public Sub ImportData()

        DataKeeperBO_.ImportData()
    End Sub

    ''' <summary>
    ''' Switches the locked file: the old lock is released, the new file is locked if the name is
    ''' not blank, and the name is recorded. A blank name only releases. If locking fails, the name
    ''' is cleared and the exception is rethrown.
    ''' </summary>
    Private Sub ChangeLoadedFile(ByVal FileName As String)
        Try
            ' Must run before LoadedFile_ changes, because ReleaseFile closes the stream only
            ' while the current name is non-empty.
            ReleaseFile()
            If FileName.Trim().Length > 0 Then
                LockFile(FileName)
            End If
            LoadedFile_ = FileName
        Catch Ex As Exception
            LoadedFile_ = ""
            Throw
        End Try
    End Sub
    Friend Sub ReleaseFile()

        ' The rule kept here is that fs_ holds an open lock whenever LoadedFileName is non-empty,
        ' except in a Clone copy, where fs_ is Nothing.
        If LoadedFileName.Trim().Length > 0 AndAlso fs_ IsNot Nothing Then
            fs_.Close()
        End If

    End Sub

    ''' <summary>
    ''' FileMode.Open throws if the file does not exist, and FileShare.None refuses any other open
    ''' of the file while the stream is held.
    ''' </summary>
    Private Sub LockFile(ByVal FileName As String)

        Dim fi As FileInfo = New FileInfo(FileName)

        fs_ = CType(fi.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None), FileStream)

    End Sub

    ''' <summary>
    ''' Takes the tax year and both filing states from the data DataKeeper has just read, falls back
    ''' to defaults where they are blank, and rebuilds the case with the file name so the file's
    ''' data is loaded into the new objects.
    ''' </summary>
    Private Sub AfterCISFileRead(ByVal FileName As String)
        Dim DefaultSettings As DefaultSettings = Nothing

        Dim TaxYear As String = ""
        Dim PayorFillingState As String = ""
        Dim ReceiverFillingState As String = ""
        Dim State As String

        With DataKeeperBO_
            TaxYear = .GetTaxYear

            ' Example: a file with no tax year is loaded under DefaultTaxYear_, the highest year
            ' in the TaxYear table.
            If TaxYear.Trim.Length = 0 Then
                TaxYear = DefaultTaxYear_
            End If

            PayorFillingState = .GetTaxFillingState(CDFEnum.PartyType.Payor)
            ' A blank payor state sends both parties to the default state, even when the file
            ' holds a receiver state.
            If PayorFillingState.Trim().Length = 0 Then
                If DefaultSettings Is Nothing Then
                    DefaultSettings = DefaultSettingsBO
                End If

                State = DefaultSettings.DefaultFillingState
                PayorFillingState = State
                ReceiverFillingState = State
            Else
                ' Used as read, even if blank, because the payor state was found.
                ReceiverFillingState = .GetTaxFillingState(CDFEnum.PartyType.Recipient)
            End If

        End With
        ' Passing FileName makes ResetBaseData call DataKeeper.FileDataLoad, which the default
        ' reset in CreateNew does not.
        ResetBaseData(TaxYear, PayorFillingState, ReceiverFillingState, FileName)

    End Sub

    ''' <summary>
    ''' The shown code always returns 0; errors from the backup, the save or the lock propagate as
    ''' exceptions. On success the file becomes the locked, loaded file and the case is marked
    ''' clean.
    ''' </summary>
    Public Function SaveFile(ByVal FileName As String, ByVal BackupFile As Boolean) As Integer

        Dim ErrNum As Integer = 0

        If BackupFile Then
            CreateBackupFile(FileName)
        End If
        ' Switched off before every save, whether or not a backup was made above.
        DataKeeperBO_.AskForBackup = False
        DataKeeperBO_.SaveFile(FileName, Securekey_)

        ChangeLoadedFile(FileName)
        MarkDirty = False
        Return ErrNum

    End Function

    ''' <summary>
    ''' The lock is released while BOUtils makes the copy and taken again afterwards; on failure the
    ''' name is cleared and the exception rethrown. A blank name does nothing.
    ''' </summary>
    Private Sub CreateBackupFile(ByVal FileName As String)
        Try
            If FileName.Trim().Length > 0 Then
                ReleaseFile()
                BOUtils.CreateBackupFile(FileName)
                LockFile(FileName)
                LoadedFile_ = FileName
            End If
        Catch Ex As Exception
            LoadedFile_ = ""
            Throw
        End Try
    End Sub
#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Rebuilds every case object for a tax year and two filing states. The order matters: tables
    ''' are loaded first, then the objects that read them are created, then, if a file name is
    ''' given, file data is loaded, and finally the given year and states are applied over whatever
    ''' the file load set.
    ''' </summary>
    Private Sub ResetBaseData(ByVal TaxYear As String, ByVal PayorFillingState As String, ByVal ReceiverFillingState As String, Optional ByVal FileName As String = "")
        Try
            ' Set for the whole rebuild so ReLoadDataItems ignores any calls made on the way.
            LoadingData = True

            ' Replaces the record outright; the earlier CaseData, its parties and notes are
            ' dropped, and PayorStatusID starts as SolvableMarriage.
            DFData = New CaseData
            DFData.PayorStatusID = CDFEnum.ClientStatus.SolvableMarriage


            LoadDataItems(TaxYear, PayorFillingState, ReceiverFillingState)

            ' New asset and liability lists replace any earlier ones, so a reset starts both
            ' empty.
            Assets_ = New Asset(Me)
            Liabilities_ = New Liability(Me)


            AlimonyChildPaymentBO_ = New AlimonyChildPayment(Me, CDFEnum.AliVsCSReport.AlimonyVsChildPayment)
            ReceiverAlimonyBudgetBO_ = New AlimonyChildPayment(Me, CDFEnum.AliVsCSReport.RecieverChildPayment)
            AlimonyChildTradeoffBO_ = New AlimonyChildTradeoff(Me)
            MultiPaymentPresentValueBO_ = New MultiPaymentPresentValue(Me)
            AlimonyRecaptureBO_ = New AlimonyRecapture(Me)
            PensionValueBO_ = New PensionValue(Me)
            LifeStyleAnalyzerBO_ = New LifeStyleAnalyzer(Me)
            DateDurationBO_ = New DateDuration(Me)


            With DFData
                .Payor = New PartyPayor(Me)
                .Receiver = New PartyReceiver(Me)
                ' The fresh CaseData's TotalOverNights goes to the receiver, who also starts as
                ' Female.
                .Receiver.OverNights = TotalOverNights
                .Receiver.Gender = CDFEnum.Gender.Female
            End With

            'Loading Data
            If FileName.Trim().Length > 0 Then DataKeeperBO_.FileDataLoad()
            ' Written straight into DFData rather than through the CaseYearID and state
            ' properties, so these steps do not touch the dirty flag.
            With DFData
                .CaseYear = TaxYear
                .Payor.TaxStateID = PayorFillingState
                .Receiver.TaxStateID = ReceiverFillingState
                .Payor.FillingStatusID = DFData.Payor.FillingStatusID
                .Receiver.FillingStatusID = DFData.Receiver.FillingStatusID
            End With

        Catch ex As Exception
            Throw
        Finally
            ' Cleared even when a step throws, so a failed reset does not leave ReLoadDataItems
            ' disabled.
            LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads the year's tax data, the brackets and income reductions for both states, and builds a
    ''' new DataItems table. Replacing DataItemBO_ drops any values entered in the old table, which
    ''' is why ReLoadDataItems takes a copy first.
    ''' </summary>
    Private Sub LoadDataItems(ByVal CaseYear As String, ByVal PayorState As String, ByVal ReceiverState As String)
        TaxYearBO_.LoadTaxYearData(CaseYear)
        YearTaxBracketBO_.LoadTaxBracketData(CaseYear, PayorState, ReceiverState)
        YearIncomeReductionBO_.LoadIncomeReductionData(CaseYear, PayorState, ReceiverState)

        DataItemBO_ = New DataItems(iData_, Me, CaseYear, PayorState, ReceiverState)
    End Sub

    ''' <summary>
    ''' Reloads the data-item table for the current year and states and carries values from the old
    ''' table into matching rows of the new one. Rows without exactly one match by DataItemID keep
    ''' their new contents, and old rows missing from the new table are dropped.
    ''' </summary>
    Friend Sub ReLoadDataItems()

        Dim OldRow As DataTable
        If LoadingData = True Then
            Exit Sub
        End If

        ' Copy gives a separate snapshot; LoadDataItems replaces DataItemBO_, so the old rows
        ' would otherwise be lost.
        OldRow = DataItemBO_.DataTable.Copy()

        LoadDataItems(CaseYearID, PayorStateID, ReceiverStateID)

        Dim nRows() As DataRow = Nothing

        Try
            For Each aRow As DataRow In OldRow.Rows


                ' The new row is found by the old row's DataItemID; the filter is built from the
                ' value as text.
                nRows = DataItemBO_.DataTable.Select("DataItemID = " & aRow.Item("DataItemID"))
                If nRows.Length = 1 Then
                    ' Both values and notes are carried when the FED flags match and the new one
                    ' is True, or the FICA flags match and the new one is True. Example: an item
                    ' flagged FED in both tables keeps both parties' entries after a state change.
                    If CBool((nRows(0).Item("FEDFlag") = aRow.Item("FEDFlag") And nRows(0).Item("FEDFlag")) Or (nRows(0).Item("FICAFlag") = aRow.Item("FICAFlag") And nRows(0).Item("FICAFlag"))) Then
                        nRows(0).Item("PayorValue") = aRow.Item("PayorValue")
                        nRows(0).Item("ReceiverValue") = aRow.Item("ReceiverValue")
                        nRows(0).Item("Notes") = aRow.Item("Notes")
                    Else


                        ' Or here does not short-circuit; the test passes only when neither row's
                        ' PayorState is null and both match. Example: after only the receiver's
                        ' state changes, a state item keeps the payor's value but not the
                        ' receiver's.
                        If (nRows(0).IsNull("PayorState") Or aRow.IsNull("PayorState")) = False AndAlso nRows(0).Item("PayorState") = aRow.Item("PayorState") Then
                            nRows(0).Item("PayorValue") = aRow.Item("PayorValue")
                            nRows(0).Item("Notes") = aRow.Item("Notes")
                        End If

                        If (nRows(0).IsNull("ReceiverState") Or aRow.IsNull("ReceiverState")) = False AndAlso nRows(0).Item("ReceiverState") = aRow.Item("ReceiverState") Then
                            nRows(0).Item("ReceiverValue") = aRow.Item("ReceiverValue")
                            nRows(0).Item("Notes") = aRow.Item("Notes")
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Returns the IXF table ordered by Income and records the first and last incomes as the
    ''' table's bounds.
    ''' </summary>
    Friend Function GetIXFDataTable() As DataTable
        Dim SQL As String
        Dim tbl As DataTable
        Dim RowCnt As Integer
        SQL = ""

        SQL = "SELECT f.* FROM IXF f Order By f.Income"
        tbl = ElbeZa.CIS.Common.ExecuteQuery(iData_, SQL)
        RowCnt = 0
        RowCnt = tbl.Rows.Count()
        ' Because of the ascending order, row 0 holds the lowest income and the last row the
        ' highest: incomes 10000 to 200000 set the bounds to 10000 and 200000. An empty table
        ' leaves the previous bounds in place.
        If RowCnt > 0 Then
            IXFTableStartIncome = CInt(tbl.Rows(0).Item("Income"))
            IXFTableEndIncome = CInt(tbl.Rows(RowCnt - 1).Item("Income"))
        End If

        Return tbl
    End Function
    ''' <summary>
    ''' A new category view is filled on each call, and LSA_CategoryID is made the primary key so
    ''' callers can find rows by that ID with Rows.Find.
    ''' </summary>
    Friend Function GetLSACatogary() As DataTable
        Dim LSACategoryView2 As BODataView = Nothing
        If LSACategoryView2 Is Nothing Then
            LSACategoryView2 = New LSACategoryView(iData_)
            LSACategoryView2.Fill()
        End If

        With LSACategoryView2.DataTable
            Dim k(0) As DataColumn
            k(0) = .Columns("LSA_CategoryID")
            .PrimaryKey = k
        End With
        Return LSACategoryView2.DataTable
    End Function

    ''' <summary>
    ''' Runs the query on each call; rows come back ordered by Age ascending.
    ''' </summary>
    Friend Function GetLifeExpectanciesDataTable() As DataTable
        Dim SQL As String
        Dim tbl As DataTable
        SQL = ""

        SQL = "SELECT le.* FROM LifeExpectancies le Order By le.Age"
        tbl = ElbeZa.CIS.Common.ExecuteQuery(iData_, SQL)

        Return tbl
    End Function

    ''' <summary>
    ''' Returns an Object that the caller casts back to CaseManager. The copy shares no serialized
    ''' objects with the original; NonSerialized fields, including the file stream, are Nothing in
    ''' it.
    ''' </summary>
    Public Function Clone() As Object

        Dim fmt As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        Dim ms As MemoryStream = New MemoryStream()
        ' Serializes the whole reachable graph, so each object held in a serialized field must
        ' itself be serializable.
        fmt.Serialize(ms, Me)
        ms.Position = 0

        Dim o As Object
        o = fmt.Deserialize(ms)
        Return o
    End Function

    ''' <summary>
    ''' For a Percent distribution the given value is returned as is; otherwise the husband's amount
    ''' is divided by the amount subject to distribution, with 0 when that amount is 0.
    ''' </summary>
    Private Function GetHusbandDistributionPercentage(ByVal DistributionType As CDFEnum.DistributionType, ByVal DistributionValue As Double, ByVal SubjectToDisburseAmount As Double, ByVal HusbandDisburseAmount As Double) As Double

        If DistributionType = CDFEnum.DistributionType.Percent Then
            Return DistributionValue
        Else
            If SubjectToDisburseAmount = 0 Then
                Return 0
            Else
                ' The ratio is rounded to two decimals before being scaled, so results land on
                ' whole percents: 100 of 300 gives "0.33" and then 33.
                Return CDbl(Format(HusbandDisburseAmount / SubjectToDisburseAmount, "0.00")) * 100
            End If
        End If
    End Function

    ''' <summary>
    ''' Husband's net equitable amount (assets minus liabilities) as a percentage of the net amount
    ''' subject to distribution, rounded to two decimals; 0 when that net amount is 0, which also
    ''' avoids division by zero.
    ''' </summary>
    Private Function GetHisNetEquitableDistributablePercent() As Double
        Dim Hnetdis As Double
        If NetSubjectToDistributeAmount = 0 Then
            Return 0
        Else
            Hnetdis = Assets.HusbandNetEquitableDistributableAmount() - Liabilities.HusbandNetEquitableDistributableAmount()
            ' Example: assets subject 300000 minus liabilities 100000 give 200000; a husband net
            ' of 120000 minus 40000 gives 80000, so 80000 / 200000 * 100 = 40.00.
            Return CDbl(Format(Hnetdis / NetSubjectToDistributeAmount * 100, "0.00"))
        End If

    End Function

    ''' <summary>
    ''' Same calculation as the equitable percentage, using the effectuating amounts from the asset
    ''' and liability lists.
    ''' </summary>
    Private Function GetHisNetEffectuatingDistributablePercent() As Double
        Dim Hnetdis As Double
        If NetSubjectToDistributeAmount = 0 Then
            Return 0
        Else
            Hnetdis = Assets.HusbandNetEffectuatingDistributableAmount - Liabilities.HusbandNetEffectuatingDistributableAmount
            Return CDbl(Format(Hnetdis / NetSubjectToDistributeAmount * 100, "0.00"))
        End If

    End Function

#End Region

End Class
