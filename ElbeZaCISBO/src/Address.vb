' Holds a postal address as five strings and raises a field-specific event plus a shared
' DataChanged event whenever a setter receives a different value. The default indexed property
' builds one display string from the fields. It puts the street lines first, then a city/state/zip
' line, joined by line breaks or commas depending on the requested combined type. GetFormattedZip
' adds a hyphen to ZIP values longer than five characters. Save writes the stored values,
' untrimmed, as attributes of one XML element through the case manager's writer.
Option Explicit On

Public Class Address


    ''' <summary>
    ''' The constructor sets all five fields to empty strings, so the Trim calls in getFullAddress
    ''' work on a freshly created instance.
    ''' </summary>
    Private Add1_, Add2_, City_, State_, Zip_ As String


    Friend Sub New()
        Add1_ = ""
        Add2_ = ""
        City_ = ""
        State_ = ""
        Zip_ = ""
    End Sub
    ''' <summary>
    ''' The assigned value is ignored; any assignment, True or False, only raises DataChanged, which
    ''' is why the setters write MarkDirty = True.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            RaiseEvent DataChanged()
        End Set
    End Property


    Public Property Address1() As String
        Get
            Return Add1_
        End Get
        Set(ByVal Value As String)
            ' Assigning the current value raises nothing, and VB string comparison treats Nothing
            ' and "" as equal; DataChanged fires before the field changes and Add1Changed after
            ' it.
            If Add1_ <> Value Then
                MarkDirty = True
                Add1_ = Value
                RaiseEvent Add1Changed()
            End If
        End Set
    End Property


    Public Property Address2() As String
        Get
            Return Add2_
        End Get
        Set(ByVal Value As String)
            If Add2_ <> Value Then
                MarkDirty = True
                Add2_ = Value
                RaiseEvent Add2Changed()
            End If
        End Set
    End Property


    Public Property City() As String
        Get
            Return City_
        End Get
        Set(ByVal Value As String)
            If City_ <> Value Then
                MarkDirty = True
                City_ = Value
                RaiseEvent CityChanged()
            End If
        End Set
    End Property


    Public Property State() As String
        Get
            Return State_
        End Get
        Set(ByVal Value As String)
            If State_ <> Value Then
                MarkDirty = True
                State_ = Value
                RaiseEvent StateChanged()
            End If
        End Set
    End Property


    Public Property Zip() As String
        Get
            Return Zip_
        End Get
        Set(ByVal Value As String)
            If Zip_ <> Value Then
                MarkDirty = True
                Zip_ = Value
                RaiseEvent ZipChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example with SpaceWithComma: "1 Elm St", "Apt 4", "Dover", "DE", "199011234" gives "1 Elm
    ''' St, Apt 4, Dover, DE 19901-1234"; with a line-break type each comma before "Apt 4" and
    ''' "Dover" becomes CRLF.
    ''' </summary>
    Default Public ReadOnly Property getFullAddress(ByVal CombinedType As Common.AddressCombinedType) As String

        Get

            'Compose bottom address line (city,state,zip)
            'Put address in this format: "Address1","\r\n"/",","Address2"

            Dim strAdd As String = ""
            Dim strCSZ As String = ""
            strAdd = Address1.Trim()
            If Address2.Trim.Length > 0 Then
                If strAdd.Trim.Length > 0 Then
                    ' SpaceOnly joins the two street lines with a comma, but only SpaceWithComma
                    ' keeps the city line on the same line further down.
                    Select Case CombinedType
                        Case Common.AddressCombinedType.SpaceOnly, Common.AddressCombinedType.SpaceWithComma
                            strAdd += ", "
                        Case Else
                            strAdd += vbCrLf
                    End Select

                End If
                strAdd = strAdd & Address2.Trim()
            End If
            strCSZ = City.Trim()
            If State.Trim.Length > 0 Then
                If City.Trim.Length > 0 Then strCSZ = strCSZ & ", "
                strCSZ = strCSZ & State.Trim
            End If

            ' A space separates state from ZIP; with no state the ZIP follows the city after a
            ' comma, e.g. "Dover, 19901", and with neither it stands alone.
            If Zip.Trim.Length > 0 Then
                If State.Trim.Length > 0 Then
                    strCSZ = strCSZ & " "
                ElseIf City.Trim.Length > 0 Then
                    strCSZ = strCSZ & ", "
                End If
                strCSZ = strCSZ & GetFormattedZip(Zip)
            End If

            Dim strFullAddress As String = ""
            ' When the city line is non-empty, strFullAddress is rebuilt from strAdd plus strCSZ;
            ' if every field is blank the result is "".
            If strAdd.Trim.Length > 0 Then strFullAddress = strAdd
            If strCSZ.Trim.Length > 0 Then
                If strAdd.Trim.Length > 0 Then
                    Select Case CombinedType
                        Case Common.AddressCombinedType.SpaceWithComma
                            strAdd = strAdd.Trim & ", "
                        Case Else
                            strAdd = strAdd.Trim & vbCrLf
                    End Select
                End If
                strFullAddress = strAdd & strCSZ
            End If
            Return strFullAddress
        End Get

    End Property

    ''' <summary>
    ''' Example: "123456789" gives "12345-6789", and "12345-6789" also gives "12345-6789" because
    ''' TrimStart drops the existing hyphen; values of five or fewer characters are only trimmed.
    ''' </summary>
    Friend Function GetFormattedZip(ByVal strZip As String) As Object
        Dim rtnZip As String = strZip
        Const subLength As Integer = 5
        If strZip.Trim.Length > subLength Then
            Dim strTemp As String
            Dim subLength2 As Integer
            strTemp = strZip.Trim.Substring(0, subLength)
            subLength2 = strZip.Trim.Length - subLength
            strTemp = strTemp & "-" & strZip.Trim.Substring(subLength, subLength2).TrimStart("-"c)
            rtnZip = strTemp.Trim
        Else
            rtnZip = strZip.Trim
        End If

        Return rtnZip

    End Function

    ''' <summary>
    ''' Writes one element named CompName with the five values as attributes; the writer must be at
    ''' a point where a new element may start.
    ''' </summary>
    Public Sub Save(ByVal Manager As CaseManager, ByVal CompName As String)
        With Manager.TextWriter
            .WriteStartElement(CompName)
            .WriteAttributeString("address1", Address1)
            .WriteAttributeString("address2", Address2)
            .WriteAttributeString("city", City)
            .WriteAttributeString("state", State)
            .WriteAttributeString("zip", Zip)

            .WriteEndElement()

        End With
    End Sub


    Friend Event Add1Changed()

    Friend Event Add2Changed()


    Friend Event CityChanged()

    ''' <summary>
    ''' Raised through MarkDirty on a change to any field, so one handler can track all edits; the
    ''' Friend events can be handled only within this assembly.
    ''' </summary>
    Friend Event DataChanged()


    Friend Event StateChanged()


    Friend Event ZipChanged()


End Class
