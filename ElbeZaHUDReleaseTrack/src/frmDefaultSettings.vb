' Edits the filer contact, address and federal tax ID of a release track's filer object through
' two-way data bindings, so typed values go into that object as each property changes. The
' constructor takes the filer from the given release track and sets the save-as-default checkbox.
' Load then gets the data provider, fills the state and tax ID type combos, and binds the
' controls. OK flags the caller to refresh and, only when the checkbox is checked, copies the
' filer values into a new default settings object and saves it. Closing by the user is blocked
' unless it comes from OK.
Option Explicit On
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data

Public Class frmDefaultSettings
    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' True only while OK calls Close, so that FormClosing lets that close through; btnOk_Click's
    ''' Finally clears it again.
    ''' </summary>
    Private mbOkToClose As Boolean = False
    Private ReleaseTrackBO_ As BO.ReleaseTrack
    Private FilerBO_ As BO.ReleaseFiler
    ''' <summary>
    ''' SaveChanges sets this whether or not the defaults are saved.
    ''' </summary>
    Private mbCallerNeedRefresh As Boolean = False

#Region " Properties "
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get
    End Property
#End Region

    ''' <summary>
    ''' When SaveOnly is true, the checkbox is checked and locked, so OK always saves defaults.
    ''' ReleaseTrackBO must not be Nothing, because its FilerBO is read right away.
    ''' </summary>
    Public Sub New(ByVal SaveOnly As Boolean, ByVal ReleaseTrackBO As BO.ReleaseTrack)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        With chkSaveAsDefault
            .Checked = SaveOnly
            .Enabled = Not SaveOnly
        End With

        'Initialize other Properties 
        SetControlProperties()

        ReleaseTrackBO_ = ReleaseTrackBO
        FilerBO_ = ReleaseTrackBO_.FilerBO
    End Sub

    Private Sub frmDefaultSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close() called from code also reports UserClosing, so this flag is what tells OK apart
        ' from the title bar button. Other close reasons, such as shutdown, pass through.
        If Not mbOkToClose AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDefaultSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The provider is fetched only once per form instance.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
            End If

            ' The combos are filled before MapScreenControls, so the SelectedValue binding and
            ' assignment have items to match.
            LoadStateCombo()
            LoadTaxIDTypeCombo()

            'Set Controls
            MapScreenControls()
        Catch ex As Exception
            ' On failure the message is shown and the form stays open, possibly only partly bound.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub SetControlProperties()
        txtCompany.MaxLength = Constants.NAME_MAX_LEN
        txtContactName.MaxLength = Constants.CONTACT_NAME_MAX_LEN
        txtEmail.MaxLength = Constants.EMAIL_MAX_LEN
        txtFilerAddress.MaxLength = Constants.STREET_MAX_LEN
        txtFilerCity.MaxLength = Constants.CITY_MAX_LEN
    End Sub

    Private Sub MapScreenControls()
        ' isBound is never assigned and stays False, so formatting is off for every binding below.
        Dim isBound As Boolean

        With txtCompany
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Company", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtContactName
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "ContactName", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Phone", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Email", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFilerAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "StreetAddress", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtFilerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "City", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboFilerState
            .DataBindings.Clear()
            ' When no state is selected, DataSourceNullValue writes an empty string to
            ' Address.State instead of a null.
            .DataBindings.Add(New Binding("SelectedValue", FilerBO_.Address, "State", isBound, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With
        With mskFilerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "Zip", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskFedID
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "FedID", isBound, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The tax ID type is set once here, not bound. cboFedIDType_SelectionChangeCommitted
        ' pushes the user's picks back to the filer.
        cboFedIDType.SelectedValue = FilerBO_.FedIDType

        SetFedIDMask()

    End Sub

    Private Sub LoadStateCombo()
        With cboFilerState
            .DataSource = Common.Get1099sStateList(False)
            .DisplayMember = "StateID"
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


    ''' <summary>
    ''' Builds a fresh settings object from the current filer values and saves it. Any exception
    ''' goes up to btnOk_Click.
    ''' </summary>
    Private Sub SaveToDefaultSettings()
        Dim DefaultSettingsTempObj As New BO.DefaultRTSettings()
        With DefaultSettingsTempObj
            .Company = FilerBO_.Company
            .ContactName = FilerBO_.ContactName
            .Phone = FilerBO_.Phone
            .Email = FilerBO_.Email

            .Address.StreetAddress = FilerBO_.Address.StreetAddress
            .Address.City = FilerBO_.Address.City
            .Address.State = FilerBO_.Address.State
            .Address.Zip = FilerBO_.Address.Zip

            .FedID = FilerBO_.FedID
            .FedIDType = FilerBO_.FedIDType
        End With
        DefaultSettingsTempObj.SaveSettings()
    End Sub

    Private Sub SaveChanges()
        ' This is set before saving, so it stays True even if the save throws.
        mbCallerNeedRefresh = True

        If chkSaveAsDefault.Checked Then
            SaveToDefaultSettings()
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            SaveChanges()
            mbOkToClose = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs after a successful Close as well. After a failed save, the form stays open
            ' and an ordinary user close is blocked again.
            mbOkToClose = False
        End Try
    End Sub

    Private Sub cboFedIDType_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFedIDType.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only for user picks, so the assignment in
        ' MapScreenControls does not run this handler.
        FilerBO_.FedIDType = CInt(cboFedIDType.SelectedValue)

        SetFedIDMask()
    End Sub

    Private Sub SetFedIDMask()
        Dim FedIdMask As String = "999999999"
        ' For example, SSN gives 999-99-9999 and EIN gives 99-9999999. Any other type keeps nine
        ' plain digits.
        Select Case CType(FilerBO_.FedIDType, Constants.TaxIdType)
            Case Constants.TaxIdType.SSN
                FedIdMask = "999-99-9999"
            Case Constants.TaxIdType.EIN
                FedIdMask = "99-9999999"
        End Select

        mskFedID.InputMask = FedIdMask
    End Sub

End Class
