Imports System.IO

''' <summary>
''' ElbeZaDbBuild script.sql folder/file: creates the database file anew from the script, as the
''' build does for each database a product ships. Exit code 0 when it was made.
''' </summary>
Module DbBuild

    Function Main(ByVal args() As String) As Integer
        Dim target As String = Path.GetFullPath(args(1))
        If File.Exists(target) Then File.Delete(target)
        Dim result As Integer = New SqlCeServer().createDatabase(File.ReadAllText(args(0)), Path.GetDirectoryName(target), Path.GetFileName(target), "")
        If result <> 0 Then
            Console.Error.WriteLine(args(0) & ": error: the database " & target & " was not made (" & result & ").")
            If File.Exists(target) Then File.Delete(target)
        End If
        Return result
    End Function

End Module
