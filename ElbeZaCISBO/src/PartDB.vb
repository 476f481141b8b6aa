''' <summary>
''' Mirrors the five running totals of a Transportation child and exposes them for binding, saving
''' and field lookup. The child raises one Refresh event per total, and the matching handler copies
''' that total through its public setter. The setter marks the case manager dirty, raises
''' PropertyChanged and then raises TotalChangeFromPartDB, so listeners always read the value that
''' is already stored. UpdateAllTotal only asks the child to recompute, and any results come back
''' through those same events. Save and GetFieldData place the child's own output inside this part's
''' element or behind its lookup keys.
''' </summary>
Public Class PartDB
    Implements System.ComponentModel.INotifyPropertyChanged

    Private Manager_ As CaseManager

    ''' <summary>
    ''' Raised with Nothing as both sender and arguments after any of the five totals changes, so
    ''' handlers learn only that some total moved and must read the properties themselves.
    ''' </summary>
    Friend Event TotalChangeFromPartDB As EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' Assigning the WithEvents field attaches the Handles methods below to this instance, and
        ' the child receives the same manager as this part.
        Transportation_ = New Transportation(Manager_)
    End Sub
    ''' <summary>
    ''' Write-only forwarder that passes the value straight to the shared manager's dirty flag;
    ''' nothing in this class sets it to False.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

#Region " Transportation "
    Private WithEvents Transportation_ As Transportation
    Public ReadOnly Property Transportation() As Transportation
        Get
            Return Transportation_
        End Get
    End Property

#End Region

    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Long)
            ' Equal values skip everything, so recomputing an unchanged total neither dirties the
            ' case nor fires either event. The field is stored before the events are raised so
            ' that handlers reading CurrentTotal see the new value; the other four setters follow
            ' the same order.
            If CurrentTotal_ <> Value Then
                MarkDirty = True
                CurrentTotal_ = Value
                NotifyPropertyChanged("CurrentTotal")
                RaiseEvent TotalChangeFromPartDB(Nothing, Nothing)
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
                NotifyPropertyChanged("JointTotal")
                RaiseEvent TotalChangeFromPartDB(Nothing, Nothing)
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
                NotifyPropertyChanged("MotherAmtTotal")
                RaiseEvent TotalChangeFromPartDB(Nothing, Nothing)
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
                NotifyPropertyChanged("FatherAmtTotal")
                RaiseEvent TotalChangeFromPartDB(Nothing, Nothing)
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
                NotifyPropertyChanged("ChildAmtTotal")
                RaiseEvent TotalChangeFromPartDB(Nothing, Nothing)
            End If
        End Set
    End Property
    Private CurrentTotal_ As Long = 0
    Private JointTotal_ As Long = 0
    Private MotherAmtTotal_ As Long = 0
    Private FatherAmtTotal_ As Long = 0
    Private ChildAmtTotal_ As Long = 0

    ''' <summary>
    ''' Each Cal method copies one total from the child through the public setter, so the change
    ''' check, the dirty flag and both events all run.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = Transportation.CurrentTotal
    End Sub
    Private Sub CalJointTotal()
        JointTotal = Transportation.JointTotal
    End Sub
    Private Sub CalMotherAmtTotal()
        MotherAmtTotal = Transportation.MotherAmtTotal
    End Sub
    Private Sub CalFatherAmtTotal()
        FatherAmtTotal = Transportation.FatherAmtTotal
    End Sub
    Private Sub CalChildAmtTotal()
        ChildAmtTotal = Transportation.ChildAmtTotal
    End Sub
    ''' <summary>
    ''' Assigns no total here; the totals change only if the child raises its Refresh events, which
    ''' drive the Cal methods.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        Transportation.UpdateAllTotal()
    End Sub

    ''' <summary>
    ''' Writes a scheduleB element on the manager's shared XML writer and lets the child write its
    ''' content inside it. The writer must already be positioned where an element is allowed.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("scheduleB")
            Transportation.Save()
            .WriteEndElement()
        End With
    End Sub

    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Transportation_.RefreshCurrentTotal
        CalCurrentTotal()
    End Sub
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Transportation_.RefreshJointTotal
        CalJointTotal()
    End Sub
    Private Sub OnFatherTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Transportation_.RefreshFatherAmtTotal
        CalFatherAmtTotal()
    End Sub
    Private Sub OnMotherTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Transportation_.RefreshMotherAmtTotal
        CalMotherAmtTotal()
    End Sub
    Private Sub OnChildTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Transportation_.RefreshChildAmtTotal
        CalChildAmtTotal()
    End Sub


    ''' <summary>
    ''' Keyed lookup that returns display text. With SubObjName1 "Total", FieldName picks one total
    ''' formatted with two sections: 1234567 gives "$1,234,567", 0 gives "$0", and -1500 gives
    ''' "($-1,500)" because the negative section prints only its literal minus. "Trans" passes all
    ''' three keys to the child. Any other SubObjName1, or an unlisted Total field, leaves R as
    ''' Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim R As String = Nothing

            Select Case SubObjName1
                Case "Total"
                    Select Case FieldName
                        Case "Jt"
                            Return Format(JointTotal, "$#,##0;($-#,##0)")
                        Case "Cur"
                            Return Format(CurrentTotal, "$#,##0;($-#,##0)")
                        Case "Mot"
                            Return Format(MotherAmtTotal, "$#,##0;($-#,##0)")
                        Case "Fat"
                            Return Format(FatherAmtTotal, "$#,##0;($-#,##0)")
                        Case "Child"
                            Return Format(ChildAmtTotal, "$#,##0;($-#,##0)")
                    End Select
                Case "Trans"
                    R = Transportation.GetFieldData(SubObjName1, SubObjName2, FieldName)
            End Select

            ' A Nothing result from the child also ends here, so unknown tags surface as
            ' exceptions instead of blank output.
            If R Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return R
        End Get
    End Property


End Class
