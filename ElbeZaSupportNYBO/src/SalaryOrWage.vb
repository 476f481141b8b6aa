' Holds salary or wage entries (employer, pay period code, amount per period, overtime) in a keyed
' DataTable owned by a CaseManager and keeps their annualised total. Rows are created only by
' AddNew and removed only by Delete or ClearDataTable, whose flags the table's TableNewRow and
' RowDeleting handlers enforce. Edits to pay period, amount or overtime, and deletions, rerun
' ComputeTotal and then raise TotalChanged. ComputeTotal stores the total through a property that
' raises PropertyChanged. The table is kept at three or more rows, and Save writes the non-blank
' rows through the manager's shared XML writer.
Imports System.Xml

'===============================================================================
' SalaryOrWages class.
'===============================================================================
Public Class SalaryOrWage
    Implements ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' WithEvents lets the Handles clauses below react to this table's column, delete and new-row
    ''' events.
    ''' </summary>
    Protected WithEvents table_ As DataTable
    ''' <summary>
    ''' Annualised total, held as Long but exposed as Integer by TotalAnnualSalaryOrWages; it is
    ''' assigned only through that property's Integer setter.
    ''' </summary>
    Private TotalAnnualSalaryOrWages_ As Long = 0
    Private mbNewRec As Boolean
    Private Deleting As Boolean
    ''' <summary>
    ''' Minimum row count maintained by FillMinReqdRows.
    ''' </summary>
    Private SalaryOrWagesMinRowsReqd As Integer = 3
    Private Manager_ As CaseManager
    Friend Event TotalChanged As EventHandler

    Public Sub Delete(ByVal ID As Guid)
        ' Lookup by the Guid primary key; an ID not in the table leaves everything unchanged.
        Dim Row As DataRow = DataTable.Rows.Find(ID)
        If Not Row Is Nothing Then
            DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(Row)
            ' Restores the three-row minimum before the total is recomputed and TotalChanged is
            ' raised.
            FillMinReqdRows()
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
    End Sub

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' ComputeTotal assigns through this setter, so data-bound listeners receive PropertyChanged
    ''' for every recompute.
    ''' </summary>
    Public Property TotalAnnualSalaryOrWages() As Integer
        Get
            Return CInt(TotalAnnualSalaryOrWages_)
        End Get
        Set(ByVal value As Integer)
            TotalAnnualSalaryOrWages_ = value
            NotifyPropertyChanged("TotalAnnualSalaryOrWages")
        End Set
    End Property

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    Friend Sub New(ByVal Parent As CaseManager)

        ' Single-element array for the ID column so it can be set as primary key, which Rows.Find
        ' in Delete needs.
        Dim ColCol(0) As DataColumn

        Manager_ = Parent
        '1
        table_ = New DataTable("SalaryOrWages")

        With table_.Columns
            '1
            ColCol(0) = .Add("SalaryOrWagesID", Type.GetType("System.Guid"))
            .Add("EmpNameAndAddress", Type.GetType("System.String"))
            ' Holds a numeric code read by GetAnnualAmount, 1 weekly through 6 yearly.
            .Add("PayPeriod", Type.GetType("System.Int16"))
            .Add("AmountPerPayPeriod", Type.GetType("System.Double"))
            .Add("OvertimeEarnings", Type.GetType("System.Double"))
        End With
        'addd
        table_.PrimaryKey = ColCol
        ' A new instance starts with three blank rows.
        FillMinReqdRows()

    End Sub

    Friend Sub FillMinReqdRows()
        Dim View As DataView = GetDataView()
        ' Zero or negative when the view already has three or more rows, so nothing is added; two
        ' rows give one new row.
        Dim MinAddReqd As Integer = SalaryOrWagesMinRowsReqd - View.Count
        For Cnt As Integer = 1 To MinAddReqd
            AddNew()
        Next
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    Public Function AddNew() As DataRow

        Dim RowRet As DataRow = Nothing

        Try
            ' The TableNewRow handler throws unless this is set; Finally clears it whether or not
            ' the add succeeds.
            mbNewRec = True
            RowRet = DataTable.NewRow
            DataTable.Rows.Add(RowRet)
            Return RowRet

        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
        Debugger.Break()
    End Sub

    Friend Sub ClearDataTable()
        Dim Cnt As Integer
        ' The bound is taken once, so the loop removes the first row as many times as there were
        ' rows; the flag is set again each pass because RowDeleting clears it.
        For Cnt = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    '5. Update the dataset
    Public Sub Update()
        'Updates all changes made since the previous AcceptChanges is called.
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView() As DataView
        'Applies the current filter and returns results as a dataview
        Dim View As DataView
        Dim Filter As String = ""

        View = New DataView(DataTable)

        View.RowFilter = Filter
        Return View
    End Function

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Only the three columns that feed the annual total trigger a recompute; every column
        ' change marks the manager dirty.
        If e.Column.ColumnName = "OvertimeEarnings" Or
           e.Column.ColumnName = "AmountPerPayPeriod" Or
           e.Column.ColumnName = "PayPeriod" Then
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
        Manager_.MarkDirty = True
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Refuses any removal not preceded by DeleteRow = True by throwing from the event.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a UnEarned Income call Delete method.")
        End If
        Deleting = False

    End Sub

    '4. When creating a new row using AddNew method, assign default values to
    'the fields here
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow

        With e.Row
            '2
            If Not mbNewRec Then Throw New Exception("Call Add New Function")
            ' A new Guid keeps keys unique; PayPeriod and both amounts start as DBNull.
            .Item("SalaryOrWagesID") = Guid.NewGuid
            .Item("EmpNameAndAddress") = ""
        End With
        Manager_.MarkDirty = True

    End Sub

    Friend Function GetAmount(ByVal objAmount As Object) As Long
        ' DBNull or empty text gives 0; other values go through CLng, which rounds halves to even,
        ' e.g. 99.5 gives 100 and 98.5 gives 98.
        If objAmount Is System.DBNull.Value Then Return 0
        If String.IsNullOrEmpty(CStr(objAmount)) Then Return 0
        Return CLng(objAmount)
    End Function

    Private Function GetSaveAmount(ByVal objAmount As Object) As String
        If TypeOf objAmount Is DBNull Then Return ""
        Return objAmount.ToString()
    End Function

    Public Sub ComputeTotal()

        Dim Cnt As Integer
        Dim RowSalary As DataRow
        Dim intTotal As Integer = 0
        Dim intPayPeriod As Integer

        For Cnt = 0 To table_.Rows.Count - 1
            RowSalary = table_.Rows(Cnt)
            ' A row with no pay period is treated as yearly, so its amount is taken as already
            ' annual.
            If RowSalary("PayPeriod") Is DBNull.Value Then
                intPayPeriod = 6
            Else
                intPayPeriod = CInt(RowSalary("PayPeriod"))
            End If
            ' The amount per period is rounded to whole units and annualised, then overtime is
            ' added rounded but not annualised; e.g. weekly 500 with overtime 1000 gives 26090 +
            ' 1000 = 27090. A running sum outside Integer range makes CInt throw
            ' OverflowException.
            intTotal = CInt(intTotal + GetAnnualAmount(intPayPeriod, CInt(GetAmount(RowSalary("AmountPerPayPeriod")))) + GetAmount(RowSalary("OvertimeEarnings")))
        Next

        ' Assigning through the property raises PropertyChanged; the callers raise TotalChanged.
        TotalAnnualSalaryOrWages = intTotal

    End Sub

    Private Function GetAnnualAmount(ByVal PayPeriod As Integer, ByVal PayPeriodAmt As Integer) As Integer
        Dim AnnualAmt As Integer
        ' Any code outside 1 to 6 leaves AnnualAmt at 0, so such rows add only their overtime;
        ' e.g. biweekly 1000 gives 26.09 * 1000 = 26090.
        Select Case PayPeriod
            Case 1 'Weekly
                AnnualAmt = Math.Round(52.18 * PayPeriodAmt)
            Case 2 'Biweekly
                AnnualAmt = Math.Round(26.09 * PayPeriodAmt)
            Case 3 'Semimonthly
                AnnualAmt = Math.Round(CDbl(12 * 2) * PayPeriodAmt)
            Case 4 'Monthly
                AnnualAmt = Math.Round(CDbl(12) * PayPeriodAmt)
            Case 5 'Quarterly
                AnnualAmt = Math.Round(CDbl(4) * PayPeriodAmt)
            Case 6 'Yearly
                AnnualAmt = PayPeriodAmt
        End Select
        Return AnnualAmt
    End Function

    Public Sub Save()
        Dim RowMember As DataRow
        Dim textWrite As XmlTextWriter = Manager_.TextWriter
        With table_
            ' The wrapper is written whenever any rows exist, even if all are blank and none is
            ' saved.
            If .Rows.Count > 0 Then
                textWrite.WriteStartElement("salaries_wages")

                For Each RowMember In table_.Rows

                    If IsBlankRow(RowMember) Then Continue For

                    textWrite.WriteStartElement("salary_wage")
                    textWrite.WriteAttributeString("SalaryOrWagesID", RowMember("SalaryOrWagesID").ToString())
                    textWrite.WriteAttributeString("EmpNameAndAddress", RowMember("EmpNameAndAddress").ToString())
                    ' The code is written as is, so a DBNull pay period becomes an empty
                    ' attribute.
                    textWrite.WriteAttributeString("PayPeriod", RowMember("PayPeriod").ToString())
                    textWrite.WriteAttributeString("AmountPerPayPeriod", GetSaveAmount(RowMember("AmountPerPayPeriod")))
                    textWrite.WriteAttributeString("OvertimeEarnings", GetSaveAmount(RowMember("OvertimeEarnings")))

                    textWrite.WriteEndElement()   'end of member element
                Next
                textWrite.WriteEndElement()   'end of salaries_wages
            End If

        End With

    End Sub

    '===============================================================================
    ' GetFieldData function
    ' Input: RowView [What rowview to extract data from], ColName[Name of database filed to extract data from]
    ' Return: The extracted data from the "ColName" database field in the "RowView" rowview.
    '===============================================================================
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim ColData As String = Nothing

            ' Unlisted names, PayPeriod among them, leave ColData as Nothing and throw below.
            Select Case ColName
                Case "EmpNameAndAddress"
                    ColData = RowView("EmpNameAndAddress").ToString()
                Case "AmountPerPayPeriod"
                    ' With a pay period code, the amount is rounded to whole units and passed with
                    ' the code through Common.GetWeeklyAmount before print formatting; without
                    ' one, the stored amount is formatted unchanged.
                    If Not RowView("PayPeriod") Is DBNull.Value Then
                        ColData = Manager_.PrintBO.GetPrintAmount(Common.GetWeeklyAmount(CInt(RowView("PayPeriod")),
                                                                 CInt(GetAmount(RowView("AmountPerPayPeriod")))))
                    Else
                        ColData = Manager_.PrintBO.GetPrintAmount(RowView("AmountPerPayPeriod"))
                    End If
                Case "OvertimeEarnings"
                    ColData = Manager_.PrintBO.GetPrintAmount(RowView("OvertimeEarnings"))
            End Select

            If ColData Is Nothing Then
                Throw New Exception(ColName & " Not a valid field tag.")
            End If
            Return ColData
        End Get
    End Property

    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get

            Dim IsBlank As Boolean = False

            ' PayPeriod is not checked, so a row with only a pay period chosen counts as blank and
            ' Save skips it; an end note keyed by the row's ID text keeps the row.
            If Row("EmpNameAndAddress").ToString().Trim().Length > 0 Or
               GetAmount(Row("AmountPerPayPeriod")) <> 0 Or
               GetAmount(Row("OvertimeEarnings")) <> 0 Or
               Manager_.EndNotes.GetNote(Row("SalaryOrWagesID").ToString()).Trim().Length > 0 Then
                IsBlank = False
            Else
                IsBlank = True
            End If

            Return IsBlank
        End Get
    End Property

    ''' <summary>
    ''' Recomputes the total and raises PropertyChanged through the setter, but does not raise
    ''' TotalChanged.
    ''' </summary>
    Public Sub UpdateCalculations()
        ComputeTotal()
    End Sub

End Class
