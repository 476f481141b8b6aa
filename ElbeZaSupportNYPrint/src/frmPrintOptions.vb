Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

''' <summary>
''' Print options: a check box per document, bound to the case's print flags; Preview shows the
''' chosen documents filled from the case.
''' </summary>
Public Class frmPrintOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each pair is the Print property bound to a check box and its caption; the property name also
    ''' forms the box's Name, for example chkTimeLog.
    ''' </summary>
    Private Shared ReadOnly Documents_()() As String = { _
        New String() {"ChildSupportWS", "Child Support Worksheet"}, _
        New String() {"TempMaintWkSheet", "Temporary Maintenance Worksheet"}, _
        New String() {"TempMaintWkSheetInstruction", "Temporary Maintenance Worksheet Instructions"}, _
        New String() {"StatementOfNetWorth", "Statement of Net Worth"}, _
        New String() {"WSSummary", "Worksheet Summary"}, _
        New String() {"TimeLog", "Time Log"}}

#Region " Fields "
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    Private PrintBO_ As BO.Print
    Private WithEvents btnPreview As New Button
    Private WithEvents btnClose As New Button
#End Region

    Public Sub New()
        Text = "Print"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ' Rows are 26 apart with 70 left for the margin and buttons, so six documents give a
        ' height of 226.
        ClientSize = New Size(360, 70 + Documents_.Length * 26)
        moDataProvider_ = DirectCast(Global.ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        CaseManager_ = moDataProvider_.CaseManager()
        PrintBO_ = CaseManager_.PrintBO
        For i As Integer = 0 To Documents_.Length - 1
            Dim chk As New CheckBox With {.Name = "chk" & Documents_(i)(0), .Text = Documents_(i)(1), .AutoSize = True, .Location = New Point(15, 12 + i * 26)}
            chk.DataBindings.Add("Checked", PrintBO_, Documents_(i)(0), False, DataSourceUpdateMode.OnPropertyChanged)
            AddHandler chk.CheckedChanged, AddressOf chk_CheckedChanged
            Controls.Add(chk)
        Next
        btnPreview.Text = "Pre&view" : btnPreview.SetBounds(150, ClientSize.Height - 40, 95, 27)
        btnClose.Text = "&Close" : btnClose.SetBounds(255, ClientSize.Height - 40, 90, 27)
        Controls.AddRange(New Control() {btnPreview, btnClose})
        AcceptButton = btnPreview : CancelButton = btnClose
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        Dim frmPrintControl As frmTextControl = Nothing
        Try
            If PrintBO_.IsAnyPrintValueSelected Then
                ' The options form is hidden while the modal preview is open and closed once the
                ' preview returns.
                Me.Hide()
                frmPrintControl = New frmTextControl(New ucTextControl(CaseManager_, PrintBO_), CaseManager_)
                frmPrintControl.ShowDialog()
                Me.Close()
            Else
                MessageBox.Show("Please select atleast one form to print.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The preview is closed and disposed whether it returned normally or an exception was
            ' shown.
            If frmPrintControl IsNot Nothing Then frmPrintControl.Close()
            If frmPrintControl IsNot Nothing Then frmPrintControl.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A tick is written to the case's print flags, where choosing a document clears the others:
    ''' every box then shows its flag again.
    ''' </summary>
    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' WriteValue stores the tick on the flags at once. Each box is then re-read from its flag,
        ' and a box whose Checked changes raises this handler again, but it only writes back the
        ' value it just read, so the boxes settle on the flags.
        CType(sender, CheckBox).DataBindings(0).WriteValue()
        For Each chk As CheckBox In Controls.OfType(Of CheckBox)()
            chk.DataBindings(0).ReadValue()
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
