' Hosts nine child pages in a tab control, creating each one when the control loads and docking it
' to fill its own tab page. RefreshControl passes the refresh down to every page in a fixed order.
' Selecting the Assets or Liabilities tab refreshes only that page. SelectTab and ChangeTab move
' the selection by page name or by one step. The page fields stay Nothing until Load has run, so
' calling RefreshControl earlier throws.
Namespace Controls
Partial Public Class CISPagesTabs
    Implements ICISControl

    Private WithEvents PartA_ As PartA
    Private WithEvents PartB_ As PartB
    Private WithEvents PartC1ToC4_ As PartC1ToC4
    Private WithEvents PartC5_ As PartC5
    Private WithEvents PartDAToDB_ As PartDAToDB
    Private WithEvents PartDC_ As PartDC
    Private WithEvents CaseAssets_ As ucAssets
    Private WithEvents CaseLiabilities_ As ucLiabilities
    Private WithEvents PartF_ As PartF

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        ' Calls each page in the same order they are built in LoadAllControls, so no page is
        ' skipped.
        PartA_.RefreshControl()
        PartB_.RefreshControl()
        PartC1ToC4_.RefreshControl()
        PartC5_.RefreshControl()
        PartDAToDB_.RefreshControl()
        PartDC_.RefreshControl()
        CaseAssets_.RefreshControl()
        CaseLiabilities_.RefreshControl()
        PartF_.RefreshControl()
    End Sub

    Public Sub SelectTab(ByVal TabName As String)
        ' The string indexer matches a tab page's Name property, not its caption, so TabName must
        ' be a page Name.
        tabCisPages_.SelectedTab = tabCisPages_.TabPages(TabName.ToString)
    End Sub

    Private Sub CISPagesTabs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadAllControls()
    End Sub

    Private Sub LoadAllControls()
        '1. Part A
        PartA_ = New PartA
        PartA_.Dock = DockStyle.Fill
        tabPartA_.Controls.Add(PartA_)

        '2. Part B
        PartB_ = New PartB
        PartB_.Dock = DockStyle.Fill
        tabPartB_.Controls.Add(PartB_)

        '3. PartC1ToC4
        PartC1ToC4_ = New PartC1ToC4
        PartC1ToC4_.Dock = DockStyle.Fill
        tabPartC1ToC4_.Controls.Add(PartC1ToC4_)

        '4. PartC5
        PartC5_ = New PartC5
        PartC5_.Dock = DockStyle.Fill
        tabPartC5_.Controls.Add(PartC5_)

        '5. PartDAToDB
        PartDAToDB_ = New PartDAToDB
        PartDAToDB_.Dock = DockStyle.Fill
        tabPartDaToDb_.Controls.Add(PartDAToDB_)

        '6. PartDC
        PartDC_ = New PartDC
        PartDC_.Dock = DockStyle.Fill
        tabPartDc_.Controls.Add(PartDC_)

        '7. Assets
        CaseAssets_ = New ucAssets
        CaseAssets_.Dock = DockStyle.Fill
        tabAssets_.Controls.Add(CaseAssets_)

        '8. Liabilities
        CaseLiabilities_ = New ucLiabilities
        CaseLiabilities_.Dock = DockStyle.Fill
        tabLiabilities_.Controls.Add(CaseLiabilities_)

        '9. PartF
        PartF_ = New PartF
        PartF_.Dock = DockStyle.Fill
        tabPartF_.Controls.Add(PartF_)
    End Sub

    Public Sub ChangeTab(ByVal MoveTo As Common.ChangeTabTo)
        Select Case MoveTo
            Case Common.ChangeTabTo.Previous
                ' The index is clamped with no wraparound: Previous at index 0 does nothing, and
                ' with TabCount 9, Next at index 8 does nothing.
                If tabCisPages_.SelectedIndex > 0 Then
                    tabCisPages_.SelectedIndex = tabCisPages_.SelectedIndex - 1
                End If
            Case Common.ChangeTabTo.Next
                If tabCisPages_.SelectedIndex < tabCisPages_.TabCount - 1 Then
                    tabCisPages_.SelectedIndex = tabCisPages_.SelectedIndex + 1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only the Assets and Liabilities pages are refreshed on selection, matched by page Name.
    ''' Errors are shown, not rethrown.
    ''' </summary>
    Private Sub tabCisPages__Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tabCisPages_.Selected
        Try

            Select Case e.TabPage.Name
                Case tabAssets_.Name
                    CaseAssets_.RefreshControl()
                Case tabLiabilities_.Name
                    CaseLiabilities_.RefreshControl()
            End Select

        Catch ex As Exception
            ' The tab has already changed when this runs, so a failed refresh leaves the new page
            ' selected.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
End Namespace
