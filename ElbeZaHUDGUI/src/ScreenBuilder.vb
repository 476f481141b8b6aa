Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Creates and lays out the controls the HUD-1 and HUD-1A screens declare. The screens have
''' their declarations and bindings but no designer code: each declared WinForms control is
''' created through its WithEvents property (so its Handles clauses join) and named after it; a
''' control whose name holds a HUD line number goes into that section's group box, one row a line
''' with the line number as its caption; a control named after a party goes into that party's group.
''' </summary>
Friend Module ScreenBuilder

    Private Const RowHeight As Integer = 26
    Private ReadOnly LineNumber As New Regex("(?<![0-9])([1-9][0-9]{2,3})(?![0-9])")

    ''' <summary>
    ''' Creates every declared control of the screen that is still Nothing: only WinForms and
    ''' Infragistics controls, the screen's own user controls are made by its code.
    ''' </summary>
    Friend Sub CreateDeclaredControls(ByVal Screen As Control)
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        For Each Field As FieldInfo In Screen.GetType().GetFields(Flags)
            Dim FieldType As Type = Field.FieldType
            If Not GetType(Control).IsAssignableFrom(FieldType) OrElse FieldType.IsAbstract Then Continue For
            If Not (FieldType.Namespace.StartsWith("System.Windows.Forms") OrElse FieldType.Namespace.StartsWith("Infragistics")) Then Continue For
            If Field.GetValue(Screen) IsNot Nothing Then Continue For
            Dim Name As String = Field.Name.TrimStart("_"c)
            Dim Created As Control = CType(Activator.CreateInstance(FieldType), Control)
            Created.Name = Name
            ' The screens bind a picker's Checked to its date's Exists flag and write the date, a short
            ' date, as that binding parses. A picker has no CheckedChanged, so the binding writes when
            ' the picker is left, as Windows Forms does on validation, and again once it has lost the
            ' focus (Mono's picker takes a part typed only then, after Validated).
            If TypeOf Created Is DateTimePicker Then
                CType(Created, DateTimePicker).ShowCheckBox = True
                CType(Created, DateTimePicker).Format = DateTimePickerFormat.Short
                AddHandler Created.Validated, AddressOf WriteBindings
                AddHandler Created.LostFocus, AddressOf WriteBindings
            End If
            Dim WithEventsProperty As PropertyInfo = Screen.GetType().GetProperty(Name, Flags)
            If WithEventsProperty IsNot Nothing AndAlso WithEventsProperty.CanWrite Then
                WithEventsProperty.SetValue(Screen, Created, Nothing)
            Else
                Field.SetValue(Screen, Created)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The designer-made case controls bind their pickers as the screens do: each picker writes its
    ''' bindings when left (also on LostFocus, when Mono's picker takes a part typed).
    ''' </summary>
    Friend Sub WritePickersWhenLeft(ByVal Parent As Control)
        For Each Child As Control In Parent.Controls
            If TypeOf Child Is DateTimePicker Then AddHandler Child.Validated, AddressOf WriteBindings : AddHandler Child.LostFocus, AddressOf WriteBindings
            WritePickersWhenLeft(Child)
        Next
    End Sub

    ''' <summary>Writes the bindings of the control left to the objects they bind.</summary>
    Friend Sub WriteBindings(ByVal sender As Object, ByVal e As EventArgs)
        For Each Bound As Binding In CType(sender, Control).DataBindings.Cast(Of Binding)().ToList()
            Bound.WriteValue()
        Next
    End Sub

    ''' <summary>
    ''' Puts the pages on the tab control, named as the screen's code looks them up; a page without
    ''' a text is captioned in words from its declared name (tbReleaseTrack: Release Track).
    ''' </summary>
    Friend Sub AddPages(ByVal Tabs As TabControl, ByVal ParamArray PagesAndNames() As Object)
        For I As Integer = 0 To PagesAndNames.Length - 2 Step 2
            Dim Page As TabPage = CType(PagesAndNames(I), TabPage)
            If Page Is Nothing Then Continue For
            If Page.Text.Length = 0 Then Page.Text = Regex.Replace(Caption(Page.Name), "(?<=[a-z])(?=[A-Z0-9])|(?<=[A-Z])(?=[A-Z][a-z])", " ")
            Page.Name = CStr(PagesAndNames(I + 1))
            Page.AutoScroll = True
            ' Mono shows a scrolled page again at its top, its scroll range laid out from the scrolled
            ' place (losing the vertical bar): a page hidden keeps its place and goes to its top, and
            ' shown again lays out there and goes back to its place.
            Dim Kept As Point = Point.Empty
            AddHandler Page.VisibleChanged, Sub(sender, e)
                                                If Not Page.Visible Then
                                                    Kept = New Point(-Page.AutoScrollPosition.X, -Page.AutoScrollPosition.Y)
                                                    Page.AutoScrollPosition = Point.Empty
                                                Else
                                                    Page.PerformLayout()
                                                    Page.AutoScrollPosition = Kept
                                                End If
                                            End Sub
            Tabs.TabPages.Add(Page)
        Next
        Tabs.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Lays the section and party group boxes and their controls out on the pages: sections below
    ''' FirstPage2Line on Page1 (after the party groups), the others on Page2. A row's caption is its
    ''' line number and a section's its number, never a control's name; the designer's LabelNNN
    ''' labels (their texts are lost) name no line.
    ''' </summary>
    Friend Sub LayoutSections(ByVal Screen As Control, ByVal Page1 As Control, ByVal Page2 As Control, ByVal FirstPage2Line As Integer)
        Dim Groups As New SortedDictionary(Of String, GroupBox)(StringComparer.OrdinalIgnoreCase)
        Dim Loose As New List(Of Control)
        For Each Field As FieldInfo In Screen.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim Item As Control = TryCast(Field.GetValue(Screen), Control)
            If Item Is Nothing OrElse Item.Parent IsNot Nothing OrElse TypeOf Item Is TabControl OrElse TypeOf Item Is TabPage Then Continue For
            If TypeOf Item Is GroupBox AndAlso Item.Name.StartsWith("grp", StringComparison.OrdinalIgnoreCase) Then
                Groups(Item.Name) = CType(Item, GroupBox)
            ElseIf Not (TypeOf Item Is Label AndAlso (Not LineNumber.IsMatch(Item.Name) OrElse Item.Name.StartsWith("Label"))) AndAlso Not (TypeOf Item Is Panel) Then
                Loose.Add(Item)
            End If
        Next
        Dim Rows As New Dictionary(Of GroupBox, SortedDictionary(Of Integer, List(Of Control)))
        For Each Item As Control In Loose
            Dim Target As GroupBox = Nothing, Line As Integer = 0
            Dim Number As Match = LineNumber.Match(Item.Name)
            If Number.Success Then
                Line = CInt(Number.Value)
                Groups.TryGetValue("grp" & (Line \ 100) * 100, Target)
            End If
            If Target Is Nothing Then
                For Each Candidate As GroupBox In Groups.Values
                    Dim Party As String = Candidate.Name.Substring(3).TrimEnd("_"c)
                    If Party.Length > 1 AndAlso Not IsNumeric(Party) AndAlso Item.Name.IndexOf(Party, StringComparison.OrdinalIgnoreCase) >= 0 AndAlso (Target Is Nothing OrElse Party.Length > Target.Name.Length - 3) Then Target = Candidate
                Next
            End If
            If Target Is Nothing AndAlso Groups.ContainsKey("grpB") Then Target = Groups("grpB")
            If Target Is Nothing Then Continue For
            If Not Rows.ContainsKey(Target) Then Rows(Target) = New SortedDictionary(Of Integer, List(Of Control))
            If Not Rows(Target).ContainsKey(Line) Then Rows(Target)(Line) = New List(Of Control)
            Rows(Target)(Line).Add(Item)
        Next
        Dim Top1 As Integer = 4, Top2 As Integer = 4
        For Each Group As GroupBox In Groups.Values.OrderBy(Function(g) GroupOrder(g.Name))
            Dim OnPage2 As Boolean = GroupOrder(Group.Name) >= FirstPage2Line
            Dim Page As Control = If(OnPage2, Page2, Page1)
            If Page Is Nothing Then Continue For
            If Group.Text.Length = 0 Then Group.Text = LineNumber.Match(Group.Name).Value
            Dim Width As Integer = 300, Y As Integer = 20
            If Rows.ContainsKey(Group) Then
                For Each Line As KeyValuePair(Of Integer, List(Of Control)) In Rows(Group)
                    Dim X As Integer = 8
                    For Each Item As Control In Line.Value.OrderBy(Function(c) KindOrder(c))
                        If TypeOf Item Is ButtonBase AndAlso Item.Text.Length = 0 Then Item.Text = Caption(Item.Name)
                        If Line.Key <> 0 AndAlso X = 8 Then
                            Group.Controls.Add(New Label With {.Text = CStr(Line.Key) & ".", .Location = New Point(X, Y + 3), .Width = 40})
                            X += 44
                        End If
                        Item.Location = New Point(X, Y)
                        Item.Width = ItemWidth(Item)
                        Group.Controls.Add(Item)
                        X += Item.Width + 6
                        If Line.Key = 0 Then Width = Math.Max(Width, X) : X = 8 : Y += RowHeight
                    Next
                    If Line.Key <> 0 Then Width = Math.Max(Width, X) : Y += RowHeight
                Next
            End If
            Group.Size = New Size(Width + 8, Y + 8)
            Group.Location = New Point(4, If(OnPage2, Top2, Top1))
            If OnPage2 Then Top2 += Group.Height + 6 Else Top1 += Group.Height + 6
            Page.Controls.Add(Group)
        Next
    End Sub

    ''' <summary>Party and case groups first, then the sections by their line numbers.</summary>
    Private Function GroupOrder(ByVal Name As String) As Integer
        Dim Number As Match = LineNumber.Match(Name)
        If Number.Success Then Return CInt(Number.Value)
        Return 0
    End Function

    ''' <summary>A control's name without its lower-case type prefix: txtFileNum gives FileNum.</summary>
    Private Function Caption(ByVal Name As String) As String
        Dim Text As String = Regex.Replace(Name, "^[a-z]+", "").TrimEnd("_"c)
        Return If(Text.Length = 0, Name, Text)
    End Function

    Private Function KindOrder(ByVal Item As Control) As Integer
        If TypeOf Item Is CheckBox OrElse TypeOf Item Is RadioButton Then Return 0
        If TypeOf Item Is TextBoxBase OrElse TypeOf Item Is ComboBox Then Return 1
        If TypeOf Item Is DateTimePicker OrElse TypeOf Item Is NumericUpDown Then Return 2
        If TypeOf Item Is Button Then Return 4
        Return 3
    End Function

    Private Function ItemWidth(ByVal Item As Control) As Integer
        If TypeOf Item Is CheckBox OrElse TypeOf Item Is RadioButton Then Return 130
        If TypeOf Item Is TextBoxBase OrElse TypeOf Item Is ComboBox Then Return 200
        If TypeOf Item Is NumericUpDown Then Return 50
        If TypeOf Item Is Button Then Return 70
        If TypeOf Item Is Label Then Return 160
        Return 110
    End Function

End Module
