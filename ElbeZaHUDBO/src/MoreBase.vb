Option Strict On
Imports ElbeZa.HUD.BO.FormsMore

#Region "1100 More"
''' <summary>
''' Bound to Group1100's last line. OnParentLastRowUpdate does nothing, so no other group is told
''' when that line changes.
''' </summary>
Public Class grp1100More : Inherits BaseMore

    ''' <summary>
    ''' Each section class declares its own UserNeedRefresh, so a listener must subscribe to the
    ''' concrete type. RaiseNeedRefresh is the only place here that raises it.
    ''' </summary>
    Public Event UserNeedRefresh()

    ''' <summary>
    ''' This is Friend, so only this assembly creates a section. The Purchase passed in becomes
    ''' ParentBO_, which every override below reads from.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' This hands Group1100's current last line to the base overload. GetParentLastRow reads the
    ''' same line again, so both must name the same group.
    ''' </summary>
    Public Overrides Sub LoadParentLastRow()
        LoadParentLastRow(ParentBO_.Group1100.LastLine)
    End Sub
    ''' <summary>
    ''' The line is read from Group1100 on each access, so it reflects whatever line is last at that
    ''' moment.
    ''' </summary>
    Protected Overrides ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
        Get
            Return ParentBO_.Group1100.LastLine
        End Get

    End Property
    ''' <summary>
    ''' The tag is also read live on each access, so it follows any change to Group1100's last row.
    ''' </summary>
    Friend Overrides ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
        Get
            Return ParentBO_.Group1100.LastRowTag
        End Get
    End Property
    ''' <summary>
    ''' This adapts the base class's protected hook to this class's public event.
    ''' </summary>
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    Protected Overrides Sub OnParentLastRowUpdate(ByVal MoreRecID As System.Guid)
        'No more data
    End Sub
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property
End Class

''' <summary>
''' The class follows the same pattern as grp1100More, bound to Group1200. Its GetParentLastRowTag
''' throws instead of reading the group.
''' </summary>
Public Class grp1200More : Inherits BaseMore

    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' This reads Group1200's last line, the same line that GetParentLastRow returns.
    ''' </summary>
    Public Overrides Sub LoadParentLastRow()
        LoadParentLastRow(ParentBO_.Group1200.LastLine)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
        Get
            Return ParentBO_.Group1200.LastLine
        End Get
    End Property
    ''' <summary>
    ''' Reading this always throws, so nothing may ask the 1200 addendum for its row tag.
    ''' </summary>
    Friend Overrides ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
        Get
            Throw New Exception("This property is not implemented in 1200 more group.")
        End Get
    End Property
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    Protected Overrides Sub OnParentLastRowUpdate(ByVal MoreRecID As System.Guid)
        'No more data in 1200 group
    End Sub
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property

End Class

''' <summary>
''' This is the same pattern as grp1100More, bound to Group1300. Its tag is readable, but a change
''' to its last line is not passed on.
''' </summary>
Public Class grp1300More : Inherits BaseMore

    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Public Overrides Sub LoadParentLastRow()
        LoadParentLastRow(ParentBO_.Group1300.LastLine)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
        Get
            Return ParentBO_.Group1300.LastLine
        End Get
    End Property
    Friend Overrides ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
        Get
            Return ParentBO_.Group1300.LastRowTag
        End Get
    End Property
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    ''' <summary>
    ''' Left empty, so GroupGFE is never told when Group1300's last line changes, unlike in
    ''' grp800More.
    ''' </summary>
    Protected Overrides Sub OnParentLastRowUpdate(ByVal MoreRecID As System.Guid)
        'No more data
    End Sub
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
''' <summary>
''' This is the only section in this file that returns True for KeepAllMoreRows.
''' </summary>
Public Class grp1500More : Inherits BaseMore

    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' This seeds from Group1500's last line, the same line GetParentLastRow returns.
    ''' </summary>
    Public Overrides Sub LoadParentLastRow()
        LoadParentLastRow(ParentBO_.Group1500.LastLine)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
        Get
            Return ParentBO_.Group1500.LastLine
        End Get
    End Property
    Friend Overrides ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
        Get
            Return ParentBO_.Group1500.LastRowTag
        End Get
    End Property
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    Protected Overrides Sub OnParentLastRowUpdate(ByVal MoreRecID As System.Guid)
        'Nothing
    End Sub
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return True
        End Get
    End Property
End Class
#End Region

#Region "800 more"

''' <summary>
''' Unlike 1100 to 1500, the 800 section is linked to GroupGFE through the last row's tag.
''' </summary>
Public Class grp800More : Inherits BaseMore
    ''' <summary>
    ''' This event is separate from the events of the other sections, although each raises its own
    ''' the same way.
    ''' </summary>
    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Public Overrides Sub LoadParentLastRow()
        LoadParentLastRow(ParentBO_.Group800.LastLine)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
        Get
            Return ParentBO_.Group800.LastLine
        End Get
    End Property
    Friend Overrides ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
        Get
            Return ParentBO_.Group800.LastRowTag
        End Get
    End Property
    ''' <summary>
    ''' GetRowID returns Guid.Empty when GroupGFE has no row for the tag. The found ID is passed
    ''' back through ByRef.
    ''' </summary>
    Protected Overrides Function DoesGFEHasParentLastRow(ByRef GFELineID As System.Guid) As Boolean
        ' The tag is read from Group800 afresh, so the lookup follows its current last row. The
        ' result is written to the caller's variable even when it is Guid.Empty.
        GFELineID = ParentBO_.GroupGFE.GetRowID(GetParentLastRowTag)
        ' For example, if GroupGFE holds no row for the tag, GetRowID gives Guid.Empty, this
        ' returns False, and GFELineID is left as Guid.Empty.
        Return (GFELineID <> Guid.Empty)
    End Function
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    ''' <summary>
    ''' Passes the tag and the addendum record ID to GroupGFE, so its matching line follows this
    ''' section's last line.
    ''' </summary>
    Protected Overrides Sub OnParentLastRowUpdate(ByVal MoreRecID As System.Guid)
        ' GroupGFE receives only the tag and the record ID, not the DescPayorNetBorroSeller line
        ' itself.
        ParentBO_.GroupGFE.OnGroupLastRowUpdate(GetParentLastRowTag, MoreRecID)
    End Sub
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
#End Region

#Region "900 More"

''' <summary>
''' Same GroupGFE linkage as grp800More, but bound to Group900.
''' </summary>
Public Class grp900More : Inherits BaseMore
    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    ''' <summary>
    ''' This seeds from Group900's last line, which GetParentLastRow and GetParentLastRowTag also
    ''' read.
    ''' </summary>
    Public Overrides Sub LoadParentLastRow()
        LoadParentLastRow(ParentBO_.Group900.LastLine)
    End Sub
    Protected Overrides ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
        Get
            Return ParentBO_.Group900.LastLine
        End Get
    End Property
    Friend Overrides ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
        Get
            Return ParentBO_.Group900.LastRowTag
        End Get
    End Property
    ''' <summary>
    ''' The lookup is the same as in grp800More but uses Group900's tag, so the GroupGFE row found
    ''' depends only on which tag Group900 reports.
    ''' </summary>
    Protected Overrides Function DoesGFEHasParentLastRow(ByRef GFELineID As System.Guid) As Boolean
        GFELineID = ParentBO_.GroupGFE.GetRowID(GetParentLastRowTag)
        ' Guid.Empty marks "not found", so this returns False exactly when GetRowID finds no row
        ' for the tag.
        Return (GFELineID <> Guid.Empty)
    End Function
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
    Protected Overrides Sub OnParentLastRowUpdate(ByVal MoreRecID As System.Guid)
        ' This forwards Group900's tag, so GroupGFE can tell this section's update apart from
        ' Group800's, which passes its own tag.
        ParentBO_.GroupGFE.OnGroupLastRowUpdate(GetParentLastRowTag, MoreRecID)
    End Sub
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
#End Region
