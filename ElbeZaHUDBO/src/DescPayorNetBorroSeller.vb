' Holds one charge line for a Purchase: a description, a payee, a net flag, an include flag and
' separate borrower and seller amounts. Each setter ignores a write of the current value, marks
' the parent's manager dirty on a real change, and raises its change event only while the manager
' is not loading data, so a load fills the object without running handlers. GetFieldData and
' GetBorroIncludeAmt turn the values into display text by field tag, while AppendNettedLines and
' AppendSummaryProrationItems add rows to tables supplied by the caller. SaveCompElement and
' SaveCompAttributes write the same values through the manager's shared XML writer.
Imports ElbeZa.HUD.Common.Constants
Imports System.Data

Public Class DescPayorNetBorroSeller

    ''' <summary>
    ''' Owner whose Manager supplies the dirty flag, the loading state and the XML writer; every
    ''' setter and save dereferences it, so it must not be Nothing.
    ''' </summary>
    Protected ParentBO_ As Purchase

    ''' <summary>
    ''' Events are raised with Nothing for both sender and arguments, so a handler cannot tell which
    ''' instance changed and must read the values back itself.
    ''' </summary>
    Friend Event BorrowerAmountChanged As EventHandler
    Friend Event SellerAmountChanged As EventHandler
    Friend Event IncludeChanged As EventHandler
    Friend Event PayorChanged As EventHandler
    Friend Event DescriptionChanged As EventHandler

    Private LDesc_ As String = ""
    Private LPayor_ As String = ""
    Private LNet_ As Boolean = False
    Private LBorroAmt_ As Double = 0.0
    Private LSellerAmt_ As Double = 0.0
    Private Include_ As Boolean = False

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    ''' <summary>
    ''' Forwards to the manager, so a change to any one line marks the whole document dirty.
    ''' </summary>
    Protected WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return LDesc_
        End Get
        Set(ByVal Value As String)
            ' Assigning the current value neither dirties nor raises an event; with VB string
            ' comparison, assigning Nothing over "" also counts as no change.
            If LDesc_ <> Value Then
                MarkDirty = True
                LDesc_ = Value
                ' The dirty flag is still set during a load; only the event is held back.
                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent DescriptionChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public Property Payor() As String
        Get
            Return LPayor_
        End Get
        Set(ByVal value As String)
            If LPayor_ <> value Then
                MarkDirty = True
                LPayor_ = value
                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent PayorChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Net has no change event; it only marks the document dirty.
    ''' </summary>
    Public Property Net() As Boolean
        Get
            Return LNet_
        End Get
        Set(ByVal Value As Boolean)
            If LNet_ <> Value Then
                MarkDirty = True
                LNet_ = Value
            End If
        End Set
    End Property

    Public Property BorrowerAmt() As Double
        Get
            Return LBorroAmt_
        End Get
        Set(ByVal Value As Double)
            If LBorroAmt_ <> Value Then
                LBorroAmt_ = Value
                MarkDirty = True
                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent BorrowerAmountChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public Property SellerAmt() As Double
        Get
            Return LSellerAmt_
        End Get
        Set(ByVal Value As Double)
            If LSellerAmt_ <> Value Then
                LSellerAmt_ = Value
                MarkDirty = True
                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent SellerAmountChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public Property Include() As Boolean
        Get
            Return Include_
        End Get
        Set(ByVal Value As Boolean)
            If Include_ <> Value Then
                MarkDirty = True
                Include_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    ' Flipping Include moves the borrower amount between the "BAmt" and "IAmt"
                    ' tags of GetBorroIncludeAmt, so listeners are told the borrower amount
                    ' changed even though its value did not.
                    RaiseEvent BorrowerAmountChanged(Nothing, Nothing)    ' changing the borroweramt value
                    RaiseEvent IncludeChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Default indexer, e.g. line("BAmt", DataType.Seller); with BorrowerAmt 1234.5 that returns
    ''' "1,234.50", while with DataType.Borrower it returns "". Any tag other than the four listed
    ''' throws.
    ''' </summary>
    Default Friend Overridable ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim rvalue As String = Nothing

            Select Case FieldName
                Case "Desc" : rvalue = Description
                Case "PayTo" : rvalue = Payor

                ' Starting from "" means a zero amount, or the side matching LoadType, shows blank
                ' rather than Nothing.
                Case "BAmt" : rvalue = ""
                    If LoadType <> DataType.Borrower Then
                        If BorrowerAmt <> 0 Then rvalue = Format(BorrowerAmt, "#,##0.00")
                    End If

                Case "SAmt" : rvalue = ""
                    If LoadType <> DataType.Seller Then
                        If SellerAmt <> 0 Then rvalue = Format(SellerAmt, "#,##0.00")
                    End If

                Case Else : Throw New Exception(FieldName & " is not valid.")
            End Select

            Return rvalue
        End Get
    End Property

    ''' <summary>
    ''' Splits the borrower amount over two tags by Include, so a nonzero amount appears under
    ''' exactly one of them; e.g. 500 with Include True gives "BAmt" = "" and "IAmt" = "$500.00",
    ''' the IAmt form carrying a dollar sign.
    ''' </summary>
    Friend Overridable ReadOnly Property GetBorroIncludeAmt(ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim rvalue As String = Nothing

            Select Case FieldName
                Case "BAmt" : rvalue = "" ' Borrower amt (when include flag is false)
                    If LoadType <> DataType.Borrower Then
                        If Include = False AndAlso BorrowerAmt <> 0 Then rvalue = Format(BorrowerAmt, "#,##0.00")
                    End If

                Case "IAmt" : rvalue = "" ' Include amt (when include flag is true)
                    If LoadType <> DataType.Borrower Then
                        If Include AndAlso BorrowerAmt <> 0 Then rvalue = Format(BorrowerAmt, "$#,##0.00")
                    End If

                Case Else : Throw New Exception(FieldName & " is not valid.")
            End Select

            Return rvalue
        End Get
    End Property

    ''' <summary>
    ''' Adds one row only when Net is set and the two amounts do not cancel; borrower 100 and seller
    ''' 50 give colAmount 150, while 100 and -100 add nothing. The table needs Description and
    ''' colAmount columns.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)
        Dim value As Double = BorrowerAmt + SellerAmt
        If Net And value <> 0 Then
            Dim dr As DataRow = dt.NewRow
            dr("Description") = Description
            ' The cleaned payee is appended after a space only when it is non-empty; otherwise the
            ' description stands alone.
            Dim cleanPayeeName As String = Common.GetCleanPayeeValue(Payor)
            If cleanPayeeName.Length > 0 Then
                dr("Description") = Description & " " & cleanPayeeName
            End If
            dr("colAmount") = value
            dt.Rows.Add(dr)
        End If
    End Sub

    ''' <summary>
    ''' Writes one element named compName with six attributes; the Boolean and Double values go
    ''' through VB's implicit conversion to string, e.g. "True". Clearing the local variable leaves
    ''' the manager's writer open.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim writer As Xml.XmlTextWriter
        writer = ParentBO_.Manager.TextWriter
        writer.WriteStartElement(compName)
        writer.WriteAttributeString("description", Description)
        writer.WriteAttributeString("payor", Payor)
        writer.WriteAttributeString("net", Net)
        writer.WriteAttributeString("borrowerFund", BorrowerAmt)
        writer.WriteAttributeString("sellerFund", SellerAmt)
        writer.WriteAttributeString("include", Include)
        writer.WriteEndElement()
        writer = Nothing
    End Sub
    ''' <summary>
    ''' Writes attributes onto whatever element is currently open on the writer, so the caller must
    ''' have started one; the optional names let a caller rename each attribute.
    ''' </summary>
    Public Overridable Sub SaveCompAttributes(Optional ByVal DescDesc As String = "description", _
        Optional ByVal PayorDesc As String = "payor", Optional ByVal NetDesc As String = "net", _
        Optional ByVal BorrowerFundDesc As String = "borrowerFund", _
        Optional ByVal SellerFundDesc As String = "sellerFund", Optional ByVal IncludeDesc As String = "include")
        Dim writer As Xml.XmlTextWriter
        writer = ParentBO_.Manager.TextWriter
        writer.WriteAttributeString(DescDesc, Description)
        writer.WriteAttributeString(PayorDesc, Payor)
        writer.WriteAttributeString(NetDesc, Net)
        writer.WriteAttributeString(BorrowerFundDesc, BorrowerAmt)
        writer.WriteAttributeString(SellerFundDesc, SellerAmt)
        writer.WriteAttributeString(IncludeDesc, Include)
        writer = Nothing
    End Sub

    ''' <summary>
    ''' Returns without a row when both amounts are zero. A non-blank desc replaces Description as
    ''' the row's label; the test trims it, but it is stored as given.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable, ByRef desc As String, ByVal type As SummaryItemType)
        If BorrowerAmt = 0 And SellerAmt = 0 Then Exit Sub

        Dim dr As DataRow = dt.NewRow
        Dim payeeName As String
        payeeName = Common.GetCleanPayeeValue(Payor)
        If desc.Trim.Length > 0 Then
            dr("description") = desc
        Else
            dr("description") = Description
        End If

        ' An empty label falls back to the payee alone, so the row's description is "" only when
        ' both are empty.
        If dr("description").ToString.Length > 0 Then
            If payeeName.Length > 0 Then dr("description") = dr("description") & " " & payeeName
        Else
            dr("description") = payeeName
        End If

        Select Case type
            Case SummaryItemType.BuyerCharge
                ' On a single-line If the statements after the colon all belong to Then, so the
                ' row is added only when that side's amount is nonzero; e.g. borrower 0, seller 75
                ' with BuyerCharge adds no row.
                If BorrowerAmt <> 0 Then dr("BuyerCharge") = BorrowerAmt : dt.Rows.Add(dr)

            Case SummaryItemType.BuyerCredit
                If BorrowerAmt <> 0 Then dr("BuyerCredit") = BorrowerAmt : dt.Rows.Add(dr)

            Case SummaryItemType.SellerCharge
                If SellerAmt <> 0 Then dr("SellerCharge") = SellerAmt : dt.Rows.Add(dr)

            Case SummaryItemType.SellerCredit
                If SellerAmt <> 0 Then dr("SellerCredit") = SellerAmt : dt.Rows.Add(dr)

            ' The combined cases always add the row; the early exit guarantees at least one of the
            ' two columns is filled.
            Case SummaryItemType.BuyerAndSellerCharge
                If BorrowerAmt <> 0 Then dr("BuyerCharge") = BorrowerAmt
                If SellerAmt <> 0 Then dr("SellerCharge") = SellerAmt
                dt.Rows.Add(dr)

            Case SummaryItemType.BuyerAndSellerCredit
                If BorrowerAmt <> 0 Then dr("BuyerCredit") = BorrowerAmt
                If SellerAmt <> 0 Then dr("SellerCredit") = SellerAmt
                dt.Rows.Add(dr)
        End Select
    End Sub
End Class
