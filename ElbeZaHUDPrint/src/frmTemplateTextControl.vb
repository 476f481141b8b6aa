' Hosts a supplied text-control wrapper in a form and drives printing, PDF save, PDF email, RTF
' export and switching to edit mode from toolbar buttons. The constructor docks the wrapper into
' the main panel and enables the email, PDF and RTF buttons from the wrapper's flags. Printing,
' PDF save and RTF export each set field backgrounds to the window colour before output, so fields
' are not shaded on paper or in files. Printing and PDF save set them back to light gray
' afterwards. RTF export works on a temporary hidden copy of the document, which is stripped of
' application fields, saved and then disposed. Page rendering during printing is handed to the
' wrapper through the PrintPage event.
Option Strict Off
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports TXTextControl
Imports ElbeZa.HUD.Email

Public Class frmTemplateTextControl

   ''' <summary>
   ''' Recreated on every Print call. It is declared WithEvents so that its PrintPage event reaches
   ''' the handler at the end of the form.
   ''' </summary>
   Private WithEvents PrintDoc_ As System.Drawing.Printing.PrintDocument
   Private TXControl_ As IucTxControl
   ''' <summary>
   ''' Only exists for the duration of SaveAsRTF. It is created by SetHiddenTextControl and removed
   ''' and disposed in SaveAsRTF's Finally block.
   ''' </summary>
   Private WithEvents txTextHiddenControl_ As TXTextControl.TextControl

   Public Sub New(ByVal TXControl As IucTxControl)

      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      pnlMain_.Controls.Clear()
      ' The wrapper is cast to Control so it can be docked and placed in the panel, so the
      ' implementing object must derive from Control.
      CType(TXControl, Control).Dock = DockStyle.Fill
      pnlMain_.Controls.Add(TXControl)

      TXControl_ = TXControl

      ' Each export button is enabled only when the wrapper allows it. The Print, Close and Edit
      ' buttons are left as the designer set them.
      tsEmailPDF_.Enabled = TXControl.ShowEmail
      tsSavePDF_.Enabled = TXControl.ShowPDF
      tsSaveRTF.Enabled = TXControl.ShowRTF

   End Sub

#Region " Print "

   Private Sub Print()

      Dim PrintDlg As New PrintDialog
      Dim PrintResult As DialogResult

      PrintDoc_ = New System.Drawing.Printing.PrintDocument()

      With PrintDlg
         .Document = PrintDoc_

         .AllowSomePages = True

         .PrinterSettings.FromPage = 1
         ' The dialog's page range defaults to the whole document. For example, a 5-page document
         ' offers pages 1 to 5.
         .PrinterSettings.ToPage = TXControl_.TxControl.Pages

      End With

      PrintResult = PrintDlg.ShowDialog()

      ' If the dialog is cancelled, nothing is printed and the field colours are left untouched.
      If PrintResult = Windows.Forms.DialogResult.OK Then

         'Set Fields background to White
         Main.SetFieldsBackColor(TXControl_.TxControl, SystemColors.Window)

         TXControl_.TxControl.Print(PrintDoc_)

         'Reset Fields background to LightGray
         Main.SetFieldsBackColor(TXControl_.TxControl, Color.LightGray)

      End If

   End Sub

#End Region

#Region " SaveAsPDF "

   ''' <summary>
   ''' Exceptions propagate to the caller, which shows them. The Finally block restores the gray
   ''' fields and the cursor whether or not the save succeeded.
   ''' </summary>
   Private Sub SaveAsPDF(ByVal FileName As String)
      Dim svSet As New SaveSettings()
      Try


         ' The PDF uses the same page size as the on-screen document.
         svSet.PageSize = TXControl_.TxControl.PageSize

         ' Cursor := crHourGlass
         Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

         'Set Fields background to White
         Main.SetFieldsBackColor(TXControl_.TxControl, SystemColors.Window)

         TXControl_.TxControl.Save(FileName, StreamType.AdobePDF, svSet)

      Catch ex As Exception
         Throw
      Finally
         'Reset Fields background to LightGray
         Main.SetFieldsBackColor(TXControl_.TxControl, Color.LightGray)
         Me.Cursor = System.Windows.Forms.Cursors.Default
      End Try
   End Sub

#End Region

#Region " SaveAsRTF "

   ''' <summary>
   ''' Replaces any earlier hidden control with a new one in page view. The new control is added to
   ''' the form's controls behind the others.
   ''' </summary>
   Private Sub SetHiddenTextControl()
      If Me.Controls.Contains(txTextHiddenControl_) Then Me.Controls.Remove(txTextHiddenControl_)

      txTextHiddenControl_ = New TXTextControl.TextControl

      With txTextHiddenControl_
         .Name = "txTextHiddenControl_"
         .ViewMode = TXTextControl.ViewMode.PageView

         'Send to back
         .SendToBack()
      End With

      Me.Controls.Add(txTextHiddenControl_)

   End Sub

   ''' <summary>
   ''' The fields are stripped from a copy, so the visible document keeps its fields and its gray
   ''' shading.
   ''' </summary>
   Private Sub SaveAsRTF(ByVal FileName As String)
      Try

         SetHiddenTextControl()

         Dim str As String = ""
         ' Serializes the visible document to an RTF string, which is then loaded into the hidden
         ' control.
         TXControl_.TxControl.Save(str, StringStreamType.RichTextFormat)

         ' If the serialized text is empty or only whitespace, no file is written.
         If str.Trim.Length > 0 Then

            'Load the RTF from the TextControl
            txTextHiddenControl_.Load(str, StringStreamType.RichTextFormat, Main.GetTxLoadSettings)

            'Reset Fields background to White
            Main.SetFieldsBackColor(txTextHiddenControl_, SystemColors.Window)

            'Remove all the ApplicationFields FROM BODY

            Dim fieldArray As Array = Array.CreateInstance(GetType(Object), txTextHiddenControl_.ApplicationFields.Count)
            ' The fields are copied to an array first, because removing items from the collection
            ' while enumerating it would break the enumeration.
            txTextHiddenControl_.ApplicationFields.CopyTo(fieldArray, 0)
            For Each field As ApplicationField In fieldArray
               txTextHiddenControl_.ApplicationFields.Remove(field, True)
            Next

            'Remove all the ApplicationFields FROM HEADERS/FOOTERS
            For Each Section As TXTextControl.Section In txTextHiddenControl_.Sections
               ' Fields in headers and footers belong to separate collections, so each section's
               ' headers and footers are cleared the same way.
               For Each HeaderFooter As TXTextControl.HeaderFooter In Section.HeadersAndFooters
                  fieldArray = Array.CreateInstance(GetType(Object), HeaderFooter.ApplicationFields.Count)
                  HeaderFooter.ApplicationFields.CopyTo(fieldArray, 0)
                  For Each field As ApplicationField In fieldArray
                     HeaderFooter.ApplicationFields.Remove(field, True)
                  Next
               Next
            Next

            'Save RTF
            Dim svSet As New SaveSettings()
            ' The page size is taken from the visible control so the saved RTF matches the
            ' original layout.
            svSet.PageSize = Me.TXControl_.TxControl.PageSize
            txTextHiddenControl_.Save(FileName, StreamType.RichTextFormat, svSet)

         End If

      Catch ex As Exception
         Throw
      Finally

         ' The hidden control is always removed from the form and disposed, even when loading or
         ' saving fails.
         If Me.Controls.Contains(txTextHiddenControl_) Then Me.Controls.Remove(txTextHiddenControl_)
         If txTextHiddenControl_ IsNot Nothing Then txTextHiddenControl_.Dispose()

      End Try
   End Sub

#End Region

#Region " Form Events "

   ''' <summary>
   ''' Ctrl+P prints the document the same way as the Print button.
   ''' </summary>
   Private Sub frmTemplateTextControl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
      If e.Control AndAlso e.KeyCode = Keys.P Then
         Try
            Print()
         Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
         End Try
      End If
   End Sub

   Private Sub tsPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrint_.Click
      Try
         Print()
      Catch Ex As Exception
         MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClose.Click
      Try
         Me.Close()
      Catch Ex As Exception
         MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
   End Sub

   Private Sub tsSavePDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSavePDF_.Click

      Try
         Dim file As String = ""
         ' A blank or whitespace file name is treated as no choice, and nothing is saved.
         file = Common.GetFileName(Common.ExternalFileType.PDFFile, "")
         If file.Trim.Length > 0 Then

            'Set Mouse to Hourglass
            Cursor.Current = Cursors.WaitCursor

            SaveAsPDF(file)

            MessageBox.Show(file & " created successfully.")

         End If

      Catch ex As Exception
         'Set Mouse back to normal
         Cursor.Current = Cursors.Default
         MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

      Finally
         'Set Mouse back to normal
         Cursor.Current = Cursors.Default
      End Try

   End Sub

   Private Sub tsEmailPDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEmailPDF_.Click

      Try
         ' When the email settings are incomplete, the user is only offered the settings dialog.
         ' No PDF is created, so the button must be clicked again afterwards.
         If Main.IsEmailSettingsValid() = False Then
            Dim msg As String = "You Email settings are not complete. Do you want to setup now?"
            If MessageBox.Show(msg, "Email Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
               Main.ShowDefaultSettings()
            End If

         Else
            Dim file As String = ""
            file = Common.GetFileName(Common.ExternalFileType.PDFFile, "")
            If file.Trim.Length > 0 Then

               'Set Mouse to Hourglass
               Cursor.Current = Cursors.WaitCursor
               SaveAsPDF(file)

               ' The email dialog opens only if the PDF file actually exists after saving. The
               ' dialog is disposed when it closes.
               If System.IO.File.Exists(file) Then
                  Using objEmail As New ElbeZa.HUD.Email.Email(file)
                     objEmail.ShowDialog()
                  End Using
               End If

            End If
         End If

      Catch ex As Exception
         'Set Mouse back to normal
         Cursor.Current = Cursors.Default
         MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

      Finally
         'Set Mouse back to normal
         Cursor.Current = Cursors.Default
      End Try

   End Sub

   Private Sub tsSaveRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSaveRTF.Click

      Try
         Dim file As String = ""
         file = Common.GetFileName(Common.ExternalFileType.RTFFile, "")
         If file.Trim.Length > 0 Then

            'Set Mouse to Hourglass
            Cursor.Current = Cursors.WaitCursor

            SaveAsRTF(file)

            MessageBox.Show(file & " created successfully.")

         End If

      Catch ex As Exception
         'Set Mouse back to normal
         Cursor.Current = Cursors.Default
         MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

      Finally
         'Set Mouse back to normal
         Cursor.Current = Cursors.Default
      End Try

   End Sub

   ''' <summary>
   ''' Switches the hosted document to editing and attaches the form's button bar and table toolbar
   ''' to it. Nothing shown here switches it back.
   ''' </summary>
   Private Sub tsEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEdit.Click
      TXControl_.TxControl.EditMode = TXTextControl.EditMode.Edit
      bbTop_.Visible = True
      TXControl_.TxControl.ButtonBar = bbTop_

      tsTxTable_.Visible = True
      tsTxTable_.TextControl = TXControl_.TxControl
      tsTxTable_.BringToFront()
   End Sub

#End Region

   ''' <summary>
   ''' Each printed page is rendered by the wrapper, which receives the print document and the page
   ''' arguments unchanged.
   ''' </summary>
   Private Sub PrintDoc__PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc_.PrintPage
      TXControl_.OnPrintPage(sender, e)
   End Sub

End Class
