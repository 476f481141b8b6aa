' A user control that edits a release track's order information: confirmation number, buyers,
' sellers, property address and seller forwarding address. The constructor fills both state combos
' first, then RefreshControl stores the track, caches its OrderInfo and rebinds every field
' through MapScreenControls. The bindings write edits into the business objects as properties
' change, and SaveToCache commits pending edits through the binding context. The order-type radio
' buttons write OrderType back and show or hide the seller groups, and the More buttons open a
' modal dialog over the extra buyer or seller lists.
Option Strict On
Option Explicit On

Imports ElbeZa.HUD.BO
Public Class ucOrderInfo
    Implements ElbeZa.HUD.IRTrackControl

    Private ReleaseTrackBO_ As BO.ReleaseTrack
    ''' <summary>
    ''' Cached from ReleaseTrackBO_.OrderInfo in RefreshControl and read by every handler, so the
    ''' constructor sets it before any click or CheckedChanged handler can run.
    ''' </summary>
    Private OrderBO_ As ReleaseOrderInfo

    Public Sub New(ByVal ReleaseTrackBO As BO.ReleaseTrack)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        SetControlProperties()
        ' The combos need their data sources before MapScreenControls binds SelectedValue, so a
        ' stored State can be matched to a list item.
        LoadStateCombos()
        RefreshControl(ReleaseTrackBO)
    End Sub

    ''' <summary>
    ''' Can be called again with a different track; each control's DataBindings is cleared before
    ''' its binding is added, because Windows Forms rejects a second binding to the same control
    ''' property.
    ''' </summary>
    Public Sub RefreshControl(ByVal RTractBO As BO.ReleaseTrack) Implements ElbeZa.HUD.IRTrackControl.RefreshControl
        ReleaseTrackBO_ = RTractBO
        OrderBO_ = ReleaseTrackBO_.OrderInfo
        MapScreenControls()

    End Sub

    Private Sub SetControlProperties()
        'Place holder
    End Sub

    Private Sub LoadStateCombos()
        'Property Address 
        With cboPropState
            ' The two lists are requested with different flags, so the property and seller combos
            ' may offer different entries.
            .DataSource = Common.Get1099sStateList(False)
            ' Display and value both use StateID, so the value written to an address's State is
            ' the same text shown in the combo.
            .DisplayMember = "StateID"
            .ValueMember = "StateID"
        End With

        'Seller Forwarding Address 
        With cboSellerState
            .DataSource = Common.Get1099sStateList(True)
            .DisplayMember = "StateID"
            .ValueMember = "StateID"
        End With

    End Sub

    Private Sub SetSellerControls()
        ' Only Purchase shows the seller groups; Refinance or any other order type hides them.
        Dim SellerVisible As Boolean = (OrderBO_.OrderType = Constants.RTOrderType.Purchase)

        grpSeller.Visible = SellerVisible
        grpSellerAddress.Visible = SellerVisible

    End Sub

    Private Sub MapScreenControls()
        ' A submitted release track leaves the whole control and its children disabled, so it can
        ' be viewed but not edited.
        Me.Enabled = Not ReleaseTrackBO_.IsReleaseTrackSubmitted

        SetSellerControls()

        ' Setting Checked raises CheckedChanged, which writes the same OrderType back and calls
        ' SetSellerControls again. Other order types leave both radio buttons unchanged.
        Select Case OrderBO_.OrderType
            Case Constants.RTOrderType.Purchase
                optPurchase.Checked = True
            Case Constants.RTOrderType.Refinance
                optRef.Checked = True
        End Select

        With txtConfirmationNum
            .DataBindings.Clear()
            ' Formatting is off and updates fire on property change, so each edit is pushed to the
            ' object immediately, not only on validation.
            .DataBindings.Add("Text", OrderBO_, "ConfirmationID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '________________________________
        'Buyer(s)
        With txtFName_B1
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Buyer1, "FirstName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtLName_B1
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Buyer1, "LastName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtFName_B2
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Buyer2, "FirstName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtLName_B2
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Buyer2, "LastName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        '________________________________
        'Seller(s)
        With txtFName_S1
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Seller1, "FirstName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtLName_S1
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Seller1, "LastName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFName_S2
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Seller2, "FirstName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtLName_S2
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.Seller2, "LastName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        '________________________________
        'PropAddress

        With txtPropStreet
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.PropertyAddress, "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropCounty
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.PropertyAddress, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.PropertyAddress, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboPropState
            .DataBindings.Clear()
            ' When nothing is selected SelectedValue is Nothing, and DataSourceNullValue makes the
            ' binding store an empty string in State instead.
            .DataBindings.Add(New Binding("SelectedValue", OrderBO_.PropertyAddress, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With mskPropZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.PropertyAddress, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '________________________________
        'SellerFwAddress
        With txtSellerAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.SellerForwardAddress, "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSellerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.SellerForwardAddress, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboSellerState
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("SelectedValue", OrderBO_.SellerForwardAddress, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With mskSellerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", OrderBO_.SellerForwardAddress, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


    End Sub

    Public Sub SaveToCache() Implements ElbeZa.HUD.IRTrackControl.SaveToCache
        ' EndCurrentEdit pushes any value still pending in a bound control into the object for
        ' each of these two data sources before the track is cached.
        BindingContext(OrderBO_).EndCurrentEdit()
        BindingContext(OrderBO_.PropertyAddress).EndCurrentEdit()
    End Sub

    Private Sub btnBorrMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrMore.Click
        Try
            ' The order's MoreBorrowers list is handed to the dialog, and Using disposes the form
            ' once the modal dialog closes.
            Using MoreBorr As New frmRTMoreBuySellLines(OrderBO_.MoreBorrowers)
                MoreBorr.ShowDialog()
            End Using

        Catch ex As Exception
            ' Errors from opening the dialog are shown to the user rather than raised out of the
            ' click handler.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub btnSellerMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSellerMore.Click
        Try
            Using MoreBorr As New frmRTMoreBuySellLines(OrderBO_.MoreSellers)
                MoreBorr.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub optPurchase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPurchase.CheckedChanged
        Try
            ' CheckedChanged fires on both the button being cleared and the one being set; this
            ' test lets only the newly selected button write OrderType.
            If optPurchase.Checked Then
                OrderBO_.OrderType = Constants.RTOrderType.Purchase
                SetSellerControls()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub optRef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRef.CheckedChanged
        Try
            If optRef.Checked Then
                ' Switching to Refinance hides the seller groups, but their bound data on OrderBO_
                ' is left unchanged.
                OrderBO_.OrderType = Constants.RTOrderType.Refinance
                SetSellerControls()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub
End Class
