' Holds the case's attorney details: docket number, which side the attorney acts for, whether the
' plaintiff is husband or wife, preparer roles A, B and C, the prepared date and a derived
' attorney party. Each setter sets the manager's dirty flag only when the value changes. Changing
' AttorneyFor or PlaintiffIs runs UpdatePreparerStatus, which recomputes the preparer roles,
' refreshes PartD, rederives AttParty through SetAttoryParty and raises PreparerStatusChanged.
' Save writes a subset of these values through the manager's TextWriter, and GetFieldData resolves
' print tags from this object and the manager's attorney and party records.
Option Explicit On 
Option Strict On

Public Class grpAttorney
    Private Manager_ As CaseManager
    Public Event PreparerStatusChanged As EventHandler

    Private DocketNo_ As String = ""
    ''' <summary>
    ''' These Integer fields hold values of the Common enums named in their initializers and are
    ''' cast back to those enums for comparison and printing.
    ''' </summary>
    Private AttorneyFor_ As Integer = Common.AttForType.Plaintiff
    Private PlaintiffIs_ As Integer = Common.Plaintiff_Is_Type.Husband

    Private Preparer_A_Is_ As Integer = Common.Preparer_A_Or_B_Type.None
    Private Preparer_B_Is_ As Integer = Common.Preparer_A_Or_B_Type.None
    ''' <summary>
    ''' UpdatePreparerStatus later assigns Cust_Parent_Is_Type values, cast to Integer, to this
    ''' field.
    ''' </summary>
    Private Preparer_C_Is_ As Integer = Common.Preparer_C_Type.None

    Friend Sub New(ByVal Parent As CaseManager)

        Manager_ = Parent
    End Sub
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property


    Public Property DocketNo() As String
        Get
            Return DocketNo_
        End Get
        Set(ByVal Value As String)
            If DocketNo_ <> value Then
                MarkDirty = True
                DocketNo_ = value
            End If
        End Set
    End Property

    Public Property AttorneyFor() As Integer
        Get
            Return AttorneyFor_
        End Get
        Set(ByVal Value As Integer)
            If Not AttorneyFor_.Equals(value) Then
                MarkDirty = True

                AttorneyFor_ = value

                'update preparer A,B while changing attorneyFor
                UpdatePreparerStatus()

                ' UpdatePreparerStatus has already run SetAttoryParty, so this second call finds
                ' AttParty unchanged and its setter does nothing.
                SetAttoryParty()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derived from AttorneyFor and PlaintiffIs by SetAttoryParty; a value set directly lasts only
    ''' until either of those changes.
    ''' </summary>
    Private AttParty_ As Common.AttorneyParty = Common.AttorneyParty.Plaintiff
    Public Property AttParty() As Common.AttorneyParty
        Get
            Return AttParty_
        End Get
        Set(ByVal value As Common.AttorneyParty)
            If Not AttParty_.Equals(value) Then
                MarkDirty = True
                AttParty_ = value

                SetAttoryParty()
            End If
        End Set

    End Property

    Public Property PlaintiffIs() As Integer
        Get
            Return PlaintiffIs_
        End Get
        Set(ByVal Value As Integer)
            If Not PlaintiffIs_.Equals(value) Then
                MarkDirty = True
                PlaintiffIs_ = value

                'update preparer A,B while changing plaintiffIs
                UpdatePreparerStatus()


                ' check if any thing changed in plaintiff is field to refresh debtservice values
                Manager_.PartD.PartDC.Personal.UpdateDebtServiceTotals()

                SetAttoryParty()
            End If
        End Set
    End Property

    Public Property Preparer_A_Is() As Integer
        Get
            Return Preparer_A_Is_
        End Get
        Set(ByVal Value As Integer)

            ' Only compares and stores, with no recomputation; UpdatePreparerStatus overwrites A
            ' on every change of AttorneyFor or PlaintiffIs.
            If Not Preparer_A_Is_.Equals(value) Then
                MarkDirty = True
                Preparer_A_Is_ = value

            End If
        End Set
    End Property

    Public Property Preparer_B_Is() As Integer
        Get
            Return Preparer_B_Is_
        End Get
        Set(ByVal Value As Integer)
            If Not Preparer_B_Is_.Equals(value) Then
                MarkDirty = True
                Preparer_B_Is_ = value

            End If
        End Set
    End Property


    Public Property Preparer_C_Is() As Integer
        Get
            Return Preparer_C_Is_
        End Get
        Set(ByVal Value As Integer)

            If Not Preparer_C_Is_.Equals(value) Then
                MarkDirty = True
                Preparer_C_Is_ = value

            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds a date with no time part, because the setter round-trips through the short date
    ''' string; Date.MinValue stands for no date.
    ''' </summary>
    Private DatePrepared_ As Date = Date.MinValue
    Private DatePreparedExists_ As Boolean = False
    Public Property DatePrepared() As Date
        Get
            ' Round-trips through the current culture's short date format, which drops any time of
            ' day.
            Return CDate(DatePrepared_.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            ' Compares short date strings only, so two times on the same day count as no change
            ' and do not mark the case dirty.
            If Not DatePrepared_.ToShortDateString.Equals(value.ToShortDateString) Then
                MarkDirty = True
                DatePrepared_ = CDate(value.ToShortDateString)
            End If
        End Set
    End Property
    Public Property DatePreparedExists() As Boolean
        Get
            ' Derived from the stored date rather than DatePreparedExists_, so setting True alone
            ' still reads back False until a date other than Date.MinValue is assigned.
            Return Not (DatePrepared_.ToShortDateString.Equals(Date.MinValue.ToShortDateString))
        End Get
        Set(ByVal Value As Boolean)
            If Not DatePreparedExists_.Equals(value) Then
                MarkDirty = True
                DatePreparedExists_ = value
            End If

            If DatePreparedExists_ = False Then
                ' Clearing the flag resets the date through the DatePrepared setter, which marks
                ' dirty only if a date had been set.
                DatePrepared = CDate(Date.MinValue.ToShortDateString)
            End If
        End Set
    End Property

    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("attorneyInfo")
            ' The enum-backed integers are written as numbers; AttParty and the preparer roles are
            ' not part of this element.
            .WriteAttributeString("attfor", CType(AttorneyFor, String))
            .WriteAttributeString("plaintiff_is", CType(PlaintiffIs, String))
            .WriteAttributeString("docketNo", DocketNo)
            ' The date converts to text under the current culture, and since it carries no time
            ' only the date is written.
            .WriteAttributeString("fileopen_date", CType(DatePrepared, String))
            .WriteEndElement()
        End With
    End Sub

    Friend Sub UpdatePreparerStatus()
        ' update preparer A and B based on plaintiff_is and attorneyFor
        If AttorneyFor = Common.AttForType.Defendant Or AttorneyFor = Common.AttForType.Contempt_Defendant Then
            Preparer_A_Is = Common.Preparer_A_Or_B_Type.Husband
        Else
            Preparer_A_Is = Common.Preparer_A_Or_B_Type.Wife
        End If


        ' B is the opposite of the plaintiff when A is Wife and the same as the plaintiff when A
        ' is Husband; for example AttorneyFor Plaintiff with PlaintiffIs Wife gives A Wife and B
        ' Husband. A PlaintiffIs that is neither value leaves B unchanged.
        If Preparer_A_Is = Common.Preparer_A_Or_B_Type.Wife Then
            If PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                Preparer_B_Is = Common.Preparer_A_Or_B_Type.Wife
            ElseIf PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                Preparer_B_Is = Common.Preparer_A_Or_B_Type.Husband
            End If
        End If
        If Preparer_A_Is = Common.Preparer_A_Or_B_Type.Husband Then
            If PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                Preparer_B_Is = Common.Preparer_A_Or_B_Type.Husband
            ElseIf PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                Preparer_B_Is = Common.Preparer_A_Or_B_Type.Wife
            End If
        End If

        ' Preparer C depends on the default child support worksheet and stays unchanged when there
        ' is none or its custodial parent is neither husband nor wife.
        Dim defaultWorksheet As Worksheet = Nothing
        If Not Manager_.ChildSupportWorksheets Is Nothing AndAlso _
            Not Manager_.ChildSupportWorksheets.WorksheetsList Is Nothing Then
            defaultWorksheet = Manager_.ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet()
        End If

        If defaultWorksheet Is Nothing = False Then
            ' With A Wife, C copies the custodial parent; with A Husband it takes the other
            ' parent, so a custodial Husband gives C Wife.
            If Preparer_A_Is = Common.Preparer_A_Or_B_Type.Wife Then
                If defaultWorksheet.CaseInfo.CustodialParentIs = Common.Cust_Parent_Is_Type.Husband Then
                    Preparer_C_Is = CType(Common.Cust_Parent_Is_Type.Husband, Integer)
                ElseIf defaultWorksheet.CaseInfo.CustodialParentIs = Common.Cust_Parent_Is_Type.Wife Then
                    Preparer_C_Is = CType(Common.Cust_Parent_Is_Type.Wife, Integer)
                End If
            End If
            If Preparer_A_Is = Common.Preparer_A_Or_B_Type.Husband Then
                If defaultWorksheet.CaseInfo.CustodialParentIs = Common.Cust_Parent_Is_Type.Husband Then
                    Preparer_C_Is = CType(Common.Cust_Parent_Is_Type.Wife, Integer)
                ElseIf defaultWorksheet.CaseInfo.CustodialParentIs = Common.Cust_Parent_Is_Type.Wife Then
                    Preparer_C_Is = CType(Common.Cust_Parent_Is_Type.Husband, Integer)
                End If

            End If
        End If


        ' Runs even when no role changed, so each AttorneyFor or PlaintiffIs change refreshes
        ' PartD and raises PreparerStatusChanged, with Nothing as sender and arguments.
        Manager_.PartD.UpdateChildren()
        SetAttoryParty()
        RaiseEvent PreparerStatusChanged(Nothing, Nothing)
    End Sub

    Private Sub SetAttoryParty()
        '0=none ,1=plaintiff,2=defendant,3=contemp_pltf,4=contemt_df

        Select Case AttorneyFor

            ' AttParty becomes Plaintiff when acting for the plaintiff side with PlaintiffIs
            ' Husband, or for the defendant side with PlaintiffIs anything else; for example
            ' Defendant with PlaintiffIs Wife gives Plaintiff, and Plaintiff with PlaintiffIs Wife
            ' gives Defendant. AttorneyFor values outside these four leave AttParty as it was.
            Case Common.AttForType.Plaintiff, Common.AttForType.Contempt_Plaintiff
                If PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                    AttParty = Common.AttorneyParty.Plaintiff
                Else
                    AttParty = Common.AttorneyParty.Defendant
                End If

            Case Common.AttForType.Defendant, Common.AttForType.Contempt_Defendant
                If PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                    AttParty = Common.AttorneyParty.Defendant
                Else
                    AttParty = Common.AttorneyParty.Plaintiff
                End If
        End Select


    End Sub

    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get

            ' SubObjName is not used; a tag not listed below, or a lookup that yields Nothing,
            ' ends in the exception at the bottom.
            Dim sAns As String = Nothing

            Select Case FieldName
                Case "Name"
                    sAns = Manager_.AttorneyInfoBO.Name1
                Case "Address"
                    sAns = Manager_.AttorneyInfoBO.Address(Common.AddressCombinedType.CommaSpaceMinusSeparated)
                Case "TelNo"
                    sAns = Manager_.AttorneyInfoBO.Phone
                Case "FaxNo"
                    sAns = Manager_.AttorneyInfoBO.Fax
                Case "AttorneyFor"
                    ' Enum ToString gives the member name for a defined value and the plain number
                    ' otherwise.
                    sAns = (CType(AttorneyFor, Common.AttForType)).ToString
                Case "Plaintiff"
                    With Manager_.PlaintiffInfoBO
                        sAns = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With
                Case "Defendant"
                    With Manager_.DefendantInfoBO
                        sAns = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With
                Case "DocketNo"
                    sAns = DocketNo
                Case "County"
                    sAns = Manager_.PrintBO.GetCountyDescription(CType(Manager_.AttorneyInfoBO.CaseCounty, Common.County)).ToString
                Case "CISOf"
                    ' Reads AttorneyFor from the manager's GroupAttorney and compares it with
                    ' GroupAttorneyParty values: Defendant or Respondent picks the defendant's
                    ' name, any other value the plaintiff's.
                    Select Case Manager_.GroupAttorney.AttorneyFor
                        Case Common.GroupAttorneyParty.Defendant, Common.GroupAttorneyParty.Respondent

                            With Manager_.DefendantInfoBO
                                sAns = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                            End With


                        Case Else

                            With Manager_.PlaintiffInfoBO
                                sAns = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                            End With

                    End Select


                Case "PreparerA"
                    ' Prints the Preparer_A_Type member name matching the stored integer.
                    sAns = (CType(Preparer_A_Is, Common.Preparer_A_Type)).ToString


                Case "WifeName"

                    ' The wife is the defendant when the plaintiff is the husband, and her name
                    ' puts MaidenName in the middle slot instead of the middle initial; a
                    ' PlaintiffIs that is neither value leaves sAns Nothing and throws.
                    Select Case Manager_.GroupAttorney.PlaintiffIs
                        Case Common.Plaintiff_Is_Type.Husband
                            With Manager_.DefendantInfoBO
                                sAns = Common.GetFullName(.Name1, .MaidenName, .Name2)
                            End With
                        Case Common.Plaintiff_Is_Type.Wife
                            With Manager_.PlaintiffInfoBO
                                sAns = Common.GetFullName(.Name1, .MaidenName, .Name2)
                            End With
                    End Select

                Case "HusbName"

                    ' Mirrors WifeName for the husband, using the middle initial.
                    Select Case Manager_.GroupAttorney.PlaintiffIs
                        Case Common.Plaintiff_Is_Type.Husband
                            With Manager_.PlaintiffInfoBO
                                sAns = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                            End With
                        Case Common.Plaintiff_Is_Type.Wife
                            With Manager_.DefendantInfoBO
                                sAns = Common.GetFullName(.Name1, .MiddleInitial, .Name2)
                            End With
                    End Select

            End Select

            If sAns Is Nothing Then
                Throw New Exception(FieldName + " Not a valid field tag.")
            Else
                Return sAns

            End If
        End Get
    End Property
End Class
