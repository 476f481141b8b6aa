' Holds three sub-objects of a case that belong to a CaseManager, report user edits through the
' manager's MarkDirty flag, and write their state as XML elements through the manager's shared
' TextWriter. HealthInsInfo keeps a list of member names in a keyed DataTable. It pads that table
' with blank rows to at least four, removes the blank rows before saving and pads again
' afterwards. YesNo holds two answer flags that can never both be true. AutomobileExpenses groups
' six SupportAZCalcAmount items with cost-type codes and description texts, recomputes a total
' when any amount changes outside loading, and returns printable text for each field by tag.
Imports System.ComponentModel
Imports System.Xml

''' <summary>
''' A list of member names kept as DataTable rows, each identified by a Guid key so Delete can
''' locate it with Rows.Find.
''' </summary>
Public Class HealthInsInfo : Implements INotifyPropertyChanged
    ''' <summary>
    ''' Declared WithEvents so that table__ColumnChanged and table__RowDeleting receive the table's
    ''' events.
    ''' </summary>
    Private WithEvents table_ As DataTable
    Private Manager_ As CaseManager
    ''' <summary>
    ''' True only while AddNew is running, so that OnDataChanged does not call AcceptChanges on a
    ''' half-built row.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission that table__RowDeleting consumes. It is set just before each removal
    ''' made by this class, and any removal made without it throws.
    ''' </summary>
    Private Deleting As Boolean
    Private mbLoadingData As Boolean = False

#Region " OnNotifyPropertyChanged "
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub
#End Region

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Dirtiness is kept on the owning manager, so setting it here marks the whole case as
            ' changed rather than this object alone.
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property

    ''' <summary>
    ''' The primary key on HealthInsMemberID is what lets Rows.Find in Delete work. The closing
    ''' CompleteGroupRows call makes a new object start with four blank rows.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
        table_ = New DataTable("HealthInsMembers")
        With table_.Columns
            Dim pk(0) As DataColumn

            pk(0) = .Add("HealthInsMemberID", Type.GetType("System.Guid"))

            .Add("Name", Type.GetType("System.String"))

            table_.PrimaryKey = pk
        End With

        CompleteGroupRows()
    End Sub

    Public ReadOnly Property DataTable() As System.Data.DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' A row is blank when its trimmed Name is empty, so a name of "   " counts as blank. A DBNull
    ''' name also gives "" through ToString, so it counts as blank too.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As System.Data.DataRow) As Boolean
        Get
            Dim bRetVal As Boolean = False
            If Row("Name").ToString.Trim.Length > 0 Then
                bRetVal = False
            Else
                bRetVal = True
            End If
            Return bRetVal
        End Get
    End Property

    ''' <summary>
    ''' Removes every blank row and then appends blanks until the table has four rows. Example: two
    ''' named rows and three blank ones become two rows after removal, so n = 2 and two fresh blanks
    ''' are added, for four in total. With six named rows n is -2, the loop does not run, and
    ''' nothing is trimmed.
    ''' </summary>
    Public Sub CompleteGroupRows()
        Dim dv As DataView
        Dim n As Integer
        Dim i As Integer

        RemoveEmptyRows()
        dv = GetDataView()
        ' The four here is a minimum row count, not a maximum.
        n = 4 - dv.Count

        For i = 1 To n
            AddNew()
        Next
    End Sub

    ''' <summary>
    ''' Passes False to Delete so that each removal does not start CompleteGroupRows again while
    ''' this loop is still running.
    ''' </summary>
    Private Sub RemoveEmptyRows()
        Dim dv As DataView
        Dim dtr As DataRow
        Dim drv As DataRowView

        dv = GetDataView()
        For Each drv In dv
            dtr = drv.Row
            If IsBlankRow(dtr) Then
                Delete(CType(dtr("HealthInsMemberID"), Guid), False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' New rows get a fresh Guid and an empty Name, so IsBlankRow treats them as blank and the next
    ''' RemoveEmptyRows drops them. The Finally block clears mbNewRec even when Rows.Add throws, and
    ''' the Catch passes the exception on unchanged.
    ''' </summary>
    Public Function AddNew() As DataRow
        Dim dtr As DataRow = Nothing
        Try
            mbNewRec = True
            dtr = DataTable.NewRow()
            dtr("HealthInsMemberID") = Guid.NewGuid
            dtr("Name") = ""

            DataTable.Rows.Add(dtr)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return dtr
    End Function

    ''' <summary>
    ''' An ID that is not in the table is ignored without error. Deleting is raised before
    ''' Rows.Remove so the RowDeleting handler allows the removal. Pass CompleteGroup as True to pad
    ''' the list back to four rows afterwards.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)
        Dim dtr As DataRow

        dtr = DataTable.Rows.Find(ID)
        If Not dtr Is Nothing Then
            Deleting = True
            DataTable.Rows.Remove(dtr)
            If CompleteGroup Then
                CompleteGroupRows()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only commits row states through AcceptChanges, so all rows become Unchanged. Nothing is
    ''' written out here.
    ''' </summary>
    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Called from the Name column handler. It commits edits at once unless a row is being added
    ''' through AddNew.
    ''' </summary>
    Protected Sub OnDataChanged()
        Static OnDataChangeAlreadyExecuting As Boolean = False

        If OnDataChangeAlreadyExecuting Then
            OnDataChangeAlreadyExecuting = False
            Exit Sub
        End If

        If Not Me.mbNewRec Then
            DataTable.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Returns a new unfiltered, unsorted view over the whole table on every call.
    ''' </summary>
    Public Function GetDataView() As DataView
        Dim dv As New DataView(DataTable)

        Return dv
    End Function

    ''' <summary>
    ''' Removes the first row once for each row that existed at the start, which leaves the table
    ''' empty. Deleting is set on every pass because the RowDeleting handler resets it after each
    ''' row. No blank rows are added back here.
    ''' </summary>
    Friend Sub ClearDataTable()
        Dim i As Integer
        For i = 0 To (DataTable.Rows.Count - 1)
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Writes an element named CompName with one HEALTHINSMEMBERS_LIST child per named row,
    ''' carrying its Guid and name as attributes. Blank rows are removed first so they are not
    ''' saved, and the padding is restored at the end for the editing view. Example: rows "A", "",
    ''' "" write a single child, and the list then grows back to four rows. If every row is blank,
    ''' no element is written at all.
    ''' </summary>
    Public Sub SaveData(ByVal CompName As String)
        Dim dtr As DataRow
        Dim xmlTW As XmlTextWriter = Me.Manager_.TextWriter

        RemoveEmptyRows()

        If Me.table_.Rows.Count > 0 Then
            With Me.Manager_.TextWriter
                .WriteStartElement(CompName)
                Dim i As Integer = 0
                For Each dtr In Me.table_.Rows
                    If Not IsBlankRow(dtr) Then
                        i = i + 1
                        .WriteStartElement("HEALTHINSMEMBERS_LIST")
                        .WriteAttributeString("HEALTHINSMEMBERID", dtr("HealthInsMemberID").ToString())
                        .WriteAttributeString("name", CStr(dtr("Name")))
                    End If
                    .WriteEndElement()  ' HEALTHINSMEMBERS_LIST
                Next
                .WriteEndElement()  ' HEALTHINSMEMBERS
            End With
        End If
        xmlTW = Nothing

        CompleteGroupRows()
    End Sub

    ''' <summary>
    ''' Only edits to the Name column count as data changes. Each one triggers OnDataChanged and
    ''' marks the owning case dirty.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Static bChanging As Boolean = False

        Select Case e.Column.ColumnName
            Case "Name"
                If bChanging Then
                    bChanging = False
                Else
                    OnDataChanged()
                    Me.Manager_.MarkDirty = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Blocks any row removal that did not go through Delete or ClearDataTable: it cancels the edit
    ''' and throws. Resetting Deleting afterwards limits each permission to a single row.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a child call Delete method.")
        End If
        Deleting = False
    End Sub

    ''' <summary>
    ''' Returns the text of the Name column only. Any other ColName gives Nothing.
    ''' </summary>
    Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim RetVal As String = Nothing
            Select Case ColName
                Case "Name"
                    RetVal = CStr(RowView(ColName))
            End Select
            Return RetVal
        End Get
    End Property
End Class

''' <summary>
''' A pair of answer flags where at most one is true. Both can be false, meaning no answer has been
''' chosen.
''' </summary>
Public Class YesNo : Implements INotifyPropertyChanged
    Private Yes_ As Boolean = False
    Private No_ As Boolean = False
    Private Manager_ As CaseManager

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#Region " OnNotifyPropertyChanged "
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub
#End Region

    Public Property Yes() As Boolean
        Get
            Return Yes_
        End Get
        Set(ByVal Value As Boolean)
            ' Setting Yes to true clears No, but setting it to false leaves No alone, so both can
            ' end up false. Only a real change marks the case dirty and raises UserNeedRefresh,
            ' because No may have changed without being set directly.
            If Yes_ <> Value Then
                MarkDirty = True
                Yes_ = Value
                If Yes_ Then
                    No_ = False
                End If
                RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property

    Public Property No() As Boolean
        Get
            Return No_
        End Get
        Set(ByVal Value As Boolean)
            ' Mirrors Yes: setting No to true clears Yes, and only a real change marks the case
            ' dirty and raises the refresh event.
            If No_ <> Value Then
                MarkDirty = True
                No_ = Value
                If No_ Then
                    Yes_ = False
                End If
                RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property

    Public Event UserNeedRefresh() ' When data is changed indirectly

    ''' <summary>
    ''' Writes one empty element whose yes and no attributes are the flags converted by CStr, giving
    ''' "True" or "False".
    ''' </summary>
    Public Sub Save(ByVal CompName As String)
        With Manager_.TextWriter
            .WriteStartElement(CompName)
            .WriteAttributeString("yes", CStr(Me.Yes))
            .WriteAttributeString("no", CStr(Me.No))
            .WriteEndElement()
        End With
    End Sub
End Class

''' <summary>
''' Six expense amounts, each paired with a cost-type code, plus an "other" description and three
''' insurance-coverage texts, and a derived total of the amounts.
''' </summary>
Public Class AutomobileExpenses : Implements INotifyPropertyChanged
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Each amount is declared WithEvents so its AmountChanged event reaches OnAEChanged. Each _CT
    ''' field stores a Common.CostTypeList value as an integer and starts at ct_NONE.
    ''' </summary>
    Private WithEvents Insurance_ As SupportAZCalcAmount
    Private Insurance_CT_ As Int32 = CInt(Common.CostTypeList.ct_NONE)
    Private WithEvents Payment_ As SupportAZCalcAmount
    Private Payment_CT_ As Int32 = CInt(Common.CostTypeList.ct_NONE)
    Private WithEvents Maintenance_ As SupportAZCalcAmount
    Private Maintenance_CT_ As Int32 = CInt(Common.CostTypeList.ct_NONE)
    Private WithEvents Fuel_ As SupportAZCalcAmount
    Private Fuel_CT_ As Int32 = CInt(Common.CostTypeList.ct_NONE)
    Private WithEvents FareAndParkingFee_ As SupportAZCalcAmount
    Private FareAndParkingFee_CT_ As Int32 = CInt(Common.CostTypeList.ct_NONE)
    Private WithEvents Other_ As SupportAZCalcAmount
    Private Other_CT_ As Int32 = CInt(Common.CostTypeList.ct_NONE)
    ''' <summary>
    ''' The text fields start as "" so that an unchanged assignment of "" compares equal in the
    ''' setters and does not mark the case dirty.
    ''' </summary>
    Private OtherDesc_ As String = ""
    Private InsCovered1_ As String = ""
    Private InsCovered2_ As String = ""
    Private InsCovered3_ As String = ""

    ''' <summary>
    ''' All six amounts are created with the same manager, so their own changes report to the same
    ''' case.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Insurance_ = New SupportAZCalcAmount(Manager_)
        Payment_ = New SupportAZCalcAmount(Manager_)
        Maintenance_ = New SupportAZCalcAmount(Manager_)
        Fuel_ = New SupportAZCalcAmount(Manager_)
        FareAndParkingFee_ = New SupportAZCalcAmount(Manager_)
        Other_ = New SupportAZCalcAmount(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#Region " OnNotifyPropertyChanged "
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub
#End Region

    Public ReadOnly Property Insurance() As SupportAZCalcAmount
        Get
            Return Insurance_
        End Get
    End Property

    Public Property Insurance_CT() As Int32
        Get
            Return Insurance_CT_
        End Get
        Set(ByVal Value As Int32)
            ' The same pattern is used by every setter below: the case is marked dirty only when
            ' the value actually differs. These setters raise no PropertyChanged.
            If Insurance_CT_ <> Value Then
                MarkDirty = True
                Insurance_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Payment() As SupportAZCalcAmount
        Get
            Return Payment_
        End Get
    End Property

    Public Property Payment_CT() As Int32
        Get
            Return Payment_CT_
        End Get
        Set(ByVal Value As Int32)
            If Payment_CT_ <> Value Then
                MarkDirty = True
                Payment_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Maintenance() As SupportAZCalcAmount
        Get
            Return Maintenance_
        End Get
    End Property

    Public Property Maintenance_CT() As Int32
        Get
            Return Maintenance_CT_
        End Get
        Set(ByVal Value As Int32)
            If Maintenance_CT_ <> Value Then
                MarkDirty = True
                Maintenance_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Fuel() As SupportAZCalcAmount
        Get
            Return Fuel_
        End Get
    End Property

    Public Property Fuel_CT() As Int32
        Get
            Return Fuel_CT_
        End Get
        Set(ByVal Value As Int32)
            If Fuel_CT_ <> Value Then
                MarkDirty = True
                Fuel_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property FareAndParkingFee() As SupportAZCalcAmount
        Get
            Return FareAndParkingFee_
        End Get
    End Property

    Public Property FareAndParkingFee_CT() As Int32
        Get
            Return FareAndParkingFee_CT_
        End Get
        Set(ByVal Value As Int32)
            If FareAndParkingFee_CT_ <> Value Then
                MarkDirty = True
                FareAndParkingFee_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Other() As SupportAZCalcAmount
        Get
            Return Other_
        End Get
    End Property

    Public Property Other_CT() As Int32
        Get
            Return Other_CT_
        End Get
        Set(ByVal Value As Int32)
            If Other_CT_ <> Value Then
                MarkDirty = True
                Other_CT_ = Value
            End If
        End Set
    End Property

    Public Property OtherDesc() As String
        Get
            Return OtherDesc_
        End Get
        Set(ByVal Value As String)
            If OtherDesc_ <> Value Then
                MarkDirty = True
                OtherDesc_ = Value
            End If
        End Set
    End Property

    Public Property InsCovered1() As String
        Get
            Return InsCovered1_
        End Get
        Set(ByVal Value As String)
            If InsCovered1_ <> Value Then
                MarkDirty = True
                InsCovered1_ = Value
            End If
        End Set
    End Property

    Public Property InsCovered2() As String
        Get
            Return InsCovered2_
        End Get
        Set(ByVal Value As String)
            If InsCovered2_ <> Value Then
                MarkDirty = True
                InsCovered2_ = Value
            End If
        End Set
    End Property

    Public Property InsCovered3() As String
        Get
            Return InsCovered3_
        End Get
        Set(ByVal Value As String)
            If InsCovered3_ <> Value Then
                MarkDirty = True
                InsCovered3_ = Value
            End If
        End Set
    End Property

    Private AE_Total_ As Int32 = 0
    Public Event AE_TotalChanged As EventHandler
    ''' <summary>
    ''' The setter is private, so the total can only change through CalculateAETotal. Each
    ''' assignment raises PropertyChanged and AE_TotalChanged, the latter with Nothing as sender and
    ''' args.
    ''' </summary>
    Public Property AE_Total() As Int32
        Get
            Return AE_Total_
        End Get
        Private Set(ByVal Value As Int32)
            AE_Total_ = Value
            NotifyPropertyChanged("AE_Total")
            RaiseEvent AE_TotalChanged(Nothing, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Sums GetAmount of all six amounts and stores the result through the AE_Total setter.
    ''' Example: Insurance 120 and Fuel 80 with the rest at 0 give 200. Because OnAEChanged skips
    ''' this while Manager_.LoadingData is true, the total stays at its earlier value until this
    ''' method is called again.
    ''' </summary>
    Friend Sub CalculateAETotal()
        AE_Total = Insurance.GetAmount + _
                    Payment_.GetAmount + _
                    Maintenance_.GetAmount + _
                    Fuel_.GetAmount + _
                    FareAndParkingFee_.GetAmount + _
                    Other.GetAmount

        NotifyPropertyChanged("AE_Total")
        RaiseEvent AE_TotalChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' One handler covers all six amounts, so any change recomputes the full sum rather than
    ''' adjusting it by the difference.
    ''' </summary>
    Private Sub OnAEChanged(ByVal sender As Object, ByVal e As EventArgs) _
            Handles Insurance_.AmountChanged, Payment_.AmountChanged, Maintenance_.AmountChanged, _
                Fuel_.AmountChanged, FareAndParkingFee_.AmountChanged, Other_.AmountChanged
        If Not Manager_.LoadingData Then
            CalculateAETotal()
        End If
    End Sub

    ''' <summary>
    ''' All attributes are written before the child SaveCompElement calls, because an XmlWriter
    ''' cannot add attributes to an element once child content has started. AE_Total is not saved,
    ''' since it is derived from the amounts.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("automobile_expense")
            .WriteAttributeString("insurance_ct", CStr(Insurance_CT))
            .WriteAttributeString("payment_ct", CStr(Payment_CT))
            .WriteAttributeString("maintenance_ct", CStr(Maintenance_CT))
            .WriteAttributeString("fuel_ct", CStr(Fuel_CT))
            .WriteAttributeString("fareandparkingfee_ct", CStr(FareAndParkingFee_CT))
            .WriteAttributeString("other_ct", CStr(Other_CT))
            .WriteAttributeString("other1_desc", OtherDesc)
            .WriteAttributeString("inscovered1", InsCovered1)
            .WriteAttributeString("inscovered2", InsCovered2)
            .WriteAttributeString("inscovered3", InsCovered3)

            Insurance.SaveCompElement("insurance")
            Payment.SaveCompElement("payment")
            Maintenance.SaveCompElement("maintenance")
            Fuel.SaveCompElement("fuel")
            FareAndParkingFee.SaveCompElement("fareandparkingfee")
            Other.SaveCompElement("other")

            .WriteEndElement()  ' automobile_expense
        End With
    End Sub

    ''' <summary>
    ''' As the default property, it is reached as obj(sub, field). It maps a field tag to printable
    ''' text, and cost types print as their CostTypeList member name. Example: Fuel_CT left at
    ''' ct_NONE prints as "", so an unset cost type shows nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim RetVal As String = Nothing
            Select Case FieldName
                Case "Insurance" : RetVal = Insurance.GetPrintAmount
                Case "InsuranceCT" : RetVal = CType(Insurance_CT, Common.CostTypeList).ToString
                    If RetVal = Common.CostTypeList.ct_NONE.ToString Then RetVal = ""
                Case "InsCovered1" : RetVal = InsCovered1
                Case "InsCovered2" : RetVal = InsCovered2
                Case "InsCovered3" : RetVal = InsCovered3
                Case "Payment" : RetVal = Payment.GetPrintAmount
                Case "PaymentCT" : RetVal = CType(Payment_CT, Common.CostTypeList).ToString
                    If RetVal = Common.CostTypeList.ct_NONE.ToString Then RetVal = ""
                Case "Maintenance" : RetVal = Maintenance.GetPrintAmount
                Case "MaintenanceCT" : RetVal = CType(Maintenance_CT, Common.CostTypeList).ToString
                    If RetVal = Common.CostTypeList.ct_NONE.ToString Then RetVal = ""
                Case "Fuel" : RetVal = Fuel.GetPrintAmount
                Case "FuelCT" : RetVal = CType(Fuel_CT, Common.CostTypeList).ToString
                    If RetVal = Common.CostTypeList.ct_NONE.ToString Then RetVal = ""
                Case "FareAndParkingFee" : RetVal = FareAndParkingFee.GetPrintAmount
                Case "FareAndParkingFeeCT" : RetVal = CType(FareAndParkingFee_CT, Common.CostTypeList).ToString
                    If RetVal = Common.CostTypeList.ct_NONE.ToString Then RetVal = ""
                Case "OtherDesc" : RetVal = OtherDesc
                Case "Other" : RetVal = Other.GetPrintAmount
                Case "OtherCT" : RetVal = CType(Other_CT, Common.CostTypeList).ToString
                    If RetVal = Common.CostTypeList.ct_NONE.ToString Then RetVal = ""
                Case "AETotal" : RetVal = AE_Total.ToString
            End Select
            ' A tag not listed above leaves RetVal as Nothing, so a misspelled tag fails here
            ' instead of printing an empty value.
            If RetVal Is Nothing Then Throw New Exception(FieldName + " Not a valid field tag.")
            Return RetVal
        End Get
    End Property
End Class
