' Keeps a case's spousal worksheets as a bindable list that starts with exactly one worksheet
' flagged as default, created by InitList when the list is constructed. Every insert, replace,
' remove or clear passes through the CollectionBase hooks below, which set or clear each
' worksheet's ParentList and raise ListChanged so bound controls refresh. AddNew and every removal
' also mark the owning SpousalWorksheets dirty. Sorting, searching and indexing are refused.
' SaveData writes all worksheets, in list order, inside one worksheets element on the case
' manager's shared XML writer.
Imports System.ComponentModel

#Region " SpousalWSsList "

Public Class SpousalWSsList
    Inherits CollectionBase
    Implements IBindingList
    Implements ISpousalWSXML

    ''' <summary>
    ''' One shared Reset instance serves every clear, because a reset carries no item index (-1) and
    ''' nothing in it varies between calls.
    ''' </summary>
    Private resetEvent As New ListChangedEventArgs(ListChangedType.Reset, -1)
    Dim Manager_ As CaseManager
    Dim SpouseWorksheetsBO_ As SpousalWorksheets

    Friend Sub New(ByVal childSupWorksheetsBO As SpousalWorksheets, ByVal Manager As CaseManager)
        Manager_ = Manager
        SpouseWorksheetsBO_ = childSupWorksheetsBO
        InitList()
    End Sub

    ''' <summary>
    ''' Setting through List, rather than the inner list, routes the change through OnSetComplete,
    ''' so ParentList is relinked and ItemChanged is raised.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As SpousalWS
        Get
            Return CType(Me.List(index), SpousalWS)
        End Get
        Set(ByVal Value As SpousalWS)
            Me.List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Linear scan by WorksheetID that returns the first match, or Nothing when no worksheet has
    ''' that ID.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal ID As String) As SpousalWS
        Get
            For Each obj As SpousalWS In Me.List
                If obj.WorksheetID = ID Then
                    Return obj
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Goes through AddNew, so the new worksheet gets a fresh GUID ID, the owner is marked dirty
    ''' and ItemAdded is raised.
    ''' </summary>
    Public Function Add() As SpousalWS
        Return CType(DirectCast(Me, IBindingList).AddNew, SpousalWS)
    End Function

    ''' <summary>
    ''' The default worksheet is protected and the call throws instead of removing it. Any other
    ''' worksheet is removed through List, so OnRemoveComplete detaches it and marks the owner
    ''' dirty.
    ''' </summary>
    Public Sub Remove(ByVal value As SpousalWS)
        Dim msg As String = "Selected Worksheet is Default worksheet and can not be deleted."
        If value.BasicInfo.IsDefault Then
            Throw New Exception(msg)
        Else
            MyBase.List.Remove(value)
        End If
    End Sub

    Protected Overridable Sub OnListChanged(ByVal ev As ListChangedEventArgs)
        RaiseEvent ListChanged(Me, ev)
    End Sub

    ''' <summary>
    ''' Runs before the items are dropped, so each worksheet can still be reached and its ParentList
    ''' cleared.
    ''' </summary>
    Protected Overrides Sub OnClear()
        Dim obj As SpousalWS
        For Each obj In List
            obj.ParentList = Nothing
        Next
    End Sub

    ''' <summary>
    ''' After a clear, per-item indices no longer mean anything, so bound views get a single Reset.
    ''' </summary>
    Protected Overrides Sub OnClearComplete()
        Me.OnListChanged(resetEvent)
    End Sub

    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As [Object])
        Dim obj As SpousalWS = CType(value, SpousalWS)
        obj.ParentList = Me
        Me.OnListChanged(New ListChangedEventArgs(ListChangedType.ItemAdded, index))
    End Sub

    ''' <summary>
    ''' A removal changes what gets saved, so the owning SpousalWorksheets is marked dirty here. A
    ''' plain insert does not mark it; only AddNew does.
    ''' </summary>
    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As [Object])
        Dim obj As SpousalWS = CType(value, SpousalWS)
        obj.ParentList = Nothing
        SpouseWorksheetsBO_.MarkDirty = True
        Me.OnListChanged(New ListChangedEventArgs(ListChangedType.ItemDeleted, index))
    End Sub

    ''' <summary>
    ''' Assigning an item to its own slot does nothing, so no spurious ItemChanged is raised and the
    ''' item keeps its parent link.
    ''' </summary>
    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As [Object], ByVal newValue As [Object])
        If Not oldValue Is newValue Then
            Dim oldWs As SpousalWS = CType(oldValue, SpousalWS)
            Dim newWs As SpousalWS = CType(newValue, SpousalWS)
            oldWs.ParentList = Nothing
            newWs.ParentList = Me
            Me.OnListChanged(New ListChangedEventArgs(ListChangedType.ItemChanged, index))
        End If
    End Sub

    ''' <summary>
    ''' AddIndex and the sort and search members below throw NotSupportedException. SupportsSorting
    ''' and SupportsSearching return False so binders know not to call them.
    ''' </summary>
    Public Sub AddIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.AddIndex
        Throw (New NotSupportedException)
    End Sub

    ''' <summary>
    ''' The new worksheet receives a GUID string as its ID plus the owner and manager. Appending it
    ''' through List triggers OnInsertComplete, which sets the parent and raises ItemAdded.
    ''' </summary>
    Public Function AddNew() As [Object] Implements IBindingList.AddNew
        SpouseWorksheetsBO_.MarkDirty = True

        Dim obj As New SpousalWS(Guid.NewGuid.ToString, SpouseWorksheetsBO_, Manager_)
        List.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property AllowEdit() As Boolean Implements IBindingList.AllowEdit
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowNew() As Boolean Implements IBindingList.AllowNew
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowRemove() As Boolean Implements IBindingList.AllowRemove
        Get
            Return True
        End Get
    End Property

    Public Sub ApplySort(ByVal [property] As PropertyDescriptor, ByVal direction As ListSortDirection) Implements IBindingList.ApplySort
        Throw (New NotSupportedException)
    End Sub

    Public Function Find(ByVal [property] As PropertyDescriptor, ByVal key As [Object]) As Integer Implements IBindingList.Find
        Throw (New NotSupportedException)
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements IBindingList.IsSorted
        Get
            Throw (New NotSupportedException)
        End Get
    End Property

    Public Event ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Implements IBindingList.ListChanged

    Public Sub RemoveIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.RemoveIndex
        Throw (New NotSupportedException)
    End Sub

    Public Sub RemoveSort() Implements IBindingList.RemoveSort
        Throw (New NotSupportedException)
    End Sub

    Public ReadOnly Property SortDirection() As ListSortDirection Implements IBindingList.SortDirection
        Get
            Throw (New NotSupportedException)
        End Get
    End Property

    Public ReadOnly Property SortProperty() As PropertyDescriptor Implements IBindingList.SortProperty
        Get
            Throw (New NotSupportedException)
        End Get
    End Property

    Public ReadOnly Property SupportsChangeNotification() As Boolean Implements IBindingList.SupportsChangeNotification
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsSearching() As Boolean Implements IBindingList.SupportsSearching
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SupportsSorting() As Boolean Implements IBindingList.SupportsSorting
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Clear raises Reset first. AddNew then supplies the single default worksheet and marks the
    ''' owner dirty, including during construction.
    ''' </summary>
    Friend Sub InitList()
        Clear()
        Dim obj As SpousalWS = DirectCast(AddNew(), SpousalWS)
        obj.BasicInfo.IsDefault = True
    End Sub

    ''' <summary>
    ''' Each worksheet writes its own XML through ISpousalWSXML between the start and end tags, so
    ''' the order of elements follows the list order.
    ''' </summary>
    Friend Sub SaveData()
        Dim ws As SpousalWS = Nothing
        Dim xmlOut As System.Xml.XmlTextWriter = Manager_.TextWriter
        xmlOut.WriteStartElement("worksheets")
        For Each ws In Me.List
            CType(ws, ISpousalWSXML).SaveData()
        Next
        xmlOut.WriteEndElement()
        xmlOut = Nothing
    End Sub

    Private Sub ISpousalWSXML_SaveData() Implements ISpousalWSXML.SaveData
        Me.SaveData()
    End Sub

    ''' <summary>
    ''' Scans the case manager's worksheet list and returns the first worksheet flagged as default.
    ''' If none is flagged, it returns the last one visited; for example, with three worksheets and
    ''' no default it returns the third. An empty list gives Nothing.
    ''' </summary>
    Friend Function GetDefaultWorkSheet() As SpousalWS
        For Each ws As SpousalWS In Manager_.SpousalWorksheets.WorksheetsList
            GetDefaultWorkSheet = ws
            If GetDefaultWorkSheet.BasicInfo.IsDefault Then Return GetDefaultWorkSheet
        Next
        Return GetDefaultWorkSheet
    End Function


End Class
#End Region
