''' <summary>
''' Holds the CaseManager passed to its constructor, and its Save writes nothing.
''' </summary>
Public Class Refinance

#Region "Private Fields"

    Private CaseManager_ As CaseManager

#End Region

#Region "New and Load"

    Friend Sub New(ByVal CManager As CaseManager)
        'Create the case manager object
        CaseManager_ = CManager

    End Sub

#End Region

#Region "Save"

    Public Sub Save()
    End Sub

#End Region

End Class
