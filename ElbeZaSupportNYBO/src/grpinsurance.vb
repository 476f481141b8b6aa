' Holds one case's group insurance details as five strings tied to an owning CaseManager. Each
' setter compares first and only on a change marks the manager dirty and stores the value, so
' setting the same text again leaves the case clean. Save streams the values through the manager's
' shared TextWriter as attributes of one GrpIns element, and the default GetFieldData property
' reads them back by those same attribute names.
Option Explicit On 
Option Strict On

Imports ElbeZa.SupportNY.Common.CaseUtilities


Public Class GrpInsurance

#Region " Constructor and Private Data Members "

	''' <summary>
	''' Owning case: it supplies both the dirty flag and the XML writer, so it must be set before
	''' any property changes or Save runs.
	''' </summary>
	Private Manager_ As CaseManager

	''' <summary>
	''' Fields start empty, and VB string comparison treats Nothing and "" as equal, so assigning
	''' Nothing to an empty field neither stores it nor marks the case dirty.
	''' </summary>
	Private Plan_ As String = ""
	Private Address_ As String = ""
	Private ID_No_ As String = ""
	Private Administrator_ As String = ""
       Private CoverageType_ As String = ""

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
	End Sub

#End Region

#Region " Private Properties "

	''' <summary>
	''' Forwards to the manager, so a change here flags the whole case as unsaved.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

#End Region

	Public Property Plan() As String
		Get
			Return Plan_
		End Get
		Set(ByVal Value As String)
			If Plan_ <> Value Then
				MarkDirty = True
				Plan_ = Value
			End If
		End Set
	End Property

	Public Property Address() As String
		Get
			Return Address_
		End Get
		Set(ByVal Value As String)
			If Address_ <> Value Then
				MarkDirty = True
				Address_ = Value
			End If
		End Set
	End Property

	Public Property ID_No() As String
		Get
			Return ID_No_
		End Get
		Set(ByVal Value As String)
			If ID_No_ <> Value Then
				MarkDirty = True
				ID_No_ = Value
			End If
		End Set
	End Property

	Public Property Administrator() As String
		Get
			Return Administrator_
		End Get
		Set(ByVal Value As String)
			If Administrator_ <> Value Then
				MarkDirty = True
				Administrator_ = Value
			End If
		End Set
	End Property

       Public Property CoverageType() As String
           Get
               Return CoverageType_
           End Get
           Set(ByVal Value As String)
               If CoverageType_ <> Value Then
                   MarkDirty = True
                   CoverageType_ = Value
               End If
           End Set
       End Property

	''' <summary>
	''' The attribute names match the keys GetFieldData accepts, including Admin for Administrator.
	''' </summary>
	Friend Sub Save()
		With Manager_.TextWriter
			.WriteStartElement("GrpIns")
			.WriteAttributeString("Plan", Plan)
			.WriteAttributeString("Address", Address)
			.WriteAttributeString("ID_No", ID_No)
			.WriteAttributeString("Admin", Administrator)
               .WriteAttributeString("CoverageType", CoverageType)
			.WriteEndElement()
		End With
	End Sub

	''' <summary>
	''' Unknown tags fall through the Select and return Nothing rather than throwing.
	''' </summary>
	Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
		Get
			Dim Value As String = Nothing

			Select Case FieldName
				Case "Plan"
					Value = Plan
				Case "Address"
					Value = Address
				Case "ID_No"
					Value = ID_No
				Case "Admin"
					Value = Administrator
                   Case "CoverageType"
                       Value = CoverageType
			End Select

			Return Value
		End Get
	End Property

End Class
