' Helpers for a TX Text Control document editor. They set how templates are loaded, insert and
' shade merge fields, build parameter-coded field names through TxCommon, turn check-field values
' into display text, and fill the format picker tables. GetMergeField builds a field that is not
' yet in any control, and AddMergeField inserts it at the caret. Check formats are enum names
' whose two parts are joined by ChkFldFormatValSeparator, and GetChkFormatValue splits them apart
' again. Every format list shares the column names FormatListID and fldDescription, so one binding
' fits any of them.
Option Strict On

Imports TxTextControl
Imports TxTextControl.RapidSpell
Imports ElbeZa.TxTextField
Imports ElbeZa.Utility
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports System.Windows.Forms


Module Main
    ''' <summary>
    ''' Column names shared by all four format DataTables; the ID column holds FieldFormat enum
    ''' names, and the description column holds the sample text shown to the user.
    ''' </summary>
    Friend Const FormatListID As String = "ID"
    Friend Const fldDescription As String = "Description"
    ''' <summary>
    ''' Splits a check format name into its two parts, for example Check_Uncheck into Check and
    ''' Uncheck; it is turned into a Char before use, so it must stay one character long.
    ''' </summary>
    Friend Const ChkFldFormatValSeparator As String = "_"
    Public Function GetLoadSettings() As TxTextControl.LoadSettings
        'used to load templates
        Dim LoadSetting As New LoadSettings
        ' FIELD_BOTH matches the format GetMergeField uses for new fields, so loaded fields and
        ' inserted fields are handled alike.
        LoadSetting.ApplicationFieldFormat = ApplicationFieldFormat.FIELD_BOTH
        'CIS treats MERGEFIELD as editable field
        'printdate is editable field, used in doc types
        LoadSetting.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}
        Return LoadSetting
    End Function

    ''' <summary>
    ''' Rows cannot be added or deleted, a header click sorts by that single column, columns size to
    ''' the content of all rows, and the last column stretches to fill the grid.
    ''' </summary>
    Friend Sub InitGrid(ByRef grid_ As Infragistics.Win.UltraWinGrid.UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

                .CellPadding = 0
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand

                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
            End With

            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = Color.White
        End With


    End Sub


    '*************************************************************************************************
    'This function will insert merge field in doc..and color it appropriately
    '*************************************************************************************************
    Friend Sub AddMergeField(ByVal TextCtrl As TextControl, ByVal FldName As String, ByVal FldText As String)
        Dim fld As ApplicationField

        'set new merge fldName
        fld = GetMergeField(FldName, FldText)

        TextCtrl.ApplicationFields.Add(fld)

        ' Called again here after Add, even though GetMergeField set properties on the field
        ' before it was inserted.
        TxCommon.SetAppFieldProperties(fld)
        ' The caret goes to the field's last character offset, at FIELD_END, so the space typed
        ' next lands at the field boundary.
        TextCtrl.InputPosition = New InputPosition(fld.Start + fld.Length - 1, TextFieldPosition.FIELD_END)

        TextCtrl.Selection.Text = " "

        ' The shading is applied while the temporary space is still present; the With block below
        ' then removes that character.
        TxCommon.SetFieldBackColor(TextCtrl, fld, TxCommon.FldShadeColor)

        'remove the extra space added during merge field
        With TextCtrl
            ' Selects the one character at the same offset used for the caret and clears it, then
            ' puts the caret back at the field end for further typing.
            .Select(fld.Start + fld.Length - 1, 1)
            .Selection.Text = ""
            .InputPosition = New InputPosition(fld.Start + fld.Length - 1, TextFieldPosition.FIELD_END)
        End With


    End Sub

    '*************************************************************************************************
    'Form Unique Merge Field Name
    '*************************************************************************************************
    Friend Function GetMergeField(ByVal FldName As String, ByVal FldText As String) As ApplicationField
        Dim arr_Parameters() As String
        Dim appField As ApplicationField = Nothing
        ReDim arr_Parameters(0)
        arr_Parameters(0) = ""

        ' A quoted name is kept as it is, so quotes are never doubled: Name becomes "Name", and
        ' "Name" stays "Name".
        If FldName.StartsWith("""") AndAlso FldName.EndsWith("""") Then
            arr_Parameters(0) = FldName
        Else
            arr_Parameters(0) = """" & FldName & """"
        End If

        'enclose in <<>> 
        If Not FldText.StartsWith("«") Then FldText = "«" & FldText
        If Not FldText.EndsWith("»") Then FldText &= "»"

        ' The quoted name is the only parameter of the MERGEFIELD field, and the guillemet text is
        ' what the document shows.
        appField = New ApplicationField(ApplicationFieldFormat.FIELD_BOTH, "MERGEFIELD", FldText, arr_Parameters)
        TxCommon.SetAppFieldProperties(appField)

        Return appField
    End Function
    Friend Function GetDropdownFieldName(ByVal FldName As String, ByVal OptionList As String, ByVal DefaultValue As String) As String
        Dim FullFldName As String = ""
        ' Each call takes the result of the one before it, so the type, the option list and the
        ' default value are added to the name in that order.
        FullFldName = TxCommon.AddEditParameter("t:", FieldNode.FieldType.Ddf.ToString, FldName)
        FullFldName = TxCommon.AddEditParameter("l:", OptionList, FullFldName)
        FullFldName = TxCommon.AddEditParameter("v:", DefaultValue, FullFldName)

        Return FullFldName

    End Function

    Friend Function GetCheckBoxFieldName(ByVal FldName As String, ByVal DefaultValue As Boolean) As String

        Dim FullFldName As String = ""
        ' Check defaults are stored as "1" or "0", not as Boolean text.
        Dim ChkValue As String = "0"
        Dim fldVal As String
        FullFldName = TxCommon.AddEditParameter("t:", FieldNode.FieldType.Chk.ToString, FldName)
        If DefaultValue Then
            ChkValue = "1"
        End If
        'check if it already has a default value, so that we dont duplicate
        fldVal = TxCommon.GetMergeFieldValue(FullFldName, "v:")
        ' When the name already carries the wanted v: value, the name from the t: step is returned
        ' unchanged.
        If fldVal <> ChkValue Then
            FullFldName = TxCommon.AddEditParameter("v:", ChkValue, FullFldName)
        End If

        Return FullFldName
    End Function
    Friend Function GetTextFieldName(ByVal FldName As String, ByVal FldType As FieldNode.FieldType) As String
        Dim FullFldName As String = ""
        ' Only the type parameter is added; text-like fields carry no list or default value here.
        FullFldName = TxCommon.AddEditParameter("t:", FldType.ToString, FldName)

        Return FullFldName
    End Function
    Friend Function FullFieldName(ByVal FldName As String, ByVal FldType As FieldNode.FieldType) As String
        Dim AllFldName As String = ""
        Dim fldTypeStr As String

        ' Builds the name directly rather than through TxCommon; for example, FldName Amount with
        ' type Chk gives es|n:Amount|t:Chk|.
        AllFldName = "es|n:" & FldName & "|"
        fldTypeStr = "t:" & FldType.ToString & "|"
        AllFldName &= fldTypeStr

        Return AllFldName

    End Function
    Friend Function GetCheckFldMergeData(ByVal FieldValue As String, ByVal FieldFormat As String) As String
        Dim FldCharacter As String = ""
        '"Check/Uncheck", "Uncheck/Check ", "Yes/No", "True/False", "Male/Female", "He/She", "him/her"

        Select Case FieldValue.ToLower
            Case Boolean.TrueString.ToLower, "male"
                FldCharacter = GetChkFormatValue(FieldFormat, ChkFormatPosition.Fisrt)

            Case Boolean.FalseString.ToLower, "female"
                FldCharacter = GetChkFormatValue(FieldFormat, ChkFormatPosition.Second)

        End Select

        Return FldCharacter
    End Function
    ''' <summary>
    ''' Says which half of a two-part check format is wanted: 1 is the part before the separator and
    ''' 2 is the part after it.
    ''' </summary>
    Private Enum ChkFormatPosition
        Fisrt = 1
        Second = 2
    End Enum


    Private Function GetChkFormatValue(ByVal FieldFormat As String, ByVal ValuePosition As ChkFormatPosition) As String
        'this function formats the checkbox value on basis of format applied
        'formats are strings separated by underscores.. e.g chk_unchk  or ticked_cross etc
        'hence format is a combination of two strings
        'this function accepts the format..and requires which one formatted string is required- first or second
        Dim SeparatorArray() As Char
        Dim FldValue As String = ""
        Dim arrStr() As String

        Dim CheckVal, UnCheckVal As String
        ReDim SeparatorArray(0)
        SeparatorArray(0) = CChar(ChkFldFormatValSeparator)

        'checkboxes can be based on strings and not necessarily have format mentioned.
        'if that is the case they default to check/unchk..since their format is no format
        'but this is only for user those who default to check/unchk by default
        If FieldFormat.Trim.Length = 0 Or FieldFormat = CIS.Common.FieldFormat.NoFormat.ToString Then
            FieldFormat = CIS.Common.FieldFormat.Check_Uncheck.ToString
        End If

        'it should have two values..e.g Check/uncheck
        arrStr = FieldFormat.Split(SeparatorArray, StringSplitOptions.RemoveEmptyEntries)
        If arrStr.Length > 0 Then
            Select Case ValuePosition

                ' For example, Yes_No gives Yes here and No for the Second position; these plain
                ' words are returned as they are.
                Case ChkFormatPosition.Fisrt
                    FldValue = arrStr(0)

                Case ChkFormatPosition.Second
                    'if two values are not there, then return same value
                    'this situation does not arise unless user has told
                    'to use custom string for checkboxes (e.g. yes-only) instead of using a format (chk/unchk) for checkboxe
                    If arrStr.Length > 1 Then
                        FldValue = arrStr(1)
                    End If
            End Select
        End If

        'now either display checkmark, cross .. or the actual value
        If FieldFormat = CIS.Common.FieldFormat.Check_Uncheck.ToString Then
            CheckVal = Boolean.FalseString
            If FldValue.ToLower = "check" Then CheckVal = Boolean.TrueString
            FldValue = Common.GetCheckBoxCharacter(CheckVal)
        ElseIf FieldFormat = CIS.Common.FieldFormat.UnCheck_Check.ToString Then
            UnCheckVal = Boolean.TrueString
            If FldValue.ToLower = "uncheck" Then UnCheckVal = Boolean.FalseString
            FldValue = Common.GetCheckBoxCharacter(UnCheckVal)
        End If

        Return FldValue

    End Function


    Friend Function IsChkFieldClickable(ByVal FieldFormat As String) As Boolean
        Dim ClickableField As Boolean = False


        'checkboxes can be based on strings and not necessarily have format mentioned.
        'if that is the case they default to check/unchk..since their format is no format
        'but this is only for user those who default to check/unchk by default
        ClickableField = (FieldFormat.Trim.Length = 0 Or _
        FieldFormat = CIS.Common.FieldFormat.Check_Uncheck.ToString Or _
         FieldFormat = CIS.Common.FieldFormat.UnCheck_Check.ToString Or _
         FieldFormat = CIS.Common.FieldFormat.NoFormat.ToString)


        Return ClickableField

    End Function
    Friend Function GetTextFormatList() As System.Data.DataTable
        Dim dtFormats As DataTable = New DataTable
        Dim dRow As DataRow
        With dtFormats

            .Columns.Add(FormatListID, System.Type.GetType("System.String"))
            .Columns.Add(fldDescription, System.Type.GetType("System.String"))

        End With

        ' The first row of each list is NoFormat with an empty description, so a blank choice is
        ' always offered at the top.
        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.NoFormat.ToString
        dRow.Item(fldDescription) = ""
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.UPPERCASE.ToString
        dRow.Item(fldDescription) = "LIKE THIS"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.lowercase.ToString
        dRow.Item(fldDescription) = "like this"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.FirstCharUpper.ToString
        dRow.Item(fldDescription) = "Like this"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.AllTitleCase.ToString
        dRow.Item(fldDescription) = "Like This"
        dtFormats.Rows.Add(dRow)

        Return dtFormats
    End Function

    Friend Function GetDateFormatList() As System.Data.DataTable
        Dim dtFormats As DataTable = New DataTable
        Dim dRow As DataRow
        With dtFormats

            .Columns.Add(FormatListID, System.Type.GetType("System.String"))
            .Columns.Add(fldDescription, System.Type.GetType("System.String"))

        End With

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.NoFormat.ToString
        dRow.Item(fldDescription) = ""
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.date_dd_mmmm_yyyy.ToString
        ' Sample dates are built from today's date each time the list is built; the short form
        ' follows the current culture's short date pattern.
        dRow.Item(fldDescription) = "Short Date (" & DateTime.Today.ToShortDateString & ")"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.date_month_dd_yyyy.ToString
        ' A fixed pattern gives, for example, a sample such as July 04, 2024, with the month name
        ' taken from the current culture.
        dRow.Item(fldDescription) = "Long Date (" & Format(DateTime.Today, "MMMM dd, yyyy") & ")"
        dtFormats.Rows.Add(dRow)

        Return dtFormats
    End Function

    Friend Function GetNumericFormatList() As System.Data.DataTable
        Dim dtFormats As DataTable = New DataTable
        Dim dRow As DataRow
        With dtFormats

            .Columns.Add(FormatListID, System.Type.GetType("System.String"))
            .Columns.Add(fldDescription, System.Type.GetType("System.String"))

        End With

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.NoFormat.ToString
        dRow.Item(fldDescription) = ""
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        ' The descriptions are fixed sample strings; they are not produced by applying the format
        ' to a number.
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Currency_USD.ToString
        dRow.Item(fldDescription) = "Currency ($27.00)"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Currency_NoCurrency.ToString
        dRow.Item(fldDescription) = "Currency Number (27.00)"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Numercic.ToString
        dRow.Item(fldDescription) = "Number (27)"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Percent.ToString
        dRow.Item(fldDescription) = "Percent (27.00%)"
        dtFormats.Rows.Add(dRow)

        Return dtFormats
    End Function

    Friend Function GetCheckBoxFormatList() As System.Data.DataTable
        Dim dtFormats As DataTable = New DataTable
        Dim dRow As DataRow
        With dtFormats

            .Columns.Add(FormatListID, System.Type.GetType("System.String"))
            .Columns.Add(fldDescription, System.Type.GetType("System.String"))

        End With

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.NoFormat.ToString
        dRow.Item(fldDescription) = ""
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        ' The ID values are the enum names, such as Check_Uncheck, that GetChkFormatValue later
        ' splits on the separator.
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Check_Uncheck.ToString
        dRow.Item(fldDescription) = "Check/Uncheck"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.UnCheck_Check.ToString
        dRow.Item(fldDescription) = "Uncheck/Check "
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Yes_No.ToString
        dRow.Item(fldDescription) = "Yes/No"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.True_False.ToString
        dRow.Item(fldDescription) = "True/False"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.Male_Female.ToString
        dRow.Item(fldDescription) = "Male/Female"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.He_She.ToString
        dRow.Item(fldDescription) = "He/She"
        dtFormats.Rows.Add(dRow)

        dRow = dtFormats.NewRow
        dRow.Item(FormatListID) = CIS.Common.FieldFormat.him_her.ToString
        dRow.Item(fldDescription) = "him/her"
        dtFormats.Rows.Add(dRow)

        Return dtFormats
    End Function

    Friend Function IsEmailSettingsValid() As Boolean
        Dim emailSettings As CIS.BO.DefaultEmail
        ' A new DefaultSettings is created on every call, so the check uses whatever email
        ' settings that object provides at that moment.
        Dim mainSettings As New DefaultSettings
        emailSettings = mainSettings.EmailSettings
        Return emailSettings.IsSettingsValid()
    End Function

    Friend Sub ShowDefaultSettings()
        'this function send message to CIS and asks to show default settings form
        Dim CIS As Plugin
        Dim msgToSend As Item
        Dim str_msg As String = "ShowDefaultSettings"

        'we specify the name of the application, which we want to communicate with .. in this case CIS
        CIS = Registrar.Instance().GetPlugin("ElbeZa.CIS.Application")
        ' The same string is used as the item's two constructor arguments, as its Tag and as the
        ' message name, so the receiver can match the request on any of them.
        msgToSend = New Item(str_msg, str_msg)
        msgToSend.Tag = str_msg
        CIS.SendMessage(str_msg, msgToSend)
    End Sub


End Module
