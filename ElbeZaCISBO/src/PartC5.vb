''' <summary>
''' Holds one case section made of four text fields, one amount and twelve yes/no-with-description
''' items, all tied to the CaseManager passed in. The text setters flag the manager dirty only when
''' the stored value actually changes. Save writes the whole section as one "c5" element through the
''' manager's shared XML writer: the text fields become attributes, followed by one child element
''' for the amount and one for each item. The default indexed property answers field lookups, either
''' from this object or, by sub-object name, from the matching child item, and throws when the names
''' match nothing. CopyAnnualSalaryFromC2 fills the amount from another section and then raises
''' UserNeedRefresh.
''' </summary>
Public Class PartC5
    Private N1Desc_ As String = ""
    ''' <summary>
    ''' Declared WithEvents, so events raised by the amount object can be handled here with Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents N2Amt_ As CISAmount
    Private N3_ As YesNoAndDesc
    Private N4_ As YesNoAndDesc
    Private N5_ As YesNoAndDesc
    Private N6_ As YesNoAndDesc
    Private N7_ As YesNoAndDesc
    Private N8_ As YesNoAndDesc
    Private N9_ As YesNoAndDesc
    Private N10_ As YesNoAndDesc
    Private N12_ As YesNoAndDesc
    Private N13_ As YesNoAndDesc
    Private N14_ As YesNoAndDesc
    Private N15_ As YesNoAndDesc
    ''' <summary>
    ''' Items 11 and 16 are plain descriptions rather than YesNoAndDesc objects, which is why the
    ''' item list above skips 11.
    ''' </summary>
    Private N11Desc_ As String = ""
    Private N16Desc_ As String = ""

    Private Notes_ As String = ""

    Private Manager_ As CaseManager
    Public Event UserNeedRefresh As EventHandler


    ''' <summary>
    ''' Every child is created once here and never reassigned, so the read-only properties below
    ''' always return these same instances, each sharing this manager.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        N2Amt_ = New CISAmount(Manager_)
        N3_ = New YesNoAndDesc(Manager_)
        N4_ = New YesNoAndDesc(Manager_)
        N5_ = New YesNoAndDesc(Manager_)
        N6_ = New YesNoAndDesc(Manager_)
        N7_ = New YesNoAndDesc(Manager_)
        N8_ = New YesNoAndDesc(Manager_)
        N9_ = New YesNoAndDesc(Manager_)
        N10_ = New YesNoAndDesc(Manager_)
        N12_ = New YesNoAndDesc(Manager_)
        N13_ = New YesNoAndDesc(Manager_)
        N14_ = New YesNoAndDesc(Manager_)
        N15_ = New YesNoAndDesc(Manager_)
    End Sub
    ''' <summary>
    ''' Write-only bridge to the manager's dirty flag; the setters in this class only ever pass
    ''' True, so nothing here clears it.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
    Public ReadOnly Property N2Amt() As CISAmount
        Get
            Return N2Amt_
        End Get
    End Property
    Public Property N1Desc() As String
        Get
            Return N1Desc_
        End Get
        Set(ByVal Value As String)
            ' Under VB string comparison, Nothing equals "", so assigning Nothing over an empty
            ' value neither marks the case dirty nor changes the field; reassigning identical text
            ' is likewise ignored.
            If N1Desc_ <> Value Then
                MarkDirty = True
                N1Desc_ = Value
            End If
        End Set
    End Property
    Public Property N11Desc() As String
        Get
            Return N11Desc_
        End Get
        Set(ByVal Value As String)
            If N11Desc_ <> Value Then
                MarkDirty = True
                N11Desc_ = Value
            End If
        End Set
    End Property
    Public Property N16Desc() As String
        Get
            Return N16Desc_
        End Get
        Set(ByVal Value As String)
            If N16Desc_ <> Value Then
                MarkDirty = True
                N16Desc_ = Value
            End If
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property N3() As YesNoAndDesc
        Get
            Return N3_
        End Get
    End Property
    Public ReadOnly Property N4() As YesNoAndDesc
        Get
            Return N4_
        End Get
    End Property
    Public ReadOnly Property N5() As YesNoAndDesc
        Get
            Return N5_
        End Get
    End Property
    Public ReadOnly Property N6() As YesNoAndDesc
        Get
            Return N6_
        End Get
    End Property
    Public ReadOnly Property N7() As YesNoAndDesc
        Get
            Return N7_
        End Get
    End Property
    Public ReadOnly Property N8() As YesNoAndDesc
        Get
            Return N8_
        End Get
    End Property
    Public ReadOnly Property N9() As YesNoAndDesc
        Get
            Return N9_
        End Get
    End Property
    Public ReadOnly Property N10() As YesNoAndDesc
        Get
            Return N10_
        End Get
    End Property
    Public ReadOnly Property N12() As YesNoAndDesc
        Get
            Return N12_
        End Get
    End Property
    Public ReadOnly Property N13() As YesNoAndDesc
        Get
            Return N13_
        End Get
    End Property
    Public ReadOnly Property N14() As YesNoAndDesc
        Get
            Return N14_
        End Get
    End Property
    Public ReadOnly Property N15() As YesNoAndDesc
        Get
            Return N15_
        End Get
    End Property
    Public Sub Save()
        ' The writer belongs to the manager, so this element nests inside whatever element the
        ' caller currently has open.
        Dim W As System.Xml.XmlTextWriter = Manager_.TextWriter
        W.WriteStartElement("c5")

        ' Attributes must be written before any child element; moving these below the child saves
        ' would make the XML writer fail.
        W.WriteAttributeString("n1_desc", N1Desc_)
        W.WriteAttributeString("n11_Desc", N11Desc_)
        W.WriteAttributeString("n16_desc", N16Desc_)
        W.WriteAttributeString("notes", Notes_)

        ' Each child receives its own tag name, and the order of these calls fixes the order of
        ' the child elements in the saved file.
        N2Amt.SaveCompElement("n2")
        N3.Save("n3")
        N4.Save("n4")
        N5.Save("n5")
        N6.Save("n6")
        N7.Save("n7")
        N8.Save("n8")
        N9.Save("n9")
        N10.Save("n10")
        N12.Save("n12")
        N13.Save("n13")
        N14.Save("n14")
        N15.Save("n15")
        W.WriteEndElement()
        ' Only the local reference is cleared; the shared writer stays open for the caller.
        W = Nothing
    End Sub

    Public Sub CopyAnnualSalaryFromC2()
        ' Scales the weekly amount from part C2 by the weeks-per-year constant; for example, 500
        ' with a constant of 52 gives 26000.
        N2Amt_.Amount = Manager_.PartC.PartC2.Income.Yours.GetAmount * VersionDataProvider.WEEKS_PER_YEAR
        ' Sender and arguments are both Nothing, so handlers must not rely on either.
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Default property, so callers can write part(subName, fieldName); an empty sub-object name
    ''' selects this object's own fields, and N3 to N15 (excluding N11) pass both names unchanged to
    ''' that item.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim R As String = Nothing

            Select Case SubObjName
                Case ""
                    Select Case FieldName
                        Case "N1Desc"
                            R = N1Desc
                        Case "N2Amt"
                            R = N2Amt_.GetPrintAmount
                        Case "N11Desc"
                            R = N11Desc
                        Case "N16Desc"
                            R = N16Desc
                        Case "Notes_Label"
                            ' Blank or whitespace-only notes yield "" rather than Nothing, so no
                            ' exception is raised; notes of "  x " yield the heading, a newline,
                            ' and "x".
                            If Notes.Trim.Length > 0 Then
                                R = "CIS: Part C, 5" & vbNewLine & Notes.Trim
                            Else
                                R = ""
                            End If
                        Case "Notes"
                            R = Notes.Trim
                    End Select
                Case "N3"
                    R = N3.GetFieldData(SubObjName, FieldName)
                Case "N4"
                    R = N4.GetFieldData(SubObjName, FieldName)
                Case "N5"
                    R = N5.GetFieldData(SubObjName, FieldName)
                Case "N6"
                    R = N6.GetFieldData(SubObjName, FieldName)
                Case "N7"
                    R = N7.GetFieldData(SubObjName, FieldName)
                Case "N8"
                    R = N8.GetFieldData(SubObjName, FieldName)
                Case "N9"
                    R = N9.GetFieldData(SubObjName, FieldName)
                Case "N10"
                    R = N10.GetFieldData(SubObjName, FieldName)
                Case "N12"
                    R = N12.GetFieldData(SubObjName, FieldName)
                Case "N13"
                    R = N13.GetFieldData(SubObjName, FieldName)
                Case "N14"
                    R = N14.GetFieldData(SubObjName, FieldName)
                Case "N15"
                    R = N15.GetFieldData(SubObjName, FieldName)
            End Select
            ' Any unmatched sub-object or field name leaves R as Nothing, and the exception
            ' message names the field.
            If R Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return R
        End Get
    End Property
End Class
