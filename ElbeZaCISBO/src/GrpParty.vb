' Holds a group party's non-taxable description and two child counts: the total and those over 12.
' Description edits mark the case manager dirty. Outside data loading, a change to the total
' raises withholding recalculation and refresh events, and a change to the over-12 count raises
' refresh only. An over-12 value above the total is rejected with a warning event. Values are
' written as one XML element through the manager's writer, or copied from Part A children or from
' another instance.
Imports Microsoft.VisualBasic
Imports ElbeZa.CIS.Common

#Region " GrpParty "
Public Class GrpParty
    Private Manager_ As CaseManager
    Protected WorksheetBO_ As Worksheet

#Region " Added Events "

    Public Event UserNeedRefresh As EventHandler

    Friend Event RecalcWitholding()

    Public Event InvalidNumOfChildrenOver12Warning As EventHandler

#End Region

    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        NumOfChildren_ = New CISNumericAmount(Manager)
        ChildrenOver12_ = New CISNumericAmount(Manager)

    End Sub

#Region " Mark Dirty "

    Protected WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Lets the property be set when no manager was supplied.
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property

#End Region

#Region " Numer Of Children and Children Over 12 "

    Private WithEvents NumOfChildren_ As CISNumericAmount
    Public ReadOnly Property NumOfChildren() As CISNumericAmount
        Get
            Return NumOfChildren_
        End Get
    End Property

    Private WithEvents ChildrenOver12_ As CISNumericAmount
    Public ReadOnly Property ChildrenOver12() As CISNumericAmount
        Get
            Return ChildrenOver12_
        End Get
    End Property

#End Region

#Region " Non Taxable Description "

    Private NonIncomeDescription_ As String = ""
    Public Property NonIncomeDescription() As String
        Get
            Return NonIncomeDescription_
        End Get
        Set(ByVal Value As String)
            ' Assigning the same text again leaves the dirty flag untouched.
            If NonIncomeDescription_ <> Value Then
                NonIncomeDescription_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

#End Region

#Region " Calculated Group Party Amounts taken from the sum of Party A Children legos"
    Public Sub ImportChildrenFromPartA()
        Dim NumOfChildren As Integer = 0
        Dim NumOfChildrenOver12 As Integer = 0
        ' The total comes back as the return value and the over-12 count through the ByRef
        ' argument.
        NumOfChildren = Manager_.PartA.Children.GetTotalNumberOfChildrenCount(ChildParty.PartyA, NumOfChildrenOver12)

        With Me
            ' The total is set first so the over-12 check compares against the new total; if the
            ' current total were 0, importing 2 over-12 children first would be cancelled.
            .NumOfChildren.Amount = NumOfChildren
            .ChildrenOver12.Amount = NumOfChildrenOver12
        End With
    End Sub
#End Region

    Private Sub NumOfChildren__AmountChanged( _
        ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles NumOfChildren_.AmountChanged

        'MSC_SCR00254* Populate CC Data after changing # of Children
        If Not Manager_.LoadingData Then                ' Prevent call to RecalcWitholding during the Data Load

            ' Handlers run in order, so recalculation handlers finish before refresh handlers run.
            RaiseEvent RecalcWitholding()

            RaiseEvent UserNeedRefresh(Nothing, Nothing)

        End If

    End Sub

    Private Sub ChildrenOver12__AmountChanged( _
        ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ChildrenOver12_.AmountChanged
        ' An over-12 change triggers a refresh only, with no withholding recalculation.
        If Not Manager_.LoadingData Then
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        End If
    End Sub

#Region " New Save Data "
    Public Sub SaveData(ByVal CompName As String)
        With Manager_.TextWriter
            ' The amount attributes are written between the start and end calls so they sit on
            ' this element.
            .WriteStartElement(CompName)

            .WriteAttributeString("non_taxable_desc", Me.NonIncomeDescription)

            'Now, save the children amounts
            Me.NumOfChildren.SaveAttribute("num_children")

            Me.ChildrenOver12.SaveAttribute("numOfChildrenOver12")

            .WriteEndElement()

        End With

    End Sub
#End Region


    ''' <summary>
    ''' Goes through the property setters, so dirty marking, change events and the over-12 check all
    ''' apply; the total is copied before the over-12 count.
    ''' </summary>
    Friend Sub ImportData(ByVal CurGrpPartyBO As GrpParty)
        With CurGrpPartyBO

            Me.NonIncomeDescription = .NonIncomeDescription
            Me.NumOfChildren.Amount = .NumOfChildren.Amount
            Me.ChildrenOver12.Amount = .ChildrenOver12.Amount

        End With
    End Sub

    Private Sub ChildrenOver12__BeforeValueChanged(ByRef NewVal As Object, ByRef Cancel As Boolean) Handles ChildrenOver12_.BeforeValueChanged
        ' A DBNull value, meaning a cleared count, is never cancelled.
        If NewVal Is System.DBNull.Value Then
            Exit Sub
        End If
        ' With a total of 2, an over-12 value of 3 is cancelled and 2 is accepted.
        If Me.NumOfChildren.GetAmount < NewVal Then
            RaiseEvent InvalidNumOfChildrenOver12Warning(Nothing, Nothing)
            Cancel = True
        End If
    End Sub

End Class
#End Region
