Imports ElbeZa.HUD.BO
Imports TextExtentController.TextExtentController
Imports ElbeZa.HUD.Data

Public Class SettlementAgent

    ''' <summary>
    ''' Resolved on first Load from the plugin registrar rather than in the constructor, so the
    ''' state-combo load that uses it must stay after that step in SettlementAgent_Load.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private WithEvents DefSettingBO_ As DefaultSettings
    ''' <summary>
    ''' The settlement-agent child object read from the settings object once, at construction;
    ''' WithEvents lets grpSettlementBO__UserNeedRefresh rebind the controls when it raises
    ''' UserNeedRefresh.
    ''' </summary>
    Private WithEvents grpSettlementBO_ As DefaultSettleAgent

    ''' <summary>
    ''' Each controller groups the address line, city and zip boxes of one address block so one
    ''' shared length limit applies across the three.
    ''' </summary>
    Private ctrSettleAgentAddrCityZip As TextExtentController.TextExtentController
    Private ctrSettlementPlaceAddrCityZip As TextExtentController.TextExtentController

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist; the constructor only stores
    ''' references, and all binding waits until Load.
    ''' </summary>
    Sub New(ByVal DefaultSettingBO As DefaultSettings)
        InitializeComponent()
        DefSettingBO_ = DefaultSettingBO
        grpSettlementBO_ = DefaultSettingBO.SettlementAgent
    End Sub

    ''' <summary>
    ''' The order matters: the provider is needed by LoadREDocsStateCombo, and the combo's
    ''' DataSource and ValueMember are set before MapSettlementGrpScreenControls binds its
    ''' SelectedValue, so the stored state ID can match a StateID item.
    ''' </summary>
    Private Sub SettlementAgent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
        End If
        SetTextExtent()

        LoadREDocsStateCombo()
        MapSettlementGrpScreenControls()
    End Sub

    Private Sub SetTextExtent()
        '-- set the max. length for all address controls, 16*3=48
        ctrSettleAgentAddrCityZip = New TextExtentController.TextExtentController( _
            Me.txtSettleAgentAdd1, Me.txtSettleAgentCity, Me.txtSettleAgentZip)
        ctrSettleAgentAddrCityZip.SetMaxLength(16 * 3)

        ctrSettlementPlaceAddrCityZip = New TextExtentController.TextExtentController( _
            Me.txtSettleAdd1, Me.txtSettleCity, Me.txtSettleZip)
        ctrSettlementPlaceAddrCityZip.SetMaxLength(16 * 3)
    End Sub

    ''' <summary>
    ''' Runs on Load and again on every UserNeedRefresh, so each control clears its bindings before
    ''' adding; a second "Text" binding on the same control would otherwise make WinForms throw.
    ''' OnPropertyChanged writes each edit to the business object as it is typed, not only on
    ''' leaving the field.
    ''' </summary>
    Private Sub MapSettlementGrpScreenControls()

        With txtSettleAgentName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSignature
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentTin
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskSettleAgentPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' These four bind to the Address object as it is at this call; if the business object
        ' swaps in a new one, only a refresh rebinds to it.
        With Me.txtSettleAgentAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSettleAgentCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSettleAgentState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSettleAgentZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtLotCap
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "LotCaption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtBlockCap
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "BlockCaption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The settlement place is a separate address object from the agent's own address, with its
        ' own length controller.
        With Me.txtSettleAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtSettleCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtSettleState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtSettleZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Unlike the other fields, this binds to the parent settings object, not the
        ' settlement-agent child.
        With Me.cboDocsDefState
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", DefSettingBO_, "REDocsDefaultState", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub LoadREDocsStateCombo()
        With Me.cboDocsDefState
            .DataSource = moDataProvider_.GetREDocsStateList()
            .DisplayMember = "Description"
            .ValueMember = "StateID"
            ' Clears the first item that setting DataSource selects automatically, so nothing
            ' shows as chosen until the binding supplies a value.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub grpSettlementBO__UserNeedRefresh() Handles grpSettlementBO_.UserNeedRefresh
        MapSettlementGrpScreenControls()
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the Tax ID box until the value passes; an exception thrown
    ''' during the check also cancels after its message is shown.
    ''' </summary>
    Private Sub txtSettleAgentTin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSettleAgentTin.Validating
        Try
            If Not IsValidTIN_SSN(Me.txtSettleAgentTin.Text) Then
                MessageBox.Show("Invalid Settlement Agent Tax ID #.")
                e.Cancel = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub
End Class
