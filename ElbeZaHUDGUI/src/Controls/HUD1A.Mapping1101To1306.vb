Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.grp1200

Namespace Controls
    Partial Public Class HUD1A
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

        Private Sub Map1101To1103ScreenControls()
#Region "Page 1 group 1100"
            ' Each block clears the control's bindings before adding one. Binding the same
            ' property twice throws, so remapping after a case reload depends on the Clear.
            With uce1100OtherCharges
                .DataBindings.Clear()
                ' OnPropertyChanged writes each edit to the business object as it happens, not
                ' when the control loses focus or validates. The False argument turns off
                ' formatting.
                .DataBindings.Add("Value", grp1100BO_, "OtherCharges", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' The payor binds to the Line1 object itself, so the text shown is that object's Payor
            ' and each edit is written straight back to it.
            With txt1101Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line1, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1101Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line1, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1101Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line1, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1101Calculate
                .DataBindings.Clear()
                ' Calculate is bound to a group-level property, not to Line1, so the auto-calc
                ' flag lives on the group.
                .DataBindings.Add("Checked", grp1100BO_, "AutoCalcLine1BorroAmount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1102Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line2, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1102Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line2, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1102Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1102Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line2, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1103Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1103Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1103Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
#End Region
        End Sub

        Private Sub Map1104To1108ScreenControls()
#Region "Page 1 group 1100"
            With txt1104Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1104Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1104Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1104Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line4, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' From here on the data source is grp1100BO_ itself. Its LineNAmount properties hold
            ' the values.
            With uce1105Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_, "Line5Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1106Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_, "Line6Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1107Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_, "Line7Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1108Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_, "Line8Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
#End Region
        End Sub

        Private Sub Map1109To1112ScreenControls()
#Region "Page 1  group 1100"

            With txt1109Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1109Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line9, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1109Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line9, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1109Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line9, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1109Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line9, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1110Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1110Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line10, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1110Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line10, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1110Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line10, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1110Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line10, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1111Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1111Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line11, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1111Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line11, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1111Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line11, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1111Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line11, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' txt1112Desc and txt1112Payor keep their bindings when Set1100LastLine makes them
            ' read-only, so they still show the Line12 values.
            With txt1112Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line12, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1112Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1100BO_.Line12, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1112Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1100BO_.Line12, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1112Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line12, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1112Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1100BO_.Line12, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
#End Region
        End Sub

        ''' <summary>
        ''' Locks the last 1100 line (1112) when the group's More view holds overflow rows, and
        ''' leaves it editable when that view is empty.
        ''' </summary>
        Private Sub Set1100LastLine()
            ' True when More has zero rows. Despite its name, a True value makes the line
            ' editable, because ReadOnly is set to its negation below.
            Dim blnReadOnly As Boolean = grp1100BO_.More.DataView.Count = 0
            ' Example: More with 2 rows gives Count 2, so blnReadOnly is False, and the
            ' description becomes read-only and turns Red. With 0 rows it stays editable and Blue.
            With Me.txt1112Desc
                ' With no overflow rows the description stays editable. With one or more rows it
                ' becomes read-only.
                .ReadOnly = Not blnReadOnly
                If blnReadOnly Then
                    .BackColor = Color.Blue
                Else
                    .BackColor = Color.Red
                End If
            End With

            ' The payor box follows the same rule and colors as the description.
            With Me.txt1112Payor
                .ReadOnly = Not blnReadOnly
                If blnReadOnly Then
                    .BackColor = Color.Blue
                Else
                    .BackColor = Color.Red
                End If
            End With

            ' The amount and Net box follow the same rule through Enabled, since they are not text
            ' boxes.
            Me.uce1112Amt_B.Enabled = blnReadOnly
            ' Final states: More empty and Line12.Include False leaves Net enabled. More empty and
            ' Include True disables it. One or more overflow rows disable it whatever Include
            ' holds.
            Me.chk1112Net.Enabled = blnReadOnly
            ' This assignment decides the final state. Net is enabled only when there are no
            ' overflow rows and Line12.Include is False.
            Me.chk1112Net.Enabled = blnReadOnly And Not grp1100BO_.Line12.Include
        End Sub

        ''' <summary>
        ''' The group is fetched from the case before any mapping, because every Map method binds to
        ''' grp1200BO_. Otherwise the previous case's group would stay bound.
        ''' </summary>
        Private Sub MapGrp1200ScreenControls()
            ' Group1200 is read once here. If the case later holds a different group object, the
            ' controls stay bound to this one until this method runs again.
            grp1200BO_ = CaseManager_.PurchaseBO.Group1200
            Map1201To1202ScreenControls()
            Map1203To1205ScreenControls()
            ' This call checks option buttons whose handlers write to grp1200BO_, so it depends on
            ' the assignment above. Run before it, those writes would land in the previous case's
            ' group.
            Map1206To1207ScreenControls()
            ' The last-line lock is recomputed each time the group is remapped.
            Set1200LastLine()
        End Sub

        Private Sub Map1201To1202ScreenControls()
#Region "Page 1 group 1200"
            With txt1201Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1200BO_.Line1, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1201Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_.Line1, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1201Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1200BO_.Line1, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' The three 1202 amounts, D, M and R, bind to separate group properties rather than to
            ' a Line object.
            With uce1202Amt_D
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Deed1202", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1202Amt_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Mortgage1202", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1202Amt_R
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Release1202", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
#End Region

        End Sub

        Private Sub Map1203To1205ScreenControls()

            With txt1203Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1200BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1203Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1203Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1200BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1204Amt_D
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Deed1204", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1204Amt_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Mortgage1204", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' The 1205 pair mirrors 1204, binding Deed1205 and Mortgage1205 on the group.
            With uce1205Amt_D
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Deed1205", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1205Amt_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_, "Mortgage1205", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        ''' <summary>
        ''' Shows which line (1201 or 1203) each of the 1206 and 1207 charges is included in, then
        ''' binds their description and amount.
        ''' </summary>
        Private Sub Map1206To1207ScreenControls()
#Region "Page 1 group 1200"

            ' Both values are read before any button changes. Checking a button raises its
            ' CheckedChanged handler, which writes back to grp1200BO_.
            Dim lineL6IncludeTo As IncludeToLine = grp1200BO_.L6IncludeTo
            Dim lineL7IncludeTo As IncludeToLine = grp1200BO_.L7IncludeTo

            ' Only Line1 and Line3 check a button. Any other value leaves both 1206 buttons as
            ' they were.
            Select Case lineL6IncludeTo
                Case IncludeToLine.Line1
                    ' Setting Checked here fires opt1206To1201_CheckedChanged, which stores the
                    ' same Line1 value again.
                    opt1206To1201.Checked = True
                ' The Line3 handler stores the same value that was just read, so checking this
                ' button leaves L6IncludeTo as it was.
                Case IncludeToLine.Line3
                    opt1206To1203.Checked = True
            End Select

            With txt1206Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1200BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With uce1206Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_.Line6, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' Only Line1 and Line3 check a button. Any other value leaves both 1207 buttons
            ' unchanged.
            Select Case lineL7IncludeTo
                ' Uses the value captured at the top. Example: with L6IncludeTo Line3 and
                ' L7IncludeTo Line1, this method checks opt1206To1203 and opt1207To1201.
                Case IncludeToLine.Line1
                    opt1207To1201.Checked = True
                Case IncludeToLine.Line3
                    opt1207To1203.Checked = True
            End Select

            With txt1207Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1200BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With uce1207Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1200BO_.Line7, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

#End Region
        End Sub

        ''' <summary>
        ''' CheckedChanged also fires when a button is cleared. Only the handler whose button is now
        ''' checked writes, so the group gets a single value.
        ''' </summary>
        Private Sub opt1206To1201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1206To1201.CheckedChanged
            ' Writes L6IncludeTo directly, since the option buttons are not data-bound.
            If opt1206To1201.Checked Then
                grp1200BO_.L6IncludeTo = IncludeToLine.Line1
            End If
        End Sub

        ''' <summary>
        ''' Example: with opt1206To1201 checked, the user picks opt1206To1203. If the 1201 handler
        ''' runs with Checked False it writes nothing, and this handler sees Checked True and stores
        ''' Line3.
        ''' </summary>
        Private Sub opt1206To1203_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1206To1203.CheckedChanged
            If opt1206To1203.Checked Then
                grp1200BO_.L6IncludeTo = IncludeToLine.Line3
            End If
        End Sub

        ''' <summary>
        ''' Same pattern for 1207. This handler writes L7IncludeTo only while its button is checked,
        ''' here as Line1.
        ''' </summary>
        Private Sub opt1207To1201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1207To1201.CheckedChanged
            If opt1207To1201.Checked Then
                grp1200BO_.L7IncludeTo = IncludeToLine.Line1
            End If
        End Sub

        ''' <summary>
        ''' Sets L7IncludeTo to Line3 when this button becomes checked. When it is cleared, nothing
        ''' is written here.
        ''' </summary>
        Private Sub opt1207To1203_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1207To1203.CheckedChanged
            If opt1207To1203.Checked Then
                grp1200BO_.L7IncludeTo = IncludeToLine.Line3
            End If
        End Sub

        ''' <summary>
        ''' The last 1200 line is 1207. Only its description and amount are locked, because it has
        ''' no payor or Net field.
        ''' </summary>
        Private Sub Set1200LastLine()
            ' True when More has zero rows. The line is then editable. With overflow rows it
            ' becomes read-only.
            Dim blnReadOnly As Boolean = grp1200BO_.More.DataView.Count = 0
            ' Same rule and colors as the 1112 description: Blue and editable with no overflow
            ' rows, Red and read-only with any.
            With Me.txt1207Desc
                .ReadOnly = Not blnReadOnly
                If blnReadOnly Then
                    .BackColor = Color.Blue
                Else
                    .BackColor = Color.Red
                End If
            End With

            ' The amount is locked through Enabled. There is no payor or Net box to handle, unlike
            ' 1112 and 1306.
            Me.uce1207Amt.Enabled = blnReadOnly
        End Sub

        ''' <summary>
        ''' grp1300BO_ must be assigned before the Map calls, which bind to it.
        ''' </summary>
        Private Sub MapGrp1300ScreenControls()
            grp1300BO_ = CaseManager_.PurchaseBO.Group1300
            Map1301To1303ScreenControls()
            Map1304To1306ScreenControls()
            ' Set1300LastLine reads More from grp1300BO_, so it must come after the assignment
            ' above. Called before it, it would count the previous case's overflow rows.
            Set1300LastLine()
        End Sub

        Private Sub Map1301To1303ScreenControls()
#Region "Page 1  group 1300"
            With uce1301Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_, "Line1BorrowerAmount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1302Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line2, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1302Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line2, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1302Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line2, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1302Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1302Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line2, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1303Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line3, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1303Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1303Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1303Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1303Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line3, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
#End Region
        End Sub

        Private Sub Map1304To1306ScreenControls()
            ' The dollar signs are set once from Include at mapping time. They do not follow later
            ' changes to Include unless this method runs again.
            Me.lbl1304DollarSign.Visible = grp1300BO_.Line4.Include
            ' Example: Line4.Include True and Line5.Include False shows the 1304 sign and hides
            ' the 1305 sign.
            Me.lbl1305DollarSign.Visible = grp1300BO_.Line5.Include

            With txt1304Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1304Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1304Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1304Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' Ticking this box writes Line4.Include at once through OnPropertyChanged, yet
            ' lbl1304DollarSign keeps the visibility set at the top of this method.
            With chk1304Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line4, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1305Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1305Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line5, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1305Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line5, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1305Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1305Include
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line5, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1306Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txt1306Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1300BO_.Line6, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With uce1306Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1300BO_.Line6, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chk1306Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp1300BO_.Line6, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        ''' <summary>
        ''' The last 1300 line is 1306. It locks the same way as 1112, except Net does not depend on
        ''' Include.
        ''' </summary>
        Private Sub Set1300LastLine()
            ' True when More has zero rows. The description, payor, amount and Net are then
            ' editable. They lock once overflow rows exist.
            Dim blnReadOnly As Boolean = grp1300BO_.More.DataView.Count = 0
            ' Example: More with 3 rows gives Count 3 and blnReadOnly False. The description and
            ' payor become read-only and Red, and the amount and Net box are disabled.
            With Me.txt1306Desc
                .ReadOnly = Not blnReadOnly
                If blnReadOnly Then
                    .BackColor = Color.Blue
                Else
                    .BackColor = Color.Red
                End If
            End With

            With Me.txt1306Payor
                .ReadOnly = Not blnReadOnly
                If blnReadOnly Then
                    .BackColor = Color.Blue
                Else
                    .BackColor = Color.Red
                End If
            End With

            ' Unlike 1112, Net's Enabled state follows only the More count, with no Include check.
            Me.uce1306Amt_B.Enabled = blnReadOnly
            Me.chk1306Net.Enabled = blnReadOnly
        End Sub

    End Class
End Namespace
