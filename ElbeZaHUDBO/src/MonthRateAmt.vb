' Holds a months-times-rate line item for a Purchase. Outside a load, changing Months or Rate
' recomputes Amount through its own setter, which then marks the document dirty and raises
' AmountChanged; during a load the stored amount is kept exactly as read. GetFieldData formats
' each value by tag, and the save methods write the values through the manager's XML writer.
Imports System.Xml

Public Class MonthRateAmt
    Private ParentBO_ As Purchase

    Friend Event DescriptionChanged As EventHandler
    Friend Event AmountChanged As EventHandler

    Private LMonths_ As Integer = 0
    Private LRate_ As Double = 0
    Private LAmt_ As Double = 0
    Private LDesc_ As String = ""

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Public Property Description() As String
        Get
            Return LDesc_
        End Get
        Set(ByVal Value As String)
            If LDesc_ <> Value Then
                MarkDirty = True
                LDesc_ = Value
                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent DescriptionChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public Property Months() As Integer
        Get
            Return LMonths_
        End Get
        Set(ByVal Value As Integer)
            ' The recalculation runs only outside a load, so the three values from a file are not
            ' overwritten by their product while they are being read.
            If LMonths_ <> Value Then
                MarkDirty = True
                LMonths_ = Value
                If ParentBO_.Manager.LoadingData = False Then
                    CalculateAmount()
                End If
            End If
        End Set
    End Property

    Public Property Rate() As Double
        Get
            Return LRate_
        End Get
        Set(ByVal Value As Double)
            If LRate_ <> Value Then
                MarkDirty = True
                LRate_ = Value
                If ParentBO_.Manager.LoadingData = False Then
                    CalculateAmount()
                End If
            End If
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return LAmt_
        End Get
        Set(ByVal Value As Double)
            If LAmt_ <> Value Then
                MarkDirty = True
                LAmt_ = Value
                If ParentBO_.Manager.LoadingData = False Then
                    ' Raised both for a direct assignment and for a recalculation from Months or
                    ' Rate.
                    RaiseEvent AmountChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Formatting to "0.00" and converting back to Double rounds the product to cents; 12 months at
    ''' 83.333 gives 999.996, stored as 1000. Assigning through Amount means an unchanged result
    ''' neither dirties nor raises an event.
    ''' </summary>
    Private Sub CalculateAmount()
        If ParentBO_.Manager.LoadingData = False Then
            Amount = Format(Months * Rate, "0.00")
        End If
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Default indexer by tag; zero values give "" and an unknown tag throws.
    ''' </summary>
    Default Friend Overridable ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim rvalue As String = Nothing

            Select Case FieldName
                Case "Desc" : rvalue = Description

                Case "Mo" : rvalue = ""
                    If Months <> 0 Then rvalue = Months.ToString()

                Case "Rate" : rvalue = ""
                    If Rate <> 0 Then
                        rvalue = Format(Rate, "0.000")
                        ' Shows two decimals when the third is zero and three otherwise: 1.5
                        ' formats as "1.500", which equals "1.50", so it shows "1.50"; 0.375 does
                        ' not equal its two-decimal form, so it shows "0.375".
                        If Val(rvalue) = Format(Rate, "0.00") Then
                            rvalue = Format(Rate, "#,##0.00")
                        Else
                            rvalue = Format(Rate, "#,##0.000")
                        End If
                    End If

                Case "Amt" : rvalue = ""
                    If Amount <> 0 Then rvalue = Format(Amount, "#,##0.00")

                Case Else : Throw New Exception(FieldName & " is not valid.")
            End Select

            Return rvalue
        End Get
    End Property

    ''' <summary>
    ''' The rate is saved under the attribute name "at".
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteStartElement(compName)
        writer.WriteAttributeString("description", Description)
        writer.WriteAttributeString("months", Months)
        writer.WriteAttributeString("at", Rate)
        writer.WriteAttributeString("amount", Amount)
        writer.WriteEndElement()
        writer = Nothing
    End Sub
    ''' <summary>
    ''' Unlike SaveCompElement this leaves out the description and writes onto the element the
    ''' caller already has open.
    ''' </summary>
    Public Overridable Sub SaveCompAttributes(Optional ByVal MonthsDesc As String = "months", _
        Optional ByVal AtDesc As String = "at", Optional ByVal AmtDesc As String = "amount")
        Dim writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteAttributeString(MonthsDesc, Months)
        writer.WriteAttributeString(AtDesc, Rate)
        writer.WriteAttributeString(AmtDesc, Amount)
        writer = Nothing
    End Sub
End Class
