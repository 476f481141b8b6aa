' Shows a grid of alimony and child support payment parameters for one of three report kinds,
' where each row holds a frequency, a paying party and five case amounts. The constructor gets the
' data provider from the registrar, adds a tool strip holding a calculate button, and creates the
' grid. RefreshControl binds the grid to a table, and until it runs the grid has no data. The
' report id decides which business object supplies the rows, both for binding and for the
' PaymentCase properties. The click handler writes calculated child support back into the child
' support row of that same object.
Imports ElbeZa.CDF.BO.AliCSPaymentReport
Imports ElbeZa.CDF.BO.FinanceManager
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Enum.CDFEnum
Imports ElbeZa.Registrar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
    Public Class ucAlimonyChildSupportPayParamGrid
        Implements ICDFControl

        ''' <summary>
        ''' Set once in the constructor; every later data access goes through this provider.
        ''' </summary>
        Private moDataProvider_ As IDataProvider
        ''' <summary>
        ''' Chooses the business object (alimony/child payment for Ali and APT, receiver alimony
        ''' budget for RAL) and whether the Paying Party column shows.
        ''' </summary>
        Private ReportID_ As AliVsCSReport

        Public Sub New(ByVal ReportID As AliVsCSReport)
            InitializeComponent()

            If moDataProvider_ Is Nothing Then moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider")
            ReportID_ = ReportID

            ' The tool strip is added before the grid, which is docked Fill and brought to the
            ' front so it takes only the space left below the Top-docked strip.
            InitToolStrip()

            InitParamGrid()
        End Sub

#Region "Public Properties and Indexer Methods"

        Public ReadOnly Property ChildSupportData() As PaymentCase
            Get
                Return GetParamData(AliCSPaymentParamType.ChildSupportParam)
            End Get
        End Property

        Public ReadOnly Property AlimonyData() As PaymentCase
            Get
                Return GetParamData(AliCSPaymentParamType.AlimonyParam)
            End Get
        End Property

        ''' <summary>
        ''' Copies one parameter row into a new PaymentCase. If the report id matches no case or no
        ''' row comes back, the PaymentCase is returned with none of its fields set here.
        ''' </summary>
        Private ReadOnly Property GetParamData(ByVal ParamType As AliCSPaymentParamType) As PaymentCase
            Get
                Dim oPayment As New PaymentCase
                Dim drParamRow As DataRow = Nothing

                Select Case ReportID_
                    Case AliVsCSReport.AliVsCSReport, AliVsCSReport.APTVsCSReport
                        drParamRow = moDataProvider_.CaseManager.AlimonyChildPaymentBO.GetRow(ParamType)
                    Case AliVsCSReport.RALVsCSReport
                        drParamRow = moDataProvider_.CaseManager.ReceiverAlimonyBudgetBO.GetRow(ParamType)
                End Select

                If Not drParamRow Is Nothing Then
                    oPayment.Frequency = drParamRow.Item("PaymentFrequencyID")
                    oPayment.PayingParty = drParamRow.Item("PayingPartyID")
                    ' Gives Value five slots, 0 to 4, which map to columns Case1 to Case5; for
                    ' example i = 2 reads "Case3".
                    ReDim oPayment.Value(4)
                    For i As Integer = 0 To 4
                        oPayment.Value(i) = drParamRow.Item("Case" & (i + 1).ToString)
                    Next
                End If

                Return oPayment
            End Get
        End Property

#End Region

#Region "Private Methods"

        Private Sub InitToolStrip()
            ToolStripReport = New ToolStrip()
            Me.Controls.Add(ToolStripReport)

            ToolStripReport.Dock = DockStyle.Top

            'Calculate Child Support button
            TSCalcSC = New Button
            With TSCalcSC
                .AutoSize = True
                .FlatStyle = FlatStyle.Flat
                .FlatAppearance.BorderSize = 0
                .FlatAppearance.MouseOverBackColor = Color.LightCyan
                .Text = "Auto-Calculate NJ’s Child Support"
                ' An alpha of 0 makes the background fully transparent, so the tool strip shows
                ' through the button.
                .BackColor = Color.FromArgb(0, 255, 0, 0)
                ' Under Mono an AutoSize button in a tool strip host keeps its default width, measured
                ' before the host gives it the tool strip's font.
                .Font = ToolStripReport.Font
                ' Sizing runs after the font is assigned, so the preferred size is measured with
                ' the tool strip's font.
                .Size = .PreferredSize
            End With
            Dim Button As New ToolStripControlHost(TSCalcSC)
            Button.AutoSize = True
            ToolStripReport.Items.Add(Button)
        End Sub

        ''' <summary>
        ''' Replaces any existing grid, so calling this again leaves only one grid in the control.
        ''' </summary>
        Private Sub InitParamGrid()
            If Me.Controls.Contains(grd_AliCSPayParam_) Then
                Me.Controls.Remove(grd_AliCSPayParam_)
            End If

            grd_AliCSPayParam_ = New Infragistics.Win.UltraWinGrid.UltraGrid
            InitGrid(grd_AliCSPayParam_)
            grd_AliCSPayParam_.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            Me.Controls.Add(grd_AliCSPayParam_)
            With grd_AliCSPayParam_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub

        Private Sub RefreshParamGrid()
            ' The BindingSource is created on the first refresh and then reused; later refreshes
            ' only swap its DataSource.
            If AliCSPayParamDataBinder_ Is Nothing Then AliCSPayParamDataBinder_ = New BindingSource

            Select Case ReportID_
                Case AliVsCSReport.AliVsCSReport, AliVsCSReport.APTVsCSReport
                    AliCSPayParamDataBinder_.DataSource = moDataProvider_.CaseManager.AlimonyChildPaymentBO.DataTable
                Case AliVsCSReport.RALVsCSReport
                    AliCSPayParamDataBinder_.DataSource = moDataProvider_.CaseManager.ReceiverAlimonyBudgetBO.DataTable
            End Select

            grd_AliCSPayParam_.DataSource = AliCSPayParamDataBinder_
        End Sub

#End Region

        ''' <summary>
        ''' Fills the child support row of the grid's object with NJ's child support for the five
        ''' alimony cases; data item 45 (which the calculator overwrites) is put back as it was.
        ''' </summary>
        Private Sub TSCalcSC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSCalcSC.Click
            Dim Warn As String = ""
            ' This may return no rows, in which case nothing is saved or restored below.
            Dim Item45() As DataRow = moDataProvider_.CaseManager.DataItemsObject.DataTable.Select("DataItemID = " & CInt(BO.DataItems.DataItem.AlimonyPaidPriorMarriage))
            Dim Saved() As Object = Nothing
            ' Holds the dirty state from before the calculation. On failure it is restored
            ' unchanged; on success it becomes True.
            Dim Dirty As Boolean = moDataProvider_.CaseManager.IsDirty
            Try
                ' Commits any cell still being edited into the table, so AlimonyData reads the
                ' value the user just typed.
                grd_AliCSPayParam_.PerformAction(UltraGridAction.ExitEditMode)
                ' Saves both values of the item because the calculator overwrites them.
                If Item45.Length > 0 Then Saved = New Object() {Item45(0)("PayorValue"), Item45(0)("ReceiverValue")}
                ' Warn is reported after the Try block, but only if it is non-empty by then.
                Dim CS As PaymentCase = moDataProvider_.CaseManager.ChildSupportCalculatorBO.GetChildSupportAmount(ReportID_, AlimonyData, Warn)
                Dim Row As DataRow
                If ReportID_ = AliVsCSReport.RALVsCSReport Then
                    Row = moDataProvider_.CaseManager.ReceiverAlimonyBudgetBO.GetRow(AliCSPaymentParamType.ChildSupportParam)
                Else
                    Row = moDataProvider_.CaseManager.AlimonyChildPaymentBO.GetRow(AliCSPaymentParamType.ChildSupportParam)
                End If
                ' Writes into the child support row of the same business object the grid is bound
                ' to, so the grid shows the new amounts.
                Row("PaymentFrequencyID") = CS.Frequency
                Row("PayingPartyID") = CS.PayingParty
                For i As Integer = 0 To 4
                    Row("Case" & (i + 1).ToString) = CS.Value(i)
                Next
                Dirty = True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on success and on error, so the item's values always go back to what they
                ' were. Saved is still Nothing when the item row was not found.
                If Saved IsNot Nothing Then
                    Item45(0)("PayorValue") = Saved(0)
                    Item45(0)("ReceiverValue") = Saved(1)
                End If
                moDataProvider_.CaseManager.MarkDirty = Dirty
            End Try
            ' Comes after the error handling, so a warning can still appear after an error
            ' message.
            If Warn.Length > 0 Then MessageBox.Show(Warn, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

#Region "Child Support and Alimony Grid Events"

        ''' <summary>
        ''' Clears the provider's flag once editing ends; CellChange sets it again on the next
        ''' keystroke or selection.
        ''' </summary>
        Private Sub grd_AliCSPayParam__AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_AliCSPayParam_.AfterExitEditMode
            moDataProvider_.UserChangedData = False
        End Sub

        Private Sub grd_AliCSPayParam__CellChange(ByVal sender As Object, ByVal e As CellEventArgs) Handles grd_AliCSPayParam_.CellChange
            moDataProvider_.UserChangedData = True
        End Sub

        ''' <summary>
        ''' Hides every column first, then shows only Description, Frequency, Paying Party and Case1
        ''' to Case5. Any other column in the bound table stays hidden.
        ''' </summary>
        Private Sub grd_AliCSPayParam__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd_AliCSPayParam_.InitializeLayout
            Dim columns As ColumnsCollection = e.Layout.Bands(0).Columns

            For Each column As UltraGridColumn In columns
                column.Hidden = True
            Next

            With columns.Item("Description")
                .Header.Caption = "Description"
                .Header.VisiblePosition = 0
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Width = 165
                .CellAppearance.ForeColorDisabled = Color.Black
                ' The description is read-only; the black disabled fore color keeps it readable
                ' instead of greyed out.
                .CellActivation = Activation.NoEdit
            End With

            With columns.Item("PaymentFrequencyID")
                .Header.Caption = "Frequency"
                .Header.VisiblePosition = 1
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                ' The drop-down stores the id from the data and displays the matching description.
                .ValueList = GetPaymentFrequencyList()
                .Width = 80
            End With

            With columns.Item("PayingPartyID")
                .Header.Caption = "Paying Party"
                .Header.VisiblePosition = 2
                .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                .Hidden = False
                .Style = ColumnStyle.DropDownList
                .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
                .ValueList = GetPayingPartyList()
                .Width = 80
                ' Overrides the Hidden = False above, so RAL reports show no Paying Party column.
                .Hidden = ReportID_ = AliVsCSReport.RALVsCSReport
            End With

            For i As Integer = 1 To 5
                With columns.Item("Case" & i)
                    .Header.Caption = "Case" & i
                    ' Places Case1 at position 3 up to Case5 at position 7, right after the three
                    ' fixed columns.
                    .Header.VisiblePosition = 2 + i
                    .Header.Appearance.FontData.Bold = DefaultableBoolean.True
                    .Hidden = False
                    .Width = 100
                    .CellAppearance.TextHAlign = HAlign.Right
                    ' Shows whole numbers with thousands separators and negatives in parentheses;
                    ' for example -1500 displays as (1,500).
                    .Format = "#,##0;(#,##0)"
                    .MaskInput = "{LOC}nnnnnnnnnn"
                    .MaskDisplayMode = UltraWinMaskedEdit.MaskMode.IncludeBoth
                    .MaskClipMode = UltraWinMaskedEdit.MaskMode.IncludeLiterals
                    ' Chr(0) as the prompt leaves empty mask positions blank instead of showing a
                    ' placeholder.
                    .PromptChar = Chr(0)
                End With
            Next
        End Sub

#Region "Grid KeyEvents"

        Private Sub grd_AliCSPayParam__KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd_AliCSPayParam_.KeyDown
            modMain.GridKeyDown(grd_AliCSPayParam_, sender, e)
        End Sub

        Private Sub grd_AliCSPayParam__KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd_AliCSPayParam_.KeyUp
            modMain.GridKeyUp(grd_AliCSPayParam_, sender, e)
        End Sub

#End Region

        ''' <summary>
        ''' Builds the PFID-to-Description list that the Frequency column uses.
        ''' </summary>
        Private Function GetPaymentFrequencyList() As ValueList
            Dim oList As New ValueList

            Dim dtPaymentFrequency As DataTable = moDataProvider_.GetPaymentFrequencyList
            For Each drPaymentFrequency As DataRow In dtPaymentFrequency.Rows
                oList.ValueListItems.Add(drPaymentFrequency.Item("PFID"), drPaymentFrequency.Item("Description"))
            Next

            Return oList
        End Function

        ''' <summary>
        ''' Builds the PPID-to-Description list that the Paying Party column uses.
        ''' </summary>
        Private Function GetPayingPartyList() As ValueList
            Dim oList As New ValueList

            Dim dtPayingParty As DataTable = moDataProvider_.GetPartyTypeList
            For Each drPayingParty As DataRow In dtPayingParty.Rows
                oList.ValueListItems.Add(drPayingParty.Item("PPID"), drPayingParty.Item("Description"))
            Next

            Return oList
        End Function

#End Region

#Region "Interface Methods"

        Public Sub RefreshControl() Implements ICDFControl.RefreshControl
            ' The calculate button is reachable only when DefaultSyncCIS is non-zero; after that
            ' the grid is rebound to the current table.
            ToolStripReport.Visible = moDataProvider_.CaseManager.DefaultSettingsBO.DefaultSyncCIS <> 0

            RefreshParamGrid()
        End Sub

#End Region
    End Class
End Namespace
