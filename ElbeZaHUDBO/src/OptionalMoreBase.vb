' Binds the addendum base class to the Group200 and Group500 sections of a Purchase: each subclass
' returns that group's last line, stores the net flag on it and forwards the base's refresh
' request as its own UserNeedRefresh event.
Option Strict On
Imports ElbeZa.HUD.BO.FormsMore

#Region "M200, M500"
Public Class grp200More : Inherits DescAmountMoreBase
    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescAmt
        Get
            Return ParentBO_.Group200.LastLine
        End Get
    End Property
    ''' <summary>
    ''' False means Update moves a single remaining addendum row back into the group's last line
    ''' instead of showing it as a total.
    ''' </summary>
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Seeds the table from the group's current last line and net value; the base ignores this once
    ''' the table holds any row.
    ''' </summary>
    Public Overrides Sub LoadParentLastRow()
        With ParentBO_.Group200
            LoadParentLastRow(.LastLine, .LastLineNetValue)
        End With
    End Sub
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    Public Overrides Sub UpdateParentLastRowNetFlag(ByVal NetVal As Boolean)
        ParentBO_.Group200.LastLineNetValue = NetVal
    End Sub
End Class
Public Class grp500More : Inherits DescAmountMoreBase
    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescAmt
        Get
            Return ParentBO_.Group500.LastLine
        End Get
    End Property
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Sub LoadParentLastRow()
        With ParentBO_.Group500
            LoadParentLastRow(.LastLine, .LastLineNetValue)
        End With
    End Sub
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    Public Overrides Sub UpdateParentLastRowNetFlag(ByVal NetVal As Boolean)
        ParentBO_.Group500.LastLineNetValue = NetVal
    End Sub

End Class

#End Region
