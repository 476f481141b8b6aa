' Binds a spousal worksheet's deduction items, deduction totals, net incomes, FICA flag and
' deduction note for the plaintiff and defendant to this screen's controls. RefreshControl runs
' MapScreenControls, which reads the parties and their deduction objects from the worksheet again
' on each call and rebinds every control. The FICA entry controls are enabled only while the
' calculate-FICA flag is off. MapScreenControls sets that state from the worksheet, and the
' checkbox handler updates it once Load has run.
Namespace Controls
Public Class ucWsDeduction
    Implements ISupportNYControl

    Private WithEvents WorksheetBO_ As ElbeZa.SupportNY.BO.SpousalWS

    Public Sub New(ByVal WorksheetBO As ElbeZa.SupportNY.BO.SpousalWS)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        WorksheetBO_ = WorksheetBO
        ' Only the two FICA controls get a disable color, because they are the only controls this
        ' screen enables and disables.
        uccFICA_P.SetControlDisableColor(Color.Red, Color.White)
        uccFICA_D.SetControlDisableColor(Color.Red, Color.White)

    End Sub

    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
        MapScreenControls()
    End Sub

    Private PlaintiffBO_ As ElbeZa.SupportNY.BO.Party
    Private DefendantBO_ As ElbeZa.SupportNY.BO.Party

    Private PlaintiffDedBO_ As ElbeZa.SupportNY.BO.SpouseDeduction
    Private DefendantDedBO_ As ElbeZa.SupportNY.BO.SpouseDeduction
    ''' <summary>
    ''' Stays False until Load fires, so CheckedChanged events raised while bindings are set up
    ''' before display do not toggle the FICA controls.
    ''' </summary>
    Private mbLoaded As Boolean = False

    Private Sub ucWsDeduction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mbLoaded = True
    End Sub

    Private Sub MapScreenControls()
        ' Re-read on every refresh, so a Plaintiff or Defendant object replaced on the worksheet
        ' is picked up by the next RefreshControl.
        PlaintiffBO_ = WorksheetBO_.Plaintiff
        DefendantBO_ = WorksheetBO_.Defendant

        PlaintiffDedBO_ = PlaintiffBO_.SpousalDeduction
        DefendantDedBO_ = DefendantBO_.SpousalDeduction


        With PlaintiffDedBO_
            uccInverstmentExp_P.MapScreenControls(.InvestmentExp)
            uccBusinessExp_P.MapScreenControls(.Business_Selfemployment_expenses)
            uccAlimonyNonParty_P.MapScreenControls(.NonPartySpouseAlimony)
            uccAlimonyParty_P.MapScreenControls(.PartySpouseAlimony)
            uccChildSupp_P.MapScreenControls(.ChildSupport)
            uccPublicAssist_P.MapScreenControls(.PublicAssist)
            uccSSIncome_P.MapScreenControls(.SSIncome)
            uccNYCTax_P.MapScreenControls(.NYCTax)
            uccFICA_P.MapScreenControls(.FicaTax)

        End With
        With uneTotDed_P
            ' Clearing first is required because adding a second binding for the same property
            ' throws ArgumentException, which would happen on any repeated refresh.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffDedBO_, "Total")
        End With

        With DefendantDedBO_
            uccInverstmentExp_D.MapScreenControls(.InvestmentExp)
            uccBusinessExp_D.MapScreenControls(.Business_Selfemployment_expenses)
            uccAlimonyNonParty_D.MapScreenControls(.NonPartySpouseAlimony)
            uccAlimonyParty_D.MapScreenControls(.PartySpouseAlimony)
            uccChildSupp_D.MapScreenControls(.ChildSupport)
            uccPublicAssist_D.MapScreenControls(.PublicAssist)
            uccSSIncome_D.MapScreenControls(.SSIncome)
            uccNYCTax_D.MapScreenControls(.NYCTax)
            uccFICA_D.MapScreenControls(.FicaTax)
        End With
        With uneTotDed_D
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantDedBO_, "Total")
        End With

        With uneIncome_Total_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", PlaintiffBO_, "NetIncome")
        End With
        With uneIncome_Total_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefendantBO_, "NetIncome")
        End With
        With chkCalcFICA
            .DataBindings.Clear()
            ' OnPropertyChanged writes the checkbox value to CalcFICAFlag as soon as it is
            ' clicked, instead of waiting for the control to validate.
            .DataBindings.Add("Checked", WorksheetBO_, "CalcFICAFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_, "DeductionNote")
        End With
        ' Worked case: CalcFICAFlag True gives False here, so both FICA controls are disabled.
        ' False enables them.
        SetFicaTaxControlProperties(Not WorksheetBO_.CalcFICAFlag)
    End Sub

    Private Sub SetFicaTaxControlProperties(ByVal bEnable As Boolean)
        uccFICA_P.Enabled = bEnable
        uccFICA_D.Enabled = bEnable
    End Sub

    Private Sub chkCalcFICA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCalcFICA.CheckedChanged
        ' Before Load, MapScreenControls sets the FICA state itself at its end.
        If mbLoaded Then
            SetFicaTaxControlProperties(Not chkCalcFICA.Checked)
        End If
    End Sub

End Class
End Namespace
