''' <summary>
''' Holds one amount with a description and a free-text value, all tied to a shared case manager.
''' Changing either string marks the manager dirty, and any change the amount reports is re-raised
''' as RefreshTotal so a container can recompute totals. SaveCompElement writes the strings as
''' attributes around the amount's own nested element, and the default GetFieldData property maps
''' print tags to display strings.
''' </summary>
Public Class AmtTXTAndDesc

#Region " Class Member Declarations "
    Protected Manager_ As CaseManager
    Private WithEvents Amount_ As CISAmount
    Private Description_ As String = ""
    Private TXT_ As String = ""
    Public Event RefreshTotal As EventHandler
#End Region

#Region " Business Constructors "
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Amount_ = New CISAmount(Manager_)
    End Sub
#End Region

#Region " Business Properties and Methods "
    Public ReadOnly Property Amount() As CISAmount
        Get
            Return Amount_
        End Get
    End Property
    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" as equal, so swapping one for the other
            ' neither marks the case dirty nor stores the new value.
            If Description_ <> Value Then
                MarkDirty = True
                Description_ = Value
            End If
        End Set

    End Property
    Public Property TXT() As String
        Get
            Return TXT_
        End Get
        Set(ByVal Value As String)
            If TXT_ <> Value Then
                MarkDirty = True
                TXT_ = Value
            End If
        End Set

    End Property
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region

#Region " XML Persistence "
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter
            .WriteStartElement(compName)
            ' Attributes go out before the nested amount element, since an XML writer accepts
            ' attributes only while the start tag is still open.
            .WriteAttributeString("amountDescription", Description)
            .WriteAttributeString("TXT", TXT)
            Amount_.SaveCompElement("amount")
            .WriteEndElement()
        End With
    End Sub
#End Region

#Region " Business Methods "
    Private Sub AmtAndDesc_AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles Amount_.TBDChanged, Amount_.AmountChanged
        ' Sender and arguments are both Nothing, so listeners cannot tell which amount event
        ' fired.
        RaiseEvent RefreshTotal(Nothing, Nothing)
    End Sub
#End Region

#Region " Printing Support "

    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim ReturnVal As String = Nothing
            Select Case FieldName
                Case "Amt"
                    ReturnVal = Amount.GetPrintAmount
                Case "Desc"
                    ' A Nothing description prints as an empty string instead of falling through
                    ' to the invalid-tag exception below.
                    ReturnVal = If(Description, "")
                Case "Txt"
                    ReturnVal = TXT

            End Select

            If ReturnVal Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            End If
            Return ReturnVal
        End Get
    End Property

#End Region

End Class
