'/**
' * CIS Worksheet - Sole Only BO
' */

Public Class Sole
    Implements IWorkSheetsXML

    ''' <summary>
    ''' The CaseManager supplies the dirty flag, the XML writer, the loading flag, the worksheet
    ''' collection and the data provider used for the poverty fixed value.
    ''' </summary>
    Private Manager_ As CaseManager
    Private WorksheetBO_ As Worksheet

    ''' <summary>
    ''' Empty by default, and the setter maps Nothing to "", so Notes never returns Nothing.
    ''' </summary>
    Private Notes_ As String = ""

    ''' <summary>
    ''' Keys accepted by GetFieldData; a key not handled there yields Nothing.
    ''' </summary>
    Private Const NetChildSupOblig As String = "NetCSOblig"
    Private Const CSObligWithODD As String = "CSObligWODD"
    Private Const CSObligWithoutODD As String = "CSObligWoODD"
    Private Const AdjustedCSOblig As String = "AdjCSOblig"

    Private Const Cust_SelfSupReserveTest As String = "c_SSRTest"
    Private Const NonCust_SelfSupReserveTest As String = "nc_SSRTest"
    Private Const MaxChildSupOblig As String = "MaxCSOblig"
    Private Const ChildSupOrder As String = "CSO"

    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            ' Nothing compares equal to "" here, so clearing already-empty notes does not mark the
            ' case dirty.
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = If(value, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NonCustodial obligation amount minus everything that party pays directly: child care,
    ''' insurance premium share, unreimbursed and court-approved health care, and parenting time;
    ''' e.g. 600 − 100 − 50 − 0 − 0 − 30 = 420, and the result may be negative.
    ''' </summary>
    Public ReadOnly Property NetChildSupportObligation() As Integer
        Get
            NetChildSupportObligation = 0
            With WorksheetBO_.NonCustodial
                NetChildSupportObligation = .ChildSupportObligationAmount - .ChildCareMain.NetWeeklyCareCost - .HealthCareMain.ChildsShareInsPremium.GetAmount - .HealthCareMain.UnreimbursedHealthCareExp.GetAmount - .HealthCareMain.CourtApprovedExp.GetAmount - .ParentingTimeExp
            End With
            Return NetChildSupportObligation
        End Get
    End Property

    ''' <summary>
    ''' DBNull unless IsODDTrue is set, which lets GetFieldData blank the row.
    ''' </summary>
    Public ReadOnly Property NetChildSupportObligationWithODD() As Object
        Get
            NetChildSupportObligationWithODD = DBNull.Value
            With WorksheetBO_
                If .IsODDTrue Then
                    NetChildSupportObligationWithODD = NetChildSupportObligation
                End If
            End With

            Return NetChildSupportObligationWithODD
        End Get
    End Property

    ''' <summary>
    ''' Copies the worksheet, zeroes the other-dependent child count and clears the override flag
    ''' for both parties, then reads the copy's Sole.NetChildSupportObligation; LoadingData is
    ''' lowered in Finally even on failure, and each read builds a new copy.
    ''' </summary>
    Public ReadOnly Property NetChildSupportObligationWithoutODD() As Object
        Get
            NetChildSupportObligationWithoutODD = DBNull.Value
            With WorksheetBO_
                If .IsODDTrue Then
                    Dim WkSheetWithoutODD As Worksheet = Nothing
                    Try
                        Manager_.LoadingData = True
                        WkSheetWithoutODD = New Worksheet("SoleCloned", Manager_.ChildSupportWorksheets, Manager_)
                        WkSheetWithoutODD.CopyCurrentWorkSheetData(WorksheetBO_)
                        With WkSheetWithoutODD
                            With .NonCustodial
                                .OverrideCSAmt = False
                                .OtherDependent.Group.NumOfChildren.Amount = 0
                            End With
                            With .Custodial
                                .OverrideCSAmt = False
                                .OtherDependent.Group.NumOfChildren.Amount = 0
                            End With
                            NetChildSupportObligationWithoutODD = .Sole.NetChildSupportObligation
                        End With
                    Catch Exp As Exception
                        Throw
                    Finally
                        Manager_.LoadingData = False
                        WkSheetWithoutODD = Nothing 'destroy
                    End Try
                End If
            End With

            Return NetChildSupportObligationWithoutODD
        End Get
    End Property

    ''' <summary>
    ''' Average of the with- and without-ODD amounts rounded through Format "0", e.g. (420 + 500) /
    ''' 2 = 460; DBNull when IsODDTrue is not set.
    ''' </summary>
    Public ReadOnly Property AdjustedChildSupportObligationWithODD() As Object
        Get
            AdjustedChildSupportObligationWithODD = DBNull.Value

            With WorksheetBO_
                If .IsODDTrue Then
                    AdjustedChildSupportObligationWithODD = Format((NetChildSupportObligation + NetChildSupportObligationWithoutODD) / 2, "0")
                End If
            End With

            Return AdjustedChildSupportObligationWithODD
        End Get
    End Property

    ''' <summary>
    ''' Integer form used by SelfSupportReserveNCP and ChildSupportOrder; under ODD every read
    ''' builds a worksheet copy.
    ''' </summary>
    Private ReadOnly Property AdjustedChildSupportObligation() As Integer
        Get
            Dim AdjustedARChildSupportObligation As Integer = 0
            With WorksheetBO_
                If .IsODDTrue Then
                    AdjustedARChildSupportObligation = Format((NetChildSupportObligation + NetChildSupportObligationWithoutODD) / 2, "0")
                Else
                    AdjustedARChildSupportObligation = NetChildSupportObligation
                End If
            End With

            Return AdjustedARChildSupportObligation
        End Get
    End Property

    ''' <summary>
    ''' The custodial reserve subtracts the custodial party's own ChildSupportObligationAmount from
    ''' its net income.
    ''' </summary>
    Public ReadOnly Property SelfSupportReserveCP() As Integer
        Get
            SelfSupportReserveCP = 0
            With WorksheetBO_.Custodial
                SelfSupportReserveCP = .NetIncome - .ChildSupportObligationAmount
            End With
            Return SelfSupportReserveCP
        End Get
    End Property

    Public ReadOnly Property SelfSupportReserveNCP() As Integer
        Get
            SelfSupportReserveNCP = 0
            SelfSupportReserveNCP = WorksheetBO_.NonCustodial.NetIncome - AdjustedChildSupportObligation
            Return SelfSupportReserveNCP
        End Get
    End Property

    ''' <summary>
    ''' The non-short-circuit And evaluates both reserves against POVERTY_105_AMT; e.g. with 1000, a
    ''' CP reserve of 1500 and an NCP reserve of 900, the cap is NCP net income minus 1000,
    ''' otherwise DBNull.
    ''' </summary>
    Public ReadOnly Property ObligorMaxSupport() As Object
        Get
            ObligorMaxSupport = DBNull.Value
            Dim Pov105 As Integer = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_105_AMT.ToString)
            If (SelfSupportReserveCP > Pov105 And SelfSupportReserveNCP < Pov105) Then
                ObligorMaxSupport = WorksheetBO_.NonCustodial.NetIncome - Pov105
            End If

            Return ObligorMaxSupport
        End Get
    End Property

    ''' <summary>
    ''' Same poverty test as ObligorMaxSupport: when it passes the order is the cap, otherwise the
    ''' adjusted obligation, which is not clamped and may be negative.
    ''' </summary>
    Public ReadOnly Property ChildSupportOrder() As Integer
        Get
            ChildSupportOrder = 0
            Dim Pov105 As Integer = Manager_.DataProvider.GetFixedValue(VersionDataProvider.FixedValCol.POVERTY_105_AMT.ToString)
            If (SelfSupportReserveCP > Pov105 And SelfSupportReserveNCP < Pov105) Then
                ChildSupportOrder = WorksheetBO_.NonCustodial.NetIncome - Pov105
            Else
                ChildSupportOrder = AdjustedChildSupportObligation
            End If

            Return ChildSupportOrder
        End Get
    End Property

    ''' <summary>
    ''' Copies only Notes, through the setter, so a different value marks the case dirty.
    ''' </summary>
    Public Sub ImportData(ByVal SoleBO As Sole)
        With SoleBO
            Notes = .Notes
        End With
    End Sub

    'Save data to XML
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        ' Writes one empty "sole_only" element with a notes attribute at the writer's current
        ' position.
        With Manager_.TextWriter
            .WriteStartElement("sole_only")
            .WriteAttributeString("notes", Notes)
            .WriteEndElement()
        End With
    End Sub


    ''' <summary>
    ''' Object-valued amounts are checked for DBNull here and blanked, then converted with CDbl
    ''' before ZeroAmountToBlank; an unmatched key returns Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Field_Data As String = Nothing
            With Me
                Select Case FieldName
                    Case NetChildSupOblig
                        Field_Data = ZeroAmountToBlank(.NetChildSupportObligation, "$#,##0;($-#,##0)")

                    Case CSObligWithODD
                        Dim CSObligWithODDObject As Object = .NetChildSupportObligationWithODD
                        If CSObligWithODDObject Is DBNull.Value Then
                            Field_Data = ""
                        Else
                            Field_Data = ZeroAmountToBlank(CDbl(CSObligWithODDObject), "$#,##0;($-#,##0)")
                        End If

                    Case CSObligWithoutODD
                        Dim CSObligWithoutODDObject As Object = .NetChildSupportObligationWithoutODD
                        If CSObligWithoutODDObject Is DBNull.Value Then
                            Field_Data = ""
                        Else
                            Field_Data = ZeroAmountToBlank(CDbl(CSObligWithoutODDObject), "$#,##0;($-#,##0)")
                        End If

                    Case AdjustedCSOblig
                        Dim AdjustedOblgObject As Object = .AdjustedChildSupportObligationWithODD
                        If AdjustedOblgObject Is DBNull.Value Then
                            Field_Data = ""
                        Else
                            Field_Data = ZeroAmountToBlank(CDbl(AdjustedOblgObject), "$#,##0;($-#,##0)")
                        End If

                    Case Cust_SelfSupReserveTest
                        Field_Data = ZeroAmountToBlank(.SelfSupportReserveCP, "$#,##0;($-#,##0)")

                    Case NonCust_SelfSupReserveTest
                        Field_Data = ZeroAmountToBlank(.SelfSupportReserveNCP, "$#,##0;($-#,##0)")

                    Case MaxChildSupOblig
                        Dim MaxSupportObject As Object = .ObligorMaxSupport
                        If MaxSupportObject Is DBNull.Value Then
                            Field_Data = ""
                        Else
                            Field_Data = ZeroAmountToBlank(CDbl(MaxSupportObject), "$#,##0;($-#,##0)")
                        End If

                    Case ChildSupOrder
                        Field_Data = ZeroAmountToBlank(.ChildSupportOrder, "$#,##0;($-#,##0)")

                        'Notes
                    Case "Notes_Label"
                        ' The fixed heading and line break are added only when the trimmed notes
                        ' are non-empty.
                        If Notes.Trim.Length > 0 Then
                            Field_Data = "CIS WORKSHEET – Sole" & ControlChars.CrLf & Notes.Trim
                        Else
                            Field_Data = ""
                        End If
                    Case "Notes"
                        Field_Data = Notes.Trim
                End Select
            End With
            Return (Field_Data)
        End Get
    End Property

End Class
