<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.txTextControl_ = New TXTextControl.TextControl()
        Me.RapidSpellAsYouType1 = New Keyoti.RapidSpell.TX.RapidSpellAsYouType(Me.components)
        Me.RapidSpellDialog1 = New Keyoti.RapidSpell.TX.RapidSpellDialog(Me.components)
        Me.RapidSpellAYTDialogCoupler1 = New Keyoti.RapidSpell.TX.RapidSpellAYTDialogCoupler()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txTextControl_
        '
        Me.txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txTextControl_.Location = New System.Drawing.Point(12, 1)
        Me.txTextControl_.Name = "txTextControl_"
        Me.txTextControl_.Size = New System.Drawing.Size(411, 379)
        Me.txTextControl_.TabIndex = 1
        Me.txTextControl_.ViewMode = TXTextControl.ViewMode.FullScreen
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
        Me.RapidSpellAsYouType1.GUILanguage = Keyoti.RapidSpell.LanguageType.ENGLISH
        Me.RapidSpellAsYouType1.IgnoreAllFields = False
        Me.RapidSpellAsYouType1.IgnoreAllMenuText = "Ignore All"
        Me.RapidSpellAsYouType1.IgnoreCapitalizedWords = False
        Me.RapidSpellAsYouType1.IgnoreReadOnlyFields = True
        Me.RapidSpellAsYouType1.IgnoreTextChanged = False
        Me.RapidSpellAsYouType1.IgnoreURLsAndEmailAddresses = True
        Me.RapidSpellAsYouType1.IgnoreWordsWithDigits = True
        Me.RapidSpellAsYouType1.IgnoreXML = False
        Me.RapidSpellAsYouType1.IncludeUserDictionaryInSuggestions = False
        Me.RapidSpellAsYouType1.LanguageParser = Keyoti.RapidSpell.LanguageType.ENGLISH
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
        Me.RapidSpellAsYouType1.UnderlineStyle = Keyoti.RapidSpell.UnderlineStyle.Wavy
        Me.RapidSpellAsYouType1.UnderlineYOffset = 1
        Me.RapidSpellAsYouType1.UpdateAllTextBoxes = True
        Me.RapidSpellAsYouType1.UserDictionaryFile = Nothing
        Me.RapidSpellAsYouType1.V2Parser = True
        Me.RapidSpellAsYouType1.WarnDuplicates = True
        '
        'RapidSpellDialog1
        '
        Me.RapidSpellDialog1.AllOperationScope = Keyoti.RapidSpell.OperationScope.WholeDocument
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
        Me.RapidSpellDialog1.GUILanguage = Keyoti.RapidSpell.LanguageType.ENGLISH
        Me.RapidSpellDialog1.Icon = Nothing
        Me.RapidSpellDialog1.IgnoreAllFields = False
        Me.RapidSpellDialog1.IgnoreCapitalizedWords = False
        Me.RapidSpellDialog1.IgnoreReadOnlyFields = True
        Me.RapidSpellDialog1.IgnoreURLsAndEmailAddresses = True
        Me.RapidSpellDialog1.IgnoreWordsWithDigits = True
        Me.RapidSpellDialog1.IgnoreXML = False
        Me.RapidSpellDialog1.IncludeUserDictionaryInSuggestions = False
        Me.RapidSpellDialog1.LanguageParser = Keyoti.RapidSpell.LanguageType.ENGLISH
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
        Me.RapidSpellDialog1.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Auto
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
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(45, 413)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(226, 20)
        Me.TextBox1.TabIndex = 2
        '
        'frmtest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 451)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txTextControl_)
        Me.Name = "frmtest"
        Me.Text = "frmtest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txTextControl_ As TXTextControl.TextControl
    Friend WithEvents RapidSpellAsYouType1 As Keyoti.RapidSpell.TX.RapidSpellAsYouType
    Friend WithEvents RapidSpellDialog1 As Keyoti.RapidSpell.TX.RapidSpellDialog
    Friend WithEvents RapidSpellAYTDialogCoupler1 As Keyoti.RapidSpell.TX.RapidSpellAYTDialogCoupler
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
