' Loads one case year's rates and limits from the TaxYear table, plus two lookup tables: fixed
' values and child-care credit income bands. LoadTaxYearData must run before any getter is used,
' and a year with no row leaves every rate at zero. GetCCTaxCredit combines an income band row
' with a fixed threshold value to produce a whole-number annual child-care credit.
Imports ElbeZa.Data
Imports ElbeZa.CIS.Common
''' <summary>
''' Annual FICA parameters.
''' This affects all parties.
''' </summary>
<Serializable()> _
Public Class TaxYear

    Private iData_ As IDataServer
    Private CaseYear_ As String = ""
    Private FICAIncomeLimit_, MedicareRate_, FICARate_, FICAEmployerRate_, SelfEmploymentTaxRate_, _
        MedDentalExpRate_, AMTMedDentalDedExpRate_, JobExpRate_, AltMinExemptionRate_, CapGainBelowThresholdTaxRate_, CapGainAboveThresholdTaxRate_ As Double

    Private SSRAmt_ As Integer = 0
    Private ChildTaxCreditAmt_ As Integer = 0
    Private FixedVal_DT_ As DataTable = Nothing
    Private CCC_DT_ As DataTable = Nothing

    Friend Sub New(ByVal server As IDataServer)
        iData_ = server
    End Sub


    Friend ReadOnly Property FICAIncomeLimit() As Double
        Get
            Return FICAIncomeLimit_
        End Get
    End Property

    Friend ReadOnly Property MedicareRate() As Double
        Get
            Return MedicareRate_
        End Get
    End Property

    Friend ReadOnly Property FICARate() As Double
        Get
            Return FICARate_
        End Get
    End Property

    Friend ReadOnly Property FICAEmployerRate() As Double
        Get
            Return FICAEmployerRate_
        End Get
    End Property

    Friend ReadOnly Property SelfEmploymentTaxRate() As Double
        Get
            Return SelfEmploymentTaxRate_
        End Get
    End Property

    Friend ReadOnly Property MedDentalExpRate() As Double
        Get
            Return MedDentalExpRate_
        End Get
    End Property
    Friend ReadOnly Property AMTMedDentalDedExpRate() As Double
        Get
            Return AMTMedDentalDedExpRate_
        End Get
    End Property

    Friend ReadOnly Property JobExpRate() As Double
        Get
            Return JobExpRate_
        End Get
    End Property

    Friend ReadOnly Property AltMinExemptionRate() As Double
        Get
            Return AltMinExemptionRate_
        End Get
    End Property

    Friend ReadOnly Property CapGainBelowThresholdTaxRate() As Double
        Get
            Return CapGainBelowThresholdTaxRate_
        End Get
    End Property

    Friend ReadOnly Property CapGainAboveThresholdTaxRate() As Double
        Get
            Return CapGainAboveThresholdTaxRate_
        End Get
    End Property

    Friend ReadOnly Property SelfSupportReserveAmt() As Integer
        Get
            Return SSRAmt_
        End Get
    End Property

    Friend ReadOnly Property ChildTaxCreditAmt() As Integer
        Get
            Return ChildTaxCreditAmt_
        End Get
    End Property


    Friend Sub LoadTaxYearData(ByVal CaseYear As String)
        Dim sql As String = ""
        Dim TaxYearDataTable As DataTable = Nothing
        CaseYear_ = CaseYear
        ' Values are reset first, so a year that is not found leaves zeros rather than the
        ' previous year's rates.
        ClearData()
        ' Single quotes in the year are doubled before being placed in the SQL text, and only the
        ' first returned row is used.
        sql = "Select * from TaxYear Where YearYear = '" & Replace(CaseYear, "'", "''") & "'"
        TaxYearDataTable = ExecuteQuery(iData_, sql)
        If TaxYearDataTable.Rows.Count > 0 Then
            FICAIncomeLimit_ = TaxYearDataTable.Rows(0)("FICAIncomeLimit")
            MedicareRate_ = TaxYearDataTable.Rows(0)("MedicareRate")
            FICARate_ = TaxYearDataTable.Rows(0)("FICARate")
            FICAEmployerRate_ = TaxYearDataTable.Rows(0)("FICAEmployerRate")
            MedDentalExpRate_ = TaxYearDataTable.Rows(0)("MedDentalExpRate")
            AMTMedDentalDedExpRate_ = TaxYearDataTable.Rows(0)("AMTMedDentalDedExpRate")
            JobExpRate_ = TaxYearDataTable.Rows(0)("JobExpRate")
            AltMinExemptionRate_ = TaxYearDataTable.Rows(0)("AltMinExemptionRate")
            CapGainBelowThresholdTaxRate_ = TaxYearDataTable.Rows(0)("CapGainBelowThresholdTaxRate")
            CapGainAboveThresholdTaxRate_ = TaxYearDataTable.Rows(0)("CapGainAboveThresholdTaxRate")
            SSRAmt_ = TaxYearDataTable.Rows(0)("SSRAmt")
            ChildTaxCreditAmt_ = TaxYearDataTable.Rows(0)("ChildTaxCreditAmt")
            ' The self-employment rate is derived rather than read: FICA plus employer FICA plus
            ' twice Medicare. For example, 0.06 + 0.06 + 2 × 0.01 = 0.14.
            SelfEmploymentTaxRate_ = FICARate_ + FICAEmployerRate_ + (2 * MedicareRate_)
        End If
        ' The fixed-value and child-care tables are loaded only once and reused across later year
        ' loads.
        If FixedVal_DT_ Is Nothing Then
            sql = "SELECT f.* FROM FixedVal f "
            FixedVal_DT_ = ExecuteQuery(iData_, sql)
        End If


        If CCC_DT_ Is Nothing Then
            ' Bands are ordered by FromAmt, and the credit lookup reads the first band whose range
            ' contains the income.
            sql = "SELECT c.* FROM ChildCareCredit c Order BY FromAmt"
            CCC_DT_ = ExecuteQuery(iData_, sql)
        End If
    End Sub

    Private Sub ClearData()
        ' The string "0.00" converts to zero for the Double fields and for the Integer
        ' ChildTaxCreditAmt_.
        FICAIncomeLimit_ = "0.00"
        MedicareRate_ = "0.00"
        FICARate_ = "0.00"
        FICAEmployerRate_ = "0.00"
        MedDentalExpRate_ = "0.00"
        AMTMedDentalDedExpRate_ = "0.00"
        JobExpRate_ = "0.00"
        AltMinExemptionRate_ = "0.00"
        CapGainBelowThresholdTaxRate_ = "0.00"
        CapGainAboveThresholdTaxRate_ = "0.00"
        ChildTaxCreditAmt_ = "0.00"
        SSRAmt_ = 0
        SelfEmploymentTaxRate_ = "0.00"
    End Sub

    Friend Function GetCCTaxCredit(ByVal ChildCareCreditAmount As Integer, ByVal IncomeAmount As Integer, _
                                   ByVal NumOfChildren As Integer) As Integer
        Dim CCC As Double = 0
        Dim FixedVal As Integer = 0
        Dim DR_Filter As String = ""
        Dim DC_Filter As String = ""
        Dim CC_DV As DataView = Nothing

        If NumOfChildren > 0 Then
            ' The helper fills DR_Filter with the credit column to read and DC_Filter with the
            ' fixed-value key of the threshold, choosing the one-child or the two-or-more variant.
            CC_DV = GetCCTaxCalcDataView(NumOfChildren, IncomeAmount, DR_Filter, DC_Filter)
            If CC_DV.Count > 0 Then
                FixedVal = GetFixedValue(DC_Filter)
                FixedVal = Format(FixedVal, "0")
                ' Below the threshold, the credit is the annual amount times the band's
                ' PartialCredit; otherwise it is the band's maximum for the child count. For
                ' example, 2000 under a threshold of 3000 with PartialCredit 0.2 gives 400.
                If ChildCareCreditAmount < FixedVal Then
                    CCC = ChildCareCreditAmount * CC_DV(0)("PartialCredit")
                Else
                    CCC = CC_DV(0).Item(DR_Filter)
                End If
            End If
        End If
        ' With no children or no matching band, the credit is 0.
        Return Format(CCC, "0")
    End Function

    Private Function GetCCTaxCalcDataView(ByVal NumOfChildren As Integer, ByVal IncomeAmount As Integer, ByRef CCCTaxFldName As String, ByRef CCThresholdFldName As String) As DataView
        Dim IncomeVar As Integer = 0
        Dim Filter As String = ""
        Dim CC_DV As DataView = Nothing

        IncomeVar = IncomeAmount
        If NumOfChildren > 0 Then
            If NumOfChildren = 1 Then
                CCThresholdFldName = [Enum].CDFEnum.FixedValCol.MaxCredit1.ToString
                CCCTaxFldName = "MaxCredit1"
            Else
                CCThresholdFldName = [Enum].CDFEnum.FixedValCol.MaxCredit2More.ToString
                CCCTaxFldName = "MaxCreditMore"
            End If

            CC_DV = New DataView(CCC_DT_)
            ' The income is written as a literal on both sides of the band test. For example,
            ' 30000 gives "30000>= FromAmt AND 30000<= ToAmt".
            Filter = IncomeVar & ">= FromAmt AND " & IncomeVar & "<= ToAmt"
            CC_DV.RowFilter = Filter

        End If
        ' With zero or negative children, Nothing is returned; GetCCTaxCredit calls this only when
        ' the count is positive.
        Return CC_DV

    End Function

    Friend Function GetFixedValue(ByVal FixedValKey As String) As String
        Dim FixedVal As String = ""
        Dim Filter As String = ""
        Dim CC_DV As DataView = Nothing
        CC_DV = New DataView(FixedVal_DT_)
        Filter = "FixedValKey = '" & FixedValKey & "'"
        CC_DV.RowFilter = Filter
        ' A row for the key is expected; when none matches, indexing row 0 raises an error instead
        ' of returning a default.
        FixedVal = CC_DV(0)("FixedValValue")
        Return FixedVal
    End Function

End Class
