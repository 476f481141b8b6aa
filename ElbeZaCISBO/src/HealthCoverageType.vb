''' <summary>
''' Coverage checkboxes for one health policy. It keeps no changed flag of its own: every real
''' change raises DataChanged for the owner to record. Only this assembly can create it or handle
''' the event.
''' </summary>
Public Class HealthCoverageType
    ''' <summary>
    ''' Backing fields for the public properties. In this class each one is assigned only in its own
    ''' setter, which is what makes DataChanged fire for every real change.
    ''' </summary>
    Private SingleCoverage_ As Boolean = False
    Private ParentChild_ As Boolean = False
    Private Family_ As Boolean = False
    Private Optical_ As Boolean = False
    Private Hospital_ As Boolean = False
    Private MajorMedical_ As Boolean = False
    Private Dental_ As Boolean = False
    Private Drug_ As Boolean = False
    Private Diagnostic_ As Boolean = False
    ''' <summary>
    ''' The only flag that starts True.
    ''' </summary>
    Private ThruEmployment_ As Boolean = True
    Private ThruPersonal_ As Boolean = False
    Private ThruPersonalDesc_ As String = ""

    ''' <summary>
    ''' The event carries no arguments, so a handler learns that something changed but not which
    ''' property or what the old value was. It fires once per effective change, not once per
    ''' assignment.
    ''' </summary>
    Friend Event DataChanged()

    Friend Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The assigned value is ignored. Any assignment, even False, raises DataChanged.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' With no handler attached, RaiseEvent does nothing, so an instance can be filled
            ' before its owner subscribes without error.
            RaiseEvent DataChanged()
        End Set
    End Property
    Public Property SingleCoverage() As Boolean
        Get
            Return SingleCoverage_
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning the current value exits here without raising the event. For example,
            ' setting SingleCoverage to True twice raises DataChanged once.
            If SingleCoverage_ = Value Then Exit Property
            ' In every setter the event is raised before the field is updated. A handler that
            ' reads the property during the event still sees the old value.
            MarkDirty = True
            SingleCoverage_ = Value
        End Set
    End Property
    Public Property ParentChild() As Boolean
        Get
            Return ParentChild_
        End Get
        Set(ByVal Value As Boolean)
            If ParentChild_ = Value Then Exit Property
            MarkDirty = True
            ParentChild_ = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here couples SingleCoverage, ParentChild and Family, so all three may be True at
    ''' once.
    ''' </summary>
    Public Property Family() As Boolean
        Get
            Return Family_
        End Get
        Set(ByVal Value As Boolean)
            If Family_ = Value Then Exit Property
            MarkDirty = True
            Family_ = Value
        End Set
    End Property
    Public Property Optical() As Boolean
        Get
            Return Optical_
        End Get
        Set(ByVal Value As Boolean)
            If Optical_ = Value Then Exit Property
            MarkDirty = True
            Optical_ = Value
        End Set
    End Property
    Public Property Hospital() As Boolean
        Get
            Return Hospital_
        End Get
        Set(ByVal Value As Boolean)
            If Hospital_ = Value Then Exit Property
            MarkDirty = True
            Hospital_ = Value
        End Set
    End Property
    Public Property MajorMedical() As Boolean
        Get
            Return MajorMedical_
        End Get
        Set(ByVal Value As Boolean)
            If MajorMedical_ = Value Then Exit Property
            MarkDirty = True
            MajorMedical_ = Value
        End Set
    End Property
    Public Property Dental() As Boolean
        Get
            Return Dental_
        End Get
        Set(ByVal Value As Boolean)
            If Dental_ = Value Then Exit Property
            MarkDirty = True
            Dental_ = Value
        End Set
    End Property
    Public Property Drug() As Boolean
        Get
            Return Drug_
        End Get
        Set(ByVal Value As Boolean)
            If Drug_ = Value Then Exit Property
            MarkDirty = True
            Drug_ = Value
        End Set
    End Property
    Public Property Diagnostic() As Boolean
        Get
            Return Diagnostic_
        End Get
        Set(ByVal Value As Boolean)
            If Diagnostic_ = Value Then Exit Property
            MarkDirty = True
            Diagnostic_ = Value
        End Set
    End Property
    Public Property ThruEmployment() As Boolean
        Get
            Return ThruEmployment_
        End Get
        Set(ByVal Value As Boolean)
            ' This field starts True, so assigning True to a fresh instance raises nothing, while
            ' assigning False raises DataChanged.
            If ThruEmployment_ = Value Then Exit Property
            MarkDirty = True
            ThruEmployment_ = Value
        End Set
    End Property
    Public Property ThruPersonal() As Boolean
        Get
            Return ThruPersonal_
        End Get
        Set(ByVal Value As Boolean)
            ' Setting ThruPersonal does not clear ThruEmployment or ThruPersonalDesc. Each flag
            ' and the description change independently.
            If ThruPersonal_ = Value Then Exit Property
            MarkDirty = True
            ThruPersonal_ = Value
        End Set
    End Property
    Public Property ThruPersonalDesc() As String
        Get
            Return ThruPersonalDesc_
        End Get
        Set(ByVal Value As String)
            ' VB string equality treats Nothing as equal to an empty string. Assigning Nothing
            ' while the field is empty therefore raises no event and keeps the empty string.
            If ThruPersonalDesc_ = Value Then Exit Property
            MarkDirty = True
            ThruPersonalDesc_ = Value
        End Set
    End Property
End Class
