<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTemplateDesigner
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucTemplateDesigner))
        Me.sptMain_ = New System.Windows.Forms.SplitContainer
        Me.tvFields_ = New System.Windows.Forms.TreeView
        Me.tsTree_ = New System.Windows.Forms.ToolStrip
        Me.tsAddSysFld_ = New System.Windows.Forms.ToolStripButton
        Me.tsDeleteSysFld_ = New System.Windows.Forms.ToolStripButton
        Me.txDesigner_ = New TXTextControl.TextControl
        Me.bbTop_ = New TXTextControl.ButtonBar
        Me.tsTextCtrl_ = New System.Windows.Forms.ToolStrip
        Me.tsChkBox_ = New System.Windows.Forms.ToolStripButton
        Me.tsTxtFld_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSpellCheck = New System.Windows.Forms.ToolStripButton
        Me.tsFindReplace = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSave_ = New System.Windows.Forms.ToolStripButton
        Me.tsClose_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsHelp_ = New System.Windows.Forms.ToolStripButton
        Me.RapidSpellAsYouType1 = New Keyoti.RapidSpell.TX.RapidSpellAsYouType(Me.components)
        Me.RapidSpellDialog1 = New Keyoti.RapidSpell.TX.RapidSpellDialog(Me.components)
        Me.RapidSpellAYTDialogCoupler1 = New Keyoti.RapidSpell.TX.RapidSpellAYTDialogCoupler
        Me.tsTxTable_ = New ElbeZa.Tx14TableToolStrip
        Me.sptMain_.Panel1.SuspendLayout()
        Me.sptMain_.Panel2.SuspendLayout()
        Me.sptMain_.SuspendLayout()
        Me.tsTree_.SuspendLayout()
        Me.tsTextCtrl_.SuspendLayout()
        Me.SuspendLayout()
        '
        'sptMain_
        '
        Me.sptMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptMain_.Location = New System.Drawing.Point(0, 0)
        Me.sptMain_.Name = "sptMain_"
        '
        'sptMain_.Panel1
        '
        Me.sptMain_.Panel1.Controls.Add(Me.tvFields_)
        Me.sptMain_.Panel1.Controls.Add(Me.tsTree_)
        '
        'sptMain_.Panel2
        '
        Me.sptMain_.Panel2.Controls.Add(Me.txDesigner_)
        Me.sptMain_.Panel2.Controls.Add(Me.tsTxTable_)
        Me.sptMain_.Panel2.Controls.Add(Me.bbTop_)
        Me.sptMain_.Panel2.Controls.Add(Me.tsTextCtrl_)
        Me.sptMain_.Size = New System.Drawing.Size(710, 510)
        Me.sptMain_.SplitterDistance = 176
        Me.sptMain_.TabIndex = 0
        '
        'tvFields_
        '
        Me.tvFields_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFields_.HideSelection = False
        Me.tvFields_.Location = New System.Drawing.Point(0, 25)
        Me.tvFields_.Name = "tvFields_"
        Me.tvFields_.Size = New System.Drawing.Size(176, 485)
        Me.tvFields_.TabIndex = 0
        '
        'tsTree_
        '
        Me.tsTree_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAddSysFld_, Me.tsDeleteSysFld_})
        Me.tsTree_.Location = New System.Drawing.Point(0, 0)
        Me.tsTree_.Name = "tsTree_"
        Me.tsTree_.Size = New System.Drawing.Size(176, 25)
        Me.tsTree_.TabIndex = 1
        Me.tsTree_.Text = "ToolStrip1"
        '
        'tsAddSysFld_
        '
        Me.tsAddSysFld_.Image = My.Resources.EzDocsRes.imgAdd
        Me.tsAddSysFld_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsAddSysFld_.Name = "tsAddSysFld_"
        Me.tsAddSysFld_.Size = New System.Drawing.Size(81, 22)
        Me.tsAddSysFld_.Text = "Insert Field"
        '
        'tsDeleteSysFld_
        '
        Me.tsDeleteSysFld_.Image = My.Resources.EzDocsRes.imgDelete
        Me.tsDeleteSysFld_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDeleteSysFld_.Name = "tsDeleteSysFld_"
        Me.tsDeleteSysFld_.Size = New System.Drawing.Size(83, 22)
        Me.tsDeleteSysFld_.Text = "Delete Field"
        '
        'txDesigner_
        '
        Me.txDesigner_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txDesigner_.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txDesigner_.Location = New System.Drawing.Point(0, 78)
        Me.txDesigner_.Name = "txDesigner_"
        Me.txDesigner_.Size = New System.Drawing.Size(530, 432)
        Me.txDesigner_.TabIndex = 0
        Me.txDesigner_.ViewMode = TXTextControl.ViewMode.PrintLayout
        '
        'bbTop_
        '
        Me.bbTop_.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTop_.Location = New System.Drawing.Point(0, 25)
        Me.bbTop_.Name = "bbTop_"
        Me.bbTop_.Size = New System.Drawing.Size(530, 28)
        Me.bbTop_.TabIndex = 5
        Me.bbTop_.TabStop = False
        Me.bbTop_.Text = "ButtonBar1"
        '
        'tsTextCtrl_
        '
        Me.tsTextCtrl_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsChkBox_, Me.tsTxtFld_, Me.ToolStripSeparator1, Me.tsSpellCheck, Me.tsFindReplace, Me.ToolStripSeparator3, Me.tsSave_, Me.tsClose_, Me.ToolStripSeparator2, Me.tsHelp_})
        Me.tsTextCtrl_.Location = New System.Drawing.Point(0, 0)
        Me.tsTextCtrl_.Name = "tsTextCtrl_"
        Me.tsTextCtrl_.Size = New System.Drawing.Size(530, 25)
        Me.tsTextCtrl_.TabIndex = 6
        Me.tsTextCtrl_.Text = "ToolStrip1"
        '
        'tsChkBox_
        '
        Me.tsChkBox_.Image = My.Resources.EzDocsRes.imgCheckBox
        Me.tsChkBox_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsChkBox_.Name = "tsChkBox_"
        Me.tsChkBox_.Size = New System.Drawing.Size(74, 22)
        Me.tsChkBox_.Text = "CheckBox"
        '
        'tsTxtFld_
        '
        Me.tsTxtFld_.Image = My.Resources.EzDocsRes.imgTextbox
        Me.tsTxtFld_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsTxtFld_.Name = "tsTxtFld_"
        Me.tsTxtFld_.Size = New System.Drawing.Size(74, 22)
        Me.tsTxtFld_.Text = "Text Field"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsSpellCheck
        '
        Me.tsSpellCheck.Image = My.Resources.EzDocsRes.spellcheck
        Me.tsSpellCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSpellCheck.Name = "tsSpellCheck"
        Me.tsSpellCheck.Size = New System.Drawing.Size(81, 22)
        Me.tsSpellCheck.Text = "Spell Check"
        '
        'tsFindReplace
        '
        Me.tsFindReplace.Image = My.Resources.EzDocsRes.find
        Me.tsFindReplace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFindReplace.Name = "tsFindReplace"
        Me.tsFindReplace.Size = New System.Drawing.Size(98, 22)
        Me.tsFindReplace.Text = "Find && Replace"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsSave_
        '
        Me.tsSave_.Image = My.Resources.EzDocsRes.imgSave
        Me.tsSave_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSave_.Name = "tsSave_"
        Me.tsSave_.Size = New System.Drawing.Size(51, 22)
        Me.tsSave_.Text = "&Save"
        '
        'tsClose_
        '
        Me.tsClose_.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsClose_.Image = CType(resources.GetObject("tsClose_.Image"), System.Drawing.Image)
        Me.tsClose_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsClose_.Name = "tsClose_"
        Me.tsClose_.Size = New System.Drawing.Size(37, 22)
        Me.tsClose_.Text = "&Close"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsHelp_
        '
        Me.tsHelp_.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsHelp_.Image = My.Resources.EzDocsRes.imgHelp
        Me.tsHelp_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsHelp_.Name = "tsHelp_"
        Me.tsHelp_.Size = New System.Drawing.Size(23, 22)
        Me.tsHelp_.Text = "Help"
        '
        'RapidSpellAsYouType1
        '
        Me.RapidSpellAsYouType1.AddMenuText = "Add"
        Me.RapidSpellAsYouType1.AllowAnyCase = False
        Me.RapidSpellAsYouType1.AllowMixedCase = False
        Me.RapidSpellAsYouType1.AutoCorrectEnabled = True
        Me.RapidSpellAsYouType1.BrowserTextControl = Nothing
        Me.RapidSpellAsYouType1.CheckAsYouType = True
        Me.RapidSpellAsYouType1.CheckCompoundWords = False
        Me.RapidSpellAsYouType1.CheckDisabledTextBoxes = False
        Me.RapidSpellAsYouType1.CheckReadOnlyTextBoxes = False
        Me.RapidSpellAsYouType1.ConsiderationRange = 500
        Me.RapidSpellAsYouType1.ContextMenuStripDefault = Nothing
        Me.RapidSpellAsYouType1.ContextMenuStripEnabled = True
        Me.RapidSpellAsYouType1.DictFilePath = Nothing
        Me.RapidSpellAsYouType1.FindCapitalizedSuggestions = False
        Me.RapidSpellAsYouType1.GUILanguage = Keyoti.RapidSpell.LanguageType.English
        Me.RapidSpellAsYouType1.IgnoreAllFields = False
        Me.RapidSpellAsYouType1.IgnoreAllMenuText = "Ignore All"
        Me.RapidSpellAsYouType1.IgnoreCapitalizedWords = False
        Me.RapidSpellAsYouType1.IgnoreReadOnlyFields = True
        Me.RapidSpellAsYouType1.IgnoreTextChanged = False
        Me.RapidSpellAsYouType1.IgnoreURLsAndEmailAddresses = True
        Me.RapidSpellAsYouType1.IgnoreWordsWithDigits = True
        Me.RapidSpellAsYouType1.IgnoreXML = False
        Me.RapidSpellAsYouType1.IncludeUserDictionaryInSuggestions = False
        Me.RapidSpellAsYouType1.LanguageParser = Keyoti.RapidSpell.LanguageType.English
        Me.RapidSpellAsYouType1.LookIntoHyphenatedText = True
        Me.RapidSpellAsYouType1.OptionsEnabled = True
        Me.RapidSpellAsYouType1.OptionsFileName = "RapidSpell_UserSettings.xml"
        Me.RapidSpellAsYouType1.OptionsStorageLocation = Keyoti.RapidSpell.Options.UserOptions.StorageType.IsolatedStorage
        Me.RapidSpellAsYouType1.RemoveDuplicateWordText = "Remove duplicate word"
        Me.RapidSpellAsYouType1.SeparateHyphenWords = False
        Me.RapidSpellAsYouType1.ShowAddMenuOption = True
        Me.RapidSpellAsYouType1.ShowSuggestionsContextMenu = True
        Me.RapidSpellAsYouType1.ShowSuggestionsWhenTextIsSelected = False
        Me.RapidSpellAsYouType1.SuggestionsMethod = Keyoti.RapidSpell.SuggestionsMethodType.HashingSuggestions
        Me.RapidSpellAsYouType1.SuggestSplitWords = True
        Me.RapidSpellAsYouType1.TextControl = Nothing
        Me.RapidSpellAsYouType1.UnderlineColor = System.Drawing.Color.Red
        Me.RapidSpellAsYouType1.UnderlineStyle = Keyoti.RapidSpell.UnderlineStyle.Dot
        Me.RapidSpellAsYouType1.UnderlineYOffset = 1
        Me.RapidSpellAsYouType1.UpdateAllTextBoxes = True
        Me.RapidSpellAsYouType1.UserDictionaryFile = Nothing
        Me.RapidSpellAsYouType1.V2Parser = True
        Me.RapidSpellAsYouType1.WarnDuplicates = True
        '
        'RapidSpellDialog1
        '
        Me.RapidSpellDialog1.AllOperationScope = Keyoti.RapidSpell.OperationScope.EntireDocument
        Me.RapidSpellDialog1.AllowAnyCase = False
        Me.RapidSpellDialog1.AllowMixedCase = False
        Me.RapidSpellDialog1.AlwaysShowDialog = False
        Me.RapidSpellDialog1.BackColor = System.Drawing.Color.Empty
        Me.RapidSpellDialog1.BrowserTextControl = Nothing
        Me.RapidSpellDialog1.CheckCompoundWords = False
        Me.RapidSpellDialog1.CheckDisabledTextBoxes = False
        Me.RapidSpellDialog1.CheckFromStartOfTextOnMultiples = True
        Me.RapidSpellDialog1.CheckReadOnlyTextBoxes = False
        Me.RapidSpellDialog1.ConsiderationRange = 500
        Me.RapidSpellDialog1.ControlBox = True
        Me.RapidSpellDialog1.DictFilePath = Nothing
        Me.RapidSpellDialog1.FindCapitalizedSuggestions = False
        Me.RapidSpellDialog1.ForeColor = System.Drawing.Color.Empty
        Me.RapidSpellDialog1.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.RapidSpellDialog1.GUILanguage = Keyoti.RapidSpell.LanguageType.English
        Me.RapidSpellDialog1.Icon = Nothing
        Me.RapidSpellDialog1.IgnoreAllFields = False
        Me.RapidSpellDialog1.IgnoreCapitalizedWords = False
        Me.RapidSpellDialog1.IgnoreReadOnlyFields = True
        Me.RapidSpellDialog1.IgnoreURLsAndEmailAddresses = True
        Me.RapidSpellDialog1.IgnoreWordsWithDigits = True
        Me.RapidSpellDialog1.IgnoreXML = False
        Me.RapidSpellDialog1.IncludeUserDictionaryInSuggestions = False
        Me.RapidSpellDialog1.LanguageParser = Keyoti.RapidSpell.LanguageType.English
        Me.RapidSpellDialog1.Location = New System.Drawing.Point(300, 200)
        Me.RapidSpellDialog1.LookIntoHyphenatedText = True
        Me.RapidSpellDialog1.MdiParent = Nothing
        Me.RapidSpellDialog1.MinimizeBox = True
        Me.RapidSpellDialog1.Modal = False
        Me.RapidSpellDialog1.ModalAutoDispose = True
        Me.RapidSpellDialog1.ModalOwner = Nothing
        Me.RapidSpellDialog1.OptionsEnabled = True
        Me.RapidSpellDialog1.OptionsFileName = "RapidSpell_UserSettings.xml"
        Me.RapidSpellDialog1.OptionsStorageLocation = Keyoti.RapidSpell.Options.UserOptions.StorageType.IsolatedStorage
        Me.RapidSpellDialog1.QueryTextBoxMultiline = True
        Me.RapidSpellDialog1.SeparateHyphenWords = False
        Me.RapidSpellDialog1.ShowContextSentence = True
        Me.RapidSpellDialog1.ShowFinishedBoxAtEnd = True
        Me.RapidSpellDialog1.ShowInTaskbar = False
        Me.RapidSpellDialog1.ShowOptionForCheckAsYouType = False
        Me.RapidSpellDialog1.ShowOptionsButton = True
        Me.RapidSpellDialog1.ShowUndoButton = True
        Me.RapidSpellDialog1.SizeGripStyle = System.Windows.Forms.SizeGripStyle.[Auto]
        Me.RapidSpellDialog1.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.RapidSpellDialog1.SuggestionsMethod = Keyoti.RapidSpell.SuggestionsMethodType.HashingSuggestions
        Me.RapidSpellDialog1.SuggestSplitWords = True
        Me.RapidSpellDialog1.TextControl = Nothing
        Me.RapidSpellDialog1.Texts.AddButtonText = "A&dd"
        Me.RapidSpellDialog1.Texts.CancelButtonText = "Canc&el"
        Me.RapidSpellDialog1.Texts.ChangeAllButtonText = "Chan&ge All"
        Me.RapidSpellDialog1.Texts.ChangeButtonText = "&Change"
        Me.RapidSpellDialog1.Texts.CheckCompletePopUpText = "The spelling check is complete."
        Me.RapidSpellDialog1.Texts.CheckCompletePopUpTitle = "Spelling"
        Me.RapidSpellDialog1.Texts.CheckingSpellingText = "Checking Document..."
        Me.RapidSpellDialog1.Texts.DialogTitleText = "Spelling"
        Me.RapidSpellDialog1.Texts.FindingSuggestionsLabelText = "Finding Suggestions..."
        Me.RapidSpellDialog1.Texts.FindSuggestionsLabelText = "Find Suggestions?"
        Me.RapidSpellDialog1.Texts.FinishedCheckingSelectionPopUpText = "Finished checking selection, would you like to check the rest of the text?"
        Me.RapidSpellDialog1.Texts.FinishedCheckingSelectionPopUpTitle = "Finished Checking Selection"
        Me.RapidSpellDialog1.Texts.IgnoreAllButtonText = "Ignore &All"
        Me.RapidSpellDialog1.Texts.IgnoreButtonText = "&Ignore"
        Me.RapidSpellDialog1.Texts.InDictionaryLabelText = "In Dictionary:"
        Me.RapidSpellDialog1.Texts.NoSuggestionsText = "No Suggestions."
        Me.RapidSpellDialog1.Texts.NotInDictionaryLabelText = "Not In Dictionary:"
        Me.RapidSpellDialog1.Texts.OptionsButtonText = "Options..."
        Me.RapidSpellDialog1.Texts.OptionsFormAdvancedSettingsText = "Advanced Settings"
        Me.RapidSpellDialog1.Texts.OptionsFormAlwaysSuggestCorrectionsText = "Always suggest corrections"
        Me.RapidSpellDialog1.Texts.OptionsFormBasicSettingsText = "Basic Settings"
        Me.RapidSpellDialog1.Texts.OptionsFormCancelText = "Cancel"
        Me.RapidSpellDialog1.Texts.OptionsFormCheckAsYouTypeText = "Check spelling as you type"
        Me.RapidSpellDialog1.Texts.OptionsFormIgnoreImproperCaseText = "Ignore improper case (eg. ""australia"", ""tABle"")"
        Me.RapidSpellDialog1.Texts.OptionsFormIgnoreInternetAddressesText = "Ignore internet addresses and emails"
        Me.RapidSpellDialog1.Texts.OptionsFormIgnoreWordsInUppercaseText = "Ignore words in UPPERCASE"
        Me.RapidSpellDialog1.Texts.OptionsFormIgnoreWordsWithNumbersText = "Ignore words with numbers"
        Me.RapidSpellDialog1.Texts.OptionsFormOKText = "OK"
        Me.RapidSpellDialog1.Texts.OptionsFormRecheckTextText = "Recheck Text"
        Me.RapidSpellDialog1.Texts.OptionsFormSuggestFromMainDictionaryOnlyText = "Suggest from main dictionary only"
        Me.RapidSpellDialog1.Texts.OptionsFormTitleText = "Spelling"
        Me.RapidSpellDialog1.Texts.OptionsFormUserDictionaryEditText = "User Dictionary..."
        Me.RapidSpellDialog1.Texts.RemoveDuplicateWordText = "Remove duplicate word"
        Me.RapidSpellDialog1.Texts.ResumeButtonText = "&Resume"
        Me.RapidSpellDialog1.Texts.SuggestionsLabelText = "Suggestions:"
        Me.RapidSpellDialog1.Texts.UndoButtonText = "Undo"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormAddText = "Add"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormCancelText = "Cancel"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormContentsText = "User Dictionary Contents"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormDeleteText = "Delete"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormDictionaryLabelText = "Dictionary:"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormOKText = "OK"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormTitleText = "User Dictionary"
        Me.RapidSpellDialog1.Texts.UserDictionaryFormWordLabelText = "Word:"
        Me.RapidSpellDialog1.TopLevel = True
        Me.RapidSpellDialog1.TopMost = False
        Me.RapidSpellDialog1.UserDictionaryFile = Nothing
        Me.RapidSpellDialog1.V2Parser = True
        Me.RapidSpellDialog1.WarnDuplicates = True
        '
        'RapidSpellAYTDialogCoupler1
        '
        Me.RapidSpellAYTDialogCoupler1.RapidSpellAsYouType = Nothing
        Me.RapidSpellAYTDialogCoupler1.RapidSpellDialog = Nothing
        '
        'tsTxTable_
        '
        Me.tsTxTable_.Dock = System.Windows.Forms.DockStyle.Top
        Me.tsTxTable_.Location = New System.Drawing.Point(0, 53)
        Me.tsTxTable_.Name = "tsTxTable_"
        Me.tsTxTable_.Size = New System.Drawing.Size(530, 25)
        Me.tsTxTable_.TabIndex = 8
        Me.tsTxTable_.TextControl = Nothing
        '
        'ucTemplateDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sptMain_)
        Me.Name = "ucTemplateDesigner"
        Me.Size = New System.Drawing.Size(710, 510)
        Me.sptMain_.Panel1.ResumeLayout(False)
        Me.sptMain_.Panel1.PerformLayout()
        Me.sptMain_.Panel2.ResumeLayout(False)
        Me.sptMain_.Panel2.PerformLayout()
        Me.sptMain_.ResumeLayout(False)
        Me.tsTree_.ResumeLayout(False)
        Me.tsTree_.PerformLayout()
        Me.tsTextCtrl_.ResumeLayout(False)
        Me.tsTextCtrl_.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sptMain_ As System.Windows.Forms.SplitContainer
    Friend WithEvents tvFields_ As System.Windows.Forms.TreeView
    Friend WithEvents txDesigner_ As TXTextControl.TextControl
    Friend WithEvents bbTop_ As TXTextControl.ButtonBar
    Friend WithEvents tsTree_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsAddSysFld_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTextCtrl_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsChkBox_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTxtFld_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSpellCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents RapidSpellAsYouType1 As Keyoti.RapidSpell.TX.RapidSpellAsYouType
    Friend WithEvents RapidSpellDialog1 As Keyoti.RapidSpell.TX.RapidSpellDialog
    Friend WithEvents RapidSpellAYTDialogCoupler1 As Keyoti.RapidSpell.TX.RapidSpellAYTDialogCoupler
    Friend WithEvents tsDeleteSysFld_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSave_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsClose_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsHelp_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsFindReplace As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTxTable_ As ElbeZa.Tx14TableToolStrip

End Class
