' Represents an employer party that belongs to a case manager and exposes an extra second phone
' number. Change tracking and loading state live on the manager: setting Phone2 marks the manager
' dirty, and name-change events are raised only when the manager is not loading. Save writes the
' employer as one XML element through the manager's writer, with the base attributes first and
' then phone2.
Option Strict On
Imports System.Xml

Public Class Employer
    Inherits PartyBase

#Region " Class Member Declarations "
    ''' <summary>
    ''' Must be set before any save, dirty marking or name change, because all three dereference it.
    ''' </summary>
    Private Manager_ As CaseManager

	'==============================================================================
	' Added field to support tagging: '
	'------------------------------------------------------------------------------'
	Private PHONE_2_ As String = ""
	'==============================================================================

#End Region ' Class Member Declarations

#Region " Constructors "

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

#End Region ' Constructors

#Region " Public Properties "

	'==============================================================================
	' Added new phone field Phone2 for tagging:   '
	'------------------------------------------------------------------------------'
    Public Property Phone2() As String
        Get
			  Return PHONE_2_
		End Get

        Set(ByVal Value As String)
      	' Only a real change marks dirty, so assigning the same number twice flags the case once.
      	' VB string comparison treats Nothing and "" as equal.
      	If PHONE_2_ <> Value Then
         	  MarkDirty = True
         	  PHONE_2_ = Value
      	End If
   		End Set
    End Property
    '==============================================================================
#End Region ' Public Properties

#Region " Friend/Protected Instance Properties "

    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Employer keeps no dirty flag of its own; the whole case is flagged instead.
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region ' Friend/Protected Instance Properties

#Region " Friend/Protected Instance Methods "

    Protected Overrides Sub OnName1Changed()
        ' Values assigned while the manager loads data raise no change event.
        If Not Manager_.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not Manager_.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    Friend Sub Save(ByVal CompName As String)
        Dim Writer As XmlTextWriter = Manager_.TextWriter
        ' The caller picks the element name. Attributes must be written before WriteEndElement
        ' closes it.
        Writer.WriteStartElement(CompName)
        SaveAtributes(Manager_)
        With Manager_.TextWriter
			'==============================================================================
			' Added field Phone2 in tagging file  : '
			'------------------------------------------------------------------------------'
			.WriteAttributeString("phone2", Phone2)
			'==============================================================================
        End With
        Writer.WriteEndElement()
    End Sub

#End Region ' Friend/Protected Instance Methods

#Region " Friend/Protected Instance Property "

    Friend Overrides Default ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim S As String = Nothing

            Select Case FieldName

            Case "phone2"
                ' Phone2 starts as "", so an unset number yields an empty string rather than an
                ' exception.
                S = Phone2

            Case Else
                S = GetBaseFieldData(FieldName)

            End Select

            ' A Nothing result from either branch means the tag is unknown.
            If S Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If

            Return S
        End Get
    End Property

#End Region

End Class
