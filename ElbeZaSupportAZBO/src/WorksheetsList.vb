''' <summary>
''' Keeps a bindable list of worksheets that belong to a ChildSupportWorksheets object and a
''' CaseManager, and defines a save contract shared by the list and its worksheets. Construction
''' clears the list and adds one worksheet flagged as default through AddNew. The insert, replace
''' and remove hooks set or clear each worksheet's ParentList and raise ListChanged so bound
''' controls refresh. AddNew and single removals mark the owner dirty. Saving opens a "worksheets"
''' element on the manager's TextWriter and lets each worksheet write itself through IWorkSheetsXML,
''' so the writer must already be open where that element belongs.
''' </summary>
Public Interface IWorkSheetsXML
    Sub SaveData()
End Interface

Public Class WorksheetsList
    Inherits System.Collections.CollectionBase
    Implements System.ComponentModel.IBindingList, IWorkSheetsXML
#Region "Fields"
    ''' <summary>
    ''' One Reset instance is reused for every clear; its index is -1 because a reset refers to no
    ''' single item.
    ''' </summary>
    Dim resetEvent As New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.Reset, -1)

    Private Manager_ As CaseManager
    Private childSupWorksheetsBO_ As ChildSupportWorksheets
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Both owners are stored before InitList runs because AddNew passes them to the first
    ''' worksheet; in the other order that worksheet would receive Nothing.
    ''' </summary>
    Friend Sub New(ByVal childSupWorksheetsBO As ChildSupportWorksheets, ByVal Manager As CaseManager)
        Manager_ = Manager
        childSupWorksheetsBO_ = childSupWorksheetsBO
        InitList()
    End Sub
#End Region

#Region "Properties"
    Default Public Property Item(ByVal index As Integer) As Worksheet
        Get
            Return CType(List(index), Worksheet)
        End Get
        Set(ByVal Value As Worksheet)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Linear scan on WorksheetID: returns the first match if IDs repeat, and Nothing when none
    ''' matches.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal ID As String) As Worksheet
        Get
            For Each aWorksheet As Worksheet In List
                If aWorksheet.WorksheetID = ID Then Return aWorksheet
            Next
            Return Nothing
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Goes through IBindingList.AddNew, so worksheets added in code get the same GUID ID and dirty
    ''' marking as rows added by a bound grid.
    ''' </summary>
    Public Overloads Function Add() As Worksheet
        Return CType(DirectCast(Me, System.ComponentModel.IBindingList).AddNew(), Worksheet)
    End Function

    Public Overloads Sub Remove(ByVal value As Worksheet)
        Dim message As String = "Selected Worksheet is Default worksheet and can not be deleted."
        ' The check runs before List.Remove, so a default worksheet stays in the list; Clear does
        ' not pass through this method and handles items in OnClear instead.
        If value.BasicInfo.IsDefault Then Throw New Exception(message)
        List.Remove(value)
    End Sub

    Protected Overridable Sub OnListChanged(ByVal ev As System.ComponentModel.ListChangedEventArgs)
        RaiseEvent ListChanged(Me, ev)
    End Sub

    ''' <summary>
    ''' Runs before CollectionBase empties the list, so every worksheet can still be reached and
    ''' detached; a clear raises no per-item removal, so OnClearComplete sends a single Reset.
    ''' </summary>
    Protected Overrides Sub OnClear()
        Dim aWorksheet As Worksheet
        For Each aWorksheet In List
            aWorksheet.ParentList = Nothing
        Next
    End Sub

    Protected Overrides Sub OnClearComplete()
        OnListChanged(resetEvent)
    End Sub

    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        Dim aWorksheet As Worksheet = CType(value, Worksheet)
        ' The back reference is set only after the insert succeeds, so a failed insert leaves the
        ' worksheet unattached.
        aWorksheet.ParentList = Me
        OnListChanged(New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.ItemAdded, index))
    End Sub

    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        Dim aWorksheet As Worksheet = CType(value, Worksheet)
        aWorksheet.ParentList = Nothing
        ' Only single removals mark the owner dirty, because Clear does not reach this hook.
        childSupWorksheetsBO_.MarkDirty = True
        OnListChanged(New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.ItemDeleted, index))
    End Sub

    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        ' Assigning the same instance back is a no-op with no event; otherwise the old worksheet
        ' is detached before the new one is attached.
        If oldValue IsNot newValue Then
            Dim oldWorksheet As Worksheet = CType(oldValue, Worksheet)
            Dim newWorksheet As Worksheet = CType(newValue, Worksheet)
            oldWorksheet.ParentList = Nothing
            newWorksheet.ParentList = Me
            OnListChanged(New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.ItemChanged, index))
        End If
    End Sub
#End Region

#Region ".Net stuff"
    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex
        Throw New NotSupportedException()
    End Sub

    Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
        childSupWorksheetsBO_.MarkDirty = True
        ' The GUID string becomes the WorksheetID that the Item(ID) lookup compares against.
        Dim Worksheet_ As New Worksheet(System.Guid.NewGuid.ToString, childSupWorksheetsBO_, Manager_)
        ' List.Add triggers OnInsertComplete, which sets ParentList and raises ItemAdded; for the
        ' first default worksheet the index is 0.
        List.Add(Worksheet_)
        Return Worksheet_
    End Function

    Public ReadOnly Property AllowEdit() As Boolean Implements System.ComponentModel.IBindingList.AllowEdit
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowNew() As Boolean Implements System.ComponentModel.IBindingList.AllowNew
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowRemove() As Boolean Implements System.ComponentModel.IBindingList.AllowRemove
        Get
            Return True
        End Get
    End Property

    Public Sub ApplySort(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection) Implements System.ComponentModel.IBindingList.ApplySort
        Throw New NotSupportedException()
    End Sub

    Public Function Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements System.ComponentModel.IBindingList.Find
        Throw New NotSupportedException()
    End Function

    ''' <summary>
    ''' Sorting members throw instead of returning defaults; SupportsSorting and SupportsSearching
    ''' report False.
    ''' </summary>
    Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public Event ListChanged As System.ComponentModel.ListChangedEventHandler Implements System.ComponentModel.IBindingList.ListChanged

    Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.RemoveIndex
        Throw New NotSupportedException()
    End Sub

    Public Sub RemoveSort() Implements System.ComponentModel.IBindingList.RemoveSort
        Throw New NotSupportedException()
    End Sub

    Public ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements System.ComponentModel.IBindingList.SortDirection
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.IBindingList.SortProperty
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SupportsChangeNotification() As Boolean Implements System.ComponentModel.IBindingList.SupportsChangeNotification
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsSearching() As Boolean Implements System.ComponentModel.IBindingList.SupportsSearching
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SupportsSorting() As Boolean Implements System.ComponentModel.IBindingList.SupportsSorting
        Get
            Return False
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Leaves exactly one worksheet, flagged default; because it goes through AddNew, building the
    ''' list also marks the owner dirty.
    ''' </summary>
    Friend Sub InitList()
        Me.Clear()
        Dim workSheetBO As Worksheet = Me.AddNew
        workSheetBO.BasicInfo.IsDefault = True
    End Sub

    Friend Sub SaveData()

        Dim workSheetBO As Worksheet = Nothing
        ' The writer belongs to the manager, so worksheet output lands inside this element in list
        ' order.
        With Manager_.TextWriter
            .WriteStartElement("worksheets")
            For Each workSheetBO In List
                ' Each item is cast to IWorkSheetsXML, so an item that does not implement it
                ' throws InvalidCastException mid-write and leaves the element unclosed.
                CType(workSheetBO, IWorkSheetsXML).SaveData()
            Next
            .WriteEndElement()
        End With

    End Sub
    ''' <summary>
    ''' Forwards the interface call to the Friend SaveData so the list saves the same way its
    ''' worksheets do.
    ''' </summary>
    Private Sub IWorkSheetsXML_SaveData() Implements IWorkSheetsXML.SaveData
        Me.SaveData()
    End Sub
    ''' <summary>
    ''' Scans the manager's WorksheetsList rather than Me; if nothing is flagged default, the loop
    ''' variable keeps the last worksheet visited, and an empty list returns Nothing.
    ''' </summary>
    Friend Function GetDefaultWorkSheet() As Worksheet
        Dim aWorksheet As Worksheet = Nothing
        For Each aWorksheet In Manager_.ChildSupportWorksheets.WorksheetsList
            If aWorksheet.BasicInfo.IsDefault Then
                Return aWorksheet
            End If
        Next
        Return aWorksheet
    End Function

End Class
