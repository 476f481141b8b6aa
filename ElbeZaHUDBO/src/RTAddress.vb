''' <summary>
''' Holds a five-part address (street, city, county, state, zip) and formats it for display. Each
''' setter stores a new value only when it differs from the current one and a handler of
''' BeforeDataChange sets its ByRef flag to True. OnDataChanged is then raised before the field is
''' updated. getCityStateZip builds the single city/state/zip line, and getFullAddress puts the
''' street line above it.
''' </summary>
Public Class RTAddress

#Region " Public variables "

    Private StreetAddress_ As String = ""
    Private City_ As String = ""
    Private County_ As String = ""
    Private State_ As String = ""
    Private Zip_ As String = ""

#End Region

#Region " Public Events "

    '-- Data was changed.
    Public Event OnDataChanged()
    Friend Event BeforeDataChange(ByRef CanChange As Boolean)

#End Region

#Region " Private Propertires "

    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            RaiseEvent OnDataChanged()
        End Set
    End Property

    ''' <summary>
    ''' The flag starts False and is passed ByRef, so a write is refused unless some handler sets it
    ''' to True. With no handler attached, every setter leaves its field unchanged.
    ''' </summary>
    Private Function CanModifyMe() As Boolean
        Dim ReturnValue As Boolean = False

        RaiseEvent BeforeDataChange(ReturnValue)

        Return ReturnValue
    End Function

#End Region

#Region "Public Properties"

#Region "Address"

    Public Property StreetAddress() As String
        Get
            Return StreetAddress_
        End Get
        Set(ByVal Value As String)
            ' Because AndAlso short-circuits, BeforeDataChange is raised only when the value
            ' actually differs. OnDataChanged handlers still see the old value, since the field is
            ' assigned after the event.
            If StreetAddress_ <> Value AndAlso Me.CanModifyMe Then
                DataChanged = True
                StreetAddress_ = Value
            End If
        End Set
    End Property

    Public Property City() As String
        Get
            Return City_
        End Get
        Set(ByVal Value As String)
            If City_ <> Value AndAlso Me.CanModifyMe Then
                DataChanged = True
                City_ = Value
            End If
        End Set
    End Property

    Public Property County() As String
        Get
            Return County_
        End Get
        Set(ByVal Value As String)
            If County_ <> Value AndAlso Me.CanModifyMe Then
                DataChanged = True
                County_ = Value
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return State_
        End Get
        Set(ByVal Value As String)
            If State_ <> Value AndAlso Me.CanModifyMe Then
                DataChanged = True
                State_ = Value
            End If
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return Zip_
        End Get
        Set(ByVal Value As String)
            If Zip_ <> Value AndAlso Me.CanModifyMe Then
                DataChanged = True
                Zip_ = Value
            End If
        End Set
    End Property

#End Region

    Friend ReadOnly Property getFullAddress() As String
        Get
            Dim AddressLine As String = ""
            Dim TempStr As String
            Dim ReturnAddress As String = ""

            ' Reads the backing field directly. A newline goes between the two parts only when
            ' both are non-empty, so a lone part has no blank line.
            AddressLine = Me.StreetAddress_.Trim
            TempStr = Me.getCityStateZip
            ReturnAddress = AddressLine
            If TempStr.Trim.Length > 0 Then
                If ReturnAddress.Trim.Length > 0 Then
                    ReturnAddress += ControlChars.NewLine
                End If
                ReturnAddress += TempStr
            End If

            Return ReturnAddress
        End Get
    End Property

    Friend ReadOnly Property getCityStateZip() As String
        Get
            Dim Temp As String = ""
            Temp = Me.City.Trim
            ' The separators depend on which parts exist. For City "Austin", State "TX", Zip
            ' "78701" the result is "Austin, TX " followed by GetFormattedZip("78701"). With no
            ' state, it is "Austin, " followed by the zip.
            If Me.State.Trim.Length > 0 Then
                If Me.City.Trim.Length > 0 Then
                    Temp += ", "
                End If
                Temp += Me.State.Trim
            End If
            If Me.Zip.Trim.Length > 0 Then
                If Me.State.Trim.Length > 0 Then
                    Temp += " "
                ElseIf Me.City.Trim.Length > 0 Then
                    Temp += ", "
                End If
                Temp += GetFormattedZip(Me.Zip.Trim)
            End If
            Return Temp
        End Get
    End Property

#End Region

End Class
