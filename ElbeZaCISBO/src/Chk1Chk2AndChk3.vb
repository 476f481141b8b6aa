''' <summary>
''' Holds three check amounts, all bound to one case manager. Any TBD or amount change in them is
''' reported as a single RefreshTotal event. GetTotal adds the three current amounts, and
''' SaveCompElement writes them as check1, check2 and check3 under one element.
''' </summary>
Public Class Chk1Chk2AndChk3


#Region " Class Member Declarations "
    Protected Manager_ As CaseManager
    Private WithEvents Check1_ As CISAmount
    Private WithEvents Check2_ As CISAmount
    Private WithEvents Check3_ As CISAmount
    Public Event RefreshTotal As EventHandler
#End Region

#Region " Business Constructors "
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Check1_ = New CISAmount(Manager_)
        Check2_ = New CISAmount(Manager_)
        Check3_ = New CISAmount(Manager_)
    End Sub
#End Region

#Region " Business Properties and Methods "

    Public ReadOnly Property Check1() As CISAmount
        Get
            Return Check1_
        End Get
    End Property
    Public ReadOnly Property Check3() As CISAmount
        Get
            Return Check3_
        End Get
    End Property
    Public ReadOnly Property Check2() As CISAmount
        Get
            Return Check2_
        End Get
    End Property
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

#Region "Business Methods"

    ''' <summary>
    ''' One handler covers six events, so a listener sees RefreshTotal without knowing which check
    ''' changed.
    ''' </summary>
    Private Sub CISAmount_AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles Check1_.TBDChanged, Check2_.TBDChanged, Check3_.TBDChanged _
                                                                                           , Check1_.AmountChanged, Check2_.AmountChanged, Check3_.AmountChanged
        RaiseEvent RefreshTotal(Nothing, Nothing)
    End Sub

    Public Function GetTotal() As Long
        GetTotal = 0
        ' Sums whatever GetAmount reports for each check; for example, 100, 250 and 0 give 350.
        GetTotal = Check1_.GetAmount + Check2_.GetAmount + Check3.GetAmount
    End Function

#End Region

#Region " XML Persistence "
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter

            ' Children are saved in numeric order, even though the properties above declare Check3
            ' before Check2.
            .WriteStartElement(compName)

            Check1.SaveCompElement("check1")
            Check2.SaveCompElement("check2")
            Check3.SaveCompElement("check3")

            .WriteEndElement()
        End With
    End Sub
#End Region

End Class
