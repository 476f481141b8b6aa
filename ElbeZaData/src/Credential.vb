''' <summary>
''' How a firm's database is reached: a database file (SqlCeServer) or a SQL Server.
''' </summary>
Public Class Credential

    Public Enum DBModes
        SqlCe
        SqlClient
    End Enum

End Class
