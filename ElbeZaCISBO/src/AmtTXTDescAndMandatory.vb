''' <summary>
''' Adds a mandatory flag to an owned AmtTXTAndDesc that shares the same case manager, so both mark
''' the same case dirty. The inner object's RefreshTotal is forwarded unchanged as this object's
''' RefreshTotal. For saving and printing, it reads the inner amount, description and text directly
''' and writes them next to the flag, instead of calling the inner object's own save or field
''' lookup.
''' </summary>
Public Class AmtTXTDescAndMandatory

#Region " Class Member Declarations "
    Protected Manager_ As CaseManager
    Private WithEvents AmtTxtAndDesc_ As AmtTXTAndDesc
    Private Mandatory_ As Boolean = False
    Public Event RefreshTotal As EventHandler
#End Region

#Region " Business Constructors "
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        AmtTxtAndDesc_ = New AmtTXTAndDesc(Manager_)
    End Sub
#End Region

#Region " Business Properties and Methods "
    Public Property Mandatory() As Boolean
        Get
            Return Mandatory_
        End Get
        Set(ByVal Value As Boolean)
            ' Only an actual change marks the case dirty; assigning the current value again does
            ' nothing.
            If Mandatory_ <> Value Then
                MarkDirty = True
                Mandatory_ = Value
            End If
        End Set
    End Property
    Public ReadOnly Property AmtTxtAndDesc() As AmtTXTAndDesc
        Get
            Return AmtTxtAndDesc_
        End Get
    End Property
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region

#Region "Business Methods"

    Private Sub AmtDescAndMandatory_AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles AmtTxtAndDesc_.RefreshTotal
        RaiseEvent RefreshTotal(Nothing, Nothing)
    End Sub
#End Region

#Region " XML Persistence "
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter
            .WriteStartElement(compName)
            .WriteAttributeString("TXT", AmtTxtAndDesc.TXT)
            ' The attribute here is named description, unlike the amountDescription written by
            ' AmtTXTAndDesc itself, so readers of the two elements look for different names.
            .WriteAttributeString("description", AmtTxtAndDesc.Description)
            ' CStr on a Boolean yields "True" or "False".
            .WriteAttributeString("mandatory", CStr(Mandatory))
            AmtTxtAndDesc.Amount.SaveCompElement("amount")
            .WriteEndElement()
        End With
    End Sub
#End Region

#Region " Printing Support "

    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim ReturnVal As String = Nothing
            Select Case FieldName
                Case "Amt"
                    ReturnVal = AmtTxtAndDesc.Amount.GetPrintAmount
                Case "Desc"
                    ReturnVal = AmtTxtAndDesc.Description
                Case "Txt"
                    ReturnVal = AmtTxtAndDesc.TXT
                Case "chkMand"
                    ReturnVal = CStr(Mandatory)


            End Select

            ' Unknown tags, and any lookup whose value is Nothing, end in this exception naming
            ' the tag.
            If ReturnVal Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            End If
            Return ReturnVal
        End Get
    End Property

#End Region

End Class
