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
        AddField(Me, 0, "Phone", DefBO_, "Phone", Nothing, 1)
        AddField(Me, 1, "Fax", DefBO_, "Fax", Nothing, 1)
        AddField(Me, 2, "E-Mail", DefBO_, "AttEmail", Nothing, 1)
        AddField(Me, 3, "Web Site", DefBO_, "WebSite", Nothing, 1)
        AddField(Me, 4, "Attorney County", DefBO_, "AttCounty", Nothing, 1)
        AddField(Me, 5, "Default County", DefBO_, "DefaultCounty", Nothing, 1)
        AddField(Me, 6, "Paralegal", DefBO_, "Paralegal", Nothing, 1)
        AddField(Me, 8, "Default Document Folder", DefBO_, "DefaultDocumentFolder").Width = 500
    End Sub
End Class
