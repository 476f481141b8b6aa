' A WinForms user control that shows a case's attorney and firm details by binding its text boxes
' and county combo to the attorney business object held by the case manager. RefreshControl gets
' the data provider from the registrar once, then fetches the current case manager and its
' attorney object, fills the county list, and binds the controls. The county list loads before the
' bindings are added, so the combo already has its items when its Text binding is applied. Each
' refresh clears and re-adds every binding, so the controls follow whatever attorney object the
' case manager holds at that moment.
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing

Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Common


Namespace Controls
Public Class ucAttorneyInfo
    Implements ICISControl

#Region "Properties"

    ''' <summary>
    ''' Set on the first refresh and reused on every later call.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    Private CaseManager_ As CaseManager

    Private WithEvents AttorneyInfoBO_ As AttorneyInfo

    ''' <summary>
    ''' Cached county table, so only the first successful load queries the provider.
    ''' </summary>
    Private CountyDT_ As DataTable

#End Region

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Public Sub RefreshControl"

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        If moDataProvider_ Is Nothing Then

            ' CType raises an exception if the plugin does not implement IDataProvider.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)

        End If

        ' Fetched again on every refresh so that a different case's attorney is picked up.
        CaseManager_ = moDataProvider_.CaseManager()


        'Case Attorney Info
        AttorneyInfoBO_ = CaseManager_.AttorneyInfoBO

        Call LoadCountyCombo()

        Call MapScreenControls()

    End Sub

#End Region

#Region "Private Sub MapScreenControls"

    Private Sub MapScreenControls()

        With txtAttName
            ' Clearing first is needed because adding a second binding for the same Text property
            ' throws.
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Name1")
        End With

        With txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Name2")
        End With

        With txtAttAdd1
            .DataBindings.Clear()
            ' Address fields bind to the Address object held at this moment, not through the
            ' attorney object.
            .DataBindings.Add("Text", AttorneyInfoBO_.Address, "Address1")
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
            ' OnPropertyChanged writes AttCounty on every text change, while the other bindings
            ' use the default mode and write back only when the control validates.
            .DataBindings.Add("Text", AttorneyInfoBO_, "AttCounty", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtAttPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Phone")
        End With

        With txtAttFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Fax")
        End With

        With txtAttCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Cell")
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

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyInfoBO_, "Notes")
        End With

    End Sub

#End Region

#Region "Private Sub LoadCountyCombo"

    Private Sub LoadCountyCombo()

        ' If GetCountyList returns Nothing, the cache stays empty and the next refresh tries
        ' again.
        If CountyDT_ Is Nothing Then

            CountyDT_ = moDataProvider_.GetCountyList

            If CountyDT_ IsNot Nothing Then

                cboCounty.DataSource = CountyDT_

                With cboCounty
                    ' The combo shows each Description and uses CountyID as its SelectedValue, but
                    ' the binding above stores the shown text.
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With


            End If

        End If

    End Sub

#End Region


End Class
End Namespace
