''' <summary>
''' Opens a HUD or REF settlement file through an external provider and exposes its client and
''' transaction data as two tables in one DataSet. The constructor validates the path, creates the
''' provider, builds the Client and Transactions objects (each given this ledger), sets the document
''' type from the file extension, reads the file, and then has both objects load their data. Any
''' failure during loading clears the file name and disposes the provider before the exception is
''' rethrown. RecreateLedger removes the ledger node, saves the file and reloads, while
''' ExportToTrust writes a fixed-width text summary.
''' </summary>
Public Class Ledger

    Public Enum MortgageType
        First = 1
        Dual = 2
    End Enum

    Public Enum FileType
        Invalid = 0
        HUD = 1
        REF = 2
    End Enum

    Public Enum PrintCheckType
        ChkChkChk = 1 '3 Checks Per page
        ChkStubStub = 2 '1 Check and 2 Stubs per page
    End Enum

    Public Enum CheckAdditionalInfo
        FileInfo = 1
        PayeeAddress = 2
        None = 3
    End Enum

    Private gHUDDATAPROVIDER_ As HUDREFDATAPROVIDERLib.IHudProvider
    Private Const HUD_FILE_TYPE As String = "hud"
    Private Const REF_FILE_TYPE As String = "ref"
    ''' <summary>
    ''' Only a Dual mortgage uses this prefix, through UriPrefix; node paths such as "ledger" then
    ''' become "secondHud/ledger", while First uses the root paths unchanged.
    ''' </summary>
    Private Const HUD_Prefix As String = "secondHud/"
    Private dsetLedger_ As DataSet

    Private WithEvents ClientBO_ As Client
    Private WithEvents TransBO_ As Transactions

    ''' <summary>
    ''' Stays empty until the constructor accepts a file, and is reset to empty if loading fails.
    ''' </summary>
    Private LoadedFile As String = ""
    Private MType_ As MortgageType

    Public ReadOnly Property GetDataSet() As DataSet
        Get
            Return dsetLedger_
        End Get
    End Property

    Public ReadOnly Property Client() As Client
        Get
            Return ClientBO_
        End Get
    End Property
    Public ReadOnly Property Transactions() As Transactions
        Get
            Return TransBO_
        End Get
    End Property
    Friend ReadOnly Property HUDDATAPROVIDER() As HUDREFDATAPROVIDERLib.IHudProvider
        Get
            Return gHUDDATAPROVIDER_
        End Get
    End Property
    Friend ReadOnly Property FileName() As String
        Get
            Return LoadedFile
        End Get
    End Property
    Friend ReadOnly Property UriPrefix() As String
        Get
            Dim Prefix As String = ""
            If MType_ = MortgageType.Dual Then Prefix = HUD_Prefix
            Return Prefix
        End Get
    End Property

    Public Sub lockFile()
        ' Locking and unlocking differ only in the flag passed to ApplyFileLock.
        gHUDDATAPROVIDER_.ApplyFileLock(-1)
    End Sub
    Public Sub UnlockFile()
        gHUDDATAPROVIDER_.ApplyFileLock(0)
    End Sub

    Public Sub New(ByVal FileName As String, ByVal Mortgage_Type As MortgageType)
        ' An empty or all-blank name is rejected before the file system is checked.
        If FileName.Trim.Length = 0 Then
            Throw New Exception("File does not exist. Ledger is being closed.")
        End If
        Dim fo As New System.IO.FileInfo(FileName)
        If Not fo.Exists Then
            Throw New Exception(FileName & " does not exist. Ledger is being closed.")
        End If

        gHUDDATAPROVIDER_ = New HUDREFDATAPROVIDERLib.HudProviderClass
        InitDataSet()

        ' Must be set before GetFileType runs, because GetFileType reads the extension through
        ' FileName.
        LoadedFile = FileName
        MType_ = Mortgage_Type
        Try
            '//Load the specified Hud File.
            Select Case GetFileType()
                Case FileType.HUD : HUDDATAPROVIDER.setDocumentType(HUD_FILE_TYPE)
                Case FileType.REF : HUDDATAPROVIDER.setDocumentType(REF_FILE_TYPE)
                Case Else
                    Throw New Exception(FileName & " is not a HUD or REF file.")
            End Select
            ' Data is loaded only when readHUD returns 0. Any other result raises an error and
            ' the ledger is closed.
            Dim res As Long = HUDDATAPROVIDER.readHUD(FileName)
            If res = 0 Then
                LoadData()
            Else
                Throw New Exception(FileName & " could not be read. Ledger is being closed.")
            End If
        Catch ex As Exception
            ' Disposing here leaves the ledger unusable; Throw rethrows the original exception
            ' unchanged, so the caller sees the real cause.
            LoadedFile = ""
            DisposeHudDataProvider()
            Throw
        End Try
    End Sub

    Private Sub LoadData()
        ' Client data is loaded before transaction data.
        Client.LoadData()
        Transactions.LoadData()
    End Sub

    Private Sub InitDataSet()
        dsetLedger_ = New DataSet()
        ClientBO_ = New Client(Me)
        ' The Client and Transactions objects each own their DataTable; the DataSet only groups
        ' the two tables.
        dsetLedger_.Tables.Add(ClientBO_.DataTable)
        TransBO_ = New Transactions(Me)
        dsetLedger_.Tables.Add(TransBO_.DataTable)
    End Sub

    Public Function GetFileType() As FileType
        ' Only the last three characters are compared, ignoring case: "file.HUD" gives "hud" and
        ' becomes HUD, "x.ref" becomes REF, and "notes.txt" gives "txt" and becomes Invalid.
        Select Case LCase(Microsoft.VisualBasic.Right(FileName, 3))
            Case HUD_FILE_TYPE : Return FileType.HUD
            Case REF_FILE_TYPE : Return FileType.REF
            Case Else : Return FileType.Invalid
        End Select
    End Function

    Public Sub RecreateLedger()
        ' The rows are cleared first so that the LoadData call at the end does not add duplicate
        ' rows.
        ClientBO_.DataTable().Rows.Clear()
        TransBO_.DataTable.Rows.Clear()
        '//If we mess up the Ledger Node We need to recreate it. This means all Transactions
        '//will not be Displayed. That is OK because the Ledger is a Duplicate information place.
        Dim ledSTR As String = HUDDATAPROVIDER.getNodePropertyValue(UriPrefix & "ledger", "name")
        ' Removes the ledger child whose name attribute matches the value just read; writeHUD then
        ' saves the change to disk before the data is reloaded.
        Dim children As Integer = HUDDATAPROVIDER.removeChildNode(UriPrefix & "", "ledger", "name=" & ledSTR)
        HUDDATAPROVIDER.writeHUD(FileName)
        '//Now Load all the Data available
        LoadData()
    End Sub


#Region " Export to Trust Ledger "
    Public Sub ExportToTrust(ByVal FileName As String)
        Using io As System.IO.StreamWriter = System.IO.File.CreateText(FileName)
            '//Order in which data needs to appear in File
            io.WriteLine(ClientBO_.DataTable.Rows(0).Item("Borrower1"))
            io.WriteLine(ClientBO_.DataTable.Rows(0).Item("PAddress"))
            io.WriteLine(ClientBO_.DataTable.Rows(0).Item("Seller1"))
            io.WriteLine()

            '//Now the Transactions
            'First Deposit
            Dim rows As DataRowCollection = TransBO_.GetTransactionData(Transactions.TransType.Deposit).Rows
            ' Counts the deposits written, up to 5, so that the deposit block always takes exactly
            ' five lines.
            Dim x As Integer = 0
            For Each row As DataRow In rows
                x += 1
                io.WriteLine(GetRowTextData(row))
                If x >= 5 Then Exit For 'Max Deposits is 5
            Next
            ' The bound 5 - x is evaluated once, before x is reused as the loop counter. With 3
            ' deposits it writes 2 blank lines, with 0 deposits it writes 5, and with 5 or more it
            ' writes none.
            For x = 1 To 5 - x
                io.WriteLine()
            Next
            rows = TransBO_.GetTransactionData(Transactions.TransType.Payment).Rows
            ' Payments have no limit and follow directly after the five deposit lines.
            For Each row As DataRow In rows
                io.WriteLine(GetRowTextData(row))
            Next

            io.Flush()
            io.Close()
        End Using
    End Sub 'Export

    ''' <summary>
    ''' Builds an 87-character line: a 9-character date, then payee and memo each left-aligned in 30
    ''' characters, a reference right-aligned in 6, and the amount right-aligned in 12. Longer
    ''' values are cut to fit.
    ''' </summary>
    Private Function GetRowTextData(ByVal row As DataRow) As String
        Dim transDate As Date
        Dim rowSTR As String = ""
        Dim cellSTR As String = ""
        '//Date
        transDate = row.Item("transDate")
        rowSTR = Format(transDate, "dd-MMM-yy")
        '//Payee
        cellSTR = row.Item("payee") & ""
        If cellSTR.Trim.Length >= 30 Then
            cellSTR = cellSTR.Trim.Substring(0, 30)
        Else
            cellSTR = cellSTR.Trim.PadRight(30)
        End If
        rowSTR &= cellSTR
        '//Memo
        cellSTR = row.Item("memo") & ""
        If cellSTR.Trim.Length >= 30 Then
            cellSTR = cellSTR.Trim.Substring(0, 30)
        Else
            cellSTR = cellSTR.Trim.PadRight(30)
        End If
        rowSTR &= cellSTR
        '//Ref Num
        cellSTR = row.Item("refNum") & ""
        If cellSTR.Trim.Length >= 6 Then
            cellSTR = cellSTR.Trim.Substring(0, 6)
        Else
            cellSTR = cellSTR.Trim.PadLeft(6)
        End If
        rowSTR &= cellSTR
        '//Amount
        cellSTR = Format(row.Item("amount"), "0.00")
        If cellSTR.Trim.Length >= 12 Then
            cellSTR = cellSTR.Trim.Substring(0, 12)
        Else
            cellSTR = cellSTR.Trim.PadLeft(12)
        End If
        rowSTR &= cellSTR
        Return rowSTR
    End Function
#End Region

    Public Sub DisposeHudDataProvider()
        gHUDDATAPROVIDER_.Dispose()
    End Sub

End Class


Module Main

    ''' <summary>
    ''' Parses the given XML text into a new document; malformed text causes LoadXml to throw.
    ''' </summary>
    Friend Function getNodeAsXmlDoc(ByVal NodeValue As String) As System.Xml.XmlDocument
        Dim doc As New Xml.XmlDocument
        doc.LoadXml(NodeValue)
        Return doc
    End Function

    ''' <summary>
    ''' If both dates are missing it returns today. If only one is present it returns that one. If
    ''' both are present it returns the later of the two: with settlement on day 10 and funding on
    ''' day 12, DateDiff gives 2 and funding is returned. Equal dates return settlement.
    ''' </summary>
    Friend Function GetTransactionDate(ByVal ClientRow As DataRow) As Date
        If ClientRow.IsNull("SettlementDate") And ClientRow.IsNull("FundingDate") Then
            ' The short date string is converted back to a Date, so the result carries no time of
            ' day.
            Return Today.ToShortDateString
        ElseIf ClientRow.IsNull("FundingDate") Then
            Return ClientRow.Item("SettlementDate")
        ElseIf ClientRow.IsNull("SettlementDate") Then
            Return ClientRow.Item("FundingDate")
        ElseIf DateDiff(DateInterval.Day, ClientRow.Item("SettlementDate"), ClientRow.Item("FundingDate")) > 0 Then
            Return ClientRow.Item("FundingDate")
        Else
            Return ClientRow.Item("SettlementDate")
        End If
    End Function

End Module
