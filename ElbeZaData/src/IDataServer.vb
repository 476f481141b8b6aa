''' <summary>
''' A database as the products use it: reference tables read into DataSets, business objects
''' filled and saved with the SELECT they were loaded from, and the database file opened, checked,
''' created and repaired. Every method other than the last four takes a server that was started.
''' </summary>
Public Interface IDataServer

    ''' <summary>
    ''' Runs a SELECT; the rows are in Tables(0) of the result.
    ''' </summary>
    Function ExecuteQuery(ByVal sql As String) As DataSet

    ''' <summary>
    ''' Runs an INSERT, UPDATE, DELETE or DDL statement and returns the rows it touched.
    ''' </summary>
    Function ExecuteDMLQuery(ByVal sql As String) As Integer

    ''' <summary>
    ''' Fills the rows of sql into the table named like the DataSet; a refill does not add the rows
    ''' twice.
    ''' </summary>
    Sub FillDataSet(ByVal sql As String, ByVal ds As DataSet)

    ''' <summary>
    ''' As above; withKey True also takes the table's primary key, so rows can be found and saved.
    ''' </summary>
    Sub FillDataSet(ByVal sql As String, ByVal ds As DataSet, ByVal withKey As Boolean)

    ''' <summary>
    ''' Saves the added, changed and deleted rows of the table filled from sql. A row changed in the
    ''' database since it was read throws DBConcurrencyException.
    ''' </summary>
    Sub UpdateData(ByVal sql As String, ByVal ds As DataSet)

    ''' <summary>
    ''' Opens the database file dbName in folder path; 0 when it opened.
    ''' </summary>
    Function startServer(ByVal path As String, ByVal dbName As String, ByVal password As String, ByVal exclusive As Boolean) As Integer

    ''' <summary>
    ''' Opens and checks the database file; 0 when it is whole. Note the order: folder, password, file.
    ''' </summary>
    Function testValidity(ByVal path As String, ByVal password As String, ByVal dbName As String) As Integer

    ''' <summary>
    ''' Creates the database file from script (SQL text); with Nothing, from the database of that
    ''' name shipped beside the program. 0 when it was created.
    ''' </summary>
    Function createDatabase(ByVal script As Object, ByVal path As String, ByVal dbName As String, ByVal password As String) As Integer

    Sub repairDB(ByVal options As RecoverOption)

End Interface
