Imports System.Globalization

''' <summary>
''' Builds "SELECT * FROM table" with one equality per AddParameter, joined by AND. The text goes
''' to IDataServer as a string, so each value is written as a typed literal: quotes in text
''' doubled, Booleans as 1/0, Guids and dates in a fixed form, Nothing as IS NULL.
''' </summary>
Public Class QueryMaker

#Region " Fields "
    Private tableName_ As String
    Private parameters_ As New List(Of KeyValuePair(Of String, Object))
#End Region

    Public Sub New(ByVal tableName As String)
        tableName_ = tableName
    End Sub

    Public Sub AddParameter(ByVal name As String, ByVal value As Object)
        parameters_.Add(New KeyValuePair(Of String, Object)(name, value))
    End Sub

    Public Overrides Function ToString() As String
        Dim sql As String = "SELECT * FROM [" & tableName_ & "]"
        Dim where As New List(Of String)
        For Each p In parameters_
            If p.Value Is Nothing OrElse IsDBNull(p.Value) Then
                where.Add("[" & p.Key & "] IS NULL")
            Else
                where.Add("[" & p.Key & "] = " & Literal(p.Value))
            End If
        Next
        If where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", where.ToArray())
        Return sql
    End Function

    Private Shared Function Literal(ByVal value As Object) As String
        If TypeOf value Is Boolean Then Return If(CBool(value), "1", "0")
        If TypeOf value Is Guid Then Return "'" & value.ToString() & "'"
        If TypeOf value Is Date Then Return "'" & CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        If TypeOf value Is [Enum] Then Return CLng(value).ToString(CultureInfo.InvariantCulture)
        If TypeOf value Is String OrElse TypeOf value Is Char Then Return "'" & value.ToString().Replace("'", "''") & "'"
        Return Convert.ToString(value, CultureInfo.InvariantCulture)
    End Function

End Class
