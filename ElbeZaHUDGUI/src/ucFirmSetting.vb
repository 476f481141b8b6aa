''' <summary>
''' A user control that shows and edits a firm's identity and contact details held in the
''' FirmSettings object of a DefaultSettings business object. The constructor keeps both objects,
''' and on Load each text and masked box is bound to a property of the firm object or its Address
''' object. Edits are pushed to those objects on every change. The tax ID box's Validating handler
''' checks the text with Common.IsValidTIN_SSN and cancels the focus change, with a message, when
''' the check fails or throws.
''' </summary>
Public Class ucFirmSetting

#Region "Declarations"

    Private WithEvents DefSettingBO_ As BO.DefaultSettings
    Private WithEvents grpFirmBO_ As BO.DefaultFirm

#End Region

#Region "Methods"

    Public Sub New(ByVal DefaultSettingBO As BO.DefaultSettings)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.DefSettingBO_ = DefaultSettingBO

        ' FirmSettings is read only here, so every binding made later targets this captured
        ' instance.
        Me.grpFirmBO_ = DefaultSettingBO.FirmSettings

    End Sub




#End Region


#Region "Methods"

    Private Sub ucFirmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' MapFirmScreenControls clears each box's bindings before adding one, so running it again
        ' does not stack duplicate bindings.
        MapFirmScreenControls()

    End Sub

    ''' <summary>
    ''' Each binding ties the control's Text to one property with formatting off. OnPropertyChanged
    ''' writes each change straight to the business object rather than waiting for the control to
    ''' validate.
    ''' </summary>
    Private Sub MapFirmScreenControls()

        With Me.txtFirmAttName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSettleAgentTin
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmAdd1
            .DataBindings.Clear()
            ' The address boxes bind to the Address object as it is at this moment, while County
            ' binds to the firm object itself.
            .DataBindings.Add("Text", Me.grpFirmBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmState
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtFirmZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtFirmCounty
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskFirmPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.mskFirmFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFirmEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtFirmWebSite
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "WebSite", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtFirmParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.grpFirmBO_, "Paralegal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub txtSettleAgentTin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSettleAgentTin.Validating
        Try

            ' Because of OnPropertyChanged, an invalid TIN is already in grpFirmBO_ by now.
            ' Setting e.Cancel only keeps focus in the box.
            If Not Common.IsValidTIN_SSN(txtSettleAgentTin.Text) Then
                MessageBox.Show("Invalid Firm Tax ID #.")
                e.Cancel = True
            End If
            Return

        Catch ex As Exception
            ' An exception from the check is shown and also keeps focus in the box.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub


#End Region

End Class
