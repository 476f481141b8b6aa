'Seller 1099-s List Class
Public Class SellersList
    Inherits CollectionBase
    Implements ComponentModel.IBindingList, I1099sXml

    ''' <summary>
    ''' Names the element that wraps every seller's transferor element in the saved XML.
    ''' </summary>
    Private Const TransferorsNodeName As String = "transferors"
    ''' <summary>
    ''' A single Reset instance with index -1 is reused for every clear.
    ''' </summary>
    Private resetEvent As New ComponentModel.ListChangedEventArgs(ComponentModel.ListChangedType.Reset, -1)

    Private s1099BO_ As _1099s
    Private ParentBO_ As Purchase

    Public Event ListChanged As ComponentModel.ListChangedEventHandler Implements ComponentModel.IBindingList.ListChanged

    Friend Sub New(ByVal s1099BO As _1099s, ByVal Parent As Purchase)
        s1099BO_ = s1099BO
        ParentBO_ = Parent
    End Sub
    ''' <summary>
    ''' Assignments go through List, so OnSetComplete moves the ParentList reference and raises
    ''' ItemChanged.
    ''' </summary>
    Public Default Property Item(ByVal index As Integer) As Seller
        Get
            Return MyBase.List.Item(index)
        End Get

        Set(ByVal value As Seller)
            MyBase.List.Item(index) = value
        End Set
    End Property
    ''' <summary>
    ''' Searches the sellers in order by TransID and returns the first match, or Nothing when none
    ''' matches.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal ID As String) As Seller
        Get
            For Each Seller_ As Seller In MyBase.List
                If Seller_.TransID = ID Then
                    Return Seller_
                End If
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Goes through IBindingList.AddNew, so the new seller gets a GUID and the 1099 is marked
    ''' dirty.
    ''' </summary>
    Public Function Add() As Seller
        Return CType(CType(Me, ComponentModel.IBindingList).AddNew, Seller)
    End Function

    ''' <summary>
    ''' Refuses to remove a seller with a non-blank ConfirmationID. Otherwise, List.Remove leads to
    ''' OnRemoveComplete, which detaches the seller and marks the 1099 dirty.
    ''' </summary>
    Public Sub Remove(ByVal value As Seller)
        Dim MSG As String

        MSG = "Selected Seller can not be deleted." & vbCrLf & _
            "Seller's 1099-S information has already been submitted."
        If value.ConfirmationID.Trim.Length > 0 Then
            Throw New Exception(MSG)
        End If
        List.Remove(value)
    End Sub

    Protected Overridable Sub OnListChanged(ByVal ev As ComponentModel.ListChangedEventArgs)
        RaiseEvent ListChanged(Me, ev)
    End Sub
    ''' <summary>
    ''' Runs before the items are removed, so each seller can still be reached to drop its
    ''' back-reference. Clear does not run OnRemoveComplete, so clearing the list does not by itself
    ''' mark the 1099 dirty.
    ''' </summary>
    Protected Overrides Sub OnClear()
        For Each SellerBO As Seller In MyBase.List
            SellerBO.ParentList = Nothing
        Next
    End Sub
    Protected Overrides Sub OnClearComplete()
        OnListChanged(resetEvent)

    End Sub
    ''' <summary>
    ''' Runs after List.Add in AddNew as well as after any other insert. It sets the back-reference
    ''' and reports ItemAdded at the inserted index.
    ''' </summary>
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        Dim Seller As Seller = CType(value, Seller)
        Seller.ParentList = Me
        OnListChanged(New ComponentModel.ListChangedEventArgs(ComponentModel.ListChangedType.ItemAdded, index))
    End Sub
    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        Dim Seller As Seller = CType(value, Seller)
        Seller.ParentList = Nothing
        s1099BO_.MarkDirty = True
        OnListChanged(New ComponentModel.ListChangedEventArgs(ComponentModel.ListChangedType.ItemDeleted, index))
    End Sub
    ''' <summary>
    ''' Assigning the same object to a slot is ignored. Only a real replacement moves ParentList and
    ''' raises ItemChanged.
    ''' </summary>
    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        If oldValue IsNot newValue Then
            Dim oldSeller As Seller = CType(oldValue, Seller)
            Dim newSeller As Seller = CType(newValue, Seller)
            oldSeller.ParentList = Nothing
            newSeller.ParentList = Me
            OnListChanged(New ComponentModel.ListChangedEventArgs(ComponentModel.ListChangedType.ItemChanged, index))
        End If
    End Sub


    ''' <summary>
    ''' Indexing, sorting and searching throw NotSupportedException. SupportsSorting and
    ''' SupportsSearching report False, so binders are told not to use them.
    ''' </summary>
    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex
        Throw New NotSupportedException
    End Sub

    ''' <summary>
    ''' Marks the 1099 dirty before adding. The seller's TransID is a new GUID, and its amount
    ''' starts at the current gross proceed.
    ''' </summary>
    Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
        s1099BO_.MarkDirty = True
        Dim newITG As New Seller(System.Guid.NewGuid.ToString, s1099BO_, ParentBO_)
        List.Add(newITG)
        Return newITG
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
        Throw New NotSupportedException
    End Sub

    Public Function Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements System.ComponentModel.IBindingList.Find
        Throw New NotSupportedException
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
        Get
            Throw New NotSupportedException
        End Get
    End Property

    Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.RemoveIndex
        Throw New NotSupportedException
    End Sub

    Public Sub RemoveSort() Implements System.ComponentModel.IBindingList.RemoveSort
        Throw New NotSupportedException
    End Sub

    Public ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements System.ComponentModel.IBindingList.SortDirection
        Get
            Throw New NotSupportedException
        End Get
    End Property

    Public ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.IBindingList.SortProperty
        Get
            Throw New NotSupportedException
        End Get
    End Property

    ''' <summary>
    ''' True because the OnClearComplete, OnInsertComplete, OnRemoveComplete and OnSetComplete
    ''' overrides raise ListChanged.
    ''' </summary>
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

    ''' <summary>
    ''' Replaces every seller with exactly one new seller filled from the purchase data. AddNew
    ''' marks the 1099 dirty even though Clear does not.
    ''' </summary>
    Friend Sub ImportData() Implements I1099sXml.ImportData
        Clear()
        Dim Seller As Seller = CType(AddNew(), Seller)
        CType(Seller, I1099sXml).ImportData()
    End Sub
    ''' <summary>
    ''' Opens the transferors element, lets each seller write its own transferor element inside it,
    ''' and then closes it. The wrapper is written even when the list is empty.
    ''' </summary>
    Friend Sub SaveData() Implements I1099sXml.SaveData
        Dim Seller As Seller = Nothing
        Dim TW As Xml.XmlTextWriter = ParentBO_.Manager.TextWriter
        TW.WriteStartElement(TransferorsNodeName)
        For Each Seller In MyBase.List
            CType(Seller, I1099sXml).SaveData()
        Next
        TW.WriteEndElement()
    End Sub

    ''' <summary>
    ''' The total check runs first and throws on a shortfall. After that, each seller is validated
    ''' in list order, and the first invalid seller throws.
    ''' </summary>
    Friend Sub ValidateSavingData() Implements I1099sXml.ValidateSavingData
        Dim StopProceed As Boolean = False
        ValidateTotalAloocatedAmount(StopProceed)

        If StopProceed Then Exit Sub

        Dim Seller As Seller = Nothing

        For Each Seller In MyBase.List
            CType(Seller, I1099sXml).ValidateSavingData()
        Next
    End Sub

    ''' <summary>
    ''' Each amount is rounded to cents before summing, and the sum is rounded again. For example,
    ''' 33333.333 + 66666.667 becomes 33333.33 + 66666.67 = 100000.00.
    ''' </summary>
    Public ReadOnly Property TotalAllocatedAmount() As Double
        Get
            Dim TotalAmount As Double = 0
            For Each SellerBO As Seller In MyBase.List
                TotalAmount += Format(SellerBO.GrossAllocation, "0.00")
            Next
            Return Math.Round(TotalAmount, 2)
        End Get
    End Property
    ''' <summary>
    ''' Only a total below the gross proceed throws. A total above it passes. For example, with a
    ''' gross proceed of 100000 and sellers of 40000 and 50000, the total of 90000 throws a message
    ''' showing both figures.
    ''' </summary>
    Private Sub ValidateTotalAloocatedAmount(ByRef StopProceed As Boolean)
        Dim Temp As Double = 0
        Dim MSG As String

        Temp = TotalAllocatedAmount
        MSG = ""
        If Temp < Format(s1099BO_.TransInfo.GrossProceed, "0.00") Then
            MSG = "Total of Sellers Gross Allocations can not be less than Gross Proceed Amount." & vbCrLf & _
                "Total of Sellers Gross Allocations: " & Temp & vbCrLf & _
                "Gross Proceed: " & s1099BO_.TransInfo.GrossProceed
            Throw New Exception(MSG)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the seller whose TransID equals SellerID.
    ''' </summary>
    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, _
                                    ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        CType(Me.Item(SellerID), I1099sXml).ValidatePrintingData(PrintOption, SellerID)
    End Sub

    ''' <summary>
    ''' Recomputes each seller's amount from its own percent against the current gross proceed. For
    ''' example, 25 percent of 300000 gives 75000.00. Nothing changes while the manager is loading
    ''' data.
    ''' </summary>
    Friend Sub CalcGrossAllocation()
        Dim SellerBO As Seller = Nothing
        For Each SellerBO In MyBase.List
            SellerBO.CalcGrossAllocation()
        Next
    End Sub

End Class
