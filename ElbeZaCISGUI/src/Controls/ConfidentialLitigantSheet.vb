Imports ElbeZa.CIS.Data

Namespace Controls
    ''' <summary>
    ''' The confidential litigant information sheet of the CIS attachments: the litigant, the
    ''' case, additional information and notes of the current case, field by field.
    ''' </summary>
    Public Class ConfidentialLitigantSheet
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

        ''' <summary>The fields, laid out as in the detail dialogs, shown inside this sheet.</summary>
        Private Class SheetFields
            Inherits frmDetailEditor
            Public Sub New()
                MyBase.New("", Nothing)
                TopLevel = False
                FormBorderStyle = FormBorderStyle.None
                Dock = DockStyle.Fill
                btnOK.Parent.Visible = False
            End Sub
        End Class

        Public Sub New()
            RefreshControl()
        End Sub

        ''' <summary>Rebuilds the fields for the current case; without a case the sheet stays empty.</summary>
        Public Sub RefreshControl() Implements ICISControl.RefreshControl
            Dim Provider As IDataProvider = TryCast(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            Controls.Clear()
            If Provider Is Nothing OrElse Provider.CaseManager Is Nothing Then Exit Sub
            Dim Sheet As BO.ConfidentialLitigantSheet = Provider.CaseManager.ConfidentialLitigantSheet
            Dim Fields As New SheetFields
            Fields.AddFields("Litigant", Sheet.LitigantProfile.LitigantInfo)
            Fields.AddFields("Case", Sheet.LitigantProfile.CaseInfo)
            Fields.AddFields("Additional Information", Sheet.AdditionalInfo)
            Fields.AddFields("Notes", Sheet.LitigantProfile)
            Fields.AddFields("Children", Sheet)
            Controls.Add(Fields)
            Fields.Show()
        End Sub

    End Class
End Namespace
