' Shows a case's attorney and firm details in a Windows Forms user control by binding its text
' boxes and county combo to the attorney business object held by the case manager. Each
' RefreshControl call gets the data provider from the registrar on first use, then fetches the
' current case manager and its attorney object. It then fills the county list and rebinds every
' control. The county list is loaded once and reused, while the field bindings are rebuilt on each
' refresh so they follow whichever attorney object the case manager now returns.
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.GUI.Controls.Common
Imports ElbeZa.SupportNY.BO

Namespace Controls
Public Class ucAttorneyInfo
    Inherits System.Windows.Forms.UserControl
    Implements ISupportNYControl

    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    Private WithEvents AttorneyInfoBO_ As AttorneyInfo
    ''' <summary>
    ''' Cached county table. It stays Nothing until a load returns data, so a load that returns
    ''' Nothing is tried again on the next refresh.
    ''' </summary>
    Private CountyDT_ As DataTable

#Region " Component Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region

#Region " Control Methods ( ISupportNYControl interface ) "

    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
        End If

        CaseManager_ = moDataProvider_.CaseManager()
        AttorneyInfoBO_ = CaseManager_.AttorneyInfoBO

        ' Must run before MapScreenControls, because loading clears cboCounty's bindings and would
        ' drop the County binding if that binding were made first.
        LoadCountyCombo()
        MapScreenControls()

    End Sub

#End Region

    Private Sub MapScreenControls()
        With txtAttName
            ' Clearing first avoids the error WinForms raises when the same property is bound
            ' twice across repeated refreshes.
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Name1")
        End With
        With txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Name2")
        End With

        With txtAttAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "Address1")
        End With
        With txtAttAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "Address2")
        End With
        With txtAttCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "City")
        End With
        With txtAttState
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "State")
        End With
        With mskAttZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "Zip")
        End With
        With cboCounty
            .DataBindings.Clear()
            ' Writes to County on every text change rather than on validation, so picking a county
            ' updates the business object at once.
            .DataBindings.Add("Text", AttorneyInfoBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtAttPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Phone")
        End With
        With txtAttFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Fax")
        End With
        With txtAttEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Email")
        End With
        With txtFirmWebSite
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "WebSite")
        End With
        With txtFirmParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Paralegal")
        End With
    End Sub

    Private Sub LoadCountyCombo()
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList()
            If Not CountyDT_ Is Nothing Then
                cboCounty.DataBindings.Clear()
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

End Class
End Namespace
