' A Windows Forms user control that edits data from the current case. It shows one statement text
' for one business object, and for a second object it shows notes, a description and eleven
' yes/no/not-applicable answers, plus an end-notes print check box. RefreshControl must run before
' the control is used: it gets the case manager from the data provider, rebinds the text boxes and
' check box, sets the radio buttons from integer flags, and picks an icon for each end-note
' button. Radio changes are written back to the flags by CheckedChanged handlers using 0 for yes,
' 1 for no and 2 for not applicable. Each end-note button opens a dialog keyed by its own name and
' updates its icon when the dialog returns OK.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO

Namespace Controls
Public Class PartF
    Implements ICISControl

#Region "Custom variables"

    ''' <summary>
    ''' Set only in MapScreenControls; RefreshButtonImage reads it, so icons and end-note clicks
    ''' depend on RefreshControl having run first.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider


    Private WithEvents PartFBO_ As ElbeZa.CIS.BO.PartF
    Private WithEvents PartGBO_ As ElbeZa.CIS.BO.PartG
    Private WithEvents EndNotes_ As ElbeZa.CIS.BO.EndNotes


    Public Sub New()

        ' This call is required by the Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")

    End Sub

#End Region

#Region "ICISControl Members"

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        ' Mapping must come before SetImages, because RefreshButtonImage reads CaseManager_, which
        ' is assigned during mapping.
        MapScreenControls()
        SetImages()

    End Sub
#End Region

#Region "Custom methods"

    Private Sub MapScreenControls()

        CaseManager_ = moDataProvider_.CaseManager

        ' These objects are replaced on every refresh, so the bindings below are rebuilt to point
        ' at the new instances.
        PartFBO_ = CaseManager_.PartF
        PartGBO_ = CaseManager_.PartG
        EndNotes_ = CaseManager_.EndNotes

        MapPartFControls()
        MapPartGControls()

    End Sub

    Private Sub MapPartFControls()

        With txtF_Statement
            ' Clearing first lets refresh run repeatedly; adding a second Text binding to the same
            ' control property would raise an exception.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartFBO_, "Description")
        End With

    End Sub

    Private Sub MapPartGControls()

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartGBO_, "Notes")
        End With

        With txtG_Description
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartGBO_, "Description")
        End With

        ' The answers are not data-bound: each flag's current value is passed by value and only
        ' decides which button to check. Setting Checked raises the CheckedChanged handlers below,
        ' which write the same value back to the object.
        MapYesNoNARadio( _
                        PartGBO_.FedStTaxReturnsFlag, _
                        optG1_Yes, optG1_No, optG1_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.W2StatementFlag, _
                        optG2_Yes, optG2_No, optG2_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.RecentPayStubsFlag, _
                        optG3_Yes, optG3_No, optG3_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.BonusFlag, _
                        optG4_Yes, optG4_No, optG4_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.CorporateBenefitFlag, _
                        optG5_Yes, optG5_No, optG5_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.InsuranceCovFlag, _
                        optG6_Yes, optG6_No, optG6_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.FamilyActionsFlag, _
                        optG7_Yes, optG7_No, optG7_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.WageExecutionFlag, _
                        optG8_Yes, optG8_No, optG8_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.PaymentScheduleFlag, _
                        optG9_Yes, optG9_No, optG9_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.AgreementFlag, _
                        optG10_Yes, optG10_No, optG10_NA _
                        )
        MapYesNoNARadio( _
                        PartGBO_.App9HFlag, _
                        optG11_Yes, optG11_No, optG11_NA _
                        )

        With chkPrintEndNotes
            .DataBindings.Clear()
            ' This binding updates the object as soon as the box is toggled, rather than on
            ' validation as the text boxes do, and its formatting is turned off.
            .DataBindings.Add("Checked", EndNotes_, "PrintEndNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapYesNoNARadio( _
        ByVal YesNoNA As Integer, _
        ByVal optYes As RadioButton, _
        ByVal optNo As RadioButton, _
        ByVal optNA As RadioButton _
        )

        ' Any value other than 0, 1 or 2 checks nothing, so the group keeps whatever was checked
        ' before; for example, 3 after a refresh that set No leaves No checked.
        Select Case YesNoNA
            Case 0 : optYes.Checked = True
            Case 1 : optNo.Checked = True
            Case 2 : optNA.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Both the button that loses its check and the one that gains it raise this event. The three
    ''' tests read the current state, so the flag always follows whichever button is checked at that
    ''' moment, and it stays unchanged if none is.
    ''' </summary>
    Private Sub OnG1FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG1_Yes.CheckedChanged, optG1_No.CheckedChanged, optG1_NA.CheckedChanged

        If optG1_Yes.Checked Then
            PartGBO_.FedStTaxReturnsFlag = 0
        End If
        If optG1_No.Checked Then
            PartGBO_.FedStTaxReturnsFlag = 1
        End If
        If optG1_NA.Checked Then
            PartGBO_.FedStTaxReturnsFlag = 2
        End If

    End Sub

    Private Sub OnG2FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG2_Yes.CheckedChanged, optG2_No.CheckedChanged, optG2_NA.CheckedChanged

        If optG2_Yes.Checked Then
            PartGBO_.W2StatementFlag = 0
        End If
        If optG2_No.Checked Then
            PartGBO_.W2StatementFlag = 1
        End If
        If optG2_NA.Checked Then
            PartGBO_.W2StatementFlag = 2
        End If

    End Sub

    Private Sub OnG3FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG3_Yes.CheckedChanged, optG3_No.CheckedChanged, optG3_NA.CheckedChanged

        If optG3_Yes.Checked Then
            PartGBO_.RecentPayStubsFlag = 0
        End If
        If optG3_No.Checked Then
            PartGBO_.RecentPayStubsFlag = 1
        End If
        If optG3_NA.Checked Then
            PartGBO_.RecentPayStubsFlag = 2
        End If

    End Sub

    Private Sub OnG4FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG4_Yes.CheckedChanged, optG4_No.CheckedChanged, optG4_NA.CheckedChanged

        If optG4_Yes.Checked Then
            PartGBO_.BonusFlag = 0
        End If
        If optG4_No.Checked Then
            PartGBO_.BonusFlag = 1
        End If
        If optG4_NA.Checked Then
            PartGBO_.BonusFlag = 2
        End If

    End Sub

    Private Sub OnG5FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG5_Yes.CheckedChanged, optG5_No.CheckedChanged, optG5_NA.CheckedChanged

        If optG5_Yes.Checked Then
            PartGBO_.CorporateBenefitFlag = 0
        End If
        If optG5_No.Checked Then
            PartGBO_.CorporateBenefitFlag = 1
        End If
        If optG5_NA.Checked Then
            PartGBO_.CorporateBenefitFlag = 2
        End If

    End Sub

    Private Sub OnG6FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG6_Yes.CheckedChanged, optG6_No.CheckedChanged, optG6_NA.CheckedChanged

        If optG6_Yes.Checked Then
            PartGBO_.InsuranceCovFlag = 0
        End If
        If optG6_No.Checked Then
            PartGBO_.InsuranceCovFlag = 1
        End If
        If optG6_NA.Checked Then
            PartGBO_.InsuranceCovFlag = 2
        End If

    End Sub

    Private Sub OnG7FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG7_Yes.CheckedChanged, optG7_No.CheckedChanged, optG7_NA.CheckedChanged

        If optG7_Yes.Checked Then
            PartGBO_.FamilyActionsFlag = 0
        End If
        If optG7_No.Checked Then
            PartGBO_.FamilyActionsFlag = 1
        End If
        If optG7_NA.Checked Then
            PartGBO_.FamilyActionsFlag = 2
        End If

    End Sub

    Private Sub OnG8FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG8_Yes.CheckedChanged, optG8_No.CheckedChanged, optG8_NA.CheckedChanged

        If optG8_Yes.Checked Then
            PartGBO_.WageExecutionFlag = 0
        End If
        If optG8_No.Checked Then
            PartGBO_.WageExecutionFlag = 1
        End If
        If optG8_NA.Checked Then
            PartGBO_.WageExecutionFlag = 2
        End If

    End Sub

    Private Sub OnG9FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG9_Yes.CheckedChanged, optG9_No.CheckedChanged, optG9_NA.CheckedChanged

        If optG9_Yes.Checked Then
            PartGBO_.PaymentScheduleFlag = 0
        End If
        If optG9_No.Checked Then
            PartGBO_.PaymentScheduleFlag = 1
        End If
        If optG9_NA.Checked Then
            PartGBO_.PaymentScheduleFlag = 2
        End If

    End Sub

    Private Sub OnG10FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG10_Yes.CheckedChanged, optG10_No.CheckedChanged, optG10_NA.CheckedChanged

        If optG10_Yes.Checked Then
            PartGBO_.AgreementFlag = 0
        End If
        If optG10_No.Checked Then
            PartGBO_.AgreementFlag = 1
        End If
        If optG10_NA.Checked Then
            PartGBO_.AgreementFlag = 2
        End If

    End Sub

    ''' <summary>
    ''' Uses the same 0/1/2 encoding as MapYesNoNARadio and the ten handlers above, so a change to
    ''' the encoding must be made in all of these places together.
    ''' </summary>
    Private Sub OnG11FlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optG11_Yes.CheckedChanged, optG11_No.CheckedChanged, optG11_NA.CheckedChanged

        If optG11_Yes.Checked Then
            PartGBO_.App9HFlag = 0
        End If
        If optG11_No.Checked Then
            PartGBO_.App9HFlag = 1
        End If
        If optG11_NA.Checked Then
            PartGBO_.App9HFlag = 2
        End If

    End Sub

    Private Sub SetImages()

        ' The order does not matter, because each button's icon depends only on the note keyed by
        ' its own name.
        RefreshButtonImage(G_FedStTaxReturn_EN)
        RefreshButtonImage(G_W2_EN)
        RefreshButtonImage(G_RecentPayStubs_EN)
        RefreshButtonImage(G_Bonus_EN)
        RefreshButtonImage(G_CorpBenefit_EN)
        RefreshButtonImage(G_Agreement_EN)
        RefreshButtonImage(G_FamilyActions_EN)
        RefreshButtonImage(G_InsCov_EN)
        RefreshButtonImage(G_PaymentSchedule_EN)
        RefreshButtonImage(G_WageExecution_EN)
        RefreshButtonImage(G_App9H_EN)

    End Sub

    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles G_FedStTaxReturn_EN.Click, G_RecentPayStubs_EN.Click, G_W2_EN.Click, G_Bonus_EN.Click, G_CorpBenefit_EN.Click, G_Agreement_EN.Click, G_FamilyActions_EN.Click, G_InsCov_EN.Click, G_PaymentSchedule_EN.Click, G_WageExecution_EN.Click, G_App9H_EN.Click
        ' DirectCast fails unless the sender is a Button; every event listed in Handles comes from
        ' a button.
        Dim btn As Button = DirectCast(sender, Button)
        Me.AddEditEndNote(btn.Name, btn)
    End Sub

    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Dim LinkID As String
        Dim frm As frmEndNote
        Try
            ' Button names become end-note link IDs by turning underscores into dots, so G_W2_EN
            ' gives G.W2.EN; renaming a button in the designer changes which note it edits.
            LinkID = Name.Replace("_", ".")
            frm = New frmEndNote
            With frm
                .init(LinkID)
                If .ShowDialog() = DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With
        Catch ex As Exception
            ' Any failure, whether in construction, init or the dialog, is shown as a message
            ' instead of being passed on, and the button's icon stays as it was.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' frm stays Nothing if creating the form failed, so the test is needed before
            ' disposing it.
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal btn As Button)

        Dim LinkID As String

        LinkID = btn.Name.Replace("_", ".")
        ' A note that is empty or only whitespace counts as absent and gets the new-note image.
        ' GetNote must not return Nothing here, because Trim is called on its result directly.
        If CaseManager_.EndNotes.GetNote(LinkID).Trim.Length > 0 Then
            btn.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If


    End Sub

    ''' <summary>
    ''' Nothing is set up on load; all binding happens when RefreshControl is called.
    ''' </summary>
    Private Sub PartF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

#End Region

End Class
End Namespace
