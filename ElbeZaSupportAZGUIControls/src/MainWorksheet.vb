' Hosts a child-support worksheet screen as a user control. It binds text boxes, a combo and
' numeric editors to the current case's general information and to the worksheet's business
' objects, with the first column showing the Husband party. The constructor stores the worksheet
' and fills the petitioner combo, but it adds no field bindings. Binding starts only when
' IsControlActive is set True, which calls RefreshControl and then MapScreenControls. That method
' fetches the case manager, reassigns the WithEvents business-object fields and rebuilds every
' binding, so it can run many times; each control's bindings are cleared before the new one is
' added.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data

Partial Public Class MainWorksheet
    Inherits System.Windows.Forms.UserControl
    Implements ISupportAZControl

    Private WithEvents uneAdjustSubTotal_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjustSubTotal_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePreliminarySupAmt_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePreliminarySupAmt_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGuidLIneSupportAmt_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneEqlShareSupAMt_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGuidLIneSupportAmt_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneEqlShareSupAMt_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildrenOver12 As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    ''' <summary>
    ''' Starts False, so a new control shows no bound data until the host activates it.
    ''' </summary>
    Private IsControlActive_ As Boolean = False

    Private WithEvents GeneralInfoBO_ As GeneralInfo
    Private WithEvents BasicInfoBO_ As WorkSheetBasicInfo
    Private WithEvents WSCommonBO_ As WSCommon

    ''' <summary>
    ''' Reassigning these WithEvents fields on each remap detaches any Handles-based handlers from
    ''' the previous Party and attaches them to the new one.
    ''' </summary>
    Private WithEvents Col1PartyBO_ As Party
    Private WithEvents Col2PartyBO_ As Party

    Private WithEvents dtPreparedDtCheckBinder As System.Windows.Forms.Binding

    Public Sub New(ByVal WorksheetBO As Worksheet)

        InitializeComponent()
        ' Called right after InitializeComponent, while none of these controls has a binding yet;
        ' MapScreenControls adds their bindings later.
        ReadBindingsOnNotify(txtCostodialparentis, lblNCPOvernight, chkTableA, chkTableB, lblLine11, lblLine13, uneNumOfChildInThisGuidlines, uneNumOfChildInOver12, uneNumOfChildrenOver12, txtCaseNo, txtATLASNo)

        ' Fetched only when not yet set, and it must be in place before LoadPetitionerIsCombo
        ' below, which calls into it.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If

        WorksheetBO_ = WorksheetBO


        LoadPetitionerIsCombo()

        ' Aligns the NCP label vertically with the PTCA label at run time.
        lblNCP3.Top = lblPTCA.Top

    End Sub

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        MapScreenControls()
    End Sub

    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get
        Set(ByVal value As Boolean)
            IsControlActive_ = value
            ' Every switch to True remaps all bindings, so business objects replaced while the
            ' control was inactive are picked up; setting False only clears the flag.
            If IsControlActive_ Then
                RefreshControl()
            End If
        End Set
    End Property

#Region "Loading Combos"

    Private Sub LoadPetitionerIsCombo()
        ' Loads the list once; if the provider returns Nothing the combo keeps no data source and
        ' the next call tries again.
        If PetitionerDT_ Is Nothing Then
            PetitionerDT_ = moDataProvider_.GetPetitioner_IsList()
            If PetitionerDT_ IsNot Nothing Then
                With cboPetitionerIs
                    .DataSource = PetitionerDT_
                    .DisplayMember = "Description"
                    .ValueMember = "Petitioner_IsID"
                End With
            End If
        End If
    End Sub

#End Region

#Region "MapScreenControls"
    Private Sub MapScreenControls()

        ' The four business-object fields are assigned before the Map methods run, because those
        ' methods bind to these fields rather than looking the objects up again.
        CaseManager_ = moDataProvider_.CaseManager()
        GeneralInfoBO_ = CaseManager_.GeneralInfoBO
        BasicInfoBO_ = WorksheetBO_.BasicInfo
        WSCommonBO_ = WorksheetBO_.WSCommon

        MapePetitionerControls()
        MapeWorkSheetCommonControl()

        MapCol1Controls()
        MapCol2Controls()

        ' Runs last, after the petitioner, common and both party columns are bound.
        ShowNCPLabel()


    End Sub

    Private Sub MapePetitionerControls()

        With txtPetitioner_FirstName
            ' Clear is needed because this runs on every activation, and adding a second binding
            ' for the same Text property would raise an ArgumentException.
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "PetitionerFN")
        End With
        With txtPetitioner_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "PetitionerMN")
        End With
        With txtPetitioner_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "PetitionerLN")
        End With
        With txtRespondent_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "RespondentFN")
        End With
        With txtRespondent_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "RespondentMN")
        End With
        With txtRespondent_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "RespondentLN")
        End With


        With txtCaseNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "CaseNo")
        End With
        With txtATLASNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "ATLASNo")
        End With
        With txtCostodialparentis
            .DataBindings.Clear()
            .DataBindings.Add("Text", BasicInfoBO_, "DisplayCustodialParentIs")
        End With
        With cboPetitionerIs
            .DataBindings.Clear()
            ' SelectedValue is matched against the Petitioner_IsID value member set in
            ' LoadPetitionerIsCombo; OnPropertyChanged writes PetitionerIs as soon as the
            ' selection changes instead of waiting for validation.
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "PetitionerIs", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapCol1Controls()


        ' Column 1 always shows the Husband party; every _F control below binds to this object or
        ' its nested objects.
        Col1PartyBO_ = WorksheetBO_.Husband


        With uneGrossInc_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "GrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Col1PartyBO_
            ' Each user control receives its own nested object of the party and does its own
            ' mapping.
            uccAlimonyPaid_F.MapScreenControls(.AlimonyPaidCurrentOrPastRelation)
            uccAlimonyReceived_F.MapScreenControls(.AlimonyReceivedCurrentOrPastRelation)
            uccSupportPaid_Other_F.MapScreenControls(.SupportBeingPaidForOtherChildren)
        End With

        ' These two counts go through the MapNumericControl helper instead of an inline binding.
        MapNumericControl(uneNumOfChildOtherCourtOrder_F, Col1PartyBO_.ChildOtherCourtOrder)
        MapNumericControl(uneNumOfChildOtherHasLegalDuty_F, Col1PartyBO_.OtherRelationChildren)

        With uneOtherChildSupport_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "OtherChildrenSupportAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With uneAdjGrossInc_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "AdjustedGrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With uneShareOfIncome_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "PerShareOfIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneParentingTimeCostAdj_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "ParentingTimeCostAdj", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneMed_De_Ve_F
            .DataBindings.Clear()
            ' This overload leaves the update mode at OnValidation, so Amount changes only when
            ' the editor validates. The binding keeps this nested object until the next remap,
            ' even if ChildCare is later replaced.
            .DataBindings.Add("Text", Col1PartyBO_.ChildCare.Med_Vis_Den_ChildCareCost, "Amount")
        End With

        With uneNetChildCareCost_F
            .DataBindings.Clear()
            ' NetChildCareCost is bound on ChildCare itself, while the three expense editors bind
            ' to Amount on separate nested objects.
            .DataBindings.Add("Text", Col1PartyBO_.ChildCare, "NetChildCareCost", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneEduExpenses_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_.ChildCare.EducationExp, "Amount")
        End With


        With uneExtradChildExp_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_.ChildCare.ExtraordinaryExp, "Amount")
        End With


        With uneSupportOrdered_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "SupportToBeOrder", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With uneTotalSupportShare_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "PerShareForChildSupOBli", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' These computed totals bind to the WithEvents editor fields declared at the top of the
        ' class and push edits to the party immediately, like the other column 1 amounts.
        With uneAdjustSubTotal_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "AdjSubTotal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With unePreliminarySupAmt_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "PreliminarySupportAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneEqlShareSupAMt_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "EqlShareSupAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With uneGuidLIneSupportAmt_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "GuidLineSupportAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

End Class
