' Keeps the insurance answers and free-text notes of Part B and exposes them in two ways: typed
' properties for editing and a two-key default property for field lookup. Each yes/no answer is a
' YesNo built on the shared CaseManager, and the string setters flag the manager dirty only when
' the text changes. Save writes everything under a single part_b element through the manager's
' XmlTextWriter. GetFieldData resolves a sub-object and field name either locally, through a
' YesNo, or from the plaintiff's or defendant's employer records, chosen by the attorney's side.
Imports System.Xml
Imports ElbeZa.CIS.Common

Public Class PartB
    Private Manager_ As CaseManager
    Private Notes_ As String = ""
    Private InsAvailDesc_ As String = ""
    Private InsObtainedDesc_ As String = ""

    Private Medical_ As YesNo
    Private Dental_ As YesNo
    Private PrescriptionDrug_ As YesNo
    Private Life_ As YesNo
    Private Disability_ As YesNo
    Private InsObtained_ As YesNo
    Private InsAvailable_ As YesNo
    Private LitigantFiled_ As YesNo
    Private OtherDesc_ As String = ""

    ''' <summary>
    ''' All eight YesNo objects are created up front with the same manager, so the read-only
    ''' properties below never return Nothing.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Medical_ = New YesNo(Manager_)
        Dental_ = New YesNo(Manager_)
        PrescriptionDrug_ = New YesNo(Manager_)
        Life_ = New YesNo(Manager_)
        Disability_ = New YesNo(Manager_)
        InsObtained_ = New YesNo(Manager_)
        InsAvailable_ = New YesNo(Manager_)
        LitigantFiled_ = New YesNo(Manager_)
    End Sub

    ''' <summary>
    ''' Forwards to the manager; the setters below call it only when the new text differs from the
    ''' old.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Notes() As String
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning Nothing to an
            ' empty note neither marks dirty nor changes the field.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
        Get
            Return Notes_
        End Get
    End Property

    Public Property InsAvailDesc() As String
        Set(ByVal Value As String)
            If InsAvailDesc_ <> Value Then
                MarkDirty = True
                InsAvailDesc_ = Value
            End If

        End Set
        Get
            Return InsAvailDesc_
        End Get
    End Property

    Public Property InsObtainedDesc() As String
        Set(ByVal Value As String)
            If InsObtainedDesc_ <> Value Then
                MarkDirty = True
                InsObtainedDesc_ = Value
            End If

        End Set
        Get
            Return InsObtainedDesc_
        End Get
    End Property

    Public ReadOnly Property Medical() As YesNo
        Get
            Return Medical_
        End Get
    End Property

    Public ReadOnly Property Dental() As YesNo
        Get
            Return Dental_
        End Get
    End Property

    Public ReadOnly Property PrescriptionDrug() As YesNo
        Get
            Return PrescriptionDrug_
        End Get
    End Property

    Public ReadOnly Property Life() As YesNo
        Get
            Return Life_
        End Get
    End Property

    Public ReadOnly Property Disability() As YesNo
        Get
            Return Disability_
        End Get
    End Property

    Public ReadOnly Property InsAvailable() As YesNo
        Get
            Return InsAvailable_
        End Get
    End Property

    Public ReadOnly Property InsObtained() As YesNo
        Get
            Return InsObtained_
        End Get
    End Property

    Public ReadOnly Property LitigantFiled() As YesNo
        Get
            Return LitigantFiled_
        End Get
    End Property

    Public Event UserNeedRefresh()

    Public Sub Save()
        ' No writer is opened or flushed here; the output lands wherever the shared writer
        ' currently stands.
        Dim Output As XmlTextWriter = Manager_.TextWriter

        With Output
            .WriteStartElement("part_b")
            ' All three text attributes precede any child element, because XmlTextWriter rejects
            ' attributes once content has been written.
            .WriteAttributeString("notes", Notes)
            .WriteAttributeString("insuranceAvailable_desc", InsAvailDesc)
            .WriteAttributeString("insuranceThrough_desc", InsObtainedDesc)
            InsAvailable_.Save("insuranceAvailable")
            InsObtained_.Save("insuranceThrough")
            LitigantFiled.Save("litigantFiled")
            ' b1 is always written empty; nothing in this class fills it.
            .WriteStartElement("b1")
            .WriteEndElement() ' b1

            ' The five coverage answers are grouped under insuranceTypes, while the availability,
            ' source and litigant answers sit directly under part_b.
            .WriteStartElement("insuranceTypes")

            Medical_.Save("medical")
            Dental_.Save("dental")
            PrescriptionDrug_.Save("prescription_drug")
            Life_.Save("life")
            Disability_.Save("disability")

            .WriteEndElement() ' insuranceTypes

            .WriteEndElement() ' /part_b

        End With
    End Sub

    ''' <summary>
    ''' Returns a display value for a sub-object and field name and never returns Nothing: either a
    ''' string comes back or an exception is thrown. Example: ("Medical", some field) passes both
    ''' keys unchanged to the Medical YesNo, and ("", "Notes") returns the trimmed notes.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim RetVal As String = Nothing
            Select Case SubObjName
                Case "Emp1"
                    ' Employer data comes from the represented party: plaintiff for PLAINTIFF
                    ' or BOTH, defendant for DEFENDANT or THIRD_PARTY_DEFENDANT. Any other
                    ' AttorneyFor value falls through and throws.
                    ' EndNote marks the note of the employer printed: the screen's end-note keys
                    ' are PartB.Emp3.EN / Emp4.EN for the plaintiff's employers, Emp1 / Emp2 for the defendant's.
                    Select Case Manager_.GroupAttorney.AttorneyFor
                        Case Enums.eAttorneyFor.PLAINTIFF, Enums.eAttorneyFor.BOTH
                            Select Case FieldName
                                Case "Name"
                                    ' For Name, the employer record is queried through its own
                                    ' default property with the same two keys, while Address
                                    ' flattens the employer address to a single line.
                                    RetVal = Manager_.PlaintiffInfoBO.Employer1(SubObjName, FieldName)
                                Case "Address"
                                    RetVal = Manager_.PlaintiffInfoBO.Employer1.Address(Common.AddressCombinedType.AddrOneLine)
                                Case "EndNote"
                                    RetVal = Manager_.EndNotes.GetIndexValue("PartB.Emp3.EN")
                            End Select
                        Case Enums.eAttorneyFor.DEFENDANT, Enums.eAttorneyFor.THIRD_PARTY_DEFENDANT
                            Select Case FieldName
                                Case "Name"
                                    RetVal = Manager_.DefendantInfoBO.Employer1(SubObjName, FieldName)
                                Case "Address"
                                    RetVal = Manager_.DefendantInfoBO.Employer1.Address(Common.AddressCombinedType.AddrOneLine)
                                Case "EndNote"
                                    RetVal = Manager_.EndNotes.GetIndexValue("PartB.Emp1.EN")
                            End Select
                    End Select
                ' Emp2 follows the same side rule as Emp1 but reads the chosen party's second
                ' employer record.
                Case "Emp2"
                    Select Case Manager_.GroupAttorney.AttorneyFor
                        Case Enums.eAttorneyFor.PLAINTIFF, Enums.eAttorneyFor.BOTH
                            Select Case FieldName
                                Case "Name"
                                    RetVal = Manager_.PlaintiffInfoBO.Employer2(SubObjName, FieldName)
                                Case "Address"
                                    RetVal = Manager_.PlaintiffInfoBO.Employer2.Address(Common.AddressCombinedType.AddrOneLine)
                                Case "EndNote"
                                    RetVal = Manager_.EndNotes.GetIndexValue("PartB.Emp4.EN")
                            End Select
                        Case Enums.eAttorneyFor.DEFENDANT, Enums.eAttorneyFor.THIRD_PARTY_DEFENDANT
                            Select Case FieldName
                                Case "Name"
                                    RetVal = Manager_.DefendantInfoBO.Employer2(SubObjName, FieldName)
                                Case "Address"
                                    RetVal = Manager_.DefendantInfoBO.Employer2.Address(Common.AddressCombinedType.AddrOneLine)
                                Case "EndNote"
                                    RetVal = Manager_.EndNotes.GetIndexValue("PartB.Emp2.EN")
                            End Select
                    End Select
                ' Each of these cases hands both keys, unchanged, to the default property of the
                ' matching YesNo; if that returns Nothing, the check at the end throws.
                Case "InsThrough"
                    RetVal = InsObtained(SubObjName, FieldName)
                Case "Medical"
                    RetVal = Medical(SubObjName, FieldName)
                Case "Dental"
                    RetVal = Dental(SubObjName, FieldName)
                Case "PresDrug"
                    RetVal = PrescriptionDrug(SubObjName, FieldName)
                Case "Life"
                    RetVal = Life(SubObjName, FieldName)
                Case "Disability"
                    RetVal = Disability(SubObjName, FieldName)
                Case "InsAvail"
                    RetVal = InsAvailable(SubObjName, FieldName)
                Case "LitigantFiled"
                    RetVal = LitigantFiled(SubObjName, FieldName)
                ' An empty sub-object name selects the fields held directly by this class.
                Case ""
                    Select Case FieldName
                        Case "InsAvailDesc"
                            RetVal = InsAvailDesc
                        Case "OtherInsDesc"
                            ' OtherInsDesc maps to the insurance-obtained text.
                            RetVal = InsObtainedDesc
                        Case "Notes_Label"
                            ' A heading and a line break are added only when the trimmed notes are
                            ' non-blank. Blank notes give "" rather than Nothing, so no exception
                            ' follows. Example: notes "  call back " yield "CIS: Part B", a
                            ' newline, then "call back".
                            If Notes.Trim().Length > 0 Then RetVal = "CIS: Part B" & ControlChars.NewLine & Notes.Trim() Else RetVal = ""
                        Case "Notes"
                            RetVal = Notes.Trim()
                    End Select
            End Select
            ' Any unmatched sub-object or field name, or an attorney side outside the four
            ' handled, leaves RetVal as Nothing and throws here.
            If RetVal Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return RetVal
        End Get
    End Property

End Class
