''' <summary>
''' Holds a case's auto insurance entries in an in-memory DataTable keyed by a generated Guid. Rows
''' are filled from AutoInsuranceDetail objects, formatted for printing through the case manager's
''' PrintBO, and written as XML to the manager's writer, with blank rows skipped. Rows can only be
''' created through AddNew and only removed through Delete or ClearDataTable, because the
''' TableNewRow and RowDeleting handlers check the mbNewRec and Deleting flags. Adding, deleting and
''' caching a row all set MarkDirty on the owning CaseManager.
''' </summary>
Public Class AutoInsurance

  ''' <summary>
  ''' Declared WithEvents so the ColumnChanged, RowDeleting and TableNewRow handlers below are
  ''' attached to this table.
  ''' </summary>
  Private WithEvents table_ As DataTable
  ''' <summary>
  ''' True only while AddNew runs; the TableNewRow handler rejects any new row created while it is
  ''' False.
  ''' </summary>
  Private mbNewRec As Boolean
  ''' <summary>
  ''' Set just before each permitted removal and reset by the RowDeleting handler, so each removal
  ''' needs it set again.
  ''' </summary>
  Private Deleting As Boolean

  ''' <summary>
  ''' Owning case manager; it receives MarkDirty, and supplies the XML writer for Save and the
  ''' PrintBO used by GetFieldData.
  ''' </summary>
  Private Manager_ As CaseManager

#Region "Sub New"

  '--------------------------------------------------------------------------------
  Friend Sub New(ByVal Parent As CaseManager)
    '--------------------------------------------------------------------------------

    Manager_ = Parent

    ' Create DataTable
    table_ = New DataTable("AutoInsurance")
    With table_
      ' PrimaryKey takes an array of columns, so the single Guid key column is held in a
      ' one-element array.
      Dim dcols(0) As DataColumn
      With .Columns
        dcols(0) = .Add("AutoInsID", GetType(System.Guid))
        .Add("InsuredName", GetType(String))
        .Add("CompanyName", GetType(String))
        .Add("PolicyNumber", GetType(String))
        .Add("PolicyExpDate", GetType(Date))
        .Add("Address1", GetType(String))
        .Add("City", GetType(String))
        .Add("State", GetType(String))
        .Add("Zip", GetType(String))
        .Add("VehicleMake", GetType(String))
        .Add("VehicleModel", GetType(String))
        .Add("VehicleYear", GetType(String))
        .Add("CoverageLimit", GetType(String))
        ' These three Int32 columns store Common enum values (YesNoBlankType or UseOfVehicleType)
        ' as integers.
        .Add("UmbrellaCoverageFlag", GetType(System.Int32))
        ' Typed Object so it can hold DBNull when no amount is given; Save and IsBlankRow both
        ' test it against DBNull.
        .Add("UmbrellaCoverageAmount", GetType(Object))
        .Add("LawsuitThreshold", GetType(System.Int32))
        .Add("Drivers", GetType(String))
        .Add("LienHolder", GetType(String))
        .Add("LienHolderAdd1", GetType(String))
        .Add("LienHolderCity", GetType(String))
        .Add("LienHolderState", GetType(String))
        ' The name "LienHoldeZip" is used with this exact spelling in AddNew, SaveToCache, Save,
        ' GetFieldData and IsBlankRow, so renaming it means changing every one of them.
        .Add("LienHoldeZip", GetType(String))
        .Add("UseOfVehicle", GetType(System.Int32))
      End With
      ' The key makes AutoInsID unique and lets Delete and SaveToCache locate rows with Rows.Find.
      .PrimaryKey = dcols
    End With

  End Sub

  '--------------------------------------------------------------------------------
  Friend ReadOnly Property DataTable() As DataTable
    '--------------------------------------------------------------------------------
    Get
      Return table_
    End Get
  End Property

#End Region

#Region "AddNew"

  '--------------------------------------------------------------------------------
  Public Function AddNew() As DataRow
    '--------------------------------------------------------------------------------
    Dim NewRow As DataRow = Nothing

    Try
      ' Must be set before NewRow is called, because NewRow raises TableNewRow and that handler
      ' throws unless this flag is True.
      mbNewRec = True

      ' The TableNewRow handler runs here, assigning a fresh Guid to AutoInsID and setting
      ' MarkDirty.
      NewRow = DataTable.NewRow
      ' Text columns start as empty strings so Save's CType to String never meets DBNull;
      ' CoverageLimit, PolicyExpDate and UmbrellaCoverageAmount are left DBNull.
      NewRow.Item("InsuredName") = ""
      NewRow.Item("CompanyName") = ""
      NewRow.Item("PolicyNumber") = ""
      NewRow.Item("Address1") = ""
      NewRow.Item("City") = ""
      NewRow.Item("State") = ""
      NewRow.Item("Zip") = ""
      NewRow.Item("VehicleMake") = ""
      NewRow.Item("VehicleModel") = ""
      NewRow.Item("VehicleYear") = ""
      ' Blank enum values make a fresh row count as blank in IsBlankRow, so an untouched row is
      ' left out of Save.
      NewRow.Item("UmbrellaCoverageFlag") = Common.YesNoBlankType.Blank
      NewRow.Item("LawsuitThreshold") = Common.YesNoBlankType.Blank
      NewRow.Item("Drivers") = ""
      NewRow.Item("LienHolder") = ""
      NewRow.Item("LienHolderAdd1") = ""
      NewRow.Item("LienHolderCity") = ""
      NewRow.Item("LienHolderState") = ""
      NewRow.Item("LienHoldeZip") = ""
      NewRow.Item("UseOfVehicle") = Common.UseOfVehicleType.Blank

      DataTable.Rows.Add(NewRow)


    Catch ex As Exception
      Throw

    Finally
      ' Runs even when the add fails and the exception is rethrown, so later direct NewRow calls
      ' are still rejected.
      mbNewRec = False

    End Try

    Return NewRow

  End Function

#End Region

#Region "Delete"

  '--------------------------------------------------------------------------------
  Public Sub Delete(ByVal ID As Guid)
    '--------------------------------------------------------------------------------
    Dim deleteRow As DataRow

    ' Rows.Find searches on the Guid primary key; an unknown ID returns Nothing and the method
    ' does nothing.
    deleteRow = DataTable.Rows.Find(ID)

    If deleteRow IsNot Nothing Then
      ' Lets the RowDeleting handler allow this removal; the handler resets the flag afterwards.
      Deleting = True
      DataTable.Rows.Remove(deleteRow)
      Manager_.MarkDirty = True

    End If


  End Sub

#End Region

#Region "Update"

  '--------------------------------------------------------------------------------
  Public Sub Update()
    '--------------------------------------------------------------------------------
    table_.AcceptChanges()
  End Sub

#End Region

#Region "GetDataView"

  '--------------------------------------------------------------------------------
  Public Function GetDataView() As DataView
    '--------------------------------------------------------------------------------
    Dim strSort As String = ""
    ' A view over every row; strSort is empty, so the RowFilter applies no filtering.
    Dim view As New DataView(DataTable)
    view.RowFilter = strSort

    Return view

  End Function

#End Region

#Region "Table Events"

#Region "OnDataChanged"

  '--------------------------------------------------------------------------------
  Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
    '--------------------------------------------------------------------------------


  End Sub

#End Region

#End Region

#Region "Clear Data Table"

  '--------------------------------------------------------------------------------
  Friend Sub ClearDataTable()
    '--------------------------------------------------------------------------------
    Dim i As Integer
    ' The loop runs once per row present at the start and always removes index 0, since each
    ' removal shifts the rest down; with 3 rows, i goes 0 to 2 and RemoveAt(0) runs three times.
    For i = 0 To DataTable.Rows.Count - 1
      ' Set on every pass because the RowDeleting handler clears it after each removal.
      Deleting = True
      DataTable.Rows.RemoveAt(0)
    Next
  End Sub

#End Region

#Region "SaveToCache"

  '--------------------------------------------------------------------------------
  Public Sub SaveToCache(ByRef DataLine As AutoInsuranceDetail)
    '--------------------------------------------------------------------------------
    Dim DRow As DataRow = Nothing

    ' Update auto insurance table
    DRow = table_.Rows().Find(DataLine.AutoInsuranceID)
    ' When the ID is not cached a new row is added, so calling this twice with the same detail
    ' updates one row rather than adding two.
    If DRow Is Nothing Then
      ' create a new record if the auto insurance ID doesn't exist in cache
      DRow = Me.AddNew()
      ' DataLine is ByRef, so the caller's detail object ends up holding the generated key for
      ' later lookups.
      DataLine.AutoInsuranceID = CType(DRow("AutoInsID"), Guid)
    End If

    With DataLine
      ' Update field changes
      DRow.Item("InsuredName") = .InsuredName
      DRow.Item("CompanyName") = .CompanyName
      DRow.Item("PolicyNumber") = .PolicyNumber

      ' Without a date on the detail the column is set to DBNull.
      If .PolicyExpDateExists Then
        DRow.Item("PolicyExpDate") = .PolicyExpDate
      Else
        DRow.Item("PolicyExpDate") = DBNull.Value
      End If

      ' Address and LienHolderAddress are dereferenced directly, so the detail's address objects
      ' must be set.
      DRow.Item("Address1") = .Address.Address1
      DRow.Item("City") = .Address.City
      DRow.Item("State") = .Address.State
      DRow.Item("Zip") = .Address.Zip

      DRow.Item("VehicleMake") = .VehicleMake
      DRow.Item("VehicleModel") = .VehicleModel
      DRow.Item("VehicleYear") = .VehicleYear
      DRow.Item("CoverageLimit") = .CoverageLimit
      DRow.Item("UmbrellaCoverageFlag") = .UmbrellaCoverage
      DRow.Item("UmbrellaCoverageAmount") = .UmbrellaCoverageAmount
      DRow.Item("LawsuitThreshold") = .LawsuitThreshold

      DRow.Item("Drivers") = .Drivers

      DRow.Item("LienHolder") = .LienHolderName
      DRow.Item("LienHolderAdd1") = .LienHolderAddress.Address1
      DRow.Item("LienHolderCity") = .LienHolderAddress.City
      DRow.Item("LienHolderState") = .LienHolderAddress.State
      DRow.Item("LienHoldeZip") = .LienHolderAddress.Zip

      DRow.Item("UseOfVehicle") = .UseOfVehicle
    End With

    ' Set on every call, even when the new values equal the old ones.
    Manager_.MarkDirty = True

  End Sub

#End Region

#Region "Table_ColumnChanged"

  '--------------------------------------------------------------------------------
  Private Sub table__ColumnChanged(ByVal sender As Object, _
                  ByVal e As DataColumnChangeEventArgs) Handles table_.ColumnChanged
    '--------------------------------------------------------------------------------

  End Sub

#End Region

#Region "Table_RowDeleting"

  '--------------------------------------------------------------------------------
  Private Sub table__RowDeleting(ByVal sender As Object, _
              ByVal e As DataRowChangeEventArgs) Handles table_.RowDeleting
    '--------------------------------------------------------------------------------
    'Only allow delete through Delete Method

    If Not Deleting Then
      ' Throwing from the handler stops the removal; this catches Rows.Remove or row.Delete calls
      ' made outside Delete and ClearDataTable.
      e.Row.CancelEdit()
      Throw New Exception("To delete a record call Delete method.")

    Else
      ' Resetting here means one call to Delete allows exactly one removal.
      Deleting = False

    End If

  End Sub

#End Region

#Region "Table_TableNewRow"

  '--------------------------------------------------------------------------------
  Private Sub table__TableNewRow(ByVal sender As Object, _
              ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
    '--------------------------------------------------------------------------------
    If Not mbNewRec Then
      ' Any DataTable.NewRow call made outside AddNew ends up here.
      Throw New Exception("Call Add New Function")

    Else
      With e.Row
        ' Every row gets its primary key here, before AddNew fills the other columns.
        .Item("AutoInsID") = Guid.NewGuid
      End With

      Manager_.MarkDirty = True
    End If

  End Sub

#End Region

#Region "Save"

  '--------------------------------------------------------------------------------
  Public Sub Save()
    '--------------------------------------------------------------------------------
    Dim DRow As DataRow
    Dim TextWriter_ As System.Xml.XmlTextWriter

    ' An empty table writes nothing, not even the autoInsuranceInfo wrapper element.
    If table_.Rows.Count > 0 Then

      ' populate xml string
      TextWriter_ = Manager_.TextWriter()
      TextWriter_.WriteStartElement("autoInsuranceInfo")

      For Each DRow In table_.Rows
        ' Blank rows, such as those created by AddNew and never filled, are left out of the XML.
        If Not IsBlankRow(DRow) Then
          TextWriter_.WriteStartElement("autoInsurance")
          TextWriter_.WriteAttributeString("InsuredName", CType(DRow.Item("InsuredName"), String))
          TextWriter_.WriteAttributeString("CompanyName", CType(DRow.Item("CompanyName"), String))
          TextWriter_.WriteAttributeString("PolicyNumber", CType(DRow.Item("PolicyNumber"), String))
          ' The date and umbrella amount are optional attributes, written only when the column is
          ' not DBNull.
          If DRow.Item("PolicyExpDate") IsNot DBNull.Value Then
            TextWriter_.WriteAttributeString("PolicyExpDate", CType(DRow.Item("PolicyExpDate"), String))
          End If
          TextWriter_.WriteAttributeString("Address1", CType(DRow.Item("Address1"), String))
          TextWriter_.WriteAttributeString("City", CType(DRow.Item("City"), String))
          TextWriter_.WriteAttributeString("State", CType(DRow.Item("State"), String))
          TextWriter_.WriteAttributeString("Zip", CType(DRow.Item("Zip"), String))
          TextWriter_.WriteAttributeString("VehicleMake", CType(DRow.Item("VehicleMake"), String))
          TextWriter_.WriteAttributeString("VehicleModel", CType(DRow.Item("VehicleModel"), String))
          TextWriter_.WriteAttributeString("VehicleYear", CType(DRow.Item("VehicleYear"), String))
          ' ToString is used because CoverageLimit stays DBNull after AddNew; DBNull.ToString
          ' gives "", while CType to String would throw.
          TextWriter_.WriteAttributeString("CoverageLimit", DRow.Item("CoverageLimit").ToString)
          ' Enum columns are written as their integer values in text form.
          TextWriter_.WriteAttributeString("UmbrellaCoverageFlag", CType(DRow.Item("UmbrellaCoverageFlag"), String))
          If DRow.Item("UmbrellaCoverageAmount") IsNot DBNull.Value Then
            TextWriter_.WriteAttributeString("UmbrellaCoverageAmount", CType(DRow.Item("UmbrellaCoverageAmount"), String))
          End If
          TextWriter_.WriteAttributeString("LawsuitThreshold", CType(DRow.Item("LawsuitThreshold"), String))
          TextWriter_.WriteAttributeString("Drivers", CType(DRow.Item("Drivers"), String))
          TextWriter_.WriteAttributeString("LienHolder", CType(DRow.Item("LienHolder"), String))
          TextWriter_.WriteAttributeString("LienHolderAdd1", CType(DRow.Item("LienHolderAdd1"), String))
          TextWriter_.WriteAttributeString("LienHolderCity", CType(DRow.Item("LienHolderCity"), String))
          TextWriter_.WriteAttributeString("LienHolderState", CType(DRow.Item("LienHolderState"), String))
          TextWriter_.WriteAttributeString("LienHoldeZip", CType(DRow.Item("LienHoldeZip"), String))
          TextWriter_.WriteAttributeString("UseOfVehicle", CType(DRow.Item("UseOfVehicle"), String))
          TextWriter_.WriteEndElement() ' autoInsurance
        End If
      Next
      TextWriter_.WriteEndElement() ' autoInsuranceInfo

      TextWriter_ = Nothing
    End If
  End Sub

#End Region

#Region "Get DataRowView"

  '--------------------------------------------------------------------------------
  Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
    '--------------------------------------------------------------------------------
    Get
      Dim ReturnValue As String = Nothing


      ' A missing row view prints as an empty string instead of raising an error.
      If RowView Is Nothing Then
        Return ""
      End If

      ' ColName is a print tag; a tag that matches no case leaves ReturnValue as Nothing and
      ' raises the exception below.
      Select Case ColName


        Case "InsuredName", "CompanyName", "PolicyNumber", "IDNumber", "Drivers", "LienHolder", "CoverageLimit"
          ReturnValue = CType(RowView.Item(ColName), String)

        Case "VehicalInfo"
          ' Joins make, model and year with single spaces; make "A", model "B" and year "2005"
          ' give "A B 2005".
          ReturnValue = _
          CType((RowView.Item("VehicleMake") & " " & RowView.Item("VehicleModel") & " " & RowView.Item("VehicleYear")), String)

        ' Two checkboxes are built: Yes is ticked only for the Yes value and No only for the No
        ' value, so Blank prints both unticked.
        Case "LawsuitThreshold"
          Dim strYes As String = ""
          Dim strNo As String = ""

          If CType(RowView.Item("LawsuitThreshold"), Integer) = Common.YesNoBlankType.Yes Then
            strYes = Manager_.PrintBO.GetCheckBoxCharacter1(True)
          Else
            strYes = Manager_.PrintBO.GetCheckBoxCharacter1(False)
          End If

          If CType(RowView.Item("LawsuitThreshold"), Integer) = Common.YesNoBlankType.No Then
            strNo = Manager_.PrintBO.GetCheckBoxCharacter1(True)
          Else
            strNo = Manager_.PrintBO.GetCheckBoxCharacter1(False)
          End If
          ReturnValue = strYes & " Yes " & strNo & " No"

        Case "UmbrellaCov"
          Dim strYes As String = ""
          Dim strNo As String = ""

          If CType(RowView.Item("UmbrellaCoverageFlag"), Integer) = Common.YesNoBlankType.Yes Then
            ' The coverage amount is printed beside the Yes box only when the flag is Yes.
            strYes = Manager_.PrintBO.GetCheckBoxCharacter1(True) & " Yes (Coverage amount " & Manager_.PrintBO.GetPrintAmount(RowView.Item("UmbrellaCoverageAmount")) & " ) "
          Else
            strYes = Manager_.PrintBO.GetCheckBoxCharacter1(False) & " Yes "
          End If

          If CType(RowView.Item("UmbrellaCoverageFlag"), Integer) = Common.YesNoBlankType.No Then
            strNo = Manager_.PrintBO.GetCheckBoxCharacter1(True) & " No"
          Else
            strNo = Manager_.PrintBO.GetCheckBoxCharacter1(False) & " No"
          End If
          ReturnValue = strYes & strNo

        Case "UseOfVeh"
          Dim strPersonal As String = ""
          Dim strBusiness As String = ""
          Dim strPersBusiness As String = ""

          ' Three checkboxes are built, each ticked only when UseOfVehicle equals its own value,
          ' so at most one is ticked and Blank ticks none.
          If CType(RowView.Item("UseOfVehicle"), Integer) = Common.UseOfVehicleType.Personal Then
            strPersonal = Manager_.PrintBO.GetCheckBoxCharacter1(True) & " Personal "
          Else
            strPersonal = Manager_.PrintBO.GetCheckBoxCharacter1(False) & " Personal "
          End If

          If CType(RowView.Item("UseOfVehicle"), Integer) = Common.UseOfVehicleType.Business Then
            strBusiness = Manager_.PrintBO.GetCheckBoxCharacter1(True) & " Business "
          Else
            strBusiness = Manager_.PrintBO.GetCheckBoxCharacter1(False) & " Business "
          End If

          If CType(RowView.Item("UseOfVehicle"), Integer) = Common.UseOfVehicleType.PersonalBusiness Then
            strPersBusiness = Manager_.PrintBO.GetCheckBoxCharacter1(True) & " Personal and Business"
          Else
            strPersBusiness = Manager_.PrintBO.GetCheckBoxCharacter1(False) & " Personal and Business"
          End If
          ReturnValue = strPersonal & strBusiness & strPersBusiness

        Case "PolicyExpDate"
          ' A DBNull date prints as "".
          If RowView.Item("PolicyExpDate") IsNot DBNull.Value Then
            ReturnValue = CType(RowView.Item("PolicyExpDate"), String)
          Else
            ReturnValue = ""
          End If

        Case "FullAddress"
          ' The second address line argument is passed as "", since the table stores only one
          ' address line.
          ReturnValue = Manager_.PrintBO.GetFullAddress(CType(RowView.Item("Address1"), String), "", _
                                                     CType(RowView.Item("City"), String), CType(RowView.Item("State"), String), _
                                                     CType(RowView.Item("Zip"), String), Common.AddressCombinedType.View)

        Case "LienHolderFullAddress"
          ReturnValue = Manager_.PrintBO.GetFullAddress(CType(RowView.Item("LienHolderAdd1"), String), "", _
                                                     CType(RowView.Item("LienHolderCity"), String), CType(RowView.Item("LienHolderState"), String), _
                                                     CType(RowView.Item("LienHoldeZip"), String), Common.AddressCombinedType.View)


      End Select
      ' An unknown tag ends here with an exception that names the tag.
      If ReturnValue Is Nothing Then
        Throw (New Exception(ColName & " Not a valid field tag."))
      End If

      Return ReturnValue

    End Get
  End Property

#End Region

#Region "IsBlankRow"

  '--------------------------------------------------------------------------------
  Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
    '--------------------------------------------------------------------------------
    Get
      Dim ReturnValue As Boolean = False
      ' A row counts as non-blank if any text column is non-empty after trimming, the umbrella
      ' amount is set, or any enum column is not Blank; a DBNull date gives "" through ToString,
      ' so it counts as empty, and a row whose only change is State set to " " is still blank.
      If Row("InsuredName").ToString.Trim.Length > 0 Or _
       Row("CompanyName").ToString.Trim.Length > 0 Or _
       Row("PolicyNumber").ToString.Trim.Length > 0 Or _
       Row("Address1").ToString.Trim.Length > 0 Or _
       Row("City").ToString.Trim.Length > 0 Or _
       Row("State").ToString.Trim.Length > 0 Or _
       Row("Zip").ToString.Trim.Length > 0 Or _
       Row("LienHolder").ToString.Trim.Length > 0 Or _
       Row("LienHolderAdd1").ToString.Trim.Length > 0 Or _
       Row("LienHolderCity").ToString.Trim.Length > 0 Or _
       Row("LienHolderState").ToString.Trim.Length > 0 Or _
       Row("LienHoldeZip").ToString.Trim.Length > 0 Or _
       Row("Drivers").ToString.Trim.Length > 0 Or _
       Row("VehicleMake").ToString.Trim.Length > 0 Or _
       Row("VehicleModel").ToString.Trim.Length > 0 Or _
       Row("VehicleYear").ToString.Trim.Length > 0 Or _
       Row("CoverageLimit").ToString.Trim.Length > 0 Or _
       Row("PolicyExpDate").ToString.Trim.Length > 0 Or _
       Not Row("UmbrellaCoverageAmount") Is DBNull.Value Or _
       CType(Row("UmbrellaCoverageFlag"), Integer) <> Common.YesNoBlankType.Blank Or _
       CType(Row("LawsuitThreshold"), Integer) <> Common.YesNoBlankType.Blank Or _
       CType(Row("UseOfVehicle"), Integer) <> Common.UseOfVehicleType.Blank _
       Then
        ReturnValue = False
      Else
        ReturnValue = True
      End If
      Return ReturnValue
    End Get
  End Property
#End Region

End Class
