' Hosts three child editors for one Purchase: a task grid, linked documents and case notes, each
' built in the constructor and docked to fill its own container. A dirty flag follows only the
' case notes child. Its change event sets the flag. Loading the control, a finished template load
' and SaveDataToCache each clear it. Callers can read DataChanged to decide whether to push case
' notes with SaveDataToCache.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data

Public Class ucDocsTasks

    Implements IHUDControl

    Private moDataProvider_ As IDataProvider
    Private ParentBO_ As Purchase
    Private WithEvents TasksCtrl_ As TaskListGrid
    Private WithEvents LinkedDocsCtrl_ As ucLinkedDocs
    Private WithEvents CaseNotesCtrl_ As ucCaseNotes

    ''' <summary>
    ''' Becomes True only through CaseNotesCtrl_.OnDataChanged, so edits in the tasks or linked
    ''' documents children never mark this control as changed.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False

    Public Sub RefreshControl() Implements IHUDControl.RefreshControl

    End Sub

    Public Sub New(ByVal Parent As Purchase)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent
        InitTasksControl()
        InitLinkedDocsControl()
        InitCaseNotesControl()
    End Sub

    Public ReadOnly Property DataChanged() As Boolean
        Get
            Return mbDataChanged_
        End Get
    End Property

    ''' <summary>
    ''' Only the CaseNotesControl value triggers a save. Any other value saves nothing but still
    ''' clears the flag below.
    ''' </summary>
    Public Sub SaveDataToCache(ByVal Ctrl As Constants.PushDataControls)
        If Ctrl = Constants.PushDataControls.CaseNotesControl Then
            If CaseNotesCtrl_ IsNot Nothing Then
                CaseNotesCtrl_.SaveDataToCache()
            End If
        End If

        mbDataChanged_ = False
    End Sub

    Private Sub ucDocsTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mbDataChanged_ = False
    End Sub


    Private Sub InitTasksControl()
        ' Removes any earlier instance before creating a new one, so repeated calls leave one grid
        ' in the container. On the first call the field is Nothing and nothing is removed.
        If (tbTasks_.Controls.Contains(TasksCtrl_)) Then
            tbTasks_.Controls.Remove(TasksCtrl_)
        End If
        TasksCtrl_ = New TaskListGrid(ParentBO_)
        tbTasks_.Controls.Add(TasksCtrl_)

        With TasksCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitLinkedDocsControl()
        If (tbLinkedDocuments_.Controls.Contains(LinkedDocsCtrl_)) Then
            tbLinkedDocuments_.Controls.Remove(LinkedDocsCtrl_)
        End If
        LinkedDocsCtrl_ = New ucLinkedDocs(ParentBO_)
        tbLinkedDocuments_.Controls.Add(LinkedDocsCtrl_)

        With LinkedDocsCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitCaseNotesControl()
        If (tbCaseNotes_.Controls.Contains(CaseNotesCtrl_)) Then
            tbCaseNotes_.Controls.Remove(CaseNotesCtrl_)
        End If
        CaseNotesCtrl_ = New ucCaseNotes(ParentBO_)
        tbCaseNotes_.Controls.Add(CaseNotesCtrl_)

        With CaseNotesCtrl_
            .Dock = System.Windows.Forms.DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Whatever changes were reported during a template load, the flag ends False once the load
    ''' completes.
    ''' </summary>
    Private Sub CaseNotesCtrl__AfterTemplateload() Handles CaseNotesCtrl_.AfterTemplateload
        mbDataChanged_ = False
    End Sub

    Private Sub CaseNotesCtrl__OnDataChanged() Handles CaseNotesCtrl_.OnDataChanged
        mbDataChanged_ = True
    End Sub
End Class
