' Holds a company name, a policy string and three coverage flags for a case. Each setter stores a
' new value only when it differs from the current one, first setting the shared CaseManager's
' MarkDirty to True, so assigning an equal value changes nothing.
Imports ElbeZa.Data.Common
Imports ElbeZa.Common

Public Class CompPolicyCoverage
	''' <summary>
	''' Must not be Nothing before any setter changes a value, since every dirty notice goes through
	''' it.
	''' </summary>
	Protected Manager_ As CaseManager
	Private WithEvents Company_ As String = ""
	Private Policy_ As String = ""
	Private Coverage_H_ As Boolean = False
	Private Coverage_W_ As Boolean = False
	Private Coverage_C_ As Boolean = False

	Public Event RefreshTotal As EventHandler

       Friend Sub New(Manager As CaseManager)
           Manager_ = Manager
       End Sub
	Public Property Company As String
		Get
			Return Company_
		End Get
		Set(Value As String)
			' VB string comparison treats Nothing like "", so assigning Nothing to an empty field
			' marks nothing dirty and keeps "".
			If Company_ <> Value Then
				MarkDirty = True
				Company_ = Value
			End If
		End Set
	End Property
	Public Property Policy As String
		Get
			Return Policy_
		End Get
		Set(Value As String)
			If Policy_ <> Value Then
				MarkDirty = True
				Policy_ = Value
			End If
		End Set
	End Property
	Public Property Coverage_H As Boolean
		Get
			Return Coverage_H_
		End Get
		Set(Value As Boolean)
			If Coverage_H_ <> Value Then
				MarkDirty = True
				Coverage_H_ = Value
			End If
		End Set
	End Property
	Public Property Coverage_W As Boolean
		Get
			Return Coverage_W_
		End Get
		Set(Value As Boolean)
			If Coverage_W_ <> Value Then
				MarkDirty = True
				Coverage_W_ = Value
			End If
		End Set
	End Property
	Public Property Coverage_C As Boolean
		Get
			Return Coverage_C_
		End Get
		Set(Value As Boolean)
			If Coverage_C_ <> Value Then
				MarkDirty = True
				Coverage_C_ = Value
			End If
		End Set
	End Property
	''' <summary>
	''' The setters in this class only ever pass True.
	''' </summary>
	Private WriteOnly Property MarkDirty As Boolean
		Set(Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

       ''' <summary>
       ''' Has no body here, so calling it on this class does nothing.
       ''' </summary>
       Public Overridable Sub SaveCompElement(compName As String)
       End Sub
   End Class
