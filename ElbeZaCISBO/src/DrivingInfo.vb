''' <summary>
''' Keeps a litigant's driver's licence number, plate number and vehicle make, model and year as
''' strings for the owning CaseManager. Setters flag the manager dirty only on a real change. Save
''' writes the five values as attributes of one drivingInfo element on the manager's writer, and the
''' three-argument default property maps template field tags onto the same values.
''' </summary>
Public Class DrivingInfo


#Region " Class Member Declarations "
    Private Manager_ As CaseManager
    Private LicenseNum_ As String = ""
    Private LicensePlateNum_ As String = ""
    Private CarModel_ As String = ""
    Private CarMake_ As String = ""
    Private CarYear_ As String = ""
#End Region

#Region " Events "

    Public Event UserNeedRefresh()
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    ''' <summary>
    ''' Forwards to the shared manager so an edit here marks the whole case as unsaved; this class
    ''' only ever passes True.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property LicenseNum() As String
        Get
            Return LicenseNum_
        End Get
        Set(ByVal Value As String)
            If LicenseNum_ <> Value Then
                MarkDirty = True
                LicenseNum_ = Value
            End If
        End Set
    End Property

    Public Property LicensePlateNum() As String
        Get
            Return LicensePlateNum_
        End Get
        Set(ByVal Value As String)
            If LicensePlateNum_ <> Value Then
                MarkDirty = True
                LicensePlateNum_ = Value
            End If
        End Set
    End Property

    Public Property CarModel() As String
        Get
            Return CarModel_
        End Get
        Set(ByVal Value As String)
            If CarModel_ <> Value Then
                MarkDirty = True
                CarModel_ = Value
            End If
        End Set
    End Property

    Public Property CarMake() As String
        Get
            Return CarMake_
        End Get
        Set(ByVal Value As String)
            If CarMake_ <> Value Then
                MarkDirty = True
                CarMake_ = Value
            End If
        End Set
    End Property

    Public Property CarYear() As String
        Get
            Return CarYear_
        End Get
        Set(ByVal Value As String)
            ' Year is kept as text with no number or range check, so "2004" and "04" are distinct
            ' values and switching between them marks the case dirty.
            If CarYear_ <> Value Then
                MarkDirty = True
                CarYear_ = Value
            End If
        End Set
    End Property

    Public Sub Save()
        ' Must run while the writer is inside an open parent element; values are written as they
        ' are, empty strings included.
        With Me.Manager_.TextWriter

            .WriteStartElement("drivingInfo")
            .WriteAttributeString("license_num", Me.LicenseNum)
            .WriteAttributeString("license_plate_num", Me.LicensePlateNum)
            .WriteAttributeString("car_model", Me.CarModel)
            .WriteAttributeString("car_make", Me.CarMake)
            .WriteAttributeString("car_year", Me.CarYear)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Tags resolve only when the second sub-object name is empty; any other second name, or an
    ''' unknown tag such as "Colour", leaves Result as Nothing and raises the exception. The first
    ''' name is ignored, and the tags Model, Make and Year differ from the property names.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        Case "LicenseNum"
                            Result = LicenseNum
                        Case "LicensePlateNum"
                            Result = LicensePlateNum
                        Case "Model"
                            Result = CarModel
                        Case "Make"
                            Result = CarMake
                        Case "Year"
                            Result = CarYear
                    End Select
            End Select
            If Result Is Nothing Then
                Throw New System.Exception(FieldName + " Not a valid field tag.")
            End If
            Return Result
        End Get
    End Property
End Class
