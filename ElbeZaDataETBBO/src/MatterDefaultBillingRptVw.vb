' Builds a flat rate table with one row for every matter that passes the filters below, paired
' with every active timekeeper, showing the rate that timekeeper gets on that matter along with
' its level and source. The constructor does all the work in order. It loads the matters, loads
' the timekeepers once, and then picks a rate for each matter/timekeeper pair from the matter's
' localized and fixed flags. The result is exposed read-only through DataTable and is not changed
' after construction.
Imports System.Data

Imports ElbeZa.Data.ETB.Helper
Imports ElbeZa.Common

Public Class MatterDefaultBillingRptVw

	Private iData_ As IDataServer
	Private MatterDT_ As DataTable = Nothing

	''' <summary>
	''' These column names are used both to define the output schema and to fill its rows, and most
	''' of them also match columns returned by the matter query.
	''' </summary>
	Const c_TimeKeeper As String = "TimeKeeper"
	Const c_Rate As String = "Rate"
	Const c_Level As String = "Level"
	Const c_Type As String = "Type"
	Const c_DateOpened As String = "DateOpened"
	Const c_MatterName As String = "MatterName"
	Const c_MatterFileNo As String = "MatterFileNo"
	Const c_ClientName As String = "ClientName"
	Const c_MatterID As String = "MatterID"

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return MatterDT_
		End Get
	End Property

	Public Sub New(ByVal server As IDataServer, ByVal AttorneyID As Guid)
		iData_ = server
		Dim FixedFlag As Boolean
		Dim SameRateFlagDT As DataTable
		Dim query As String
		Dim LocalRateFlag As Boolean
		Dim MatterDT As DataTable
		Dim RateLevelID As Integer
		Dim dtLocalRate As DataTable
		Dim dt As DataTable
		Dim lDecRate As Double = 0
		Dim dtRate As DataTable

		' Only matters with InactiveFlag 0, BillingMethodID 1 and RateSourceID 1 are loaded. The
		' flags, RateLevelID and FixedRate fetched here choose the rate branch for each
		' timekeeper.
		query = "Select m.DateOpened, m.MatterName, m.MatterFileNo, m.MatterID, c.ClientID, m.LocalizedRateFlag, m.FixedRateFlag, m.RateLevelID, m.FixedRate, "
		query &= DataUtils.GetPrintClientFieldName(server) & " as ClientName "
		query &= "from Matter m Join Client c on m.ClientID = c.ClientID " & _
				"Where m.InactiveFlag = " & 0 & " " & _
				"And m.BillingMethodID = " & 1 & " " & _
				"And m.RateSourceID = " & 1 & " "
		' A Guid.Empty AttorneyID adds no attorney filter, so matters of every attorney are
		' included.
		If AttorneyID <> Guid.Empty Then query &= "And m.AttorneyID = '" & AttorneyID.ToString & "' "
		query &= "Order By m.DateOpened, m.MatterName, ClientName"
		' The copy is only read inside this constructor; the table exposed afterwards is dtRate.
		MatterDT = DataUtils.ExecuteQuery(server, query).Copy
		MatterDT.TableName = "Matter"

		' DateOpened is a String column here, so the matter's date is stored in text form.
		dtRate = New DataTable
		dtRate.Columns.Add(c_MatterID, Type.GetType("System.Guid"))
		dtRate.Columns.Add(c_MatterName, Type.GetType("System.String"))
		dtRate.Columns.Add(c_MatterFileNo, Type.GetType("System.String"))
		dtRate.Columns.Add(c_ClientName, Type.GetType("System.String"))
		dtRate.Columns.Add(c_DateOpened, Type.GetType("System.String"))
		dtRate.Columns.Add(c_TimeKeeper, Type.GetType("System.String"))
		dtRate.Columns.Add(c_Rate, Type.GetType("System.Double"))
		dtRate.Columns.Add(c_Level, Type.GetType("System.String"))
		dtRate.Columns.Add(c_Type, Type.GetType("System.String"))

		' Timekeepers are read once and reused for every matter, so each matter yields exactly one
		' row per active timekeeper: 4 matters and 5 timekeepers give 20 rows.
		query = "Select * from TimeKeeper " & _
				"Where InactiveFlag = " & 0 & " " & _
				"Order by TimeKeeperName"
		SameRateFlagDT = DataUtils.ExecuteQuery(server, query)

		If MatterDT.Rows.Count > 0 Then
			For Each rowMatter As DataRow In MatterDT.Rows
				LocalRateFlag = CType(rowMatter("LocalizedRateFlag"), Boolean)
				FixedFlag = CType(rowMatter("FixedRateFlag"), Boolean)
				' A null RateLevelID becomes 0, which later selects the timekeeper's
				' default-flagged rate.
				If IsDBNull(rowMatter("RateLevelID")) Then
					RateLevelID = 0
				Else
					RateLevelID = rowMatter("RateLevelID")
				End If

				For Each rowTK As DataRow In SameRateFlagDT.Rows
					Dim TKID As Guid = rowTK("TimeKeeperID")
					Dim RateLevelName As String
					' Type stays "Global" unless a fixed or matter-specific rate is found, and
					' inside this loop it shadows System.Type.
					Dim Type As String = "Global"

					If LocalRateFlag Then
						RateLevelName = ""
						' For a localized fixed-rate matter, every timekeeper gets the matter's
						' single FixedRate and the level is left blank.
						If FixedFlag Then
							lDecRate = rowMatter("FixedRate")
							Type = "Fixed"
						Else
							query = "Select Rate from MatterTimeKeeperRate " & _
									"Where TimeKeeperID = '" & TKID.ToString() & "' " & _
									"and MatterID = '" & rowMatter(c_MatterID).ToString() & "'"
							dtLocalRate = DataUtils.ExecuteQuery(server, query)
							' If the matter has no rate row for this timekeeper, the timekeeper's
							' default rate from DataUtils is used and Type remains "Global".
							If dtLocalRate.Rows.Count = 0 Then
								lDecRate = DataUtils.GetTimeKeeperDefaultRate(server, TKID)
							Else
								If Not dtLocalRate.Rows(0).IsNull(c_Rate) Then
									lDecRate = dtLocalRate.Rows(0)(c_Rate)
									Type = "Local"
								End If
							End If
						End If
					Else
						' For a non-localized matter, the rate comes from the timekeeper's own
						' TimeKeeperRate rows. The quote opened after TimeKeeperID is closed by
						' whichever branch below runs.
						query = "Select Rate from TimeKeeperRate " & _
								"Where TimeKeeperID = '" & TKID.ToString()
						If RateLevelID = 0 Then
							query &= "' and DefaultRateFlag = 1"
							RateLevelName = "Default"
						Else
							query &= "' and RateLevelID='" & RateLevelID.ToString() & "'"
							' The level name is the TimeKeeperRate.RateLevel member name. A value
							' that is not a defined member prints as its digits instead.
							RateLevelName = CType(RateLevelID, TimeKeeperRate.RateLevel).ToString
						End If

						' This reset makes a missing or null rate show as 0 rather than the
						' previous timekeeper's value.
						lDecRate = 0
						dt = DataUtils.ExecuteQuery(server, query)
						If dt.Rows.Count > 0 Then
							If Not dt.Rows(0).IsNull(c_Rate) Then
								lDecRate = dt.Rows(0)(c_Rate)
							End If
						End If
					End If

					Dim newRow As DataRow = dtRate.NewRow
					newRow(c_ClientName) = rowMatter(c_ClientName)
					newRow(c_MatterName) = rowMatter(c_MatterName)
					newRow(c_MatterFileNo) = rowMatter(c_MatterFileNo)
					newRow(c_DateOpened) = rowMatter(c_DateOpened)
					newRow(c_MatterID) = rowMatter(c_MatterID)
					newRow(c_TimeKeeper) = rowTK("TimeKeeperName")
					newRow(c_Rate) = lDecRate
					newRow(c_Level) = RateLevelName
					newRow(c_Type) = Type

					dtRate.Rows.Add(newRow)

				Next
			Next
		End If

		MatterDT_ = dtRate
	End Sub

End Class 'MatterDefaultBillingRptVw
