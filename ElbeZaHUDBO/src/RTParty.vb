''' <summary>
''' Holds a party's first and last name for a Purchase. Any change marks the Purchase's manager
''' dirty. SaveElement writes the names as attributes through the manager's shared XmlTextWriter,
''' and Import fills them by splitting one full-name string.
''' </summary>
Public Class RTParty

#Region " Private variables "

    Private ParentBO_ As Purchase
    Private FirstName_ As String = ""
    Private LastName_ As String = ""

#End Region

#Region " Constructor "

    Public Sub New(ByVal Parent As Purchase)
        Me.ParentBO_ = Parent
    End Sub

#End Region

#Region "Private Property"

    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal Value As Boolean)
            ' Passes the flag straight through, so the setters below mark the whole manager dirty.
            ' These setters consult no modify-permission check.
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

#End Region

#Region "Public Property"
    Public Property FirstName() As String
        Get
            Return FirstName_
        End Get
        Set(ByVal Value As String)
            If FirstName_ <> Value Then
                DataChanged = True
                FirstName_ = Value
            End If
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return LastName_
        End Get
        Set(ByVal Value As String)
            If LastName_ <> Value Then
                DataChanged = True
                LastName_ = Value
            End If
        End Set
    End Property

#End Region

#Region "Public Methods"

    '-- Saves all data to the file.
    Friend Sub SaveElement(ByVal NodeName As String)
        ' The manager owns the writer. This writes one complete element at whatever position the
        ' caller has reached, so it must run inside the caller's open parent element.
        Dim writer As System.Xml.XmlTextWriter = ParentBO_.Manager.TextWriter

        writer.WriteStartElement(NodeName)
        writer.WriteAttributeString("FName", Me.FirstName)
        writer.WriteAttributeString("LName", Me.LastName)
        writer.WriteEndElement()
        writer = Nothing
    End Sub

    '-- This function imports the data from the external source.
    Friend Sub Import(ByVal FullName As String)
        Dim TempFirstName As String = ""
        Dim TempLastname As String = ""

        ' SplitNameIn2 fills the two ByRef temporaries. They are then assigned through the
        ' properties, so the dirty flag is set only for names that changed.
        Call SplitNameIn2(FullName, TempFirstName, TempLastname)
        Me.FirstName = TempFirstName
        Me.LastName = TempLastname
    End Sub

#End Region

End Class
