' Loads a version 4 form into the case manager. LoadMain resets the child counters and keeps the
' document, then hands every form field's name and result to SplitField. After that it calls the
' loaders for children, Part C4, assets, liabilities and insurance in that order. Last, it
' recalculates the Part C3 week count. Each insurance override adds one row to a case-manager
' table and fills it from GetInsValue lookups under the given policy name. It then deletes the row
' if the table reports it blank, or commits it with Update.
Option Explicit On

Public Class CISLiteVer400
    Inherits BaseCISLite


    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub
    Friend Overrides Sub Load(ByVal docWord As Object)
        ' Calls through Me so this class's LoadMain override runs rather than the base version.
        Me.LoadMain(docWord)

    End Sub

    Protected Overrides Sub LoadMain(ByVal docWord As Object)
        Dim field As Object
        Try
            ' Reset before the field scan so repeated loads on the same instance start from zero.
            NumChildren_Joint_ = 0
            NumChildren_Cur_ = 0
            docWord_ = docWord
            ' Every field passes through SplitField before any section loader below runs.
            For Each field In docWord_.FormFields
                SplitField(field.Name, field.Result)
            Next


            LoadChildren()

            'Part C:
            LoadPartC4()

            'Part D:
            LoadAssets()

            'Part E:
            LoadLiabilities()

            'Part F:
            LoadInsurance()

            ' Runs after all sections are loaded, so the recalculation sees the imported data.
            CaseManager_.PartC.PartC3.CalculateNumOfWeeks()

        Catch ex As Exception
            Throw
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Loads life, health, auto, home and miscellaneous insurance in this order.
    ''' </summary>
    Protected Overrides Sub LoadInsurance()
        LoadLifeInsurance()
        LoadHealthInsurance()
        LoadAutoInsurance()
        LoadHomeInsurance()
        LoadMiscInsurance()
    End Sub
    ''' <summary>
    ''' AutoInsName is the policy prefix passed to every GetInsValue lookup, so one call fills
    ''' exactly one new auto row.
    ''' </summary>
    Protected Overrides Sub LoadAutoIns(ByVal AutoInsName As String)

        With CaseManager_.InsuranceCertification.InsCoverage.AutoIns
            Dim _date As String = ""
            Dim Row As DataRow
            Dim intID As Guid
            Row = .AddNew
            Row("InsuredName") = GetInsValue(AutoInsName, "InsuredName")
            Row("CompanyName") = GetInsValue(AutoInsName, "CompanyName")
            Row("PolicyNumber") = GetInsValue(AutoInsName, "PolicyNumber")
            _date = CType(GetInsValue(AutoInsName, "PolicyExpDate"), String)

            ' A blank expiry date is not assigned, leaving the column as AddNew created it.
            If _date.Trim.Length > 0 Then Row("PolicyExpDate") = _date
            Row("Address1") = GetInsValue(AutoInsName, "Address")
            Row("City") = GetInsValue(AutoInsName, "City")
            Row("State") = GetInsValue(AutoInsName, "State")
            Row("Zip") = GetInsValue(AutoInsName, "Zip")

            Row("VehicleMake") = GetInsValue(AutoInsName, "VehicleMake")
            Row("VehicleModel") = GetInsValue(AutoInsName, "VehicleModel")
            Row("VehicleYear") = GetInsValue(AutoInsName, "VehicleYear")
            Row("CoverageLimit") = GetInsValue(AutoInsName, "CoverageLimit")
            Row("Drivers") = GetInsValue(AutoInsName, "Drivers")
            Row("LienHolder") = GetInsValue(AutoInsName, "LH")
            Row("LienHolderAdd1") = GetInsValue(AutoInsName, "LHAdd1")
            Row("LienHolderCity") = GetInsValue(AutoInsName, "LHCity")
            Row("LienHolderState") = GetInsValue(AutoInsName, "LHState")
            Row("LienHoldeZip") = GetInsValue(AutoInsName, "LHZip")

            ' Yes/no/blank flags pass through GetYesNoBlankValue and amounts through
            ' ParseAmountValue rather than being stored as raw text.
            Row("UmbrellaCoverageFlag") = GetYesNoBlankValue(CType(GetInsValue(AutoInsName, "UmbCovFlag"), String))
            Row("UmbrellaCoverageAmount") = ParseAmountValue(CType(GetInsValue(AutoInsName, "UmbCoverage"), String))
            Row("LawsuitThreshold") = GetYesNoBlankValue(CType(GetInsValue(AutoInsName, "LSuitThreshold"), String))

            _date = ""
            _date = CType(GetInsValue(AutoInsName, "UseOfVehicle"), String)
            ' Exact, case-sensitive match on the enum names "Personal" and "Business" or the text
            ' "Personal and Business"; anything else, including blank, becomes NotSpecifed.
            Select Case _date
                Case Common.UseOfVehicleType.Personal.ToString
                    Row("UseOfVehicle") = Common.UseOfVehicleType.Personal
                Case Common.UseOfVehicleType.Business.ToString
                    Row("UseOfVehicle") = Common.UseOfVehicleType.Business
                Case "Personal and Business"
                    Row("UseOfVehicle") = Common.UseOfVehicleType.PersonalandBusiness
                Case Else
                    Row("UseOfVehicle") = Common.UseOfVehicleType.NotSpecifed
            End Select
            ' A blank row is removed by its AutoInsID key; otherwise Update commits the table.
            If .IsBlankRow(Row) Then

                intID = CType(Row("AutoInsID"), System.Guid)
                .Delete(intID)
            Else
                .Update()
            End If
        End With

    End Sub

    Protected Overrides Sub LoadHomeIns(ByVal HomeInsName As String)
        With CaseManager_.InsuranceCertification.InsCoverage.HomeIns
            Dim _date As String = ""
            Dim Row As DataRow
            Dim intID As Guid
            Row = .AddNew
            Row("CompanyName") = GetInsValue(HomeInsName, "CompanyName")
            Row("PolicyNumber") = GetInsValue(HomeInsName, "PolicyNumber")
            ' A blank expiry date is skipped here as well, leaving the column as AddNew set it.
            _date = CType(GetInsValue(HomeInsName, "PolicyExpDate"), String)

            If _date.Trim.Length > 0 Then Row("PolicyExpDate") = _date
            Row("Address1") = GetInsValue(HomeInsName, "Address")
            Row("City") = GetInsValue(HomeInsName, "City")
            Row("State") = GetInsValue(HomeInsName, "State")
            Row("Zip") = GetInsValue(HomeInsName, "Zip")

            Row("CoveredResAdd1") = GetInsValue(HomeInsName, "CoveredAdd1")
            Row("CoveredResCity") = GetInsValue(HomeInsName, "CoveredCity")
            Row("CoveredResState") = GetInsValue(HomeInsName, "CoveredState")
            Row("CoveredResZip") = GetInsValue(HomeInsName, "CoveredZip")

            Row("JewelryCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "JewelryCov"), String))
            Row("ContentsCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "ContentsCov"), String))
            Row("LiabilityCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "LiabilityCov"), String))
            Row("DwellingCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "DwellingCov"), String))
            Row("UmbrellaCoverage") = ParseAmountValue(CType(GetInsValue(HomeInsName, "UmbCoverage"), String))
            Row("UmbrellaCoverageFlag") = GetYesNoBlankValue(CType(GetInsValue(HomeInsName, "UmbCovFlag"), String))

            Row("Mortgagee") = GetInsValue(HomeInsName, "Mortgagee")
            Row("MortgageeAdd1") = GetInsValue(HomeInsName, "MortgageeAdd1")
            Row("MortgageeCity") = GetInsValue(HomeInsName, "MortgageeCity")
            Row("MortgageeState") = GetInsValue(HomeInsName, "MortgageeSt")
            Row("MortgageeZip") = GetInsValue(HomeInsName, "MortgageeZip")


            ' CBool requires each of these four field values to convert to Boolean; a value that
            ' does not convert makes the whole load throw.
            Row("JewelryPolicy") = CBool(GetInsValue(HomeInsName, "JewelryPolicy"))
            Row("FursPolicy") = CBool(GetInsValue(HomeInsName, "FursPolicy"))
            Row("ArtWorkPolicy") = CBool(GetInsValue(HomeInsName, "ArtWorkPolicy"))
            Row("OtherPolicy") = CBool(GetInsValue(HomeInsName, "OtherPolicy"))


            ' Same blank-row rule as auto insurance, keyed by HomeInsID.
            If .IsBlankRow(Row) Then

                intID = CType(Row("HomeInsID"), System.Guid)
                .Delete(intID)
            Else
                .Update()
            End If
        End With
    End Sub
End Class
