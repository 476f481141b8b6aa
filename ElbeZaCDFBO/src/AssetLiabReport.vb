Option Strict Off
Option Explicit On 
Imports ElbeZa.CDF.Enum

''' <summary>
''' Builds the asset and liability report tables, with each spouse's equitable and effectuating
''' share.
''' </summary>
Public Class AssetLiabReport
    ''' <summary>
    ''' Set once by the constructor; both public functions read the case's assets, liabilities,
    ''' parties and settings from it at call time.
    ''' </summary>
    Private ParentBO_ As CaseManager

    ''' <summary>
    ''' Friend, so only code in the same assembly creates this report.
    ''' </summary>
    Friend Sub New(ByVal ParentBO As CaseManager)
        Me.ParentBO_ = ParentBO
    End Sub

    ''' <summary>
    ''' Each spouse's net is that spouse's asset share minus that spouse's liability share. The
    ''' wife's percentage is always 100 minus the husband's, so the pair sums to 100.
    ''' </summary>
    Public Function AssetLiabilityReportHeaderData() As DataTable
        ' A new header table is built on each call and gets exactly one row.
        Dim AssetLiabilityReportHeaderDataTable As New DataTable("AssetLiabilityHeader")
        With AssetLiabilityReportHeaderDataTable
            .Columns.Add("Preparer", System.Type.GetType("System.String"))
            .Columns.Add("PayorReceiverName", System.Type.GetType("System.String"))
            .Columns.Add("DocketNum", System.Type.GetType("System.String"))
            .Columns.Add("FileNum", System.Type.GetType("System.String"))
            .Columns.Add("AssetsSubjectToEquitableDistribution", System.Type.GetType("System.Double"))
            .Columns.Add("LiabilitiesSubjectToEquitableDistribution", System.Type.GetType("System.Double"))
            .Columns.Add("HusbandEquitableDistribution", System.Type.GetType("System.Double"))
            .Columns.Add("WifeEquitableDistribution", System.Type.GetType("System.Double"))
            .Columns.Add("HusbandEffectuatingDistribution", System.Type.GetType("System.Double"))
            .Columns.Add("WifeEffectuatingDistribution", System.Type.GetType("System.Double"))
            ' The percentage columns are strings because they hold the formatted "(x%)" text, not
            ' numbers.
            .Columns.Add("HusbandEquitableDistributionPct", System.Type.GetType("System.String"))
            .Columns.Add("WifeEquitableDistributionPct", System.Type.GetType("System.String"))
            .Columns.Add("HusbandEffectuatingDistributionPct", System.Type.GetType("System.String"))
            .Columns.Add("WifeEffectuatingDistributionPct", System.Type.GetType("System.String"))
        End With

        ' The row is filled inside the With block and added to the table only at the end.
        Dim AssetLiabilityReportHeaderDR As DataRow = AssetLiabilityReportHeaderDataTable.NewRow
        Dim ApplicationSettings As DefaultSettings

        With ParentBO_

            ' Preparer comes from the default settings, while the other identity fields come from
            ' the case itself.
            ApplicationSettings = .DefaultSettingsBO

            AssetLiabilityReportHeaderDR("Preparer") = ApplicationSettings.Preparer
            AssetLiabilityReportHeaderDR("PayorReceiverName") = Common.GetFormattedPayorReceiverName(.Payor.Name, .Receiver.Name)
            ' DocketNum and FileNum are copied as they are into String columns.
            AssetLiabilityReportHeaderDR("DocketNum") = .DocketNum
            AssetLiabilityReportHeaderDR("FileNum") = .FileNum

            ' The totals subject to distribution are copied as given; they are not netted against
            ' each other here.
            AssetLiabilityReportHeaderDR("AssetsSubjectToEquitableDistribution") = .Assets.TotalAmountSubjectToDistribute
            AssetLiabilityReportHeaderDR("LiabilitiesSubjectToEquitableDistribution") = .Liabilities.TotalAmountSubjectToDistribute

            ' Example: husband assets of 60000 and husband liabilities of 20000 give a husband
            ' equitable amount of 40000.
            AssetLiabilityReportHeaderDR("HusbandEquitableDistribution") = .Assets.HusbandNetEquitableDistributableAmount - .Liabilities.HusbandNetEquitableDistributableAmount
            AssetLiabilityReportHeaderDR("WifeEquitableDistribution") = .Assets.WifeNetEquitableDistributableAmount - .Liabilities.WifeNetEquitableDistributableAmount
            ' Effectuating amounts follow the same assets-minus-liabilities pattern as the
            ' equitable ones above.
            AssetLiabilityReportHeaderDR("HusbandEffectuatingDistribution") = .Assets.HusbandNetEffectuatingDistributableAmount - .Liabilities.HusbandNetEffectuatingDistributableAmount
            AssetLiabilityReportHeaderDR("WifeEffectuatingDistribution") = .Assets.WifeNetEffectuatingDistributableAmount - .Liabilities.WifeNetEffectuatingDistributableAmount

            Dim HusbandDistributionPercent As Double = 0.0

            HusbandDistributionPercent = ParentBO_.HusbandEquitableDistributionPercent
            ' Double.ToString follows the current culture. For example, 62.5 shows as
            ' "(62.5%)" or "(62,5%)".
            AssetLiabilityReportHeaderDR("HusbandEquitableDistributionPct") = "(" + HusbandDistributionPercent.ToString + "%)"
            ' Example: a husband share of 70 gives "(70%)" for the husband and "(30%)" for the
            ' wife.
            AssetLiabilityReportHeaderDR("WifeEquitableDistributionPct") = "(" + (100.0 - HusbandDistributionPercent).ToString + "%)"

            ' The same variable is reused for the effectuating percentage; the equitable strings
            ' were already written, so overwriting it does not change them.
            HusbandDistributionPercent = ParentBO_.HusbandEffectuatingDistributionPercent

            AssetLiabilityReportHeaderDR("HusbandEffectuatingDistributionPct") = "(" + HusbandDistributionPercent.ToString + "%)"
            AssetLiabilityReportHeaderDR("WifeEffectuatingDistributionPct") = "(" + (100.0 - HusbandDistributionPercent).ToString + "%)"
        End With

        AssetLiabilityReportHeaderDataTable.Rows.Add(AssetLiabilityReportHeaderDR)

        Return AssetLiabilityReportHeaderDataTable

    End Function


    ''' <summary>
    ''' The detail schema is cloned from the Assets table, with no rows, and then extended. The
    ''' clone replaces the new table, so the result carries the Assets table's name.
    ''' </summary>
    Public Function AssetLiabilityReportDetailData() As DataTable
        Dim AssetLiabilityReportDetailDataTable As New DataTable("AssetLiability")
        AssetLiabilityReportDetailDataTable = ParentBO_.Assets.DataTable.Clone
        Dim AssetLiabilityReportDetailDR As DataRow
        Dim HusbandEquitableDistribPct As Double = 0.0
        Dim Description As String = ""
        With AssetLiabilityReportDetailDataTable
            ' Columns added after the clone must not share a name with any Assets column, since
            ' DataColumnCollection.Add throws on a duplicate name.
            .Columns.Add("AssetLiabilityType", System.Type.GetType("System.String"))
            ' ALGrpID is Int16, so the group enum value assigned below is stored as a short
            ' integer.
            .Columns.Add("ALGrpID", System.Type.GetType("System.Int16"))
            .Columns.Add("ALGroup", System.Type.GetType("System.String"))
            ' Title holds the party text from GetTitleName, while TitleID keeps its copied numeric
            ' value.
            .Columns.Add("Title", System.Type.GetType("System.String"))

            ' These four text columns hold the per-row "(x%)" strings built from
            ' GetHusbandDistributionPercentage.
            .Columns.Add("HusbandEquiDistribPct", System.Type.GetType("System.String"))
            .Columns.Add("WifeEquiDistribPct", System.Type.GetType("System.String"))
            .Columns.Add("HusbandEffectDistribPct", System.Type.GetType("System.String"))
            .Columns.Add("WifeEffectDistribPct", System.Type.GetType("System.String"))
        End With

        ' Assets are processed first and liabilities after, so every asset row comes before every
        ' liability row, each in its source table's order.
        For Each AssetDR As DataRow In ParentBO_.Assets.DataTable.Rows
            ' Reset for each row so that a null Description does not carry over the previous row's
            ' text.
            Description = ""
            ' Under Option Strict Off, the Object value is converted to String implicitly.
            If Not AssetDR.IsNull("Description") Then Description = AssetDR("Description")
            ' A row is skipped only when every field tested here is empty or zero. VB "Or"
            ' evaluates all operands, so TitleID and Exempt must be non-null on every row, or
            ' the conversions throw.
            If Description.Trim.Length > 0 Or CInt(AssetDR("TitleID")) <> 0 Or CBool(AssetDR("Exempt")) Or _
                    AssetDR("CurrentValue") <> 0 Or AssetDR("AmtSubjectToDisburse") <> 0 Or Not AssetDR.IsNull("EvalDate") Then

                AssetLiabilityReportDetailDR = AssetLiabilityReportDetailDataTable.NewRow
                ' Holds the member name of CDFEnum.AssetLiability.Asset as text.
                AssetLiabilityReportDetailDR("AssetLiabilityType") = CDFEnum.AssetLiability.Asset.ToString
                ' Every Assets column is copied by name into the clone's matching column; the
                ' appended report columns are filled after this loop.
                For Each AssetLiabilityReportDetailDC As DataColumn In ParentBO_.Assets.DataTable.Columns
                    AssetLiabilityReportDetailDR(AssetLiabilityReportDetailDC.ColumnName) = AssetDR(AssetLiabilityReportDetailDC.ColumnName)
                Next

                ' ALGrpID holds the enum's numeric value. Asset and liability groups use
                ' different enums, so the same ID can mean different groups;
                ' AssetLiabilityType tells them apart.
                AssetLiabilityReportDetailDR("ALGrpID") = CType(AssetDR("GroupID"), CDFEnum.AssetGroup)
                ' GroupID is passed as an Integer into an enum parameter, which Option Strict Off
                ' allows; an ID with no matching case gives an empty name.
                AssetLiabilityReportDetailDR("ALGroup") = GetAssetGroupName(CInt(AssetDR("GroupID")))

                ' A TitleID that matches none of Payor, Receiver or Marital gives an empty title.
                AssetLiabilityReportDetailDR("Title") = GetTitleName(CInt(AssetDR("TitleID")))

                ' Example: a Dollar-type row with value 25000 and 100000 subject to distribution
                ' gives 0.25, so 25, shown as "(25%)" for the husband and "(75%)" for the wife.
                HusbandEquitableDistribPct = GetHusbandDistributionPercentage(CInt(AssetDR("EquitableDistributionTypeID")), _
                                                             CDbl(AssetDR("EquitableDistributionValue")), CDbl(AssetDR("AmtSubjectToDisburse")), CDbl(AssetDR("HusbandEquiDistribAmt")))

                ' The husband and wife strings are written together, so each row's pair always
                ' sums to 100.
                AssetLiabilityReportDetailDR("HusbandEquiDistribPct") = "(" + HusbandEquitableDistribPct.ToString + "%)"
                AssetLiabilityReportDetailDR("WifeEquiDistribPct") = "(" + (100.0 - HusbandEquitableDistribPct).ToString + "%)"

                ' The variable is reused for the effectuating split; the equitable strings above
                ' are already set.
                HusbandEquitableDistribPct = GetHusbandDistributionPercentage(CInt(AssetDR("EffectuatingDistributionTypeID")), _
                                                        CDbl(AssetDR("EffectuatingDistributionValue")), CDbl(AssetDR("AmtSubjectToDisburse")), CDbl(AssetDR("HusbandEffectDistribAmt")))

                AssetLiabilityReportDetailDR("HusbandEffectDistribPct") = "(" + HusbandEquitableDistribPct.ToString + "%)"
                AssetLiabilityReportDetailDR("WifeEffectDistribPct") = "(" + (100.0 - HusbandEquitableDistribPct).ToString + "%)"

                ' Only rows that passed the emptiness test reach the table.
                AssetLiabilityReportDetailDataTable.Rows.Add(AssetLiabilityReportDetailDR)
            End If
        Next

        ' The liability loop follows the same steps as the asset loop, differing only in the type
        ' label, the group enum and the group-name lookup.
        For Each LiabilityDR As DataRow In ParentBO_.Liabilities.DataTable.Rows
            Description = ""
            ' Reset for each row, as in the asset loop.
            If Not LiabilityDR.IsNull("Description") Then Description = LiabilityDR("Description")
            ' Same test as for assets: a row is kept if any one of these fields is non-empty or
            ' non-zero.
            If Description.Trim.Length > 0 Or CInt(LiabilityDR("TitleID")) <> 0 Or CBool(LiabilityDR("Exempt")) Or _
                    LiabilityDR("CurrentValue") <> 0 Or LiabilityDR("AmtSubjectToDisburse") <> 0 Or Not LiabilityDR.IsNull("EvalDate") Then
                AssetLiabilityReportDetailDR = AssetLiabilityReportDetailDataTable.NewRow
                AssetLiabilityReportDetailDR("AssetLiabilityType") = CDFEnum.AssetLiability.Liability.ToString

                ' Liability rows are copied using the Assets column list. Every Assets column
                ' must also exist in the Liabilities table, or the lookup throws.
                For Each AssetLiabilityReportDetailDC As DataColumn In ParentBO_.Assets.DataTable.Columns
                    AssetLiabilityReportDetailDR(AssetLiabilityReportDetailDC.ColumnName) = LiabilityDR(AssetLiabilityReportDetailDC.ColumnName)
                Next
                ' Liability group IDs are read as CDFEnum.LibilityGroup, not AssetGroup.
                AssetLiabilityReportDetailDR("ALGrpID") = CType(LiabilityDR("GroupID"), CDFEnum.LibilityGroup)
                ' Liability groups are named by GetLiabilityGroupName, which knows four groups;
                ' any other ID gives an empty name.
                AssetLiabilityReportDetailDR("ALGroup") = GetLiabilityGroupName(CInt(LiabilityDR("GroupID")))
                AssetLiabilityReportDetailDR("Title") = GetTitleName(CInt(LiabilityDR("TitleID")))

                ' The husband's equitable share of a liability is computed with the same
                ' two-decimal rounding as for assets.
                HusbandEquitableDistribPct = GetHusbandDistributionPercentage(CInt(LiabilityDR("EquitableDistributionTypeID")), _
                        CDbl(LiabilityDR("EquitableDistributionValue")), CDbl(LiabilityDR("AmtSubjectToDisburse")), CDbl(LiabilityDR("HusbandEquiDistribAmt")))

                AssetLiabilityReportDetailDR("HusbandEquiDistribPct") = "(" + HusbandEquitableDistribPct.ToString + "%)"
                AssetLiabilityReportDetailDR("WifeEquiDistribPct") = "(" + (100.0 - HusbandEquitableDistribPct).ToString + "%)"

                HusbandEquitableDistribPct = GetHusbandDistributionPercentage(CInt(LiabilityDR("EffectuatingDistributionTypeID")), _
                        CDbl(LiabilityDR("EffectuatingDistributionValue")), CDbl(LiabilityDR("AmtSubjectToDisburse")), CDbl(LiabilityDR("HusbandEffectDistribAmt")))

                ' The wife's text is 100 minus the husband's, so the two always sum to 100 before
                ' formatting.
                AssetLiabilityReportDetailDR("HusbandEffectDistribPct") = "(" + HusbandEquitableDistribPct.ToString + "%)"
                AssetLiabilityReportDetailDR("WifeEffectDistribPct") = "(" + (100.0 - HusbandEquitableDistribPct).ToString + "%)"
                AssetLiabilityReportDetailDataTable.Rows.Add(AssetLiabilityReportDetailDR)
            End If

        Next
        ' Returns asset rows, then liability rows; when both source tables have no qualifying
        ' rows, the table has columns but no rows.
        Return AssetLiabilityReportDetailDataTable

    End Function


    ''' <summary>
    ''' Dollar-type entries use DistributionValue as the husband's amount. A zero subject amount returns 0,
    ''' which shows the husband at 0% and the wife at 100%.
    ''' </summary>
    Private Function GetHusbandDistributionPercentage(ByVal DistributionType As CDFEnum.DistributionType, ByVal DistributionValue As Double, ByVal SubjectToDisburseAmount As Double, ByVal HusbandDisburseAmount As Double) As Double

        ' The Dollar override runs before the zero check, so a Dollar-type row with nothing
        ' subject to distribution still returns 0.
        If DistributionType = CDFEnum.DistributionType.Dollar Then HusbandDisburseAmount = DistributionValue
        ' This check keeps the division below from dividing by zero.
        If SubjectToDisburseAmount = 0 Then Return 0.0

        ' The ratio is rounded to two decimals before scaling. Example: 1 of 3 gives "0.33",
        ' so husband 33 and wife 67.
        Return CDbl(Format(HusbandDisburseAmount / SubjectToDisburseAmount, "0.00")) * 100
    End Function


    ''' <summary>
    ''' Any ID not listed returns an empty string, so the group column is blank instead of an
    ''' error.
    ''' </summary>
    Private Function GetAssetGroupName(ByVal GroupID As CDFEnum.AssetGroup) As String
        ' GroupID arrives as an Integer from CInt and is matched against the AssetGroup members;
        ' eleven groups have names.
        Select Case GroupID
            Case CDFEnum.AssetGroup.RealProperties
                ' The returned strings are the display text for the report's ALGroup column.
                Return "Real Property"

            Case CDFEnum.AssetGroup.BanksAndCDs
                Return "Bank Accts/CDs"

            Case CDFEnum.AssetGroup.Vehicle
                Return "Vehicles"

            Case CDFEnum.AssetGroup.TangiblePersonalProperty
                Return "Tangible Personal Property"

            Case CDFEnum.AssetGroup.Stock
                Return "Stocks And Bonds"

            Case CDFEnum.AssetGroup.PensionOrRetirements
                Return "Pension/Retirement Plans"

            Case CDFEnum.AssetGroup.IRA
                Return "IRAs"

            Case CDFEnum.AssetGroup.Business
                Return "Businesses/Partnerships"

            Case CDFEnum.AssetGroup.LifeInsurance
                Return "Life Insurance (cash surrender value)"

            Case CDFEnum.AssetGroup.Loan
                Return "Loan Receivables"

            Case CDFEnum.AssetGroup.OtherAssets
                Return "Other Assets"

        End Select


        Return ""
    End Function

    ''' <summary>
    ''' Works like GetAssetGroupName, but over the four liability groups; any other ID returns an
    ''' empty string.
    ''' </summary>
    Private Function GetLiabilityGroupName(ByVal GroupID As CDFEnum.LibilityGroup) As String
        Select Case GroupID
            Case CDFEnum.LibilityGroup.Mortgages
                Return "Mortgages"

            Case CDFEnum.LibilityGroup.OtherLongTerm
                Return "Other Long Term Debts"

            Case CDFEnum.LibilityGroup.Revolving
                Return "Revolving Charges"

            Case CDFEnum.LibilityGroup.OtherShortTerm
                Return "Other Short Term Debts"

        End Select

        Return ""
    End Function

    ''' <summary>
    ''' Returns the enum member name as the title text. Any other ID, including values outside
    ''' ALPartyType, returns an empty string.
    ''' </summary>
    Private Function GetTitleName(ByVal PartyTypeID As CDFEnum.ALPartyType) As String
        ' Only three party types have a case; the returned text is the member name itself, such as
        ' "Payor".
        Select Case PartyTypeID
            Case CDFEnum.ALPartyType.Payor
                Return CDFEnum.ALPartyType.Payor.ToString

            Case CDFEnum.ALPartyType.Receiver
                Return CDFEnum.ALPartyType.Receiver.ToString

            Case CDFEnum.ALPartyType.Marital
                Return CDFEnum.ALPartyType.Marital.ToString

        End Select

        Return ""

    End Function
End Class
