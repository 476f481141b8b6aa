''' <summary>
''' Keeps twelve expense items for a tenant or home owner, each a CommentsCurAndJointLifeStyle built
''' on the shared CaseManager, and keeps five running sums over them, one per amount column:
''' current, joint, mother, father and child. When an item raises a change event for one column, the
''' matching handler recomputes only that column's sum across all twelve items. Each total's setter
''' raises its Refresh event only if the sum actually moved. UpdateAllTotal recomputes all five sums
''' at once. Save writes a "tenantOrHomeOwner" element through the manager's TextWriter and has each
''' item write itself under a fixed tag, and the default property GetFieldData routes a field lookup
''' to one item by a short key.
''' </summary>
Public Class TenantOrHomeOwner

    ''' <summary>
    ''' Shared case context handed to every item; Save uses its TextWriter and the MarkDirty
    ''' property sets its dirty flag.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to whatever instance is assigned;
    ''' assigning a new object to one of these fields moves the subscriptions to that object.
    ''' </summary>
    Private WithEvents Telephone_ As CommentsCurAndJointLifeStyle
    Private WithEvents Mobile_ As CommentsCurAndJointLifeStyle
    Private WithEvents ServiceContracts_ As CommentsCurAndJointLifeStyle
    Private WithEvents CableTV_ As CommentsCurAndJointLifeStyle
    Private WithEvents Plumber_ As CommentsCurAndJointLifeStyle
    Private WithEvents Equipment_ As CommentsCurAndJointLifeStyle
    Private WithEvents InternetCharges_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other1_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other2_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other3_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other4_ As CommentsCurAndJointLifeStyle

    ''' <summary>
    ''' Cached sums, one per column, starting at 0; they are recomputed only when an item raises the
    ''' matching change event or UpdateAllTotal runs, so until then they can differ from the items'
    ''' amounts.
    ''' </summary>
    Private CurrentTotal_ As Long = 0
    Private JointTotal_ As Long = 0
    Private MotherAmtTotal_ As Long = 0
    Private FatherAmtTotal_ As Long = 0
    Private ChildAmtTotal_ As Long = 0

    ''' <summary>
    ''' Each fires with Nothing as sender and arguments, and only when the matching total changes
    ''' value, so listeners must read the new value from the property.
    ''' </summary>
    Friend Event RefreshCurrentTotal As EventHandler
    Friend Event RefreshJointTotal As EventHandler
    Friend Event RefreshMotherAmtTotal As EventHandler
    Friend Event RefreshFatherAmtTotal As EventHandler
    Friend Event RefreshChildAmtTotal As EventHandler

    ''' <summary>
    ''' Every item is created with the same manager, and because the fields are WithEvents each
    ''' assignment here also wires that item to the five change handlers below. All twelve must
    ''' exist before any Cal method runs, since each sum reads every item.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager
        Telephone_ = New CommentsCurAndJointLifeStyle(Manager_)
        Mobile_ = New CommentsCurAndJointLifeStyle(Manager_)
        ServiceContracts_ = New CommentsCurAndJointLifeStyle(Manager_)
        CableTV_ = New CommentsCurAndJointLifeStyle(Manager_)
        Plumber_ = New CommentsCurAndJointLifeStyle(Manager_)
        Equipment_ = New CommentsCurAndJointLifeStyle(Manager_)
        InternetCharges_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other1_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other2_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other3_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other4_ = New CommentsCurAndJointLifeStyle(Manager_)

    End Sub

    ''' <summary>
    ''' Write-only pass-through that sets the manager's dirty flag; nothing is stored on this
    ''' object.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same item instance this object listens to, so changes made through it reach the
    ''' handlers here whenever the item raises its change events.
    ''' </summary>
    Public ReadOnly Property Telephone() As CommentsCurAndJointLifeStyle
        Get
            Return Telephone_
        End Get
    End Property

    Public ReadOnly Property Mobile() As CommentsCurAndJointLifeStyle
        Get
            Return Mobile_
        End Get
    End Property

    Public ReadOnly Property ServiceContracts() As CommentsCurAndJointLifeStyle
        Get
            Return ServiceContracts_
        End Get
    End Property

    Public ReadOnly Property CableTV() As CommentsCurAndJointLifeStyle
        Get
            Return CableTV_
        End Get
    End Property

    Public ReadOnly Property Plumber() As CommentsCurAndJointLifeStyle
        Get
            Return Plumber_
        End Get
    End Property

    Public ReadOnly Property Equipment() As CommentsCurAndJointLifeStyle
        Get
            Return Equipment_
        End Get
    End Property

    Public ReadOnly Property InternetCharges() As CommentsCurAndJointLifeStyle
        Get
            Return InternetCharges_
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

    ''' <summary>
    ''' The setter skips equal values, so a recomputed sum that comes out unchanged raises no
    ''' RefreshCurrentTotal; for example, old 250 and new 250 gives no event, while new 270 gives
    ''' one. The other four total properties follow the same pattern.
    ''' </summary>
    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Long)
            If CurrentTotal_ <> Value Then
                CurrentTotal_ = Value
                RaiseEvent RefreshCurrentTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same compare-then-raise rule as CurrentTotal, applied to the joint column.
    ''' </summary>
    Public Property JointTotal() As Long
        Get
            Return JointTotal_
        End Get
        Set(ByVal Value As Long)
            If JointTotal_ <> Value Then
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
                ChildAmtTotal_ = Value
                RaiseEvent RefreshChildAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the Current amount of all twelve items and assigns through the property rather than the
    ''' field, so the change check and RefreshCurrentTotal apply. Example: the telephone current
    ''' moves from 50 to 70 while the other eleven sum to 200, so the total goes from 250 to 270 and
    ''' one event fires.
    ''' </summary>
    Private Sub CalCurrentTotal()

        CurrentTotal = Telephone_.Current.GetAmount + Mobile_.Current.GetAmount + _
        ServiceContracts_.Current.GetAmount + CableTV_.Current.GetAmount + _
        Plumber_.Current.GetAmount + Equipment_.Current.GetAmount + _
        InternetCharges_.Current.GetAmount + Other_.Current.GetAmount + _
        Other1_.Current.GetAmount + Other2_.Current.GetAmount + _
        Other3_.Current.GetAmount + Other4_.Current.GetAmount

    End Sub

    ''' <summary>
    ''' Same twelve-item sum over the Joint amounts, assigned through JointTotal so
    ''' RefreshJointTotal fires only on a real change.
    ''' </summary>
    Private Sub CalJointTotal()

        JointTotal = Telephone_.Joint.GetAmount + Mobile_.Joint.GetAmount + _
        ServiceContracts_.Joint.GetAmount + CableTV_.Joint.GetAmount + _
        Plumber_.Joint.GetAmount + Equipment_.Joint.GetAmount + _
        InternetCharges_.Joint.GetAmount + Other_.Joint.GetAmount + _
        Other1_.Joint.GetAmount + Other2_.Joint.GetAmount + _
        Other3_.Joint.GetAmount + Other4_.Joint.GetAmount

    End Sub

    ''' <summary>
    ''' Twelve-item sum of the MotherAmt amounts, routed through MotherAmtTotal for its change
    ''' check.
    ''' </summary>
    Private Sub CalMotherAmtTotal()

        MotherAmtTotal = Telephone_.MotherAmt.GetAmount + Mobile_.MotherAmt.GetAmount + _
        ServiceContracts_.MotherAmt.GetAmount + CableTV_.MotherAmt.GetAmount + _
        Plumber_.MotherAmt.GetAmount + Equipment_.MotherAmt.GetAmount + _
        InternetCharges_.MotherAmt.GetAmount + Other_.MotherAmt.GetAmount + _
        Other1_.MotherAmt.GetAmount + Other2_.MotherAmt.GetAmount + _
        Other3_.MotherAmt.GetAmount + Other4_.MotherAmt.GetAmount

    End Sub

    ''' <summary>
    ''' Twelve-item sum of the FatherAmt amounts, routed through FatherAmtTotal for its change
    ''' check.
    ''' </summary>
    Private Sub CalFatherAmtTotal()

        FatherAmtTotal = Telephone_.FatherAmt.GetAmount + Mobile_.FatherAmt.GetAmount + _
        ServiceContracts_.FatherAmt.GetAmount + CableTV_.FatherAmt.GetAmount + _
        Plumber_.FatherAmt.GetAmount + Equipment_.FatherAmt.GetAmount + _
        InternetCharges_.FatherAmt.GetAmount + Other_.FatherAmt.GetAmount + _
        Other1_.FatherAmt.GetAmount + Other2_.FatherAmt.GetAmount + _
        Other3_.FatherAmt.GetAmount + Other4_.FatherAmt.GetAmount

    End Sub

    ''' <summary>
    ''' Twelve-item sum of the ChildAmt amounts, routed through ChildAmtTotal for its change check.
    ''' </summary>
    Private Sub CalChildAmtTotal()

        ChildAmtTotal = Telephone_.ChildAmt.GetAmount + Mobile_.ChildAmt.GetAmount + _
        ServiceContracts_.ChildAmt.GetAmount + CableTV_.ChildAmt.GetAmount + _
        Plumber_.ChildAmt.GetAmount + Equipment_.ChildAmt.GetAmount + _
        InternetCharges_.ChildAmt.GetAmount + Other_.ChildAmt.GetAmount + _
        Other1_.ChildAmt.GetAmount + Other2_.ChildAmt.GetAmount + _
        Other3_.ChildAmt.GetAmount + Other4_.ChildAmt.GetAmount

    End Sub

    ''' <summary>
    ''' Recomputes all five sums in a fixed order: current, joint, mother, father, child. Each one
    ''' raises its Refresh event only if its value differs, so calling this when nothing changed
    ''' raises no events.
    ''' </summary>
    Friend Sub UpdateAllTotal()

        CalCurrentTotal()
        CalJointTotal()
        CalMotherAmtTotal()
        CalFatherAmtTotal()
        CalChildAmtTotal()

    End Sub

    ''' <summary>
    ''' Writes a single element wrapping the twelve items; the five totals are not written here.
    ''' </summary>
    Public Sub Save()

        With Manager_.TextWriter

            .WriteStartElement("tenantOrHomeOwner")

            ' Each item is called with its own tag between the start and end calls, in this fixed
            ' order. These tags are not the short keys GetFieldData matches on.
            Telephone.SaveCompElement("telephone")
            Mobile.SaveCompElement("mobile")
            ServiceContracts.SaveCompElement("serviceContracts")
            CableTV.SaveCompElement("cableTV")
            Plumber.SaveCompElement("plumber")
            Equipment.SaveCompElement("equipment")
            InternetCharges.SaveCompElement("internetCharges")
            Other.SaveCompElement("other")
            Other1.SaveCompElement("other1")
            Other2.SaveCompElement("other2")
            Other3.SaveCompElement("other3")
            Other4.SaveCompElement("other4")

            ' Closes tenantOrHomeOwner and must follow all twelve item calls; if any of them
            ' throws, this end call is never made.
            .WriteEndElement()

        End With

    End Sub

    ''' <summary>
    ''' One handler serves the CurrentChanged event of all twelve items; it ignores sender and
    ''' recomputes the whole current sum rather than applying a difference.
    ''' </summary>
    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Telephone_.CurrentChanged, _
    Mobile_.CurrentChanged, ServiceContracts_.CurrentChanged, CableTV_.CurrentChanged, Plumber_.CurrentChanged, _
    Equipment_.CurrentChanged, InternetCharges_.CurrentChanged, Other_.CurrentChanged, Other1_.CurrentChanged, _
    Other2_.CurrentChanged, Other3_.CurrentChanged, Other4_.CurrentChanged

        CalCurrentTotal()

    End Sub

    ''' <summary>
    ''' Joint counterpart of OnCurrentTotalChanged: any item's JointChanged leads to a full recount
    ''' of JointTotal.
    ''' </summary>
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Telephone_.JointChanged, _
    Mobile_.JointChanged, ServiceContracts_.JointChanged, CableTV_.JointChanged, Plumber_.JointChanged, _
    Equipment_.JointChanged, InternetCharges_.JointChanged, Other_.JointChanged, Other1_.JointChanged, _
    Other2_.JointChanged, Other3_.JointChanged, Other4_.JointChanged

        CalJointTotal()

    End Sub

    ''' <summary>
    ''' Any item's MotherAmtChanged leads to a full recount of MotherAmtTotal.
    ''' </summary>
    Private Sub OnMotherAmtTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Telephone_.MotherAmtChanged, _
    Mobile_.MotherAmtChanged, ServiceContracts_.MotherAmtChanged, CableTV_.MotherAmtChanged, Plumber_.MotherAmtChanged, _
    Equipment_.MotherAmtChanged, InternetCharges_.MotherAmtChanged, Other_.MotherAmtChanged, Other1_.MotherAmtChanged, _
    Other2_.MotherAmtChanged, Other3_.MotherAmtChanged, Other4_.MotherAmtChanged

        CalMotherAmtTotal()

    End Sub

    ''' <summary>
    ''' Any item's FatherAmtChanged leads to a full recount of FatherAmtTotal.
    ''' </summary>
    Private Sub OnFatherAmtTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Telephone_.FatherAmtChanged, _
    Mobile_.FatherAmtChanged, ServiceContracts_.FatherAmtChanged, CableTV_.FatherAmtChanged, Plumber_.FatherAmtChanged, _
    Equipment_.FatherAmtChanged, InternetCharges_.FatherAmtChanged, Other_.FatherAmtChanged, Other1_.FatherAmtChanged, _
    Other2_.FatherAmtChanged, Other3_.FatherAmtChanged, Other4_.FatherAmtChanged

        CalFatherAmtTotal()

    End Sub

    ''' <summary>
    ''' Any item's ChildAmtChanged leads to a full recount of ChildAmtTotal.
    ''' </summary>
    Private Sub OnChildAmtTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Telephone_.ChildAmtChanged, _
    Mobile_.ChildAmtChanged, ServiceContracts_.ChildAmtChanged, CableTV_.ChildAmtChanged, Plumber_.ChildAmtChanged, _
    Equipment_.ChildAmtChanged, InternetCharges_.ChildAmtChanged, Other_.ChildAmtChanged, Other1_.ChildAmtChanged, _
    Other2_.ChildAmtChanged, Other3_.ChildAmtChanged, Other4_.ChildAmtChanged

        CalChildAmtTotal()

    End Sub

    ''' <summary>
    ''' Default indexed property, so callers can write obj(a, b, c). The Select Case picks one item
    ''' by the short key in SubObjName2, such as "Tel", "Cable" or "InternetChgs". It then reads
    ''' that item's default property with SubObjName2 and FieldName.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName1 As String, _
    ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get

            ' Starting from Nothing lets the check at the end catch both a key that matches no
            ' Case and an item that returns Nothing for the field.
            GetFieldData = Nothing

            Select Case SubObjName2

                Case "Tel"
                    ' Example: ("x", "Tel", f) forwards ("Tel", f) to the Telephone item, while a
                    ' key such as "Telephone" matches no Case and ends in the exception below.
                    GetFieldData = Telephone(SubObjName2, FieldName)

                Case "Mobile"
                    GetFieldData = Mobile(SubObjName2, FieldName)

                Case "Svc"
                    GetFieldData = ServiceContracts(SubObjName2, FieldName)

                Case "Cable"
                    GetFieldData = CableTV(SubObjName2, FieldName)

                Case "Plumber"
                    GetFieldData = Plumber(SubObjName2, FieldName)

                Case "Equipment"
                    GetFieldData = Equipment(SubObjName2, FieldName)

                Case "InternetChgs"
                    GetFieldData = InternetCharges(SubObjName2, FieldName)

                Case "Other"
                    GetFieldData = Other(SubObjName2, FieldName)

                Case "Other1"
                    GetFieldData = Other1(SubObjName2, FieldName)

                Case "Other2"
                    GetFieldData = Other2(SubObjName2, FieldName)

                Case "Other3"
                    GetFieldData = Other3(SubObjName2, FieldName)

                Case "Other4"
                    GetFieldData = Other4(SubObjName2, FieldName)

            End Select

            If GetFieldData Is Nothing Then

                ' The message names only FieldName, even when it was the key in SubObjName2 that
                ' matched no Case.
                Throw New Exception(FieldName & " Not a valid field tag.")

            End If

        End Get
    End Property

End Class
