Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.[Enum]

''' <summary>
''' Plugin that gives the CDF screens their fixed option lists and the views read through the data
''' server. Each call builds a new table or view, so a caller may sort, filter or edit it freely.
''' </summary>
Public Class DataProvider
    Inherits Plugin
    Implements IDataProvider

#Region " Fields "
    ''' <summary>
    ''' Holds the server last assigned through DbServer. GetDbVersion and the three view methods all
    ''' read through it, so they see whatever server was set most recently.
    ''' </summary>
    Private Server_ As ElbeZa.Data.IDataServer
    ''' <summary>
    ''' Replaced on every DbServer assignment. CaseManager returns Nothing until a server has been
    ''' assigned once.
    ''' </summary>
    Private CaseManagerBO_ As CaseManager
    ''' <summary>
    ''' This flag and mbAppActive are only stored and returned through their properties. No code in
    ''' this class reads them.
    ''' </summary>
    Private mbUserChangedData As Boolean = False
    Private mbAppActive As Boolean = False
#End Region

    ''' <summary>
    ''' The three plugin hooks do no work and return 0. The data side is set up when DbServer is
    ''' assigned, as DataManager.Instance does once its server starts and returns 0.
    ''' </summary>
    Overrides Function InitPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    Overrides Function StartPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Setting the server builds a new CaseManager on it with a new case.
    ''' </summary>
    Property DbServer() As ElbeZa.Data.IDataServer Implements IDataProvider.DbServer
        Get
            Return Server_
        End Get
        Set(ByVal Value As ElbeZa.Data.IDataServer)
            ' Server_ is stored before the CaseManager is built so the new manager is made on the
            ' new server. Each assignment discards the previous manager and its case and starts a
            ' fresh one.
            Server_ = Value
            CaseManagerBO_ = New CaseManager(Server_)
            CaseManagerBO_.CreateNew()
        End Set
    End Property

    Property UserChangedData() As Boolean Implements IDataProvider.UserChangedData
        Get
            Return mbUserChangedData
        End Get
        Set(ByVal Value As Boolean)
            mbUserChangedData = Value
        End Set
    End Property

    Property IsAppActive() As Boolean Implements IDataProvider.IsAppActive
        Get
            Return mbAppActive
        End Get
        Set(ByVal Value As Boolean)
            mbAppActive = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the shared manager from the last DbServer assignment. Unlike the views and lists, it
    ''' does not build a new object per call.
    ''' </summary>
    Function CaseManager() As CaseManager Implements IDataProvider.CaseManager
        Return CaseManagerBO_
    End Function

    ''' <summary>
    ''' The Version of the one DatabaseVersion row, or -1.
    ''' </summary>
    Function GetDbVersion() As Integer Implements IDataProvider.GetDbVersion
        ' Any result other than exactly one row gives -1, including Nothing or an empty table. For
        ' example, two DatabaseVersion rows also return -1.
        Dim dt As DataTable = ElbeZa.CDF.BO.Common.ExecuteQuery(Server_, "select Version From DatabaseVersion")
        If dt IsNot Nothing AndAlso dt.Rows.Count = 1 Then Return CInt(dt.Rows(0).Item("Version"))
        Return -1
    End Function

#Region " Views "
    Function GetStates() As StateView Implements IDataProvider.GetStates
        ' Only this view is given an explicit name. Like the other two, it is filled through
        ' Server_ before being returned, so the caller gets loaded rows.
        Dim view As New StateView(Server_, "StateView2")
        view.Fill()
        Return view
    End Function

    Function GetTaxYears() As TaxYearView Implements IDataProvider.GetTaxYears
        Dim view As New TaxYearView(Server_)
        view.Fill()
        Return view
    End Function

    Function GetLSACatogary() As LSACategoryView Implements IDataProvider.GetLSACatogary
        Dim view As New LSACategoryView(Server_)
        view.Fill()
        Return view
    End Function
#End Region

#Region " Lists "
    ''' <summary>
    ''' A new table of the key column keyName (Int32) and Description, one row per pair of
    ''' arguments.
    ''' </summary>
    Private Shared Function MakeList(ByVal keyName As String, ByVal ParamArray pairs() As Object) As DataTable
        ' Arguments are read as key and description pairs, and the loop stops at Length - 2. With
        ' five arguments, i takes 0 and 2, so the unpaired fifth is ignored. With none, the table
        ' is empty but still has both columns. CInt lets enum members go into the Int32 key
        ' column.
        Dim dt As New DataTable
        dt.Columns.Add(keyName, GetType(Int32))
        dt.Columns.Add("Description", GetType(String))
        For i As Integer = 0 To pairs.Length - 2 Step 2
            dt.Rows.Add(CInt(pairs(i)), CStr(pairs(i + 1)))
        Next
        Return dt
    End Function

    Function GetAliVsCSNavData() As DataTable Implements IDataProvider.GetAliVsCSNavData
        ' Row order follows argument order, so reordering pairs changes the order in which callers
        ' receive rows.
        Return MakeList("AliVsCSNavDTID", CDFEnum.AliVsCS.CaseInfo, "Case Information", CDFEnum.AliVsCS.Income, "Income", _
                        CDFEnum.AliVsCS.FedTax, "Federal Tax", CDFEnum.AliVsCS.StateTax, "State Tax")
    End Function

    Function GetAlimonyVsCSReportData() As DataTable Implements IDataProvider.GetAlimonyVsCSReportData
        ' Two descriptions come from the CDFEnum caption constants, so editing those constants
        ' renames these rows too.
        Return MakeList("AliVsCSreportDTID", CDFEnum.AliVsCSReport.TaxAnalysis, "Tax Analysis", _
                        CDFEnum.AliVsCSReport.AlimonyAndChildSupportPaymentCases, CDFEnum.AlimonyChildSupportPaymentReportCaption, _
                        CDFEnum.AliVsCSReport.AlimonyReceiverBasedPaymentScenarios, CDFEnum.ReceiverAlimonyReportCaption, _
                        CDFEnum.AliVsCSReport.AlimonyCSTradeOff, "Alimony & Child Support Trade-off")
    End Function

    Function GetAssetsLiabilitiesNavData() As DataTable Implements IDataProvider.GetAssetsLiabilitiesNavData
        Return MakeList("AssetLiabilityDTID", CDFEnum.AssetLiability.Assets, "Assets", CDFEnum.AssetLiability.Liabilities, "Liabilities")
    End Function

    Function GetAssetsLiabilitiesReportData() As DataTable Implements IDataProvider.GetAssetsLiabilitiesReportData
        Return MakeList("ALreportDTID", CDFEnum.ALReport.AssetLiability, "Assets & Liabilities")
    End Function

    Function GetTitleList() As DataTable Implements IDataProvider.GetTitleList
        ' The None row has key 0, because ALPartyType starts at 0. Its empty description gives a
        ' blank first choice.
        Return MakeList("TID", CDFEnum.ALPartyType.None, "", CDFEnum.ALPartyType.H, "Payor", CDFEnum.ALPartyType.W, "Receiver", CDFEnum.ALPartyType.J, "Joint")
    End Function

    Function GetDistributionTypeList() As DataTable Implements IDataProvider.GetDistributionTypeList
        Return MakeList("DTID", CDFEnum.DistributionType.Amount, "$", CDFEnum.DistributionType.Percent, "%")
    End Function

    Function GetTaxFilingStatusList() As DataTable Implements IDataProvider.GetTaxFilingStatusList
        ' This is the only list not built by MakeList. Its columns and rows are whatever
        ' Common.GetTaxFilingStatusList returns.
        Return ElbeZa.CDF.BO.Common.GetTaxFilingStatusList()
    End Function

    Function GetPayorStatusList() As DataTable Implements IDataProvider.GetPayorStatusList
        Return MakeList("PSID", CDFEnum.PayorStatus.CustodialParent, "Custodial Parent", CDFEnum.PayorStatus.NonCustodialParent, "Non-Custodial Parent")
    End Function

    Function GetAdditionDeductionNumberList() As DataTable Implements IDataProvider.GetAdditionDeductionNumberList
        ' Produces eleven rows, keys 0 to 10, each described by its own digits.
        Return MakeList("ADNID", 0, "0", 1, "1", 2, "2", 3, "3", 4, "4", 5, "5", 6, "6", 7, "7", 8, "8", 9, "9", 10, "10")
    End Function

    Function GetPaymentDurationList() As DataTable Implements IDataProvider.GetPaymentDurationList
        ' Uses the same key column name, PFID, as GetPaymentFrequencyList, although the values
        ' come from a different enum.
        Return MakeList("PFID", CDFEnum.PaymentDuration.Months, "Months", CDFEnum.PaymentDuration.Years, "Years")
    End Function

    Function GetPaymentFrequencyList() As DataTable Implements IDataProvider.GetPaymentFrequencyList
        ' Keys run 1 to 3 in Weekly, Monthly, Yearly order.
        Return MakeList("PFID", CDFEnum.PaymentFrequency.Weekly, "Weekly", CDFEnum.PaymentFrequency.Monthly, "Monthly", CDFEnum.PaymentFrequency.Yearly, "Yearly")
    End Function

    Function GetPartyTypeList() As DataTable Implements IDataProvider.GetPartyTypeList
        Return MakeList("PPID", CDFEnum.PartyType.Payor, "Payor", CDFEnum.PartyType.Receiver, "Receiver")
    End Function

    Function GetLifeExpectancyTable() As DataTable Implements IDataProvider.GetLifeExpectancyTable
        ' This list and GetLifeExpectancyType both key on "LET". Here the keys are 1 to 4, one per
        ' table and gender option.
        Return MakeList("LET", CDFEnum.LifeExpectancyTable.UP94GenderSpecific, "UP-94 (gender specific)", CDFEnum.LifeExpectancyTable.UP94Unisex, "UP-94 (unisex)", _
                        CDFEnum.LifeExpectancyTable.RP2000GenderSpecific, "RP-2000 (gender specific)", CDFEnum.LifeExpectancyTable.RP2000Unisex, "RP-2000 (unisex)")
    End Function

    Function GetLifeExpectancyType() As DataTable Implements IDataProvider.GetLifeExpectancyType
        ' Keys are 1 and 2, so they overlap the first two keys of GetLifeExpectancyTable with a
        ' different meaning. Rows from the two lists should not be mixed.
        Return MakeList("LET", CDFEnum.LifeExpectancyType.UP94, "UP-94", CDFEnum.LifeExpectancyType.RP2000, "RP-2000")
    End Function

    Function GetGender() As DataTable Implements IDataProvider.GetGender
        Return MakeList("GEN", CDFEnum.GenderType.Male, "Male", CDFEnum.GenderType.Female, "Female")
    End Function

    Function GetYesNoList() As DataTable Implements IDataProvider.GetYesNoList
        ' No is listed first, so rows come out in key order 0 then 1.
        Return MakeList("ID", CDFEnum.YesNoType.No, "No", CDFEnum.YesNoType.Yes, "Yes")
    End Function

    Function GetTaxTypeList() As DataTable Implements IDataProvider.GetTaxTypeList
        Return MakeList("ID", CDFEnum.TaxType.Taxable, "Taxable", CDFEnum.TaxType.NonTaxable, "Non-Taxable")
    End Function

    Function GetLSA4List() As DataTable Implements IDataProvider.GetLSA4List
        ' Joint has key 3, following Payor and Receiver.
        Return MakeList("ID", CDFEnum.LSAnalysisFor.Payor, "Payor", CDFEnum.LSAnalysisFor.Receiver, "Receiver", CDFEnum.LSAnalysisFor.Joint, "Joint")
    End Function
#End Region

End Class
