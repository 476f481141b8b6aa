Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Namespace Controls
    ''' <summary>
    ''' The employment benefit summary sheet of the CIS attachments: corporate and fringe benefits,
    ''' comments and internal notes of the current case (laid out like CommissionSummary).
    ''' </summary>
    Public Class EmploymentBenefitsSummary
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

#Region " Fields "
        ''' <summary>
        ''' Set once in the constructor and never replaced; while it is Nothing, RefreshControl does
        ''' nothing and the boxes stay unbound.
        ''' </summary>
        Private moDataProvider_ As IDataProvider
        ''' <summary>
        ''' Created with the control, so the constructor can lay them out and RefreshControl can
        ''' bind them.
        ''' </summary>
        Friend txtCorporateBenefits As New TextBox, txtFringeBenefits As New TextBox, txtComments As New TextBox, txtNotes As New TextBox
#End Region

        Public Sub New()
            ' y is the top of the current label. Each box starts 17 below its label and is 60
            ' tall, so the next pair starts 82 lower, giving tops of 0, 82, 164 and 246.
            Dim y As Integer = 0
            For Each pair As KeyValuePair(Of String, TextBox) In New KeyValuePair(Of String, TextBox)() {
                    New KeyValuePair(Of String, TextBox)("Corporate Benefits", txtCorporateBenefits),
                    New KeyValuePair(Of String, TextBox)("Fringe Benefits", txtFringeBenefits),
                    New KeyValuePair(Of String, TextBox)("Comments", txtComments),
                    New KeyValuePair(Of String, TextBox)("Notes (for internal use only - will not be printed with CIS) :", txtNotes)}
                Controls.Add(New Label With {.Text = pair.Key, .Location = New Point(3, y), .AutoSize = True, .Font = New Font("Arial", 9.0!, FontStyle.Bold)})
                pair.Value.Multiline = True
                pair.Value.ScrollBars = ScrollBars.Vertical
                pair.Value.Font = New Font("Courier New", 9.0!)
                pair.Value.SetBounds(4, y + 17, 760, 60)
                Controls.Add(pair.Value)
                y += 82
            Next
            ' The provider is resolved only after the boxes exist, because RefreshControl binds
            ' them straight away.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            RefreshControl()
        End Sub

        ''' <summary>Binds the boxes to the current case; without a case they keep their bindings.</summary>
        Public Sub RefreshControl() Implements ICISControl.RefreshControl
            ' With no case open, the boxes keep their earlier bindings and text.
            If moDataProvider_ Is Nothing OrElse moDataProvider_.CaseManager Is Nothing Then Exit Sub
            Dim BO As ElbeZa.CIS.BO.EmploymentBenefitsSummary = moDataProvider_.CaseManager.EmploymentBenefitsSummary
            For Each pair As KeyValuePair(Of TextBox, String) In New KeyValuePair(Of TextBox, String)() {
                    New KeyValuePair(Of TextBox, String)(txtCorporateBenefits, "CorporateBenefits"),
                    New KeyValuePair(Of TextBox, String)(txtFringeBenefits, "FringeBenefits"),
                    New KeyValuePair(Of TextBox, String)(txtComments, "Comments"),
                    New KeyValuePair(Of TextBox, String)(txtNotes, "Notes")}
                ' Clearing first is required because WinForms throws when a second binding targets
                ' the same Text property, and each refresh binds again to the current case's
                ' object.
                pair.Key.DataBindings.Clear()
                ' The property names are plain strings, so renaming a property on the business
                ' object makes this call fail at run time.
                pair.Key.DataBindings.Add("Text", BO, pair.Value)
            Next
        End Sub

    End Class
End Namespace
