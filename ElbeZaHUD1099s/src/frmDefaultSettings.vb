' Lets the user edit the filer details of a 1099s business object through two-way data bindings,
' and can also copy those details into a default-settings object and save them. The constructor
' takes the object and a flag. When the flag is set, the save-as-default box is forced on and
' locked. Load resolves the data provider, fills both combo lists, and then binds the controls.
' Close requests from the user are cancelled unless they come from the OK handler, which also
' raises CallerNeedRefresh for the caller to read afterwards.
Option Explicit On
Option Strict On

Imports ElbeZa.HUD.Data

Public Class frmDefaultSettings

#Region "Private data members"
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    ''' <summary>
    ''' Set to True only while btnOk_Click calls Close, and reset in its Finally block, so
    ''' FormClosing can tell OK's close apart from the user's own close.
    ''' </summary>
    Private mbOkToClose As Boolean = False
    Private _1099sBO_ As BO._1099s
    Private FilerBO_ As BO.Filer
    ''' <summary>
    ''' Once set by SaveChanges it is never cleared for the life of the form.
    ''' </summary>
    Private mbCallerNeedRefresh As Boolean = False
#End Region


    Public Sub New(ByVal SaveOnly As Boolean, _
    ByVal _1099sBO As BO._1099s)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With chkSaveAsDefault
            ' With SaveOnly True, defaults are saved on every OK, and disabling the box stops the
            ' user from opting out.
            .Checked = SaveOnly
            .Enabled = Not SaveOnly
        End With

        SetControlProperties()

        _1099sBO_ = _1099sBO
        ' Bindings write edits straight into the object FilerBO returned, so changes take effect
        ' while the user types, not only on OK.
        FilerBO_ = _1099sBO_.FilerBO

    End Sub


    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return Me.mbCallerNeedRefresh
        End Get
    End Property

    Private Sub frmDefaultSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is cancelled; any other CloseReason, such as an owner form closing,
        ' still lets the form close.
        If Not Me.mbOkToClose AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDefaultSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Me.moDataProvider_ Is Nothing Then
                Me.moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), ElbeZa.HUD.Data.IDataProvider)
            End If
            ' The combos must have their data sources before MapScreenControls sets SelectedValue,
            ' or the value would find no matching item.
            LoadStateCombo()
            LoadTaxIDTypeCombo()
            MapScreenControls()
        Catch ex As Exception
            ' The form stays open after the message, and any steps after the failing one are
            ' skipped.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        
    End Sub

#Region " Private Methods "
    ''' <summary>
    ''' Masked boxes get no MaxLength here, because their masks limit the length instead.
    ''' </summary>
    Private Sub SetControlProperties()

        With txtName1
            .MaxLength = Constants.NAME_MAX_LEN
        End With

        With txtName2
            .MaxLength = Constants.NAME_MAX_LEN
        End With

        With txtFilerAddress
            .MaxLength = Constants.STREET_MAX_LEN
        End With

        With txtFilerCity
            .MaxLength = Constants.CITY_MAX_LEN
        End With

        With txtContactName
            .MaxLength = Constants.CONTACT_NAME_MAX_LEN
        End With

        With txtTitle
            .MaxLength = Constants.TITLE_MAX_LEN
        End With

        With txtEmail
            .MaxLength = Constants.EMAIL_MAX_LEN
        End With
    End Sub

    Private Sub MapScreenControls()

        With txtName1
            ' Clearing first lets this run again without adding a second Text binding, which
            ' WinForms rejects with an exception.
            .DataBindings.Clear()
            ' OnPropertyChanged pushes each keystroke into the object instead of waiting for
            ' validation.
            .DataBindings.Add("Text", Me.FilerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFilerAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_.Address, "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFilerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboFilerState
            .DataBindings.Clear()
            ' When the combo has no selection, State receives DataSourceNullValue rather than
            ' Nothing.
            .DataBindings.Add(New Binding("SelectedValue", Me.FilerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With mskFilerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskFedID
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "FedID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtContactName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "ContactName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "Title", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FilerBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' FedIDType is not bound. It is set once here and written back by hand in
        ' cboFedIDType_SelectionChangeCommitted.
        cboFedIDType.SelectedValue = Me.FilerBO_.FedIDType
        SetFedIDMask()

    End Sub

    Private Sub LoadStateCombo()
        With Me.cboFilerState
            .DataSource = Common.Get1099sStateList(False)
            .DisplayMember = "StateID"
            ' StateID serves as both display and value, so the bound State holds exactly the code
            ' the user sees.
            .ValueMember = "StateID"
        End With
    End Sub

    Private Sub LoadTaxIDTypeCombo()
        With cboFedIDType
            .DataSource = moDataProvider_.GetTaxIDTypeList()
            .DisplayMember = "Description"
            .ValueMember = "ID"
        End With
    End Sub

    Private Sub SaveToDefaultSettings()

        ' Copies the filer field by field into a new settings object, so any property added to the
        ' filer must also be added here to be saved.
        Dim Default1099Settings As New BO.Default1099Settings

        With Default1099Settings
            .Name1 = Me.FilerBO_.Name1
            .Name2 = Me.FilerBO_.Name2
            .Address.StreetAddress = Me.FilerBO_.Address.StreetAddress
            .Address.City = Me.FilerBO_.Address.City
            .Address.State = Me.FilerBO_.Address.State
            .Address.Zip = Me.FilerBO_.Address.Zip

            .FedID = Me.FilerBO_.FedID
            .FedIDType = Me.FilerBO_.FedIDType
            .ContactName = Me.FilerBO_.ContactName
            .Title = Me.FilerBO_.Title
            .Phone = Me.FilerBO_.Phone
            .Fax = Me.FilerBO_.Fax
            .Email = Me.FilerBO_.Email
        End With

        Default1099Settings.SaveSettings()
    End Sub
#End Region

    Private Sub SaveChanges()
        ' The flag is set before saving, so even if the save throws, the caller still refreshes
        ' the filer that the bindings already changed.
        mbCallerNeedRefresh = True
        If chkSaveAsDefault.Checked Then
            SaveToDefaultSettings()
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            SaveChanges()
            Me.mbOkToClose = True
            ' If SaveChanges throws, Close is skipped and the form stays open showing the error.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.mbOkToClose = False
        End Try
    End Sub

    Private Sub cboFedIDType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFedIDType.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only for user picks, not for the SelectedValue assignment
        ' in MapScreenControls, so this runs only for real user changes.
        Me.FilerBO_.FedIDType = CInt(Me.cboFedIDType.SelectedValue)
        SetFedIDMask()
    End Sub

    Private Sub SetFedIDMask()
        ' Types other than SSN and EIN keep this plain nine-digit mask; SSN groups the same nine
        ' digits as 3-2-4 and EIN as 2-7.
        Dim sInputMask As String = "999999999"

        Select Case CType(Me.FilerBO_.FedIDType, Constants.TaxIdType)
            Case Constants.TaxIdType.SSN
                sInputMask = "999-99-9999"

            Case Constants.TaxIdType.EIN
                sInputMask = "99-9999999"
        End Select

        mskFedID.InputMask = sInputMask
    End Sub

End Class
