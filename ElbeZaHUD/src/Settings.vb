Imports System.Windows.Forms

Friend Class Settings
    ' private members...
    Private mbSettingsCreated As Boolean = False

    ' private properties
    Private WithEvents HUDSettings As MySettings

    Public ReadOnly Property SettingsCreated() As Boolean
        Get
            Return Me.mbSettingsCreated
        End Get
    End Property


    ''' <summary>
    ''' The form is sized from the new panel's own size, so the panel must exist before sizing.
    ''' </summary>
    Private Sub Settings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Creating the settings object...
        Me.HUDSettings = New MySettings
        ' Setting the width and height..
        Me.Height = Me.HUDSettings.Height + 35
        Me.Width = Me.HUDSettings.Width
        ' Setting the docking style...
        With Me.HUDSettings
            .Dock = DockStyle.Fill
        End With
        ' Adding it to the parent panel...
        Me.pnlMain_.Controls.Add(Me.HUDSettings)
    End Sub

    Private Sub HUDSettings_OnCancel() Handles HUDSettings.OnCancel
        Me.Close()
    End Sub

    Private Sub HUDSettings_OnSuccessfullSave() Handles HUDSettings.OnSuccessfullSave
        ' Set before Close so a caller reading SettingsCreated after the dialog returns sees True.
        ' Cancel or closing the window leaves it False.
        Me.mbSettingsCreated = True
        Me.Close()
    End Sub
End Class
