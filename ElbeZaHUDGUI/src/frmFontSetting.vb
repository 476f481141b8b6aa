' Dialog that loads a Purchase object's UnlimitedCharAllowed flag into a checkbox on open and
' writes the checkbox state back only when OK is clicked.
#Region " Imports "

Imports ElbeZa.HUD.BO

#End Region

Public Class frmFontSetting

#Region " Private Var "

    ''' <summary>
    ''' Changes are made directly on this object, so the caller sees them after the dialog closes.
    ''' </summary>
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase

#End Region

#Region " Constructors "

    'Constructor
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent
    End Sub

#End Region

    Private Sub frmFontSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        chkUnlimitedChar.Checked = ParentBO_.UnlimitedCharAllowed
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If chkUnlimitedChar.Checked = True Then
            ParentBO_.UnlimitedCharAllowed = True
        Else
            ParentBO_.UnlimitedCharAllowed = False
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without writing, so the flag keeps its earlier value.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
