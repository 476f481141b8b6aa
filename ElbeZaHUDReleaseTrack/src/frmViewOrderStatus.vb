' Shows a supplied DataTable in a read-only grid and records whether the user closed the form with
' Print. The constructor keeps the table and builds the grid inside the panel. Load binds the
' table, which raises InitializeLayout, where every column is hidden and ten named columns are
' shown in a fixed order. The document column gets a link editor whose clicks open only absolute
' http or https addresses. Callers read PrintClicked once the form has closed.
Option Strict On
Option Explicit On

Imports Infragistics.Win.FormattedLinkLabel
Imports Infragistics.Win.UltraWinGrid

Public Class frmViewOrderStatus
    Private WithEvents grdData_ As UltraGrid
    Private DataDT_ As DataTable = Nothing
    ''' <summary>
    ''' Taken from the document column's editor during InitializeLayout; it stays Nothing if that
    ''' editor is not a FormattedLinkEditor, and then no link clicks are handled.
    ''' </summary>
    Private WithEvents LinkEditor_ As FormattedLinkEditor
    ''' <summary>
    ''' Only the Print button sets this; closing any other way leaves it False.
    ''' </summary>
    Private PrintClicked_ As Boolean = False
#Region "Constructor"
    Sub New(ByVal DataDT As DataTable)
        MyBase.New()
        InitializeComponent()
        DataDT_ = DataDT
        ' Must come after InitializeComponent, because the grid is added to pnlGrid_, which that
        ' call creates.
        InitDataGrid()
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property PrintClicked() As Boolean
        Get
            Return PrintClicked_
        End Get
    End Property
#End Region

    Private Sub frmViewOrderStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding here raises InitializeLayout, which hides and arranges the columns.
        grdData_.DataSource = DataDT_
    End Sub

#Region "Init UltraGrid"
    Private Sub InitDataGrid()
        'Init Grid Control
        grdData_ = New UltraGrid
        grdData_.Dock = DockStyle.Fill
        pnlGrid_.Controls.Add(grdData_)
        ' Bringing it to the front makes it dock last, so Fill takes only the space other docked
        ' controls in the panel leave.
        grdData_.BringToFront()
        'Init Grid Behaviour and Layout
        Main.InitGrid(Me.grdData_)
    End Sub
#End Region

#Region "Button Events"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint_.Click
        Try
            ' The flag is set before Close so that the caller sees it once the form is gone.
            PrintClicked_ = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Init UltraGrid Layout"
    Private Sub grdData__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdData_.InitializeLayout
        Dim Columns As ColumnsCollection = e.Layout.Bands(0).Columns
        ' Hiding every column first keeps any column not named below out of view; each name below
        ' must be a column of the bound table.
        Dim ColEnum As ColumnEnumerator = Columns.GetEnumerator()
        While (ColEnum.MoveNext)
            Dim Col As UltraGridColumn = ColEnum.Current
            Col.Hidden = True
        End While
        'ConfirmationNum
        With Columns("ConfirmationNum")
            .Header.Caption = "Confirmation #"
            .Header.VisiblePosition = 0
            .Hidden = False
        End With
        'PayoffDt
        With Columns("PayoffDt")
            .Header.Caption = "Payoff Date"
            .Style = ColumnStyle.Date
            .Header.VisiblePosition = 1
            .Hidden = False
        End With
        'FileNum
        With Columns("FileNum")
            .Header.Caption = "File #"
            .Header.VisiblePosition = 2
            .Hidden = False
        End With
        'Borrower
        With Columns("Borrower")
            .Header.Caption = "Borrower"
            .Header.VisiblePosition = 3
            .Hidden = False
        End With
        'PayoffEntity
        With Columns("PayoffEntity")
            .Header.Caption = "Payoff Entity"
            .Header.VisiblePosition = 4
            .Hidden = False
        End With
        'LoanNum
        With Columns("LoanNum")
            .Header.Caption = "Loan #"
            .Header.VisiblePosition = 5
            .Hidden = False
        End With
        'Status
        With Columns("Status")
            .Header.Caption = "Status"
            .Header.VisiblePosition = 6
            .Hidden = False
        End With
        'VendorStatusDesc
        With Columns("VendorStatusDesc")
            .Header.Caption = "Description"
            .Header.VisiblePosition = 7
            .Hidden = False
        End With
        'VendorNote
        With Columns("VendorNote")
            .Header.Caption = "Notes"
            .Header.VisiblePosition = 8
            .Hidden = False
        End With
        'VendorDocLink
        With Columns("VendorDocLink")
            .Header.Caption = "Document"
            .Header.VisiblePosition = 9
            .Hidden = False
            .Style = ColumnStyle.FormattedLinkLabel
            ' TryCast yields Nothing rather than throwing when the editor is of another type.
            LinkEditor_ = TryCast(.Editor, FormattedLinkEditor)
        End With
    End Sub
#End Region
#Region "Link Clicked"
    Private Sub LinkEditor__LinkClicked(ByVal sender As Object, ByVal e As Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs) Handles LinkEditor_.LinkClicked
        Try
            Dim LinkUri As Uri = Nothing
            If Not Uri.TryCreate(e.LinkText, UriKind.Absolute, LinkUri) Then Return
            If LinkUri.Scheme <> Uri.UriSchemeHttp AndAlso LinkUri.Scheme <> Uri.UriSchemeHttps Then Return
            System.Diagnostics.Process.Start(LinkUri.AbsoluteUri)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
