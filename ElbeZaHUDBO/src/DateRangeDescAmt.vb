' Extends the description-and-amount item with an optional from/to date range for a Purchase,
' storing each date truncated to its short date form. Setters compare by short date string, so
' only a change of day marks the parent manager dirty and, outside data loading, raises the
' matching changed event. Date.MinValue means "no date": the Exists properties test for it, and
' GetFieldData and the range strings turn it into empty text. The save methods write the dates
' next to the base amount and description on the manager's XML writer, and
' AppendSummaryProrationItems adds a dated summary row.
Imports System.Xml

Public Class DateRangeDescAmt
    Inherits DescAmt

    Friend Event FromDateChanged As EventHandler
    Friend Event ToDateChanged As EventHandler
    Private FromDt_ As Date = Date.MinValue
    Private ToDt_ As Date = Date.MinValue
    ''' <summary>
    ''' These flags are only written by the Exists setters; the Exists getters read the stored dates
    ''' instead.
    ''' </summary>
    Private FromDtExists_ As Boolean = False
    Private ToDtExists_ As Boolean = False

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub

    Public Property FromDate() As String
        Get
            Return (FromDt_.ToShortDateString)
        End Get
        Set(ByVal Value As String)
            ' Value is converted to Date, so a string that does not parse throws here; a value
            ' differing only in time of day is ignored.
            If FromDt_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
                MarkDirty = True
                ' Round-tripping through ToShortDateString drops any time portion, so the stored
                ' value is always at midnight.
                FromDt_ = CDate(CType(Value, Date).ToShortDateString)

                If Not ParentBO_.Manager.LoadingData Then
                    RaiseEvent FromDateChanged(Nothing, Nothing)
                End If
            End If

        End Set
    End Property

    Public Property FromDateExists() As Boolean
        Get
            ' Existence comes from the date itself, so setting FromDateExists to True shows no
            ' effect until a date other than Date.MinValue is assigned.
            Return FromDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If FromDtExists_ <> Value Then
                MarkDirty = True
                FromDtExists_ = Value
            End If
            ' Clearing goes through the FromDate setter, so it also marks dirty and can raise
            ' FromDateChanged when a date was present.
            If Not FromDtExists_ Then
                FromDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property ToDate() As String
        Get
            Return (ToDt_.ToShortDateString)
        End Get
        Set(ByVal Value As String)
            If ToDt_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
                MarkDirty = True
                ToDt_ = CDate(CType(Value, Date).ToShortDateString)

                If Not ParentBO_.Manager.LoadingData Then
                    RaiseEvent ToDateChanged(Nothing, Nothing)
                End If
            End If

        End Set
    End Property

    Public Property ToDateExists() As Boolean
        Get
            Return ToDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If ToDtExists_ <> Value Then
                MarkDirty = True
                ToDtExists_ = Value
            End If
            If Not ToDtExists_ Then
                ToDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Private WriteOnly Property MarkDirty() As Boolean 'Mark Dirty
        Set(ByVal Value As Boolean) 'Boolean indicating if any changes were made
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' "FrDt" and "ToDt" give the short date, or empty text when unset; "Amt" and "Desc" defer to
    ''' the base; any other code throws.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim strValue As String = Nothing

            Select Case FieldName
                Case "FrDt"
                    If FromDateExists Then
                        strValue = FromDate
                    Else
                        strValue = ""
                    End If

                Case "ToDt"
                    If ToDateExists Then
                        strValue = ToDate
                    Else
                        strValue = ""
                    End If

                Case "Amt", "Desc"
                    strValue = MyBase.GetFieldData(FieldName)

                Case Else
                    Throw New Exception(FieldName & " is not valid.")
            End Select

            Return strValue
        End Get
    End Property

    Friend ReadOnly Property GetDatesString() As String
        Get
            Dim lipiter_dates As String = ""
            ' With either date missing the result is empty rather than a half range.
            If FromDateExists And ToDateExists Then
                lipiter_dates = FromDate & "-" & ToDate
            Else
                lipiter_dates = ""
            End If
            Return lipiter_dates
        End Get
    End Property

    Friend ReadOnly Property GetFromToDatesString() As String
        Get
            Dim lipiter_dates As String = ""
            If FromDateExists And ToDateExists Then
                lipiter_dates = "from " & FromDate & " to " & ToDate
            Else
                lipiter_dates = ""
            End If
            Return lipiter_dates
        End Get
    End Property

    Public Overrides Sub SaveCompElement(ByVal compName As String)
        Dim writer As XmlTextWriter
        writer = ParentBO_.Manager.TextWriter

        writer.WriteStartElement(compName)
        writer.WriteAttributeString("amount", CStr(Amount))
        writer.WriteAttributeString("description", Description)
        ' The raw Date goes through CStr here, whereas SaveCompAttributes writes the short date
        ' string; an unset date is written as Date.MinValue, not omitted.
        writer.WriteAttributeString("from", CStr(FromDt_))
        writer.WriteAttributeString("to", CStr(ToDt_))
        writer.WriteEndElement()

        writer = Nothing
    End Sub

    ''' <summary>
    ''' Writes onto the element the caller already has open, so WriteStartElement must come first;
    ''' dates precede the base amount and description attributes.
    ''' </summary>
    Public Overloads Sub SaveCompAttributes(Optional ByVal AmtDesc As String = "amount", Optional ByVal DescDesc As String = "description", Optional ByVal FromDtDesc As String = "from", Optional ByVal ToDtDesc As String = "to")
        Dim writer As XmlTextWriter
        writer = ParentBO_.Manager.TextWriter

        writer.WriteAttributeString(FromDtDesc, FromDate)
        writer.WriteAttributeString(ToDtDesc, ToDate)

        writer = Nothing
        MyBase.SaveCompAttributes(AmtDesc, DescDesc)
    End Sub

    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable, ByRef desc As String, ByVal type As Constants.SummaryItemType)
        ' Zero amounts add no row. Without both dates the description ends with a trailing space,
        ' and a type outside the four cases leaves every amount column unset.
        If Not Amount = 0 Then
            Dim dr As DataRow = dt.NewRow()
            dr.Item("description") = desc & " " & GetFromToDatesString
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
