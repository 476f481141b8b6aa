' Immutable pair of a tree node's record key and level, stored in TreeNode.Tag so handlers can
' tell which record and level a node stands for.
Imports ElbeZa.CDF.Enum.CDFEnum

Public Class NodeTag
    Private NodeID_ As String = ""
    Private TreeLevel_ As LifeStyleTreeLevel = LifeStyleTreeLevel.AccountTypeLevel
    Friend Sub New(ByVal NodeID As String, ByVal TreeLevel As LifeStyleTreeLevel)
        NodeID_ = NodeID
        TreeLevel_ = TreeLevel
    End Sub
    Public ReadOnly Property NodeID() As String
        Get
            Return NodeID_
        End Get
    End Property
    Public ReadOnly Property TreeLevel() As LifeStyleTreeLevel
        Get
            Return TreeLevel_
        End Get
    End Property
End Class
