' Edits the display text and, for system fields, the format of one TX Text Control merge field
' passed to the constructor. The constructor reads the field type from the first parameter. Load
' fills the controls from the field and then clears the change flag, and every edit handler sets
' that flag again. OK runs SaveChanges, which writes the text and format back only when something
' changed and then raises OnUpdate; Cancel closes without writing. A checkbox format is held as
' two values joined by an underscore.
Imports System.Windows.Forms
Imports TXTextControl
Imports ElbeZa.TxTextField.TxCommon
Public Class frmMergeTextProperties

    Public Sub New(ByVal AppFld As TXTextControl.ApplicationField)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        AppFld_ = AppFld
        ' The value for the t: key of the first parameter is matched against FieldNode.FieldType
        ' names in every later branch.
        fldType_ = ElbeZa.TxTextField.TxCommon.GetMergeFieldValue(AppFld_.Parameters(0), "t:")
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmMergeTextProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()
        ' MapScreenControls fires the text and combo change handlers, so the flag is cleared after
        ' it and each dialog starts unchanged.
        mbDataChanged_ = False
        ' Set last so the combo handler does not refill the checkbox boxes while MapScreenControls
        ' sets SelectedValue; MapScreenControls fills them itself right after.
        mbLoaded_ = True
    End Sub

#Region " Private Methods "
    Private WriteOnly Property DataChanged() As Boolean
        Set(ByVal value As Boolean)
            mbDataChanged_ = value
        End Set
    End Property

    Private ReadOnly Property IsSystemField() As Boolean
        Get
            Dim sFld As String = AppFld_.Parameters(0)
            Dim bReturn As Boolean = False
            ' True when the first parameter starts with es| or with a double quote followed by
            ' es|.
            bReturn = (sFld.StartsWith("""es|")) Or (sFld.StartsWith("es|"))
            Return bReturn
        End Get
    End Property

    Private Sub MapScreenControls()
        Dim sMergeType As String = ""
        Select Case fldType_
            Case FieldNode.FieldType.Txt.ToString
                sMergeType = "Text "
            Case FieldNode.FieldType.Dt.ToString
                sMergeType = "Date "
            Case FieldNode.FieldType.Num.ToString
                sMergeType = "Number "
            Case FieldNode.FieldType.Chk.ToString
                sMergeType = "CheckBox "
            Case FieldNode.FieldType.Img.ToString
                sMergeType = "Image "
        End Select
        ' Prefixes the existing caption with the type, for example Date; an unmatched type adds
        ' nothing.
        Me.Text = sMergeType & Me.Text

        pnlFormat.Visible = False
        ' The format panel is shown only for system fields that are not images, and the true and
        ' false boxes inside it only for checkboxes.
        If IsSystemField AndAlso fldType_ <> FieldNode.FieldType.Img.ToString Then
            pnlFormat.Visible = True
            If fldType_ = FieldNode.FieldType.Chk.ToString Then
                lblTrueVal.Visible = True
                txtTrueVal.Visible = True
                lblFalseVal.Visible = True
                txtFalseVal.Visible = True
            Else
                lblTrueVal.Visible = False
                txtTrueVal.Visible = False
                lblFalseVal.Visible = False
                txtFalseVal.Visible = False
            End If
            LoadFormatCombo(fldType_)
            Dim sFmt As String = GetMergeFieldValue(AppFld_.Parameters(0), "f:")
            cboFormat.SelectedValue = sFmt
            SetChkFormatTextControls(sFmt)
        End If

        SetFieldText()
    End Sub

    Private Sub SetChkFormatTextControls(ByVal fmt As String)
        ' Only a checkbox field with a non-blank format is handled; in any other case the boxes
        ' keep their current text.
        If fldType_ = FieldNode.FieldType.Chk.ToString AndAlso fmt.Trim.Length > 0 Then
            Dim achar() As Char = {"_"c}
            ' Empty pieces are dropped, so Yes_No gives Yes and No, while _No gives only No and
            ' both boxes are cleared.
            Dim vals() As String = fmt.Split(achar, System.StringSplitOptions.RemoveEmptyEntries)
            If vals.Length > 1 Then
                txtTrueVal.Text = vals(0)
                txtFalseVal.Text = vals(1)
            Else
                txtTrueVal.Text = ""
                txtFalseVal.Text = ""
            End If
        End If
    End Sub

    Private Sub SetFieldText()
        Dim sTxt As String = AppFld_.Text
        If sTxt.StartsWith("«") Then
            ' Strips the guillemets around the field name, so «Name» appears as Name in the edit
            ' box.
            sTxt = sTxt.Substring(sTxt.IndexOf("«") + 1)
        End If
        If sTxt.EndsWith("»") Then
            sTxt = sTxt.Substring(0, sTxt.Length - "»".Length)
        End If
        txtFldText.Text = sTxt
    End Sub

    Private Sub LoadFormatCombo(ByVal fldType As String)
        Select Case fldType
            Case FieldNode.FieldType.Txt.ToString
                cboFormat.DataSource = Main.GetTextFormatList()
            Case FieldNode.FieldType.Dt.ToString
                cboFormat.DataSource = Main.GetDateFormatList()
            Case FieldNode.FieldType.Num.ToString
                cboFormat.DataSource = Main.GetNumericFormatList()
            Case FieldNode.FieldType.Chk.ToString
                cboFormat.DataSource = Main.GetCheckBoxFormatList()
        End Select

        With cboFormat
            ' Each list item must expose Description for display and ID as the value written into
            ' the f: parameter.
            .DisplayMember = "Description"
            .ValueMember = "ID"
        End With
    End Sub

    Private Sub SaveChanges()
        ' If no control changed since Load, nothing is written, so OK on an untouched dialog
        ' leaves the field as it was.
        If mbDataChanged_ = True Then
            Dim sMrgFld As String = txtFldText.Text
            ' The result is discarded; the call comes first so that an underscore in either value
            ' throws before the field text is changed.
            If IsSystemField AndAlso fldType_ = FieldNode.FieldType.Chk.ToString Then GetChkSelectedFormat()
            ' Restores the guillemets removed on load, so Name or «Name both become «Name».
            If Not sMrgFld.StartsWith("«") Then sMrgFld = "«" & sMrgFld
            If Not sMrgFld.EndsWith("»") Then sMrgFld = sMrgFld & "»"
            AppFld_.Text = sMrgFld
            If IsSystemField Then
                ' Element zero of a copy of the parameter array is edited, and a copy is then
                ' assigned back to Parameters rather than changing an element in place.
                Dim sFldParams() As String = CType(AppFld_.Parameters.Clone, String())
                Dim sFldParam As String = sFldParams(0)
                ' Checkbox fields take their format from the two text boxes, other types from the
                ' selected combo ID.
                If fldType_ = FieldNode.FieldType.Chk.ToString Then
                    sFldParam = AddEditParameter("f:", GetChkSelectedFormat(), sFldParam)
                Else
                    sFldParam = AddEditParameter("f:", CStr(cboFormat.SelectedValue), sFldParam)
                End If

                sFldParams(0) = sFldParam
                AppFld_.Parameters = CType(sFldParams.Clone, String())
            End If

            ' Raised only after a write, so listeners refresh only when the field was changed.
            RaiseEvent OnUpdate()
            mbDataChanged_ = False
        End If
    End Sub

    Private Function GetChkSelectedFormat() As String
        Dim sFmt As String = ""
        Dim s1 As String = Me.txtTrueVal.Text
        Dim s2 As String = Me.txtFalseVal.Text

        If s1.Trim.Length > 0 Or s2.Trim.Length > 0 Then
            ' The underscore is the separator, so it cannot appear inside either value; the
            ' exception reaches btnOk_Click and keeps the dialog open.
            If s1.Contains("_") Or s2.Contains("_") Then Throw New System.Exception("Merge value can not have _.")
            ' For example, Yes and No give Yes_No, and two blank boxes give an empty format.
            sFmt = s1 & "_" & s2
        End If

        Return sFmt
    End Function
#End Region

#Region " Events "
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            ' A failed save shows its message and skips Close, so the user can correct the values.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'cancel all changes made
        Me.Close()
    End Sub

    Private Sub cboFormat_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormat.SelectedValueChanged
        DataChanged = True
        ' Before Load finishes, a selection change only marks the data as changed, and Load clears
        ' that flag at its end.
        If mbLoaded_ Then
            SetChkFormatTextControls(CStr(cboFormat.SelectedValue))
        End If
    End Sub

    Private Sub txtFldText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFldText.TextChanged
        DataChanged = True
    End Sub

    Private Sub txtTrueVal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrueVal.TextChanged
        DataChanged = True
    End Sub

    Private Sub txtFalseVal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFalseVal.TextChanged
        DataChanged = True
    End Sub
#End Region

#Region " Events "
    Public Event OnUpdate()
#End Region

#Region " Member variables "
    ''' <summary>
    ''' The field that is edited in place; it is set once by the constructor.
    ''' </summary>
    Private AppFld_ As TXTextControl.ApplicationField = Nothing
    Private fldType_ As String = ""
    ''' <summary>
    ''' Set by every edit handler and cleared at the end of Load and after each save.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    Private mbLoaded_ As Boolean = False
#End Region

End Class
