' Holds one worksheet's basic settings (default flag, equal parenting, custodial parent, total
' overnights, child counts and notes) and keeps the parent Worksheet's calculations in step when
' they change. Setters mark the case manager dirty, call recalculation methods on the parent's
' WSCommon, Husband and Wife objects, and then raise events for listeners. Only one worksheet in
' the manager's list is meant to be the default: making one default clears the others through
' ClearDefaultWorksheet, which uses InternallCall so that their flag can be turned off. SaveData
' writes attributes to the manager's shared XML writer, and ImportData copies another instance
' through the setters, so the same side effects run.
Imports System.ComponentModel

Public Class WorkSheetBasicInfo
    Implements IWorkSheetsXML
    Implements INotifyPropertyChanged

    Private ParentBO_ As Worksheet
    Private Manager_ As CaseManager
    Friend Event RefereshWorksheetWarning()

    Private CustodialParentIs_ As Common.CustodialParent = Common.CustodialParent.Mother
    Private IsDefault_ As Boolean = False
    Private ISEqualParenting_ As Boolean = False
    ''' <summary>
    ''' IsDefault accepts False only while this is True; ClearDefaultWorksheet sets it just around
    ''' that assignment.
    ''' </summary>
    Private InternallCall_ As Boolean = False 'Used when Marking a Default WorkSheet
    ''' <summary>
    ''' Starts at 365 in the constructor; the setter pushes the whole total to Wife and zero to
    ''' Husband.
    ''' </summary>
    Private NumOfOverNights_Total_ As Integer
    ''' <summary>
    ''' Declared WithEvents so that amount changes reach the recalculation handlers at the end of
    ''' the class.
    ''' </summary>
    Private WithEvents ChildThisGuidelines_ As SupportAZNumericAmount
    Private WithEvents ChildThisGuidelinesOver12_ As SupportAZNumericAmount
    Private Notes_ As String = ""
    Private IncomeNotes_ As String = ""


    ''' <summary>
    ''' The 365 goes straight into the field and bypasses the setter, so the parent's Husband and
    ''' Wife are not touched during construction.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        Manager_ = Manager
        ParentBO_ = Parent
        ChildThisGuidelines_ = New SupportAZNumericAmount(Manager)
        ChildThisGuidelinesOver12_ = New SupportAZNumericAmount(Manager)
        NumOfOverNights_Total_ = 365
    End Sub
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    ''' <summary>
    ''' Sets the field directly, so unlike the IsDefault setter it neither marks the case dirty nor
    ''' raises DefaultWSChanged.
    ''' </summary>
    Friend Sub MarkAsDefaultWorkSheet()
        ClearDefaultWorksheet()
        IsDefault_ = True
    End Sub
    Public Event DefaultWSChanged(ByVal Value As Boolean)
    Public Property IsDefault() As Boolean
        Get
            Return IsDefault_
        End Get
        Set(ByVal Value As Boolean)

            ' True always wins and clears the other defaults. False is stored only when
            ' InternallCall is set. Otherwise the flag stays True, yet DefaultWSChanged still
            ' fires with that unchanged value.
            If IsDefault_ <> Value Then
                If Value Then
                    MarkDirty = True

                    ' Always Set THIS As 'Default' ..
                    ' THEREFORE If Any Other Worksheet is Deafult Clear It.
                    ClearDefaultWorksheet()
                    IsDefault_ = Value
                Else
                    If InternallCall_ Then
                        MarkDirty = True

                        ' Allow Value (False).
                        IsDefault_ = Value

                    End If
                End If

                RaiseEvent DefaultWSChanged(IsDefault_)
            End If

        End Set
    End Property

    Public Event EqualParenting()
    Public Event OnEqualParentingChanged()
    Public Property ISEqualParenting() As Boolean
        Get
            Return ISEqualParenting_
        End Get
        Set(ByVal Value As Boolean)
            ' Runs before the change check, so PTTableAFlag is set whenever the value goes from
            ' True to False.
            If (ISEqualParenting_ And Not Value) Then
                ParentBO_.WSCommon.PTTableAFlag = True
            End If
            If ISEqualParenting_ <> Value Then

                MarkDirty = True

                ISEqualParenting_ = Value

                ' Fixed order: each parent's net child care first, then the combined child care,
                ' the NCP overnights and the preliminary support amount.
                ParentBO_.Husband.ChildCare.CalcNetCCC()
                ParentBO_.Wife.ChildCare.CalcNetCCC()

                ParentBO_.WSCommon.CalComNetChildCareCosts()
                ParentBO_.WSCommon.SetNCPOvernight()
                ParentBO_.WSCommon.CalPrelimarySupAmt()

                NotifyPropertyChanged("ISEqualParenting")
                RaiseEvent OnEqualParentingChanged()
            End If
        End Set
    End Property
    Friend Event CustodialParentChanged()
    Public Property CustodialParentIs() As Common.CustodialParent
        Get
            Return CustodialParentIs_
        End Get
        Set(ByVal Value As Common.CustodialParent)
            ' Notifies "DisplayCustodialParentIs" rather than this property's name, because that
            ' display text is derived from this value.
            If CustodialParentIs_ <> Value Then
                CustodialParentIs_ = Value
                NotifyPropertyChanged("DisplayCustodialParentIs")
                RaiseEvent CustodialParentChanged()
            End If
        End Set
    End Property
    Public ReadOnly Property DisplayCustodialParentIs() As String
        Get
            Dim Result As String = ""
            ' Equal parenting overrides the custodial parent in the text; otherwise the enum name
            ' is shown, for example "Mother".
            If ISEqualParenting Then
                Result = "Equal Parenting"
            Else
                Result = CustodialParentIs.ToString
            End If

            Return Result
        End Get
    End Property
    Public Property InternallCall() As Boolean
        Get
            Return InternallCall_
        End Get
        Set(ByVal Value As Boolean)
            If InternallCall_ <> Value Then
                MarkDirty = True
                InternallCall_ = Value
            End If
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Notes_
        End Get

        Set(ByVal Value As String)
            ' Unchanged text is a no-op, so the case is not marked dirty without a change.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If

        End Set
    End Property
    Public Property IncomeNotes() As String
        Get
            Return IncomeNotes_
        End Get

        Set(ByVal Value As String)
            If IncomeNotes_ <> Value Then
                MarkDirty = True
                IncomeNotes_ = Value
            End If

        End Set
    End Property
    Friend Event OverNightsChanged()
    Public Property NumOfOverNights_Total() As Integer
        Get
            Return NumOfOverNights_Total_
        End Get
        Set(ByVal Value As Integer)
            ' A total of 365 gives Wife 365 and Husband 0. This setter does not mark the case
            ' dirty, and the change notice is suppressed while the manager is loading data.
            If NumOfOverNights_Total_ <> Value Then
                NumOfOverNights_Total_ = Value
                'WIFE OverNights will be Total - NCP Over Nights
                ParentBO_.Wife.NumOfOverNights = NumOfOverNights_Total_

                ParentBO_.Husband.NumOfOverNights = 0

                If Not Manager_.LoadingData Then
                    NotifyPropertyChanged("NumOfOverNights_Total")
                End If

            End If

        End Set
    End Property
    Public ReadOnly Property ChildThisGuidelines() As SupportAZNumericAmount
        Get
            Return ChildThisGuidelines_
        End Get
    End Property
    Public ReadOnly Property ChildThisGuidelinesOver12() As SupportAZNumericAmount
        Get
            Return ChildThisGuidelinesOver12_
        End Get
    End Property
    ''' <summary>
    ''' Father only when Husband has strictly more overnights; a tie such as 182 against 182 gives
    ''' Mother.
    ''' </summary>
    Friend Sub CustodialParent()
        If ParentBO_.Husband.NumOfOverNights > ParentBO_.Wife.NumOfOverNights Then
            CustodialParentIs = Common.CustodialParent.Father
        Else
            CustodialParentIs = Common.CustodialParent.Mother
        End If

    End Sub
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        Dim Writer As System.Xml.XmlTextWriter = Manager_.TextWriter

        Writer.WriteStartElement("worksheetBasicInfo")
        ' The Boolean and Integer values become text through Visual Basic's implicit conversion,
        ' for example "True" or "365". CustodialParentIs is not written.
        Writer.WriteAttributeString("Default", IsDefault)
        Writer.WriteAttributeString("equalparenting", ISEqualParenting)

        Writer.WriteAttributeString("numofovernight_total", NumOfOverNights_Total)

        ' These write attributes on the still-open worksheetBasicInfo element, so they must come
        ' before WriteEndElement.
        ChildThisGuidelines.SaveAttribute("childinthisguidline")
        ChildThisGuidelinesOver12.SaveAttribute("childinthisguidlineover12")
        Writer.WriteAttributeString("Notes", Notes)
        Writer.WriteAttributeString("IncomeNotes", IncomeNotes)

        Writer.WriteEndElement()
        Writer = Nothing
    End Sub
    Private Const BasicNotesLblValue As String = "WorkSheet Basic Info"
    Private Const IncDebNotesLblValue As String = "Income And Deductions"
    ''' <summary>
    ''' Default indexer that returns a labelled notes block. Notes of "  see file " give the label,
    ''' a newline and "see file". Blank notes give "", and an unknown field name gives Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case FieldName
                'Basic Info
                Case "wsBasicInfoNotes"
                    If Notes.Trim.Length > 0 Then
                        Result = BasicNotesLblValue + vbNewLine + Notes.Trim
                    Else
                        Result = ""
                    End If

                    'Income & Deb
                Case "wsIncNotes"
                    If IncomeNotes.Trim.Length > 0 Then
                        Result = IncDebNotesLblValue + vbNewLine + IncomeNotes.Trim
                    Else
                        Result = ""
                    End If
            End Select

            Return Result

        End Get
    End Property
    ''' <summary>
    ''' The order matters for side effects. Overnights reset Husband and Wife, the child amounts
    ''' trigger recalculations, and equal parenting comes last, so its recalculation chain uses the
    ''' imported values. IsDefault is not copied.
    ''' </summary>
    Friend Sub ImportData(ByVal BasicInfoBO As WorkSheetBasicInfo)
        With BasicInfoBO
            CustodialParentIs = .CustodialParentIs
            'The NumOfOverNights will Be Set from Xml File.

            NumOfOverNights_Total = .NumOfOverNights_Total

            ChildThisGuidelines.Amount = .ChildThisGuidelines.Amount
            ChildThisGuidelinesOver12.Amount = .ChildThisGuidelinesOver12.Amount

            ISEqualParenting = .ISEqualParenting
            Notes = .Notes
            IncomeNotes = .IncomeNotes
        End With
    End Sub

#Region " Default WorkSheet "

    ''' <summary>
    ''' Skips this worksheet by WorksheetID and tolerates a manager whose worksheet collection or
    ''' list is still Nothing. For each other default it turns InternallCall on, clears the flag and
    ''' turns InternallCall off again.
    ''' </summary>
    Friend Sub ClearDefaultWorksheet()
        If Not Manager_.ChildSupportWorksheets Is Nothing AndAlso Not Manager_.ChildSupportWorksheets.WorksheetsList Is Nothing Then
            For Each TmpBO As Worksheet In Manager_.ChildSupportWorksheets.WorksheetsList
                With TmpBO
                    If .WorksheetID <> ParentBO_.WorksheetID AndAlso .BasicInfo.IsDefault Then
                        .BasicInfo.InternallCall = True
                        .BasicInfo.IsDefault = False
                        .BasicInfo.InternallCall = False

                    End If

                End With
            Next
        End If
    End Sub
#End Region

    ''' <summary>
    ''' ChildThisGuidelines_ is also handled below, so one change to it recalculates basic support,
    ''' tax credit and the teen adjustment, and it raises RefereshWorksheetWarning twice.
    ''' </summary>
    Private Sub ChildThisGuidelines__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildThisGuidelines_.AmountChanged
        ParentBO_.WSCommon.CalcBasicSupport()
        ParentBO_.WSCommon.CalcTaxCredit()
        RaiseEvent RefereshWorksheetWarning()
    End Sub
    ''' <summary>
    ''' Either child count recomputes the teen child expenses adjustment.
    ''' </summary>
    Private Sub ReCalOnChildrenChange__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildThisGuidelinesOver12_.AmountChanged, ChildThisGuidelines_.AmountChanged
        ParentBO_.WSCommon.CalComTeenChildExpensesAdjustment()
        RaiseEvent RefereshWorksheetWarning()
    End Sub


End Class
