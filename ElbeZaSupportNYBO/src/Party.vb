' Models one side of a spousal worksheet: each party owns an income object and a deduction object,
' and recomputes its net income whenever either one raises its change event. The recomputation
' also rewrites both parties' income percentages from the worksheet's combined net income, so a
' change on one side updates the other side's share. Save wraps the XML of both child objects
' under a caller-named element in the manager's shared writer, and GetFieldData maps field tags to
' display strings. Plaintiff and Defendant add nothing beyond their constructors.
Imports System.Xml

Imports System.ComponentModel

Public MustInherit Class Party
    Implements INotifyPropertyChanged
#Region "event"
    Friend Event OnNetIncomeChanged()
    Public Event OnSupportOrderChanged()
    Friend Event RefereshWorksheetWarning()
#End Region
#Region "member_variables"
    Protected Manager_ As CaseManager
    Protected WorksheetBO_ As SpousalWS

    ''' <summary>
    ''' WithEvents lets OnIncomeChanged handle the change events of these two objects.
    ''' </summary>
    WithEvents SpouseIncome_ As SpouseIncome
    WithEvents SpouseDeduction_ As SpouseDeduction
    Private NetIncome_ As Integer = 0
    Private IncomePercentage_ As Double = 0.00
#End Region


#Region "constructor"

    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As SpousalWS)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        SpouseIncome_ = New SpouseIncome(Manager_, Me)
        SpouseDeduction_ = New SpouseDeduction(Manager_)
    End Sub
#End Region
#Region "Rule Property"

    Protected WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ IsNot Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub


#End Region
#Region "Public Property"
    Public ReadOnly Property SpousalIncome() As SpouseIncome
        Get
            Return SpouseIncome_

        End Get
    End Property

    Public ReadOnly Property SpousalDeduction() As SpouseDeduction
        Get
            Return SpouseDeduction_
        End Get
    End Property

    ''' <summary>
    ''' The private setter marks the case dirty only on a real change; CalculatNetIncome writes the
    ''' field directly and so does not mark it.
    ''' </summary>
    Public Property NetIncome() As Integer
        Get
            Return NetIncome_
        End Get
        Private Set(ByVal Value As Integer)
            If NetIncome_ <> Value Then
                NetIncome_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

    Public Property IncomePercentage() As Double
        Get
            Return IncomePercentage_
        End Get
        Private Set(ByVal Value As Double)
            If IncomePercentage_ <> Value Then
                IncomePercentage_ = Value
                MarkDirty = True
            End If
        End Set
    End Property

#End Region
#Region "Private Method"

#Region "Save"

    Friend Sub CalculatNetIncome()
        NetIncome_ = SpouseIncome_.Total - SpouseDeduction_.Total
        Dim Total As Integer = WorksheetBO_.NetConbinedIncome
        ' A zero combined total sets both shares to 0 and avoids dividing by zero.
        If Total = 0 Then
            With WorksheetBO_
                .Plaintiff.IncomePercentage = Format(0, "0.00")
                .Defendant.IncomePercentage = Format(0, "0.00")
            End With
        Else

            ' Format rounds to two decimals and the string converts back to Double; for example, a
            ' net income of 30000 out of 120000 gives 25.00.
            WorksheetBO_.Plaintiff.IncomePercentage = Format((WorksheetBO_.Plaintiff.NetIncome / WorksheetBO_.NetConbinedIncome) * 100, "0.00")
            With WorksheetBO_
                ' The defendant's share is the complement, so the two shares add to 100, for
                ' example 75.00 beside 25.00.
                .Defendant.IncomePercentage = Format(100 - .Plaintiff.IncomePercentage, "0.00")
            End With
        End If

        ' Listeners are not notified while the manager is loading data.
        If Not Manager_.LoadingData Then
            RaiseEvent OnNetIncomeChanged()
            NotifyPropertyChanged("NetIncome")
        End If
    End Sub


    Private Sub OnIncomeChanged() Handles SpouseIncome_.GrossIncomeChanged, SpouseDeduction_.DeductionChanged
        CalculatNetIncome()
    End Sub
#End Region
#End Region

#Region "Public Method"
#Region "Save"

    Public Sub Save(ByVal compName As String)
        Dim xmlWriter As XmlTextWriter
        xmlWriter = Manager_.TextWriter
        xmlWriter.WriteStartElement(compName)
        SpouseIncome_.SaveData()
        SpouseDeduction_.SaveData()
        xmlWriter.WriteEndElement()
        xmlWriter = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Values go through the property setters, so the case is marked dirty only for fields that
    ''' differ.
    ''' </summary>
    Friend Sub ImportData(ByVal PartyBO As Party)
        With PartyBO
            SpousalIncome.ImportData(.SpousalIncome)
            SpousalDeduction.ImportData(.SpousalDeduction)
            NetIncome = .NetIncome
            IncomePercentage = .IncomePercentage
        End With

    End Sub

    ''' <summary>
    ''' SubObjName picks the source: SI for income, SD for deductions, and an empty string for this
    ''' party's own NetIncome and IncomePct tags.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim Value As String = Nothing
            Select Case SubObjName
                Case "SI"
                    Value = SpousalIncome(FieldName)
                Case "SD"
                    Value = SpousalDeduction(FieldName)
                Case ""
                    Select Case FieldName
                        Case Is = "NetIncome"
                            ' For example, 1234 formats as $1,234.
                            Value = Format(NetIncome, "$#,##0;($-#,##0)")
                        Case Is = "IncomePct"
                            Value = Format(IncomePercentage, "0.00") & "%"
                    End Select
            End Select
            ' Any combination that leaves Value as Nothing, including an unknown SubObjName,
            ' raises an exception naming the field.
            If Value Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return Value
        End Get
    End Property

#End Region

End Class

Public Class Plaintiff
    Inherits Party

    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As SpousalWS)
        MyBase.New(Manager, WorksheetBO)
    End Sub
End Class

Public Class Defendant
    Inherits Party

    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As SpousalWS)
        MyBase.New(Manager, WorksheetBO)
    End Sub
End Class
