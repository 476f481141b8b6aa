' A form that emails one file as an attachment. The constructor stores the file path and document
' kind before the form loads. On load, the path is shown in the attachment box, and the Lite kind
' also fills in a preset subject and letter. Clicking Send copies settings from DefaultSettings
' into a MailSender, sends the typed fields with the stored file, and closes the form once sending
' succeeds.
Imports ElbeZa.SupportNY.BO


Public Class Email
#Region "Enums"
	''' <summary>
	''' Others gets the value 2 by implicit numbering; only Lite fills in the preset message on
	''' load.
	''' </summary>
	Enum EmailDocType
		Lite = 1
		Others
	End Enum
#End Region

	Private FileName_ As String = ""
	Private Manager_ As CaseManager
	Private EmailDoc_ As EmailDocType = EmailDocType.Others

	Sub New(ByVal FileName As String, ByVal Manager As CaseManager, ByVal EmailDoc As EmailDocType)

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.

		FileName_ = FileName
		Manager_ = Manager
		EmailDoc_ = EmailDoc
	End Sub

	Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
		Try

			Cursor.Current = Cursors.WaitCursor
			' Settings are read again on each click rather than kept by the form.
			Dim Mailer As New MailSender
			Dim doc As New DefaultSettings

			With Mailer
				.SMTPServer = doc.EmailSettings.SMTPServer
				.SenderName = doc.EmailSettings.SenderName
				.EmailFrom = doc.EmailSettings.EmailFrom
				.Password = doc.EmailSettings.Password
				.AuthEmail = doc.EmailSettings.AuthEmail
				.Authenticate = doc.EmailSettings.Authenticate
				.Port = doc.EmailSettings.Port

				' The attachment is the path given to the constructor, not the text in the
				' attachment box.
				.SendMail(txtTo.Text, txtCC.Text, txtBCC.Text, txtSubject.Text, txtMessageBox.Text, FileName_)

				Cursor.Current = Cursors.Default
				MessageBox.Show("Email sent successfully")
			End With

			' Reached only if SendMail did not throw, so after a failure the form stays open with
			' the input kept.
			Close()

		Catch ex As Exception
			' The cursor is reset here as well, because an exception skips the reset inside the
			' With block.
			Cursor.Current = Cursors.Default
			MessageBox.Show(ex.Message)
		End Try
	End Sub

	Private Sub Email_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		txtAttach.Text = FileName_

		If EmailDoc_ = EmailDocType.Lite Then
			SetDefaultValues()
		End If
	End Sub

	Private Sub SetDefaultValues()
		Dim Text As String
		Dim AncillaryText As String = ""

		' Each pair of vbCrLf leaves a blank line between paragraphs.
		Text = "As part of collecting information necessary to process your Case Information Statement Form, please follow the following steps:" & vbCrLf & vbCrLf

		Text += "(1) Attached is a Microsoft Word Form (called SupportNYlite) which is used by us to collect initial information from clients.  " & _
			"SupportNYlite is a long document and will likely require you to gather information from many documents. Review each section carefully " & _
			"and fill in the information as completely as possible.  Ensure to save the document periodically as sections are completed." & vbCrLf

		Text += "(2) If any section is not clear, please call our office for clarification." & vbCrLf

		Text += "(3) Once you have filled in the entire document, email the document back to us, or hand-deliver it to our office on a CD or flash drive." & _
			vbCrLf & "Once we review your completed form, our office will contact you, if any further information is needed." & vbCrLf & vbCrLf

		Text += "Sincerely," & vbCrLf & vbCrLf

        If System.Diagnostics.Debugger.IsAttached Then
            System.Diagnostics.Debugger.Break()
        End If

        txtSubject.Text = "Initial data collection form attached"
        txtMessageBox.Text = Text & AncillaryText
    End Sub
End Class
