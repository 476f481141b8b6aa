''' <summary>
''' Holds the case's Asset and Debt collections, both built with the same CaseManager, together with
''' free-text notes for the asset side and the debt side. The note setters mark the manager dirty
''' only when the text really changes. GetFieldData turns a notes field name into a labelled text
''' block and rejects any other name.
''' </summary>
Public Class AssetDebt

    Const AssetNotesLblValue = "Assets"
    Const DebtNotesLblValue = "Debts"

    Private WithEvents Assets_ As Asset
    Private WithEvents Debts_ As Debt

    Private NetWorthDistribution_ As Long = 0
    Private IncludeAssetExempt_ As Boolean = False
    Private Manager_ As CaseManager = Nothing
    Private TotalAssetsValue_ As Long = 0
    Private TotalDebtsValue_ As Long = 0
    Private AssetsNotes_ As String = ""
    Private DebtsNotes_ As String = ""

    Public Event OnTotalsChanged()

    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
        Assets_ = New Asset(Manager_)
        Debts_ = New Debt(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only pass-through to the manager's dirty flag, so changed notes count as unsaved case
    ''' changes.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property Assets() As Asset
        Get
            Return Assets_
        End Get
    End Property

    Public ReadOnly Property Debts() As Debt
        Get
            Return Debts_
        End Get
    End Property


    Public Property AssetsNotes() As String
        Get
            Return AssetsNotes_
        End Get
        Set(ByVal Value As String)
            ' Setting the same text again does not mark the case dirty.
            If AssetsNotes_ <> Value Then
                MarkDirty = True
                AssetsNotes_ = Value
            End If
        End Set
    End Property

    Public Property DebtsNotes() As String
        Get
            Return DebtsNotes_
        End Get
        Set(ByVal Value As String)
            If DebtsNotes_ <> Value Then
                MarkDirty = True
                DebtsNotes_ = Value
            End If
        End Set
    End Property

    Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim sval As String = Nothing
            Select Case FieldName
                Case "AssetsNotes"
                    ' The notes are trimmed, so whitespace-only notes give an empty string rather
                    ' than a bare label; " car loan " under DebtsNotes gives "Debts", a line
                    ' break, then "car loan".
                    If AssetsNotes.Trim.Length > 0 Then
                        sval = AssetNotesLblValue & ControlChars.CrLf & AssetsNotes.Trim
                    Else
                        sval = ""
                    End If
                Case "DebtsNotes"
                    If DebtsNotes.Trim.Length > 0 Then
                        sval = DebtNotesLblValue & ControlChars.CrLf & DebtsNotes.Trim
                    Else
                        sval = ""
                    End If
            End Select
            ' Only the two exact names are accepted; any other name leaves sval as Nothing and
            ' throws.
            If sval Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return sval
        End Get
    End Property
End Class
