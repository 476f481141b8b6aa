' Hosts eleven ucAssetLiability grids, one per AssetGroup, each docked in its own tab page of this
' control. The constructor builds the designer components and then creates every grid through its
' Init method. RefreshControl forwards to all eleven grids in the same order. An AfterCellUpdate
' from any grid is funnelled into the single OnAssetsChanged event, so outside code watches one
' event instead of eleven grids.
Imports ElbeZa.CDF.Enum.CDFEnum


Namespace Controls
Public Class Assets
    Implements ICDFControl


#Region "Events"

    ''' <summary>
    ''' Carries no arguments, so a listener learns that some asset grid changed but not which group
    ''' or which cell.
    ''' </summary>
    Public Event OnAssetsChanged()

#End Region

#Region "Control Declarations"
    ''' <summary>
    ''' Each field is WithEvents, so assigning a new grid to it moves the Handles wiring of
    ''' AllCtrl__AfterCellUpdate to that grid and drops it from the old one.
    ''' </summary>
    Private WithEvents RealEstateCtrl_ As ucAssetLiability
    Private WithEvents BankCDCtrl_ As ucAssetLiability
    Private WithEvents VehicleCtrl_ As ucAssetLiability
    Private WithEvents TPPCtrl_ As ucAssetLiability
    Private WithEvents StockBondCtrl_ As ucAssetLiability
    Private WithEvents PensionCtrl_ As ucAssetLiability
    Private WithEvents IRACtrl_ As ucAssetLiability
    Private WithEvents BusinessPartnerCtrl_ As ucAssetLiability
    Private WithEvents LifeInsuranceCtrl_ As ucAssetLiability
    Private WithEvents LoanReceivablesCtrl_ As ucAssetLiability
    Private WithEvents OtherAssetsCtrl_ As ucAssetLiability

#End Region

#Region "Methods"
    ''' <summary>
    ''' The Init calls set the order in which grids are created and added, one per tab. A new asset
    ''' group needs a field, an Init method, a line here, a line in RefreshControl and an entry in
    ''' the Handles list.
    ''' </summary>
    Public Sub New()
        ' Runs first so the tab pages that the Init methods add grids to are set up before they
        ' are used.
        Me.InitializeComponent()

        InitRealEstateGridControl()
        InitBankCDGridControl()
        InitVehicleGridControl()
        InitTPPGridControl()
        InitStockBondGridControl()
        InitPensionGridControl()
        InitIRAGridControl()
        InitBusinessPartnerGridControl()
        InitLifeInsuranceGridControl()
        InitLoanReceivablesGridControl()
        InitOtherAssetsGridControl()
    End Sub

    ''' <summary>
    ''' Only passes the refresh on to each grid. Every grid field must already hold a control, which
    ''' the constructor guarantees.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        RealEstateCtrl_.RefreshControl()
        BankCDCtrl_.RefreshControl()
        VehicleCtrl_.RefreshControl()
        TPPCtrl_.RefreshControl()
        StockBondCtrl_.RefreshControl()
        PensionCtrl_.RefreshControl()
        IRACtrl_.RefreshControl()
        BusinessPartnerCtrl_.RefreshControl()
        LifeInsuranceCtrl_.RefreshControl()
        LoanReceivablesCtrl_.RefreshControl()
        OtherAssetsCtrl_.RefreshControl()
    End Sub

#Region "Controls Initialization"
    ''' <summary>
    ''' Safe to call again: an existing grid is taken off the tab before a new one is built, so
    ''' repeated calls replace the grid instead of stacking copies. The ten Init methods below
    ''' follow the same steps with their own tab, field and AssetGroup.
    ''' </summary>
    Private Sub InitRealEstateGridControl()

        ' On the constructor's first call the field is still Nothing, so Contains returns False
        ' and nothing is removed.
        If Me.tabRealEstate.Controls.Contains(RealEstateCtrl_) Then
            Me.tabRealEstate.Controls.Remove(RealEstateCtrl_)
        End If
        ' The AssetGroup given here decides which kind of asset this grid handles. Assigning the
        ' field also reattaches the AfterCellUpdate handler.
        RealEstateCtrl_ = New ucAssetLiability(AssetGroup.Real_Property)
        Me.tabRealEstate.Controls.Add(RealEstateCtrl_)
        ' Fill makes the grid take the whole tab page. BringToFront puts it at the top of the
        ' z-order so nothing else on the page covers it.
        With RealEstateCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitBankCDGridControl()

        If Me.tabBankCD.Controls.Contains(BankCDCtrl_) Then
            Me.tabBankCD.Controls.Remove(BankCDCtrl_)
        End If
        BankCDCtrl_ = New ucAssetLiability(AssetGroup.CD_MMF)
        Me.tabBankCD.Controls.Add(BankCDCtrl_)
        With BankCDCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitVehicleGridControl()

        If Me.tabVehicles.Controls.Contains(VehicleCtrl_) Then
            Me.tabVehicles.Controls.Remove(VehicleCtrl_)
        End If
        VehicleCtrl_ = New ucAssetLiability(AssetGroup.Vehicle)
        Me.tabVehicles.Controls.Add(VehicleCtrl_)
        With VehicleCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitTPPGridControl()

        If Me.tabTangibleProperty.Controls.Contains(TPPCtrl_) Then
            Me.tabTangibleProperty.Controls.Remove(TPPCtrl_)
        End If
        TPPCtrl_ = New ucAssetLiability(AssetGroup.Tangible_Property)
        Me.tabTangibleProperty.Controls.Add(TPPCtrl_)
        With TPPCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitStockBondGridControl()

        If Me.tabStocksBonds.Controls.Contains(StockBondCtrl_) Then
            Me.tabStocksBonds.Controls.Remove(StockBondCtrl_)
        End If
        StockBondCtrl_ = New ucAssetLiability(AssetGroup.Stock_Bonds)
        Me.tabStocksBonds.Controls.Add(StockBondCtrl_)
        With StockBondCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitPensionGridControl()

        If Me.tabPensionRetirement.Controls.Contains(PensionCtrl_) Then
            Me.tabPensionRetirement.Controls.Remove(PensionCtrl_)
        End If
        PensionCtrl_ = New ucAssetLiability(AssetGroup.Pension)
        Me.tabPensionRetirement.Controls.Add(PensionCtrl_)
        With PensionCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitIRAGridControl()

        If Me.tabIRAs.Controls.Contains(IRACtrl_) Then
            Me.tabIRAs.Controls.Remove(IRACtrl_)
        End If
        IRACtrl_ = New ucAssetLiability(AssetGroup.IRA_Keogh)
        Me.tabIRAs.Controls.Add(IRACtrl_)
        With IRACtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub


    ''' <summary>
    ''' The Business group fills the business-partner tab. The field, tab and enum names differ
    ''' here, so this mapping must be kept in mind when editing.
    ''' </summary>
    Private Sub InitBusinessPartnerGridControl()

        If Me.tabBusinessPartner.Controls.Contains(BusinessPartnerCtrl_) Then
            Me.tabBusinessPartner.Controls.Remove(BusinessPartnerCtrl_)
        End If
        BusinessPartnerCtrl_ = New ucAssetLiability(AssetGroup.Business)
        Me.tabBusinessPartner.Controls.Add(BusinessPartnerCtrl_)
        With BusinessPartnerCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitLifeInsuranceGridControl()

        If Me.tabLifeInsurance.Controls.Contains(LifeInsuranceCtrl_) Then
            Me.tabLifeInsurance.Controls.Remove(LifeInsuranceCtrl_)
        End If
        LifeInsuranceCtrl_ = New ucAssetLiability(AssetGroup.Life_Insurance)
        Me.tabLifeInsurance.Controls.Add(LifeInsuranceCtrl_)
        With LifeInsuranceCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitLoanReceivablesGridControl()

        If Me.tabLoanReceivables.Controls.Contains(LoanReceivablesCtrl_) Then
            Me.tabLoanReceivables.Controls.Remove(LoanReceivablesCtrl_)
        End If
        LoanReceivablesCtrl_ = New ucAssetLiability(AssetGroup.Loan_Receivables)
        Me.tabLoanReceivables.Controls.Add(LoanReceivablesCtrl_)
        With LoanReceivablesCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitOtherAssetsGridControl()

        If Me.tabOtherAssets.Controls.Contains(OtherAssetsCtrl_) Then
            Me.tabOtherAssets.Controls.Remove(OtherAssetsCtrl_)
        End If
        OtherAssetsCtrl_ = New ucAssetLiability(AssetGroup.Other_Assets)
        Me.tabOtherAssets.Controls.Add(OtherAssetsCtrl_)
        With OtherAssetsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' The Handles list must name every grid field; a grid left out would change data without
    ''' OnAssetsChanged being raised. The event's arguments are dropped because the handler takes
    ''' none.
    ''' </summary>
    Private Sub AllCtrl__AfterCellUpdate() Handles RealEstateCtrl_.AfterCellUpdate, _
        BankCDCtrl_.AfterCellUpdate, VehicleCtrl_.AfterCellUpdate, _
        TPPCtrl_.AfterCellUpdate, StockBondCtrl_.AfterCellUpdate, _
        PensionCtrl_.AfterCellUpdate, IRACtrl_.AfterCellUpdate, _
        BusinessPartnerCtrl_.AfterCellUpdate, LifeInsuranceCtrl_.AfterCellUpdate, _
        LoanReceivablesCtrl_.AfterCellUpdate, OtherAssetsCtrl_.AfterCellUpdate

        ' Raised once for each cell update in any grid, so a quick run of edits raises it many
        ' times.
        RaiseEvent OnAssetsChanged()

    End Sub
End Class
End Namespace
