''' <summary>
''' Holds nineteen CommentsCurAndJointLifeStyle entries, all built with the one CaseManager given to
''' the constructor. It keeps five Int64 totals, one per amount column (Current, Joint, MotherAmt,
''' FatherAmt, ChildAmt). When an entry raises a change event for a column, the matching handler
''' re-adds that column over all nineteen entries and assigns the result through the total's
''' property. That property marks the manager dirty and raises a Refresh event. Save writes every
''' entry inside one XML element through the manager's TextWriter, and the default indexer sends a
''' field lookup to one entry chosen by a short tag.
''' </summary>
Public Class HomeOwner

    ''' <summary>
    ''' Shared case manager: it supplies the dirty flag and the XML writer used by Save, and the
    ''' same instance is handed to every entry, so the whole group reports to one owner.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Each entry is created and stored in its WithEvents field here, which is what connects the
    ''' Handles clauses below to it. The total handlers react only to entries that have been
    ''' assigned, so a new entry must be created here and also added to every Handles list, every
    ''' Cal sum, Save and GetFieldData.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Mortgage_ = New CommentsCurAndJointLifeStyle(Manager_)
        RealEstateTaxes_ = New CommentsCurAndJointLifeStyle(Manager_)
        HomeOwnerIns_ = New CommentsCurAndJointLifeStyle(Manager_)
        OtherMortLoan1_ = New CommentsCurAndJointLifeStyle(Manager_)
        OtherMortLoan2_ = New CommentsCurAndJointLifeStyle(Manager_)
        OtherMortLoan3_ = New CommentsCurAndJointLifeStyle(Manager_)
        Heat_ = New CommentsCurAndJointLifeStyle(Manager_)
        Gas_ = New CommentsCurAndJointLifeStyle(Manager_)
        Water_ = New CommentsCurAndJointLifeStyle(Manager_)
        GarbageRemoval_ = New CommentsCurAndJointLifeStyle(Manager_)
        SnowRemoval_ = New CommentsCurAndJointLifeStyle(Manager_)
        LawnCare_ = New CommentsCurAndJointLifeStyle(Manager_)
        Maintenance_ = New CommentsCurAndJointLifeStyle(Manager_)
        Repairs_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other1_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other2_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other3_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other4_ = New CommentsCurAndJointLifeStyle(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only relay to the manager's dirty flag; the total setters use it so that any change to
    ''' a total marks the whole case as unsaved.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#Region "Sub-Object Structure"
    ''' <summary>
    ''' Each entry pairs a WithEvents field with a read-only property. Callers can read and edit the
    ''' entry's amounts but cannot replace it, so the event wiring set up in the constructor stays
    ''' attached to the same object.
    ''' </summary>
    Dim WithEvents Mortgage_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Mortgage() As CommentsCurAndJointLifeStyle
        Get
            Return Mortgage_
        End Get
    End Property

    Dim WithEvents RealEstateTaxes_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property RealEstateTaxes() As CommentsCurAndJointLifeStyle
        Get
            Return RealEstateTaxes_
        End Get
    End Property

    Dim WithEvents HomeOwnerIns_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property HomeOwnerIns() As CommentsCurAndJointLifeStyle
        Get
            Return HomeOwnerIns_
        End Get
    End Property

    Dim WithEvents OtherMortLoan1_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property OtherMortLoan1() As CommentsCurAndJointLifeStyle
        Get
            Return OtherMortLoan1_
        End Get
    End Property

    Dim WithEvents OtherMortLoan2_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property OtherMortLoan2() As CommentsCurAndJointLifeStyle
        Get
            Return OtherMortLoan2_
        End Get
    End Property

    Dim WithEvents OtherMortLoan3_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property OtherMortLoan3() As CommentsCurAndJointLifeStyle
        Get
            Return OtherMortLoan3_
        End Get
    End Property

    Dim WithEvents Heat_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Heat() As CommentsCurAndJointLifeStyle
        Get
            Return Heat_
        End Get
    End Property

    Dim WithEvents Gas_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Gas() As CommentsCurAndJointLifeStyle
        Get
            Return Gas_
        End Get
    End Property

    Dim WithEvents Water_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Water() As CommentsCurAndJointLifeStyle
        Get
            Return Water_
        End Get
    End Property

    Dim WithEvents GarbageRemoval_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property GarbageRemoval() As CommentsCurAndJointLifeStyle
        Get
            Return GarbageRemoval_
        End Get
    End Property

    Dim WithEvents SnowRemoval_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property SnowRemoval() As CommentsCurAndJointLifeStyle
        Get
            Return SnowRemoval_
        End Get
    End Property

    Dim WithEvents LawnCare_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property LawnCare() As CommentsCurAndJointLifeStyle
        Get
            Return LawnCare_
        End Get
    End Property

    Dim WithEvents Maintenance_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Maintenance() As CommentsCurAndJointLifeStyle
        Get
            Return Maintenance_
        End Get
    End Property

    Dim WithEvents Repairs_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Repairs() As CommentsCurAndJointLifeStyle
        Get
            Return Repairs_
        End Get
    End Property

    ''' <summary>
    ''' Other_ through Other4_ are five extra entries handled exactly like the named ones: each is
    ''' summed into all five totals, saved under its own tag and reachable through GetFieldData.
    ''' </summary>
    Dim WithEvents Other_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Other() As CommentsCurAndJointLifeStyle
        Get
            Return Other_
        End Get
    End Property

    Dim WithEvents Other1_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Other1() As CommentsCurAndJointLifeStyle
        Get
            Return Other1_
        End Get
    End Property

    Dim WithEvents Other2_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Other2() As CommentsCurAndJointLifeStyle
        Get
            Return Other2_
        End Get
    End Property

    Dim WithEvents Other3_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Other3() As CommentsCurAndJointLifeStyle
        Get
            Return Other3_
        End Get
    End Property

    Dim WithEvents Other4_ As CommentsCurAndJointLifeStyle
    Public ReadOnly Property Other4() As CommentsCurAndJointLifeStyle
        Get
            Return Other4_
        End Get
    End Property
#End Region

#Region "1st Total Income"
    ''' <summary>
    ''' Cached sum of every entry's Current amount. It starts at 0 and is only replaced by
    ''' CalCurrentTotal, or by a caller using the public setter.
    ''' </summary>
    Dim CurrentTotal_ As Int64 = 0
    ''' <summary>
    ''' Raised with Nothing as both sender and args, so listeners must re-read CurrentTotal instead
    ''' of relying on the event arguments.
    ''' </summary>
    Friend Event RefreshCurrentTotal As EventHandler
    Public Property CurrentTotal() As Int64
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Int64)
            ' The comparison suppresses both the dirty mark and the refresh event when a
            ' recomputation yields the same sum. For example, moving 100 from Heat to Gas leaves
            ' the total unchanged, so nothing fires.
            If CurrentTotal_ <> Value Then
                MarkDirty = True
                CurrentTotal_ = Value
                RaiseEvent RefreshCurrentTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the total from scratch rather than adjusting it by the difference, so the result
    ''' never drifts from the entries. With Mortgage 1200, Heat 150 and all other Current amounts 0,
    ''' CurrentTotal becomes 1350.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = Mortgage_.Current.GetAmount + _
                        RealEstateTaxes_.Current.GetAmount + _
                        HomeOwnerIns_.Current.GetAmount + _
                        OtherMortLoan1_.Current.GetAmount + _
                        OtherMortLoan2_.Current.GetAmount + _
                        OtherMortLoan3_.Current.GetAmount + _
                        Heat_.Current.GetAmount + _
                        Gas_.Current.GetAmount + _
                        Water_.Current.GetAmount + _
                        GarbageRemoval_.Current.GetAmount + _
                        SnowRemoval_.Current.GetAmount + _
                        LawnCare_.Current.GetAmount + _
                        Maintenance_.Current.GetAmount + _
                        Repairs_.Current.GetAmount + _
                        Other_.Current.GetAmount + _
                        Other1_.Current.GetAmount + _
                        Other2_.Current.GetAmount + _
                        Other3_.Current.GetAmount + _
                        Other4_.Current.GetAmount
    End Sub

#End Region

#Region "2nd Total Income"
    ''' <summary>
    ''' Cached sum of every entry's Joint amount, kept in step by CalJointTotal; it starts at 0.
    ''' </summary>
    Dim JointTotal_ As Int64 = 0
    Friend Event RefreshJointTotal As EventHandler
    Public Property JointTotal() As Int64
        Get
            Return JointTotal_
        End Get
        Set(ByVal Value As Int64)
            ' Same rule as CurrentTotal: an unchanged sum neither marks the case dirty nor raises
            ' RefreshJointTotal.
            If JointTotal_ <> Value Then
                MarkDirty = True
                JointTotal_ = Value
                RaiseEvent RefreshJointTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the Joint amount of all nineteen entries and assigns the sum through JointTotal, so the
    ''' change check and the event come from the setter.
    ''' </summary>
    Private Sub CalJointTotal()
        JointTotal = Mortgage_.Joint.GetAmount + _
                        RealEstateTaxes_.Joint.GetAmount + _
                        HomeOwnerIns_.Joint.GetAmount + _
                        OtherMortLoan1_.Joint.GetAmount + _
                        OtherMortLoan2_.Joint.GetAmount + _
                        OtherMortLoan3_.Joint.GetAmount + _
                        Heat_.Joint.GetAmount + _
                        Gas_.Joint.GetAmount + _
                        Water_.Joint.GetAmount + _
                        GarbageRemoval_.Joint.GetAmount + _
                        SnowRemoval_.Joint.GetAmount + _
                        LawnCare_.Joint.GetAmount + _
                        Maintenance_.Joint.GetAmount + _
                        Repairs_.Joint.GetAmount + _
                        Other_.Joint.GetAmount + _
                        Other1_.Joint.GetAmount + _
                        Other2_.Joint.GetAmount + _
                        Other3_.Joint.GetAmount + _
                        Other4_.Joint.GetAmount
    End Sub

#End Region

#Region "3rd Total Income"
    ''' <summary>
    ''' Cached sum of every entry's MotherAmt amount, kept in step by CalMotherAmtTotal.
    ''' </summary>
    Dim MotherAmtTotal_ As Int64 = 0
    Friend Event RefreshMotherAmtTotal As EventHandler
    Public Property MotherAmtTotal() As Int64
        Get
            Return MotherAmtTotal_
        End Get
        Set(ByVal Value As Int64)
            ' The dirty mark still depends on a real change, but the event below is outside this
            ' If.
            If MotherAmtTotal_ <> Value Then
                MarkDirty = True
                MotherAmtTotal_ = Value
            End If
            ' Unlike the other four totals, this event is raised on every assignment, including
            ' one that leaves the value the same. Listeners therefore refresh after each
            ' CalMotherAmtTotal call, including each one made by UpdateAllTotal.
            RaiseEvent RefreshMotherAmtTotal(Nothing, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Adds the MotherAmt amount of all nineteen entries. Any MotherAmtChanged from any entry leads
    ''' here, whichever entry sent it.
    ''' </summary>
    Private Sub CalMotherAmtTotal()
        MotherAmtTotal = Mortgage_.MotherAmt.GetAmount + _
                        RealEstateTaxes_.MotherAmt.GetAmount + _
                        HomeOwnerIns_.MotherAmt.GetAmount + _
                        OtherMortLoan1_.MotherAmt.GetAmount + _
                        OtherMortLoan2_.MotherAmt.GetAmount + _
                        OtherMortLoan3_.MotherAmt.GetAmount + _
                        Heat_.MotherAmt.GetAmount + _
                        Gas_.MotherAmt.GetAmount + _
                        Water_.MotherAmt.GetAmount + _
                        GarbageRemoval_.MotherAmt.GetAmount + _
                        SnowRemoval_.MotherAmt.GetAmount + _
                        LawnCare_.MotherAmt.GetAmount + _
                        Maintenance_.MotherAmt.GetAmount + _
                        Repairs_.MotherAmt.GetAmount + _
                        Other_.MotherAmt.GetAmount + _
                        Other1_.MotherAmt.GetAmount + _
                        Other2_.MotherAmt.GetAmount + _
                        Other3_.MotherAmt.GetAmount + _
                        Other4_.MotherAmt.GetAmount
    End Sub

#End Region

#Region "4th Total Income"
    ''' <summary>
    ''' Cached sum of every entry's FatherAmt amount, kept in step by CalFatherAmtTotal.
    ''' </summary>
    Dim FatherAmtTotal_ As Int64 = 0
    Friend Event RefreshFatherAmtTotal As EventHandler
    Public Property FatherAmtTotal() As Int64
        Get
            Return FatherAmtTotal_
        End Get
        Set(ByVal Value As Int64)
            ' Only a different sum marks the case dirty and raises RefreshFatherAmtTotal.
            If FatherAmtTotal_ <> Value Then
                MarkDirty = True
                FatherAmtTotal_ = Value
                RaiseEvent RefreshFatherAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the FatherAmt amount of all nineteen entries and routes the result through the
    ''' FatherAmtTotal setter.
    ''' </summary>
    Private Sub CalFatherAmtTotal()
        FatherAmtTotal = Mortgage_.FatherAmt.GetAmount + _
                        RealEstateTaxes_.FatherAmt.GetAmount + _
                        HomeOwnerIns_.FatherAmt.GetAmount + _
                        OtherMortLoan1_.FatherAmt.GetAmount + _
                        OtherMortLoan2_.FatherAmt.GetAmount + _
                        OtherMortLoan3_.FatherAmt.GetAmount + _
                        Heat_.FatherAmt.GetAmount + _
                        Gas_.FatherAmt.GetAmount + _
                        Water_.FatherAmt.GetAmount + _
                        GarbageRemoval_.FatherAmt.GetAmount + _
                        SnowRemoval_.FatherAmt.GetAmount + _
                        LawnCare_.FatherAmt.GetAmount + _
                        Maintenance_.FatherAmt.GetAmount + _
                        Repairs_.FatherAmt.GetAmount + _
                        Other_.FatherAmt.GetAmount + _
                        Other1_.FatherAmt.GetAmount + _
                        Other2_.FatherAmt.GetAmount + _
                        Other3_.FatherAmt.GetAmount + _
                        Other4_.FatherAmt.GetAmount
    End Sub

#End Region

#Region "5th Total Income"
    ''' <summary>
    ''' Cached sum of every entry's ChildAmt amount, kept in step by CalChildAmtTotal.
    ''' </summary>
    Dim ChildAmtTotal_ As Int64 = 0
    Friend Event RefreshChildAmtTotal As EventHandler
    Public Property ChildAmtTotal() As Int64
        Get
            Return ChildAmtTotal_
        End Get
        Set(ByVal Value As Int64)
            ' Only a different sum marks the case dirty and raises RefreshChildAmtTotal.
            If ChildAmtTotal_ <> Value Then
                MarkDirty = True
                ChildAmtTotal_ = Value
                RaiseEvent RefreshChildAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the ChildAmt amount of all nineteen entries and routes the result through the
    ''' ChildAmtTotal setter.
    ''' </summary>
    Private Sub CalChildAmtTotal()
        ChildAmtTotal = Mortgage_.ChildAmt.GetAmount + _
                        RealEstateTaxes_.ChildAmt.GetAmount + _
                        HomeOwnerIns_.ChildAmt.GetAmount + _
                        OtherMortLoan1_.ChildAmt.GetAmount + _
                        OtherMortLoan2_.ChildAmt.GetAmount + _
                        OtherMortLoan3_.ChildAmt.GetAmount + _
                        Heat_.ChildAmt.GetAmount + _
                        Gas_.ChildAmt.GetAmount + _
                        Water_.ChildAmt.GetAmount + _
                        GarbageRemoval_.ChildAmt.GetAmount + _
                        SnowRemoval_.ChildAmt.GetAmount + _
                        LawnCare_.ChildAmt.GetAmount + _
                        Maintenance_.ChildAmt.GetAmount + _
                        Repairs_.ChildAmt.GetAmount + _
                        Other_.ChildAmt.GetAmount + _
                        Other1_.ChildAmt.GetAmount + _
                        Other2_.ChildAmt.GetAmount + _
                        Other3_.ChildAmt.GetAmount + _
                        Other4_.ChildAmt.GetAmount
    End Sub

#End Region

    ''' <summary>
    ''' Recomputes all five totals from the entries' present amounts without waiting for change
    ''' events. Each setter still applies its own change check, so totals that already match stay
    ''' clean and silent, except MotherAmtTotal, whose event always fires.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        CalCurrentTotal()
        CalJointTotal()
        CalMotherAmtTotal()
        CalFatherAmtTotal()
        CalChildAmtTotal()
    End Sub

    ''' <summary>
    ''' Serialises the whole group as one element, with each entry as a child. The order of the
    ''' calls sets the order of the children in the output.
    ''' </summary>
    Public Sub Save()
        ' Save opens no writer of its own; the manager's TextWriter must already be positioned
        ' where this element belongs.
        With Manager_.TextWriter
            ' Each WriteStartElement must be matched by the WriteEndElement at the end of this
            ' method. An exception thrown by any entry's save in between leaves the element open.
            .WriteStartElement("ifHomeOwner")

            ' The string passed in is the element name written for that entry, so changing it
            ' changes the saved format. The calls run between the start and end element, so
            ' anything written to this same writer lands inside ifHomeOwner.
            Mortgage.SaveCompElement("mortgage")
            RealEstateTaxes.SaveCompElement("realEstateTaxes")
            HomeOwnerIns.SaveCompElement("homeOwnerInsurance")
            OtherMortLoan1.SaveCompElement("other_mort_loan1")
            OtherMortLoan2.SaveCompElement("other_mort_loan2")
            OtherMortLoan3.SaveCompElement("other_mort_loan3")
            Heat.SaveCompElement("heat")
            Gas.SaveCompElement("gas")
            Water.SaveCompElement("water")
            GarbageRemoval.SaveCompElement("garbageRemoval")
            SnowRemoval.SaveCompElement("snowRemoval")
            LawnCare.SaveCompElement("lawnCare")
            Maintenance.SaveCompElement("maintenance")
            Repairs.SaveCompElement("repairs")
            Other.SaveCompElement("other")
            Other1.SaveCompElement("other1")
            Other2.SaveCompElement("other2")
            Other3.SaveCompElement("other3")
            Other4.SaveCompElement("other4")

            ' Closes ifHomeOwner after all nineteen entries, keeping them nested inside it.
            .WriteEndElement()
        End With
    End Sub

#Region "Total Changed Handle"
    ''' <summary>
    ''' A single handler serves the CurrentChanged event of all nineteen entries. It ignores sender
    ''' and recomputes the full sum, so it does not matter which entry changed.
    ''' </summary>
    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        Mortgage_.CurrentChanged, _
                                        RealEstateTaxes_.CurrentChanged, _
                                        HomeOwnerIns_.CurrentChanged, _
                                        OtherMortLoan1_.CurrentChanged, _
                                        OtherMortLoan2_.CurrentChanged, _
                                        OtherMortLoan3_.CurrentChanged, _
                                        Heat_.CurrentChanged, _
                                        Gas_.CurrentChanged, _
                                        Water_.CurrentChanged, _
                                        GarbageRemoval_.CurrentChanged, _
                                        SnowRemoval_.CurrentChanged, _
                                        LawnCare_.CurrentChanged, _
                                        Maintenance_.CurrentChanged, _
                                        Repairs_.CurrentChanged, _
                                        Other_.CurrentChanged, _
                                        Other1_.CurrentChanged, _
                                        Other2_.CurrentChanged, _
                                        Other3_.CurrentChanged, _
                                        Other4_.CurrentChanged
        ' A full re-sum on each event: nineteen additions per change. The setter then decides
        ' whether anything downstream hears about it.
        CalCurrentTotal()
    End Sub

    ''' <summary>
    ''' Handles JointChanged from every entry; like the Current handler, it re-adds the whole Joint
    ''' column, whichever entry raised the event.
    ''' </summary>
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        Mortgage_.JointChanged, _
                                        RealEstateTaxes_.JointChanged, _
                                        HomeOwnerIns_.JointChanged, _
                                        OtherMortLoan1_.JointChanged, _
                                        OtherMortLoan2_.JointChanged, _
                                        OtherMortLoan3_.JointChanged, _
                                        Heat_.JointChanged, _
                                        Gas_.JointChanged, _
                                        Water_.JointChanged, _
                                        GarbageRemoval_.JointChanged, _
                                        SnowRemoval_.JointChanged, _
                                        LawnCare_.JointChanged, _
                                        Maintenance_.JointChanged, _
                                        Repairs_.JointChanged, _
                                        Other_.JointChanged, _
                                        Other1_.JointChanged, _
                                        Other2_.JointChanged, _
                                        Other3_.JointChanged, _
                                        Other4_.JointChanged
        CalJointTotal()
    End Sub

    ''' <summary>
    ''' Handles MotherAmtChanged from every entry. Because the MotherAmtTotal setter always raises
    ''' its refresh event, every child change produces a RefreshMotherAmtTotal, even when the sum is
    ''' unchanged.
    ''' </summary>
    Private Sub OnMotherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        Mortgage_.MotherAmtChanged, _
                                        RealEstateTaxes_.MotherAmtChanged, _
                                        HomeOwnerIns_.MotherAmtChanged, _
                                        OtherMortLoan1_.MotherAmtChanged, _
                                        OtherMortLoan2_.MotherAmtChanged, _
                                        OtherMortLoan3_.MotherAmtChanged, _
                                        Heat_.MotherAmtChanged, _
                                        Gas_.MotherAmtChanged, _
                                        Water_.MotherAmtChanged, _
                                        GarbageRemoval_.MotherAmtChanged, _
                                        SnowRemoval_.MotherAmtChanged, _
                                        LawnCare_.MotherAmtChanged, _
                                        Maintenance_.MotherAmtChanged, _
                                        Repairs_.MotherAmtChanged, _
                                        Other_.MotherAmtChanged, _
                                        Other1_.MotherAmtChanged, _
                                        Other2_.MotherAmtChanged, _
                                        Other3_.MotherAmtChanged, _
                                        Other4_.MotherAmtChanged
        CalMotherAmtTotal()
    End Sub

    ''' <summary>
    ''' Handles FatherAmtChanged from every entry and re-adds the whole FatherAmt column.
    ''' </summary>
    Private Sub OnFatherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        Mortgage_.FatherAmtChanged, _
                                        RealEstateTaxes_.FatherAmtChanged, _
                                        HomeOwnerIns_.FatherAmtChanged, _
                                        OtherMortLoan1_.FatherAmtChanged, _
                                        OtherMortLoan2_.FatherAmtChanged, _
                                        OtherMortLoan3_.FatherAmtChanged, _
                                        Heat_.FatherAmtChanged, _
                                        Gas_.FatherAmtChanged, _
                                        Water_.FatherAmtChanged, _
                                        GarbageRemoval_.FatherAmtChanged, _
                                        SnowRemoval_.FatherAmtChanged, _
                                        LawnCare_.FatherAmtChanged, _
                                        Maintenance_.FatherAmtChanged, _
                                        Repairs_.FatherAmtChanged, _
                                        Other_.FatherAmtChanged, _
                                        Other1_.FatherAmtChanged, _
                                        Other2_.FatherAmtChanged, _
                                        Other3_.FatherAmtChanged, _
                                        Other4_.FatherAmtChanged
        CalFatherAmtTotal()
    End Sub

    ''' <summary>
    ''' Handles ChildAmtChanged from every entry and re-adds the whole ChildAmt column. An entry
    ''' missing from this list would change without updating ChildAmtTotal until UpdateAllTotal
    ''' runs.
    ''' </summary>
    Private Sub OnChildAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        Mortgage_.ChildAmtChanged, _
                                        RealEstateTaxes_.ChildAmtChanged, _
                                        HomeOwnerIns_.ChildAmtChanged, _
                                        OtherMortLoan1_.ChildAmtChanged, _
                                        OtherMortLoan2_.ChildAmtChanged, _
                                        OtherMortLoan3_.ChildAmtChanged, _
                                        Heat_.ChildAmtChanged, _
                                        Gas_.ChildAmtChanged, _
                                        Water_.ChildAmtChanged, _
                                        GarbageRemoval_.ChildAmtChanged, _
                                        SnowRemoval_.ChildAmtChanged, _
                                        LawnCare_.ChildAmtChanged, _
                                        Maintenance_.ChildAmtChanged, _
                                        Repairs_.ChildAmtChanged, _
                                        Other_.ChildAmtChanged, _
                                        Other1_.ChildAmtChanged, _
                                        Other2_.ChildAmtChanged, _
                                        Other3_.ChildAmtChanged, _
                                        Other4_.ChildAmtChanged
        CalChildAmtTotal()
    End Sub

#End Region

    ''' <summary>
    ''' Default indexer that reads one field of one entry as text. It chooses the entry by
    ''' SubObjName2 and then calls that entry's own default indexer with SubObjName2 and FieldName.
    ''' Any unmatched tag, or any entry that returns Nothing, ends in an exception rather than a
    ''' Nothing result.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' Stays Nothing when no Case matches, which the check after the Select turns into an
            ' exception.
            Dim strRet As String = Nothing

            ' The tags are short codes that differ from the property names ("Mort", "Ins",
            ' "Maint", "Garbage", and so on). They are matched as exact strings, so case or
            ' spelling differences fall through to the error.
            Select Case SubObjName2
                Case "Mort"
                    ' For example, SubObjName2 "Garbage" with a field name F selects
                    ' GarbageRemoval and evaluates GarbageRemoval("Garbage", F); here "Mort" is
                    ' passed on to Mortgage in the same way.
                    strRet = Mortgage(SubObjName2, FieldName)
                Case "RealEstTax"
                    strRet = RealEstateTaxes(SubObjName2, FieldName)
                Case "Ins"
                    strRet = HomeOwnerIns(SubObjName2, FieldName)
                Case "OtherMort1"
                    strRet = OtherMortLoan1(SubObjName2, FieldName)
                Case "OtherMort2"
                    strRet = OtherMortLoan2(SubObjName2, FieldName)
                Case "OtherMort3"
                    strRet = OtherMortLoan3(SubObjName2, FieldName)
                Case "Heat"
                    strRet = Heat(SubObjName2, FieldName)
                Case "Gas"
                    strRet = Gas(SubObjName2, FieldName)
                Case "Water"
                    strRet = Water(SubObjName2, FieldName)
                Case "Garbage"
                    strRet = GarbageRemoval(SubObjName2, FieldName)
                Case "SnowRemoval"
                    strRet = SnowRemoval(SubObjName2, FieldName)
                Case "LawnCare"
                    strRet = LawnCare(SubObjName2, FieldName)
                Case "Maint"
                    strRet = Maintenance(SubObjName2, FieldName)
                Case "Repairs"
                    strRet = Repairs(SubObjName2, FieldName)
                Case "Other"
                    strRet = Other(SubObjName2, FieldName)
                Case "Other1"
                    strRet = Other1(SubObjName2, FieldName)
                Case "Other2"
                    strRet = Other2(SubObjName2, FieldName)
                Case "Other3"
                    strRet = Other3(SubObjName2, FieldName)
                Case "Other4"
                    strRet = Other4(SubObjName2, FieldName)
            End Select

            ' This one check covers both an unknown entry tag and a field the chosen entry
            ' rejected by returning Nothing. The message names only FieldName, even when the entry
            ' tag is what failed to match.
            If strRet Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            End If

            Return strRet
        End Get
    End Property

End Class
