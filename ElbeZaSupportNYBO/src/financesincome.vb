' Keeps the income part of a case: a table of claimed dependents, plus a holder that owns the
' salary, dependents, other-earner and gross-income objects built on one CaseManager.
' DependentsClaimed uses handlers on its own DataTable so that rows can only be created through
' AddNew and removed through Delete or ClearDataTable, and it keeps at least three rows in the
' table. FinancesIncome recomputes adjusted annual income whenever the salary total or the
' deductions total changes. Saving writes XML to the manager's shared TextWriter: FinancesIncome
' opens finances_income, and each child object writes its own element inside it in a fixed order.
Imports System.Xml
Imports ElbeZa.SupportNY.Common


' **********************************************************************************
' Class: DependentsClaimed
'
' Purpose: Represents collection of Dependents That claimed.
'
' **********************************************************************************
''' <summary>
''' Holds the claimed dependents for a case. Rows are added only through AddNew and removed only
''' through Delete or ClearDataTable. The table is refilled to at least DependentsClaimedMinRowsReqd
''' rows.
''' </summary>
Public Class DependentsClaimed


   ''' <summary>
   ''' Declared WithEvents so the ColumnChanged, RowDeleting and TableNewRow handlers below see
   ''' every change; the primary key set in the constructor is what lets Delete use Rows.Find.
   ''' </summary>
   Protected WithEvents table_ As DataTable

   Private TotalCurrentValue_ As Long = 0

   ''' <summary>
   ''' Despite the note, the flag is reset in AddNew's Finally block rather than by the event;
   ''' TableNewRow throws whenever it is False.
   ''' </summary>
   Private mbNewRec As Boolean ' Indicates that insert has been called, cleared by new row event
   ''' <summary>
   ''' One-shot permission for the RowDeleting handler: set through DeleteRow before each removal
   ''' and reset by the handler after one row.
   ''' </summary>
   Private Deleting As Boolean
   Private DependentsClaimedMinRowsReqd As Integer = 3
   Private Manager_ As CaseManager

   Public Event TotalChanged()

   ''' <summary>
   ''' An unknown ID does nothing. The permission flag must be set before Remove or the RowDeleting
   ''' handler throws; the refill afterwards keeps three rows, e.g. deleting one of three rows adds
   ''' one blank row back.
   ''' </summary>
   Public Sub Delete(ByVal ID As Guid)
      Dim row1 As DataRow
      row1 = DataTable.Rows.Find(ID)
      If IsNothing(row1) = False Then
         DeleteRow = True
         Manager_.MarkDirty = True
         DataTable.Rows.Remove(row1)
         FillMinReqdRows()
      End If
   End Sub

   ''' <summary>
   ''' Only ComputeTotal changes this value.
   ''' </summary>
   Public ReadOnly Property TotalCurrentValue() As Long
      Get
         Return TotalCurrentValue_
      End Get
   End Property


   Friend Sub New(ByVal Parent As CaseManager)

      ' *******************************************************************************
      ' Sub: New
      '
      ' Purpose: Constructor to intialize variables.
      '
      ' *******************************************************************************

      Manager_ = Parent
      table_ = New DataTable("DependentsClaimed")

      ' The bound 0 gives a one-element array, so the primary key is the single ID column.
      Dim cols(0) As DataColumn
      With table_.Columns
         cols(0) = .Add("DependentsClaimedID", Type.GetType("System.Guid"))
         .Add("DependentName", Type.GetType("System.String"))
         .Add("SSN", Type.GetType("System.String"))
      End With

      table_.PrimaryKey = cols
      ' Each blank row added here goes through TableNewRow, so building the object already marks
      ' the manager dirty.
      FillMinReqdRows()

   End Sub

   Friend Sub FillMinReqdRows()

      Dim iRowsNeeded As Integer
      Dim dv As DataView = GetDataView()
      ' With 1 row this gives 2 and two rows are added; with 3 or more it is zero or negative and
      ' the loop does not run.
      iRowsNeeded = DependentsClaimedMinRowsReqd - dv.Count

      For i As Integer = 1 To iRowsNeeded
         AddNew()
      Next i

   End Sub


   Friend ReadOnly Property DataTable() As DataTable

      ' *******************************************************************************
      ' Sub: DataTable
      '
      ' Purpose: Sub to access data table.
      '
      ' *******************************************************************************

      Get
         Return table_
      End Get
   End Property


   ''' <summary>
   ''' Raising mbNewRec lets the TableNewRow handler, fired by NewRow, fill a new Guid and empty
   ''' strings before Rows.Add; Finally lowers it even when Add throws.
   ''' </summary>
   Public Function AddNew() As DataRow

      ' *******************************************************************************
      ' Sub: Add_New
      '
      ' Purpose: Add new rows to Data row.
      '
      ' *******************************************************************************

      Dim row As DataRow = Nothing

      Try
         mbNewRec = True
         row = DataTable.NewRow
         DataTable.Rows.Add(row)

      Catch exp As Exception
         ' Rethrows with the original stack; the Finally block still runs.
         Throw
      Finally
         mbNewRec = False
      End Try
      Return row

   End Function


   Protected WriteOnly Property DeleteRow() As Boolean
      Set(ByVal value As Boolean)
         Deleting = value
      End Set
   End Property

   Private Sub OnDataChanged(ByVal e As System.Data.DataColumnChangeEventArgs)

      System.Diagnostics.Debugger.Break()

   End Sub


   ''' <summary>
   ''' The loop count is read once, and each pass removes index 0 as the rows shift down. The flag
   ''' is set again before every removal because the handler resets it. Unlike Delete, this does not
   ''' refill to the minimum and does not mark the manager dirty.
   ''' </summary>
   Friend Sub ClearDataTable()

      ' *******************************************************************************
      ' Sub: ClearDataTable
      '
      ' Purpose: Clear data table.
      '
      ' *******************************************************************************

      For i As Integer = 0 To DataTable.Rows.Count - 1
         DeleteRow = True
         DataTable.Rows.RemoveAt(0)
      Next

   End Sub

   ''' <summary>
   ''' Commits pending row states; removed rows are already out of the table.
   ''' </summary>
   Public Sub Update()

      table_.AcceptChanges()

   End Sub

   ''' <summary>
   ''' Returns a new view over the whole table on each call; FillMinReqdRows counts rows through it.
   ''' </summary>
   Public Function GetDataView() As DataView

      ' *******************************************************************************
      '  FUNCTION: GetDataview
      '
      '  PURPOSE: Returns dobj dataview
      '
      ' *******************************************************************************

      Dim view As DataView
      Dim sfilter As String = ""
      view = New DataView(DataTable)
      view.RowFilter = sfilter
      Return view

   End Function

   ''' <summary>
   ''' Every column edit marks the manager dirty, and a total is recomputed and announced only for
   ''' the two named columns.
   ''' </summary>
   Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged

      ' *******************************************************************************
      '  Sub: Totaling
      '
      '  PURPOSE: any totaling Fields goes here
      '
      ' *******************************************************************************

      If e.Column.ColumnName = "OvertimeEarnings" Or e.Column.ColumnName = "AmountPerPayPeriod" Then
         ComputeTotal()
         RaiseEvent TotalChanged()
      End If
      Manager_.MarkDirty = True

   End Sub

   ''' <summary>
   ''' Without permission, the row edit is cancelled and the exception aborts the removal; with
   ''' permission, the flag is used up so the next removal needs it again.
   ''' </summary>
   Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting

      ' *******************************************************************************
      '   Sub: Rows Deleting
      '   Purpose: Check whether records is deleting or not.
      '
      ' *******************************************************************************

      If Deleting = False Then
         e.Row.CancelEdit()
         Throw New Exception("To delete a UnEarned Income call Delete method.")
      End If
      Deleting = False

   End Sub

   ''' <summary>
   ''' NewRow raises this before the row is added, so the defaults are set up front; because of
   ''' them, a fresh row counts as blank in IsBlankRow unless it has a note.
   ''' </summary>
   Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow

      ' *******************************************************************************
      '   Sub: Table New Row
      '   Purpose: Initialize the NewRow
      '
      ' *******************************************************************************

      If mbNewRec = False Then
         Throw New Exception("Call Add New Function")
      End If

      With e.Row
         .Item("DependentsClaimedID") = Guid.NewGuid
         .Item("DependentName") = ""
         .Item("SSN") = ""
      End With
      Manager_.MarkDirty = True

   End Sub

   ''' <summary>
   ''' DBNull and empty values give 0; anything else goes through CType, which rounds a fractional
   ''' text to even, e.g. "12.5" gives 12 and "13.5" gives 14, and throws on text that is not
   ''' numeric.
   ''' </summary>
   Friend Function GetAmount(ByVal objAmount As Object) As Long

      ' *******************************************************************************
      '   Function: Get Amount
      '   Purpose: Return Amount.
      '
      ' *******************************************************************************

      If objAmount Is DBNull.Value Then
         Return 0
      Else
         If String.IsNullOrEmpty(objAmount) Then
            Return 0
         Else
            Return CType(objAmount, Long)
         End If
      End If

   End Function

   ''' <summary>
   ''' DBNull becomes an empty string; any other value uses its ToString.
   ''' </summary>
   Private Function GetSaveAmount(ByVal objAmount As Object) As String

      If objAmount Is DBNull.Value Then
         Return ""
      Else
         Return objAmount.ToString
      End If

   End Function

   ''' <summary>
   ''' Resets to zero, then adds each row's amount. Formatting to "0.00" and converting back leaves
   ''' a whole number unchanged, e.g. 100 + 250 gives "350.00" and then 350.
   ''' </summary>
   Public Sub ComputeTotal()

      ' MRS 1211 - Upon adding a row and saving it, the total current value column incorrectly displayed a total of that newly added row
      TotalCurrentValue_ = 0

      For iRow As Integer = 0 To table_.Rows.Count - 1
         TotalCurrentValue_ = CType(Format(TotalCurrentValue_ + GetAmount(table_.Rows(iRow)("AmountPerPayPeriod")), "0.00"), Long)
      Next

   End Sub

   ''' <summary>
   ''' Writes into the manager's open writer, so the caller must have its parent element open, as
   ''' FinancesIncome.Save does. The wrapper is written whenever any rows exist, even if every row
   ''' is blank; an emptied table writes nothing.
   ''' </summary>
   Public Sub Save()

      Dim rowT As DataRow
      Dim xmlWriter As XmlTextWriter = Manager_.TextWriter

      If table_.Rows.Count > 0 Then
         xmlWriter.WriteStartElement("dependents_claimed")
         For Each rowT In table_.Rows
            If Me.IsBlankRow(rowT) = False Then
               xmlWriter.WriteStartElement("dependent")
               xmlWriter.WriteAttributeString("DependentsClaimedID", rowT("DependentsClaimedID").ToString)
               xmlWriter.WriteAttributeString("DependentName", rowT("DependentName").ToString)
               xmlWriter.WriteAttributeString("SSN", rowT("SSN").ToString)
               xmlWriter.WriteEndElement()
            End If
         Next
         xmlWriter.WriteEndElement()
      End If

      ' Only clears the local reference; the writer stays open and belongs to the manager.
      xmlWriter = Nothing

   End Sub

   ''' <summary>
   ''' Default indexed property for display: only the two column names are accepted, and the SSN
   ''' goes through GetFormattedSSNString from the Common library.
   ''' </summary>
   Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
      ' MRS 1211 - Shows dependent SSN in "xxx-xx-xxxx" format
      Get
         Dim sValue As String = Nothing

         Select Case ColName
            Case "DependentName"
               sValue = RowView("DependentName").ToString
            Case "SSN"
               sValue = GetFormattedSSNString(RowView("SSN").ToString)
         End Select

         ' ToString on a DBNull value gives an empty string, so the two valid names never reach
         ' this throw.
         If sValue Is Nothing Then
            Throw New Exception(ColName & " Not a valid field tag.")
         End If

         Return sValue
      End Get

   End Property

   ''' <summary>
   ''' A row is kept if its name or SSN has non-space text, or if EndNotes holds a note under the
   ''' row's ID; for example, name "  ", SSN "" and no note make it blank, and Save skips it. Or,
   ''' not OrElse, means GetNote is always called.
   ''' </summary>
   Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
      Get
         Dim blnRtn As Boolean = False

         If Row("DependentName").ToString.Trim.Length > 0 _
            Or Row("SSN").ToString.Trim.Length > 0 Or Manager_.EndNotes.GetNote(Row("DependentsClaimedID").ToString).Trim.Length > 0 Then
            blnRtn = False
         Else
            blnRtn = True
         End If
         Return blnRtn
      End Get
   End Property

End Class

Public Class FinancesIncome
   Implements ComponentModel.INotifyPropertyChanged

   Private Manager_ As CaseManager
   ''' <summary>
   ''' WithEvents lets OnIncomeDedChanged handle SalaryOrWage_.TotalChanged and
   ''' GrossIncome_.TotalDeductionsChanged.
   ''' </summary>
   Private WithEvents SalaryOrWage_ As SalaryOrWage
   Private DependentsClaimed_ As DependentsClaimed
   Private WithEvents OtherEmployedMember_ As OtherEmployedMember
   Private WithEvents GrossIncome_ As GrossIncome

   Private Notes_ As String = ""

   Private AdjustedAnnualIncome_ As Int32

   Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

   Friend Sub New(ByVal Manager As CaseManager)

      Manager_ = Manager
      SalaryOrWage_ = New SalaryOrWage(Manager)
      DependentsClaimed_ = New DependentsClaimed(Manager)
      OtherEmployedMember_ = New OtherEmployedMember(Manager)
      ' GrossIncome takes the same SalaryOrWage and OtherEmployedMember instances, so it has to be
      ' created after them.
      GrossIncome_ = New GrossIncome(Manager, SalaryOrWage_, OtherEmployedMember_)

   End Sub

   ''' <summary>
   ''' Forwards to the manager; within this class only the Notes setter uses it.
   ''' </summary>
   Private WriteOnly Property MarkDirty() As Boolean
      Set(ByVal Value As Boolean)
         Manager_.MarkDirty = Value
      End Set
   End Property

   Private Sub NotifyPropertyChanged(ByVal info As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
   End Sub

   Public ReadOnly Property SalaryOrWage() As SalaryOrWage
      Get
         Return SalaryOrWage_
      End Get
   End Property

   Public ReadOnly Property OtherEmployedMember() As OtherEmployedMember
      Get
         Return OtherEmployedMember_
      End Get
   End Property

   Public ReadOnly Property DependentsClaimed() As DependentsClaimed
      Get
         Return DependentsClaimed_
      End Get
   End Property

   Public ReadOnly Property GrossIncome() As GrossIncome
      Get
         Return GrossIncome_
      End Get
   End Property

   Public Property Notes() As String
      Get
         Return Notes_
      End Get
      Set(ByVal Value As String)
         ' Assigning the same text again leaves the dirty flag untouched.
         If Notes_ <> Value Then
            MarkDirty = True
            Notes_ = Value
         End If
      End Set
   End Property

   Public Property AdjustedAnnualIncome() As Int32
      Get
         Return AdjustedAnnualIncome_
      End Get
      Set(ByVal Value As Int32)
         ' Raises PropertyChanged on every assignment, even with an unchanged value, and never
         ' marks the manager dirty.
         AdjustedAnnualIncome_ = Value
         NotifyPropertyChanged("AdjustedAnnualIncome")
      End Set
   End Property

   Public Sub Save()

      Dim xmlWriter As XmlTextWriter = Manager_.TextWriter

      ' Notes is written as an attribute before any child element, since attributes must come
      ' before element content; the children follow in a fixed order.
      xmlWriter.WriteStartElement("finances_income")
      xmlWriter.WriteAttributeString("Notes", Notes)
      SalaryOrWage.Save()
      DependentsClaimed.Save()
      OtherEmployedMember.Save()
      GrossIncome.SaveCompElement("gross_income")
      xmlWriter.WriteEndElement()

      xmlWriter = Nothing

   End Sub

   Private Sub CalculateAnnualAdjustedIncome()

      ' Salary total minus deductions total, e.g. 52000 - 6000 = 46000.
      AdjustedAnnualIncome = SalaryOrWage_.TotalAnnualSalaryOrWages - GrossIncome_.TotalAnnualDeductions

   End Sub

   ''' <summary>
   ''' Either sub-object's total event triggers the same recalculation.
   ''' </summary>
   Private Sub OnIncomeDedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalaryOrWage_.TotalChanged, GrossIncome_.TotalDeductionsChanged

      CalculateAnnualAdjustedIncome()

   End Sub

   ''' <summary>
   ''' The sub-object totals are refreshed first, so the final calculation uses both updated values.
   ''' </summary>
   Public Sub UpdateCalculations()

      SalaryOrWage.UpdateCalculations()
      GrossIncome.UpdateCalculations()
      CalculateAnnualAdjustedIncome()

   End Sub

   ''' <summary>
   ''' Default indexed property: "GI" forwards the field name to GrossIncome's own lookup, an empty
   ''' code accepts only "AnnualAdjIncome", and any other pair leaves sValue as Nothing and throws
   ''' below.
   ''' </summary>
   Default Friend ReadOnly Property GetFieldData(ByVal SubObjName2 As String, ByVal FieldName As String) As String

      Get
         Dim sValue As String = Nothing
         Dim dblAmt As Double
         Select Case SubObjName2
            Case "GI"                     ' retreives gross income fields
               sValue = GrossIncome(FieldName)
            Case ""
               Select Case FieldName
                  Case "AnnualAdjIncome"     ' retreives income finance fields
                     ' When DisplayExpenseAs is 1, the annual figure is divided by 4.348121 before
                     ' formatting, e.g. 46000 gives about 10579.28, shown as "$10,579.28"; the
                     ' format's second section handles negatives.
                     If Manager_.FinancesBasicInfo.DisplayExpenseAs = 1 Then
                        ' A zero amount skips the division and formats as "$0.00".
                        If AdjustedAnnualIncome <> 0 Then
                           dblAmt = AdjustedAnnualIncome / 4.348121
                           sValue = Format(dblAmt, "$#,##0.00;($-#,##0.00)")
                        Else
                           sValue = Format(AdjustedAnnualIncome, "$#,##0.00;($-#,##0.00)")
                        End If
                     Else
                        sValue = Format(AdjustedAnnualIncome, "$#,##0.00;($-#,##0.00)")
                     End If
               End Select
         End Select

         If sValue Is Nothing Then
            Throw New Exception(SubObjName2 & "" & FieldName & " Not a valid field tag.")
         End If

         Return sValue
      End Get
   End Property

End Class
