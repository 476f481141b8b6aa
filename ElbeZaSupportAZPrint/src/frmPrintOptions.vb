' Lets the user pick which case documents to print (child support worksheet, internal case notes,
' time log, support worksheet alerts) and opens a preview of them. The constructor gets the data
' provider and then binds each check box to a property of the case manager's print business
' object. The preview button reads that same object, so every selection reaches preview through
' the bindings. Window size and state are saved when the form closes.
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.BO
Imports TXTextControl


Public Class frmPrintOptions

    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If IsNothing(moDataProvider_) Then
            ' The provider is looked up by name from the registrar and must be set before
            ' MapScreenControls runs, since that method reads its case manager.
            moDataProvider_ = Global.ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If

        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()

        CaseManager_ = moDataProvider_.CaseManager()
        ' PrintBO_ holds the selections that the bindings write to and that the preview button
        ' checks.
        PrintBO_ = CaseManager_.PrintBO

        With chkChildSupWS
            .DataBindings.Clear()
            ' OnPropertyChanged writes each click into PrintBO_ at once, so the object is current
            ' without waiting for the check box to lose focus.
            .DataBindings.Add("Checked", PrintBO_, "ChildSupportWS", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkInternalCaseNotes
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PrintBO_, "InternalCaseNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkTimeLog
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PrintBO_, "TimeLog", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkSupportWSAlerts
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PrintBO_, "SupportWSAlerts", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private WithEvents PrintBO_ As BO.Print

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim frmPrintControl As frmTextControl
        Dim ploPrintControl As ucTextControl
        ' The preview control is given the case manager's PrintBO, the object the check boxes
        ' edit.
        ploPrintControl = New ucTextControl(CaseManager_, CaseManager_.PrintBO)
        frmPrintControl = Nothing
        Try
            ' With nothing selected, a message is shown and this form stays open for another try.
            If PrintBO_.IsAnyPrintValueSelected Then
                ' This form is hidden while the modal preview runs and is closed once that preview
                ' returns.
                Me.Hide()
                frmPrintControl = New frmTextControl(ploPrintControl, CaseManager_)
                frmPrintControl.ShowDialog()
                frmPrintControl.Close()
                Me.Close()
            Else
                MessageBox.Show("Please select atleast one form to print.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The Finally block disposes the preview form and control on every path, including
            ' after an exception.
            If frmPrintControl IsNot Nothing Then
                frmPrintControl.Close()
                frmPrintControl.Dispose()
            End If
            ploPrintControl.Dispose()
        End Try
    End Sub

    Private Sub OnAttachmentsCheckChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lbChecked As Boolean

        lbChecked = CType(sender, CheckBox).Checked

    End Sub

    Private Sub frmPrintOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any failure while saving settings is caught, so the form still closes.
            My.Settings.PntOptSize = Me.Size
            My.Settings.PntOptStartPos = Windows.Forms.FormStartPosition.Manual
            My.Settings.PntOptWindowState = Me.WindowState
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmPrintOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Setting Checked in code also goes through the bindings, so PrintBO_ follows these buttons.
    ''' </summary>
    Private Sub MarkAllCheckBoxes(ByVal Selected As Boolean)
        chkChildSupWS.Checked = Selected
        chkInternalCaseNotes.Checked = Selected
        chkTimeLog.Checked = Selected
        chkSupportWSAlerts.Checked = Selected
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Try
            MarkAllCheckBoxes(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselectAll.Click
        Try
            MarkAllCheckBoxes(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
