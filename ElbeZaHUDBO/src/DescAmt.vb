' Holds one description and amount pair belonging to a Purchase, and is the base the dated variant
' extends. Setters act only when the value actually differs, forward a dirty mark to the parent's
' manager and raise a changed event unless the manager is loading data. GetFieldData formats
' values for display by field code, the two save methods write to the manager's shared XML writer,
' and AppendSummaryProrationItems turns a non-zero amount into a summary table row.
Imports System.Xml

Public Class DescAmt
    Friend Event AmountChanged As EventHandler
    Friend Event DescriptionChanged As EventHandler

    ''' <summary>
    ''' Protected so the derived date-range class reaches the same manager for dirty marks and the
    ''' XML writer.
    ''' </summary>
    Protected ParentBO_ As Purchase
   
    Private LDesc_ As String = ""
    Private LAmt_ As Double = 0

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Public Property Description() As String
        Get
            Return LDesc_
        End Get
        Set(ByVal Value As String)
            If LDesc_ <> Value Then
                ' Dirty is marked even while the manager is loading data; only the event is
                ' suppressed then.
                MarkDirty = True
                LDesc_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    RaiseEvent DescriptionChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return LAmt_
        End Get
        Set(ByVal Value As Double)
            If LAmt_ <> Value Then
                MarkDirty = True
                LAmt_ = Value

                If Not ParentBO_.Manager.LoadingData Then
                    RaiseEvent AmountChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Private WriteOnly Property MarkDirty() As Boolean 'Mark Dirty
        Set(ByVal Value As Boolean) 'Boolean indicating if any changes were made
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Default Friend Overridable ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim strValue As String = Nothing

            Select Case FieldName
                Case "Amt"
                    strValue = ""
                    ' Zero shows as empty text; otherwise the amount is grouped with two decimals,
                    ' so 1234.5 becomes "1,234.50".
                    If Amount <> 0 Then
                        strValue = Format(Amount, "#,##0.00")
                    End If
                Case "Desc"
                    strValue = Description
                Case Else
                    Throw New Exception(FieldName & " is not valid.")
            End Select

            Return strValue
        End Get
    End Property

    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim writer As XmlTextWriter
        writer = ParentBO_.Manager.TextWriter

        writer.WriteStartElement(compName)
        writer.WriteAttributeString("amount", CStr(Amount))
        writer.WriteAttributeString("description", Description)
        writer.WriteEndElement()

        writer = Nothing
    End Sub

    ''' <summary>
    ''' Adds attributes to whatever element the caller has open, unlike SaveCompElement, which
    ''' writes a complete element.
    ''' </summary>
    Public Overridable Sub SaveCompAttributes(Optional ByVal AmtDesc As String = "amount", Optional ByVal DescDesc As String = "description")
        Dim writer As XmlTextWriter
        writer = ParentBO_.Manager.TextWriter

        writer.WriteAttributeString(AmtDesc, CStr(Amount))
        writer.WriteAttributeString(DescDesc, Description)

        writer = Nothing
    End Sub

    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable, ByVal type As Constants.SummaryItemType)
        If Not Amount = 0 Then
            Dim dr As DataRow = dt.NewRow()
            dr.Item("description") = Description
            ' The amount goes into one of four charge or credit columns chosen by type; the table
            ' must already have those columns and a description column.
            Select Case type
                Case Constants.SummaryItemType.BuyerCharge
                    dr.Item("BuyerCharge") = Amount
                Case Constants.SummaryItemType.BuyerCredit
                    dr.Item("BuyerCredit") = Amount
                Case Constants.SummaryItemType.SellerCharge
                    dr.Item("SellerCharge") = Amount
                Case Constants.SummaryItemType.SellerCredit
                    dr.Item("SellerCredit") = Amount
            End Select

            dt.Rows.Add(dr)
        End If
    End Sub
End Class
