Imports ElbeZa.HUD.GUI.Common

Namespace Controls

    Partial Class HUD1
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

#Region "Map Group 800 item control"
        Private Sub Map807To811ScreenControls()
            '807 
            'Payor 
            With txt807Payor
                ' Clearing first lets this method run again when a new business object is loaded.
                ' Adding a second binding to the same control property throws.
                .DataBindings.Clear()
                ' OnPropertyChanged writes each edit into the line object as it is made, instead
                ' of waiting for validation. Formatting is off, so values pass through
                ' unformatted.
                .DataBindings.Add("Text", grp800BO_.Line7, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce807Amt_B
                ' Amount controls bind their Value property rather than Text. The property names
                ' are plain strings, so a name that doesn't match the control or the line object
                ' fails at run time, not at compile time.
                .DataBindings.Clear()
                ' The borrower side and the seller side are separate properties of the same line
                ' object, so each amount control edits only its own side.
                .DataBindings.Add("Value", grp800BO_.Line7, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce807Amt_S
                .DataBindings.Clear()
                ' Same pattern on the seller side of Line7. Changing one side leaves the other
                ' side's property as it was.
                .DataBindings.Add("Value", grp800BO_.Line7, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk807Net
                .DataBindings.Clear()
                ' Each line object keeps its own Net flag, so netting is chosen per line.
                .DataBindings.Add("Checked", grp800BO_.Line7, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '808
            'Desc
            With txt808Desc
                ' From 808 on, each line also binds a free-text Description, so these lines have
                ' five bound controls instead of four.
                .DataBindings.Clear()
                ' Line8 is a separate object from Line7, so edits made here never reach the 807
                ' controls.
                .DataBindings.Add("Text", grp800BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Payor 
            With txt808Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line8, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce808Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line8, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce808Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line8, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk808Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp800BO_.Line8, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '809
            'Desc
            With txt809Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Payor 
            With txt809Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line9, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce809Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line9, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce809Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line9, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk809Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp800BO_.Line9, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '810
            'Desc
            With txt810Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Payor 
            With txt810Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line10, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce810Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line10, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce810Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line10, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk810Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp800BO_.Line10, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '811
            'Desc
            With txt811Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Payor 
            With txt811Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp800BO_.Line11, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce811Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line11, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce811Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp800BO_.Line11, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk811Net
                .DataBindings.Clear()
                ' This is the last binding for the 800 group. Nothing in this method touches
                ' grp800BO_.More, which only the lock method reads.
                .DataBindings.Add("Checked", grp800BO_.Line11, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        Private Sub Set800LastLine()
            ' The count is read once per call. Rows added to More later leave the lock as it is
            ' until this method runs again.
            Dim bReadOnly_ As Boolean = grp800BO_.More.DataView.Count <> 0
            With txt811Desc
                ' The text boxes are made ReadOnly rather than disabled, so their text can still
                ' be selected. The amount and Net controls below are disabled instead.
                .ReadOnly = bReadOnly_
                If bReadOnly_ Then
                    ' Red marks a locked last line and blue an editable one. Both text boxes of
                    ' the line switch together.
                    .BackColor = Color.Red
                Else
                    .BackColor = Color.Blue
                End If
            End With
            With txt811Payor
                .ReadOnly = bReadOnly_
                If bReadOnly_ Then
                    .BackColor = Color.Red
                Else
                    .BackColor = Color.Blue
                End If
            End With
            ' Disabling a control leaves its bound value untouched. The locked line keeps its
            ' BorrowerAmt, SellerAmt and Net in the line object; only editing through these
            ' controls is blocked.
            uce811Amt_B.Enabled = Not bReadOnly_
            uce811Amt_S.Enabled = Not bReadOnly_
            chk811Net.Enabled = Not bReadOnly_
        End Sub

#End Region


#Region "Map Group 900 item control"

        ''' <summary>
        ''' grp900BO_ is set before the map calls because each of them reads that field.
        ''' Set900LastLine comes last because it reads More from the same object.
        ''' </summary>
        Private Sub MapGrp900ScreenControls()
            '900
            grp900BO_ = CaseManager_.PurchaseBO.Group900

            ' The three map calls bind disjoint sets of controls, so their order among themselves
            ' does not change the result. Only the assignment above and the lock call below have a
            ' required place.
            Map901ScreenControls()
            Map902To903ScreenControls()
            Map904To905ScreenControls()
            Set900LastLine()
        End Sub

        Private Sub Map901ScreenControls()
            '901
            ' 901 Dates
            With dtp901From
                .DataBindings.Clear()
                ' Only the check state of the date picker is bound, meaning whether a from date
                ' exists. The date value itself is not bound in this method.
                dt901FromCheckBinder = New Binding("Checked", grp900BO_.Line1DatesRate, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                ' The Binding is kept in a field rather than created inline. Each call replaces
                ' the field with a new instance, so after a remap the field refers to the binding
                ' now attached to dtp901From, and any reference taken before the remap points to a
                ' binding that Clear has removed.
                .DataBindings.Add(dt901FromCheckBinder)
            End With
            With dtp901To
                .DataBindings.Clear()
                ' The to-date check is kept the same way in its own field and bound to
                ' ToDateExists, so the two date flags are set independently of each other.
                dt901ToCheckBinder = New Binding("Checked", grp900BO_.Line1DatesRate, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                .DataBindings.Add(dt901ToCheckBinder)
            End With
            'Number Rate
            With num901Rate
                .DataBindings.Clear()
                ' The rate control writes into the Amount property of Line1DatesRate, the same
                ' object that holds the two date flags, not into Line1BorrowerPayor.
                .DataBindings.Add("Value", grp900BO_.Line1DatesRate, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            'Include Both Dates
            With chk901Include
                .DataBindings.Clear()
                ' IncludeBothDates is bound on the group object itself, not on a line.
                .DataBindings.Add("Checked", grp900BO_, "IncludeBothDates", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            'Amt Borrower/Payor
            With uce901Amt_B
                .DataBindings.Clear()
                ' The amounts for 901 come from Line1BorrowerPayor, a different object from the
                ' one holding the dates and rate. Replacing one of these objects does not move the
                ' controls bound to the other.
                .DataBindings.Add("Value", grp900BO_.Line1BorrowerPayor, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            'Amt Seller
            With uce901Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line1BorrowerPayor, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            'Net
            With chk901Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp900BO_.Line1BorrowerPayor, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        Private Sub Map902To903ScreenControls()
            '902
            With num902Months
                .DataBindings.Clear()
                ' The months for 902 and 903 are properties of the group (Line2Months,
                ' Line3Months). Payor, amounts and Net bind to the line objects.
                .DataBindings.Add("Value", grp900BO_, "Line2Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            'Payor 
            With txt902Payor
                ' From here on, 902 binds to Line2, while its months value above lives on
                ' grp900BO_.
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp900BO_.Line2, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce902Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line2, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce902Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line2, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk902Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp900BO_.Line2, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '903
            With num903months
                ' The 903 months value is also a property of the group, so it is re-read from
                ' grp900BO_ itself and not from Line3.
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_, "Line3Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            'Payor 
            With txt903Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp900BO_.Line3, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce903Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line3, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce903Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line3, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk903Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp900BO_.Line3, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub

        Private Sub Map904To905ScreenControls()
            '904
            'Desc
            With txt904Desc
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp900BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Payor 
            With txt904Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp900BO_.Line4, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce904Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line4, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce904Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line4, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk904Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp900BO_.Line4, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '905
            'Desc
            With txt905Desc
                ' These 905 controls are the ones whose ReadOnly and Enabled state Set900LastLine
                ' sets. Rebinding them here leaves that state unchanged.
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp900BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Payor 
            With txt905Payor
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp900BO_.Line5, "Payor", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt buyer/borrower
            With uce905Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line5, "BorrowerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt seller
            With uce905Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp900BO_.Line5, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Net
            With chk905Net
                .DataBindings.Clear()
                .DataBindings.Add("Checked", grp900BO_.Line5, "Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub
        Private Sub Set900LastLine()
            Dim bReadOnly_ As Boolean = grp900BO_.More.DataView.Count <> 0
            With txt905Desc
                .ReadOnly = bReadOnly_
                If bReadOnly_ Then
                    .BackColor = Color.Red
                Else
                    .BackColor = Color.Blue
                End If
            End With
            With txt905Payor
                .ReadOnly = bReadOnly_
                If bReadOnly_ Then
                    .BackColor = Color.Red
                Else
                    .BackColor = Color.Blue
                End If
            End With
            ' The amounts and Net of 905 are disabled rather than made ReadOnly. Their bound
            ' values remain in Line5.
            uce905Amt_B.Enabled = Not bReadOnly_
            uce905Amt_S.Enabled = Not bReadOnly_
            chk905Net.Enabled = Not bReadOnly_
        End Sub
#End Region

#Region "Map Group 1000, 1100 item control"

        ''' <summary>
        ''' The group field is assigned before mapping, and the last line lock is applied only after
        ''' all bindings are in place.
        ''' </summary>
        Private Sub MapGrp1000ScreenControls()

            ' The group is fetched again from CaseManager_.PurchaseBO on every call, so remapping
            ' after a new purchase object is loaded moves all 1000-group controls onto its
            ' Group1000.
            grp1000BO_ = CaseManager_.PurchaseBO.Group1000

            ' Both map calls bind disjoint controls. Set1000LastLine must follow them because it
            ' reads More from the object assigned above.
            Map1001To1104ScreenControls()
            Map1005To1107ScreenControls()
            Set1000LastLine()
        End Sub

        Private Sub Map1001To1104ScreenControls()
            '1001
            'Net
            With chk1001Net
                .DataBindings.Clear()
                ' Unlike the 800 and 900 groups, Net for 1001 is bound on the group object, so it
                ' is a single flag for the group's first line.
                .DataBindings.Add("Checked", grp1000BO_, "Line1Net", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' 'Amt Borrower/Paid By: 
            With uce1001Amt_B
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_, "Line1BorrowerAmount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt Seller/Other: 
            With uce1001Amt_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_, "Line1SellerAmount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '1002
            'Months
            With num1002Months
                .DataBindings.Clear()
                ' From 1002 on, months are bound on the line object, not on the group as with 902
                ' and 903.
                .DataBindings.Add("Value", grp1000BO_.Line2, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Rate
            With uce1002Rate
                .DataBindings.Clear()
                ' Rate and Amount are separate bound properties of Line2. Each control writes only
                ' its own property as the user edits.
                .DataBindings.Add("Value", grp1000BO_.Line2, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt
            With uce1002Amt

                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line2, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '1003
            'Months
            With num1003Months
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line3, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Rate
            With uce1003Rate
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line3, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt
            With uce1003Amt

                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line3, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)

            End With

            '1004
            'Months
            With num1004Months
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line4, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Rate
            With uce1004Rate
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line4, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt
            With uce1004Amt

                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)

            End With
        End Sub

        Private Sub Map1005To1107ScreenControls()

            '1005
            'Desc 
            With txt1005Desc
                ' Only 1005 and 1006 carry an editable description in this group.
                .DataBindings.Clear()
                .DataBindings.Add("Text", grp1000BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Months
            With num1005Months
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line5, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Rate
            With uce1005Rate
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line5, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt
            With uce1005Amt

                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line5, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '1006
            'Desc 
            With txt1006Desc
                .DataBindings.Clear()
                ' These four 1006 controls are the ones Set1000LastLine locks. Rebinding them does
                ' not reset their ReadOnly, Enabled or BackColor.
                .DataBindings.Add("Text", grp1000BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Months
            With num1006Months
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line6, "Months", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Rate
            With uce1006Rate
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line6, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Amt
            With uce1006Amt

                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_.Line6, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            '1007
            'Amt
            With uce1007Amt
                .DataBindings.Clear()
                .DataBindings.Add("Value", grp1000BO_, "Line7Amount", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub


        ''' <summary>
        ''' In the 1000 group the locked line is 1006, not 1007. The description is made ReadOnly
        ''' and coloured, and the months control is disabled and coloured. Rate and amount are only
        ''' disabled, with no colour change.
        ''' </summary>
        Private Sub Set1000LastLine()
            ' Same count rule as the other groups, applied to grp1000BO_.More. For example, an
            ' empty More gives False, so the 1006 description and months are blue and the rate and
            ' amount are enabled. One or more rows give True, which turns them red and locks them.
            Dim bReadOnly_ As Boolean = grp1000BO_.More.DataView.Count <> 0

            With txt1006Desc
                .ReadOnly = bReadOnly_
                If bReadOnly_ Then
                    .BackColor = Color.Red
                Else
                    .BackColor = Color.Blue
                End If
            End With
            ' The months control gets both a disabled state and a colour. The description box is
            ' the only 1006 control that is made ReadOnly instead of disabled.
            With num1006Months
                .Enabled = Not bReadOnly_
                If bReadOnly_ Then
                    .BackColor = Color.Red
                Else
                    .BackColor = Color.Blue
                End If

            End With
            num1006Months.Enabled = Not bReadOnly_
            ' The rate and amount are disabled without a colour change, and their values stay in
            ' Line6.
            uce1006Rate.Enabled = Not bReadOnly_
            uce1006Amt.Enabled = Not bReadOnly_
        End Sub


        ''' <summary>
        ''' Follows the same order as the other groups: the field is set first, then the three map
        ''' calls, then the last line lock.
        ''' </summary>
        Private Sub MapGrp1100ScreenControls()

            ' As in the other groups, the field is assigned before the calls below and keeps this
            ' object until the method runs again.
            grp1100BO_ = CaseManager_.PurchaseBO.Group1100

            Map1101To1103ScreenControls()
            Map1104To1108ScreenControls()

            Map1109To1111ScreenControls()
            ' The lock call comes after the three map calls, matching the order used for the 800,
            ' 900 and 1000 groups.
            Set1100LastLine()
        End Sub
#End Region

    End Class

End Namespace
