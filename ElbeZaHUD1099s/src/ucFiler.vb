' A user control that edits a 1099s filer's name, address, tax ID and contact details through
' two-way data bindings to the filer object and its address object. The constructor fills both
' combo lists before the first RefreshControl, so the combos already have their data sources when
' their SelectedValue bindings are added. RefreshControl can be called again later with another
' 1099s object; it rebinds every control and disables the whole control once the 1099 is
' submitted. SaveToCache commits any pending control edits into the filer and address objects.
Imports ElbeZa.HUD.BO
Public Class ucFiler
    Implements I1099sControl

#Region " Member Variables "
    Const MenuEdit As String = "Edit"
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    Private _1099sBO_ As BO._1099s
    Private FilerBO_ As Filer
#End Region

#Region " Constructors "

    Public Sub New(ByVal _1099sBO As BO._1099s)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        InitFilerToolStrip()
        SetControlProperties()
        ' The filer panel starts disabled on its own, separately from the control-wide Enabled
        ' flag that MapScreenControls sets.
        Me.pnlFiler_.Enabled = False
        LoadStateCombo()
        LoadTaxIDTypeCombo()

        ' This runs after both combos are loaded, because binding SelectedValue needs the list to
        ' match the bound value against.
        RefreshControl(_1099sBO)
    End Sub

#End Region

#Region " Event Handlers "
    Private Sub ucFiler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The data provider is fetched lazily from the registrar plugin. LoadTaxIDTypeCombo runs
        ' earlier, in the constructor, so this check normally finds the provider already set.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = DirectCast(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
        End If
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' The caller must pass an object whose FilerBO and its Address are set, because
    ''' MapScreenControls binds to both.
    ''' </summary>
    Public Sub RefreshControl(ByVal _1099sBO As BO._1099s) Implements I1099sControl.RefreshControl
        _1099sBO_ = _1099sBO
        FilerBO_ = _1099sBO_.FilerBO
        MapScreenControls()
    End Sub

    Private Sub InitFilerToolStrip()
        Dim oToolstripItem As ToolStripItem = Me.ToolStripFiler_.Items.Add("Edit Filer Information", ElbeZa.Registrar.Instance.GetImage("imgEditSmall"))
        ' Clicks are matched on this Name rather than on the display text.
        oToolstripItem.Name = MenuEdit

        Me.grpFiler.Controls.Add(Me.ToolStripFiler_)
        ' This places the toolstrip lowest in the group box's z-order.
        Me.ToolStripFiler_.SendToBack()
    End Sub
    Private Sub SetControlProperties()
        Me.txtName1.MaxLength = Constants.NAME_MAX_LEN
        Me.txtName2.MaxLength = Constants.NAME_MAX_LEN
        Me.txtFilerAddress.MaxLength = Constants.STREET_MAX_LEN
        Me.txtFilerCity.MaxLength = Constants.CITY_MAX_LEN
        Me.txtContactName.MaxLength = Constants.CONTACT_NAME_MAX_LEN
        Me.txtTitle.MaxLength = Constants.TITLE_MAX_LEN
        Me.txtEmail.MaxLength = Constants.EMAIL_MAX_LEN
    End Sub

    Private Sub LoadStateCombo()
        With Me.cboFilerState
            ' StateID is used as both the display and the value, so the bound State holds exactly
            ' the code the user sees.
            .DataSource = Common.Get1099sStateList(False)
            .DisplayMember = "StateID"
            .ValueMember = "StateID"
        End With
    End Sub
    Private Sub LoadTaxIDTypeCombo()
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = DirectCast(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
        End If
        With Me.cboFedIDType
            .DataSource = moDataProvider_.GetTaxIDTypeList()
            .DisplayMember = "Description"
            .ValueMember = "ID"
        End With
    End Sub

    Private Sub MapScreenControls()
        If _1099sBO_.Is1099Submitted Then
            Me.Enabled = False
        Else
            Me.Enabled = True
        End If

        With Me.txtName1
            ' Clearing first lets RefreshControl rebind. WinForms rejects a second binding to the
            ' same control property.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each change to the filer as soon as the control's property
            ' changes, not only when the control is validated.
            .DataBindings.Add("Text", FilerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFilerAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFilerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboFilerState
            .DataBindings.Clear()
            ' When no state is selected, State receives an empty string instead of a null value.
            .DataBindings.Add(New Binding("SelectedValue", FilerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With Me.mskFilerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskFedID
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "FedID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboFedIDType
            .DataBindings.Clear()
            ' Changing this selection raises SelectedIndexChanged, which swaps the Fed ID mask to
            ' match the chosen type.
            .DataBindings.Add("SelectedValue", FilerBO_, "FedIDType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtContactName
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "ContactName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Title", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub
    Private Sub ToolStripFiler__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripFiler_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuEdit

        End Select
    End Sub

    Private Sub cboFedIDType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFedIDType.SelectedIndexChanged
        ' The default is nine plain digits, used for any other type or while no typed value is
        ' available. For example, SSN gives 999-99-9999 and EIN gives 99-9999999.
        Dim sMask As String = "999999999"
        ' DataSource is assigned before ValueMember, so SelectedValue can briefly be the whole
        ' DataRowView. This check keeps that row from being compared with the tax ID types.
        If Not TypeOf cboFedIDType.SelectedValue Is DataRowView Then
            Select Case cboFedIDType.SelectedValue
                Case Constants.TaxIdType.SSN
                    sMask = "999-99-9999"
                Case Constants.TaxIdType.EIN
                    sMask = "99-9999999"
            End Select
        End If
        Me.mskFedID.InputMask = sMask
    End Sub
#End Region

#Region " Implements IControl "
    Friend Sub SaveToCache() Implements ElbeZa.HUD.I1099sControl.SaveToCache
        ' Address is bound as a separate data source with its own binding manager, so each one
        ' needs its own EndCurrentEdit to commit its edits.
        Me.BindingContext(FilerBO_).EndCurrentEdit()
        Me.BindingContext(FilerBO_.Address).EndCurrentEdit()
    End Sub
#End Region

End Class
