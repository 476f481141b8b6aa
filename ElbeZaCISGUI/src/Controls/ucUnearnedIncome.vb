Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Namespace Controls
    ''' <summary>
    ''' Part C1's unearned income list (source, payment frequency, amount) of the current case;
    ''' editing an amount changes the C1 total through the BO.
    ''' </summary>
    Public Class ucUnearnedIncome
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

#Region " Fields "
        Private WithEvents grdUnearnedIncome_ As New DataGridView
#End Region

        Public Sub New()
            With grdUnearnedIncome_
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                For Each col As String() In New String()() {New String() {"Source", "Source"}, New String() {"PaymentFrequency", "Payment Frequency"}, New String() {"Amount", "Amount"}}
                    .Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = col(0), .Name = col(0), .HeaderText = col(1)})
                Next
            End With
            Controls.Add(grdUnearnedIncome_)
        End Sub

        ''' <summary>Binds the list to the current case's unearned income.</summary>
        Public Sub RefreshControl() Implements ICISControl.RefreshControl
            Dim Provider As IDataProvider = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            If Provider Is Nothing OrElse Provider.CaseManager Is Nothing Then Exit Sub
            grdUnearnedIncome_.DataSource = Provider.CaseManager.PartC.UnEarnedIncome.GetDataView()
        End Sub

    End Class
End Namespace
