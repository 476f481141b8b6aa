Imports ElbeZa.CDF.Data

''' <summary>
''' CDF started as its starter starts it (the plugin list, the Application plugin, the database),
''' once per test run, with a preparer set so the first-run dialog stays shut.
''' </summary>
Public Module CDFProgram
    Private started_ As Boolean

    Public Function Provider() As IDataProvider
        If Not started_ Then
            Using Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Fabrikam\CIS\Preference")
                If String.IsNullOrEmpty(CStr(Key.GetValue("Preparer", ""))) Then Key.SetValue("Preparer", "Test Preparer")
            End Using
            Assert.True(ElbeZa.Registrar.Instance().Start())
            started_ = True
        End If
        Return CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
    End Function

    ''' <summary>File > New: a blank case of the newest tax year, NJ for both parties.</summary>
    Public Function NewCase() As CaseManager
        Dim Manager As CaseManager = Provider().CaseManager
        Manager.CreateNew()
        Return Manager
    End Function

    ''' <summary>A new case's bank account "First Bank" with one statement (1/31/2010, 1,000 to 500): the statement's ID.</summary>
    Public Function FirstBankStatement(ByVal Lsa As LifeStyleAnalyzer) As Guid
        Lsa.AddAccountName(LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString, "First Bank")
        Lsa.AddStatement(CType(Lsa.AccountName.Rows(0)(LifeStyleAnalyzer.colAcNameID), Guid), #1/31/2010#, 1000, 500)
        Return CType(Lsa.Statement.Rows(0)(LifeStyleAnalyzer.colStatementID), Guid)
    End Function

    ''' <summary>Sets a party's amount of a data item (as the Income and tax grids do).</summary>
    Public Sub SetItem(ByVal Manager As CaseManager, ByVal Item As Integer, ByVal PayorValue As Double, ByVal ReceiverValue As Double)
        Dim Row As DataRow = Manager.DataItemsObject.DataTable.Select("DataItemID = " & CInt(Item))(0)
        Row("PayorValue") = PayorValue
        Row("ReceiverValue") = ReceiverValue
    End Sub

    Public Function ItemValue(ByVal Manager As CaseManager, ByVal Item As Integer, ByVal Column As String) As Double
        Return CDbl(Manager.DataItemsObject.DataTable.Select("DataItemID = " & CInt(Item))(0)(Column))
    End Function
End Module

''' <summary>A case file under the temp folder, and its plain XML as the key opens it.</summary>
Public Module CaseFiles
    Public Function TempCaseFile() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "cdf-tests-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Return IO.Path.Combine(Folder, "case.cis")
    End Function

    Public Function ReadPlain(ByVal FileName As String) As Xml.XmlDocument
        Dim Copy As String = FileName & ".plain"
        IO.File.Copy(FileName, Copy, True)
        Call New ElbeZa.FileSecurity.Security().secureRead(Copy, "<SECURE_KEY>")
        Dim Doc As New Xml.XmlDocument
        Doc.Load(Copy)
        Return Doc
    End Function
End Module

''' <summary>The tables a CDF report shows, and the buttons of the screens.</summary>
Public Module Screens
    Public Function ReportTables(ByVal Viewer As ElbeZa.CDF.ReportViewer.ReportViewer) As List(Of DataTable)
        Dim Inner As Microsoft.Reporting.WinForms.ReportViewer = Viewer.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer)().Single
        Return Inner.LocalReport.DataSources.Select(Function(d) CType(d.Value, DataTable)).ToList
    End Function

    ''' <summary>Clicks a button a screen keeps in a WithEvents field of its own.</summary>
    Public Sub Click(ByVal Screen As Object, ByVal Field As String)
        Dim Info As Reflection.PropertyInfo = Screen.GetType.GetProperty(Field, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        CType(Info.GetValue(Screen, Nothing), Button).PerformClick()
    End Sub
End Module

''' <summary>
''' Answers the message boxes a job shows, in order (Cancel once the answers run out), and keeps
''' what they said as "caption: text"; the job then runs without a user.
''' </summary>
Public Class MessageAnswers
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Answers_ As Queue(Of DialogResult)
    Private ReadOnly Seen_ As New List(Of Form)
    Private WithEvents Timer_ As New System.Windows.Forms.Timer With {.Interval = 100}

    Public Sub New(ByVal ParamArray Answers() As DialogResult)
        Answers_ = New Queue(Of DialogResult)(Answers)
        Seen_.AddRange(System.Windows.Forms.Application.OpenForms.Cast(Of Form))
        Timer_.Start()
    End Sub

    Private Sub Timer__Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_.Tick
        For Each Box As Form In System.Windows.Forms.Application.OpenForms
            Dim Text As Object = Box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box)
            If Seen_.Contains(Box) OrElse Text Is Nothing OrElse Not Box.Visible Then Continue For
            Seen_.Add(Box)
            Shown.Add(Box.Text & ": " & Text.ToString)
            Dim Answer As DialogResult = If(Answers_.Count > 0, Answers_.Dequeue(), DialogResult.Cancel)
            Box.BeginInvoke(New MethodInvoker(Sub()
                                                  Box.DialogResult = Answer
                                                  Box.Close()
                                              End Sub))
            Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer_.Stop()
    End Sub
End Class
