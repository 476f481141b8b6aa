' Keeps sixteen fixed disbursement rows and an overflow group, all built on the same Purchase
' parent. Any row's borrower-amount change, or the overflow group's refresh, is passed upward as
' two events, except while the parent's Manager is loading data. String lookups by line tag go to
' the matching row. The description field joins the description with the payee and wraps it into
' at most three lines unless the parent allows unlimited characters. Save writes every row and
' then the overflow group inside one n1500 element, and AppendNettedLines adds the same rows to a
' DataTable in the same order.
Option Strict Off
Option Explicit On
Imports ElbeZa.HUD.Common
Public Class grp1500
    ''' <summary>
    ''' Raised together with DisbursementAmountChanged by both change handlers below, so a listener
    ''' gets one of each per user edit.
    ''' </summary>
    Event UserNeedRefresh()
    ''' <summary>
    ''' Friend, so only code in this assembly can handle it. It fires in the same cases as
    ''' UserNeedRefresh.
    ''' </summary>
    Friend Event DisbursementAmountChanged()

    ''' <summary>
    ''' Shared with every row and with the overflow group. Its Manager supplies the LoadingData
    ''' guard, the dirty flag and the XML TextWriter used by Save.
    ''' </summary>
    Dim ParentBO_ As Purchase
    ''' <summary>
    ''' WithEvents is needed so the Handles clause on GrpLine_BorrowerAmountChanged binds to each
    ''' row. Assigning a new instance to one of these fields moves that binding to the new object.
    ''' </summary>
    Private WithEvents Line1_ As DescPayorNetBorroSeller
    Private WithEvents Line2_ As DescPayorNetBorroSeller
    Private WithEvents Line3_ As DescPayorNetBorroSeller
    Private WithEvents Line4_ As DescPayorNetBorroSeller
    Private WithEvents Line5_ As DescPayorNetBorroSeller
    Private WithEvents Line6_ As DescPayorNetBorroSeller
    Private WithEvents Line7_ As DescPayorNetBorroSeller
    Private WithEvents Line8_ As DescPayorNetBorroSeller
    Private WithEvents Line9_ As DescPayorNetBorroSeller
    Private WithEvents Line10_ As DescPayorNetBorroSeller
    Private WithEvents Line11_ As DescPayorNetBorroSeller
    Private WithEvents Line12_ As DescPayorNetBorroSeller
    Private WithEvents Line13_ As DescPayorNetBorroSeller
    Private WithEvents Line14_ As DescPayorNetBorroSeller
    Private WithEvents Line15_ As DescPayorNetBorroSeller
    Private WithEvents Line16_ As DescPayorNetBorroSeller
    ''' <summary>
    ''' Overflow group whose UserNeedRefresh is handled by grp1500More__UserNeedRefresh. It takes
    ''' part in AppendNettedLines and Save, but not in TotalDisbursedAmount.
    ''' </summary>
    Private WithEvents grp1500More_ As grp1500More

    ''' <summary>
    ''' Creates all rows before any property or handler can touch them. Every getter, total and save
    ''' below dereferences these fields without a null check.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent

        Line1_ = New DescPayorNetBorroSeller(ParentBO_)
        Line2_ = New DescPayorNetBorroSeller(ParentBO_)
        Line3_ = New DescPayorNetBorroSeller(ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(ParentBO_)
        Line5_ = New DescPayorNetBorroSeller(ParentBO_)
        Line6_ = New DescPayorNetBorroSeller(ParentBO_)
        Line7_ = New DescPayorNetBorroSeller(ParentBO_)
        Line8_ = New DescPayorNetBorroSeller(ParentBO_)
        Line9_ = New DescPayorNetBorroSeller(ParentBO_)
        Line10_ = New DescPayorNetBorroSeller(ParentBO_)
        Line11_ = New DescPayorNetBorroSeller(ParentBO_)
        Line12_ = New DescPayorNetBorroSeller(ParentBO_)
        Line13_ = New DescPayorNetBorroSeller(ParentBO_)
        Line14_ = New DescPayorNetBorroSeller(ParentBO_)
        Line15_ = New DescPayorNetBorroSeller(ParentBO_)
        Line16_ = New DescPayorNetBorroSeller(ParentBO_)
        grp1500More_ = New grp1500More(ParentBO_)

        ' Each of the sixteen rows starts with Payor set to "to ". The overflow group is not given
        ' this preset here.
        Line1_.Payor = "to "
        Line2_.Payor = "to "
        Line3_.Payor = "to "
        Line4_.Payor = "to "
        Line5_.Payor = "to "
        Line6_.Payor = "to "
        Line7_.Payor = "to "
        Line8_.Payor = "to "
        Line9_.Payor = "to "
        Line10_.Payor = "to "
        Line11_.Payor = "to "
        Line12_.Payor = "to "
        Line13_.Payor = "to "
        Line14_.Payor = "to "
        Line15_.Payor = "to "
        Line16_.Payor = "to "

    End Sub
    ''' <summary>
    ''' Write-only pass-through that sets the dirty flag on the parent's Manager. This class keeps
    ''' no dirty state of its own.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.Manager.MarkDirty = value
        End Set
    End Property

    Public ReadOnly Property Line1() As DescPayorNetBorroSeller
        Get
            Line1 = Line1_
        End Get
    End Property
    Public ReadOnly Property Line2() As DescPayorNetBorroSeller
        Get
            Line2 = Line2_
        End Get
    End Property
    Public ReadOnly Property Line3() As DescPayorNetBorroSeller
        Get
            Line3 = Line3_
        End Get
    End Property
    Public ReadOnly Property Line4() As DescPayorNetBorroSeller
        Get
            Line4 = Line4_
        End Get
    End Property
    Public ReadOnly Property Line5() As DescPayorNetBorroSeller
        Get
            Line5 = Line5_
        End Get
    End Property
    Public ReadOnly Property Line6() As DescPayorNetBorroSeller
        Get
            Line6 = Line6_
        End Get
    End Property
    Public ReadOnly Property Line7() As DescPayorNetBorroSeller
        Get
            Line7 = Line7_
        End Get
    End Property
    Public ReadOnly Property Line8() As DescPayorNetBorroSeller
        Get
            Line8 = Line8_
        End Get
    End Property
    Public ReadOnly Property Line9() As DescPayorNetBorroSeller
        Get
            Line9 = Line9_
        End Get
    End Property
    Public ReadOnly Property Line10() As DescPayorNetBorroSeller
        Get
            Line10 = Line10_
        End Get
    End Property
    Public ReadOnly Property Line11() As DescPayorNetBorroSeller
        Get
            Line11 = Line11_
        End Get
    End Property
    Public ReadOnly Property Line12() As DescPayorNetBorroSeller
        Get
            Line12 = Line12_
        End Get
    End Property
    Public ReadOnly Property Line13() As DescPayorNetBorroSeller
        Get
            Line13 = Line13_
        End Get
    End Property
    Public ReadOnly Property Line14() As DescPayorNetBorroSeller
        Get
            Line14 = Line14_
        End Get
    End Property
    Public ReadOnly Property Line15() As DescPayorNetBorroSeller
        Get
            Line15 = Line15_
        End Get
    End Property
    Public ReadOnly Property Line16() As DescPayorNetBorroSeller
        Get
            Line16 = Line16_
        End Get
    End Property


    ''' <summary>
    ''' Always returns the sixteenth row, the last fixed row before the overflow group. It sits
    ''' beside LastRowTag, which reports the fixed tag for that position.
    ''' </summary>
    Friend ReadOnly Property LastLine() As DescPayorNetBorroSeller
        Get
            LastLine = Line16_
        End Get
    End Property

    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            LastRowTag = grpGFE.FixedRowTag.L1516
        End Get
    End Property


    ''' <summary>
    ''' Adds BorrowerAmt of the sixteen fixed rows only, so amounts in grp1500More_ are not counted.
    ''' It is recomputed on every read and nothing is cached.
    ''' </summary>
    Public ReadOnly Property TotalDisbursedAmount() As Double
        Get
            Dim bResult As Double = 0
            bResult = Line1.BorrowerAmt + _
                    Line2.BorrowerAmt + _
                    Line3.BorrowerAmt + _
                    Line4.BorrowerAmt + _
                    Line5.BorrowerAmt + _
                    Line6.BorrowerAmt + _
                    Line7.BorrowerAmt + _
                    Line8.BorrowerAmt + _
                    Line9.BorrowerAmt + _
                    Line10.BorrowerAmt + _
                    Line11.BorrowerAmt + _
                    Line12.BorrowerAmt + _
                    Line13.BorrowerAmt + _
                    Line14.BorrowerAmt + _
                    Line15.BorrowerAmt + _
                    Line16.BorrowerAmt

            TotalDisbursedAmount = bResult

        End Get
    End Property
    Public ReadOnly Property More() As grp1500More
        Get
            More = grp1500More_
        End Get
    End Property


    ''' <summary>
    ''' One handler serves all sixteen rows, so it cannot tell which row changed, and sender is
    ''' ignored.
    ''' </summary>
    Private Sub GrpLine_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.BorrowerAmountChanged, Line2_.BorrowerAmountChanged, Line3_.BorrowerAmountChanged, Line4_.BorrowerAmountChanged, Line5_.BorrowerAmountChanged, Line6_.BorrowerAmountChanged, Line7_.BorrowerAmountChanged, Line8_.BorrowerAmountChanged, Line9_.BorrowerAmountChanged, Line10_.BorrowerAmountChanged, Line11_.BorrowerAmountChanged, Line12_.BorrowerAmountChanged, Line13_.BorrowerAmountChanged, Line14_.BorrowerAmountChanged, Line15_.BorrowerAmountChanged, Line16_.BorrowerAmountChanged
        ' Stops events during loading, so filling the rows from saved data does not trigger a
        ' refresh for every field it sets.
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
            RaiseEvent DisbursementAmountChanged()
        End If
    End Sub

    ''' <summary>
    ''' Forwards the overflow group's refresh under the same loading guard and raises the same pair
    ''' of events as the row handler.
    ''' </summary>
    Private Sub grp1500More__UserNeedRefresh() Handles grp1500More_.UserNeedRefresh
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
            RaiseEvent DisbursementAmountChanged()
        End If
    End Sub

    ''' <summary>
    ''' Default property, so callers can index the object directly with a line tag, a field name and
    ''' a DataType. Tags "L1" to "L16" go to a row and "L20" returns the total. Any other tag, or a
    ''' row field that returns Nothing, leaves bResult as Nothing, and the check below then throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim bResult As String = Nothing
            Select Case LineName
                Case "L1"
                    bResult = GetLineFieldData(Line1, FieldName, LoadType)
                Case "L2"
                    bResult = GetLineFieldData(Line2, FieldName, LoadType)
                Case "L3"
                    bResult = GetLineFieldData(Line3, FieldName, LoadType)
                Case "L4"
                    bResult = GetLineFieldData(Line4, FieldName, LoadType)
                Case "L5"
                    bResult = GetLineFieldData(Line5, FieldName, LoadType)
                Case "L6"
                    bResult = GetLineFieldData(Line6, FieldName, LoadType)
                Case "L7"
                    bResult = GetLineFieldData(Line7, FieldName, LoadType)
                Case "L8"
                    bResult = GetLineFieldData(Line8, FieldName, LoadType)
                Case "L9"
                    bResult = GetLineFieldData(Line9, FieldName, LoadType)
                Case "L10"
                    bResult = GetLineFieldData(Line10, FieldName, LoadType)
                Case "L11"
                    bResult = GetLineFieldData(Line11, FieldName, LoadType)
                Case "L12"
                    bResult = GetLineFieldData(Line12, FieldName, LoadType)
                Case "L13"
                    bResult = GetLineFieldData(Line13, FieldName, LoadType)
                Case "L14"
                    bResult = GetLineFieldData(Line14, FieldName, LoadType)
                Case "L15"
                    bResult = GetLineFieldData(Line15, FieldName, LoadType)
                Case "L16"
                    bResult = GetLineFieldData(Line16, FieldName, LoadType)
                ' Returns an empty string when the total is zero, otherwise a value with thousands
                ' separators and two decimals. For example, 1234.5 becomes "1,234.50". An empty
                ' string is not Nothing, so a zero total does not throw.
                Case "L20"
                    bResult = ""
                    If TotalDisbursedAmount <> 0 Then
                        bResult = Format(TotalDisbursedAmount, "#,##0.00")
                    End If
            End Select
            'If No Match Was Made THen Ensure that a Baaad Tag was not passed in.
            If bResult Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            GetFieldData = bResult
        End Get
    End Property

    ''' <summary>
    ''' For "Desc", builds the text from the row's Desc and PayTo fields joined by a space. Any
    ''' other field name is passed straight to the row's own GetFieldData.
    ''' </summary>
    Private Function GetLineFieldData(ByVal Line_ As DescPayorNetBorroSeller, ByVal FieldName As String, ByVal LoadType As DataType) As String
        Dim bResult As String = Nothing
        Dim msg As String = ""
        Dim PayTo As String = ""
        With Line_
            If FieldName = "Desc" Then
                msg = .GetFieldData("Desc", LoadType)
                PayTo = .GetFieldData("PayTo", LoadType)
                ' When IsOnlyFromToText accepts PayTo, it is blanked, which leaves msg plus a
                ' trailing space. The wrapped path trims that space, but the unlimited path keeps
                ' it.
                If IsOnlyFromToText(PayTo) Then
                    PayTo = ""
                End If
                ' With unlimited characters the joined text is returned as is, with no wrapping
                ' and no trimming.
                If ParentBO_.UnlimitedCharAllowed Then
                    bResult = msg & " " & PayTo
                Else
                    bResult = GetLineDescription(msg & " " & PayTo)
                End If

            Else
                bResult = .GetFieldData(FieldName, LoadType)
            End If
        End With
        GetLineFieldData = bResult
    End Function

    ''' <summary>
    ''' Wraps text into at most three lines joined by vbLf. The first line holds up to 18 characters
    ''' and later lines up to 23, and each call recurses on the text left after the break. For
    ''' example, "Title insurance premium paid" has 28 characters. Its first 18 characters have
    ''' their last space at index 15, so the first line is "Title insurance". The remainder "premium
    ''' paid" fits on line two.
    ''' </summary>
    Private Function GetLineDescription(ByVal Desc As String, Optional ByVal CurrentLine As Integer = 1) As String
        Dim LinePos As Integer

        Dim bResult As String = ""

        Dim MaxLen As Integer = 18
        If (CurrentLine > 1) Then
            MaxLen += 5 ' first line less char
        End If
        Dim Ln1 As String = ""
        ' Trimming on every call also removes the leading space left at the start of the remainder
        ' after a break.
        Dim TidlyDesc As String = Desc.Trim  'Removed Extraneous Whitespace
        Dim BrkLine As Integer = 0
        If TidlyDesc.Length > MaxLen Then
            'See if we can break at Last Whitespace
            Dim substr As String
            substr = TidlyDesc.Substring(0, MaxLen)
            LinePos = substr.LastIndexOf(" ")
            ' With no space in the window the text is cut at MaxLen, in the middle of a word. A
            ' match at index 0 cannot occur because the text has already been trimmed.
            If LinePos = -1 Then  'No space in string
                BrkLine = MaxLen
            Else
                BrkLine = LinePos
            End If

            Ln1 = TidlyDesc.Substring(0, BrkLine)
            ' Lines one and two recurse. On line three only Ln1 is kept and anything after it is
            ' dropped, so output never has more than three lines.
            If CurrentLine < 3 Then
                bResult = Ln1 & vbLf & GetLineDescription((TidlyDesc.Substring(BrkLine)), CurrentLine + 1)
            Else
                bResult = Ln1
            End If
        Else
            bResult = TidlyDesc
        End If

        GetLineDescription = bResult
    End Function
    ''' <summary>
    ''' Rows are appended in order from 1 to 16, then the overflow group. Row order in dt follows
    ''' this call order.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)
        Line1.AppendNettedLines(dt)
        Line2.AppendNettedLines(dt)
        Line3.AppendNettedLines(dt)
        Line4.AppendNettedLines(dt)
        Line5.AppendNettedLines(dt)
        Line6.AppendNettedLines(dt)
        Line7.AppendNettedLines(dt)
        Line8.AppendNettedLines(dt)
        Line9.AppendNettedLines(dt)
        Line10.AppendNettedLines(dt)
        Line11.AppendNettedLines(dt)
        Line12.AppendNettedLines(dt)
        Line13.AppendNettedLines(dt)
        Line14.AppendNettedLines(dt)
        Line15.AppendNettedLines(dt)
        Line16.AppendNettedLines(dt)
        grp1500More_.AppendNettedLines(dt)
    End Sub
    ''' <summary>
    ''' Must be called while the Manager's TextWriter is open at the place where n1500 belongs. The
    ''' order of the calls sets the output: n1501 to n1516, then the overflow group's own elements,
    ''' all nested inside n1500.
    ''' </summary>
    Friend Sub Save()

        ParentBO_.Manager.TextWriter.WriteStartElement("n1500")
        Line1_.SaveCompElement("n1501")
        Line2_.SaveCompElement("n1502")
        Line3_.SaveCompElement("n1503")
        Line4_.SaveCompElement("n1504")
        Line5_.SaveCompElement("n1505")
        Line6_.SaveCompElement("n1506")
        Line7_.SaveCompElement("n1507")
        Line8_.SaveCompElement("n1508")
        Line9_.SaveCompElement("n1509")
        Line10_.SaveCompElement("n1510")
        Line11_.SaveCompElement("n1511")
        Line12_.SaveCompElement("n1512")
        Line13_.SaveCompElement("n1513")
        Line14_.SaveCompElement("n1514")
        Line15_.SaveCompElement("n1515")
        Line16_.SaveCompElement("n1516")
        grp1500More_.Save()

        ' Closes n1500 only after grp1500More_.Save, which is what keeps the overflow output
        ' inside the group element.
        ParentBO_.Manager.TextWriter.WriteEndElement()

    End Sub

End Class
