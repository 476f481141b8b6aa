' Holds one case part's child counts, notes and other-description text, and mirrors five totals
' from a Personal child. Each Refresh event from the child copies one total into the matching
' setter. That setter raises PropertyChanged and TotalChangeFromPartDC but, unlike the entry
' properties, does not mark the case manager dirty. Save writes a scheduleC element whose
' attributes carry the entries before the child writes its own content. GetFieldData resolves
' display keys from the totals, from the child, or from the notes fields.
Option Explicit On

Public Class PartDC
    Implements System.ComponentModel.INotifyPropertyChanged
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Raised with Nothing as both sender and arguments whenever one of the five totals changes
    ''' value; the count and text properties never raise it.
    ''' </summary>
    Friend Event TotalChangeFromPartDC As EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' Assigning the WithEvents field hooks the Handles methods below, and the child is given
        ' the same manager so both write through the same TextWriter in Save.
        Personal_ = New Personal(Manager_)
    End Sub

    ''' <summary>
    ''' Forwards the value to the shared manager's dirty flag; only the count and text setters use
    ''' it.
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

#Region " Personal "
    Private WithEvents Personal_ As Personal
    Public ReadOnly Property Personal() As Personal
        Get
            Return Personal_
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Two separate child counts, both saved as attributes. Their setters mark the case dirty on a
    ''' real change but raise no PropertyChanged, so bound views are not told when they change.
    ''' </summary>
    Private NumChildren_J_ As Integer
    Private NumChildren_C_ As Integer
    Public Property NumChildren_J() As Integer
        Get
            Return NumChildren_J_
        End Get
        Set(ByVal Value As Integer)
            If NumChildren_J_ <> Value Then
                MarkDirty = True
                NumChildren_J_ = Value
            End If
        End Set
    End Property
    Public Property NumChildren_C() As Integer
        Get
            Return NumChildren_C_
        End Get
        Set(ByVal Value As Integer)
            If NumChildren_C_ <> Value Then
                MarkDirty = True
                NumChildren_C_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Starts as "" so Save and the Trim calls have text to work on. VB string inequality treats
    ''' Nothing and "" as equal, so assigning Nothing to an empty note is not counted as a change.
    ''' </summary>
    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Private OtherDesc_ As String = ""
    Public Property OtherDesc() As String
        Get
            Return OtherDesc_
        End Get
        Set(ByVal Value As String)
            If OtherDesc_ <> Value Then
                MarkDirty = True
                OtherDesc_ = Value
            End If
        End Set
    End Property

    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Long)
            ' No MarkDirty call appears in these five total setters, so a change in a total alone
            ' leaves the manager's flag as it was. The field is stored before both events fire, so
            ' handlers read the new value.
            If CurrentTotal_ <> Value Then
                CurrentTotal_ = Value
                NotifyPropertyChanged("CurrentTotal")
                RaiseEvent TotalChangeFromPartDC(Nothing, Nothing)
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
                RaiseEvent TotalChangeFromPartDC(Nothing, Nothing)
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
                RaiseEvent TotalChangeFromPartDC(Nothing, Nothing)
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
                RaiseEvent TotalChangeFromPartDC(Nothing, Nothing)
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
                RaiseEvent TotalChangeFromPartDC(Nothing, Nothing)
            End If
        End Set
    End Property
    Private CurrentTotal_ As Long = 0
    Private JointTotal_ As Long = 0
    Private MotherAmtTotal_ As Long = 0
    Private FatherAmtTotal_ As Long = 0
    Private ChildAmtTotal_ As Long = 0

    ''' <summary>
    ''' Each Cal method copies one total from the child through the setter, so the equality check
    ''' and the events apply.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = Personal.CurrentTotal
    End Sub
    Private Sub CalJointTotal()
        JointTotal = Personal.JointTotal
    End Sub
    Private Sub CalMotherAmtTotal()
        MotherAmtTotal = Personal.MotherAmtTotal
    End Sub
    Private Sub CalFatherAmtTotal()
        FatherAmtTotal = Personal.FatherAmtTotal
    End Sub
    Private Sub CalChildAmtTotal()
        ChildAmtTotal = Personal.ChildAmtTotal
    End Sub
    ''' <summary>
    ''' Assigns nothing directly; any new totals arrive only through the child's Refresh events.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        Personal.UpdateAllTotal()
    End Sub

    ''' <summary>
    ''' All attributes are written right after WriteStartElement and before Personal.Save adds
    ''' content, because an XML writer cannot add attributes to an element once child content has
    ''' been written. CStr turns a count of 2 into "2".
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("scheduleC")
            .WriteAttributeString("num_of_children_joint", CStr(NumChildren_J))
            .WriteAttributeString("num_of_children_current", CStr(NumChildren_C))
            .WriteAttributeString("notes", Notes)
            .WriteAttributeString("otherDesc", OtherDesc)
            Personal.Save()
            .WriteEndElement()
        End With
    End Sub

    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Personal_.RefreshCurrentTotal
        CalCurrentTotal()
    End Sub
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Personal_.RefreshJointTotal
        CalJointTotal()
    End Sub
    Private Sub OnMotherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Personal_.RefreshMotherAmtTotal
        CalMotherAmtTotal()
    End Sub
    Private Sub OnFatherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Personal_.RefreshFatherAmtTotal
        CalFatherAmtTotal()
    End Sub
    Private Sub OnChildAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Personal_.RefreshChildAmtTotal
        CalChildAmtTotal()
    End Sub

    ''' <summary>
    ''' Three key spaces are handled. "Total" returns a formatted total: -1500 gives "($-1,500)" and
    ''' 2500 gives "$2,500". "Pers" is passed whole to the child. An empty SubObjName1 selects the
    ''' note fields. Anything else leaves R as Nothing and throws below.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, _
                                              ByVal FieldName As String) As String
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
                Case "Pers"
                    R = Personal.GetFieldData(SubObjName1, SubObjName2, FieldName)
                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            ' Trim treats a Nothing note as empty. Text such as "  ok " yields
                            ' "CIS: Part D, C", a CRLF, then "ok". Blank or all-space notes give
                            ' "" rather than Nothing, so this field never throws.
                            If Trim(Notes).Length > 0 Then
                                R = "CIS: Part D, C" & vbCrLf & Trim(Notes)
                            Else
                                R = ""
                            End If
                        Case "Notes"
                            ' Notes is returned trimmed, while OtherDesc below is returned exactly
                            ' as stored.
                            R = Trim(Notes)
                        Case "OtherDesc"
                            R = OtherDesc
                    End Select
            End Select

            ' Reached with Nothing for an unknown FieldName in any branch, or when the child
            ' returns Nothing.
            If R Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return R

        End Get
    End Property

End Class
