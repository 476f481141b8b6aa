' Helper routines for the print side: they open the default settings form through the application
' plugin, build Text Control load settings, check the email settings and work on a document's
' application fields. Fields are highlighted or marked as activated both in the body and in each
' section's headers and footers. Table merging has a fixed order: MoveToField first puts the caret
' on the field, MergeTableData then finds the table around the caret, and FillTable writes the
' records row by row from there. Header and footer fields are filled separately from a purchase's
' print data.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.Print.TxHelper
Imports ElbeZa.HUD.DataProvider

Imports TXTextControl
Imports DataView = System.Data.DataView

Module Main


    'for show default settings form
    Friend Sub ShowDefaultSettings()

        Dim applicationPlugin As Plugin

        ' The application plugin is looked up by name, and the form is requested by message, not
        ' created here.
        applicationPlugin = Registrar.Instance().GetPlugin("ElbeZa.HUD.Application")

        Dim item As New Item("DefaultSettings", "DefaultSettings")
        item.Tag = "DefaultSettings"

        applicationPlugin.SendMessage("DefaultSettings", item)

    End Sub

    'sets the txloadsettings
    Friend Function GetTxLoadSettings() As LoadSettings

        GetTxLoadSettings = New LoadSettings

        With GetTxLoadSettings
            ' The field type names decide which kinds of fields in a loaded document become
            ' application fields.
            .ApplicationFieldFormat = CType(7, TXTextControl.ApplicationFieldFormat)
            .ApplicationFieldTypeNames = _
                    New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}
        End With
    End Function

    'Checks whether email settings are valid or not
    Friend Function IsEmailSettingsValid() As Boolean
        Dim DefaultSettingsBO As DefaultSettings
        'get the table record
        DefaultSettingsBO = New DefaultSettings

        Return DefaultSettingsBO.EmailSettings.IsSettingsValid()
    End Function

#Region " Txt Fields Functions "

    Friend Sub SetFieldsBackColor(ByVal TextCtrl As TextControl, ByVal FldColor As Color)

        Dim af As ApplicationField

        For Each af In TextCtrl.ApplicationFields

            ' Errors for a single field are swallowed, so one bad field does not stop the others
            ' from being coloured.
            Try
                ' The field start is shifted down by one before it is used as a selection start,
                ' the same as in MoveToField.
                TextCtrl.Select(af.Start - 1, af.Length)
                TextCtrl.Selection.TextBackColor = FldColor
            Catch ex As Exception

            End Try

        Next

        Dim sect As Section
        Dim hFooter As HeaderFooter
        For Each sect In TextCtrl.Sections
            ' Header and footer fields are marked as activated here instead of being given the
            ' back colour.
            For Each hFooter In sect.HeadersAndFooters
                'The next areas provide access to textfields:
                '
                'the field collections of the document, the headers/footer of each section
                '
                ShowFieldsActivated(hFooter.ApplicationFields)
            Next
        Next

        Dim tf As TextField
        For Each tf In TextCtrl.TextFields

            Try
                TextCtrl.Select(tf.Start - 1, tf.Length)
                TextCtrl.Selection.TextBackColor = FldColor
            Catch ex As Exception

            End Try

        Next
        ' The selection is collapsed to the document start so the last coloured field is not left
        ' selected.
        TextCtrl.Selection.Start = 0
        TextCtrl.Selection.Length = 0

    End Sub


    ''' <summary>
    ''' Covers the body fields and then every header and footer, so a caller needs only this one
    ''' call.
    ''' </summary>
    Friend Sub ShowFieldsActivated(ByVal Ctrl As TextControl)
        ShowFieldsActivated(Ctrl.ApplicationFields)
        ShowHeaderFieldsActivated(Ctrl)
    End Sub

    Private Sub ShowFieldsActivated(ByVal AFC As ApplicationFieldCollection)

        Dim AppFld As ApplicationField

        For Each AppFld In AFC
            With AppFld
                .DoubledInputPosition = True
                .ShowActivated = True
            End With
        Next
    End Sub

    Private Sub ShowHeaderFieldsActivated(ByVal Ctrl As TextControl)

        Dim sect As Section
        Dim hFooter As HeaderFooter
        For Each sect In Ctrl.Sections
            For Each hFooter In sect.HeadersAndFooters
                ShowFieldsActivated(hFooter.ApplicationFields)
            Next
        Next
    End Sub

    Friend Sub MoveToField(ByVal TxControl As TextControl, ByVal AppFld As ApplicationField)
        ' The field is emptied first, so the selection below has length zero and only places the
        ' caret where the field was.
        AppFld.Text = ""
        TxControl.Selection.Start = AppFld.Start - 1
        TxControl.Selection.Length = AppFld.Text.Length
    End Sub


#End Region

#Region " MergerTableData "
    ''' <summary>
    ''' The passed table header is in the specified table then 
    ''' this subroutine fills the data from the passed data view
    ''' starting from the record at the specified row index of the specified table
    ''' </summary>
    ''' <param name="TxControl"></param>
    ''' <param name="AppFld"></param>
    ''' <param name="dv"></param>
    ''' <remarks></remarks>
    Friend Sub MergeTableData(ByVal TxControl As TextControl, ByVal AppFld As ApplicationField, _
                              ByVal dv As DataView)
        MoveToField(TxControl, AppFld)

        Dim mTable As Table
        ' The table is taken from the caret position that MoveToField has just set, so the field
        ' must sit inside a table cell.
        mTable = TxControl.Tables.GetItem()
        Dim StartRowNumber As Integer

        If mTable Is Nothing Then
            ' The field's first parameter is used as its name in the error.
            Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
        Else
            StartRowNumber = mTable.Cells.GetItem().Row
        End If

        FillTable(mTable, StartRowNumber, dv)
    End Sub

    Private Sub FillTable(ByVal SelectedTable As Table, ByVal StartRowNum As Integer, _
                          ByVal dv As DataView)
        Dim i, j As Integer
        Dim blnFirst As Boolean

        blnFirst = False

        ' Example: caret in row 3 with two records of three columns each. Record 0 goes into row
        ' 3, columns 1 to 3. A row is then added, and record 1 goes into row 4. An empty view
        ' leaves the table unchanged.
        For i = 0 To dv.Count - 1
            ' The first record uses the row holding the field; each later record adds a row first
            ' and moves down to it.
            If blnFirst = True Then
                SelectedTable.Rows.Add(CType(2, TableAddPosition), 1)
                StartRowNum = StartRowNum + 1
            End If

            For j = 0 To dv.Table.Columns.Count - 1
                ' Data column j goes into table column j + 1, so the table needs at least as many
                ' columns as the view.
                SelectedTable.Cells.GetItem(StartRowNum, j + 1).Text = dv(i).Item(j).ToString
            Next

            blnFirst = True
        Next

    End Sub
#End Region

#Region " HeaderFooterFields "
    Friend Sub MergeHeaderFooterFields(ByVal TxCntl As TextControl, ByVal PurchaseBO As Purchase)
        Dim sect As Section
        Dim hFooter As HeaderFooter
        Dim AppFld As ApplicationField
        Dim FieldName As String

        For Each sect In TxCntl.Sections
            For Each hFooter In sect.HeadersAndFooters
                For Each AppFld In hFooter.ApplicationFields
                    ' Each field's first parameter is the key into the purchase's print data, and
                    ' only header and footer fields are filled here.
                    FieldName = AppFld.Parameters(0)
                    AppFld.Text = PurchaseBO.PrintBO.GetFieldData(FieldName)
                Next
            Next
        Next
    End Sub
#End Region

End Module
