''' <summary>
''' Keeps eleven transportation expense items, each a CommentsCurAndJointLifeStyle sharing one
''' CaseManager, and five running totals: current, joint, mother, father and child. Each item's
''' change event triggers a recompute of the matching total, summed across all eleven items. A
''' total's setter marks the manager dirty and raises its Refresh event only when the sum actually
''' changes, so outside listeners see each real change once. Save writes the vehicle count and every
''' item under one "transportation" element through the manager's TextWriter. The default indexer
''' routes string-named field lookups to this object or to one of its items.
''' </summary>
Public Class Transportation

    ''' <summary>
    ''' Shared with every item. This class uses it for the dirty flag (through MarkDirty) and for
    ''' the XML writer in Save.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses at the bottom subscribe to these items.
    ''' Assigning a new instance to one of these fields moves the handlers to the new object
    ''' automatically.
    ''' </summary>
    Private WithEvents AutoPayment_ As CommentsCurAndJointLifeStyle
    Private WithEvents AutoIns_ As CommentsCurAndJointLifeStyle
    Private WithEvents Registration_ As CommentsCurAndJointLifeStyle
    Private WithEvents Maintenance_ As CommentsCurAndJointLifeStyle
    Private WithEvents Fuel_ As CommentsCurAndJointLifeStyle
    Private WithEvents CommutingExpenses_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other1_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other2_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other3_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other4_ As CommentsCurAndJointLifeStyle

    ''' <summary>
    ''' Starts at 0. It is not tied to the totals; it is only saved as an attribute and served
    ''' through the indexer.
    ''' </summary>
    Private NumVehicles_ As Integer

    ''' <summary>
    ''' These are cached sums, not live ones. They stay in step only because the Cal* methods run on
    ''' every item change event, or when UpdateAllTotal is called.
    ''' </summary>
    Private CurrentTotal_ As Long = 0
    Private JointTotal_ As Long = 0
    Private MotherAmtTotal_ As Long = 0
    Private FatherAmtTotal_ As Long = 0
    Private ChildAmtTotal_ As Long = 0

    ''' <summary>
    ''' These events are raised with Nothing for both sender and args, so handlers must read the
    ''' matching Total property rather than the event arguments.
    ''' </summary>
    Friend Event RefreshCurrentTotal As EventHandler
    Friend Event RefreshJointTotal As EventHandler
    Friend Event RefreshMotherAmtTotal As EventHandler
    Friend Event RefreshFatherAmtTotal As EventHandler
    Friend Event RefreshChildAmtTotal As EventHandler


    ''' <summary>
    ''' Every item is given the same manager. Assigning to the WithEvents fields here is what
    ''' attaches the Handles subscriptions. The totals are not computed here and stay 0 until an
    ''' item raises a change event or UpdateAllTotal runs.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        AutoPayment_ = New CommentsCurAndJointLifeStyle(Manager_)
        AutoIns_ = New CommentsCurAndJointLifeStyle(Manager_)
        Registration_ = New CommentsCurAndJointLifeStyle(Manager_)
        Maintenance_ = New CommentsCurAndJointLifeStyle(Manager_)
        Fuel_ = New CommentsCurAndJointLifeStyle(Manager_)
        CommutingExpenses_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other1_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other2_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other3_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other4_ = New CommentsCurAndJointLifeStyle(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only pass-through to the manager's flag. It exists so setters can write MarkDirty =
    ''' True without going through Manager_ each time.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property NumVehicles() As Integer
        Get
            Return NumVehicles_
        End Get
        Set(ByVal Value As Integer)
            ' The equality guard keeps a repeated assignment of the same count from marking the
            ' case dirty.
            If NumVehicles_ <> Value Then
                MarkDirty = True
                NumVehicles_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property AutoPayment() As CommentsCurAndJointLifeStyle
        Get
            Return AutoPayment_
        End Get
    End Property

    Public ReadOnly Property AutoIns() As CommentsCurAndJointLifeStyle
        Get
            Return AutoIns_
        End Get
    End Property

    Public ReadOnly Property Registration() As CommentsCurAndJointLifeStyle
        Get
            Return Registration_
        End Get
    End Property

    Public ReadOnly Property Maintenance() As CommentsCurAndJointLifeStyle
        Get
            Return Maintenance_
        End Get
    End Property

    Public ReadOnly Property Fuel() As CommentsCurAndJointLifeStyle
        Get
            Return Fuel_
        End Get
    End Property

    Public ReadOnly Property CommutingExpenses() As CommentsCurAndJointLifeStyle
        Get
            Return CommutingExpenses_
        End Get
    End Property

    Public ReadOnly Property Other() As CommentsCurAndJointLifeStyle
        Get
            Return Other_
        End Get
    End Property

    Public ReadOnly Property Other1() As CommentsCurAndJointLifeStyle
        Get
            Return Other1_
        End Get
    End Property

    Public ReadOnly Property Other2() As CommentsCurAndJointLifeStyle
        Get
            Return Other2_
        End Get
    End Property

    Public ReadOnly Property Other3() As CommentsCurAndJointLifeStyle
        Get
            Return Other3_
        End Get
    End Property

    Public ReadOnly Property Other4() As CommentsCurAndJointLifeStyle
        Get
            Return Other4_
        End Get
    End Property

    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Long)
            ' Only a real change marks dirty, stores the value and raises the event, in that
            ' order. Because the field is updated before RaiseEvent, a handler that reads
            ' CurrentTotal sees the new value. The other four total setters follow the same
            ' pattern.
            If CurrentTotal_ <> Value Then
                MarkDirty = True
                CurrentTotal_ = Value
                RaiseEvent RefreshCurrentTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property JointTotal() As Long
        Get
            Return JointTotal_
        End Get
        Set(ByVal Value As Long)
            If JointTotal_ <> Value Then
                MarkDirty = True
                JointTotal_ = Value
                RaiseEvent RefreshJointTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property MotherAmtTotal() As Long
        Get
            Return MotherAmtTotal_
        End Get
        Set(ByVal Value As Long)
            If MotherAmtTotal_ <> Value Then
                MarkDirty = True
                MotherAmtTotal_ = Value
                RaiseEvent RefreshMotherAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property FatherAmtTotal() As Long
        Get
            Return FatherAmtTotal_
        End Get
        Set(ByVal Value As Long)
            If FatherAmtTotal_ <> Value Then
                MarkDirty = True
                FatherAmtTotal_ = Value
                RaiseEvent RefreshFatherAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property ChildAmtTotal() As Long
        Get
            Return ChildAmtTotal_
        End Get
        Set(ByVal Value As Long)
            If ChildAmtTotal_ <> Value Then
                MarkDirty = True
                ChildAmtTotal_ = Value
                RaiseEvent RefreshChildAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Private Sub CalCurrentTotal()
        ' Recomputes the full sum from all eleven items rather than adjusting by a delta, so the
        ' result never depends on the order in which items changed. Example: AutoPayment current
        ' 300, Fuel current 120 and all others 0 gives 420. If the total was already 420, the
        ' setter does nothing and no event fires.
        CurrentTotal = AutoPayment_.Current.GetAmount + AutoIns_.Current.GetAmount + Registration_.Current.GetAmount + Maintenance_.Current.GetAmount + Fuel_.Current.GetAmount + CommutingExpenses_.Current.GetAmount + Other_.Current.GetAmount + Other1_.Current.GetAmount + Other2_.Current.GetAmount + Other3_.Current.GetAmount + Other4_.Current.GetAmount
    End Sub

    Private Sub CalJointTotal()
        ' Same full re-sum as CalCurrentTotal, over each item's Joint value.
        JointTotal = AutoPayment_.Joint.GetAmount + AutoIns_.Joint.GetAmount + Registration_.Joint.GetAmount + Maintenance_.Joint.GetAmount + Fuel_.Joint.GetAmount + CommutingExpenses_.Joint.GetAmount + Other_.Joint.GetAmount + Other1_.Joint.GetAmount + Other2_.Joint.GetAmount + Other3_.Joint.GetAmount + Other4_.Joint.GetAmount
    End Sub

    Private Sub CalMotherAmtTotal()
        ' Same full re-sum over each item's MotherAmt value.
        MotherAmtTotal = AutoPayment_.MotherAmt.GetAmount + AutoIns_.MotherAmt.GetAmount + Registration_.MotherAmt.GetAmount + Maintenance_.MotherAmt.GetAmount + Fuel_.MotherAmt.GetAmount + CommutingExpenses_.MotherAmt.GetAmount + Other_.MotherAmt.GetAmount + Other1_.MotherAmt.GetAmount + Other2_.MotherAmt.GetAmount + Other3_.MotherAmt.GetAmount + Other4_.MotherAmt.GetAmount
    End Sub

    Private Sub CalFatherAmtTotal()
        ' Same full re-sum over each item's FatherAmt value.
        FatherAmtTotal = AutoPayment_.FatherAmt.GetAmount + AutoIns_.FatherAmt.GetAmount + Registration_.FatherAmt.GetAmount + Maintenance_.FatherAmt.GetAmount + Fuel_.FatherAmt.GetAmount + CommutingExpenses_.FatherAmt.GetAmount + Other_.FatherAmt.GetAmount + Other1_.FatherAmt.GetAmount + Other2_.FatherAmt.GetAmount + Other3_.FatherAmt.GetAmount + Other4_.FatherAmt.GetAmount
    End Sub

    Private Sub CalChildAmtTotal()
        ' Same full re-sum over each item's ChildAmt value.
        ChildAmtTotal = AutoPayment_.ChildAmt.GetAmount + AutoIns_.ChildAmt.GetAmount + Registration_.ChildAmt.GetAmount + Maintenance_.ChildAmt.GetAmount + Fuel_.ChildAmt.GetAmount + CommutingExpenses_.ChildAmt.GetAmount + Other_.ChildAmt.GetAmount + Other1_.ChildAmt.GetAmount + Other2_.ChildAmt.GetAmount + Other3_.ChildAmt.GetAmount + Other4_.ChildAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Recomputes all five totals. Each one raises its Refresh event only if its sum differs from
    ''' the cached value, so calling this when nothing changed is silent and does not mark the case
    ''' dirty.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        CalCurrentTotal()
        CalJointTotal()
        CalMotherAmtTotal()
        CalFatherAmtTotal()
        CalChildAmtTotal()
    End Sub

    ''' <summary>
    ''' Expects Manager_.TextWriter to be positioned where a child element may start. The element is
    ''' opened and closed here, so the XML stays balanced as long as each SaveCompElement call
    ''' closes its own content. The five totals are not written.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("transportation")
            ' The vehicle count is stored as an attribute, so it has to be written before any
            ' child element is started.
            .WriteAttributeString("vehicleCount", CStr(NumVehicles))
            ' Each item is handed the tag name to save under. The child order is fixed by the
            ' order of these calls.
            AutoPayment.SaveCompElement("autoPayment")
            AutoIns.SaveCompElement("autoInsurance")
            Registration.SaveCompElement("registration")
            Maintenance.SaveCompElement("maintenance")
            Fuel.SaveCompElement("fuel")
            CommutingExpenses.SaveCompElement("commutingExpenses")
            Other.SaveCompElement("other")
            Other1.SaveCompElement("other1")
            Other2.SaveCompElement("other2")
            Other3.SaveCompElement("other3")
            Other4.SaveCompElement("other4")
            ' Closes "transportation". It has to come after all eleven items so that they nest
            ' inside it.
            .WriteEndElement() ' transportation
        End With
    End Sub

    ''' <summary>
    ''' One handler covers the CurrentChanged event of all eleven items. It ignores sender because
    ''' the full re-sum does not need to know which item changed.
    ''' </summary>
    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoPayment_.CurrentChanged, AutoIns_.CurrentChanged, Registration_.CurrentChanged, Maintenance_.CurrentChanged, Fuel_.CurrentChanged, CommutingExpenses_.CurrentChanged, Other_.CurrentChanged, Other1_.CurrentChanged, Other2_.CurrentChanged, Other3_.CurrentChanged, Other4_.CurrentChanged
        CalCurrentTotal()
    End Sub

    ''' <summary>
    ''' Same single-handler pattern for every item's JointChanged event.
    ''' </summary>
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoPayment_.JointChanged, AutoIns_.JointChanged, Registration_.JointChanged, Maintenance_.JointChanged, Fuel_.JointChanged, CommutingExpenses_.JointChanged, Other_.JointChanged, Other1_.JointChanged, Other2_.JointChanged, Other3_.JointChanged, Other4_.JointChanged
        CalJointTotal()
    End Sub

    ''' <summary>
    ''' Same single-handler pattern for every item's MotherAmtChanged event.
    ''' </summary>
    Private Sub OnMotherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoPayment_.MotherAmtChanged, AutoIns_.MotherAmtChanged, Registration_.MotherAmtChanged, Maintenance_.MotherAmtChanged, Fuel_.MotherAmtChanged, CommutingExpenses_.MotherAmtChanged, Other_.MotherAmtChanged, Other1_.MotherAmtChanged, Other2_.MotherAmtChanged, Other3_.MotherAmtChanged, Other4_.MotherAmtChanged
        CalMotherAmtTotal()
    End Sub

    ''' <summary>
    ''' Same single-handler pattern for every item's FatherAmtChanged event.
    ''' </summary>
    Private Sub OnFatherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoPayment_.FatherAmtChanged, AutoIns_.FatherAmtChanged, Registration_.FatherAmtChanged, Maintenance_.FatherAmtChanged, Fuel_.FatherAmtChanged, CommutingExpenses_.FatherAmtChanged, Other_.FatherAmtChanged, Other1_.FatherAmtChanged, Other2_.FatherAmtChanged, Other3_.FatherAmtChanged, Other4_.FatherAmtChanged
        CalFatherAmtTotal()
    End Sub

    ''' <summary>
    ''' Same single-handler pattern for every item's ChildAmtChanged event.
    ''' </summary>
    Private Sub OnChildAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoPayment_.ChildAmtChanged, AutoIns_.ChildAmtChanged, Registration_.ChildAmtChanged, Maintenance_.ChildAmtChanged, Fuel_.ChildAmtChanged, CommutingExpenses_.ChildAmtChanged, Other_.ChildAmtChanged, Other1_.ChildAmtChanged, Other2_.ChildAmtChanged, Other3_.ChildAmtChanged, Other4_.ChildAmtChanged
        CalChildAmtTotal()
    End Sub

#Region "Generic field accessor"

    ''' <summary>
    ''' SubObjName2 selects the target. An empty string means a field of this class; a known item
    ''' tag forwards SubObjName2 and FieldName to that item's own indexer. The tags "Reg", "Maint"
    ''' and "CommutingExp" differ from the property names, so callers must use the tags shown in the
    ''' cases.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, _
    ByVal FieldName As String) As String
        Get
            Dim res As String = Nothing
            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        ' At this level the only recognized field is "NumOfVehicles". Example:
                        ' with NumVehicles = 2, ("x", "", "NumOfVehicles") returns "2".
                        Case "NumOfVehicles" : res = CStr(NumVehicles)
                    End Select

                Case "AutoPayment"
                    res = AutoPayment(SubObjName2, FieldName)

                Case "AutoIns"
                    res = AutoIns(SubObjName2, FieldName)

                Case "Reg"
                    res = Registration(SubObjName2, FieldName)

                Case "Maint"
                    res = Maintenance(SubObjName2, FieldName)

                Case "Fuel"
                    res = Fuel(SubObjName2, FieldName)

                Case "CommutingExp"
                    res = CommutingExpenses(SubObjName2, FieldName)

                Case "Other"
                    res = Other(SubObjName2, FieldName)

                Case "Other1"
                    res = Other1(SubObjName2, FieldName)

                Case "Other2"
                    res = Other2(SubObjName2, FieldName)

                Case "Other3"
                    res = Other3(SubObjName2, FieldName)

                Case "Other4"
                    res = Other4(SubObjName2, FieldName)

            End Select

            ' res stays Nothing when SubObjName2 matches no case, when an empty SubObjName2 comes
            ' with a FieldName other than "NumOfVehicles", or when the item's indexer returns
            ' Nothing. All three cases raise the same general Exception; for example, FieldName
            ' "Foo" gives "Foo Not a valid field tag."
            If res Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return res
        End Get
    End Property
#End Region

End Class
