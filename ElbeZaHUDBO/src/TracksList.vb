' Keeps the ordered Track liens of one Purchase as a bindable collection and runs the per-lien
' operations over all of them. Each Track it creates gets a new GUID as LienID plus the same
' ReleaseTrack and Purchase the list holds, so dirtiness lands on one shared ReleaseTrack.
' CollectionBase hooks keep each Track's ParentList pointing at this list and raise ListChanged
' for bound views, while sorting, searching and indexes throw NotSupportedException. ImportData
' seeds liens from up to two mortgage-company records, and the save region validates liens, writes
' XML, builds web-service records and applies or clears returned confirmation numbers.
Imports System.ComponentModel
Imports System.Xml
Imports ElbeZa.HUD.BO.WebSrvcRelTrack

Public Class TracksList
    Inherits System.Collections.CollectionBase
    Implements System.ComponentModel.IBindingList

    Friend Sub New(ByVal ReleaseTrackBO As ReleaseTrack, ByVal Parent As Purchase)
        RTrackBO_ = ReleaseTrackBO
        ParentBO_ = Parent
    End Sub

    Private RTrackBO_ As ReleaseTrack

    Private ParentBO_ As Purchase

    Default Public Property Item(ByVal index As Integer) As Track
        Get
            Return CType(List(index), Track)
        End Get
        Set(ByVal Value As Track)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' A linear search by exact, case-sensitive LienID. It returns the first match, or Nothing when
    ''' no Track has that ID.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal ID As String) As Track
        Get
            Dim TrackBO As Track
            For Each TrackBO In List()
                If TrackBO.LienID = ID Then Return TrackBO
            Next
            Return Nothing
        End Get
    End Property

    Public Function Add() As ElbeZa.HUD.BO.Track
        ' Goes through IBindingList.AddNew so that the dirty flag, the GUID and the ParentList
        ' link are set the same way as when a bound control adds a row.
        Return CType(CType(Me, IBindingList).AddNew(), Track)
    End Function

    Public Sub Remove(ByVal value As Track)
        Dim preMsg As String = _
        "Selected Release Track order can not be deleted." & vbNewLine & _
        "Release Track order has already been submitted."
        ' A confirmed lien (non-blank ConfirmationID) cannot be removed. Any other removal reaches
        ' OnRemoveComplete, which marks the order dirty.
        If value.ConfirmationID.Trim.Length > 0 Then Throw New Exception(preMsg)
        List.Remove(value)
    End Sub

#Region " IBindingList casted item needs these methods "

    Protected Overridable Sub OnListChanged(ByVal ev As System.ComponentModel.ListChangedEventArgs)
        RaiseEvent ListChanged(Me, ev)
    End Sub

    ''' <summary>
    ''' Runs before Clear and detaches every Track from this list. Unlike single removals, Clear
    ''' does not mark the ReleaseTrack dirty.
    ''' </summary>
    Protected Overrides Sub OnClear()
        For Each Obj As Track In List
            Obj.ParentList = Nothing
        Next
    End Sub

    ''' <summary>
    ''' A single Reset argument is reused for every clear; -1 is the index used for a Reset.
    ''' </summary>
    Private resetEvent As New ListChangedEventArgs(ListChangedType.Reset, -1)

    Protected Overrides Sub OnClearComplete()
        OnListChanged(resetEvent)
    End Sub

    ''' <summary>
    ''' Runs after every insert, including AddNew, and links the Track back to this list before
    ''' bound views hear about the new index.
    ''' </summary>
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        Dim newObject As Track = CType(value, Track)
        newObject.ParentList = Me
        OnListChanged(New _
        ListChangedEventArgs(ListChangedType.ItemAdded, index))
    End Sub

    ''' <summary>
    ''' Any removal marks the shared ReleaseTrack dirty, so deleting a lien counts as a change to
    ''' the order.
    ''' </summary>
    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        Dim oldObject As Track = CType(value, Track)
        Dim adpt As ReleaseTrack
        oldObject.ParentList = Nothing
        ' could screen for ReadOnly here as well
        adpt = RTrackBO_
        adpt.MarkDirty = True
        OnListChanged(New _
        ListChangedEventArgs(ListChangedType.ItemDeleted, index))
    End Sub

    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        ' Assigning the same instance to its own slot does nothing; otherwise the old Track is
        ' detached and the new one linked.
        If oldValue IsNot newValue Then
            Dim oldBo As Track = CType(oldValue, Track)
            Dim newBo As Track = CType(newValue, Track)
            oldBo.ParentList = Nothing
            newBo.ParentList = Me
            OnListChanged(New _
            ListChangedEventArgs(ListChangedType.ItemChanged, index))
        End If
    End Sub
#End Region

#Region " IBindingList Members "
    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Marks the order dirty before adding, so even a blank new lien counts as a change. List.Add
    ''' then triggers OnInsertComplete for the ParentList link and the ItemAdded notice.
    ''' </summary>
    Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
        Dim adpt As ReleaseTrack = RTrackBO_
        adpt.MarkDirty = True
        Dim newObject As Track = New Track(Guid.NewGuid.ToString, RTrackBO_, ParentBO_)
        List.Add(newObject)
        Return newObject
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

    Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public Event ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Implements System.ComponentModel.IBindingList.ListChanged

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
    ''' Rebuilds the list from scratch. One lien is always added, even when both mortgage records
    ''' are empty. The settlement date wins over the funding date when both exist because it is
    ''' assigned second, and MinValue is passed when neither exists.
    ''' </summary>
    Friend Sub ImportData()

        Clear()

        'part 1: to see if this file has been funded
        Dim FundingOrSettlementDate As Date = System.DateTime.MinValue
        Dim LiensMustSeedToBeGenerated As Boolean
        Dim NewLien As Track

        With ParentBO_.SettlementAgent
            If .FundingDateExists Then FundingOrSettlementDate = .FundingDate
            If .SettlementDateExists Then FundingOrSettlementDate = .SettlementDate
        End With

        'part 2:
        LiensMustSeedToBeGenerated = False

        NewLien = AddNew()

        With ParentBO_.CaseMortgageCompany1
            ' A mortgage record counts as present when its name is non-blank or its amount is
            ' non-zero.
            If .Name2.Trim.Length > 0 Or .Acct1Amount <> 0 Then
                LiensMustSeedToBeGenerated = True
                NewLien.ImportData(ParentBO_.CaseMortgageCompany1, FundingOrSettlementDate)
            End If
        End With

        With ParentBO_.CaseMortgageCompany2
            If .Name2.Trim.Length > 0 Or .Acct1Amount <> 0 Then
                ' A second Track is added only if the first record already filled one; otherwise
                ' the second record fills the first, still-empty Track. With only company 2
                ' present, the result is one lien holding company 2's data.
                If LiensMustSeedToBeGenerated Then NewLien = AddNew()
                NewLien.ImportData(ParentBO_.CaseMortgageCompany2, FundingOrSettlementDate)
            End If
        End With

    End Sub

#Region " Save data to Web Service "
    ''' <summary>
    ''' Wraps the Track elements, in list order, inside a single Tracks element; an empty list
    ''' writes an empty Tracks element.
    ''' </summary>
    Friend Sub SaveData()
        Dim TextWriter As XmlTextWriter
        Dim Obj As Track = Nothing
        TextWriter = ParentBO_.Manager.TextWriter
        With TextWriter
            .WriteStartElement("Tracks")
            For Each Obj In List
                Obj.SaveData()
            Next
            .WriteEndElement()
        End With
        TextWriter = Nothing
    End Sub

    ''' <summary>
    ''' Numbering starts at 1 in list order to match the "Lien N" messages. The first invalid lien's
    ''' exception ends the loop.
    ''' </summary>
    Friend Sub ValidateSavingData()
        Dim LienNum As Integer = 0
        For Each SingleLien As Track In List
            LienNum += 1
            SingleLien.ValidateLienData(LienNum)
        Next
    End Sub

    ''' <summary>
    ''' Returns one LienDetail per Track, in list order.
    ''' </summary>
    Friend Function GetFilledWebSrvcLiensData() As List(Of ElbeZa.HUD.BO.WebSrvcRelTrack.LienDetail)
        Dim Liens As New List(Of ElbeZa.HUD.BO.WebSrvcRelTrack.LienDetail)
        Dim SingleLien As ElbeZa.HUD.BO.WebSrvcRelTrack.LienDetail = Nothing

        For Each lien As Track In List
            SingleLien = lien.GetFilledWebSrvcLienData
            Liens.Add(SingleLien)
        Next

        Return Liens
    End Function

    ''' <summary>
    ''' Each response is matched to its Track by LienID through the string indexer. Liens without a
    ''' response keep their current ConfirmationID.
    ''' </summary>
    Friend Sub UpdateAllLienConfirmation(ByVal ResponseLienData() As ElbeZa.HUD.BO.WebSrvcRelTrack.ResposeLien)
        Dim LienBO As Track
        For Each ResponseLien As ElbeZa.HUD.BO.WebSrvcRelTrack.ResposeLien In ResponseLienData
            LienBO = Me(ResponseLien.LienID)
            LienBO.UpdateLienConfirmationID(ResponseLien.ConfirmationNum)
        Next
    End Sub

    ''' <summary>
    ''' Blanks every confirmation, which makes all liens editable and removable again and marks the
    ''' order dirty.
    ''' </summary>
    Friend Sub ClearAllLienConfirmation()
        For Each LienBO As Track In List
            LienBO.ClearLienConfirmationID()
        Next
    End Sub

#End Region

End Class
