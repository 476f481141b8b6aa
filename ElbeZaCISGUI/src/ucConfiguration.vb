' Edits a DefaultSettings object through Windows Forms data binding. On load it gets a data
' provider from the Registrar by name, fills two county drop-downs from it, and then binds every
' input control to the settings object or its Address. The drop-downs are filled before binding so
' that the DefaultCounty binding has CountyID values to match against. Any edit, including a path
' chosen with the folder button, goes straight into the bound object.
#Region " Imports "

Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO

#End Region

Public Class ucConfiguration

#Region " Class Member Declarations "

    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Set by the constructor and read by MapScreenControls. If it is Nothing, binding to its
    ''' Address throws, and the Load handler turns that into an error message.
    ''' </summary>
    Private WithEvents DefSettingBO_ As DefaultSettings

#End Region

#Region " Constructors "

    Public Sub New(ByVal DefaultSettingBO As DefaultSettings)
        InitializeComponent()
        Me.DefSettingBO_ = DefaultSettingBO
    End Sub

#End Region

#Region " Form Event Handlers "

    Private Sub Configuration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The provider is looked up only once, so a later Load reuses the same instance.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
            End If
            LoadPrepCountyCombo()
            LoadDefaultCountyCombo()
            MapScreenControls()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Control Event Handlers "

    Private Sub btnDataFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataFolder.Click
        Dim oForder As New FolderBrowserDialog()
        With oForder
            .ShowNewFolderButton = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Setting Text raises TextChanged, so the OnPropertyChanged binding copies the
                ' chosen path into DefaultDocumentFolder.
                Me.txtFileLocation.Text = oForder.SelectedPath
            End If
        End With
    End Sub

#End Region

#Region " Methods "

    Private Sub LoadPrepCountyCombo()
        With Me.cboCounty
            .DataSource = moDataProvider_.GetCountyList()
            .DisplayMember = "Description"
            .ValueMember = "CountyID"
        End With
    End Sub

    Private Sub LoadDefaultCountyCombo()
        With Me.cboDefaultCounty
            .DataSource = moDataProvider_.GetCountyList()
            .DisplayMember = "Description"
            .ValueMember = "CountyID"
        End With
    End Sub

    Private Sub MapScreenControls()
        With Me.txtFileLocation
            ' Adding a second binding to the same property throws, so each control is cleared
            ' first. This lets MapScreenControls run again without failing.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each change to the object as it happens, not when the
            ' control loses focus.
            .DataBindings.Add("Text", Me.DefSettingBO_, "DefaultDocumentFolder", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtAttName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "AttName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "FirmName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskAttPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskAttFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtAttEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "AttEmail", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmWebSite
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "WebSite", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_, "Paralegal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtAttAdd1
            .DataBindings.Clear()
            ' This binds to the Address object held at this moment; if Address is later replaced,
            ' these four controls still edit the old one.
            .DataBindings.Add("Text", Me.DefSettingBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtAttCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtAttState
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskAttZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.DefSettingBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.cboCounty
            .DataBindings.Clear()
            ' This binds the displayed text, so AttCounty holds a county Description rather than
            ' its CountyID.
            .DataBindings.Add("Text", Me.DefSettingBO_, "AttCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.cboDefaultCounty
            .DataBindings.Clear()
            ' Unlike cboCounty, this stores the CountyID value of the selected row, which depends
            ' on ValueMember having been set in LoadDefaultCountyCombo.
            .DataBindings.Add("SelectedValue", Me.DefSettingBO_, "DefaultCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

#End Region

End Class
