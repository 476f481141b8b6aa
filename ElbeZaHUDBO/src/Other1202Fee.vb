''' <summary>
''' Fee type built on OtherFeeBase and bound to its parent StateCharges.
''' </summary>
Public Class Other1202Fee : Inherits OtherFeeBase
    Friend Sub New(ByVal Parent As StateCharges)
        MyBase.New(Parent)
    End Sub

End Class
