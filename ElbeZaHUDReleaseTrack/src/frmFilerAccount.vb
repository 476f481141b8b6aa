' Collects a filer's company, contact, address and federal tax ID on a Windows form, binds each
' field to a ReleaseFiler object, and creates an account from it using the two password boxes. On
' load it gets a data provider plugin if none is set, fills the state and tax ID type combos, then
' binds the controls. Submitting, or answering Yes when closing, runs CreateFillerAccount. That
' call sets the refresh flag the caller reads and can save the values as default settings. Closing
' without submitting prompts only when the object has edits and the terms box is checked.
Option Explicit On
Option Strict On

Imports ElbeZa.HUD.BO.ReleaseFiler
Imports ElbeZa.HUD.BO
Imports System.IO


Public Class frmFilerAccount
    ''' <summary>
    ''' Fetched in Load only while still Nothing, and used here only to list tax ID types.
    ''' </summary>
    Dim moDataProvider_ As Data.IDataProvider
    ''' <summary>
    ''' Created in the constructor, but bound to the controls only later, in MapScreenControls
    ''' during Load.
    ''' </summary>
    Dim FilerBO_ As ReleaseFiler
    ''' <summary>
    ''' Becomes True only after CreateFillerAccount returns without throwing in Submit, so
    ''' FormClosing then skips the create prompt.
    ''' </summary>
    Dim mbOkToClose_ As Boolean = False
    ''' <summary>
    ''' Set before CreateAccount runs, so it stays True even when that call returns a message or
    ''' throws.
    ''' </summary>
    Private mbCallerNeedRefresh As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        SetControlProperties()
        FilerBO_ = New ReleaseFiler(True)
        ' Submit starts disabled; only ticking the terms box enables it.
        Me.chkSaveAsDefault.Checked = True
        Me.btnSubmit.Enabled = False
    End Sub

    ''' <summary>
    ''' Read by the opening code after the form closes, to learn whether account creation was
    ''' attempted.
    ''' </summary>
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get

    End Property

#Region " Form Events "
    ''' <summary>
    ''' Any exception from the prompt or from account creation cancels the close, so the typed data
    ''' stays on screen.
    ''' </summary>
    Private Sub frmFilerAccount_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If Not mbOkToClose_ Then
                AskForSaveCurrentChanges()
            End If
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
        
    End Sub

    Private Sub frmFilerAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)
            End If
            ' Both combos need their data sources before MapScreenControls sets SelectedValue on
            ' them, or the values would match no item.
            LoadStateCombo()
            LoadTaxIDTypeCombo()

            MapScreenControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Phone and the masked zip and FedID boxes get no length cap here.
    ''' </summary>
    Private Sub SetControlProperties()
        txtCompany.MaxLength = Constants.NAME_MAX_LEN
        txtContactName.MaxLength = Constants.CONTACT_NAME_MAX_LEN
        txtEmail.MaxLength = Constants.EMAIL_MAX_LEN
        txtFilerAddress.MaxLength = Constants.STREET_MAX_LEN
        txtFilerCity.MaxLength = Constants.CITY_MAX_LEN
    End Sub

    ''' <summary>
    ''' Clearing before each Add keeps a repeat call from adding a second binding to the same
    ''' property. OnPropertyChanged pushes every keystroke into the object, so IsDirty is current
    ''' when the form closes.
    ''' </summary>
    Private Sub MapScreenControls()
        With txtCompany
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Company", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtContactName
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "ContactName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFilerAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "StreetAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFilerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboFilerState
            .DataBindings.Clear()
            ' With no state selected, State receives an empty string rather than Nothing.
            .DataBindings.Add(New Binding("SelectedValue", FilerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With mskFilerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With mskFedID
            .DataBindings.Clear()
            .DataBindings.Add("Text", FilerBO_, "FedID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' FedIDType is set directly, not bound; user changes are copied back in
        ' SelectionChangeCommitted, which does not fire for this assignment.
        cboFedIDType.SelectedValue = FilerBO_.FedIDType

        SetFedIDMask()
    End Sub

    Private Sub LoadStateCombo()
        With cboFilerState
            .DataSource = Common.Get1099sStateList(False)
            ' Display and value are the same StateID, so the code shown is also the code stored in
            ' State.
            .DisplayMember = "StateID"
            .ValueMember = "StateID"
        End With
    End Sub

    Private Sub LoadTaxIDTypeCombo()
        With cboFedIDType
            .DataSource = moDataProvider_.GetTaxIDTypeList
            .DisplayMember = "Description"
            .ValueMember = "ID"
        End With
    End Sub

    Private Sub AskForSaveCurrentChanges()
        ' The prompt defaults to No, and the create prompt never appears unless the terms box is
        ' checked.
        If FilerBO_.IsDirty And chkAgreeTerms.Checked Then
            Dim ldlgResponse As DialogResult = MessageBox.Show("Do you want to create account before closing?", "Create Account", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ldlgResponse = System.Windows.Forms.DialogResult.Yes Then
                CreateFillerAccount()
            End If
        End If
    End Sub

    Private Sub CreateFillerAccount()
        mbCallerNeedRefresh = True
        Dim lsReturnValue As String = FilerBO_.CreateAccount(Me.txtNewPwd.Text, Me.txtReNewPwd.Text)
        ' A nonblank return is only shown; it does not stop the default-settings save or the close
        ' that Submit performs afterwards.
        If lsReturnValue.Trim.Length > 0 Then
            MessageBox.Show(lsReturnValue)
        End If

        If chkSaveAsDefault.Checked Then
            SaveToDefaultSettings()
        End If
    End Sub

    Private Sub SaveToDefaultSettings()
        ' Copies every entered field, including the tax ID type, into a new settings object and
        ' saves it.
        Dim loSettings As New DefaultRTSettings
        With loSettings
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
        loSettings.SaveSettings()
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Try
            ' If creation throws, the flag stays False and the form stays open, so a later close
            ' prompts again.
            CreateFillerAccount()
            mbOkToClose_ = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closing still goes through FormClosing, so Cancel can still offer to create the
            ' account.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
    Private Sub cboFedIDType_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFedIDType.SelectionChangeCommitted
        ' The ID value from the data provider is converted with CInt; resetting the mask switches
        ' the digit grouping at once.
        FilerBO_.FedIDType = CInt(cboFedIDType.SelectedValue)
        SetFedIDMask()
    End Sub

    ''' <summary>
    ''' The mask follows the tax ID type. For example, 123456789 shows as 123-45-6789 for SSN and
    ''' 12-3456789 for FEIN. Other types get nine bare digits. The bound FedID holds the digits only.
    ''' </summary>
    Private Sub SetFedIDMask()
        Dim lMask As String = "999999999"
        ' Any value that is neither SSN nor EIN keeps the nine-digit default mask.
        Dim loTaxIdType As Constants.TaxIdType = CType(FilerBO_.FedIDType, Constants.TaxIdType)
        Select Case loTaxIdType
            Case Constants.TaxIdType.SSN
                lMask = "999-99-9999"
            Case Constants.TaxIdType.EIN
                lMask = "99-9999999"
        End Select
        mskFedID.InputMask = lMask
    End Sub

    Private Sub lnkTerms_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTerms.LinkClicked
        Try
            ' The agreement PDF is looked up under the Help folder beside the executable.
            Dim lsFileLocation As String = Application.StartupPath + "\Help\Client Service Agreement.pdf"
            If File.Exists(lsFileLocation) Then
                System.Diagnostics.Process.Start(lsFileLocation)
            Else
                ' Thrown only so the catch below can show the missing path to the user.
                Throw New Exception(lsFileLocation & " file not found.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub chkAgreeTerms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAgreeTerms.CheckedChanged
        Try
            ' This is the only place that enables Submit, so unticking the box disables it again.
            Me.btnSubmit.Enabled = chkAgreeTerms.Checked
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
End Class
