''' <summary>
''' Holds five monthly amounts for a lifestyle section (current, joint, mother, father, child) plus
''' a free-text comment. TBD or amount changes on each amount are re-raised as a separate event per
''' amount. The comment setter marks the case dirty through the manager only on a real change.
''' Saving writes the comment as an attribute and the amounts as child elements, and the default
''' indexed property turns short field tags into print text.
''' </summary>
Public Class CommentsCurAndJointLifeStyle

    Protected Manager_ As CaseManager

    Private WithEvents Current_ As CISCalcAmount
    Private WithEvents Joint_ As CISCalcAmount
    Private WithEvents MotherAmt_ As CISCalcAmount
    Private WithEvents FatherAmt_ As CISCalcAmount
    Private WithEvents ChildAmt_ As CISCalcAmount
    ''' <summary>
    ''' Starts as an empty string so Comments returns text before anything is assigned.
    ''' </summary>
    Private WithEvents Comments_ As String = ""


    Public Event CurrentChanged As EventHandler
    Public Event JointChanged As EventHandler
    Public Event MotherAmtChanged As EventHandler
    Public Event FatherAmtChanged As EventHandler
    Public Event ChildAmtChanged As EventHandler



    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager
        ' Every amount is built with the same manager and the Monthly conversion type.
        Current_ = New CISCalcAmount(Manager_, CISCalcAmount.CalcAmtConvertTypes.Monthly)
        Joint_ = New CISCalcAmount(Manager_, CISCalcAmount.CalcAmtConvertTypes.Monthly)
        MotherAmt_ = New CISCalcAmount(Manager_, CISCalcAmount.CalcAmtConvertTypes.Monthly)
        FatherAmt_ = New CISCalcAmount(Manager_, CISCalcAmount.CalcAmtConvertTypes.Monthly)
        ChildAmt_ = New CISCalcAmount(Manager_, CISCalcAmount.CalcAmtConvertTypes.Monthly)
    End Sub

    Public ReadOnly Property Current() As CISCalcAmount
        Get
            Return Current_
        End Get
    End Property

    Public ReadOnly Property Joint() As CISCalcAmount
        Get
            Return Joint_
        End Get
    End Property

    Public ReadOnly Property MotherAmt() As CISCalcAmount
        Get
            Return MotherAmt_
        End Get
    End Property

    Public ReadOnly Property FatherAmt() As CISCalcAmount
        Get
            Return FatherAmt_
        End Get
    End Property

    Public ReadOnly Property ChildAmt() As CISCalcAmount
        Get
            Return ChildAmt_
        End Get
    End Property


    Public Property Comments() As String
        Get
            Return Comments_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing as "", so setting Nothing over "" does nothing;
            ' setting the same text again leaves the dirty flag alone.
            If Comments_ <> Value Then
                MarkDirty = True
                Comments_ = Value
            End If
        End Set
    End Property

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' No Nothing check here, so a class built without a manager throws when Comments
            ' changes.
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Both the TBD flag and the amount raise CurrentChanged with no sender or args; the other four
    ''' handlers work the same way for their own amounts.
    ''' </summary>
    Private Sub Current_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Current_.TBDChanged, Current_.AmountChanged
        RaiseEvent CurrentChanged(Nothing, Nothing)
    End Sub


    Private Sub Joint_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Joint_.TBDChanged, Joint_.AmountChanged
        RaiseEvent JointChanged(Nothing, Nothing)
    End Sub

    Private Sub Mother_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles MotherAmt_.TBDChanged, MotherAmt_.AmountChanged
        RaiseEvent MotherAmtChanged(Nothing, Nothing)
    End Sub

    Private Sub Father_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles FatherAmt_.TBDChanged, FatherAmt_.AmountChanged
        RaiseEvent FatherAmtChanged(Nothing, Nothing)
    End Sub

    Private Sub Child_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ChildAmt_.TBDChanged, ChildAmt_.AmountChanged
        RaiseEvent ChildAmtChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes compName with a comments attribute, always present even when empty, then one child
    ''' element per amount.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim Textwriter As Xml.XmlTextWriter = Manager_.TextWriter
        Textwriter.WriteStartElement(compName)

        ' The attribute must come before the child elements, because XmlTextWriter rejects
        ' attributes once element content has been written.
        Textwriter.WriteAttributeString("comments", Comments())

        ' Element names are written exactly as given (jointLifestyle has a lower-case s), so
        ' anything reading the file must use the same spelling.
        Current_.SaveCompElement("currentLifeStyle")
        Joint_.SaveCompElement("jointLifestyle")
        MotherAmt_.SaveCompElement("motherLifeStyle")
        FatherAmt_.SaveCompElement("fatherLifeStyle")
        ChildAmt_.SaveCompElement("childLifeStyle")
        Textwriter.WriteEndElement()

        Textwriter = Nothing
    End Sub

    ''' <summary>
    ''' Default indexer, so callers can write obj(sub, field); SubObjName is not used. Example:
    ''' "Cur" returns Current.GetPrintAmount(), while "Xyz" throws "Xyz Not a valid field tag."
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim RetVal As String = Nothing

            Select Case FieldName
                Case "Desc"
                    RetVal = Comments
                Case "Jt"
                    RetVal = Joint.GetPrintAmount()
                Case "Cur"
                    RetVal = Current.GetPrintAmount()
                Case "Mot"
                    RetVal = MotherAmt.GetPrintAmount()
                Case "Fat"
                    RetVal = FatherAmt.GetPrintAmount()
                Case "Child"
                    RetVal = ChildAmt.GetPrintAmount()
            End Select

            ' A known tag whose value is Nothing, such as Desc after Comments was set to Nothing,
            ' gives the same invalid-tag exception.
            If RetVal Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            Else
                Return RetVal
            End If
        End Get
    End Property

End Class
