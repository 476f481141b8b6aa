' Provides an editing panel for one other-fee business object, with paired deed and mortgage
' inputs for two rate tiers, an amount limit, a maximum, a buyer share and a total, plus payee, an
' auto-calculate flag and a tier-one limit type. The constructor fills the limit-type combo from
' the parent state charges object, then binds every control to the fee object. When the fee object
' raises UserNeedRefresh, all bindings are rebuilt. The seller percentage labels are not bound;
' they are worked out from the buyer percentage editors as those change.
Imports System.Windows.Forms
Public Class OtherFeeUI
    Private WithEvents DeedBinder As Binding
    Private WithEvents MortBinder As Binding
    ''' <summary>
    ''' Declared WithEvents so the form can handle the fee object's UserNeedRefresh event and rebind
    ''' its controls.
    ''' </summary>
    Private WithEvents OtherFeeBO_ As ElbeZa.HUD.BO.OtherFeeBase
    Private ParentBO_ As ElbeZa.HUD.BO.StateCharges
    ''' <summary>
    ''' Cached limit-type table; once it is filled, it is reused and not read again from the parent.
    ''' </summary>
    Private AmtLmtDT_ As DataTable

    Private Sub OtherFeeUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Order matters: the combo's list and ValueMember are set before MapScreenControl binds
    ''' SelectedValue, because a ListControl cannot take a SelectedValue while its ValueMember is
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal OtherFee As ElbeZa.HUD.BO.OtherFeeBase, ByVal StateCharge As ElbeZa.HUD.BO.StateCharges, ByVal OFGrpType As Constants.OtherFeeGrpType)
        InitializeComponent()
        ParentBO_ = StateCharge
        OtherFeeBO_ = OtherFee
        Call LoadAmtLimitCombo()
        MapScreenControl()

    End Sub

    ''' <summary>
    ''' Each numeric editor is bound to the Deed or Mortgage property of a per-field sub-object of
    ''' the fee, so one sub-object feeds a deed/mortgage pair. OnPropertyChanged pushes edits into
    ''' the fee as soon as the value changes, rather than when focus leaves the control. Clearing
    ''' first lets this method run again on refresh without adding a second binding to the same
    ''' property, which would throw. Running it again also re-reads each sub-object property, so the
    ''' controls follow any instance the fee has replaced.
    ''' </summary>
    Private Sub MapScreenControl()
        With uceT1UnitRateDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier1UnitRate, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceT1UnitRateMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier1UnitRate, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With uceT1UnitSizeDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier1UnitSize, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceT1UnitSizeMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier1UnitSize, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAmtDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier1AmountLimit, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceAmtMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier1AmountLimit, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceT2UnitRateDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier2UnitRate, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceT2UnitRateMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier2UnitRate, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceT2UnitSizeDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier2UnitSize, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceT2UnitSizeMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.Tier2UnitSize, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMaxTaxDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.MaxAmount, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMaxTaxMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.MaxAmount, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceBuyerPerDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.BuyerPercentage, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceBuyerPerMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.BuyerPercentage, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceTotalAmtDeed
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.TotalAmount, "Deed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTotalAmtMort
            .DataBindings.Clear()
            .DataBindings.Add("Value", OtherFeeBO_.TotalAmount, "Mortgage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPayee
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherFeeBO_, "Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkAutoCalculate
            .DataBindings.Clear()
            .DataBindings.Add("Checked", OtherFeeBO_, "AutoCalculate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboTier1AmtLimitType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", OtherFeeBO_, "Tier1AmtLimitTypeID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub
    ''' <summary>
    ''' Asks the parent only while no table is cached. If the parent returns Nothing, the combo gets
    ''' no data source and the method returns without setting its members, so a later call will ask
    ''' the parent again.
    ''' </summary>
    Private Sub LoadAmtLimitCombo()
        ' If there is no amount limit type table, read it from the parent charges object.
        If IsNothing(AmtLmtDT_) Then
            AmtLmtDT_ = ParentBO_.GetTier1AmtLimitTable()

            ' If the parent charges object couldn't give us the amount limit type table, exit the sub.
            If AmtLmtDT_ Is Nothing Then Exit Sub

            Me.cboTier1AmtLimitType.DataSource = AmtLmtDT_
            With Me.cboTier1AmtLimitType
                .DisplayMember = "Description"
                .ValueMember = "Tier1AmtLimitTypeID"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Raised by the fee object; rebuilding the bindings makes the controls show its current
    ''' values.
    ''' </summary>
    Private Sub OtherFeeBO__UserNeedRefresh() Handles OtherFeeBO_.UserNeedRefresh
        MapScreenControl()
    End Sub

    ''' <summary>
    ''' The seller share is what remains of 100, shown with two decimals: a buyer value of 35 gives
    ''' 65.00.
    ''' </summary>
    Private Sub uceBuyerPerDeed_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceBuyerPerDeed.ValueChanged
        Dim sellerPer As Double = 100 - uceBuyerPerDeed.Value
        lblSellerPerDeed.Text = sellerPer.ToString("0.00")

    End Sub
    Private Sub uceBuyerPerMort_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceBuyerPerMort.ValueChanged
        Dim sellerPer As Double = 100 - uceBuyerPerMort.Value
        lblSellerPerMort.Text = sellerPer.ToString("0.00")
    End Sub


    ''' <summary>
    ''' Selects the whole contents when an amount editor gains focus, so typing replaces the value.
    ''' SelectAll is a late-bound call on sender, and any exception it raises is ignored.
    ''' </summary>
    Private Sub AmountControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles uceAmtDeed.GotFocus, uceAmtMort.GotFocus, uceBuyerPerDeed.GotFocus, _
                uceBuyerPerMort.GotFocus, uceMaxTaxDeed.GotFocus, uceMaxTaxMort.GotFocus, _
                uceT1UnitRateDeed.GotFocus, uceT1UnitRateMort.GotFocus, uceT1UnitSizeDeed.GotFocus, _
                uceT1UnitSizeMort.GotFocus, uceT2UnitRateDeed.GotFocus, uceT2UnitRateMort.GotFocus, _
                uceT2UnitSizeDeed.GotFocus, uceT2UnitSizeMort.GotFocus, uceTotalAmtDeed.GotFocus, _
                uceTotalAmtMort.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the deed binding formats a value, the seller deed label is refreshed from the fee
    ''' object's SellerDeedPercentage. Any error reading or formatting that value is ignored, and
    ''' the label keeps its previous text.
    ''' </summary>
    Private Sub DeedBinder_Format(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.ConvertEventArgs) _
    Handles DeedBinder.Format
        Try
            lblSellerPerDeed.Text = OtherFeeBO_.SellerDeedPercentage.ToString("0.00")
        Catch ex As Exception

        End Try
    End Sub

End Class
