' Shows a single ucTolerance grid covering all tolerance types for the given Purchase, and manages
' the form that hosts it. On Load it reads a license module status, which the Print button later
' passes to the print template. When the control's direct parent is a Form, it handles that form's
' Load and FormClosing events. These restore and save the window size and state through
' My.Settings, and the grid is saved to cache on closing. The Close button closes that form, and
' Print shows a modal template dialog.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.grpGFE

Public Class ucGFESimplified
    Implements IHUDControl

#Region " Component Designer generated code "

    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        ' This must be set before InitAllTolGridControl, which builds the grid from ParentBO_.
        ParentBO_ = Parent
        InitAllTolGridControl()
    End Sub
#End Region

#Region " Class Level Variables "
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    Private WithEvents ParentFrm_ As Form
    Private WithEvents AllTolCtrl_ As ucTolerance
#End Region

#Region " Form Level Functions"

    Private HUDLic_ As HUDKey.clsMain
    ''' <summary>
    ''' This stays UNCERTIFIED until the Load handler replaces it.
    ''' </summary>
    Private mAppLicStatus As HUDKey.clsMain.HUDModStatus = HUDKey.clsMain.HUDModStatus.UNCERTIFIED

    Private Sub ucGFESimplified_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HUDLic_ = New HUDKey.clsMain

        ' The result is used only when building the print control in btnPrint__Click.
        mAppLicStatus = HUDLic_.GetModuleStatus(HUDKey.clsMain.enumHudModule.modFullHudLine, "", "", False)
    End Sub
    Private Sub ucGFESimplified_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ParentChanged
        ' Only a direct Form parent is captured. Inside any other container ParentFrm_ stays
        ' Nothing, so Close does nothing and the form event handlers never run.
        If TypeOf (Me.Parent) Is Form Then
            ParentFrm_ = CType(Me.Parent, Form)
        End If
    End Sub
#End Region


    Public Sub RefreshControl() Implements IHUDControl.RefreshControl
        AllTolCtrl_.RefreshControl()
    End Sub

#Region " Helper Functions"
    Private Sub InitAllTolGridControl()
        ' On the first call the field is Nothing, so Contains is false and nothing is removed.
        If pnlGrid_.Controls.Contains(AllTolCtrl_) Then
            pnlGrid_.Controls.Remove(AllTolCtrl_)
        End If

        AllTolCtrl_ = New ucTolerance(ParentBO_, ToleranceType.ALL)

        pnlGrid_.Controls.Add(AllTolCtrl_)
        With AllTolCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

#End Region

#Region " Button Events"
    Private Sub btnClose__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose_.Click
        Try
            ' ParentFrm_ is Nothing when the control is not placed directly on a form, so the
            ' click is ignored.
            If Not ParentFrm_ Is Nothing Then
                ParentFrm_.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint_.Click
        Try
            ' The wait cursor covers building the print control, and Finally restores the default
            ' cursor whether or not an error occurs.
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim UCTemplate As Print.IucTxControl = New Print.ucHudGfe(ParentBO_, mAppLicStatus)
            ' Using disposes the template form once the modal dialog closes.
            Using GFETemplate As Form = New Print.frmTemplateTextControl(UCTemplate)
                GFETemplate.ShowDialog()
            End Using

        Catch ex As Exception
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

    Private Sub ParentFrm__FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles ParentFrm_.FormClosing
        ' This sits outside the Try, so an exception here is not swallowed the way settings errors
        ' are.
        AllTolCtrl_.SaveToCache()

        ' Any failure while saving settings is ignored, so the form still closes.
        Try
            My.Settings.SimpleGfeSize = ParentFrm_.Size
            ' Manual marks that a saved size exists, and the Load handler applies SimpleGfeSize
            ' only when this is Manual.
            My.Settings.SimpleGfeStartPos = System.Windows.Forms.FormStartPosition.Manual
            My.Settings.SimpleGfeWindowState = ParentFrm_.WindowState
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ParentFrm__Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ParentFrm_.Load
        Try
            ' If the saved state is Normal with Manual, the saved size is restored. If it is
            ' Minimized or Maximized, the form opens Maximized.
            If My.Settings.SimpleGfeWindowState = System.Windows.Forms.FormWindowState.Normal Then
                If My.Settings.SimpleGfeStartPos = System.Windows.Forms.FormStartPosition.Manual Then
                    ParentFrm_.Size = My.Settings.SimpleGfeSize
                End If
            Else
                ParentFrm_.WindowState = System.Windows.Forms.FormWindowState.Maximized
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
