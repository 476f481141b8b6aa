Imports ElbeZa.HUD.BO

Public Class ucSeller
    Implements I1099sControl
    Private SellerBO_ As BO.Seller
    Private WithEvents AmtBinding As Binding

    Private WithEvents GrossPctBinding As Binding


    Sub New(ByVal SellerBO As BO.Seller)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetControlProperties()
        ' Must be set before RefreshControl below, because MapScreenControls reads SellerBO_ and
        ' its Address.
        SellerBO_ = SellerBO
        
        ' Both combos get their DataSource before MapScreenControls binds SelectedValue, so the
        ' bound value has a list to match against.
        LoadStateCombo()
        LoadSubmitCombo()

        ' The argument is ignored. The bindings come only from SellerBO_.
        RefreshControl(Nothing)


    End Sub


    Public Sub RefreshControl(ByVal _1099sBO As BO._1099s) Implements I1099sControl.RefreshControl
        MapScreenControls()
    End Sub

    Private Sub SetControlProperties()
        'disable confirmation num
        txtConfirmationNum.TabStop = False
        txtName1.MaxLength = Constants.NAME_MAX_LEN
        txtName2.MaxLength = Constants.NAME_MAX_LEN
        txtSellerAddress.MaxLength = Constants.STREET_MAX_LEN
        txtSellerCity.MaxLength = Constants.CITY_MAX_LEN
        ' 11 leaves room for nine digits and two hyphens, e.g. 123-45-6789.
        txtTaxID.MaxLength = Constants.TAXID_MAX_LEN
        txtAccountNum.MaxLength = Constants.ACCT_NUM_MAX_LEN


    End Sub

    Private Sub LoadStateCombo()
        With cboSellerState
            .DataSource = Common.Get1099sStateList(True)
            .DisplayMember = "StateID"
            .ValueMember = "StateID"
        End With
    End Sub
    Private Sub LoadSubmitCombo()
        With cboSubmitType
            .DataSource = Main.GetSubmitTypeList()
            .DisplayMember = "Description"
            .ValueMember = "ID"
        End With

        
    End Sub

    Private Sub MapScreenControls()

        'If confirmationid is not blank, disable user control
        If SellerBO_.ConfirmationID.Trim.Length > 0 Then
            ' Only disables the control. Nothing in this class enables it again. ConfirmationID
            ' must not be Nothing, or Trim throws.
            Me.Enabled = False
        End If

        '------Confirmation#
        With txtConfirmationNum
            ' Each binding is cleared before it is added, so repeated refreshes don't bind the
            ' same property twice, which would throw.
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_, "ConfirmationID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '------Submit Type
        With cboSubmitType

            .DataBindings.Clear()
            ' SelectedValue matches against ValueMember "ID" set in LoadSubmitCombo.
            .DataBindings.Add("SelectedValue", SellerBO_, "_1099sSubmitionType", False, DataSourceUpdateMode.OnPropertyChanged)


        End With

        '------Seller Name 1
        With txtName1
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        '------ Seller Name 2
        With txtName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '------Foreign Address
        With chkForeignAddress
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SellerBO_, "ForeignAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '------Address Street
        With txtSellerAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_.Address, "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '------Address City
        With txtSellerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '------Address State
        With cboSellerState
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("SelectedValue", SellerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With
        '------Address Zip code
        With mskSellerZip
            .DataBindings.Clear()


            .DataBindings.Add("Text", SellerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '------Seller's Tax ID #
        With txtTaxID
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_, "TaxID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '-----Gross Allocation Amt
        With mskGrossAllocation
            .DataBindings.Clear()

            ' Kept in a WithEvents field so AmtBinding_Format can handle its Format event.
            AmtBinding = New Binding("Text", SellerBO_, "GrossAllocation", False, DataSourceUpdateMode.OnPropertyChanged)

            .DataBindings.Add(AmtBinding)

        End With
        '---Gross Allocation Pct
        With mskGrossPct
            .DataBindings.Clear()
            GrossPctBinding = New Binding("Text", SellerBO_, "GrossAllocationPct", False, DataSourceUpdateMode.OnPropertyChanged)

             
            .DataBindings.Add(GrossPctBinding)

        End With

        '------Exchange of Property/Services
        With chkExchangeProp
            .DataBindings.Clear()
            .DataBindings.Add("Checked", SellerBO_, "PropertyExchange", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '------AccountNumber
        With txtAccountNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", SellerBO_, "AccountNumber", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub AmtBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles AmtBinding.Format
        ' Gives the masked edit two decimals, e.g. 1234.5 becomes "1234.50".
        e.Value = Format(e.Value, "0.00")
    End Sub

    Private Sub GrossPctBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles GrossPctBinding.Format
 
        e.Value = Format(e.Value, "0.00")
    End Sub

    '12.27.06
    'tax identification # must be all numbers

    'if any non-number is pressed then listen for it
    Dim nonNumberEntered As Boolean = False

    ''' <summary>
    ''' KeyDown sets the flag and KeyPress consumes the character. Digits, Back, Subtract and
    ''' OemMinus are let through, so hyphens can be typed.
    ''' </summary>
    Private Sub txtTaxID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxID.KeyDown

        'initialize
        nonNumberEntered = False

        'numbers are from 48-57 (keyboard) and 96-105 (num pad)
        If ((e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso _
            (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9)) Then

            'deal with value pressed other than numbers and backspace

            'if ( not number ) and  ( not back ) and ( not minus (in keyboard or num-keyboard) ) the flag we got one

            If ((Not e.KeyCode = Keys.Back) AndAlso (Not e.KeyCode = Keys.Subtract) AndAlso (Not e.KeyCode = Keys.OemMinus)) Then

                nonNumberEntered = True

            End If

        End If
    End Sub

    'and if it the flag is set then don't let that key press event proceed
    Private Sub txtTaxID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTaxID.KeyPress

        'don't let char pass if a non-number was encountered in KeyDown
        If (nonNumberEntered = True) Then
            ' Stop the character from being entered into the control.             
            e.Handled = True

        End If

    End Sub

    Friend Sub SaveToCache()

        ' Ends any pending edit on the seller record. The address fields are bound to
        ' SellerBO_.Address, which has its own binding manager, so it is ended separately on the
        ' next line.
        Me.BindingContext(SellerBO_).EndCurrentEdit()

        Me.BindingContext(SellerBO_.Address).EndCurrentEdit()
    End Sub

    ''' <summary>
    ''' Routes the interface call to the Friend SaveToCache.
    ''' </summary>
    Private Sub I1099sControl_SaveToCache() Implements I1099sControl.SaveToCache
        Me.SaveToCache()
    End Sub
End Class
