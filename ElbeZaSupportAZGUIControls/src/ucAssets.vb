' Shows a case's assets in nine groups, each group an ucAssetDebt grid docked inside its own group
' box, with total fields, a notes box and two end-note buttons. The constructor gets the data
' provider from the Registrar plugin lookup and builds the nine grids. RefreshControl must then
' run before any data appears, because it loads the CaseManager and AssetDebt objects that the
' total bindings, the button images and the end-note handlers all read. A cell edit in any grid is
' passed on as the single OnAssetsChanged event.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.Registrar

Public Class ucAssets
    Inherits System.Windows.Forms.UserControl

    Implements ISupportAZControl

#Region " Public Events "

    ''' <summary>
    ''' Raised after a cell update in any of the nine grids; it does not say which group changed.
    ''' </summary>
    Public Event OnAssetsChanged()

#End Region

#Region " Private Properties "

    ''' <summary>
    ''' Declared WithEvents so AllCtrl__AfterCellUpdate can handle their AfterCellUpdate events;
    ''' each Init method replaces its field with a new grid.
    ''' </summary>
    Private WithEvents BankCDCtrl_ As ucAssetDebt
    Private WithEvents StockBondCtrl_ As ucAssetDebt
    Private WithEvents LifeInsuranceCtrl_ As ucAssetDebt
    Private WithEvents PensionCtrl_ As ucAssetDebt
    Private WithEvents RealEstateCtrl_ As ucAssetDebt
    Private WithEvents BusinessPartnerCtrl_ As ucAssetDebt
    Private WithEvents VehicleCtrl_ As ucAssetDebt
    Private WithEvents PersonalPropCtrl_ As ucAssetDebt
    Private WithEvents UnSpecifiedAssetsCtrl_ As ucAssetDebt
    ''' <summary>
    ''' Stays Nothing until RefreshControl runs, and RefreshButtonImage reads it, so RefreshControl
    ''' must come before any end-note work.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' The source for the notes binding, and its Assets member is the source for both total
    ''' bindings.
    ''' </summary>
    Private WithEvents AssetDebtBO_ As AssetDebt

#End Region

#Region " Public Methods "

    Public Sub New()
        InitializeComponent()
        If moDataProvider_ Is Nothing Then
            ' CType throws InvalidCastException if the registered plugin does not implement
            ' IDataProvider.
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider)
        End If
        ' These calls must follow InitializeComponent, because they add grids to group boxes that
        ' InitializeComponent creates.
        InitBankCDGridControl()
        InitStockBondGridControl()
        InitLifeInsuranceGridControl()
        InitPensionGridControl()
        InitRealEstateGridControl()
        InitBusinessPartnerGridControl()
        InitVehicleGridControl()
        InitTPPGridControl()
        InitUnSpecifiedAssetsGridControl()
    End Sub

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        ' Both objects are fetched again on every call, so the control follows whatever case the
        ' provider returns at that moment.
        CaseManager_ = moDataProvider_.CaseManager()
        AssetDebtBO_ = CaseManager_.AssetDebt
        BankCDCtrl_.RefreshControl()
        StockBondCtrl_.RefreshControl()
        LifeInsuranceCtrl_.RefreshControl()
        PensionCtrl_.RefreshControl()
        RealEstateCtrl_.RefreshControl()
        BusinessPartnerCtrl_.RefreshControl()
        VehicleCtrl_.RefreshControl()
        PersonalPropCtrl_.RefreshControl()
        UnSpecifiedAssetsCtrl_.RefreshControl()
        ' Must come after AssetDebtBO_ is assigned, because the bindings take their data source
        ' from it.
        MapTotalControls()
        SetImages()
    End Sub

#End Region

#Region " Private Methods "

    Private Sub InitBankCDGridControl()

        ' On the first call the field is Nothing and Contains returns False; on later calls the
        ' old grid is removed before a new one replaces it.
        If grpBankCD.Controls.Contains(BankCDCtrl_) Then
            grpBankCD.Controls.Remove(BankCDCtrl_)
        End If

        ' Each grid receives a different AssetGroup member, one for each of the nine groups.
        BankCDCtrl_ = New ucAssetDebt(AssetGroup.BankCD)
        grpBankCD.Controls.Add(BankCDCtrl_)
        With BankCDCtrl_
            ' Fill plus BringToFront makes the grid take up the group box's client area ahead of
            ' any other docked children.
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitStockBondGridControl()

        If grpStocksBonds.Controls.Contains(StockBondCtrl_) Then
            grpStocksBonds.Controls.Remove(StockBondCtrl_)
        End If

        StockBondCtrl_ = New ucAssetDebt(AssetGroup.StockBond)
        grpStocksBonds.Controls.Add(StockBondCtrl_)
        With StockBondCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitLifeInsuranceGridControl()

        If grpLifeInsurance.Controls.Contains(LifeInsuranceCtrl_) Then
            grpLifeInsurance.Controls.Remove(LifeInsuranceCtrl_)
        End If

        LifeInsuranceCtrl_ = New ucAssetDebt(AssetGroup.LifeInsurance)
        grpLifeInsurance.Controls.Add(LifeInsuranceCtrl_)
        With LifeInsuranceCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitPensionGridControl()

        If grpPensionRetirement.Controls.Contains(PensionCtrl_) Then
            grpPensionRetirement.Controls.Remove(PensionCtrl_)
        End If

        PensionCtrl_ = New ucAssetDebt(AssetGroup.Pension)
        grpPensionRetirement.Controls.Add(PensionCtrl_)
        With PensionCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitRealEstateGridControl()

        If grpRealEstate.Controls.Contains(RealEstateCtrl_) Then
            grpRealEstate.Controls.Remove(RealEstateCtrl_)
        End If

        RealEstateCtrl_ = New ucAssetDebt(AssetGroup.RealEstate)
        grpRealEstate.Controls.Add(RealEstateCtrl_)
        With RealEstateCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitBusinessPartnerGridControl()

        If grpBusinessPartner.Controls.Contains(BusinessPartnerCtrl_) Then
            grpBusinessPartner.Controls.Remove(BusinessPartnerCtrl_)
        End If

        BusinessPartnerCtrl_ = New ucAssetDebt(AssetGroup.BusinessPartner)
        grpBusinessPartner.Controls.Add(BusinessPartnerCtrl_)
        With BusinessPartnerCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitVehicleGridControl()

        If grpVehicles.Controls.Contains(VehicleCtrl_) Then
            grpVehicles.Controls.Remove(VehicleCtrl_)
        End If

        VehicleCtrl_ = New ucAssetDebt(AssetGroup.Vehicle)
        grpVehicles.Controls.Add(VehicleCtrl_)
        With VehicleCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Builds the grid for the personal property group.
    ''' </summary>
    Private Sub InitTPPGridControl()

        If grpPersonalProperty.Controls.Contains(PersonalPropCtrl_) Then
            grpPersonalProperty.Controls.Remove(PersonalPropCtrl_)
        End If

        PersonalPropCtrl_ = New ucAssetDebt(AssetGroup.PersonalProp)
        grpPersonalProperty.Controls.Add(PersonalPropCtrl_)
        With PersonalPropCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitUnSpecifiedAssetsGridControl()

        If grpUnSpecifiedAssets.Controls.Contains(UnSpecifiedAssetsCtrl_) Then
            grpUnSpecifiedAssets.Controls.Remove(UnSpecifiedAssetsCtrl_)
        End If

        UnSpecifiedAssetsCtrl_ = New ucAssetDebt(AssetGroup.UnSpecifiedAssets)
        grpUnSpecifiedAssets.Controls.Add(UnSpecifiedAssetsCtrl_)
        With UnSpecifiedAssetsCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub MapTotalControls()
        'Total
        With uneTotalNonExemptAssets
            ' Clearing first lets RefreshControl run again, because WinForms rejects a second
            ' binding on the same "Value" property.
            .DataBindings.Clear()
            ' The property names are strings resolved by reflection when the binding is added, so
            ' a wrong name fails at this point.
            .DataBindings.Add("Value", AssetDebtBO_.Assets, "TotalCurrentValue")
        End With
        With uneTotalExemptAssets
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDebtBO_.Assets, "TotalAssetExemptValue")
        End With

        With txtAssetsNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", AssetDebtBO_, "AssetsNotes")
        End With

    End Sub

    ''' <summary>
    ''' One handler serves all nine grids.
    ''' </summary>
    Private Sub AllCtrl__AfterCellUpdate() Handles UnSpecifiedAssetsCtrl_.AfterCellUpdate, VehicleCtrl_.AfterCellUpdate, StockBondCtrl_.AfterCellUpdate, RealEstateCtrl_.AfterCellUpdate, PersonalPropCtrl_.AfterCellUpdate, PensionCtrl_.AfterCellUpdate, LifeInsuranceCtrl_.AfterCellUpdate, BusinessPartnerCtrl_.AfterCellUpdate, BankCDCtrl_.AfterCellUpdate
        RaiseEvent OnAssetsChanged()
    End Sub

#End Region

#Region "End Notes"

    ''' <summary>
    ''' Depends on CaseManager_, so it is only called from RefreshControl.
    ''' </summary>
    Private Sub SetImages()
        RefreshButtonImage(E_TotalAssets_EN)
        RefreshButtonImage(E_TotalToDistribute_EN)
    End Sub

    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles E_TotalAssets_EN.Click, E_TotalToDistribute_EN.Click
        Dim btn As Button = CType(sender, Button)
        AddEditEndNote(btn.Name.ToString(), btn)
    End Sub

    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Dim frm As frmEndNote = Nothing
        Try
            ' Turns the button name into the end-note key, so E_TotalAssets_EN becomes
            ' E.TotalAssets.EN.
            Dim UID As String = Name.Replace("_", ".")
            frm = New frmEndNote
            frm.init(UID)
            ' The image is refreshed only on OK; a cancelled dialog leaves the button unchanged.
            If frm.ShowDialog() = DialogResult.OK Then
                RefreshButtonImage(btn)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' ShowDialog does not dispose the form, so it is disposed here on every path.
            If frm IsNot Nothing Then frm.Dispose()
            frm = Nothing

        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim UID As String = btn.Name.Replace("_", ".")
        ' The note is trimmed, so a note of only whitespace counts as empty and the button shows
        ' the New image.
        If CaseManager_.EndNotes.GetNote(UID).Trim.Length > 0 Then
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

End Class
