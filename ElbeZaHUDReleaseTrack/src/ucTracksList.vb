' Shows each track of a release-track business object as its own tab page hosting a ucTrack
' editor, with a toolbar for adding, deleting, submitting, printing and querying order status.
' RefreshControl stores the release track and its TracksList, which every other method then reads,
' and RefreshTabs rebuilds the pages from that list. SetTrackMenu looks toolbar items up by name,
' so InitTracksToolStrip must run before the first refresh, as the constructor does. Submission
' goes through the host's OnSubmitOrder handler, a password dialog, the business object's
' SubmitOrder and finally the print dialogs.
Imports ElbeZa.HUD.BO
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.Plugin
Imports System.Windows.Forms

Public Class ucTracksList

    Inherits UserControl
    Implements IRTrackControl

    ''' <summary>
    ''' Proceed starts False and is passed ByRef, so a handler must set it True for submission to
    ''' continue; with no handler attached, nothing is submitted.
    ''' </summary>
    Public Event OnSubmitOrder(ByRef Proceed As Boolean)
    Public Event OnEditOrder()
    ''' <summary>
    ''' These strings become the toolbar item names, which SetTrackMenu uses as keys into Items and
    ''' the click handler matches on; Edit, Delete and Print also serve as their button captions.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuEdit As String = "Edit"
    Private Const MenuDelete As String = "Delete"
    Private Const MenuSubmit As String = "Submit"
    Private Const MenuPrint As String = "Print"
    Private Const MenuOrderStatus As String = "OrderStatus"

    ''' <summary>
    ''' WithEvents is what lets the Handles clause on the click handler bind to this toolbar.
    ''' </summary>
    Private WithEvents ToolStripGrid_ As ToolStrip
    Private ReleaseTrackBO_ As BO.ReleaseTrack
    Private TracksListBO_ As TracksList
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' The toolbar is built before the first refresh because SetTrackMenu indexes its items by
    ''' name.
    ''' </summary>
    Public Sub New(ByVal ParentBO As Purchase)
        InitializeComponent()
        ParentBO_ = ParentBO
        InitTracksToolStrip()
        RefreshControl(ParentBO.ReleaseTrackBO)
    End Sub

    ''' <summary>
    ''' The tab Tag holds the track's LienID, set in AddNewTab; with no tab selected, SelectedTab is
    ''' Nothing and this throws.
    ''' </summary>
    Friend ReadOnly Property SelectedTrackID() As String
        Get
            Return tabMain_.SelectedTab.Tag.ToString
        End Get
    End Property

    Private Sub InitTracksToolStrip()
        Me.ToolStripGrid_ = New ToolStrip
        With Me.ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With
        Dim itmBtn As ToolStripItem
        Dim itmSep As ToolStripSeparator
        itmBtn = Me.ToolStripGrid_.Items.Add("Add New Lien", Registrar.Instance.GetImage("imgAdd"))
        itmBtn.Name = MenuAdd
        itmSep = New ToolStripSeparator()
        Me.ToolStripGrid_.Items.Add(itmSep)
        itmBtn = Me.ToolStripGrid_.Items.Add(MenuEdit, My.Resources.Main.edit)
        itmBtn.Name = MenuEdit
        itmSep = New ToolStripSeparator()
        Me.ToolStripGrid_.Items.Add(itmSep)
        itmBtn = Me.ToolStripGrid_.Items.Add("Submit Order", Registrar.Instance.GetImage("imgExport"))
        itmBtn.Name = MenuSubmit
        itmSep = New ToolStripSeparator()
        Me.ToolStripGrid_.Items.Add(itmSep)
        itmBtn = Me.ToolStripGrid_.Items.Add(MenuDelete, Registrar.Instance.GetImage("imgDelete"))
        itmBtn.Name = MenuDelete
        itmSep = New ToolStripSeparator()
        Me.ToolStripGrid_.Items.Add(itmSep)
        itmBtn = Me.ToolStripGrid_.Items.Add(MenuPrint, Registrar.Instance.GetImage("imgPrint"))
        itmBtn.Name = MenuPrint
        itmSep = New ToolStripSeparator()
        Me.ToolStripGrid_.Items.Add(itmSep)
        itmBtn = Me.ToolStripGrid_.Items.Add("Get Order Status", Registrar.Instance.GetImage("imgImport"))
        itmBtn.Name = MenuOrderStatus
        ' SendToBack puts the toolbar first in docking order, so it takes the top edge of the
        ' group before any other docked control.
        Me.grpTrack_.Controls.Add(Me.ToolStripGrid_)
        Me.ToolStripGrid_.SendToBack()
    End Sub

    Private Sub RefreshTabs()
        Dim TabNum As Int32 = 0
        Try
            ' A failure while clearing the tabs is ignored and the rebuild continues. Nothing is
            ' selected first, as in the sellers list: a removed page holding the focus would leave
            ' the next first page hidden.
            Me.tabMain_.SelectedIndex = -1
            Me.tabMain_.TabPages.Clear()
        Catch ex As Exception

        End Try
        ' Pages are numbered by list order, so after a deletion the remaining tabs are renumbered
        ' 1..n with no gaps.
        For Each trackItem As Track In TracksListBO_
            TabNum += 1
            AddNewTab(trackItem, TabNum, False)
        Next
        SetTrackMenu()
    End Sub

    ''' <summary>
    ''' Delete is shown only with more than one track, so at least one track always remains; for
    ''' example, deleting from two tracks leaves one and hides Delete. Add stays enabled while the
    ''' count is below Constants.MaxLienPerOrderCnt. Once submitted, Add and Submit are disabled,
    ''' Delete is hidden, and only Edit and Print appear.
    ''' </summary>
    Private Sub SetTrackMenu()
        Dim Submitted As Boolean = ReleaseTrackBO_.IsReleaseTrackSubmitted
        With Me.ToolStripGrid_
            .Items(MenuDelete).Visible = TracksListBO_.Count > 1 And Not Submitted
            .Items(MenuSubmit).Enabled = Not Submitted
            .Items(MenuAdd).Enabled = TracksListBO_.Count < Constants.MaxLienPerOrderCnt And Not Submitted
            .Items(MenuEdit).Visible = Submitted
            .Items(MenuPrint).Visible = Submitted
        End With
    End Sub

    Private Sub AddNewTrack()
        Dim TabNum As Int32
        ' The new page's number is the current page count plus one, which matches its list
        ' position because RefreshTabs numbers pages 1..n in list order.
        TabNum = Me.tabMain_.TabPages.Count + 1
        ' If the list refuses the addition and throws, no tab is created and the click handler
        ' shows the message.
        Dim newTrack As Track = Me.TracksListBO_.Add()
        AddNewTab(newTrack, TabNum, True)
    End Sub

    Private Sub AddNewTab(ByVal TrackBO As Track, ByVal TabNum As Int32, ByVal SelectTab As Boolean)
        Dim tab As New TabPage
        ' The page is added to the tab control before its properties are set, and its Tag links it
        ' back to the track for DeleteTrack and SelectedTrackID.
        Me.tabMain_.Controls.Add(tab)
        With tab
            .Name = "tabTrack" & TabNum
            .Text = "Lien " & TabNum
            .Tag = TrackBO.LienID
            .UseVisualStyleBackColor = True
            .AutoScroll = True
        End With
        AddTrackCtrl(TrackBO, tab)
        If SelectTab Then Me.tabMain_.SelectedTab = tab
    End Sub

    Private Sub AddTrackCtrl(ByVal TrackBO As Track, ByVal ParentControl As TabPage)
        ' Each page owns exactly one ucTrack, bound to the track it shows; SaveToCache later finds
        ' it among the page's direct children.
        Dim Ctrl As New ucTrack(TrackBO)
        With Ctrl
            .Dock = DockStyle.Top
            .BringToFront()
        End With
        ParentControl.Controls.Add(Ctrl)
    End Sub

    ''' <summary>
    ''' Removes the track found by the selected tab's LienID, but leaves the tabs untouched, so the
    ''' caller must call RefreshTabs afterwards to rebuild the pages and the menu.
    ''' </summary>
    Private Sub DeleteTrack()
        Me.TracksListBO_.Remove(Me.TracksListBO_(Me.tabMain_.SelectedTab.Tag.ToString))
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim Msg As String = ""
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    AddNewTrack()
                    SetTrackMenu()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case MenuEdit
                RaiseEvent OnEditOrder()

            Case MenuDelete
                Try
                    Msg = "Delete selected Track information. Continue?"
                    ' The second button, No, is the default, so pressing Enter does not delete.
                    If MessageBox.Show(Msg, MenuDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Me.DeleteTrack()
                        Me.RefreshTabs()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case MenuSubmit
                Try
                    Dim Proceed As Boolean = False
                    RaiseEvent OnSubmitOrder(Proceed)
                    If Proceed Then
                        Dim fpwd As frmFilerPwd
                        fpwd = New frmFilerPwd(ReleaseTrackBO_, frmFilerPwd.PwdFor.Submit)
                        With fpwd
                            .ShowDialog()
                            ' Runs only if the user confirmed in the password dialog; the password
                            ' entered there is passed straight to SubmitOrder.
                            If .SubmitClicked Then
                                Me.ReleaseTrackBO_.SubmitOrder(.FilerPasswrod)

                                MessageBox.Show("Order Submitted Successfully. You must print Fabrikam invoice and payoff letters" & _
                                                vbCrLf & "and follow instructions. We will begin tracking the order upon receipt of payment.")

                                ' The inner Try keeps a failure while saving the filer key from
                                ' skipping the print step, since the order has already been
                                ' submitted at this point.
                                Try
                                    Dim DefSettings As New DefaultRTSettings
                                    DefSettings.SaveFilerIdKey("<FILER_ID_KEY>", .FilerPasswrod, .RememberMe)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                                Me.PrintRTDocs()
                            End If
                        End With
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MenuPrint
                Try
                    Me.PrintRTDocs()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MenuOrderStatus
                Try
                    Dim fStatusOpt As frmStatusRptOptions
                    fStatusOpt = New frmStatusRptOptions(ReleaseTrackBO_)
                    With fStatusOpt
                        .ShowDialog()
                        If .SubmitClicked Then
                            Cursor.Current = Cursors.WaitCursor
                            Dim dt As DataTable = Nothing
                            ' The dialog's choice decides between the current order's status and
                            ' the filer's orders in the chosen date range; both calls take the
                            ' filer ID and password from the dialog.
                            Select Case .ReportFor
                                Case frmStatusRptOptions.FileOption.Current
                                    dt = Me.ReleaseTrackBO_.GetOrderStatus(.FilerFedID, .FilerPasswrod)
                                Case frmStatusRptOptions.FileOption.DateRange
                                    dt = Me.ReleaseTrackBO_.GetFilerOrders(.FilerFedID, .FilerPasswrod, .FromDate, .ToDate)
                            End Select
                            ' The wait cursor is reset before the result window opens; the outer
                            ' Catch resets it as well when a query throws.
                            Cursor.Current = Cursors.Default

                            Dim StatusView As New frmViewOrderStatus(dt)
                            With StatusView
                                .ShowDialog()
                                If .PrintClicked Then
                                    ' The same DataTable shown in the status view is passed to the
                                    ' text control for printing.
                                    Dim prntTextControl As New Print.frmTextControl(dt, PrintBase.PrintType.ReleaseLiens)
                                    prntTextControl.ShowDialog()
                                End If
                            End With
                        End If

                    End With
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

        End Select                   ' e.ClickedItem.Name
    End Sub

    ''' <summary>
    ''' The print option dialog decides whether the invoice, the payoff letters or both are printed,
    ''' and the template is built from the parent Purchase rather than from the release track.
    ''' </summary>
    Private Sub PrintRTDocs()
        Dim fPrintOpt As New frmPrintOption(Me.ReleaseTrackBO_)
        With fPrintOpt
            .ShowDialog()
            If .ContinuePrinting Then
                Dim tmpInvoice As Print.IucTxControl = New Print.ucRTInvPayoff(ParentBO_, .PrintInvoice, .PrintPayoff)
                Dim TextControl As New Print.frmTemplateTextControl(tmpInvoice)
                TextControl.ShowDialog()
            End If
        End With
    End Sub                   ' PrintRTDocs

    ''' <summary>
    ''' Replaces both stored references and rebuilds every page and its ucTrack from the new list,
    ''' so the existing editor controls are discarded.
    ''' </summary>
    Friend Sub RefreshControl(ByVal RTractBO As BO.ReleaseTrack)
        Me.ReleaseTrackBO_ = RTractBO
        Me.TracksListBO_ = ReleaseTrackBO_.TracksList
        Me.RefreshTabs()
    End Sub           ' RefreshControl

    ''' <summary>
    ''' These explicit implementations forward to the Friend methods, letting callers that only hold
    ''' an IRTrackControl refresh or save the control.
    ''' </summary>
    Private Sub IRTrackControl_RefreshControl(ByVal RTractBO As BO.ReleaseTrack) Implements IRTrackControl.RefreshControl
        Me.RefreshControl(RTractBO)
    End Sub

    ''' <summary>
    ''' Only controls placed directly on a tab page are checked, which is where AddTrackCtrl puts
    ''' each ucTrack.
    ''' </summary>
    Friend Sub SaveToCache()
        For Each tab As TabPage In Me.tabMain_.TabPages
            For Each ctrl As Control In tab.Controls
                If TypeOf ctrl Is ucTrack Then
                    CType(ctrl, ucTrack).SaveToCache()
                End If
            Next
        Next
    End Sub

    Private Sub IRTrackControl_SaveToCache() Implements IRTrackControl.SaveToCache
        Me.SaveToCache()
    End Sub
End Class

''' <summary>
''' Lets a host refresh this control from a release track, or make it save its editors, without
''' depending on the concrete control type.
''' </summary>
Public Interface IRTrackControl
    Sub RefreshControl(ByVal RTractBO As BO.ReleaseTrack)
    Sub SaveToCache()
End Interface
