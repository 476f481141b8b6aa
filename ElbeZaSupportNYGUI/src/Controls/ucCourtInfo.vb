' A user control that shows and edits a case's court details: the county, the judge and the clerk.
' Nothing is filled in until RefreshControl calls MapScreenControls. On the first call it fetches
' the data provider from the Registrar and loads the county list once. On every call it takes the
' current court object from the provider's CaseManager and rebinds the county combo, then the
' judge and clerk controls to that court's judge and clerk objects.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar

Namespace Controls
Public Class ucCourtInfo
    Implements ISupportNYControl

#Region "Private Variables & Properties"

    ''' <summary>
    ''' Stays Nothing until the first refresh, and that Nothing check is what makes the county list
    ''' load only once.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' These three are replaced on every refresh, so the bindings always point at the objects the
    ''' CaseManager currently holds.
    ''' </summary>
    Private WithEvents CourtInfoBO_ As CourtInfo
    Private WithEvents JudgeInfoBO_ As OtherParty
    Private WithEvents ClerkInfoBO_ As OtherParty

    ''' <summary>
    ''' If the provider returns Nothing, this stays Nothing and the combo gets no source; the load
    ''' is not tried again, because LoadCountyCombo only runs when the provider is first fetched.
    ''' </summary>
    Private CountyDT_ As DataTable
#End Region


    ''' <summary>
    ''' Does no work here; the control is filled only through RefreshControl.
    ''' </summary>
    Private Sub ucCourtInfo_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Interface Implementation"

    'Our GUI Interface defines a method called B{RefreshControl} 
    'All ISupportNYControls must implement this and we simply 
    'call our MapScreenControls method to cause the screen to 
    'repopulate.
    Public Sub RefreshControl() _
                Implements ISupportNYControl.RefreshControl

        MapScreenControls()
    End Sub

#End Region

#Region "Load Combos"

    Private Sub LoadCountyCombo()
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList()

            If CountyDT_ IsNot Nothing Then
                ' The list shows Description, but the binding in MapScreenControls binds the
                ' combo's Text, so the court's County receives the description text rather than
                ' the CountyID value.
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If

    End Sub

#End Region

#Region "Map Controls"

    Private Sub MapScreenControls()

        'Get a plugin from our registrar - be careful when
        'you use the Registrar since it returns objects
        'as type System.Object - In our example - we're
        'asking for an IDataProvider but we could just
        'have easily gotten some other object since the
        'Registrar doesn't care about the types of objects
        'you put in!
        If moDataProvider_ Is Nothing Then
            ' The key must resolve to an object implementing IDataProvider, or CType throws an
            ' InvalidCastException.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin _
                    ("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)

            LoadCountyCombo()

        End If


        'Once we have the proper BO, our methods just
        '*move* data between the BO and GUI controls.
        CaseManager_ = moDataProvider_.CaseManager()

        CourtInfoBO_ = CaseManager_.CourtInfoBO

        With cboCounty
            ' WinForms throws an ArgumentException if a second binding is added to the same
            ' property, so the old one is removed first to let refreshes repeat.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each edit to the court object at once, while the judge and
            ' clerk bindings use the default mode and write back only when the control validates.
            .DataBindings.Add("Text", CourtInfoBO_, "County", False, _
                    DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' These must run after CourtInfoBO_ is set, because both read their person object from it.
        MapJudgeControls()
        MapClerkControls()

    End Sub


    Private Sub MapJudgeControls()


        ' The address boxes bind to the Address object that exists at this moment; if it is later
        ' swapped, they keep editing the old one until the next refresh.
        JudgeInfoBO_ = CourtInfoBO_.JudgeInfoBO

        With txtJudge_FirstName
            .DataBindings.Clear()
            ' Name1 feeds the first-name box and Name2 the last-name box; the clerk mapping
            ' follows the same layout.
            .DataBindings.Add("Text", JudgeInfoBO_, "Name1")
        End With
        With txtJudge_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "MiddleInitial")
        End With
        With txtJudge_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "Name2")
        End With
        With txtJudgeAddress1
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_.Address, "Address1")
        End With
        With txtJudgeAddress2
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_.Address, "Address2")
        End With
        With txtJudgeCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_.Address, "City")
        End With
        With txtJudgeState
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_.Address, "State")
        End With
        With mskJudgeZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_.Address, "Zip")
        End With
        With txtJudgePhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "Phone")
        End With
        With txtJudgeFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "Fax")
        End With
        With txtJudgeEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "Email")
        End With

    End Sub

    Private Sub MapClerkControls()


        ' The clerk mapping mirrors the judge mapping, using the court's clerk object and its
        ' Address.
        ClerkInfoBO_ = CourtInfoBO_.ClerkInfoBO

        With txtClerk_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Name1")
        End With
        With txtClerk_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "MiddleInitial")
        End With
        With txtClerk_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Name2")
        End With
        With txtClerkAddress1
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_.Address, "Address1")
        End With
        With txtClerkAddress2
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_.Address, "Address2")
        End With
        With txtClerkCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_.Address, "City")
        End With
        With txtClerkState
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_.Address, "State")
        End With
        With mskClerkZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_.Address, "Zip")
        End With
        With txtClerkPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Phone")
        End With
        With txtClerkFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Fax")
        End With
        With txtClerkEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Email")
        End With

    End Sub

#End Region


End Class
End Namespace
