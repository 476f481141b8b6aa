Imports System.ComponentModel

''' <summary>
''' Child-related costs one parent pays on a worksheet. A changed amount reruns the worksheet
''' lines built from it; the net child-care cost is the cost less the parent's tax credit.
''' </summary>
Public Class ChildCare
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The same manager is handed to all four amounts, and SaveData takes its XML writer from it.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' The four change handlers call WSCommon with no Nothing check, so WSCommon must be set before
    ''' any amount raises a change. CalcNetCCC checks it first.
    ''' </summary>
    Private WorksheetBO_ As Worksheet
    Private PartyBO_ As Party
    ''' <summary>
    ''' WithEvents lets each amount's AmountChanged and TBDChanged events reach the matching handler
    ''' below. The amounts are made once in the constructor and exposed read-only, so those handlers
    ''' stay attached.
    ''' </summary>
    Private WithEvents Med_Vis_Den_ChildCareCost_ As SupportAZCalcAmount
    Private WithEvents ChildCareCost_ As SupportAZCalcAmount
    Private WithEvents EducationExp_ As SupportAZCalcAmount
    Private WithEvents ExtraordinaryExp_ As SupportAZCalcAmount
    ''' <summary>
    ''' Changed only through TaxCredit. CalcNetCCC subtracts it from the child-care cost.
    ''' </summary>
    Private TaxCredit_ As Integer = 0
    ''' <summary>
    ''' Holds the last result of CalcNetCCC. It starts at 0, so a first calculation that gives 0
    ''' raises no events.
    ''' </summary>
    Private NetChildCareCost_ As Integer = 0
    ''' <summary>
    ''' Raised after PropertyChanged, and only when CalcNetCCC finds a new value.
    ''' </summary>
    Friend Event NetChildCareCostChanged()

    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet, ByVal PartyBO As Party)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO
        PartyBO_ = PartyBO
        Med_Vis_Den_ChildCareCost_ = New SupportAZCalcAmount(Manager_)
        ChildCareCost_ = New SupportAZCalcAmount(Manager_)
        EducationExp_ = New SupportAZCalcAmount(Manager_)
        ExtraordinaryExp_ = New SupportAZCalcAmount(Manager_)
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal Info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(Info))
    End Sub

    Public ReadOnly Property Med_Vis_Den_ChildCareCost() As SupportAZCalcAmount
        Get
            Return Med_Vis_Den_ChildCareCost_
        End Get
    End Property
    Public ReadOnly Property ChildCareCost() As SupportAZCalcAmount
        Get
            Return ChildCareCost_
        End Get
    End Property
    Public ReadOnly Property EducationExp() As SupportAZCalcAmount
        Get
            Return EducationExp_
        End Get
    End Property
    Public ReadOnly Property ExtraordinaryExp() As SupportAZCalcAmount
        Get
            Return ExtraordinaryExp_
        End Get
    End Property

    Public Property TaxCredit() As Integer
        Get
            Return TaxCredit_
        End Get
        Set(ByVal Value As Integer)
            ' Notifies only on a real change. The setter does not rerun CalcNetCCC, so the net
            ' cost keeps its old value until CalcNetCCC is called.
            If TaxCredit_ <> Value Then
                TaxCredit_ = Value
                NotifyPropertyChanged("TaxCredit")
            End If
        End Set
    End Property

    Public ReadOnly Property NetChildCareCost() As Integer
        Get
            Return NetChildCareCost_
        End Get
    End Property

    ''' <summary>
    ''' Net child-care cost = child-care cost - tax credit; only a change is announced and carried
    ''' into the worksheet's combined line and the parents' subtotals.
    ''' </summary>
    Friend Sub CalcNetCCC()
        ' For example, a cost of 500 and a credit of 120 give 380. A credit of 150 on a cost of
        ' 100 gives -50, since nothing clamps the result at zero.
        Dim Net As Integer = CInt(ChildCareCost_.GetAmount) - TaxCredit_
        ' An unchanged result returns here, so no events fire and no worksheet recalculation runs.
        If Net = NetChildCareCost_ Then Exit Sub
        NetChildCareCost_ = Net
        NotifyPropertyChanged("NetChildCareCost")
        RaiseEvent NetChildCareCostChanged()
        ' When WSCommon is not yet set, the stored value and the events still update, but the
        ' worksheet lines are left as they are.
        If WorksheetBO_.WSCommon Is Nothing Then Exit Sub
        ' The combined net child-care line is recalculated before the adjusted subtotal. The other
        ' handlers use the same order.
        WorksheetBO_.WSCommon.CalComNetChildCareCosts()
        WorksheetBO_.WSCommon.CalAdjSubTotal()
    End Sub

    ''' <summary>
    ''' One handler serves both a changed amount and a changed TBD state.
    ''' </summary>
    Private Sub Med_Vis_Den_ChildCareCost__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Med_Vis_Den_ChildCareCost_.AmountChanged, Med_Vis_Den_ChildCareCost_.TBDChanged
        WorksheetBO_.WSCommon.CalComMedicalSupport()
        WorksheetBO_.WSCommon.CalAdjSubTotal()
    End Sub

    Private Sub ChildCareCost__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildCareCost_.AmountChanged, ChildCareCost_.TBDChanged
        ' Only the tax credit is recomputed here. The net cost follows only when CalcNetCCC runs.
        WorksheetBO_.WSCommon.CalcTaxCredit()
    End Sub

    Private Sub EducationExp__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles EducationExp_.AmountChanged, EducationExp_.TBDChanged
        WorksheetBO_.WSCommon.CalComEducationExpenses()
        WorksheetBO_.WSCommon.CalAdjSubTotal()
    End Sub

    Private Sub ExtraordinaryExp__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraordinaryExp_.AmountChanged, ExtraordinaryExp_.TBDChanged
        WorksheetBO_.WSCommon.CalComExtraordinaryChildExpenses()
        WorksheetBO_.WSCommon.CalAdjSubTotal()
    End Sub

    Friend Sub SaveData(ByVal CompName As String)
        With Manager_.TextWriter
            ' XmlTextWriter requires attributes before child content, so child_taxcredit is
            ' written before the four amount elements.
            .WriteStartElement(CompName)
            .WriteAttributeString("child_taxcredit", CStr(TaxCredit))
            Med_Vis_Den_ChildCareCost.SaveCompElement("med_vis_den_childcarecost")
            ChildCareCost.SaveCompElement("childcarecost")
            EducationExp.SaveCompElement("educationexpenses")
            ExtraordinaryExp.SaveCompElement("extraordinarychildexpenses")
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' The amounts are copied first, then the tax credit. The credit goes through its property, so
    ''' PropertyChanged fires only if the value differs. CalcNetCCC is not called here.
    ''' </summary>
    Friend Sub ImportData(ByVal ChildCareBO As ChildCare)
        With ChildCareBO
            Med_Vis_Den_ChildCareCost.ImportData(.Med_Vis_Den_ChildCareCost)
            ChildCareCost.ImportData(.ChildCareCost)
            EducationExp.ImportData(.EducationExp)
            ExtraordinaryExp.ImportData(.ExtraordinaryExp)
            TaxCredit = .TaxCredit
        End With
    End Sub

End Class
