Namespace Forms
    ''' <summary>The income of a worksheet's parents (both or one) in a dialog.</summary>
    Public Class frmIncome
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Sizes the dialog and centers it over its owner, then fills it with one Income control
        ''' built from the same worksheet and LoadFor; frmODD opens it this way, passing the party
        ''' it was opened for.
        ''' </summary>
        Public Sub New(ByVal WorksheetBO As ElbeZa.CIS.BO.Worksheet, ByVal LoadFor As GUI.Controls.Income.LoadType)
            Text = "Income"
            Size = New Size(900, 650)
            StartPosition = FormStartPosition.CenterParent
            Dim IncomeCtrl As New GUI.Controls.Income(WorksheetBO, LoadFor)
            ' Fill docking makes the income control resize with the dialog, so the fixed 900 by
            ' 650 size only sets the starting area.
            IncomeCtrl.Dock = DockStyle.Fill
            Controls.Add(IncomeCtrl)
        End Sub
    End Class

    ''' <summary>Help on the worksheet rules: Appendix IX-A and the withholding methods.</summary>
    Public Class frmHelp
        Inherits System.Windows.Forms.Form

        Public Enum HelpType
            AppIX_A
            Withholding
        End Enum

        Public Sub New(ByVal Topic As HelpType)
            Size = New Size(560, 360)
            StartPosition = FormStartPosition.CenterParent
            ' The read-only multiline box with a vertical scrollbar lets longer help text scroll
            ' without being edited.
            Dim txt As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
            ' Only AppIX_A gets the guidelines text; any other value, Withholding included, falls
            ' to the Else branch, which also sets the title.
            If Topic = HelpType.AppIX_A Then
                Text = "Help: Appendix IX-A"
                txt.Text = "Appendix IX-A of the New Jersey Court Rules holds the child support guidelines." & vbCrLf & vbCrLf &
                    "Use the sole-parenting worksheet when the other parent has fewer overnights than the shared-parenting threshold, " &
                    "and the shared-parenting worksheet otherwise. The number of overnights of each parent sets the parenting-time share."
            Else
                Text = "Help: Withholding"
                txt.Text = "Taxes withheld from income can be taken from Appendix IX-H (the weekly withholding table), " &
                    "from Circular E (the federal and state withholding brackets), or entered as another amount."
            End If
            Controls.Add(txt)
        End Sub
    End Class
End Namespace
