' Builds TX Text Control merge fields and their encoded names, turns database values into
' check-field display text, and supplies the tables of display formats offered for each field
' type. AddMergeField gets a finished field from GetMergeField and places it in the document.
' GetCheckFldMergeData passes a format name to GetChkFormatValue, which splits it on
' ChkFldFormatValSeparator and returns one half. The IDs in the format tables are the same
' FieldFormat names that GetChkFormatValue and IsChkFieldClickable compare against, so renaming a
' format affects the tables, the parsing and the clickability test together.
Imports Infragistics.Win.UltraWinGrid
Imports TXTextControl
Imports ElbeZa.TxTextField

Module Main

    ''' <summary>
    ''' Column names shared by all four format table builders, so a caller can read the ID and
    ''' description of any list with the same keys.
    ''' </summary>
    Friend Const FormatListID As String = "ID"
    Friend Const fldDescription As String = "Description"
    ''' <summary>
    ''' Splits a check format name into its two display values, e.g. Yes_No gives "Yes" for true and
    ''' "No" for false.
    ''' </summary>
    Friend Const ChkFldFormatValSeparator As String = "_"

    ''' <summary>
    ''' Makes TX Text Control load Word form fields as application fields, but only for these five
    ''' field type names; fields of other types are not covered by this list.
    ''' </summary>
    Function GetLoadSettings() As LoadSettings
        Dim Settings As New LoadSettings
        With Settings
            .ApplicationFieldFormat = ApplicationFieldFormat.MSWordTXFormFields
            .ApplicationFieldTypeNames = _
                New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}
        End With
        Return Settings
    End Function

    ''' <summary>
    ''' Sets the grid so users cannot add or delete rows, a header click selects the column, rows
    ''' show selectors and alternate in light blue, and columns size to the content of all rows
    ''' while the last column stretches to fill the width.
    ''' </summary>
    Friend Sub InitGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Word
                .HeaderClickAction = HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
            End With
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = Color.White
        End With
    End Sub

    ''' <summary>
    ''' Builds the field with GetMergeField, adds it to the control and then moves the caret past
    ''' it, so typing continues after the field and not inside it.
    ''' </summary>
    Friend Sub AddMergeField(ByVal TextCtrl As TextControl, ByVal FldName As String, ByVal FldText As String)
        Dim AppFld As TXTextControl.ApplicationField = GetMergeField(FldName, FldText)
        TextCtrl.ApplicationFields.Add(AppFld)
        ' Properties are applied again now that the field belongs to the control; GetMergeField
        ' already applied them once to the unattached field.
        TxCommon.SetAppFieldProperties(AppFld)
        'added space after inserted merge field to avoid formatting provided by the merge field
        TextCtrl.InputPosition = New InputPosition(AppFld.Start + AppFld.Length - 1, TextFieldPosition.OutsideTextField)
        TextCtrl.Selection.Text = " "
        TxCommon.SetFieldBackColor(TextCtrl, AppFld, TxCommon.FldShadeColor)
        'remove highlight from outside letters
        With TextCtrl
            ' Selects the single character at the caret offset used above and clears it, then puts
            ' the caret back outside the field at that same offset.
            .Select(AppFld.Start + AppFld.Length - 1, 1)
            .Selection.Text = ""
            .InputPosition = New InputPosition(AppFld.Start + AppFld.Length - 1, TextFieldPosition.OutsideTextField)
        End With
    End Sub

    ''' <summary>
    ''' Wraps the name in double quotes and the display text in « » unless they already have them.
    ''' For example, name Client and text Name give the parameter "Client" with quotes and the
    ''' visible text «Name». A name that starts with a quote but does not end with one is quoted
    ''' again, and a Nothing argument throws on StartsWith.
    ''' </summary>
    Friend Function GetMergeField(ByVal FldName As String, ByVal FldText As String) As TXTextControl.ApplicationField
        Dim AppFld As TXTextControl.ApplicationField = Nothing
        ' The quoted field name is the field's only parameter.
        Dim MergeFieldNames() As String = New String() {""}
        If FldName.StartsWith("""") AndAlso FldName.EndsWith("""") Then
            MergeFieldNames(0) = FldName
        Else
            MergeFieldNames(0) = """" & FldName & """"
        End If
        If Not FldText.StartsWith("«") Then
            FldText = "«" & FldText
        End If
        If Not FldText.EndsWith("»") Then
            FldText &= "»"
        End If
        AppFld = New TXTextControl.ApplicationField(ApplicationFieldFormat.MSWordTXFormFields, "MERGEFIELD", FldText, MergeFieldNames)
        TxCommon.SetAppFieldProperties(AppFld)
        Return AppFld
    End Function

    ''' <summary>
    ''' Sets the t: parameter to Chk, then sets v: to "1" when DefaultValue is True or "0"
    ''' otherwise. v: is rewritten only when the name's current v: value differs, so a name that
    ''' already holds the right value keeps its v: unchanged.
    ''' </summary>
    Friend Function GetCheckBoxFieldName(ByVal FldName As String, ByVal DefaultValue As Boolean) As String
        ' *****************************************************************
        '' Purpose: Generate checkbox field name
        '' Parameters  Explanation                
        ''  > FldName   Field Caption               
        ''  > DefaultValue   Initial checked state               
        '' Answer      Explanation                                     
        ''  Checkbox field name
        ' *****************************************************************
        Dim FldCaption As String = "", FldValue As String = "0"
        FldCaption = TxCommon.AddEditParameter("t:", FieldNode.FieldType.Chk.ToString, FldName)
        If DefaultValue = True Then FldValue = "1"
        If Not FldValue = TxCommon.GetMergeFieldValue(FldCaption, "v:") Then
            FldCaption = TxCommon.AddEditParameter("v:", FldValue, FldCaption)
        End If
        Return FldCaption
    End Function

    ''' <summary>
    ''' Sets only the t: parameter on the given name, through the same AddEditParameter helper used
    ''' for check fields, and leaves any other parameters already in the name unchanged.
    ''' </summary>
    Friend Function GetTextFieldName(ByVal FldName As String, ByVal FldType As FieldNode.FieldType) As String

        Dim MergeFldName As String = ""

        MergeFldName = TxCommon.AddEditParameter("t:", FldType.ToString, FldName)
        Return MergeFldName
    End Function

    ''' <summary>
    ''' Builds a name from scratch without AddEditParameter, e.g. Amount with type Chk gives
    ''' es|n:Amount|t:Chk| with no v: part.
    ''' </summary>
    Friend Function FullFieldName(ByVal FldName As String, ByVal FldType As FieldNode.FieldType) As String
        Dim MergeFldName As String = ""

        MergeFldName = "es|" & "n:" & FldName & "|"
        Dim FldTypeVal As String = "t:" & FldType.ToString & "|"
        MergeFldName &= FldTypeVal
        Return MergeFldName
    End Function

    Friend Function GetCheckFldMergeData(ByVal FieldValue As String, ByVal FieldFormat As String) As String
        ' *****************************************************************
        '' Purpose: Parse the check field merge format to return the Mergefield Value
        '' Parameters  Explanation                
        ''  > FieldValue   Field value from database               
        ''  > FieldFormat   Mergefield format                
        '' Answer      Explanation                                     
        ''  Mergefield value
        '' *****************************************************************        

        Dim FieldText As String = ""
        ' The test ignores case, so TRUE, True and Male all match. Any value other than true,
        ' false, male or female returns an empty string, and a Nothing value throws.
        Dim val As String = FieldValue.ToLower
        ' True and male take the first half of the format and false and female the second, e.g.
        ' false with Male_Female gives Female.
        If val = Boolean.TrueString.ToLower OrElse val = "male" Then
            FieldText = GetChkFormatValue(FieldFormat, ChkFormatPosition.Fisrt)
        ElseIf val = Boolean.FalseString.ToLower OrElse val = "female" Then
            FieldText = GetChkFormatValue(FieldFormat, ChkFormatPosition.Second)
        End If
        Return FieldText
    End Function

    Private Function GetChkFormatValue(ByVal FieldFormat As String, ByVal ValuePosition As ChkFormatPosition) As String
        ' *****************************************************************
        '' Purpose: Parse the check field merge format to return the correct formatting value
        '' Parameters  Explanation                
        ''  > FieldFormat   Mergefield format                
        ''  > ValuePosition   Position of value to be retrieved                
        '' Answer      Explanation                                     
        ''  Part of mergefield format
        '' *****************************************************************
        Dim Result As String = ""
        Dim SplitChar() As Char = New Char() {Main.ChkFldFormatValSeparator}
        ' An empty or None format falls back to Yes_No, so true becomes Yes.
        If FieldFormat.Trim.Length = 0 Or FieldFormat = Constants.FieldFormat.None.ToString Then
            FieldFormat = Constants.FieldFormat.Yes_No.ToString
        End If
        ' A format with no separator, such as Title, yields its whole name as the first value and
        ' an empty string as the second.
        Dim FieldFormatArray() As String = _
            FieldFormat.Split(SplitChar, StringSplitOptions.RemoveEmptyEntries)
        If FieldFormatArray.Length > 0 Then
            Select Case ValuePosition
                ' The enum values 1 and 2 are not used as indexes; Fisrt reads element 0 and
                ' Second reads element 1.
                Case ChkFormatPosition.Fisrt
                    Result = FieldFormatArray(0)
                Case ChkFormatPosition.Second
                    If FieldFormatArray.Length > 1 Then
                        Result = FieldFormatArray(1)
                    End If
            End Select
        End If
        '' Get the code for a Checkbox if Check/Uncheck is selected
        '' as a field type in the popup toolbar 
        If FieldFormat = Constants.FieldFormat.Chk_Unchk.ToString Then
            ' With Chk_Unchk the first half is Chk, which becomes the checked box character, and
            ' the second half is Unchk, which becomes the unchecked one.
            ' Common.GetCheckBoxCharacter receives the text of a Boolean, not the Boolean itself.
            Dim vl As String = Boolean.FalseString
            If Result.ToLower = "chk" Then vl = Boolean.TrueString
            Result = Common.GetCheckBoxCharacter(vl)
        ElseIf FieldFormat = Constants.FieldFormat.Unchk_Chk.ToString Then
            ' Unchk_Chk reverses the mapping: the first half Unchk gives an unchecked box, and any
            ' other result gives a checked box.
            Dim vl As String = Boolean.TrueString
            If Result.ToLower = "unchk" Then vl = Boolean.FalseString
            Result = Common.GetCheckBoxCharacter(vl)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Returns True for an empty format, None, Chk_Unchk and Unchk_Chk, and False for the word
    ''' pairs such as Yes_No or He_She. A Nothing format throws on Trim.
    ''' </summary>
    Friend Function IsChkFieldClickable(ByVal FieldFormat As String) As Boolean
        ' *****************************************************************
        '' Purpose:  Determines if a check field can be toggled through click
        '' Parameters  Explanation                
        ''  > FieldFormat   Mergefield format                
        '' Answer      Explanation                                     
        ''  Clickable or not
        '' *****************************************************************
        Dim Result As Boolean = False
        ' Or evaluates every comparison, not just until the first match, and the result is the
        ' same either way.
        Result = FieldFormat.Trim.Length = 0 Or FieldFormat = Constants.FieldFormat.Chk_Unchk.ToString Or FieldFormat = Constants.FieldFormat.Unchk_Chk.ToString Or FieldFormat = Constants.FieldFormat.None.ToString
        Return Result
    End Function

    ''' <summary>
    ''' Each format table starts with a None row with a blank description as the "no format" choice,
    ''' followed by rows whose descriptions show a sample of the format.
    ''' </summary>
    Friend Function GetTextFormatList() As DataTable
        ' *****************************************************************
        '' Purpose: Returns the list of display formats availaible for a text field
        '' Parameters  Explanation                
        '' Answer      Explanation                                     
        ''  Datatable list of display formats
        ' *****************************************************************
        Dim dt As New DataTable
        With dt
            .Columns.Add(Main.FormatListID, Type.GetType("System.String"))
            .Columns.Add(Main.fldDescription, Type.GetType("System.String"))
        End With
        Dim Row As DataRow = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.None.ToString
        Row(Main.fldDescription) = ""
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.UpperCase.ToString
        Row(Main.fldDescription) = "LIKE THIS"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.LowerCase.ToString
        Row(Main.fldDescription) = "like this"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Sentence.ToString
        Row(Main.fldDescription) = "Like this"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Title.ToString
        Row(Main.fldDescription) = "Like This"
        dt.Rows.Add(Row)
        Return dt
    End Function

    ''' <summary>
    ''' The date samples are built from today's date each time the table is made. The short date
    ''' follows the current culture, while the long date uses the fixed MMMM dd, yyyy pattern. Date2
    ''' is listed before Date1.
    ''' </summary>
    Friend Function GetDateFormatList() As DataTable
        ' *****************************************************************
        '' Purpose: Returns the list of display formats availaible for a date field
        '' Parameters  Explanation                
        '' Answer      Explanation                                     
        ''  Datatable list of display formats
        ' *****************************************************************
        Dim dt As New DataTable
        With dt
            .Columns.Add(Main.FormatListID, Type.GetType("System.String"))
            .Columns.Add(Main.fldDescription, Type.GetType("System.String"))
        End With
        Dim Row As DataRow = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.None.ToString
        Row(Main.fldDescription) = ""
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Date2.ToString
        Row(Main.fldDescription) = "Short Date (" & Date.Today.ToShortDateString & ")"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Date1.ToString
        Row(Main.fldDescription) = "Long Date (" & Format(Date.Today, "MMMM dd, yyyy") & ")"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Date3.ToString
        Row(Main.fldDescription) = "Notary Format"
        dt.Rows.Add(Row)

        Return dt
    End Function

    ''' <summary>
    ''' The numeric samples are fixed text and are not computed from any value.
    ''' </summary>
    Friend Function GetNumericFormatList() As DataTable
        ' *****************************************************************
        '' Purpose: Returns the list of display formats availaible for a numeric field
        '' Parameters  Explanation                
        '' Answer      Explanation                                     
        ''  Datatable list of display formats
        ' *****************************************************************
        Dim dt As New DataTable
        With dt
            .Columns.Add(Main.FormatListID, Type.GetType("System.String"))
            .Columns.Add(Main.fldDescription, Type.GetType("System.String"))
        End With
        Dim Row As DataRow = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.None.ToString
        Row(Main.fldDescription) = ""
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Money2.ToString
        Row(Main.fldDescription) = "Currency ($27.00)"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Money1.ToString
        Row(Main.fldDescription) = "Currency Number (27.00)"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Number.ToString
        Row(Main.fldDescription) = "Number (27)"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Percent.ToString
        Row(Main.fldDescription) = "Percent (27.00%)"
        dt.Rows.Add(Row)
        Return dt
    End Function

    ''' <summary>
    ''' Every ID after None is a two-part name that GetChkFormatValue splits on the separator, so
    ''' new entries need exactly one underscore to give both a true and a false value.
    ''' </summary>
    Friend Function GetCheckBoxFormatList() As DataTable
        ' *****************************************************************
        '' Purpose:   Returns the list of display formats availaible for a check or uncheck field
        '' Parameters  Explanation                
        '' Answer      Explanation                                     
        ''  Datatable list of display formats
        ' *****************************************************************
        Dim dt As New DataTable
        With dt
            .Columns.Add(Main.FormatListID, Type.GetType("System.String"))
            .Columns.Add(Main.fldDescription, Type.GetType("System.String"))
        End With
        Dim Row As DataRow = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.None.ToString
        Row(Main.fldDescription) = ""
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Chk_Unchk.ToString
        Row(Main.fldDescription) = "Check/Uncheck"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Unchk_Chk.ToString
        Row(Main.fldDescription) = "Uncheck/Check "
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Yes_No.ToString
        Row(Main.fldDescription) = "Yes/No"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.True_False.ToString
        Row(Main.fldDescription) = "True/False"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.Male_Female.ToString
        Row(Main.fldDescription) = "Male/Female"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.He_She.ToString
        Row(Main.fldDescription) = "He/She"
        dt.Rows.Add(Row)

        Row = dt.NewRow
        Row(Main.FormatListID) = Constants.FieldFormat.him_her.ToString
        Row(Main.fldDescription) = "him/her"
        dt.Rows.Add(Row)
        Return dt
    End Function
    ''' <summary>
    ''' Chooses which half of a split check format GetChkFormatValue returns.
    ''' </summary>
    Private Enum ChkFormatPosition
        Fisrt = 1
        Second = 2
    End Enum
End Module
