Imports System.Drawing.Printing
Imports ElbeZa.SupportNY.BO
Imports TXTextControl

''' <summary>
''' The chosen documents, one template each (an RTF file in "SupportNY Templates" beside the
''' starter), one after another; each MERGEFIELD gets the case's value from BO.Print.GetFieldData.
''' </summary>
Public Class ucTextControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Templates are looked up under the application's base directory, not the working directory,
    ''' so the result does not depend on where the program was started from.
    ''' </summary>
    Private Const TemplateFolder As String = "SupportNY Templates"

#Region " Fields "
    Private Manager_ As CaseManager
    Private PrintBO_ As BO.Print
    Private txTextControl_ As TextControl
#End Region

    Public Sub New(ByVal Manager As CaseManager, ByVal PrintBO As BO.Print)
        Manager_ = Manager
        PrintBO_ = PrintBO
        ' The document is built at once in the constructor, so every PrintBO flag must already be
        ' set when the control is created.
        LoadData()
    End Sub

    ''' <summary>The merged document.</summary>
    Public ReadOnly Property TextControl() As TextControl
        Get
            Return txTextControl_
        End Get
    End Property

    Public Sub LoadData()
        ' LoadData can run again to rebuild the document; the old control is taken out first so
        ' repeated calls do not stack controls.
        If txTextControl_ IsNot Nothing Then Controls.Remove(txTextControl_)
        txTextControl_ = New TextControl With {.Dock = DockStyle.Fill, .ViewMode = ViewMode.PageView}
        Controls.Add(txTextControl_)
        With PrintBO_
            ' The order of these checks is the page order of the merged document; a template whose
            ' flag is False is skipped.
            If .ChildSupportWS Then AppendTemplate("ChildSupportWorksheet.rtf")
            If .TempMaintWkSheet Then AppendTemplate("TempMaintenanceWorksheet.rtf")
            If .TempMaintWkSheetInstruction Then AppendTemplate("TempMaintenanceInstructions.rtf")
            If .StatementOfNetWorth Then AppendTemplate("StatementOfNetWorth.rtf")
            If .WSSummary Then AppendTemplate("WorksheetSummary.rtf")
            If .TimeLog Then AppendTemplate("TimeLog.rtf")
        End With
        ' Merging waits until every template is appended, so one pass fills the fields of all of
        ' them.
        MergeFields()
        ' Read-and-select is set only after merging, so the user can select and copy but not edit;
        ' the caret then goes to the top.
        txTextControl_.EditMode = EditMode.ReadAndSelect
        txTextControl_.Selection.Start = 0
    End Sub

    Private Sub AppendTemplate(ByVal Name As String)
        Dim Template As String = IO.Path.Combine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, TemplateFolder), Name)
        ' A missing template throws out of LoadData and, on first load, out of the constructor, so
        ' no partial document is shown.
        If Not IO.File.Exists(Template) Then Throw New Exception(Template & " not found.")
        ' Hiding merge fields and naming MERGEFIELD as the field type makes these fields load as
        ' ApplicationFields that show only their text, which is what MergeFields walks.
        Dim Settings As New LoadSettings With {.ApplicationFieldFormat = ApplicationFieldFormat.HideMergeFields, _
                                               .ApplicationFieldTypeNames = New String() {"MERGEFIELD"}}
        ' The page break makes each appended template start on its own page.
        txTextControl_.Append(Template, StreamType.RichTextFormat, Settings, AppendSettings.InsertPageBreak)
    End Sub

    Private Sub MergeFields()
        ' The fields are first copied into a list, so the loop that changes field text does not
        ' run over the live collection.
        Dim Fields As New List(Of ApplicationField)
        For Each Field As ApplicationField In txTextControl_.ApplicationFields
            Fields.Add(Field)
        Next
        For Each Field As ApplicationField In Fields
            ' Parameters(0) holds the field name; only "TimeLog" is built here, and every other
            ' name is looked up through GetFieldData.
            If Field.Parameters(0) = "TimeLog" Then
                Field.Text = GetTimeLog()
            Else
                Field.Text = PrintBO_.GetFieldData(Field.Parameters(0))
            End If
        Next
    End Sub

    ''' <summary>One line per time log row: date, user, hours and description.</summary>
    Private Function GetTimeLog() As String
        Dim Lines As New List(Of String)
        For Each Row As DataRowView In Manager_.TimerBO.GetDataView
            ' Date and TimeSpent are formatted by TimerBO, while UserName and Description are
            ' plain ToString values; the tab puts each line's four values into columns.
            Lines.Add(String.Join(vbTab, New String() {Manager_.TimerBO(Row, "Date"), Row("UserName").ToString, _
                                                       Manager_.TimerBO(Row, "TimeSpent"), Row("Description").ToString}))
        Next
        ' Rows are joined with line feeds, so an empty time log gives an empty string.
        Return String.Join(vbLf, Lines.ToArray)
    End Function

    Public Sub Print()
        ' Both objects are disposed when printing ends; AllowSomePages lets the user print a page
        ' range.
        Using Doc As New PrintDocument, Dialog As New PrintDialog With {.AllowSomePages = True, .UseEXDialog = True}
            Dialog.Document = Doc
            ' If the dialog is cancelled, nothing is printed.
            If Dialog.ShowDialog() = DialogResult.OK Then txTextControl_.Print(Doc)
        End Using
    End Sub

    Public Sub SaveAsPDF(ByVal FileName As String)
        ' This saves the merged document as it is now, whether or not it was printed.
        txTextControl_.Save(FileName, StreamType.AdobePDF)
    End Sub
End Class
