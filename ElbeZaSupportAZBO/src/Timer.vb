Imports System.Xml

''' <summary>
''' Keeps the time log of a case in a DataTable keyed by TimerID. Rows are added and removed
''' only through this class, and the table event handlers below throw on any other add or
''' delete.
''' </summary>
Public Class Timer
    ' Private fields for public properties
    ' Member holds reference to the Timer DataTable

    Protected WithEvents table_ As DataTable
    Private mbNewRec As Boolean
    Private Deleting As Boolean
    Private TotalTimeSpent_ As Double = 0

    ' Manager_ is intented to hold the Parent object for communication between BOs
    Private Manager_ As CaseManager

    Public Sub Delete(ByVal ID As Guid)
        Dim Row As DataRow = DataTable.Rows.Find(ID)
        If Not Row Is Nothing Then
            ' DeleteRow must be set before Remove, because the RowDeleting handler throws
            ' while Deleting is false. An unknown ID does nothing and leaves the case clean.
            DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(Row)
        End If
    End Sub

    Friend Sub New(ByVal Parent As CaseManager)
        MyBase.New()

        Dim pk(0) As DataColumn
        With Me
            Manager_ = Parent
            table_ = New DataTable("Timer")
            With table_.Columns
                pk(0) = .Add("TimerID", Type.GetType("System.Guid"))
                .Add("Date", Type.GetType("System.DateTime"))
                .Add("UserName", Type.GetType("System.String"))
                .Add("Description", Type.GetType("System.String"))
                .Add("TimeSpent", Type.GetType("System.Double"))
            End With
            table_.PrimaryKey = pk
        End With
    End Sub


    ' This function is called from within the BO assembly to retrieve
    ' the Timer DataTable class.

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property


    Public ReadOnly Property TotalTimeSpent() As Double
        Get
            ComputeTotal()
            Return TotalTimeSpent_
        End Get
    End Property

    ' A new row must always be added from within the BO assembly.
    ' Data entry forms should never be allowed to call DataTable.NewRow
    ' directly. Adding a new row from within BO must be accomplished by
    ' calling this function. Public function AddNew is provided in each
    ' individual BO class that should call this protected AddNew function. 

    Public Function AddNew() As DataRow
        Dim Row As DataRow = Nothing
        Try
            ' The flag must be set before NewRow, since TableNewRow fires inside NewRow and
            ' throws without it. Finally clears it again even when NewRow or Add fails.
            mbNewRec = True
            Row = DataTable.NewRow
            DataTable.Rows.Add(Row)
            ' TableNewRow has already assigned a TimerID. This replaces it with another new
            ' Guid before the row is returned.
            Row.Item("TimerID") = Guid.NewGuid
            ' TimeSpent starts at 0, so a freshly added row is never treated as blank by
            ' IsBlankRow.
            Row.Item("TimeSpent") = 0
            Row.Item("UserName") = ""
            Row.Item("Description") = ""
        Catch exp As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return Row
    End Function

    ' An existing row must always be deleted from within the BO assembly.
    ' Data entry forms should never be allowed to call DataTable.Row.Remove
    ' directly. Deleting an existing row from within BO must be accomplished by
    ' setting DeleteRow to true before calling Row.Remove. Public function
    ' Delete is provided in each individual BO function that in if itself
    ' calling this protected DeleteRow property. 

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
        ' Force a break in debug mode. This handy feature identifies bugs.
        Debugger.Break()
    End Sub


    ' As is the case with new records deletion of existing records
    ' must also be done from within the BO assembly only. Clearing all
    ' rows at once is therefore also not allowed outside BOs.

    Friend Sub ClearDataTable()
        Dim R As Integer
        With DataTable
            ' The RowDeleting handler resets Deleting after every permitted deletion, so the
            ' flag is set again on each pass. Index 0 is removed each time because the
            ' remaining rows shift down while the count was fixed at loop start.
            For R = 0 To .Rows.Count - 1
                DeleteRow = True
                .Rows.RemoveAt(0)
            Next R
        End With
    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    '  Save methods
    '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView() As DataView
        Dim DataView As DataView
        Dim Filter As String = ""
        DataView = New DataView(DataTable)
        DataView.RowFilter = Filter
        Return DataView
    End Function

    ' This event is triggered in response to the deletion of an existing row.
    ' If the delete operation was not generated from inside the BO assembly
    ' the Deleting flag must be false at this point. In this case the user must
    ' be denied the ability to remove a row from the underlying table directly.
    ' It is not acceptable to allow the user to let the underlying table and the
    ' object state get out of synch.

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' The flag allows exactly one deletion and is consumed here.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Timer rec call Delete method.")
        Else
            Deleting = False
        End If
    End Sub

    ' This event is triggered when a row is added to the underlying table.
    ' By now the AddNew function has already created an TimerID value
    ' and has perhaps initialized some other fields. The value created for the
    ' TimerID should be allowed to stand.
    ' If the row has been directly added from outside the BO assembly this
    ' event is triggered with the mbNewRec flag not set and the TimerID field
    ' not yet set. In this case we should cancel the AddNew operation and
    ' require the user to use the AddNew function in order to create a new row.

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        ' Raised from inside NewRow, before the row is added to the table.
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        Else
            With e.Row
                .Item("TimerID") = Guid.NewGuid
            End With
            Manager_.MarkDirty = True
        End If
    End Sub

    Public Sub SaveToCache(ByRef DataLine As TimerDetail)

        Dim dtrw As DataRow = Nothing
        ' A TimerID that is not in the table, including Guid.Empty, adds a new row. The
        ' generated ID is written back to DataLine, so a later save of the same object updates
        ' that row.
        dtrw = table_.Rows.Find(DataLine.TimerID)

        If dtrw Is Nothing Then
            dtrw = AddNew()
            DataLine.TimerID = CType(dtrw.Item("TimerID"), Guid)
        End If

        With DataLine
            dtrw.Item("UserName") = .UserName
            dtrw.Item("Description") = .Description
            dtrw.Item("TimeSpent") = .TimeSpent
            ' Without a date, the Date column keeps what it had, which is DBNull for a new
            ' row.
            If .TimerDateExists Then
                dtrw.Item("Date") = .TimerDate
            End If
        End With

        Manager_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' Recomputed on every read of TotalTimeSpent. DBNull TimeSpent values give an empty string
    ''' and are skipped, for example 1.5 + 0.25 = 1.75, and an empty table gives 0.
    ''' </summary>
    Public Sub ComputeTotal()
        TotalTimeSpent_ = 0
        With table_
            Dim I As Integer
            For I = 0 To .Rows.Count - 1
                If Not .Rows(I)("TimeSpent").ToString.Trim.Length = 0 Then
                    TotalTimeSpent_ += .Rows(I)("TimeSpent")
                End If
            Next I
        End With
    End Sub

    Public Sub Save()
        Dim X As XmlTextWriter
        Dim CR As DataRow

        X = Manager_.TextWriter
        With table_
            ' An empty table writes no Timer_Log element at all. Blank rows are skipped, and a
            ' Date attribute is written only when the column is not null.
            If .Rows.Count > 0 Then
                X.WriteStartElement("Timer_Log")
                For Each CR In .Rows
                    If Not IsBlankRow(CR) Then
                        X.WriteStartElement("Timer")

                        If CR("Date") Is System.DBNull.Value Then
                        Else
                            X.WriteAttributeString("Date", CR("Date"))
                        End If

                        X.WriteAttributeString("TimeSpent", CR("TimeSpent").ToString)
                        X.WriteAttributeString("UserName", CR("UserName").ToString)
                        X.WriteAttributeString("Description", CR("Description").ToString)

                        X.WriteEndElement()
                    End If
                Next
                X.WriteEndElement()
            End If
            X = Nothing
        End With

    End Sub


    Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim strData As String = Nothing
            Select Case ColName
                Case "Date" ' Date
                    If RowView("Date") Is System.DBNull.Value Then
                        strData = ""
                    Else
                        strData = RowView("Date")
                    End If
                Case "TimeSpent"
                    If RowView("TimeSpent") Is System.DBNull.Value Then
                        strData = ""
                    Else
                        If RowView("TimeSpent").ToString.Trim.Length > 0 Then
                            ' Shown with two decimals, for example 1.5 becomes "1.50".
                            strData = Format(RowView("TimeSpent"), "0.00")
                        Else
                            strData = ""
                        End If
                    End If
                Case "UserName"
                    strData = RowView("UserName").ToString
                Case "Description"
                    strData = RowView("Description").ToString
            End Select
            Return (strData)
        End Get
    End Property

    ''' <summary>
    ''' A row is blank only when all four fields are empty or whitespace. TimerID is not
    ''' considered.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim blnVal As Boolean = False
            If Row("Date").ToString.Trim.Length > 0 _
                Or Row("UserName").ToString.Trim.Length > 0 _
                   Or Row("Description").ToString.Trim.Length > 0 _
                    Or Row("TimeSpent").ToString.Trim.Length > 0 Then
                blnVal = False
            Else
                blnVal = True
            End If

            Return blnVal
        End Get
    End Property
End Class
