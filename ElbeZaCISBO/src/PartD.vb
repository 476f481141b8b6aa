' Holds Part D of a case: notes, a visibility flag, the children counts for each side, and three
' sub-sections (PartDA, PartDB, PartDC) whose five running totals it sums into grand totals. When
' a sub-section raises its total-changed event, CalculateGrandTotals recomputes all five sums, and
' each sum that changes is announced through PropertyChanged. Edits to stored fields set the
' CaseManager's dirty flag. While the manager is loading data, the derived children counts are not
' recomputed. Save writes a part_d element that carries the stored fields as attributes and nests
' the three sub-sections inside it.
Imports System.ComponentModel
Imports ElbeZa.CIS.Common

Public Class PartD
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Raised with no sender or arguments by ValidateJoinChildrenNum when a requested child count
    ''' exceeds the number of joint children in Part A.
    ''' </summary>
    Public Event InvalidNumOfChildrenWarning As EventHandler
    Private Manager_ As CaseManager
    Private Notes_ As String = ""
    Private IsHEControlVis_ As Boolean = False
    Private ChildrenWithDefendant_ As Integer
    Private ChildrenWithPlaintiff_ As Integer
    ''' <summary>
    ''' Declared WithEvents, so the Handles clause on CalculateGrandTotals attaches when the
    ''' constructor assigns these fields; assigning a new instance later moves the subscription to
    ''' that instance.
    ''' </summary>
    Private WithEvents PartDA_ As PartDA
    Private WithEvents PartDB_ As PartDB
    Private WithEvents PartDC_ As PartDC
    ''' <summary>
    ''' Derived counts: NumChildren_J_ is the sum of both sides, and NumChildren_C_ follows the side
    ''' the attorney represents. Both are saved, so they come back from loading without being
    ''' recomputed.
    ''' </summary>
    Private NumChildren_J_ As Integer
    Private NumChildren_C_ As Integer
    Private CurrentTotal_ As Long = 0
    Private JointTotal_ As Long = 0
    Private MotherTotal_ As Long = 0
    Private FatherTotal_ As Long = 0
    Private ChildTotal_ As Long = 0

    Event IsHEControlVisChanged As EventHandler
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        PartDA_ = New PartDA(Manager_)
        PartDB_ = New PartDB(Manager_)
        PartDC_ = New PartDC(Manager_)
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

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Setting the same text again leaves the dirty flag alone; notes raise no
            ' PropertyChanged.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Public Property IsHEControlVis() As Boolean
        Get
            Return IsHEControlVis_
        End Get
        Set(ByVal value As Boolean)
            If IsHEControlVis_ <> value Then
                MarkDirty = True
                IsHEControlVis_ = value
                ' Both notifications fire only on a real change: the custom event first, with no
                ' sender or arguments, then PropertyChanged.
                RaiseEvent IsHEControlVisChanged(Nothing, Nothing)
                NotifyPropertyChanged("IsHEControlVis")
            End If
        End Set
    End Property

    Public Property ChildrenWithDefendant() As Integer
        Get
            Return ChildrenWithDefendant_
        End Get
        Set(ByVal Value As Integer)
            If ChildrenWithDefendant_ <> Value Then
                MarkDirty = True
                ChildrenWithDefendant_ = Value
                ' While loading, the counts keep the values read from storage; after loading, each
                ' change recomputes both derived counts.
                If Not Manager_.LoadingData Then
                    UpdateChildren()
                End If
            End If
        End Set
    End Property
    Public Property ChildrenWithPlaintiff() As Integer
        Get
            Return ChildrenWithPlaintiff_
        End Get
        Set(ByVal Value As Integer)
            If ChildrenWithPlaintiff_ <> Value Then
                MarkDirty = True
                ChildrenWithPlaintiff_ = Value
                If Not Manager_.LoadingData Then
                    UpdateChildren()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Grand-total setters only notify on change and never mark the case dirty, because these
    ''' values are derived and Save does not write them.
    ''' </summary>
    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal Value As Long)
            If CurrentTotal_ <> Value Then
                CurrentTotal_ = Value
                NotifyPropertyChanged("CurrentTotal")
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
            End If
        End Set
    End Property
    Public Property MotherTotal() As Long
        Get
            Return MotherTotal_
        End Get
        Set(ByVal Value As Long)
            If MotherTotal_ <> Value Then
                MotherTotal_ = Value
                NotifyPropertyChanged("MotherTotal")
            End If
        End Set
    End Property
    Public Property FatherTotal() As Long
        Get
            Return FatherTotal_
        End Get
        Set(ByVal Value As Long)
            If FatherTotal_ <> Value Then
                FatherTotal_ = Value
                NotifyPropertyChanged("FatherTotal")
            End If
        End Set
    End Property
    Public Property ChildTotal() As Long
        Get
            Return ChildTotal_
        End Get
        Set(ByVal Value As Long)
            If ChildTotal_ <> Value Then
                ChildTotal_ = Value
                NotifyPropertyChanged("ChildTotal")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Cal method adds the matching total of the three sub-sections, e.g. 1200 + 300 + 0 gives
    ''' 1500. PropertyChanged is raised only if that sum differs from the stored value.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = PartDA_.CurrentTotal + _
                        PartDB_.CurrentTotal + _
                        PartDC_.CurrentTotal
    End Sub
    Private Sub CalJointTotal()
        JointTotal = PartDA_.JointTotal + _
                        PartDB_.JointTotal + _
                        PartDC_.JointTotal
    End Sub
    Private Sub CalMotherTotal()
        MotherTotal = PartDA_.MotherAmtTotal + _
                        PartDB_.MotherAmtTotal + _
                        PartDC_.MotherAmtTotal
    End Sub
    Private Sub CalFatherTotal()
        FatherTotal = PartDA_.FatherAmtTotal + _
                        PartDB_.FatherAmtTotal + _
                        PartDC_.FatherAmtTotal
    End Sub
    Private Sub CalChildTotal()
        ChildTotal = PartDA_.ChildAmtTotal + _
                        PartDB_.ChildAmtTotal + _
                        PartDC_.ChildAmtTotal
    End Sub
    ''' <summary>
    ''' Recomputes all five sums whichever single total changed, so one sub-section event refreshes
    ''' every grand total.
    ''' </summary>
    Private Sub UpdateAllTotal()
        CalCurrentTotal()
        CalJointTotal()
        CalMotherTotal()
        CalFatherTotal()
        CalChildTotal()
    End Sub

    Public ReadOnly Property PartDA() As PartDA
        Get
            Return PartDA_
        End Get
    End Property
    Public ReadOnly Property PartDB() As PartDB
        Get
            Return PartDB_
        End Get
    End Property
    Public ReadOnly Property PartDC() As PartDC
        Get
            Return PartDC_
        End Get
    End Property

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
    ''' XmlWriter requires attributes before child content, so the sub-sections are saved after the
    ''' attributes and before WriteEndElement, nesting their elements inside part_d. Values are
    ''' converted to text implicitly, so the flag is written as True or False.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter

            .WriteStartElement("part_d")
            .WriteAttributeString("notes", Notes)
            .WriteAttributeString("CHKHECONTROL", IsHEControlVis)
            .WriteAttributeString("childrenWithDefendant", ChildrenWithDefendant)
            .WriteAttributeString("childrenWithPlaintiff", ChildrenWithPlaintiff)
            .WriteAttributeString("num_of_children_joint", NumChildren_J)
            .WriteAttributeString("num_of_children_current", NumChildren_C)

            PartDA.Save()
            PartDB.Save()
            PartDC.Save()

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Example: 2 children with the defendant and 1 with the plaintiff give NumChildren_J = 3.
    ''' NumChildren_C becomes 1 for a plaintiff or relator attorney and 2 for a defendant or
    ''' respondent attorney; for any other party it keeps its old value.
    ''' </summary>
    Public Sub UpdateChildren()
        If Not Manager_.LoadingData Then
            NumChildren_J = ChildrenWithDefendant_ + ChildrenWithPlaintiff_
            Select Case Manager_.GroupAttorney.AttorneyFor
                Case GroupParty.Plaintiff, GroupParty.Relator
                    NumChildren_C = ChildrenWithPlaintiff_
                Case GroupParty.Defendant, GroupParty.Respondent
                    NumChildren_C = ChildrenWithDefendant_
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sender and arguments are ignored because every grand total is recomputed regardless of which
    ''' sub-section fired.
    ''' </summary>
    Public Sub CalculateGrandTotals(ByVal sender As Object, ByVal e As EventArgs) Handles PartDA_.TotalChangeFromPartDA, _
                                                                                           PartDB_.TotalChangeFromPartDB, _
                                                                                           PartDC_.TotalChangeFromPartDC

        UpdateAllTotal()

    End Sub

    ''' <summary>
    ''' Asks each sub-section to recompute from its own parts; the grand totals here move only when
    ''' a sub-section then raises its total-changed event.
    ''' </summary>
    Friend Sub UpdateAllTotalFromABC()

        PartDA.UpdateAllTotal()
        PartDB.UpdateAllTotal()
        PartDC.UpdateAllTotal()

    End Sub

    ''' <summary>
    ''' Counts the rows in Part A's joint-children view. Example: a total of 3 against 2 joint rows
    ''' raises the warning and sets Cancel to True, while 2 against 2 leaves Cancel as passed in.
    ''' </summary>
    Private Sub ValidateJoinChildrenNum(ByVal TotalChildren As Integer, ByRef Cancel As Boolean)

        Dim NumberOfChild As Integer = Manager_.PartA.Children.GetDataView(ChildParty.Joint).Count

        If TotalChildren > NumberOfChild Then
            RaiseEvent InvalidNumOfChildrenWarning(Nothing, Nothing)
            Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Resolves a template tag to text. SubObjName1 picks the group and FieldName picks the value;
    ''' SubObjName2 is not consulted here. Counts come back as plain digits and totals as currency,
    ''' e.g. 1234567 becomes $1,234,567; negatives use the parenthesised second pattern.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing

            Select Case SubObjName1
                Case "NumChildren"
                    Select Case FieldName
                        Case "Jt"
                            Result = NumChildren_J
                        Case "Cur"
                            Result = NumChildren_C
                    End Select
                Case "Total"
                    Select Case FieldName
                        Case "Jt"
                            Result = Format(JointTotal, "$#,##0;($-#,##0)")
                        Case "Cur"
                            Result = Format(CurrentTotal, "$#,##0;($-#,##0)")
                        Case "Mot"
                            Result = Format(MotherTotal, "$#,##0;($-#,##0)")
                        Case "Fat"
                            Result = Format(FatherTotal, "$#,##0;($-#,##0)")
                        Case "Child"
                            Result = Format(ChildTotal, "$#,##0;($-#,##0)")
                    End Select
                ' An empty group name addresses the notes. Blank notes yield an empty string,
                ' which is not Nothing and so does not throw.
                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            If Trim(Notes).Length > 0 Then
                                Result = "CIS: Part D, A-B" & vbCrLf & Trim(Notes)
                            Else
                                Result = ""
                            End If
                        Case "Notes"
                            Result = Trim(Notes)
                    End Select
            End Select

            ' Result stays Nothing only when no group or field case matched, so an unknown tag
            ' throws instead of returning an empty value.
            If Result Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")

            Return Result
        End Get
    End Property

End Class
