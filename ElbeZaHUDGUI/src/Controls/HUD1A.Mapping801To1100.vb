Imports System.Data.SqlClient
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD._1099s
Imports ElbeZa.HUD.ExportToQB
Imports ElbeZa.HUD.Email
Imports ElbeZa.HUD.GUI.UserControls
Imports Microsoft.Reporting.WinForms
Imports ElbeZa.HUD.Documents.BO
Imports ElbeZa.HUD.Documents

Namespace Controls
Partial Public Class HUD1A
    Inherits UserControl
    Implements IHudRefControl

#Region " Windows Form Designer generated code "

    Private Sub Map801To806ScreenControls()

        With uce801Amt
            ' Clear comes before Add because WinForms throws an ArgumentException when two
            ' bindings target the same control property. Clearing first lets this method run again
            ' after the case data is replaced.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each edit into the business object as soon as the value
            ' changes, not when the control loses focus or validates.
            .DataBindings.Add("Value", grp800BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Like 801, this amount is a property of the group, so the binding follows grp800BO_ and
        ' not a line object.
        With uce802Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt803Payor
            .DataBindings.Clear()
            ' The data source is the Line3 object read at this moment, and the binding keeps that
            ' object. If the group later holds a different Line3 object, this method must run
            ' again.
            .DataBindings.Add("Text", grp800BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The 803 amount and net flag also bind to Line3. All three 803 bindings therefore share
        ' the one line object that was current when this method ran.
        With uce803Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk803Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The auto-calculate flag for 803 is stored on the group, not on Line3. So this checkbox
        ' and the 803 amount beside it are bound to two different objects.
        With chk803Calculate
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_, "AutoCalcLine3", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt804Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce804Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk804Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt805Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line5, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce805Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line5, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk805Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt806Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line6, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce806Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line6, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk806Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line6, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub Map807To813ScreenControls()

        With txt807Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line7, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce807Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line7, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk807Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line7, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt808Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt808Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line8, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce808Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line8, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk808Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line8, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt809Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt809Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line9, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce809Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line9, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk809Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line9, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt810Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt810Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line10, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce810Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line10, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk810Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line10, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Set800LastLine later changes only ReadOnly, Enabled and BackColor on the 811 controls.
        ' The bindings added here stay in place whether the line ends up locked or editable.
        With txt811Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt811Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp800BO_.Line11, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce811Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp800BO_.Line11, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk811Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp800BO_.Line11, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub Set800LastLine()
        ' DataView.Count counts only the rows visible through the view's filters. With the default
        ' row-state filter, deleted rows are not counted, so a More table that holds only deleted
        ' rows still unlocks 811.
        Dim isNewMore As Boolean = grp800BO_.More.DataView.Count = 0
        With txt811Desc
            ' ReadOnly is used here rather than Enabled, so the description and payor text can
            ' still be selected and copied while locked.
            .ReadOnly = Not isNewMore
            If isNewMore Then
                ' Blue marks a line that can be edited and red marks a locked one. Set900LastLine
                ' and Set1000LastLine use the same colours.
                .BackColor = Color.Blue
            Else : .BackColor = Color.Red
            End If
        End With
        With txt811Payor
            .ReadOnly = Not isNewMore
            If isNewMore Then
                .BackColor = Color.Blue
            Else : .BackColor = Color.Red
            End If
        End With
        ' The amount and net controls are only enabled or disabled. Their colour is never changed.
        uce811Amt_B.Enabled = isNewMore
        chk811Net.Enabled = isNewMore
    End Sub


    ''' <summary>
    ''' Order matters. grp900BO_ must be assigned before any binding, because the map methods read
    ''' it when they run. Set900LastLine runs last so it checks the overflow rows of the group just
    ''' assigned.
    ''' </summary>
    Private Sub MapGrp900ScreenControls()
        ' Group900 is read again from PurchaseBO on every call. If PurchaseBO now returns a
        ' different group, all the bindings below attach to that group.
        grp900BO_ = CaseManager_.PurchaseBO.Group900
        Map901ScreenControls()
        Map902To903ScreenControls()
        Map904To905ScreenControls()
        Set900LastLine()
    End Sub

    Private Sub Map901ScreenControls()
        With dtp901From
            .DataBindings.Clear()
            ' Checked on a date picker is its check box. Only the FromDateExists flag is bound in
            ' this method, not the date itself. This binding is kept in a field instead of being
            ' added inline.
            dt901FromCheckBinder = New Binding("Checked", grp900BO_.Line1DatesRate, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            ' The field is replaced with a new Binding on every run. Any reference taken from
            ' dt901FromCheckBinder before a rerun points to a binding that is no longer attached
            ' to dtp901From.
            .DataBindings.Add(dt901FromCheckBinder)
        End With
        With dtp901To
            .DataBindings.Clear()
            ' The To date follows the same pattern as the From date. Only its existence flag is
            ' bound, and the new Binding is kept in dt901ToCheckBinder.
            dt901ToCheckBinder = New Binding("Checked", grp900BO_.Line1DatesRate, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt901ToCheckBinder)
        End With
        ' The rate control writes to the property named Amount on Line1DatesRate. The borrower
        ' amount is stored on a separate object, bound further down.
        With num901Rate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_.Line1DatesRate, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk901Include
            .DataBindings.Clear()
            ' IncludeBothDates belongs to the group, not to Line1DatesRate.
            .DataBindings.Add("Checked", grp900BO_, "IncludeBothDates", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The borrower amount for 901 is on Line1BorrowerPayor, not on Line1DatesRate, even though
        ' both objects describe the same screen line.
        With uce901Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_.Line1BorrowerPayor, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk901Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp900BO_.Line1BorrowerPayor, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub Map902To903ScreenControls()

        With num902Months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_, "Line2Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt902Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp900BO_.Line2, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce902Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_.Line2, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk902Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp900BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With num903months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_, "Line3Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt903Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp900BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce903Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk903Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp900BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub Map904To905ScreenControls()

        With txt904Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp900BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt904Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp900BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce904Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk904Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp900BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' These 905 controls are the ones Set900LastLine later makes read-only or disables,
        ' depending on the rows in grp900BO_.More.
        With txt905Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp900BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txt905Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp900BO_.Line5, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce905Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp900BO_.Line5, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chk905Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp900BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub Set900LastLine()
        Dim isNewMore As Boolean = grp900BO_.More.DataView.Count = 0
        With txt905Desc
            .ReadOnly = Not isNewMore
            If isNewMore Then
                .BackColor = Color.Blue
            Else : .BackColor = Color.Red
            End If
        End With
        With txt905Payor
            .ReadOnly = Not isNewMore
            If isNewMore Then
                .BackColor = Color.Blue
            Else : .BackColor = Color.Red
            End If
        End With
        ' The amount and net controls are only enabled or disabled, as in group 800. Their colour
        ' is left unchanged.
        uce905Amt_B.Enabled = isNewMore
        chk905Net.Enabled = isNewMore
    End Sub


    Private Sub MapGrp1000ScreenControls()
        ' The same order applies as in MapGrp900ScreenControls: assign the group, bind, then set
        ' the last-line lock.
        grp1000BO_ = CaseManager_.PurchaseBO.Group1000
        Map1001To1104ScreenControls()
        Map1005To1107ScreenControls()
        Set1000LastLine()
    End Sub

    Private Sub Map1001To1104ScreenControls()
        ' Unlike groups 800 and 900, the 1001 net flag is stored on the group (Line1Net) and not
        ' on a line object.
        With chk1001Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp1000BO_, "Line1Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1001Amt_B
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_, "Line1BorrowerAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Months, Rate and Amount sit side by side on the same line object. Every binding here
        ' uses OnPropertyChanged, so editing any one of them updates that object at once.
        With num1002Months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line2, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1002Rate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line2, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1002Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line2, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With num1003Months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line3, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1003Rate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line3, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1003Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line3, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With num1004Months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line4, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1004Rate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line4, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1004Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub Map1005To1107ScreenControls()
        With txt1005Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp1000BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With num1005Months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line5, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1005Rate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line5, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1005Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line5, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The 1006 controls bound here are the ones Set1000LastLine locks when grp1000BO_.More has
        ' rows.
        With txt1006Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp1000BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With num1006Months
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line6, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1006Rate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line6, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce1006Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_.Line6, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' 1007 binds to the group rather than a line object, so it follows grp1000BO_ and needs no
        ' rebinding if a line object is replaced.
        With uce1007Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1000BO_, "Line7Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub Set1000LastLine()
        Dim isNewMore As Boolean = grp1000BO_.More.DataView.Count = 0
        With txt1006Desc
            .ReadOnly = Not isNewMore
            If isNewMore Then
                .BackColor = Color.Blue
            Else : .BackColor = Color.Red
            End If
        End With
        ' Only the description and months controls get the blue/red colouring. Rate and amount are
        ' only enabled or disabled.
        With num1006Months
            ' The months control is disabled here rather than made read-only, unlike txt1006Desc.
            ' When locked, it cannot take focus at all.
            .Enabled = isNewMore
            If isNewMore Then
                .BackColor = Color.Blue
            Else : .BackColor = Color.Red
            End If
        End With
        num1006Months.Enabled = isNewMore
        ' Rate and amount follow the same isNewMore value as the description, so all four 1006
        ' controls lock and unlock together.
        uce1006Rate.Enabled = isNewMore
        uce1006Amt.Enabled = isNewMore
    End Sub

    Private Sub MapGrp1100ScreenControls()
        ' The same order applies as in the other groups: the group is assigned before the map
        ' methods bind to it, and Set1100LastLine runs after them.
        grp1100BO_ = CaseManager_.PurchaseBO.Group1100
        ' Set1100LastLine runs after the three map calls, matching the order used for groups 900
        ' and 1000.
        Map1101To1103ScreenControls()
        Map1104To1108ScreenControls()
        Map1109To1112ScreenControls()
        Set1100LastLine()
    End Sub

#End Region

End Class
End Namespace
