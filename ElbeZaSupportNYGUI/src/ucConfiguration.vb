Imports ElbeZa.SupportNY.BO

''' <summary>
''' Default Settings, Configuration: the attorney and firm, their address and contacts, and the
''' default folders; kept in the registry by DefaultSettings.Save.
''' </summary>
Public Class ucConfiguration
    Inherits System.Windows.Forms.UserControl

    Private DefBO_ As DefaultSettings

    Public Sub New(ByVal DefBO As DefaultSettings)
        DefBO_ = DefBO
        AutoScroll = True
        AddField(Me, 0, "Attorney Name", DefBO_, "AttName")
        AddField(Me, 1, "Firm Name", DefBO_, "FirmName")
        AddField(Me, 2, "Address 1", DefBO_.Address, "Address1")
        AddField(Me, 3, "Address 2", DefBO_.Address, "Address2")
        AddField(Me, 4, "City", DefBO_.Address, "City")
        AddField(Me, 5, "State", DefBO_.Address, "State")
        AddField(Me, 6, "Zip", DefBO_.Address, "Zip")
        AddField(Me, 7, "Phone", DefBO_, "Phone")
        AddField(Me, 8, "Fax", DefBO_, "Fax")
        AddField(Me, 9, "E-Mail", DefBO_, "AttEmail")
        AddField(Me, 10, "Web Site", DefBO_, "WebSite")
        AddField(Me, 11, "Attorney County", DefBO_, "AttCounty")
        AddField(Me, 12, "Default County", DefBO_, "DefaultCounty")
        AddField(Me, 13, "Paralegal", DefBO_, "Paralegal")
        With AddField(Me, 15, "Default Document Folder", DefBO_, "DefaultDocumentFolder")
            .Width = 315
            ' Written as it is typed: Mono validates every field when the dialog closes, and the
            ' folder's setter marks the settings changed even for the value they hold.
            .DataBindings(0).DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
        End With
    End Sub
End Class
