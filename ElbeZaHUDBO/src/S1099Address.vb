''' <summary>
''' Holds a street, city, state and zip and formats them for display, leaving every edit decision to
''' its owner through events. Each setter raises BeforeDataChange with CanChange starting at False,
''' so no value changes unless a handler sets it to True. An accepted change raises OnDataChanged
''' before the field is stored. getFullAddress puts the trimmed street above the line built by
''' getCityStateZip.
''' </summary>
Public Class S1099Address

    Private StreetAddress_ As String = ""
    Private City_ As String = ""
    Private State_ As String = ""
    Private Zip_ As String = ""


    Friend Sub New()

    End Sub


    Public Event OnDataChanged()
    ''' <summary>
    ''' Friend, so only code in this assembly can handle it and grant edits; the ByRef flag carries
    ''' the owner's answer back.
    ''' </summary>
    Friend Event BeforeDataChange(ByRef CanChange As Boolean)

    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            ' The assigned value is ignored; any assignment raises OnDataChanged.
            RaiseEvent OnDataChanged()
        End Set
    End Property

    Private Function CanModifyMe() As Boolean
        Dim CanChange As Boolean = False

        RaiseEvent BeforeDataChange(CanChange)

        Return CanChange
    End Function

    Public Property StreetAddress() As String
        Get
            Return StreetAddress_
        End Get
        Set(ByVal Value As String)
            If StreetAddress_ <> Value AndAlso CanModifyMe() Then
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
            If City_ <> Value AndAlso CanModifyMe() Then
                DataChanged = True
                City_ = Value
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return State_
        End Get
        Set(ByVal Value As String)
            If State_ <> Value AndAlso CanModifyMe() Then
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
            If Zip_ <> Value AndAlso CanModifyMe() Then
                DataChanged = True
                Zip_ = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Example: street " 1 Main St ", city "Town", state "" and zip "12345" give "1 Main St", a
    ''' line break, then "Town, " followed by the formatted zip. An empty street leaves only the
    ''' city line, with no leading break.
    ''' </summary>
    Friend ReadOnly Property getFullAddress() As String
        Get
            Dim FullAdd As String = ""

            FullAdd = StreetAddress_.Trim

            Dim sCityStateZip As String = ""
            sCityStateZip = getCityStateZip

            Dim Result As String = ""
            Result = FullAdd
            If sCityStateZip.Trim.Length > 0 Then
                If Result.Trim.Length > 0 Then
                    Result &= vbCrLf
                End If
                Result &= sCityStateZip
            End If

            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Separators depend on which neighbours are present: a comma between city and state, a space
    ''' between state and zip, and a comma between city and zip when the state is empty. The zip is
    ''' trimmed and passed through Common.GetFormattedZip; city and state are only trimmed.
    ''' </summary>
    Friend ReadOnly Property getCityStateZip() As String
        Get
            Dim sCityStateZip As String = ""

            sCityStateZip = City.Trim

            If State.Trim.Length > 0 Then
                If City.Trim.Length > 0 Then
                    sCityStateZip &= ", "
                End If
                sCityStateZip &= State.Trim
            End If

            If Zip.Trim.Length > 0 Then
                If State.Trim.Length > 0 Then
                    sCityStateZip &= " "
                ElseIf City.Trim.Length > 0 Then
                    sCityStateZip &= ", "
                End If
                sCityStateZip &= Common.GetFormattedZip(Zip.Trim)
            End If

            Return sCityStateZip
        End Get
    End Property
End Class
