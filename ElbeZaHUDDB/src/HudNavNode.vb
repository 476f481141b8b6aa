''' <summary>
''' Tree node that carries a group type and a filter ID alongside its display text, both fixed at
''' construction. The second constructor copies the group type from a parent node, so the parent
''' must not be Nothing.
''' </summary>
Public Class HudNavNode : Inherits TreeNode

    Private GrpType_ As Main.GroupType
    Private FilterID_ As String

    Friend ReadOnly Property NodeGroupType() As Main.GroupType
        Get
            Return GrpType_
        End Get
    End Property

    Friend ReadOnly Property NodeFilter() As String
        Get
            Return FilterID_
        End Get
    End Property
    Friend Sub New(ByVal GrpType As Main.GroupType, ByVal ID As String, ByVal DisplayText As String)
        MyBase.New()

        GrpType_ = GrpType
        FilterID_ = ID
        Me.Text = DisplayText
    End Sub

    Friend Sub New(ByVal ParentNode As HudNavNode, ByVal ID As String, ByVal DisplayText As String)
        GrpType_ = ParentNode.NodeGroupType
        FilterID_ = ID
        Me.Text = DisplayText
    End Sub

End Class
