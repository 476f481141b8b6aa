Imports TXTextControl

''' <summary>
''' What the template screens share about their text control fields: the merge field name parameters
''' (n:, t:, l:, v:, f: ... each ended by "|"), form field parameters (w:name ...), shading and removal.
''' </summary>
Public Module TxCommon

#Region " Fields "
    Private Const ParamEnd_ As String = "|"
#End Region

    ''' <summary>Shade of fields the user can fill in.</summary>
    Public ReadOnly Property FldShadeColor() As Color
        Get
            Return Color.LightGray
        End Get
    End Property

    ''' <summary>The text a ticked check box field shows; UnTickedChar the text of an empty one.</summary>
    Public Const TickedChar As String = ChrW(&H2612)
    Public Const UnTickedChar As String = ChrW(&H2610)

    ''' <summary>
    ''' Value of the parameter that begins with prefix in a merge field name, e.g. "v:" in "n:Age|t:Chk|v:1|"
    ''' gives "1". Empty when the name has no such parameter.
    ''' </summary>
    Public Function GetMergeFieldValue(ByVal FldName As String, ByVal Prefix As String) As String
        For Each Part As String In FldName.Trim(""""c).Split(ParamEnd_(0))
            If Part.StartsWith(Prefix) Then Return Part.Substring(Prefix.Length)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Sets the parameter that begins with prefix in a merge field name to value, adding it at the end
    ''' when the name has none. Surrounding quotes stay.
    ''' </summary>
    Public Function AddEditParameter(ByVal Prefix As String, ByVal Value As String, ByVal FldName As String) As String
        Dim Quoted As Boolean = FldName.Length > 1 AndAlso FldName.StartsWith("""") AndAlso FldName.EndsWith("""")
        Dim Name As String = If(Quoted, FldName.Substring(1, FldName.Length - 2), FldName)
        Dim Parts As New List(Of String)(Name.Split(ParamEnd_(0)))
        If Parts(Parts.Count - 1).Length = 0 Then Parts.RemoveAt(Parts.Count - 1)
        Dim Found As Boolean = False
        For i As Integer = 0 To Parts.Count - 1
            If Parts(i).StartsWith(Prefix) Then
                Parts(i) = Prefix & Value
                Found = True
            End If
        Next
        If Not Found Then Parts.Add(Prefix & Value)
        Name = String.Join(ParamEnd_, Parts.ToArray()) & ParamEnd_
        Return If(Quoted, """" & Name & """", Name)
    End Function

    ''' <summary>Value of a form field parameter such as "w:name" (kept as "w:name=Check1"); empty if missing.</summary>
    Public Function GetAppFieldParamValue(ByVal AppFld As ApplicationField, ByVal ParamName As String) As String
        If AppFld.Parameters Is Nothing Then Return ""
        For Each Param As String In AppFld.Parameters
            If Param IsNot Nothing AndAlso Param.StartsWith(ParamName & "=") Then Return Param.Substring(ParamName.Length + 1)
        Next
        Return ""
    End Function

    ''' <summary>Fields can be typed before and after, and show when the caret is in them.</summary>
    Public Sub SetAppFieldProperties(ByVal AppFld As ApplicationField)
        AppFld.DoubledInputPosition = True
        AppFld.ShowActivated = True
    End Sub

    ''' <summary>Shades one field's text; the selection stays where it was.</summary>
    Public Sub SetFieldBackColor(ByVal TextCtrl As TextControl, ByVal Fld As TextField, ByVal BackColor As Color)
        Dim SelStart As Integer = TextCtrl.Selection.Start
        Dim SelLength As Integer = TextCtrl.Selection.Length
        TextCtrl.Select(Fld.Start - 1, Fld.Length)
        TextCtrl.Selection.TextBackColor = BackColor
        TextCtrl.Select(SelStart, SelLength)
    End Sub

    ''' <summary>Shades every application and text field of the document body.</summary>
    Public Sub SetFieldsBackColor(ByVal TextCtrl As TextControl, ByVal BackColor As Color)
        For Each Fld As TextField In TextCtrl.ApplicationFields
            SetFieldBackColor(TextCtrl, Fld, BackColor)
        Next
        For Each Fld As TextField In TextCtrl.TextFields
            SetFieldBackColor(TextCtrl, Fld, BackColor)
        Next
    End Sub

    ''' <summary>Shades the fields of every header and footer.</summary>
    Public Sub SetHeaderFooterFieldsBackColor(ByVal TextCtrl As TextControl, ByVal BackColor As Color)
        For Each HF As HeaderFooter In TextCtrl.HeadersAndFooters
            HF.Activate()
            For Each Fld As ApplicationField In HF.ApplicationFields
                HF.Selection.Start = Fld.Start - 1
                HF.Selection.Length = Fld.Length
                HF.Selection.TextBackColor = BackColor
            Next
            HF.Deactivate()
        Next
    End Sub

    ''' <summary>Header and footer fields get the same field properties as the body's.</summary>
    Public Sub ShowHeaderFieldsActivated(ByVal TextCtrl As TextControl)
        For Each HF As HeaderFooter In TextCtrl.HeadersAndFooters
            For Each Fld As ApplicationField In HF.ApplicationFields
                SetAppFieldProperties(Fld)
            Next
        Next
    End Sub

    ''' <summary>Turns the application fields into plain text: the text stays, the fields go.</summary>
    Public Sub RemoveAppFields(ByVal TextCtrl As TextControl, ByVal Fields As ApplicationFieldCollection)
        Dim All(Fields.Count - 1) As ApplicationField
        Fields.CopyTo(All, 0)
        For Each Fld As ApplicationField In All
            Fields.Remove(Fld, True)
        Next
    End Sub

    ''' <summary>Turns the text fields (check boxes, drop downs) into plain text.</summary>
    Public Sub RemoveTextFields(ByVal TextCtrl As TextControl, ByVal Fields As TextFieldCollection)
        Dim All(Fields.Count - 1) As TextField
        Fields.CopyTo(All, 0)
        For Each Fld As TextField In All
            Fields.Remove(Fld, True)
        Next
    End Sub

    ''' <summary>Turns the fields of every header and footer into plain text.</summary>
    Public Sub RemoveHeaderFooterFields(ByVal TextCtrl As TextControl)
        For Each HF As HeaderFooter In TextCtrl.HeadersAndFooters
            RemoveAppFields(TextCtrl, HF.ApplicationFields)
            RemoveTextFields(TextCtrl, HF.TextFields)
        Next
    End Sub

    ''' <summary>The name a field is known by: its n: parameter, else its form field name.</summary>
    Friend Function FieldName(ByVal AppFld As ApplicationField) As String
        Dim Name As String = ""
        If AppFld.Parameters IsNot Nothing AndAlso AppFld.Parameters.Length > 0 Then Name = GetMergeFieldValue(AppFld.Parameters(0), "n:")
        If Name.Length = 0 Then Name = GetAppFieldParamValue(AppFld, "w:name")
        Return Name
    End Function
End Module
