' A dialog that lists the case's Part A children in a grid so their CP, NCP and total overnight
' counts can be edited, and reports whether the user confirmed. The constructor builds a new grid
' inside the panel, and Load binds it through a BindingSource to a DataView chosen by Party_. The
' grid's layout event hides every column and then shows a computed name column and three numeric
' columns; the row event fills in each child's name. OK sets the flag that callers read through
' ApplyOvernightChanges, while Cancel leaves it False. Edits go through the binding to the
' children data, and this form neither copies nor reverts them.
Imports ElbeZa.CIS.Common

Public Class frmOvernightAllocator


    Private Const colName As String = "Name"

    ''' <summary>
    ''' Stays False unless OK is clicked, so closing by Cancel or the window's close box reports no
    ''' changes to apply.
    ''' </summary>
    Private ApplyOvernightChanges_ As Boolean = False

    Private moDataProvider_ As Data.IDataProvider
    Private CaseManager_ As BO.CaseManager

    Private Party_ As Common.ChildParty = Common.ChildParty.OverrnightsTotal

    ''' <summary>
    ''' WithEvents lets the InitializeLayout and InitializeRow handlers follow whichever grid
    ''' instance InitChildrenGrid assigns here.
    ''' </summary>
    Private WithEvents grdChildren_ As Infragistics.Win.UltraWinGrid.UltraGrid


    Private WithEvents ChildrenBO_ As BO.CaseChildren
    Private WithEvents ChildrenDataBinder_ As BindingSource


    Public Sub New()

        InitializeComponent()

        InitChildrenGrid()

    End Sub

    Public ReadOnly Property ApplyOvernightChanges() As Boolean
        Get
            Return ApplyOvernightChanges_
        End Get
    End Property

    Private Sub InitChildrenGrid()
        ' Removing any earlier grid first keeps a repeated call from leaving two grids stacked in
        ' the panel.
        If pnlGrid_.Controls.Contains(grdChildren_) Then
            pnlGrid_.Controls.Remove(grdChildren_)
        End If

        grdChildren_ = New Infragistics.Win.UltraWinGrid.UltraGrid()
        InitGrid(grdChildren_)

        With grdChildren_.DisplayLayout
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            .TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        End With

        pnlGrid_.Controls.Add(grdChildren_)
        With grdChildren_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub frmOvernightAllocator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshChildrenGrid()
    End Sub

    Private Sub RefreshChildrenGrid()
        ' The provider, binder and manager are created only on the first call, and later calls
        ' just rebind. ChildrenDataBinder_ must exist before its Filter is set below.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), Data.IDataProvider)
            ChildrenDataBinder_ = New BindingSource
            CaseManager_ = moDataProvider_.CaseManager
        End If
        ChildrenBO_ = CaseManager_.PartA.Children
        ' Mono's BindingSource puts its own Filter on the view it is given: it takes the view's.
        Dim ChildrenView As DataView = CaseManager_.PartA.Children.GetDataView(Party_)
        ChildrenDataBinder_.Filter = ChildrenView.RowFilter
        ChildrenDataBinder_.DataSource = ChildrenView
        grdChildren_.DataSource = ChildrenDataBinder_

    End Sub

    Private Sub grdChildren__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdChildren_.InitializeLayout

        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn

        '-------------------------------------------------------------
        With e.Layout.Bands(0).Columns
            'Hide all Columns
            For Each col In e.Layout.Bands(0).Columns
                ' Every column starts hidden, so only the four columns configured below appear,
                ' and any other column in the view stays invisible.
                col.Hidden = True
            Next

            'Child Name
            col = .Add(colName)
            ' Name is an added column with no data behind it. Its values come from InitializeRow,
            ' and it is disabled so it cannot be edited, with black disabled text so it stays
            ' readable.
            With col.Header
                .Caption = "Children"
                .VisiblePosition = 0
                .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End With

            col.Hidden = False
            col.CellAppearance.ForeColorDisabled = Color.Black
            col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

            'OvernightsCP
            col = .Item("OverrnightsCP")
            With col.Header
                .Caption = "CP Overnights"
                .VisiblePosition = 1
                .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End With

            col.Hidden = False
            col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' Shows thousands separators and puts negatives in parentheses; for example, 1234
            ' displays as 1,234 and -5 as (5). The mask accepts up to ten digits.
            col.Format = "#,##0;(#,##0)"
            col.MaskInput = "{LOC}nnnnnnnnnn"
            col.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            col.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            col.PromptChar = CChar("")

            'OvernightsNCP
            col = .Item("OverrnightsNCP")
            With col.Header
                .Caption = "NCP Overnights"
                .VisiblePosition = 2
                .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End With

            col.Hidden = False
            col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            col.Format = "#,##0;(#,##0)"
            col.MaskInput = "{LOC}nnnnnnnnnn"
            col.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            col.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            col.PromptChar = CChar("")

            'OvernightsTotal
            col = .Item("OverrnightsTotal")
            With col.Header
                .Caption = "Total Overnights"
                .VisiblePosition = 3
                .Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End With

            col.Hidden = False
            col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            col.Format = "#,##0;(#,##0)"
            col.MaskInput = "{LOC}nnnnnnnnnn"
            col.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            ' Only the total column is capped at 365; the CP and NCP columns have no upper limit
            ' set here.
            col.MaxValue = 365
            col.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
            col.PromptChar = CChar("")

        End With 'e.Layout.Bands(0).Columns

    End Sub

    Private Sub grdChildren__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdChildren_.InitializeRow
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = grdChildren_.DisplayLayout.Bands(0)

        ' Only band 0 rows carry the name cells, so rows from any other band are left untouched.
        If e.Row.Band Is band Then
            With e.Row
                ' Recomputed each time a row is initialized, so the displayed name follows the
                ' current first, middle and last name values.
                .Cells(colName).Value = Common.GetFullName( _
                                            CType(.Cells("FName").Value, String), _
                                            CType(.Cells("MidInitials").Value, String), _
                                            CType(.Cells("LName").Value, String))
            End With 'e.Row
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The flag is set before Close so it already reads True when the caller regains control.
        ApplyOvernightChanges_ = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without touching the flag, so ApplyOvernightChanges remains False.
        Me.Close()
    End Sub

End Class
