Imports System.IO

''' <summary>File > SupportNYlite > Import: a client's filled form (read through Word) into the case.</summary>
Public Class LiteImportTests

    ''' <summary>The form shipped beside the starter with some fields filled in.</summary>
    Private Shared Function FilledForm(ByVal Values As Dictionary(Of String, String), Optional ByVal WithVersion As Boolean = True) As String
        ' The form lies beside the test assembly and is read as Windows-1252 text, the same
        ' encoding it is written back in below.
        Dim Rtf As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SupportNYlite-Form.rtf"), Text.Encoding.GetEncoding(1252))
        For Each Pair As KeyValuePair(Of String, String) In Values
            ' Only a field whose result is still empty matches this pattern; a key with no such
            ' field leaves the form unchanged and raises no error.
            Rtf = Rtf.Replace("\ffname " & Pair.Key & "}}}}{\fldrslt{}", "\ffname " & Pair.Key & "}}}}{\fldrslt{" & Pair.Value & "}")
        Next
        ' Renaming the version field makes the form look as if it had none.
        If Not WithVersion Then Rtf = Rtf.Replace("\ffname SupportNYliteverno", "\ffname Version")
        Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".rtf")
        File.WriteAllText(FileName, Rtf, Text.Encoding.GetEncoding(1252))
        Return FileName
    End Function

    ''' <summary>
    ''' The import is done for the petitioner with the husband as plaintiff, so the form's "YP"
    ''' fields land on the husband and the "OP" fields on the wife.
    ''' </summary>
    Private Shared Function ImportingCase() As CaseManager
        Dim Manager As CaseManager = NewCase()
        Manager.GeneralInfoBO.AttorneyFor = AttForType.Petitioner
        Manager.GeneralInfoBO.PlaintiffIs = PlaintiffIs.Husband
        Return Manager
    End Function

    <Fact>
    Public Sub ImportFilledForm_FillsTheCase()
        Dim FileName As String = FilledForm(New Dictionary(Of String, String) From {
            {"CI_YP_FName", "John"}, {"CI_OP_FName", "Mary"}, {"CI_C1_FName", "Tom"}, {"CI_C1_DOB", "1/2/2005"},
            {"Exp_Home_Rent_Amt", "$1,200"}, {"Exp_Home_Rent_Notes", "lease"}, {"Exp_Veh1_Make", "Ford"},
            {"Asset_Cash1_Desc", "Cash at home"}, {"Asset_Cash1_Amt", "500"}})
        Dim Manager As CaseManager = ImportingCase()
        ' The values are read from the form and written into the case.
        Manager.LoadSupportNYLite(FileName)
        Assert.Equal("John", Manager.HusbandInfoBO.Name1)
        Assert.Equal("Mary", Manager.WifeInfoBO.Name1)
        Assert.Equal(1200, CInt(Manager.FinancesExpense.HousingExp.Rent.Amount.Amount))
        Assert.Equal("lease", Manager.FinancesExpense.HousingExp.Rent.Notes)
        Assert.Equal(1200L, Manager.FinancesExpense.HousingExp.TotalAmt)
        Assert.Equal("Ford", Manager.FinancesExpense.AutoExp.Vehicle1Expense.Make)
        ' The child is counted over both the Current and Joint views, so the assertion does not
        ' depend on which one the import picks.
        Assert.Equal(1, Manager.ChildrenBO.GetDataView(ChildParty.Current).Count + Manager.ChildrenBO.GetDataView(ChildParty.Joint).Count)
        Assert.Equal(500L, Manager.AssetsDebts.Assets.TotalCurrentValue)
        ' An import leaves the case dirty, unlike a case just opened.
        Assert.True(Manager.IsDirty)
        File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub AmountWithCents_ImportsItsDollars()
        Dim FileName As String = FilledForm(New Dictionary(Of String, String) From {{"Exp_Home_Rent_Amt", "$1,200.50"}})
        Dim Manager As CaseManager = ImportingCase()
        Manager.LoadSupportNYLite(FileName)
        ' The cents are dropped, not rounded: "$1,200.50" gives 1200.
        Assert.Equal(1200, CInt(Manager.FinancesExpense.HousingExp.Rent.Amount.Amount))
        File.Delete(FileName)
    End Sub

    <Fact>
    Public Sub FormWithoutVersionField_GivesTheVersionMessageAndABlankCase()
        Dim FileName As String = FilledForm(New Dictionary(Of String, String) From {{"CI_YP_FName", "John"}}, False)
        Dim Manager As CaseManager = ImportingCase()
        ' The exception's message is kept to check its wording.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Manager.LoadSupportNYLite(FileName))
        Assert.Contains("form version does not match", ex.Message)
        ' The name filled in on the form is not kept, so the case is blank after the failure.
        Assert.Equal("", Manager.HusbandInfoBO.Name1)
        File.Delete(FileName)
    End Sub
End Class
