Option Strict Off
Option Explicit On
Imports ElbeZa.SupportNY.Common

''' <summary>
''' Holds one child's details and tracks unsaved edits in mbDataChanged. The child's address
''' follows the parent chosen in ResideWith.
''' </summary>
Public Class ChildrenInfo
	
	'-- Object identifier used to save and retrive object from Database
	Private ChildID_ As Guid = Guid.Empty
	Public Property ChildID() As Guid
		Get
			Return ChildID_
		End Get
		Friend Set(ByVal Value As Guid)
			ChildID_ = Value
		End Set
	End Property
	
	'-- Contains the firstname of this child.
	Private FirstName_ As String = ""
	Public Property FirstName() As String
		Get
			Return FirstName_
		End Get
		Set(ByVal Value As String)
			If FirstName_ <> Value Then
				mbDataChanged = True
				FirstName_ = Value
			End If
		End Set
	End Property
	
	'-- Contains the mid-initial of this child.
	Private MidInitial_ As String = ""
	Public Property MidInitial() As String
		Get
			Return MidInitial_
		End Get
		Set(ByVal Value As String)
			If MidInitial_ <> Value Then
				mbDataChanged = True
				MidInitial_ = Value
			End If
		End Set
	End Property
	
	'-- Contains the Lastname of this child.
	Private LastName_ As String = ""
	Public Property LastName() As String
		Get
			Return LastName_
		End Get
		Set(ByVal Value As String)
			If LastName_ <> Value Then
				mbDataChanged = True
				LastName_ = Value
			End If
		End Set
	End Property
	
	'-- Using this funtion you can assign which parent this child residing with.
	'-- Guardian, Husband or Wife.
	Private ResideWith_ As String = ""
	Public Property ResideWith() As String
		Get
			Return ResideWith_
		End Get
		Set(ByVal Value As String)
			' A comparison that finds no difference changes nothing, so setting the same
			' parent again does not recopy the address.
			If ResideWith_ <> Value Then
				mbDataChanged = True
				ResideWith_ = Value
				'If this loading data in the state of loading data from the
				'file not from the user, don't update address
				If Not LoadingData Then
					UpdateAddress()
					' The flag is set again after the copy, so the child stays marked changed
					' even if copying raised no address event.
					mbDataChanged = True
				End If
			End If
		End Set
	End Property
	
	'-- Contains the birthday of this child.
	Private BirthDt_ As Date = Date.MinValue
	Private BirthDtExists_ As Boolean = False
	Public Property BirthDate() As String
		Get
			Return BirthDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' Both sides are compared as short date strings, so a time of day in Value is
			' ignored. A value that is not a date makes CDate throw before anything changes.
			If BirthDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				mbDataChanged = True
				' Only the date part is stored, at midnight.
				BirthDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	
	''' <summary>
	''' The getter reads the stored date, not BirthDtExists_. Setting True without a real date
	''' still reads back False.
	''' </summary>
	Public Property BirthDateExists() As Boolean
		Get
			Return (Me.BirthDate <> Date.MinValue.ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If BirthDtExists_ <> Value Then
				mbDataChanged = True
				BirthDtExists_ = Value
			End If
			' Runs even when the flag did not change, so setting False always resets the date
			' to Date.MinValue.
			If Not (BirthDtExists_) Then
				Me.BirthDate = Date.MinValue.ToShortDateString
			End If
		End Set
	End Property
	
	'-- Has the same address as one of the parants.
	'-- Must be the same until unlock
	Private WithEvents AddressBO_ As Address = New Address()
	''' <summary>
	''' Read-only so the instance is never replaced and the DataChanged handler stays attached.
	''' </summary>
	Public ReadOnly Property Address() As Address
		Get
			Return AddressBO_
		End Get
	End Property
	
	'-- Used for identifying if the Child is a boy or a girl
	'-- Possible value (Female=1, Male=2)
	Private Sex_ As Integer = 0
	Public Property Sex() As Integer
		Get
			Return Sex_
		End Get
		Set(ByVal Value As Integer)
			If Sex_ <> Value Then
				mbDataChanged = True
				Sex_ = Value
			End If
		End Set
	End Property
	
	'-- Contains the race of this child.
	Private Race_ As String = ""
	Public Property Race() As String
		Get
			Return Race_
		End Get
		Set(ByVal Value As String)
			If Race_ <> Value Then
				mbDataChanged = True
				Race_ = Value
			End If
		End Set
	End Property
	
	'-- Contains the Place of Birth of this child.
	Private PlaceOfBirth_ As String = ""
	Public Property PlaceOfBirth() As String
		Get
			Return PlaceOfBirth_
		End Get
		Set(ByVal Value As String)
			If PlaceOfBirth_ <> Value Then
				mbDataChanged = True
				PlaceOfBirth_ = Value
			End If
		End Set
	End Property
	
	'-- Contains the social security number of this child.
	Private ssn_ As String = ""
	Public Property SSN() As String
		Get
			Return ssn_
		End Get
		Set(ByVal Value As String)
			If ssn_ <> Value Then
				mbDataChanged = True
				ssn_ = Value
			End If
		End Set
	End Property
	
	Private mbDataChanged As Boolean = False
	Private mbLoadingData As Boolean = False
	''' <summary>
	''' Set this while filling the object from a file so that assigning ResideWith keeps the
	''' loaded address.
	''' </summary>
	Public Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal Value As Boolean)
			mbLoadingData = Value
		End Set
	End Property
	''' <summary>
	''' The property setters only ever set this to True. Clearing it is left to the caller.
	''' </summary>
	Public Property IsDataChanged() As Boolean
		Get
			Return mbDataChanged
		End Get
		Set(ByVal Value As Boolean)
			mbDataChanged = Value
		End Set
	End Property
	
	
	Private Manager_ As CaseManager
	Private Party_ As ChildParty
	''' <summary>
	''' ChildID stays Guid.Empty with this constructor.
	''' </summary>
	Public Sub New(ByVal Manager As CaseManager, ByVal Party As Global.ElbeZa.SupportNY.Common.ChildParty)
		Manager_ = Manager
		Party_ = Party
	End Sub
	
	Public Sub New(ByVal Manager As CaseManager, ByVal RowID As Guid, ByVal Party As Global.ElbeZa.SupportNY.Common.ChildParty)
		ChildID_ = RowID
		Manager_ = Manager
		Party_ = Party
	End Sub
	
	'-- This function will keep the address of the child synchronized with the
	'-- address of the selected resided parents.
	Public Event UserNeedRefresh()
	
	''' <summary>
	''' Any address edit marks the child changed, including the copies made by UpdateAddress.
	''' </summary>
	Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
		mbDataChanged = True
	End Sub
	
	''' <summary>
	''' Guardian and Other blank the address. An unmatched value leaves it as is but still
	''' raises UserNeedRefresh.
	''' </summary>
	Private Sub UpdateAddress()
		Select Case ResideWith
			Case ChildResidesWith.Husband.ToString
				CopyAddress(Address, Manager_.HusbandInfoBO.Address)
			Case ChildResidesWith.Wife.ToString
				CopyAddress(Address, Manager_.WifeInfoBO.Address)
			Case ChildResidesWith.Guardian.ToString
				CopyAddress(Address, New Address())
			Case ChildResidesWith.Other.ToString
				CopyAddress(Address, New Address())
		End Select
		RaiseEvent UserNeedRefresh()
	End Sub
	
	'-- Help to copy addresses from one structure to another without losing
	'-- the eventhandlers
	Private Sub CopyAddress(ByVal DestAddress As Global.ElbeZa.SupportNY.BO.Address, ByVal SourceAddress As Global.ElbeZa.SupportNY.BO.Address)
		DestAddress.Address1 = SourceAddress.Address1
		DestAddress.Address2 = SourceAddress.Address2
		DestAddress.City = SourceAddress.City
		DestAddress.State = SourceAddress.State
		DestAddress.Zip = SourceAddress.Zip
	End Sub
	
End Class
