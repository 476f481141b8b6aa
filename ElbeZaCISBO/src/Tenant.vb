''' <summary>
''' Holds ten tenant expense entries (rent, heat, gas, insurance, parking and five others) and keeps
''' five running totals across them: current, joint, mother, father and child amounts. Each entry is
''' created with the shared CaseManager and declared WithEvents, so whenever one of its five amounts
''' changes, the matching handler re-sums that column over all ten entries. Writing a total through
''' its property flags the case dirty on the manager and raises a refresh event for listeners. Save
''' writes the entries as children of one XML element, and GetFieldData routes a field lookup to one
''' entry by name.
''' </summary>
Public Class Tenant
    ''' <summary>
    ''' Shared case context; it is handed to every entry, used by MarkDirty to flag unsaved changes,
    ''' and its TextWriter receives the output of Save.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' WithEvents lets the Handles clauses on the On...Changed handlers below subscribe to this
    ''' entry's events; a replacement object assigned here is hooked up in the same way.
    ''' </summary>
    Private WithEvents Rent_ As CommentsCurAndJointLifeStyle
    Private WithEvents Heat_ As CommentsCurAndJointLifeStyle
    Private WithEvents Gas_ As CommentsCurAndJointLifeStyle
    Private WithEvents Insurance_ As CommentsCurAndJointLifeStyle
    Private WithEvents Parking_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other1_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other2_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other3_ As CommentsCurAndJointLifeStyle
    Private WithEvents Other4_ As CommentsCurAndJointLifeStyle


#Region " Events "


    ''' <summary>
    ''' Raised only when CurrentTotal actually changes value, so listeners can redraw the total
    ''' without polling.
    ''' </summary>
    Friend Event RefreshCurrentTotal As EventHandler
    Friend Event RefreshJointTotal As EventHandler
    Friend Event RefreshMotherAmtTotal As EventHandler
    Friend Event RefreshFatherAmtTotal As EventHandler
    Friend Event RefreshChildAmtTotal As EventHandler

    Public Event UserNeedRefresh()

#End Region


    ''' <summary>
    ''' The manager must be stored before the entries are built, because every entry is constructed
    ''' with it. Assigning each WithEvents field connects its handlers, so totals track edits from
    ''' the start.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        Rent_ = New CommentsCurAndJointLifeStyle(Manager_)
        Heat_ = New CommentsCurAndJointLifeStyle(Manager_)
        Gas_ = New CommentsCurAndJointLifeStyle(Manager_)
        Insurance_ = New CommentsCurAndJointLifeStyle(Manager_)
        Parking_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other1_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other2_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other3_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other4_ = New CommentsCurAndJointLifeStyle(Manager_)

    End Sub

    ''' <summary>
    ''' Write-only pass-through that forwards the dirty flag to the manager; this class keeps no
    ''' dirty state of its own.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property


#Region "Public Property"


    Public ReadOnly Property Rent() As CommentsCurAndJointLifeStyle
        Get
            Return Rent_
        End Get
    End Property

    Public ReadOnly Property Heat() As CommentsCurAndJointLifeStyle
        Get
            Return Heat_
        End Get
    End Property

    Public ReadOnly Property Gas() As CommentsCurAndJointLifeStyle
        Get
            Return Gas_
        End Get
    End Property

    Public ReadOnly Property Insurance() As CommentsCurAndJointLifeStyle
        Get
            Return Insurance_
        End Get
    End Property

    Public ReadOnly Property Parking() As CommentsCurAndJointLifeStyle
        Get
            Return Parking_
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


#End Region

#Region ".jointTotal Fields"

    ''' <summary>
    ''' Cached sums of the ten entries' columns; they start at zero and change only through their
    ''' property setters, normally called by the Cal... methods.
    ''' </summary>
    Private CurrentTotal_ As Int64 = 0
    Private JointTotal_ As Int64 = 0
    Private MotherAmtTotal_ As Int64 = 0
    Private FatherAmtTotal_ As Int64 = 0
    Private ChildAmtTotal_ As Int64 = 0

    Public Property CurrentTotal() As Int64
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Int64)
            ' The equality guard keeps the case from being marked dirty, and listeners from being
            ' notified, when a recalculation yields the same sum.
            If CurrentTotal_ <> Value Then
                MarkDirty = True
                CurrentTotal_ = Value
                RaiseEvent RefreshCurrentTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property JointTotal() As Int64
        Get
            Return JointTotal_
        End Get
        Set(ByVal Value As Int64)
            If JointTotal_ <> Value Then
                MarkDirty = True
                JointTotal_ = Value
                RaiseEvent RefreshJointTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property MotherAmtTotal() As Int64
        Get
            Return MotherAmtTotal_
        End Get
        Set(ByVal Value As Int64)
            ' Unlike the other four totals, the refresh event here is raised after the guard, on
            ' every assignment, while the dirty flag is still set only when the value differs.
            If MotherAmtTotal_ <> Value Then
                MarkDirty = True
                MotherAmtTotal_ = Value
            End If
            RaiseEvent RefreshMotherAmtTotal(Nothing, Nothing)
        End Set
    End Property

    Public Property FatherAmtTotal() As Int64
        Get
            Return FatherAmtTotal_
        End Get
        Set(ByVal Value As Int64)
            If FatherAmtTotal_ <> Value Then
                MarkDirty = True
                FatherAmtTotal_ = Value
                RaiseEvent RefreshFatherAmtTotal(Nothing, Nothing)

            End If
        End Set
    End Property

    Public Property ChildAmtTotal() As Int64
        Get
            Return ChildAmtTotal_
        End Get
        Set(ByVal Value As Int64)
            If ChildAmtTotal_ <> Value Then
                MarkDirty = True
                ChildAmtTotal_ = Value
                RaiseEvent RefreshChildAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Adds the Current amount of all ten entries and stores the result through the property, so
    ''' dirty marking and notification follow. For example, with rent 800, heat 100 and the rest 0,
    ''' the total becomes 900 and RefreshCurrentTotal fires only if it was not already 900.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = Me.Heat.Current.GetAmount + _
                            Me.Rent.Current.GetAmount + _
                            Me.Insurance.Current.GetAmount + _
                            Me.Other.Current.GetAmount + _
                            Me.Other1.Current.GetAmount + _
                            Me.Other2.Current.GetAmount + _
                            Me.Other3.Current.GetAmount + _
                            Me.Other4.Current.GetAmount + _
                            Me.Gas.Current.GetAmount + _
                            Me.Parking.Current.GetAmount

    End Sub

    ''' <summary>
    ''' Same summing pattern as CalCurrentTotal over each entry's Joint amount; the order of the
    ''' terms differs, which leaves the sum unchanged.
    ''' </summary>
    Private Sub CalJointTotal()
        JointTotal = Me.Heat.Joint.GetAmount + _
                            Me.Gas.Joint.GetAmount + _
                            Me.Insurance.Joint.GetAmount + _
                            Me.Other.Joint.GetAmount + _
                            Me.Other1.Joint.GetAmount + _
                            Me.Other2.Joint.GetAmount + _
                            Me.Other3.Joint.GetAmount + _
                            Me.Other4.Joint.GetAmount + _
                            Me.Parking.Joint.GetAmount + _
                            Me.Rent.Joint.GetAmount
    End Sub

    ''' <summary>
    ''' Sums the MotherAmt part of all ten entries. Because the MotherAmtTotal setter always raises
    ''' its event, every call notifies listeners even when nothing changed.
    ''' </summary>
    Private Sub CalMotherAmtTotal()
        MotherAmtTotal = Me.Heat.MotherAmt.GetAmount + _
                            Me.Gas.MotherAmt.GetAmount + _
                            Me.Insurance.MotherAmt.GetAmount + _
                            Me.Other.MotherAmt.GetAmount + _
                            Me.Other1.MotherAmt.GetAmount + _
                            Me.Other2.MotherAmt.GetAmount + _
                            Me.Other3.MotherAmt.GetAmount + _
                            Me.Other4.MotherAmt.GetAmount + _
                            Me.Parking.MotherAmt.GetAmount + _
                            Me.Rent.MotherAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Sums the FatherAmt part of all ten entries; listeners are notified only if the new sum
    ''' differs from the stored one.
    ''' </summary>
    Private Sub CalFatherAmtTotal()
        FatherAmtTotal = Me.Heat.FatherAmt.GetAmount + _
                            Me.Gas.FatherAmt.GetAmount + _
                            Me.Insurance.FatherAmt.GetAmount + _
                            Me.Other.FatherAmt.GetAmount + _
                            Me.Other1.FatherAmt.GetAmount + _
                            Me.Other2.FatherAmt.GetAmount + _
                            Me.Other3.FatherAmt.GetAmount + _
                            Me.Other4.FatherAmt.GetAmount + _
                            Me.Parking.FatherAmt.GetAmount + _
                            Me.Rent.FatherAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Sums the ChildAmt part of all ten entries; as with the others, a new entry would have to be
    ''' added to this expression by hand.
    ''' </summary>
    Private Sub CalChildAmtTotal()
        ChildAmtTotal = Me.Heat.ChildAmt.GetAmount + _
                            Me.Gas.ChildAmt.GetAmount + _
                            Me.Insurance.ChildAmt.GetAmount + _
                            Me.Other.ChildAmt.GetAmount + _
                            Me.Other1.ChildAmt.GetAmount + _
                            Me.Other2.ChildAmt.GetAmount + _
                            Me.Other3.ChildAmt.GetAmount + _
                            Me.Other4.ChildAmt.GetAmount + _
                            Me.Parking.ChildAmt.GetAmount + _
                            Me.Rent.ChildAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Recomputes all five totals in one call, rather than waiting for per-entry change events;
    ''' each total still fires its own refresh event according to its setter's rule.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        CalCurrentTotal()
        CalJointTotal()
        CalMotherAmtTotal()
        CalFatherAmtTotal()
        CalChildAmtTotal()
    End Sub

    ''' <summary>
    ''' Emits an ifTenant element whose children are written by each entry under a fixed lowercase
    ''' name. The ten calls sit between the start and end element calls so that the children nest
    ''' inside it.
    ''' </summary>
    Public Sub Save()

        With Manager_.TextWriter

            .WriteStartElement("ifTenant")

            ' Element names are fixed strings such as "rent" and "other1"; renaming one changes
            ' the saved format that readers of this file depend on.
            Rent.SaveCompElement("rent")
            Heat.SaveCompElement("heat")
            Gas.SaveCompElement("gas")
            Insurance.SaveCompElement("insurance")
            Parking.SaveCompElement("parking")
            Other.SaveCompElement("other")
            Other1.SaveCompElement("other1")
            Other2.SaveCompElement("other2")
            Other3.SaveCompElement("other3")
            Other4.SaveCompElement("other4")

            .WriteEndElement()

        End With

    End Sub

    ''' <summary>
    ''' Any of the ten entries changing its Current amount triggers a full re-sum; the sender is
    ''' ignored, so no incremental delta is kept.
    ''' </summary>
    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rent_.CurrentChanged, Heat_.CurrentChanged, Gas_.CurrentChanged, Insurance_.CurrentChanged, Parking_.CurrentChanged, Other_.CurrentChanged, Other1_.CurrentChanged, Other2_.CurrentChanged, Other3_.CurrentChanged, Other4_.CurrentChanged
        CalCurrentTotal()
    End Sub

    ''' <summary>
    ''' Recomputes the joint column from scratch whenever any entry reports a Joint change.
    ''' </summary>
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rent_.JointChanged, Heat_.JointChanged, Gas_.JointChanged, Insurance_.JointChanged, Parking_.JointChanged, Other_.JointChanged, Other1_.JointChanged, Other2_.JointChanged, Other3_.JointChanged, Other4_.JointChanged
        CalJointTotal()
    End Sub

    ''' <summary>
    ''' Recomputes the mother column whenever any entry reports a MotherAmt change.
    ''' </summary>
    Private Sub OnMotherTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rent_.MotherAmtChanged, Heat_.MotherAmtChanged, Gas_.MotherAmtChanged, Insurance_.MotherAmtChanged, Parking_.MotherAmtChanged, Other_.MotherAmtChanged, Other1_.MotherAmtChanged, Other2_.MotherAmtChanged, Other3_.MotherAmtChanged, Other4_.MotherAmtChanged
        CalMotherAmtTotal()
    End Sub

    ''' <summary>
    ''' Recomputes the father column whenever any entry reports a FatherAmt change.
    ''' </summary>
    Private Sub OnFatherTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rent_.FatherAmtChanged, Heat_.FatherAmtChanged, Gas_.FatherAmtChanged, Insurance_.FatherAmtChanged, Parking_.FatherAmtChanged, Other_.FatherAmtChanged, Other1_.FatherAmtChanged, Other2_.FatherAmtChanged, Other3_.FatherAmtChanged, Other4_.FatherAmtChanged
        CalFatherAmtTotal()
    End Sub

    ''' <summary>
    ''' Recomputes the child column whenever any entry reports a ChildAmt change.
    ''' </summary>
    Private Sub OnChildTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rent_.ChildAmtChanged, Heat_.ChildAmtChanged, Gas_.ChildAmtChanged, Insurance_.ChildAmtChanged, Parking_.ChildAmtChanged, Other_.ChildAmtChanged, Other1_.ChildAmtChanged, Other2_.ChildAmtChanged, Other3_.ChildAmtChanged, Other4_.ChildAmtChanged
        CalChildAmtTotal()
    End Sub




    ''' <summary>
    ''' Selects an entry by the exact, case-sensitive value of SubObjName2 and passes that name on
    ''' with FieldName to the entry's own GetFieldData.
    ''' </summary>
    Friend Overloads ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim sRet As String

            sRet = Nothing


            ' The insurance entry is matched by the short tag "Ins", not by its property name, so
            ' a caller passing "Insurance" falls through to the exception.
            Select Case SubObjName2
                Case "Rent"
                    sRet = Rent.GetFieldData(SubObjName2, FieldName)
                Case "Heat"
                    sRet = Heat.GetFieldData(SubObjName2, FieldName)
                Case "Gas"
                    sRet = Gas.GetFieldData(SubObjName2, FieldName)
                Case "Ins"
                    sRet = Insurance.GetFieldData(SubObjName2, FieldName)
                Case "Parking"
                    sRet = Parking.GetFieldData(SubObjName2, FieldName)
                Case "Other"
                    sRet = Other.GetFieldData(SubObjName2, FieldName)
                Case "Other1"
                    sRet = Other1.GetFieldData(SubObjName2, FieldName)
                Case "Other2"
                    sRet = Other2.GetFieldData(SubObjName2, FieldName)
                Case "Other3"
                    sRet = Other3.GetFieldData(SubObjName2, FieldName)
                Case "Other4"
                    sRet = Other4.GetFieldData(SubObjName2, FieldName)
            End Select

            ' A Nothing result covers two cases, an unrecognised entry name and an entry that
            ' returned Nothing for the field. Both end up as the same exception, whose message
            ' names only FieldName.
            If sRet Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return sRet

        End Get

    End Property

End Class
