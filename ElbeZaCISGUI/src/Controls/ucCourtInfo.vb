' Binds the court-information screen's text boxes to business objects supplied by the case manager
' of a data-provider plugin. RefreshControl calls MapScreenControls, which gets the provider once,
' re-reads the case manager and its court-info object, and binds the notes box. It then calls
' MapJudgeControls and MapClerkControls, which take the judge and clerk objects from that court
' info. Every binding is cleared before it is added, so the screen can be refreshed any number of
' times.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports Infragistics.Win.UltraWinGrid
Imports CIS200


Namespace Controls
Public Class ucCourtInfo : Implements ICISControl

    ''' <summary>
    ''' The provider is looked up from the plugin registrar on first use and kept for later
    ''' refreshes.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' This is replaced on every refresh, and the judge and clerk mapping reads its sub-objects
    ''' from it.
    ''' </summary>
    Private WithEvents CourtInfoBO_ As CourtInfo
    Private WithEvents JudgeInfoBO_ As OtherParty
    Private WithEvents ClerkInfoBO_ As OtherParty

    Dim CountyDT_ As DataTable
    
    Private Sub ucCourtInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The case manager and court info are fetched again on each call, so every box is rebound to
    ''' whatever case is current now.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
    End Sub


    Private Sub MapScreenControls()
        If moDataProvider_ Is Nothing Then
            ' CType throws InvalidCastException if the registered plugin does not implement
            ' IDataProvider.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        End If

        CaseManager_ = moDataProvider_.CaseManager()
        CourtInfoBO_ = CaseManager_.CourtInfoBO

        With txtNotes
            ' Clearing first matters because WinForms rejects a second binding to the same Text
            ' property, so a repeat refresh would throw without it.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CourtInfoBO_, "Notes")
        End With

        ' This must run after CourtInfoBO_ is assigned, because both mapping methods read their
        ' objects from it.
        Me.MapJudgeControls()
        Me.MapClerkControls()

    End Sub

    Private Sub MapJudgeControls()

        ' The first-name, middle and last-name boxes map to Name1, MiddleInitial and Name2 on this
        ' object.
        JudgeInfoBO_ = CourtInfoBO_.JudgeInfoBO

        With txtJudge_FirstName
            .DataBindings.Clear()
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
            ' The address boxes bind to the Address instance held at bind time. If that instance
            ' is later replaced, they keep showing the old one until the next refresh.
            .DataBindings.Add("Text", JudgeInfoBO_.Address, "Address1")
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

        With txtJudgeCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "Cell")
        End With

        With txtJudgeEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", JudgeInfoBO_, "Email")
        End With

    End Sub

    Private Sub MapClerkControls()

        ' The clerk uses the same property names as the judge, so renaming a property on
        ' OtherParty breaks both sets of bindings.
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

        With txtClerkCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Cell")
        End With

        With txtClerkEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", ClerkInfoBO_, "Email")
        End With

    End Sub

End Class
End Namespace
