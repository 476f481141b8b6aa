''' <summary>
''' Holds a custodial and a non-custodial numeric amount under one CaseManager. Each amount's
''' AmountChanged is re-raised as this object's CustodialChanged or NonCustodialChanged. Saving
''' writes one XML element with an attribute for each side that has a value, and ImportData copies
''' both amounts from another instance.
''' </summary>
Public Class NumericCP_NCPAmt
    Protected Manager_ As CaseManager

    Private WithEvents Custodial_ As CISNumericAmount
    Private WithEvents NonCustodial_ As CISNumericAmount

    Public Event CustodialChanged As EventHandler
    Public Event NonCustodialChanged As EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Custodial_ = New CISNumericAmount(Manager_)
        NonCustodial_ = New CISNumericAmount(Manager_)
    End Sub

    Public ReadOnly Property Custodial() As CISNumericAmount
        Get
            Return Custodial_
        End Get
    End Property

    Public ReadOnly Property NonCustodial() As CISNumericAmount
        Get
            Return NonCustodial_
        End Get
    End Property

    ''' <summary>
    ''' Skips the flag when no manager was given, so a Nothing manager does not throw here.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set

    End Property

    ''' <summary>
    ''' Re-raised with Nothing sender and args; listeners learn only which side changed.
    ''' </summary>
    Private Sub Custodial_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Custodial_.AmountChanged
        RaiseEvent CustodialChanged(Nothing, Nothing)
    End Sub

    Private Sub NonCustodial_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles NonCustodial_.AmountChanged
        RaiseEvent NonCustodialChanged(Nothing, Nothing)
    End Sub

    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim Textwriter As Xml.XmlTextWriter = Manager_.TextWriter
        Textwriter.WriteStartElement(compName)

        ' A side whose save text is empty gets no attribute, so with both sides empty the output
        ' is a bare element. GetSaveAmount is called twice and must not return Nothing, or Length
        ' throws.
        If Custodial.GetSaveAmount.Length > 0 Then
            Textwriter.WriteAttributeString("custodial", Custodial.GetSaveAmount())
        End If

        If NonCustodial.GetSaveAmount.Length > 0 Then
            Textwriter.WriteAttributeString("non_custodial", NonCustodial.GetSaveAmount())
        End If

        Textwriter.WriteEndElement()

        Textwriter = Nothing
    End Sub

    ''' <summary>
    ''' Only the Amount values are copied, through each amount's own setter; a BO of Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Friend Sub ImportData(ByVal BO As NumericCP_NCPAmt)
        With BO
            Custodial.Amount = .Custodial.Amount
            NonCustodial.Amount = .NonCustodial.Amount
        End With
    End Sub

End Class
