' Shows a purchase's 1099-S sellers as one tab per seller, each hosting a ucSeller editor, with a
' tool strip to add, delete, submit and print. The constructor builds the tool strip and then
' calls RefreshControl, which takes the sellers list from the given 1099s object and rebuilds the
' tabs. Each tab's Tag holds the seller's TransID, and the menu actions find the current seller by
' indexing the sellers list with the selected tab's tag. The mbClearingTabs flag keeps
' SetSellerMenu from running while pages are being removed. Print and submit raise events to the
' host first, and submit continues only if the host sets its ByRef flag.
Option Strict On

Imports ElbeZa.Registrar
Imports ElbeZa.HUD.BO

Public Class ucSellersList

    Implements I1099sControl

    Public Delegate Sub OnPrintClickEventHandler()
    Public Event OnPrintClick As OnPrintClickEventHandler

    ''' <summary>
    ''' Proceed is passed ByRef and starts False at the raise site, so the submit dialog opens only
    ''' if a handler sets it to True.
    ''' </summary>
    Public Delegate Sub OnSubmitClickEventHandler(ByRef Proceed As Boolean)
    Public Event OnSubmitClick As OnSubmitClickEventHandler

    ''' <summary>
    ''' These constants are the Name of each tool strip item. ItemClicked dispatches on them and
    ''' SetSellerMenu indexes Items by them, so they must stay unique. MenuDelete also serves as the
    ''' item's text and the confirmation caption.
    ''' </summary>
    Private Const MenuAdd As String = "Add"
    Private Const MenuDelete As String = "Delete"
    Private Const MenuSubstitutePrint As String = "PrintSubstitute"
    Private Const MenuExceptionPrint As String = "PrintException"
    Private Const MenuSubmit As String = "Submit"
    Private Const MenuSubmissionReport As String = "SubmissionReport"
    Private WithEvents ToolStripGrid_ As ToolStrip

    Private _1099sBO_ As BO._1099s
    Private SellersListBO_ As SellersList
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' True only while RefreshTabs clears the pages. SelectedIndexChanged skips the menu update
    ''' while it is set, so the menu is not recomputed against pages that are being removed.
    ''' </summary>
    Private mbClearingTabs As Boolean = False
#Region "Local Property"
    ''' <summary>
    ''' Returns the TransID string that AddNewTab stored in the tag. There is no check for an empty
    ''' selection here, so callers rely on a page being selected.
    ''' </summary>
    Friend ReadOnly Property SelectedSellerID() As String
        Get
            Return tabMain_.SelectedTab.Tag.ToString
        End Get
    End Property
#End Region

#Region "Initizalization"
    ''' <summary>
    ''' The tool strip must exist before RefreshControl, because RefreshTabs ends in SetSellerMenu,
    ''' which indexes ToolStripGrid_.Items by name.
    ''' </summary>
    Public Sub New(ByVal ParentBO As Purchase)


        InitializeComponent()

        ParentBO_ = ParentBO

        Me.InitSellersToolStrip()

        Me.RefreshControl(ParentBO._1099sBO)

    End Sub
#End Region

#Region "Menu Initialization"
    Private Sub InitSellersToolStrip()

        ToolStripGrid_ = New ToolStrip
        ' Mono raises the click of an item in the overflow on the overflow's drop-down only, so it
        ' is handled there too, like a visible item. The drop-down closes first: Mono closes it only
        ' after the click's handlers, and not once a dialog they open has taken the mouse away.
        AddHandler ToolStripGrid_.OverflowButton.DropDown.ItemClicked, Sub(sender, e) ToolStripGrid_.OverflowButton.HideDropDown()
        ' Visible items reach the same handler through its Handles clause; this line covers items
        ' pushed into the overflow.
        AddHandler ToolStripGrid_.OverflowButton.DropDown.ItemClicked, AddressOf ToolStripGrid__ItemClicked
        With ToolStripGrid_.Items

            .Clear()
        End With
        ToolStripGrid_.Dock = DockStyle.Top

        Dim SellerMenu As ToolStripItem
        Dim SellerSep As ToolStripSeparator

        ' Items.Add(text, image) returns the new item. Its Name is set so the click dispatch and
        ' SetSellerMenu can find it; the text is only what the user sees.
        SellerMenu = Me.ToolStripGrid_.Items.Add("Add New Seller", Registrar.Instance().GetImage("imgAdd"))
        SellerMenu.Name = MenuAdd
        SellerSep = New ToolStripSeparator
        ToolStripGrid_.Items.Add(SellerSep)

        SellerMenu = Me.ToolStripGrid_.Items.Add("Submit 1099-S", Registrar.Instance().GetImage("imgExport"))
        SellerMenu.Name = MenuSubmit
        SellerSep = New ToolStripSeparator
        ToolStripGrid_.Items.Add(SellerSep)

        SellerMenu = Me.ToolStripGrid_.Items.Add("Print 1099-S Substitute Form", Registrar.Instance().GetImage("imgPrint"))
        SellerMenu.Name = MenuSubstitutePrint
        SellerSep = New ToolStripSeparator
        ToolStripGrid_.Items.Add(SellerSep)

        SellerMenu = Me.ToolStripGrid_.Items.Add("Print 1099-S Exemption Form", Registrar.Instance().GetImage("imgPrint"))
        SellerMenu.Name = MenuExceptionPrint
        SellerSep = New ToolStripSeparator
        ToolStripGrid_.Items.Add(SellerSep)

        SellerMenu = Me.ToolStripGrid_.Items.Add("1099-S Submission Report", Registrar.Instance().GetImage("imgPrint"))
        SellerMenu.Name = MenuSubmissionReport
        SellerSep = New ToolStripSeparator
        ToolStripGrid_.Items.Add(SellerSep)

        SellerMenu = Me.ToolStripGrid_.Items.Add(MenuDelete, Registrar.Instance().GetImage("imgDelete"))
        SellerMenu.Name = MenuDelete

        Me.grpSeller_.Controls.Add(ToolStripGrid_)
        ' Docked controls at the back of the z-order are laid out first, so the strip claims the
        ' top edge of the group before the other docked children.
        ToolStripGrid_.SendToBack()

    End Sub
#End Region

#Region "Populate Sellers Tab"
    Private Sub RefreshTabs()
        ' Tabs are numbered 1..n in list order on every rebuild, so the captions always run
        ' without gaps.
        Dim iCounter As Integer = 0

        Try
            mbClearingTabs = True
            ' Nothing selected first: removing a page that holds the focus hands it to the tab
            ' control, which would read a selected page of the emptied list and leave the next
            ' first page hidden (blank until the tab is re-entered).
            tabMain_.SelectedIndex = -1
            ' Any error while clearing is swallowed, and Finally always resets the flag so later
            ' selection changes update the menu again.
            tabMain_.TabPages.Clear()
        Catch ex As Exception
            ' do nothing
        Finally
            mbClearingTabs = False
        End Try

        Dim SellerBO As Seller

        For Each SellerBO In Me.SellersListBO_
            iCounter = iCounter + 1
            AddNewTab(SellerBO, iCounter, False)
        Next
        ' Runs once more after all pages exist, so the menu matches the final selection even if
        ' adding pages raised no selection change.
        SetSellerMenu()
    End Sub
#End Region

#Region "Tab Operations"
    ''' <summary>
    ''' Does nothing when no page is selected, leaving the previous menu state. Delete is shown only
    ''' when there are at least two sellers and the selected one has a blank confirmation ID, and
    ''' Submit is enabled only for a blank ID. For example, with two sellers and ID "  ", the ID
    ''' trims to empty, so Delete shows and Submit is enabled. With ID "A1", Delete hides and Submit
    ''' is disabled.
    ''' </summary>
    Private Sub SetSellerMenu()
        If tabMain_.TabPages.Count > 0 AndAlso tabMain_.SelectedTab Is Nothing = False Then
            Dim ConfirmationID As String = SellersListBO_(tabMain_.SelectedTab.Tag.ToString).ConfirmationID
            With ToolStripGrid_
                .Items(MenuDelete).Visible = (Me.SellersListBO_.Count > 1) And (ConfirmationID.Trim.Length = 0)
                .Items(MenuSubmit).Enabled = (ConfirmationID.Trim.Length = 0)
            End With
        End If
    End Sub

    Private Sub AddNewSeller()
        Dim NewSellerBO As Seller
        ' The new page is numbered after the existing ones, e.g. with 2 pages it becomes "Seller
        ' 3".
        Dim iTabNum As Integer = Me.tabMain_.TabPages.Count + 1

        NewSellerBO = Me.SellersListBO_.Add
        ' Selecting the new page raises SelectedIndexChanged, which refreshes the menu for this
        ' seller.
        AddNewTab(NewSellerBO, iTabNum, True)
    End Sub

    Private Sub AddNewTab(ByVal SellerBO As Seller, ByVal TabNum As Integer, ByVal SelectTab As Boolean)
        Dim SellerTab As New TabPage
        With SellerTab
            .Name = "tabSeller" & CStr(TabNum)
            .Text = "Seller " & CStr(TabNum)
            ' TransID is the key that every later lookup passes to the sellers list indexer.
            .Tag = SellerBO.TransID
            .UseVisualStyleBackColor = True
            .AutoScroll = True
        End With
        ' Added once the tag is set: adding the first page selects it, and the selection reads the tag.
        With tabMain_
            .Controls.Add(SellerTab)
        End With

        AddSellerCtrl(SellerBO, SellerTab)
        If SelectTab Then
            Me.tabMain_.SelectedTab = SellerTab
        End If
    End Sub

    Private Sub AddSellerCtrl(ByVal SellerBO As Seller, ByVal ParentControl As TabPage)
        Dim NewSellerCtrl As New ucSeller(SellerBO)
        With NewSellerCtrl
            ' Docked to the top, the editor keeps its own height, and the page's AutoScroll
            ' scrolls it when it is taller than the tab.
            .Dock = DockStyle.Top
            .BringToFront()
        End With
        ParentControl.Controls.Add(NewSellerCtrl)
    End Sub

    Private Sub DeleteSeller()
        ' Removes the seller from the list only. The caller rebuilds the tabs, which renumbers
        ' them: deleting Seller 2 of 3 makes the former Seller 3 "Seller 2".
        Me.SellersListBO_.Remove(SellersListBO_(tabMain_.SelectedTab.Tag.ToString))
    End Sub
#End Region

#Region "Menu Item Operations"
    ''' <summary>
    ''' Each branch catches its own exceptions and reports them in a message box, so a failed action
    ''' never leaves the handler.
    ''' </summary>
    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim sMsg As String = ""

        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    sMsg = "For multiple sellers, who are not husband and wife, you must file a separate 1099-S form for each seller" + vbNewLine + _
                        "and allocate the gross proceeds (information provided at closing) accordingly." + vbNewLine + _
                        "If you are electronically submitting 1099-S to Northwind Filing, you must make separate submission" + vbNewLine + _
                        "and obtain separate confirmation number for each Seller." + vbNewLine + _
                        "For further details, please click on Help button or review IRS filing requirements."
                    MessageBox.Show(sMsg, "New Seller", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    AddNewSeller()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
            Case MenuDelete
                Try
                    sMsg = "Delete selected Seller information. Continue?"
                    ' Button2 makes No the default, so pressing Enter does not delete.
                    If MessageBox.Show(sMsg, MenuDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        DeleteSeller()
                        Me.RefreshTabs()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
            Case MenuSubstitutePrint, MenuExceptionPrint
                Try
                    ' Raised before validation, so host handlers run first; a failure in
                    ' ValidateSavingData skips everything below and shows an Error box.
                    RaiseEvent OnPrintClick()
                    _1099sBO_.ValidateSavingData()

                    Dim PrintOption As PrintBase.PrintType = PrintBase.PrintType.None
                    Dim Option6NASelected As Boolean = False

                    If e.ClickedItem.Name = MenuSubstitutePrint Then
                        PrintOption = PrintBase.PrintType.n1099AndCert
                    Else
                        ' For the exemption form, the dialog's choice decides the print type.
                        ' Choosing the substitute form means the seller is not exempt, so it
                        ' throws with that message instead of printing.
                        Dim frmPrintOpt As New frmPrintOption
                        With frmPrintOpt
                            .ShowDialog()
                            PrintOption = .SelectedPrintOption
                            Option6NASelected = .Option6NASelected

                            If PrintOption = PrintBase.PrintType.n1099AndCert Then
                                Throw New Exception("Based on Seller assurances selected, you are required to file 1099-S return.")
                            End If
                        End With
                    End If

                    ' None means nothing was chosen to print, so no form opens.
                    If PrintOption <> PrintBase.PrintType.None Then
                        Try
                            Select Case PrintOption
                                Case PrintBase.PrintType.SellerExemption
                                    Me._1099sBO_.ValidatePrintingData(I1099sXml.PrintingForm.Exemption, SelectedSellerID)
                                Case PrintBase.PrintType.n1099AndCert
                                    Me._1099sBO_.ValidatePrintingData(I1099sXml.PrintingForm.Substitute, SelectedSellerID)
                            End Select
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                        Dim frmTextExcCtrl As New Print.frmTextControl(ParentBO_, PrintOption, SelectedSellerID, Option6NASelected)
                        frmTextExcCtrl.ShowDialog()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MenuSubmit
                Try
                    Dim bProceed As Boolean = False
                    RaiseEvent OnSubmitClick(bProceed)
                    If bProceed Then
                        Dim SellerID As String = Me.tabMain_.SelectedTab.Tag.ToString

                        ' The seller is looked up by the tab's tag, which is its TransID, so the
                        ' TransID passed equals SellerID.
                        Dim ffb1099 As New frmSubmit1099s(Me._1099sBO_, Me.SellersListBO_(SellerID).TransID)
                        With ffb1099
                            .ShowDialog()
                            ' After a successful submission, the substitute form for the same
                            ' seller opens at once.
                            If .Is1099sSuccessful Then
                                Print1099s(SellerID)
                            End If
                        End With
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MenuSubmissionReport
                Try
                    Dim frmFiler1099 As New frmFiler1099sRpt(Me._1099sBO_)
                    With frmFiler1099
                        .ShowDialog()
                        If .Is1099sDataRetSuccessful Then
                            Dim Filer1099sDT As DataTable = .Filer1099sData
                            ' An empty result is turned into an exception so the outer Catch shows
                            ' it with the date range the dialog reports.
                            If Filer1099sDT.Rows.Count <= 0 Then
                                Throw New Exception("No 1099-S submission found between " & .DateRange1099s & ".")
                            End If
                            PrintFiler1099sReport(Filer1099sDT)
                        End If
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub
#End Region

#Region "Printing"
    Private Sub PrintFiler1099sReport(ByVal Filer1099sDT As DataTable)
        Dim ReportCtrl As New Print.frmTextControl(Filer1099sDT, PrintBase.PrintType.Filer1099sRpt)
        ReportCtrl.ShowDialog()
    End Sub

    Private Sub Print1099s(ByVal SellerID As String)
        ' Always prints the substitute form with Option6NASelected False, as used after a
        ' successful submission.
        Dim ReportCtrl As New Print.frmTextControl(ParentBO_, PrintBase.PrintType.n1099AndCert, SellerID, False)
        ReportCtrl.ShowDialog()
    End Sub
#End Region

#Region "Refresh Control"
    ''' <summary>
    ''' Replaces both the 1099s object and its sellers list, then rebuilds every tab. The old
    ''' ucSeller editors are discarded with their pages.
    ''' </summary>
    Friend Overloads Sub RefreshControl(ByVal _1099sBO As BO._1099s) Implements I1099sControl.RefreshControl
        Me._1099sBO_ = _1099sBO
        Me.SellersListBO_ = Me._1099sBO_.SellersList
        RefreshTabs()
    End Sub
#End Region

#Region "Save To Cache"
    Friend Overloads Sub SaveToCache() Implements I1099sControl.SaveToCache
        Dim ctrl As Control
        Dim tabPage As TabPage
        ' Walks every page, not just the selected one, so all sellers' editors save their values.
        For Each tabPage In tabMain_.TabPages
            For Each ctrl In tabPage.Controls
                If TypeOf ctrl Is ucSeller Then
                    CType(ctrl, ucSeller).SaveToCache()
                End If
            Next
        Next

    End Sub
#End Region

    Private Sub tabMain__SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMain_.SelectedIndexChanged
        Try
            ' Errors from the menu update, such as a tag missing from the sellers list, surface as
            ' an Error box rather than escaping the event.
            If mbClearingTabs = False Then
                Me.SetSellerMenu()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
