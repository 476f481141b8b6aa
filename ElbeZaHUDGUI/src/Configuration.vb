#Region "imports"

Imports System.IO

Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common

#End Region
''' <summary>
''' Edits a DefaultSettings object through a settings form. The constructor keeps the object. Load
''' fetches a data provider, fills each lookup combo from it, and only then binds each text box and
''' combo to a property of that object, so typing or choosing writes straight back. Browse buttons
''' open folder or file dialogs and put the chosen path into a bound text box, which carries it into
''' the settings the same way. Enter and Leave handlers show a help line for the focused control in
''' txtDescription and clear it afterwards. The form writes no file or database itself; changes live
''' in the object passed in.
''' </summary>
Public Class Configuration

#Region "Variables"

    ''' <summary>
    ''' Source of the lookup lists for the combos; it is fetched in Load only while still Nothing,
    ''' so later loads reuse the same provider.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    ''' <summary>
    ''' Settings object every control is bound to; it is the instance given to the constructor, so
    ''' edits made here reach whoever passed it in.
    ''' </summary>
    Private WithEvents DefSettingBO_ As DefaultSettings
#End Region

    ''' <summary>
    ''' Must be set before the form loads, because MapScreenControls binds to it and the template
    ''' dialogs read DefaultTemplateLocation from it.
    ''' </summary>
    Public Sub New(ByVal DefaultSettingBO As DefaultSettings)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Init variables
        DefSettingBO_ = DefaultSettingBO

    End Sub

    ''' <summary>
    ''' Order matters: each combo gets its DataSource, DisplayMember and ValueMember before
    ''' MapScreenControls binds SelectedValue, so the stored setting can be matched to an item once
    ''' the list exists.
    ''' </summary>
    Private Sub Configuration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception stops the remaining steps; for example, if the check-type list fails, the
        ' later combos stay empty and no control is bound, yet the form still opens after the
        ' message.
        Try
            'Init Data Provider
            If moDataProvider_ Is Nothing Then moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider")

            'Load combos
            Load901ToDateCombo()
            LoadJurisdictionCombo()
            LoadDefaultFileTypeCombo()
            LoadCheckTypeCombo()
            LoadCheckAddInfoCombo()
            LoadTaxProExpenseCombo()
            LoadRefDisclosureCombo()
            LoadAutocalculate1101Combo()
            LoadLedgerAuthSectionCombo()

            'Bind data
            MapScreenControls()

        Catch exc As Exception
            ' Only the exception message is shown; the form stays open with whatever was loaded
            ' before the failure.
            MessageBox.Show(exc.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Private Methods"

    ''' <summary>
    ''' Each block clears the control's bindings before adding one, because adding a second binding
    ''' for the same property throws. Text boxes bind Text and lookups bind SelectedValue.
    ''' OnPropertyChanged pushes every change to the settings object at once, rather than waiting
    ''' for validation.
    ''' </summary>
    Private Sub MapScreenControls()
        'system files
        With txtDBLoc
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "DatabaseLocation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFileLocation
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "DefaultHudFilesFolder", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtTemplateLoc
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "DefaultTemplateLocation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'template files
        With txtHUDTemplate
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "HudTemplate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtREFTemplate
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "RefTemplate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'comboboxes
        With cboDefaultFileType
            ' Bound through Text, not SelectedValue, so DefaultFileType receives the shown
            ' Description of the chosen item rather than its DefaultFileTypeID, and a stored value
            ' selects the item whose text matches.
            .DataBindings.Clear()
            .DataBindings.Add("Text", DefSettingBO_, "DefaultFileType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboPro901ToDate
            .DataBindings.Clear()
            ' Proration901 must hold a Pror901ID from the list loaded in Load901ToDateCombo for an
            ' item to show as selected.
            .DataBindings.Add("SelectedValue", DefSettingBO_, "Proration901", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboJurisdiction
            .DataBindings.Clear()
            ' The binding finds DefaultJuridiction by this exact string at runtime, so a rename on
            ' either side is not caught at compile time and surfaces as an error shown by Load.
            .DataBindings.Add("SelectedValue", DefSettingBO_, "DefaultJuridiction", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCheckType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", DefSettingBO_, "DefaultCheckType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboChkAddInfo
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", DefSettingBO_, "DefaultCheckAdditionInfo", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboTaxProExp
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", DefSettingBO_, "DefaultTaxProExpense", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboRefDisclosureOpt
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", DefSettingBO_, "DefaultRefDisclosureOpt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboAutoCalc1101Opt
            .DataBindings.Clear()
            ' This combo and cboLedgerAuthSection both store a YesNoID from the yes/no list, not
            ' the displayed text.
            .DataBindings.Add("SelectedValue", DefSettingBO_, "AutoCalculate1101", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboLedgerAuthSection
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", DefSettingBO_, "LedgerAuthSection", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub


    ''' <summary>
    ''' Every loader follows one pattern: the DataSource comes from the provider, Description is
    ''' shown, and an ID column is the value that the SelectedValue bindings read and write.
    ''' moDataProvider_ must already be set when any loader runs.
    ''' </summary>
    Private Sub Load901ToDateCombo()
        With cboPro901ToDate
            .DataSource = moDataProvider_.GetProration901List()
            .DisplayMember = "Description"
            .ValueMember = "Pror901ID"
        End With
    End Sub

    Private Sub LoadJurisdictionCombo()
        With cboJurisdiction
            .DataSource = moDataProvider_.GetStateJurisdictionList()
            .DisplayMember = "Description"
            .ValueMember = "Code"
            ' Clears the item that assigning DataSource selects, so the combo starts blank; the
            ' binding added later selects the stored DefaultJuridiction code if it matches a Code
            ' in the list.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub LoadCheckTypeCombo()
        With cboCheckType
            .DataSource = moDataProvider_.GetCheckTypeList()
            .DisplayMember = "Description"
            .ValueMember = "CheckTypeID"
        End With
    End Sub

    Private Sub LoadCheckAddInfoCombo()
        With cboChkAddInfo
            .DataSource = moDataProvider_.GetCheckAddInfoList()
            .DisplayMember = "Description"
            .ValueMember = "CheckAddInfoID"
        End With
    End Sub

    Private Sub LoadDefaultFileTypeCombo()
        With cboDefaultFileType
            .DataSource = moDataProvider_.GetDefaultFileTypeList()
            .DisplayMember = "Description"
            .ValueMember = "DefaultFileTypeID"
        End With
    End Sub

    Private Sub LoadTaxProExpenseCombo()
        With cboTaxProExp
            .DataSource = moDataProvider_.GetTaxProExpList()
            .DisplayMember = "Description"
            .ValueMember = "TaxProExpID"
        End With
    End Sub

    Private Sub LoadRefDisclosureCombo()
        With cboRefDisclosureOpt
            .DataSource = moDataProvider_.GetRefDisclosureList()
            .DisplayMember = "Description"
            .ValueMember = "DisclosureOptID"
        End With
    End Sub

    Private Sub LoadAutocalculate1101Combo()
        With cboAutoCalc1101Opt
            .DataSource = moDataProvider_.GetYesNoList()
            .DisplayMember = "Description"
            .ValueMember = "YesNoID"
        End With
    End Sub

    Private Sub LoadLedgerAuthSectionCombo()
        With cboLedgerAuthSection
            .DataSource = moDataProvider_.GetYesNoList()
            .DisplayMember = "Description"
            .ValueMember = "YesNoID"
        End With
    End Sub


#End Region

#Region "Click Events"

    Private Sub btnDBLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBLoc.Click

        ' Picking a folder writes txtDBLoc.Text, and its OnPropertyChanged binding copies the path
        ' into DatabaseLocation; Cancel leaves both unchanged.
        Dim DlgBrowse As New FolderBrowserDialog
        Dim result As DialogResult

        With DlgBrowse
            .ShowNewFolderButton = True
            result = .ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                txtDBLoc.Text = .SelectedPath
            End If
        End With
        ' Each click builds a new dialog and releases it here once the path has been copied.
        DlgBrowse.Dispose()

    End Sub

    ''' <summary>
    ''' Same flow as btnDBLoc_Click; the chosen folder reaches DefaultHudFilesFolder through the
    ''' txtFileLocation binding.
    ''' </summary>
    Private Sub btnDataFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataFolder.Click

        Dim DlgBrowse As New FolderBrowserDialog
        Dim result As DialogResult

        With DlgBrowse
            .ShowNewFolderButton = True
            result = .ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                txtFileLocation.Text = .SelectedPath
            End If
        End With
        DlgBrowse.Dispose()

    End Sub

    Private Sub btnHUDTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHUDTemplate.Click

        Dim DlgBrowse As New OpenFileDialog
        Dim result As DialogResult

        With DlgBrowse
            ' Starts in the template folder from the settings. A folder just chosen with
            ' btnTemplateLoc is used right away, because its binding has already updated
            ' DefaultTemplateLocation.
            .InitialDirectory = DefSettingBO_.DefaultTemplateLocation

            'default options
            .DefaultExt = "hudt"
            .Filter = "Purchase Template (*.hudt)|*.hudt"
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not change how relative paths resolve elsewhere; CheckFileExists
            ' refuses names of files that are not there.
            .RestoreDirectory = True
            .Title = "Select Purchase Template file"
            .CheckFileExists = True

            result = .ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                ' The full path goes through the Text binding into HudTemplate.
                txtHUDTemplate.Text = .FileName
            End If
        End With
        DlgBrowse.Dispose()

    End Sub

    Private Sub btnREFTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREFTemplate.Click

        Dim DlgBrowse As New OpenFileDialog
        Dim result As DialogResult

        With DlgBrowse
            ' Same flow as btnHUDTemplate_Click, but with the .reft filter, and the chosen path
            ' ends in RefTemplate.
            .InitialDirectory = DefSettingBO_.DefaultTemplateLocation

            'default options
            .DefaultExt = "reft"
            .Filter = "Refinance Template (*.reft)|*.reft"
            .RestoreDirectory = True
            .Title = "Select Refinance Template file"
            .CheckFileExists = True

            result = .ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                txtREFTemplate.Text = .FileName
            End If
        End With
        DlgBrowse.Dispose()

    End Sub


    ''' <summary>
    ''' The chosen folder reaches DefaultTemplateLocation through the binding and becomes the start
    ''' folder of both template dialogs.
    ''' </summary>
    Private Sub btnTemplateLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemplateLoc.Click

        Dim DlgBrowse As New FolderBrowserDialog
        Dim result As DialogResult

        With DlgBrowse
            .ShowNewFolderButton = True
            result = .ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                txtTemplateLoc.Text = .SelectedPath
            End If
        End With
        DlgBrowse.Dispose()

    End Sub


    ''' <summary>
    ''' The Enter and Leave pairs below drive a single help area: Enter writes the focused control's
    ''' hint into txtDescription and Leave empties it. When focus moves straight from one control to
    ''' the next, only the new hint shows, since Leave fires before the next Enter.
    ''' </summary>
    Private Sub txtDBLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDBLoc.Enter
        txtDescription.Text = "Select a directory where Easy HUD common database will be installed." + Microsoft.VisualBasic.vbCrLf + _
                              "For network users, point to shared database for data share."
    End Sub

    Private Sub txtDBLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDBLoc.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub txtFileLocation_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileLocation.Enter
        txtDescription.Text = "Select a directory where you would like Easy HUD files to be stored." + Microsoft.VisualBasic.vbCrLf + _
                              "For network users, point to shared directory for data share."
    End Sub

    Private Sub txtFileLocation_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFileLocation.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub cboJurisdiction_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJurisdiction.Enter
        txtDescription.Text = "Select a default jurisdiction for state charges. " + Microsoft.VisualBasic.vbCrLf + _
                              "Jurisdiction can be changed in individual purchase files as well."
    End Sub

    Private Sub cboJurisdiction_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJurisdiction.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub cboPro901ToDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPro901ToDate.Enter
        txtDescription.Text = "Select appropriate 901 field proration date method"
    End Sub

    Private Sub cboPro901ToDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPro901ToDate.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub txtTemplateLoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemplateLoc.Enter
        txtDescription.Text = "Select a directory where you would like templates to be stored." + Microsoft.VisualBasic.vbCrLf + _
                              "For network users, point to shared directory for data share."
    End Sub

    Private Sub txtTemplateLoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTemplateLoc.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub txtHUDTemplate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHUDTemplate.Enter
        txtDescription.Text = "Select default Purchase template file."
    End Sub

    Private Sub txtHUDTemplate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHUDTemplate.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub txtREFTemplate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREFTemplate.Enter
        txtDescription.Text = "Select default Refinance template file."
    End Sub

    Private Sub txtREFTemplate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREFTemplate.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub cboDefaultFileType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultFileType.Enter
        txtDescription.Text = "Option to use default application to start."
    End Sub

    Private Sub cboDefaultFileType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultFileType.Leave
        txtDescription.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Mono's drop-down list raises no TextChanged when an item is chosen, so the choice is
    ''' written to the Text binding here.
    ''' </summary>
    Private Sub cboDefaultFileType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultFileType.SelectedIndexChanged
        ' The null check covers SelectedIndexChanged raised while LoadDefaultFileTypeCombo assigns
        ' the DataSource, before MapScreenControls has added the Text binding. The indexer returns
        ' Nothing for a property with no binding, so without the check that early event would
        ' throw.
        If cboDefaultFileType.DataBindings("Text") IsNot Nothing Then cboDefaultFileType.DataBindings("Text").WriteValue()
    End Sub

    Private Sub cboCheckType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCheckType.Enter
        txtDescription.Text = "Select the default check print type."
    End Sub

    Private Sub cboCheckType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCheckType.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub cboChkAddInfo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChkAddInfo.Enter
        txtDescription.Text = "Select the default additional information to print on checks."
    End Sub

    Private Sub cboChkAddInfo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChkAddInfo.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub cboRefDisclosureOpt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRefDisclosureOpt.Enter
        txtDescription.Text = "Select the default Ref. Disclosure Language Option."
    End Sub

    Private Sub cboRefDisclosureOpt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRefDisclosureOpt.Leave
        txtDescription.Text = String.Empty
    End Sub

    Private Sub cboAutoCalc1101Opt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAutoCalc1101Opt.Enter
        txtDescription.Text = "Select No to manually calculate 1101 value."
    End Sub

    Private Sub cboAutoCalc1101Opt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAutoCalc1101Opt.Leave
        txtDescription.Text = String.Empty
    End Sub

    ''' <summary>
    ''' This control has no hint, so Enter clears the help area just as Leave does.
    ''' </summary>
    Private Sub cboLedgerAuthSection_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLedgerAuthSection.Enter
        txtDescription.Text = ""
    End Sub

    Private Sub cboLedgerAuthSection_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLedgerAuthSection.Leave
        txtDescription.Text = ""
    End Sub

#End Region

End Class
