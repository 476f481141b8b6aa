Imports ElbeZa.HUD.BO
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.HUD.GUI.BO.Binders
Imports ElbeZa.HUD.GUI.BO
Imports ElbeZa.HUD.BO.HelperClasses.LoanHelperClasses
Namespace Controls
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl

#Region " Fields "

#End Region

#Region " Methods "

    Private Sub Map210To220ScreenControls()
        ' Section 200 Screen Controls
        With Me.dtp210From
            ' Bindings are cleared before adding, because Windows Forms throws an
            ' ArgumentException when a second binding targets the same control property. Clearing
            ' lets this method run again whenever grp200BO_ points at a different object.
            .DataBindings.Clear()
            ' The Binding is kept in a field instead of being added inline, so the same object can
            ' be reached after this method ends. Only the picker's Checked state is bound here;
            ' its Value is not.
            dt210FromCheckBinder = New Binding("Checked", grp200BO_.Line10, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt210FromCheckBinder)
        End With
        ' The To picker follows the From picker. It binds Checked to ToDateExists on the same
        ' Line10 object and keeps its Binding in a separate field. Each run puts a new Binding in
        ' the field, and the Clear call above removes the old one from the control.
        With Me.dtp210To
            .DataBindings.Clear()
            dt210ToCheckBinder = New Binding("Checked", grp200BO_.Line10, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt210ToCheckBinder)
        End With
        With Me.txt210Desc
            .DataBindings.Clear()
            ' OnPropertyChanged writes each change into the business object at once. The default
            ' OnValidation mode would wait for the control to be validated.
            .DataBindings.Add("Text", grp200BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The amount editor binds its Value property, not Text, so the amount does not pass
        ' through the displayed string. formattingEnabled is False, so the Binding applies no
        ' Format or Parse conversion on the way in or out.
        With Me.uce210Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line10, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtp211From
            .DataBindings.Clear()
            dt211FromCheckBinder = New Binding("Checked", grp200BO_.Line11, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt211FromCheckBinder)
        End With
        With Me.dtp211To
            .DataBindings.Clear()
            dt211ToCheckBinder = New Binding("Checked", grp200BO_.Line11, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt211ToCheckBinder)
        End With
        With Me.txt211Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce211Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line11, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtp212From
            .DataBindings.Clear()
            dt212FromCheckBinder = New Binding("Checked", grp200BO_.Line12, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt212FromCheckBinder)
        End With
        With Me.dtp212To
            .DataBindings.Clear()
            dt212ToCheckBinder = New Binding("Checked", grp200BO_.Line12, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt212ToCheckBinder)
        End With
        With Me.txt212Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line12, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce212Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line12, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt213Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line13, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce213Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line13, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt214Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line14, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce214Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line14, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt215Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line15, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce215Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line15, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt216Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line16, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce216Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line16, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt217Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line17, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce217Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line17, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt218Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line18, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce218Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line18, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt219Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line19, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce219Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line19, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' This total uses the short overload, so formatting is off and the update mode is the
        ' collection's default, OnValidation unless changed. The line bindings above use
        ' OnPropertyChanged. uce220Amt and uce302Amt are two views of the same Line20Amount
        ' property.
        With Me.uce220Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_, "Line20Amount")
        End With

        With Me.uce302Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_, "Line20Amount")
        End With
    End Sub

    Private Sub Set200LastLine()

        Dim lastLineCheck As Boolean = False

        ' Worked cases: a count of 0 sets lastLineCheck to True, so the description is writable
        ' with a blue background and the amount and Net controls are enabled. A count of 3 leaves
        ' it False, so the description is read-only and red and both controls are disabled.
        ' grp200BO_, its More object and its DataView must all be non-null here.
        Dim GroupCount As Integer = grp200BO_.More.DataView.Count
        If GroupCount = 0 Then
            lastLineCheck = True
        End If
        ' The description box is made read-only rather than disabled, so its text can still be
        ' selected and copied while locked. The amount and the Net checkbox are disabled outright.
        ' Blue marks the editable state and red the locked one.
        With Me.txt209Desc
            .ReadOnly = Not lastLineCheck
            If lastLineCheck = True Then
                .BackColor = System.Drawing.Color.Blue
            Else : .BackColor = System.Drawing.Color.Red
            End If
        End With
        ' Enabled takes lastLineCheck directly, while the description's ReadOnly takes its
        ' negation. The three controls therefore always switch together: all usable or all locked.
        Me.uce209Amt.Enabled = lastLineCheck
        Me.chk209Net.Enabled = lastLineCheck
    End Sub

    Private Sub MapGrp400ScreenControls()
        ' The group is fetched before any binding is made, because every binding below captures
        ' either grp400BO_ or one of its Line objects at this moment. If Group400 or one of its
        ' lines is later replaced by a new object, this method has to run again. Otherwise the
        ' controls stay attached to the old one.
        grp400BO_ = CaseManager_.PurchaseBO.Group400

        With Me.uce402Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt403Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line3, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce403Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line3, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt404Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce404Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt405Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce405Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line5, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtp406From
            .DataBindings.Clear()
            dt406FromCheckBinder = New Binding("Checked", grp400BO_.Line6, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt406FromCheckBinder)
        End With
        With Me.dtp406To
            .DataBindings.Clear()
            dt406ToCheckBinder = New Binding("Checked", grp400BO_.Line6, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt406ToCheckBinder)
        End With
        With Me.txt406Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce406Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line6, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtp407From
            .DataBindings.Clear()
            dt407FromCheckBinder = New Binding("Checked", grp400BO_.Line7, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt407FromCheckBinder)
        End With
        With Me.dtp407To
            .DataBindings.Clear()
            dt407ToCheckBinder = New Binding("Checked", grp400BO_.Line7, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt407ToCheckBinder)
        End With
        With Me.txt407Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce407Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line7, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtp408From
            .DataBindings.Clear()
            dt408FromCheckBinder = New Binding("Checked", grp400BO_.Line8, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt408FromCheckBinder)
        End With
        With Me.dtp408To
            .DataBindings.Clear()
            dt408ToCheckBinder = New Binding("Checked", grp400BO_.Line8, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt408ToCheckBinder)
        End With
        With Me.txt408Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce408Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line8, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt409Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce409Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line9, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt410Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce410Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line10, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txt411Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce411Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line11, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txt412Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp400BO_.Line12, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uce412Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_.Line12, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' uce420Amt and uce601Amt both present the same Line20Amount, using the default update
        ' mode like the section 200 total.
        With Me.uce420Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_, "Line20Amount")
        End With

        With Me.uce601Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp400BO_, "Line20Amount")
        End With

    End Sub

    ''' <summary>
    ''' Entry point for section 500. It fetches the group, binds its controls, then calls
    ''' Set500LastLine once the bindings are in place.
    ''' </summary>
    Private Sub MapGrp500ScreenControls()

        ' The field is set before the calls below because Map501To509ScreenControls reads
        ' grp500BO_ for every binding. CaseManager_ and its PurchaseBO must already be set, or
        ' this line throws.
        grp500BO_ = CaseManager_.PurchaseBO.Group500
        Map501To509ScreenControls()
        Map510To520ScreenControls()
        Set500LastLine()

    End Sub

    Private Sub Map501To509ScreenControls()

        'Line 501
        With Me.uce501Amt
            .DataBindings.Clear()
            ' Data member names are passed as strings and resolved when the binding is created. A
            ' misspelled or renamed property therefore fails at run time, not at compile time.
            .DataBindings.Add("Value", grp500BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Line 503
        With Me.uce503Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_, "Line3Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Line 504
        With Me.txt504Payor

            ' The control is named for a payor, but it binds the group property Line4Payee. Any
            ' rename has to be made in this string, because nothing else ties the two together.
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_, "Line4Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uce504Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        'Line 505
        With Me.txt505Payor

            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_, "Line5Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uce505Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line5, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        'Line 506
        With Me.txt506Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uce506Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line6, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        'Line 507
        With Me.txt507Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uce507Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line7, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Line 508
        With Me.txt508Desc

            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uce508Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line8, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        'Line 509
        With Me.txt509Desc

            .DataBindings.Clear()
            .DataBindings.Add("Text", grp500BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uce509Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp500BO_.Line9, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

End Class
End Namespace
