' Aggregates five running totals over three sections, Tenant, HomeOwner and TenantOrHomeOwner,
' held as WithEvents fields. When a section raises one of its Refresh events, the matching handler
' re-sums only that total across the three sections. The total's setter then raises
' PropertyChanged and TotalChangeFromPartDA, which PartD handles to rebuild its grand totals. Save
' nests the sections' XML inside a scheduleA element. GetFieldData answers Total tags itself and
' hands section tags to the matching section.
Imports ElbeZa.CheckException
Imports System.ComponentModel

Public Class PartDA
    Implements INotifyPropertyChanged
    Private Manager_ As CaseManager

    ''' <summary>
    ''' The constructor's assignments to these WithEvents fields attach the Refresh handlers in the
    ''' region below.
    ''' </summary>
    Private WithEvents Tenant_ As Tenant
    Private WithEvents HomeOwner_ As HomeOwner
    Private WithEvents TenantOrHomeOwner_ As TenantOrHomeOwner
    ''' <summary>
    ''' Cached sums of the three sections, changed only through the Cal methods so that every change
    ''' is announced.
    ''' </summary>
    Private CurrentTotal_ As Long = 0
    Private JointTotal_ As Long = 0
    Private MotherAmtTotal_ As Long = 0
    Private FatherAmtTotal_ As Long = 0
    Private ChildAmtTotal_ As Long = 0

    ''' <summary>
    ''' Friend, so only code in this assembly, such as PartD, can subscribe. It is raised with no
    ''' sender or arguments whenever any of the five totals actually changes.
    ''' </summary>
    Friend Event TotalChangeFromPartDA As EventHandler
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Tenant_ = New Tenant(Manager_)
        HomeOwner_ = New HomeOwner(Manager_)
        TenantOrHomeOwner_ = New TenantOrHomeOwner(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ' Implement interface INotifyPropertyChanged
    Public Shadows Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    ' Constructs PropertyChangedEventArgs and fires PropertyChanged events
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Public ReadOnly Property Tenant() As Tenant
        Get
            Return Tenant_
        End Get
    End Property
    Public ReadOnly Property HomeOwner() As HomeOwner
        Get
            Return HomeOwner_
        End Get
    End Property
    Public ReadOnly Property TenantOrHomeOwner() As TenantOrHomeOwner
        Get
            Return TenantOrHomeOwner_
        End Get
    End Property

    ''' <summary>
    ''' Setters compare before storing, so a recompute that yields the same sum raises nothing and
    ''' does not ripple up to PartD. None of these setters marks the case dirty.
    ''' </summary>
    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Long)
            If CurrentTotal_ <> Value Then
                CurrentTotal_ = Value
                NotifyPropertyChanged("CurrentTotal")
                RaiseEvent TotalChangeFromPartDA(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Property JointTotal() As Long
        Get
            Return JointTotal_
        End Get
        Set(ByVal Value As Long)
            If JointTotal_ <> Value Then
                JointTotal_ = Value
                NotifyPropertyChanged("JointTotal")
                RaiseEvent TotalChangeFromPartDA(Nothing, Nothing)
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
                NotifyPropertyChanged("MotherAmtTotal")
                RaiseEvent TotalChangeFromPartDA(Nothing, Nothing)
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
                NotifyPropertyChanged("FatherAmtTotal")
                RaiseEvent TotalChangeFromPartDA(Nothing, Nothing)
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
                NotifyPropertyChanged("ChildAmtTotal")
                RaiseEvent TotalChangeFromPartDA(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: Tenant 800, TenantOrHomeOwner 0 and HomeOwner 450 give a current total of 1250. The
    ''' other four Cal methods follow the same pattern for their own total.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = Tenant.CurrentTotal + _
                        TenantOrHomeOwner.CurrentTotal + _
                        HomeOwner.CurrentTotal
    End Sub
    Private Sub CalJointTotal()
        JointTotal = Tenant.JointTotal + _
                        TenantOrHomeOwner.JointTotal + _
                        HomeOwner.JointTotal
    End Sub
    Private Sub CalMotherAmtTotal()
        MotherAmtTotal = Tenant.MotherAmtTotal + _
                        TenantOrHomeOwner.MotherAmtTotal + _
                        HomeOwner.MotherAmtTotal
    End Sub
    Private Sub CalFatherAmtTotal()
        FatherAmtTotal = Tenant.FatherAmtTotal + _
                        TenantOrHomeOwner.FatherAmtTotal + _
                        HomeOwner.FatherAmtTotal
    End Sub
    Private Sub CalChildAmtTotal()
        ChildAmtTotal = Tenant.ChildAmtTotal + _
                        TenantOrHomeOwner.ChildAmtTotal + _
                        HomeOwner.ChildAmtTotal
    End Sub
    ''' <summary>
    ''' Only delegates to the sections, in a different order from Save. PartDA's own totals are not
    ''' summed here; they change only when the Refresh handlers below run.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        Tenant.UpdateAllTotal()
        TenantOrHomeOwner.UpdateAllTotal()
        HomeOwner.UpdateAllTotal()
    End Sub

    ''' <summary>
    ''' Writes through the manager's shared writer, so the element lands wherever the caller has
    ''' positioned it, inside part_d when PartD saves. The section elements appear in the order
    ''' Tenant, HomeOwner, TenantOrHomeOwner.
    ''' </summary>
    Public Sub Save()

        With Manager_.TextWriter

            .WriteStartElement("scheduleA")

            Tenant.Save()
            HomeOwner.Save()
            TenantOrHomeOwner.Save()

            .WriteEndElement()
        End With
    End Sub

#Region " Child Total Changed Handling "
    ''' <summary>
    ''' Each handler serves the same-named Refresh event of all three sections and re-sums only its
    ''' own total, so a mother amount change leaves the current total untouched.
    ''' </summary>
    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tenant_.RefreshCurrentTotal, _
                                                                                            HomeOwner_.RefreshCurrentTotal, _
                                                                                            TenantOrHomeOwner_.RefreshCurrentTotal

        CalCurrentTotal()

    End Sub
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tenant_.RefreshJointTotal, _
                                                                                            HomeOwner_.RefreshJointTotal, _
                                                                                            TenantOrHomeOwner_.RefreshJointTotal

        CalJointTotal()

    End Sub
    Private Sub OnMotherTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tenant_.RefreshMotherAmtTotal, _
                                                                                            HomeOwner_.RefreshMotherAmtTotal, _
                                                                                            TenantOrHomeOwner_.RefreshMotherAmtTotal

        CalMotherAmtTotal()

    End Sub
    Private Sub OnFatherTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tenant_.RefreshFatherAmtTotal, _
                                                                                            HomeOwner_.RefreshFatherAmtTotal, _
                                                                                            TenantOrHomeOwner_.RefreshFatherAmtTotal

        CalFatherAmtTotal()

    End Sub
    Private Sub OnChildTotalChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tenant_.RefreshChildAmtTotal, _
                                                                                            HomeOwner_.RefreshChildAmtTotal, _
                                                                                            TenantOrHomeOwner_.RefreshChildAmtTotal

        CalChildAmtTotal()

    End Sub
#End Region

    ''' <summary>
    ''' Total tags are formatted here as currency, e.g. 1250 becomes $1,250. Tenant, HO and TenOrHO
    ''' pass all three names unchanged to that section, so the section sees its own group name as
    ''' SubObjName1.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing

            Select Case SubObjName1
                Case "Total"
                    Select Case FieldName
                        Case "Jt"
                            Result = Format(JointTotal, "$#,##0;($-#,##0)")
                        Case "Cur"
                            Result = Format(CurrentTotal, "$#,##0;($-#,##0)")
                        Case "Mot"
                            Result = Format(MotherAmtTotal, "$#,##0;($-#,##0)")
                        Case "Fat"
                            Result = Format(FatherAmtTotal, "$#,##0;($-#,##0)")
                        Case "Child"
                            Result = Format(ChildAmtTotal, "$#,##0;($-#,##0)")
                    End Select
                Case "Tenant"
                    Result = Tenant_.GetFieldData(SubObjName1, SubObjName2, FieldName)
                Case "HO"
                    Result = HomeOwner_.GetFieldData(SubObjName1, SubObjName2, FieldName)
                Case "TenOrHO"
                    Result = TenantOrHomeOwner_.GetFieldData(SubObjName1, SubObjName2, FieldName)
            End Select

            ' This check also covers a section that returned Nothing, so the error names the field
            ' even when the group was valid.
            If Result Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")

            Return Result
        End Get
    End Property
End Class
