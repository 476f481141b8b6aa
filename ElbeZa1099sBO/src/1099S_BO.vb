' Holds the business objects for a 1099-S filing: a bindable list of sellers and a transaction
' record, both owned by a _1099s parent. The parent supplies a data provider that reads and writes
' string values addressed by URI paths and property names. SellersList builds on CollectionBase
' and implements IBindingList, so bound controls get ListChanged events as sellers are added,
' removed, replaced or cleared, and each Seller is linked to or unlinked from the list through
' ParentList. Both classes share the I1099sXml flow: ImportData reads values from the parent's
' UriPrefix nodes, LoadExistingData reads saved values under the parent URI, ValidateSavingData
' checks them and may set StopProceed, SaveData writes them back, and ValidatePrintingData checks
' them for a chosen form. Changing TransactionInfo.GrossProceed recalculates every seller's gross
' allocation.
Imports HUDDataProvider = HUDREFDATAPROVIDERLib
Imports System.ComponentModel
Imports System.Windows.Forms

#Region " SellersList BO "

Public Class SellersList
    Inherits CollectionBase
    Implements IBindingList
    Implements I1099sXml

#Region " Attributes "

    ''' <summary>
    ''' SaveData creates this node under the parent URI when it is missing, and the URI property
    ''' appends the same name, so the two must stay in step.
    ''' </summary>
    Const TransferorsNodeName As String = "transferors"

    ''' <summary>
    ''' One shared Reset notification, raised after Clear and after a full reload so that bound
    ''' controls re-read the whole list instead of handling each item.
    ''' </summary>
    Private resetEvent As New ListChangedEventArgs(ListChangedType.Reset, -1)
    Private listChangedHandler As ListChangedEventHandler
    ''' <summary>
    ''' The owning _1099s. It supplies the data provider, the base URI, TransInfo and the dirty
    ''' flag, so it must be set before AddNew, a removal or any data method runs.
    ''' </summary>
    Private ParentBO_ As _1099s

#End Region

#Region " Friend Constructors "

    Friend Sub New(ByVal Parent As _1099s)
        ParentBO_ = Parent
    End Sub

#End Region

#Region " Default Collection Property "

    ''' <summary>
    ''' Positional access. The setter goes through List, so OnSetComplete moves the parent link to
    ''' the new seller and raises ItemChanged.
    ''' </summary>
    Public Default Property Item(ByVal index As Integer) As Seller
        Get
            Return CType(List(index), Seller)
        End Get
        Set(ByVal Value As Seller)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Looks a seller up by TransID with a linear scan and returns the first match, or Nothing when
    ''' no seller matches. VB picks this overload or the Integer one by the argument's type.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal ID As String) As Seller
        Get
            For Each oSeller As Seller In List
                If oSeller.TransID = ID Then
                    Return oSeller
                End If
            Next
            Return Nothing
        End Get
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Typed wrapper over AddNew, so the new seller also marks the parent dirty and is built with a
    ''' fresh GUID string.
    ''' </summary>
    Public Function Add() As Seller
        Return CType(Me.AddNew(), Seller)
    End Function

    ''' <summary>
    ''' Sellers with a non-blank ConfirmationID are refused with an exception. Any other seller is
    ''' removed through List, so OnRemoveComplete deletes its node, clears its link, marks the
    ''' parent dirty and raises ItemDeleted.
    ''' </summary>
    Public Sub Remove(ByVal value As Seller)
        Dim sMsg As String
        sMsg = "Selected Seller can not be deleted." + vbCrLf
        sMsg = sMsg + "Seller's 1099-S information has already been submitted."
        If value.ConfirmationID.Trim.Length > 0 Then
            Throw New System.Exception(sMsg)
        Else
            List.Remove(value)
        End If
    End Sub

#End Region

#Region " Overridable Methods "

    ''' <summary>
    ''' Every notification from this list passes through here, so an override can filter or add to
    ''' it.
    ''' </summary>
    Protected Overridable Sub OnListChanged(ByVal ev As ListChangedEventArgs)
        RaiseEvent ListChanged(Me, ev)
    End Sub

#End Region

#Region " CollectionBase Methods "

    ''' <summary>
    ''' Runs before CollectionBase empties the list, while the items can still be enumerated. Unlike
    ''' a removal, clearing neither calls DeleteNode nor marks the parent dirty.
    ''' </summary>
    Protected Overrides Sub OnClear()
        Dim sel As Seller
        For Each sel In List
            sel.ParentList = Nothing
        Next
    End Sub

    ''' <summary>
    ''' A clear is reported as one Reset rather than as one ItemDeleted per seller.
    ''' </summary>
    Protected Overrides Sub OnClearComplete()
        OnListChanged(resetEvent)
    End Sub

    ''' <summary>
    ''' Add, AddNew and List.Insert all end here, so a seller's ParentList points at this list once
    ''' it has been added.
    ''' </summary>
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        Dim sel As Seller = CType(value, Seller)

        sel.ParentList = Me
        OnListChanged(New ListChangedEventArgs(ListChangedType.ItemAdded, index))
    End Sub

    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        Dim sel As Seller = CType(value, Seller)

        ' DeleteNode runs while ParentList still points at this list, and ParentList is cleared
        ' only afterwards.
        sel.DeleteNode()

        sel.ParentList = Nothing
        ParentBO_.MarkDirty = True
        OnListChanged(New ListChangedEventArgs(ListChangedType.ItemDeleted, index))
    End Sub

    ''' <summary>
    ''' A replaced item is reported as ItemChanged at the same index. The old seller is detached
    ''' and the new one attached.
    ''' </summary>
    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        ' Assigning a seller back to its own index changes nothing and raises no event.
        If oldValue IsNot newValue Then
            Dim removed As Seller = CType(oldValue, Seller)
            Dim added As Seller = CType(newValue, Seller)
            removed.ParentList = Nothing
            added.ParentList = Me
            OnListChanged(New ListChangedEventArgs(ListChangedType.ItemChanged, index))
        End If
    End Sub

#End Region

#Region " IBindingList Interface Implementations"

    ''' <summary>
    ''' Indexing, sorting and searching are not supported. SupportsSorting and SupportsSearching
    ''' return False, so binding code should check them before calling these members.
    ''' </summary>
    Public Sub AddIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.AddIndex
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Sellers created by LoadExistingData and ImportData also pass through here, so loading marks
    ''' the parent dirty too. List.Add triggers OnInsertComplete, which links the seller and raises
    ''' ItemAdded.
    ''' </summary>
    Public Function AddNew() As Object Implements IBindingList.AddNew
        ParentBO_.MarkDirty = True
        Dim obj As Seller = New Seller(Guid.NewGuid.ToString(), ParentBO_)
        List.Add(obj)
        Return obj
    End Function

    ''' <summary>
    ''' Edits, additions and removals are all reported as allowed, but Remove still refuses a
    ''' submitted seller by throwing.
    ''' </summary>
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
        Throw New NotSupportedException()
    End Sub

    Public Function Find(ByVal [property] As PropertyDescriptor, ByVal key As Object) As Integer Implements IBindingList.Find
        Throw New NotSupportedException()
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements IBindingList.IsSorted
        Get
            ' This throws instead of returning False, so callers must test SupportsSorting first.
            Throw New NotSupportedException()
        End Get
    End Property

    Public Event ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Implements IBindingList.ListChanged

    Public Sub RemoveIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.RemoveIndex
        Throw New NotSupportedException()
    End Sub

    Public Sub RemoveSort() Implements IBindingList.RemoveSort
        Throw New NotSupportedException()
    End Sub

    Public ReadOnly Property SortDirection() As ListSortDirection Implements IBindingList.SortDirection
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SortProperty() As PropertyDescriptor Implements IBindingList.SortProperty
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    ''' <summary>
    ''' True because the CollectionBase hooks raise ListChanged on every insert, remove, set and
    ''' clear.
    ''' </summary>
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
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Asks the data provider for the index-th child of ParentUri as an XML string and parses it.
    ''' LoadXml throws an XmlException if the text is empty or not well formed.
    ''' </summary>
    Private Function getChildNodeByIndexAsXmlDoc(ByVal ParentUri As String, ByVal index As Integer) As Xml.XmlDocument
        Dim xmlData As String = ""
        xmlData = ParentBO_.HUDDATAPROVIDER.getChildNodeByIndex(ParentUri, index)
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.LoadXml(xmlData)
        Return xmlDoc
    End Function

#End Region

#Region " Internal Methods "

    ''' <summary>
    ''' The sellers node: the parent URI followed by "/transferors". A parent URI of "p" gives
    ''' "p/transferors".
    ''' </summary>
    Friend ReadOnly Property URI() As String
        Get
            Return ParentBO_.URI + "/transferors"
        End Get
    End Property

    ''' <summary>
    ''' Replaces the list with exactly one new seller, which then imports its own values. Any
    ''' earlier sellers are cleared, not deleted, so their nodes are left in place.
    ''' </summary>
    Friend Sub ImportData() Implements I1099sXml.ImportData
        Clear()
        Dim oSeller As Seller = CType(AddNew(), Seller)

        oSeller.ImportData()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from stored data. It clears the list, reads the child count under URI and,
    ''' in index order, creates one seller per child and loads it from that child's XML. A count of
    ''' zero leaves the list empty. The arg parameter is not used.
    ''' </summary>
    Friend Sub LoadExistingData(ByVal arg As Object) Implements I1099sXml.LoadExistingData
        Clear()
        Dim iPropCount As Integer
        iPropCount = ParentBO_.HUDDATAPROVIDER.getChildNodeCount(Me.URI)
        Dim i As Integer
        For i = 0 To iPropCount - 1
            Dim xmlNodeDoc As Xml.XmlDocument

            xmlNodeDoc = getChildNodeByIndexAsXmlDoc(Me.URI, i)
            Dim Sel As Seller = CType(AddNew(), Seller)
            Sel.LoadExistingData(xmlNodeDoc)
        Next
        ' Each AddNew above already raised ItemAdded, and this final Reset lets bound controls
        ' refresh once after the seller data is filled in.
        OnListChanged(resetEvent)
    End Sub

    Friend Function SaveData(ByRef StopProceed As Boolean) As Integer Implements I1099sXml.SaveData
        Dim oChld As Seller = Nothing
        Dim ErrMsg As String

        ' A non-zero result from isNodeExist means the node is present; otherwise the node is
        ' created under the parent URI before any seller saves.
        If ParentBO_.HUDDATAPROVIDER.isNodeExist(URI) <> 0 Then

        Else
            ErrMsg = ParentBO_.HUDDATAPROVIDER.createNode(TransferorsNodeName, ParentBO_.URI)
        End If

        ' StopProceed is passed ByRef, so a seller that sets it keeps the later sellers from
        ' saving, while sellers already saved stay saved.
        For Each oChld In List
            If Not StopProceed Then
                oChld.SaveData(StopProceed)
            End If
        Next

    End Function

    Friend Sub ValidateSavingData(ByRef StopProceed As Boolean) Implements I1099sXml.ValidateSavingData
        Dim oChld As Seller = Nothing

        ' The total check runs first. It may throw or set StopProceed, and in either case no
        ' seller is validated.
        ValidateTotalAloocatedAmount(StopProceed)

        For Each oChld In List
            If Not StopProceed Then
                oChld.ValidateSavingData(StopProceed)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sums each seller's GrossAllocation after rounding it to cents with Format, then rounds the
    ''' total and compares it with GrossProceed at cents. Format returns a string, which VB converts
    ''' back to Double for the sum and the comparisons. For example, 50000.004 and 49999.996 each
    ''' format to 50000.00, so the total is 100000.00, and a proceed of 100000 passes with no
    ''' message.
    ''' </summary>
    Private Sub ValidateTotalAloocatedAmount(ByRef StopProceed As Boolean)

        Dim SellerBOs As Seller
        Const prGrossProceed As String = "Gross Proceed"
        Const prGrossAllocation As String = "Gross Allocation"
        Const prTotalAllocation As String = "Total Gross Allocation"
        Dim AllocationTotal As Double = 0.0
        Dim ErrMsg As String = ""
        Dim _Result As DialogResult

        For Each SellerBOs In List
            AllocationTotal += Format(SellerBOs.GrossAllocation, "0.00")
        Next
        AllocationTotal = Math.Round(AllocationTotal, 2)

        ErrMsg = ""
        ' An under-allocation is a hard error: the exception shows both amounts and nothing is
        ' saved.
        If AllocationTotal < Format(ParentBO_.TransInfo.GrossProceed, "0.00") Then
            ErrMsg = "Total of Sellers Gross Allocations can not be less than Gross Proceed Amount." + ChrW(13) + ChrW(10)
            ErrMsg = ErrMsg + "Total of Sellers Gross Allocations: " + CStr(AllocationTotal) + ChrW(13) + ChrW(10)
            ErrMsg = ErrMsg + "Gross Proceed: " + CStr(ParentBO_.TransInfo.GrossProceed)
            Throw New System.Exception(ErrMsg)
        End If

        ' An over-allocation goes ahead only if the user agrees in a modal Yes/No box. No sets
        ' StopProceed, and Yes leaves it as it was.
        If AllocationTotal > Format(ParentBO_.TransInfo.GrossProceed, "0.00") Then
            ErrMsg = "Total of Sellers Gross Allocations is more than Gross Proceed Amount. Contine?"
            _Result = MessageBox.Show(ErrMsg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If _Result = DialogResult.No Then
                StopProceed = True
            End If
        End If
    End Sub

    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        ' Passes the check to the seller whose TransID equals SellerID. The string indexer returns
        ' Nothing when no seller matches, so SellerID must name a seller in this list.
        Me(SellerID).ValidatePrintingData(PrintOption, SellerID)
    End Sub

    ''' <summary>
    ''' Called by the TransactionInfo.GrossProceed setter whenever the proceed changes, so every
    ''' seller's allocation follows the new amount.
    ''' </summary>
    Friend Sub CalcGrossAllocation()
        Dim oSeller As Seller = Nothing

        For Each oSeller In List
            oSeller.CalcGrossAllocation()
        Next
    End Sub

#End Region

End Class
#End Region

#Region " TransactionInfo BO "

''' <summary>
''' Transaction-level fields of the filing. Each public setter acts only when the value differs, and
''' then sets the parent's MarkDirty. Address edits reach the same flag through its OnDataChanged
''' event. ImportData and LoadExistingData assign GrossProceed_ directly, so loading never triggers
''' reallocation or OnGrossProceedChange.
''' </summary>
Public Class TransactionInfo
    Implements I1099sXml

#Region " Attributes "

    Const FileUri As String = "b"
    Const PropAddressUri As String = "g"

    Const HUD400Uri As String = "n400"
    ''' <summary>
    ''' ImportData appends these paths to UriPrefix and reads an amount from each; the two amounts
    ''' are summed into SellerPrePaidTaxCredit.
    ''' </summary>
    Const HUD406Uri As String = "n400/n406"
    Const HUD407Uri As String = "n400/n407"

    ' From i form
    Const NodeFileNo As String = "fileNo_6"
    Const NodeSettleDt As String = "i_settlementDate"
    ''' <summary>
    ''' LoadExistingData and SaveData use each member's name, through ToString, as the property key
    ''' under the parent URI. Renaming a member changes the key that is read and written.
    ''' </summary>
    Private Enum TransNodeKey
        caseFileNum = 0
        closing_date = 1
        gross_proceed = 2
        propertyAddress = 3
        propertyStreet = 4
        propertyCity = 5
        propertyState = 6
        propertyZip = 7
        propertyLot = 8
        propertyBlock = 9
        sellersTaxCredit = 10
    End Enum

    Const c_Amount As String = "amount"

    ' From g BlockLotUri
    Const c_LotCaption As String = "g_lot_Caption"
    Const c_Lot As String = "g_lot"
    Const c_BlockCaption As String = "g_Block_Caption"
    Const c_Block As String = "g_Block"

    ''' <summary>
    ''' These limits are enforced by ValidateSavingData.
    ''' </summary>
    Public Const PROP_DESC_MAX_LENGTH As Integer = 39
    Public Const PROP_LOT_BLOCK_MAX_LENGTH As Integer = 20

    Public Const FILE_NUM_MAX_LEN As Integer = 26
    ''' <summary>
    ''' Declared WithEvents so that Address__OnDataChanged can mark the parent dirty when any
    ''' address field changes.
    ''' </summary>
    Private WithEvents Address_ As Address

    Private FileNum_ As String = ""
    ''' <summary>
    ''' Holds DateTime.MinValue until it is set. SetClosingDate falls back to today rather than
    ''' leaving that value.
    ''' </summary>
    Private ClosingDate_ As DateTime
    Private GrossProceed_ As Double = 0.0
    Private PropDesc_ As String = ""
    Private PropLot_ As String = ""
    Private PropBlock_ As String = ""
    Private SellerPrePaidTaxCredit_ As Double = 0.0

    Private ParentBO_ As _1099s
    Private mbDataChanged As Boolean = False

    ''' <summary>
    ''' Raised only after the sellers' allocations have been recalculated, so handlers see the
    ''' updated allocations.
    ''' </summary>
    Public Event OnGrossProceedChange()

#End Region

#Region " Friend Constructors "

    Friend Sub New(ByVal Parent As _1099s)
        ParentBO_ = Parent
        Address_ = New Address()
    End Sub
#End Region

#Region " Friend Properties "

    ''' <summary>
    ''' Write-only pass-through to the parent's MarkDirty. The setters here only ever pass True, so
    ''' nothing in this class clears the flag.
    ''' </summary>
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.MarkDirty = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    Public Property FileNum() As String
        Get
            Return FileNum_
        End Get
        Set(ByVal Value As String)
            If Not FileNum_ = Value Then
                DataChanged = True
                FileNum_ = Value
            End If
        End Set
    End Property

    Public Property ClosingDate() As Date
        Get
            ' Drops any time of day by converting to a short date string and back with CDate under
            ' the current culture. The setter compares the full value, so a different time on the
            ' same day still counts as a change.
            Return CDate(ClosingDate_.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            If Not ClosingDate_ = Value Then
                DataChanged = True
                ClosingDate_ = Value
            End If
        End Set
    End Property

    Public Property GrossProceed() As Double
        Get
            Return GrossProceed_
        End Get
        Set(ByVal Value As Double)
            ' The comparison is an exact Double match, and the recalculation requires the parent's
            ' SellersList to exist.
            If Not GrossProceed_ = Value Then
                DataChanged = True
                GrossProceed_ = Value
                ParentBO_.SellersList.CalcGrossAllocation()
                RaiseEvent OnGrossProceedChange()
            End If
        End Set
    End Property

    Public Property PropDescription() As String
        Get
            Return PropDesc_
        End Get
        Set(ByVal Value As String)
            If Not PropDesc_ = Value Then
                DataChanged = True
                PropDesc_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return Address_
        End Get
    End Property

    Public Property PropLot() As String
        Get
            Return PropLot_
        End Get
        Set(ByVal Value As String)
            If Not PropLot_ = Value Then
                DataChanged = True
                PropLot_ = Value
            End If
        End Set
    End Property

    Public Property PropBlock() As String
        Get
            Return PropBlock_
        End Get
        Set(ByVal Value As String)
            If Not PropBlock_ = Value Then
                DataChanged = True
                PropBlock_ = Value
            End If
        End Set
    End Property

    Public Property SellerPrePaidTaxCredit() As Double
        Get
            Return SellerPrePaidTaxCredit_
        End Get
        Set(ByVal Value As Double)
            If Not SellerPrePaidTaxCredit_ = Value Then
                DataChanged = True
                SellerPrePaidTaxCredit_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Private Methods "

    Private Function GetPropertyAddressValue(ByVal PropName As String) As String
        ' Reads a property of the "g" node under UriPrefix. Appending "" turns a Nothing result
        ' into an empty string, so callers can Trim safely.
        Return ParentBO_.HUDDATAPROVIDER.getNodePropertyValue(ParentBO_.UriPrefix + "g", PropName) + ""
    End Function

    ''' <summary>
    ''' Builds a one-line "street city, state zip" text and skips blank parts. Line feeds in the
    ''' street become spaces, and the comma appears only when both city and state are present. For
    ''' example, street "A\nB", city "C", state "S" and zip "Z" give "A B C, S Z".
    ''' </summary>
    Private Function GetPropertyDescription() As String
        Dim sStreet, sCity, sState, sZip As String
        Dim sAddress As String = ""

        sStreet = GetPropertyAddressValue("street")
        If sStreet.Trim.Length > 0 Then
            sAddress = sStreet.Replace(Chr(10).ToString, " ").Trim()
        End If

        sCity = GetPropertyAddressValue("city")
        If sCity.Trim.Length > 0 Then
            sAddress = sAddress.Trim.ToString + " " + sCity
        End If

        sState = GetPropertyAddressValue("state")
        If sState.Trim.Length > 0 Then
            If sCity.Trim.Length > 0 Then
                sAddress = sAddress.Trim + ","
            End If
            sAddress = sAddress.Trim.ToString + " " + sState
        End If

        sZip = GetPropertyAddressValue("zip")
        If sZip.Trim.Length > 0 Then
            sAddress = sAddress.Trim.ToString + " " + sZip
        End If

        Return sAddress.Trim
    End Function

    ''' <summary>
    ''' Starts from today's date with no time. A blank string keeps today, a string CDate cannot
    ''' parse also keeps today because the exception is swallowed, and any parsed date after
    ''' Date.MinValue replaces it.
    ''' </summary>
    Private Sub SetClosingDate(ByVal strDate As String)
        Dim dDate As Date
        dDate = CDate(Date.Today.ToShortDateString)

        If strDate.Trim.Length > 0 Then
            Try
                If CDate(strDate) > Date.MinValue Then
                    dDate = CDate(strDate)
                End If
            Catch ex As Exception

            End Try
        End If

        ' Assigned through the setter, so a date that differs from the current one marks the
        ' parent dirty.
        ClosingDate() = dDate

    End Sub

#End Region

#Region " Friend Methods "

    ''' <summary>
    ''' Pulls values for a new filing from the UriPrefix nodes. Fields go through their setters and
    ''' mark the parent dirty when they change. The one exception is the proceed, which is written
    ''' to GrossProceed_ directly. A non-numeric amount string makes CDbl throw.
    ''' </summary>
    Friend Sub ImportData() Implements I1099sXml.ImportData

        Dim data, Lot, Block, strDate As String
        Dim hud406, hud407 As Double

        PropDescription = GetPropertyDescription()

        With Address

            .StreetAddress = GetPropertyAddressValue("street")
            .City = GetPropertyAddressValue("city")
            .State = GetPropertyAddressValue("state")
            .Zip = GetPropertyAddressValue("zip")

        End With

        With ParentBO_.HUDDATAPROVIDER

            Lot = ""
            ' A caption and its value are joined by a space and then trimmed, so if either is
            ' blank only the other is kept.
            Lot = .getNodePropertyValue(ParentBO_.UriPrefix, c_LotCaption) + " "
            Lot = Lot + .getNodePropertyValue(ParentBO_.UriPrefix, c_Lot) + ""
            PropLot = Lot.Trim

            Block = .getNodePropertyValue(ParentBO_.UriPrefix, c_BlockCaption) + " "
            Block = Block + .getNodePropertyValue(ParentBO_.UriPrefix, c_Block) + ""
            PropBlock = Block.Trim

            FileNum = .getNodePropertyValue(ParentBO_.UriPrefix + "b", NodeFileNo)
            SetClosingDate(.getNodePropertyValue(ParentBO_.UriPrefix + "", NodeSettleDt) + "")

            strDate = ""
            strDate = .getNodePropertyValue(ParentBO_.UriPrefix + "n100", "n101")
            If strDate.Trim.Length > 0 Then
                ' Rounds to cents. For example, "1234.567" parses to 1234.567, formats as
                ' "1234.57" and is stored as 1234.57.
                GrossProceed_ = Format(CDbl(strDate), "0.00")
            Else
                GrossProceed_ = 0
            End If

            hud406 = 0.0
            data = .getNodePropertyValue(ParentBO_.UriPrefix + HUD406Uri, c_Amount)
            If data.Trim.Length > 0 Then
                hud406 = CDbl(data)
            End If

            hud407 = 0.0
            data = .getNodePropertyValue(ParentBO_.UriPrefix + HUD407Uri, c_Amount)
            If data.Trim.Length > 0 Then
                hud407 = CDbl(data)
            End If

            ' Only a positive total is kept, rounded to cents; zero or negative totals become 0.
            ' For example, 100.5 and 49.25 give 149.75.
            If hud406 + hud407 > 0.0 Then
                SellerPrePaidTaxCredit = Format(hud406 + hud407, "0.00")
            Else
                SellerPrePaidTaxCredit = 0.0
            End If

        End With

    End Sub

    ''' <summary>
    ''' Reads back the keys that SaveData wrote under the parent URI. The arg parameter is not used.
    ''' GrossProceed_ is again set directly, which skips the dirty flag, reallocation and the change
    ''' event.
    ''' </summary>
    Friend Sub LoadExistingData(ByVal arg As Object) Implements I1099sXml.LoadExistingData
        Dim data As String = ""
        Dim sAddress As String

        With ParentBO_.HUDDATAPROVIDER

            FileNum = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.caseFileNum, TransNodeKey).ToString)

            SetClosingDate(.getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.closing_date, TransNodeKey).ToString))

            data = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.gross_proceed, TransNodeKey).ToString)
            If data.Trim.Length > 0 Then
                GrossProceed_ = CDbl(data)
            Else
                GrossProceed_ = 0
            End If

            sAddress = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyAddress, TransNodeKey).ToString)
            ' Line feeds in the stored description become spaces, matching what
            ' GetPropertyDescription produces on import.
            PropDescription = sAddress.Replace(Chr(10).ToString, " ").Trim

            Address.StreetAddress = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyStreet, TransNodeKey).ToString)
            Address.City = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyCity, TransNodeKey).ToString)
            Address.State = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyState, TransNodeKey).ToString)
            Address.Zip = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyZip, TransNodeKey).ToString)

            PropLot = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyLot, TransNodeKey).ToString)
            PropBlock = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyBlock, TransNodeKey).ToString)

            data = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.sellersTaxCredit, TransNodeKey).ToString)
            If data.Trim.Length > 0 Then
                ' The same key is read a second time here, and the string is converted to Double
                ' implicitly when it is assigned.
                SellerPrePaidTaxCredit = .getNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.sellersTaxCredit, TransNodeKey).ToString)
            Else
                SellerPrePaidTaxCredit = 0
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes every field as a string under the parent URI, keyed by TransNodeKey names. Amounts
    ''' are written with two decimals, and the date-only ClosingDate is written through CStr, which
    ''' SetClosingDate later parses back with CDate. StopProceed is not read.
    ''' </summary>
    Friend Function SaveData(ByRef StopProceed As Boolean) As Integer Implements I1099sXml.SaveData

        With ParentBO_.HUDDATAPROVIDER
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.caseFileNum, TransNodeKey).ToString, FileNum)
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.closing_date, TransNodeKey).ToString, CStr(ClosingDate))
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.gross_proceed, TransNodeKey).ToString, Format(GrossProceed, "0.00"))

            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyAddress, TransNodeKey).ToString, PropDescription)
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyStreet, TransNodeKey).ToString, Address.StreetAddress)
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyCity, TransNodeKey).ToString, Address.City)
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyState, TransNodeKey).ToString, Address.State)
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyZip, TransNodeKey).ToString, Address.Zip)

            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyLot, TransNodeKey).ToString, PropLot)
            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.propertyBlock, TransNodeKey).ToString, PropBlock)

            .setNodePropertyValue(ParentBO_.URI, CType(TransNodeKey.sellersTaxCredit, TransNodeKey).ToString, Format(SellerPrePaidTaxCredit, "0.00"))
        End With

    End Function

    ''' <summary>
    ''' Throws on the first check that fails, so only one problem is reported at a time, and
    ''' StopProceed is left alone. The zip may be blank; otherwise its trimmed length must be
    ''' exactly 5 or 9, so "12345-6789", at 10 characters, is rejected.
    ''' </summary>
    Friend Sub ValidateSavingData(ByRef StopProceed As Boolean) Implements I1099sXml.ValidateSavingData

        ' Validate 2F
        If PropDescription.Trim.Length > PROP_DESC_MAX_LENGTH Then
            Throw New Exception("Property description can not be more than " + CStr(PROP_DESC_MAX_LENGTH) + " characters.")
        End If

        ' Validate 2F
        If PropLot.Trim.Length > PROP_LOT_BLOCK_MAX_LENGTH Then
            Throw New Exception("Property Lot can not be more than " + CStr(PROP_LOT_BLOCK_MAX_LENGTH) + " characters.")
        End If

        ' Validate 2F
        If PropBlock.Trim.Length > PROP_LOT_BLOCK_MAX_LENGTH Then
            Throw New Exception("Property Block can not be more than " + CStr(PROP_LOT_BLOCK_MAX_LENGTH) + " characters.")
        End If

        ' Validate 2F
        If Address.StreetAddress.Trim.Length > 40 Then
            Throw New Exception("Property Address can not be more than " + CStr(40) + " characters.")
        End If

        ' Validate 2F
        If Address.State.Trim.Length > 2 Then
            Throw New Exception("Property State can not be more than " + CStr(2) + " characters.")
        End If

        ' Validate 2F
        If Address.City.Trim.Length > 40 Then
            Throw New Exception("Property City can not be more than " + CStr(40) + " characters.")
        End If

        ' Validate 2F
        If Address.Zip.Trim.Length > 0 AndAlso
                Address.Zip.Trim.Length <> 5 AndAlso
                Address.Zip.Trim.Length <> 9 Then
            Throw New Exception("Property Zip must be " + CStr(5) + " or " + CStr(9) + " characters.")
        End If

        'validate H6 file num
        If FileNum.Trim.Length > FILE_NUM_MAX_LEN Then
            Throw New Exception("Case File # can not be more than " + CStr(FILE_NUM_MAX_LEN) + " characters.")
        End If

    End Sub

#End Region

#Region " I1099sXml Implementations "

    ''' <summary>
    ''' Gathers every missing-field message through Main.setErrorMessage and throws them together.
    ''' The Substitute form needs a description, the Exemption form needs all four address parts,
    ''' and every option needs a positive GrossProceed. SellerID is not used here.
    ''' </summary>
    Friend Sub ValidatePrintingData(ByVal PrintOption As I1099sXml.PrintingForm, ByVal SellerID As String) Implements I1099sXml.ValidatePrintingData
        Dim msg As String = ""
        ' Validate 2F for Substitute form
        Select Case PrintOption
            Case I1099sXml.PrintingForm.Substitute
                If PropDescription.Trim.Length = 0 Then
                    msg = Main.setErrorMessage(msg, "Property description is missing.")
                End If
            Case I1099sXml.PrintingForm.Exemption
                ' Validate 2F for Exemption attachment form
                If Address.StreetAddress.Trim.Length = 0 Then
                    msg = Main.setErrorMessage(msg, "Property Address is missing.")
                End If
                If Address.State.Trim.Length = 0 Then
                    msg = Main.setErrorMessage(msg, "Property State is missing.")
                End If
                If Address.City.Trim.Length = 0 Then
                    msg = Main.setErrorMessage(msg, "Property City is missing.")
                End If
                If Address.Zip.Trim.Length = 0 Then
                    msg = Main.setErrorMessage(msg, "Property Zip is missing.")
                End If
        End Select

        If GrossProceed <= 0.0 Then
            msg = Main.setErrorMessage(msg, "Gross Proceed amount is missing.")
        End If

        If msg.Trim.Length > 0 Then
            Throw New Exception(msg)
        End If

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Any change to an address field marks the parent dirty, just as the setters of this class do.
    ''' </summary>
    Private Sub Address__OnDataChanged() Handles Address_.OnDataChanged
        DataChanged = True
    End Sub

#End Region

End Class
#End Region
