' Holds one health insurance entry in memory as a set of editable fields plus an owned Address and
' HealthCoverageType. Each string setter, and each DataChanged event raised by either child
' object, sets one shared changed flag. Callers can test IsDataChanged after editing and clear it
' themselves by assigning False.
Imports System.Data.SqlClient

''' -----------------------------------------------------------------------------
''' Class	 : HealthInsuranceDetail
''' -----------------------------------------------------------------------------
Public Class HealthInsuranceDetail
	Dim HealthInsuranceID_ As Guid = Guid.Empty
	Dim InsuredName_ As String = ""
	Dim CompanyName_ As String = ""
	Dim WithEvents AddressBO_ As Address
	Dim IDNumber_ As String = ""
	Dim GroupNumber_ As String = ""
	Dim WithEvents CoverageType_ As HealthCoverageType
	''' <summary>
	''' Set to True by any real edit to this object or to its two children. Only an outside
	''' assignment through IsDataChanged sets it back to False.
	''' </summary>
	Dim mbDataChanged As Boolean = False
	Dim mbLoadingData As Boolean = False

	Public Sub New()
		MyBase.New()

		AddressBO_ = New Address
		CoverageType_ = New HealthCoverageType
	End Sub

	''' <summary>
	''' Only the ID comes from the caller. The strings stay empty and fresh child objects are
	''' created, so filling in the rest is up to the caller.
	''' </summary>
	Public Sub New(ByVal RowID As Guid)
		MyBase.New()

		HealthInsuranceID_ = RowID
		AddressBO_ = New Address
		CoverageType_ = New HealthCoverageType
	End Sub

	Public Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal Value As Boolean)
			mbLoadingData = Value
		End Set
	End Property

	Public Property IsDataChanged() As Boolean
		Get
			Return mbDataChanged
		End Get
		Set(ByVal Value As Boolean)
			mbDataChanged = Value
		End Set
	End Property

	Public Property HealthInsuranceID() As Guid
		Get
			Return HealthInsuranceID_
		End Get
		Friend Set(ByVal Value As Guid)
			HealthInsuranceID_ = Value
		End Set
	End Property

	Public Property InsuredName() As String
		Get
			Return InsuredName_
		End Get
		Set(ByVal Value As String)
			' Because the value is compared first, assigning the current value again (for example
			' "" on a new object) leaves the changed flag untouched.
			If InsuredName_ <> Value Then
				mbDataChanged = True
				InsuredName_ = Value
			End If
		End Set
	End Property

	Public Property CompanyName() As String
		Get
			Return CompanyName_
		End Get
		Set(ByVal Value As String)
			If CompanyName_ <> Value Then
				mbDataChanged = True
				CompanyName_ = Value
			End If
		End Set
	End Property

	Public Property IDNumber() As String
		Get
			Return IDNumber_
		End Get
		Set(ByVal Value As String)
			If IDNumber_ <> Value Then
				mbDataChanged = True
				IDNumber_ = Value
			End If
		End Set
	End Property

	Public Property GroupNumber() As String
		Get
			Return GroupNumber_
		End Get
		Set(ByVal Value As String)
			If GroupNumber_ <> Value Then
				mbDataChanged = True
				GroupNumber_ = Value
			End If
		End Set
	End Property

	Public ReadOnly Property Address() As Address
		Get
			Return AddressBO_
		End Get
	End Property

	Public ReadOnly Property CoverageType() As HealthCoverageType
		Get
			Return CoverageType_
		End Get
	End Property

	''' <summary>
	''' The Address reference is read-only, so edits happen inside the child. This handler forwards
	''' those edits into the parent's changed flag.
	''' </summary>
	Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
		mbDataChanged = True
	End Sub

	Private Sub CovergaeType__DataChanged() Handles CoverageType_.DataChanged
		mbDataChanged = True
	End Sub
End Class
