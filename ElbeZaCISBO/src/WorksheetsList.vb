''' <summary>
''' A part of the case that writes its own element into the case file.
''' </summary>
Public Interface IWorkSheetsXML
    Sub SaveData()
End Interface

''' <summary>
''' The child-support worksheets of a case; one of them is the default worksheet.
''' </summary>
Public Class WorksheetsList
    Inherits System.Collections.CollectionBase
    Implements IWorkSheetsXML

#Region " Fields "
    Private Manager_ As CaseManager
    Private childSupWorksheetsBO_ As ChildSupportWorksheets
#End Region

    Friend Sub New(ByVal childSupWorksheetsBO As ChildSupportWorksheets, ByVal Manager As CaseManager)
        Manager_ = Manager
        childSupWorksheetsBO_ = childSupWorksheetsBO
        InitList()
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
        Get
            Return CType(List(index), Worksheet)
        End Get
    End Property

    ''' <summary>Nothing when no worksheet has this ID.</summary>
    Default Public ReadOnly Property Item(ByVal ID As String) As Worksheet
        Get
            For Each aWorksheet As Worksheet In List
                If aWorksheet.WorksheetID = ID Then Return aWorksheet
            Next
            Return Nothing
        End Get
    End Property

    Public Function Add() As Worksheet
        Return CType(AddNew(), Worksheet)
    End Function

    ''' <summary>The new worksheet gets a new GUID string as its ID.</summary>
    Public Function AddNew() As Object
        childSupWorksheetsBO_.MarkDirty = True
        Dim Worksheet_ As New Worksheet(System.Guid.NewGuid.ToString, childSupWorksheetsBO_, Manager_)
        List.Add(Worksheet_)
        Return Worksheet_
    End Function

    ''' <summary>The default worksheet is refused.</summary>
    Public Sub Remove(ByVal value As Worksheet)
        If value.CaseInfo.IsDefault Then Throw New Exception("Selected Worksheet is Default worksheet and can not be deleted.")
        List.Remove(value)
        childSupWorksheetsBO_.MarkDirty = True
    End Sub

    Protected Overrides Sub OnClear()
        For Each aWorksheet As Worksheet In List
            aWorksheet.ParentList = Nothing
        Next
    End Sub

    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        CType(value, Worksheet).ParentList = Me
    End Sub

    ''' <summary>Empties the list and adds the one default worksheet.</summary>
    Friend Sub InitList()
        Me.Clear()
        Dim workSheetBO As Worksheet = CType(Me.AddNew, Worksheet)
        workSheetBO.CaseInfo.IsDefault = True
    End Sub

    ''' <summary>Writes one "worksheets" element holding each worksheet in list order.</summary>
    Friend Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            .WriteStartElement("worksheets")
            For Each workSheetBO As Worksheet In List
                CType(workSheetBO, IWorkSheetsXML).SaveData()
            Next
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>The worksheet marked default; else the last one; Nothing for an empty list.</summary>
    Friend Function GetDefaultWorkSheet() As Worksheet
        Dim aWorksheet As Worksheet = Nothing
        For Each aWorksheet In List
            If aWorksheet.CaseInfo.IsDefault Then Return aWorksheet
        Next
        Return aWorksheet
    End Function

    ''' <summary>Recalculates the withholding of both parents of every worksheet.</summary>
    Friend Sub CalculateFedStateLocalTaxWH()
        For Each aWorksheet As Worksheet In List
            aWorksheet.Custodial.CalculateFedStateLocalTaxWH()
            aWorksheet.NonCustodial.CalculateFedStateLocalTaxWH()
        Next
    End Sub

End Class
