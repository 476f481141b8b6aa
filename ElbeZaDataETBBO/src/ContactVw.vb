
''' <summary>
''' Lists contacts from Client with their ContactType description, optionally limited by
''' InactiveFlag and by contact type. The second constructor also leaves out one client. In both
''' cases the query goes to the base Init.
''' </summary>
Public Class ContactVw
    Inherits DataView

    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal filter As ActiveFilterOptions, ByVal Type As Integer)
        MyBase.New(server, "ContactVw")
        Dim query As String = "Select c.ClientID, c.ContactTypeID, c.ClientName, c.DisplayName, c.Company, ct.Description as ContactType from Client c Join ContactType ct on ct.ContactTypeID = c.ContactTypeID "

        ' Active adds InactiveFlag = 0, InActive adds 1, and All adds no condition.
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If

            query = query & "Where c.InactiveFlag = " & flag

        End If

        ' Type 0 means any contact type. The connector is AND when the filter has already opened a
        ' Where, and Where otherwise, so All with Type 2 gives Where c.ContactTypeID = 2.
        If Type <> 0 Then
            If filter <> ActiveFilterOptions.All Then
                query = query & " AND "
            Else
                query = query & " Where "
            End If

            query = query & "c.ContactTypeID = " & Type

        End If

        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal filter As ActiveFilterOptions, ByVal Type As Integer, ByVal ExcludedClientID As Guid)
        MyBase.New(server, "ContactVw")
        ' Starting the Where with the excluded ClientID means both optional conditions below can
        ' always be joined with And.
        Dim query As String = "Select c.ClientID, c.ContactTypeID, c.ClientName, c.DisplayName, c.Company, ct.Description as ContactType from Client c Join ContactType ct on ct.ContactTypeID = c.ContactTypeID " & _
                               "Where c.ClientID <> '" & ExcludedClientID.ToString & "' "
        If filter <> ActiveFilterOptions.All Then
            Dim flag As Integer = 0
            If filter = ActiveFilterOptions.InActive Then
                flag = 1
            End If

            query = query & "And c.InactiveFlag = " & flag

        End If

        If Type <> 0 Then
            query = query & " And c.ContactTypeID = " & Type
        End If
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

End Class
