' Wraps a case's insurance coverage and shares the CaseManager it is given, so the coverage writes
' to the same output and dirty flag. Save nests the coverage's output inside an
' Insurance_Certification element on the manager's TextWriter.
Imports ElbeZa.CDF.Enum
Imports System.Runtime.Remoting.Messaging

Public Class InsuranceCertification
    Dim Manager_ As CaseManager
    Private InsCoverage_ As InsuranceCoverage

    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        InsCoverage_ = New InsuranceCoverage(Manager_)
    End Sub

    ''' <summary>
    ''' Forwards to the CaseManager's dirty flag; nothing in this class assigns it.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
    Public Function IsEmpty() As Boolean
        ' Or evaluates every test. Notes is trimmed but Comments is not, so whitespace-only
        ' comments count as content.
        If InsCoverage_.AutoIns.DataTable.Rows.Count > 0 Or _
            InsCoverage_.HealthIns.DataTable.Rows.Count > 0 Or _
            InsCoverage_.HomeIns.DataTable.Rows.Count > 0 Or _
            InsCoverage_.LifeIns.DataTable.Rows.Count > 0 Or _
            InsCoverage_.Notes.Trim().Length > 0 Or _
            InsCoverage_.Comments.Length > 0 Or _
            InsCoverage_.MiscIns.DataTable.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Public ReadOnly Property InsCoverage() As InsuranceCoverage
        Get
            Return InsCoverage_
        End Get
    End Property

    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("Insurance_Certification")

            InsCoverage_.Save()

            .WriteEndElement()
        End With
    End Sub

End Class
