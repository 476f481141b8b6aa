// Stand-in for Keyoti RapidSpell (TX Text Control edition): the as-you-type checker, the spelling dialog and
// the coupler that lets them share what the user ignores or adds.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Keyoti.RapidSpell.TX
{
    /// <summary>Offers suggestions, Ignore All and Add on a right click over a misspelled word.</summary>
    public class RapidSpellAsYouType : Component
    {
        private TXTextControl.TextControl tx_;
        internal readonly Speller Speller = new Speller();
        public RapidSpellAsYouType() { }
        public RapidSpellAsYouType(IContainer container) { container?.Add(this); }

        public string AddMenuText { get; set; } = "Add";
        public bool AllowAnyCase { get; set; } = false;
        public bool AllowMixedCase { get; set; } = false;
        public bool AutoCorrectEnabled { get; set; } = true;
        public object BrowserTextControl { get; set; }
        public bool CheckCompoundWords { get; set; } = false;
        public bool CheckDisabledTextBoxes { get; set; } = false;
        public bool CheckReadOnlyTextBoxes { get; set; } = false;
        public int ConsiderationRange { get; set; } = 500;
        public ContextMenuStrip ContextMenuStripDefault { get; set; }
        public bool ContextMenuStripEnabled { get; set; } = true;
        public bool FindCapitalizedSuggestions { get; set; } = false;
        public LanguageType GUILanguage { get; set; }
        public bool IgnoreAllFields { get; set; } = false;
        public string IgnoreAllMenuText { get; set; } = "Ignore All";
        public bool IgnoreCapitalizedWords { get; set; } = false;
        public bool IgnoreReadOnlyFields { get; set; } = true;
        public bool IgnoreTextChanged { get; set; } = false;
        public bool IgnoreURLsAndEmailAddresses { get; set; } = true;
        public bool IgnoreWordsWithDigits { get; set; } = true;
        public bool IgnoreXML { get; set; } = false;
        public bool IncludeUserDictionaryInSuggestions { get; set; } = false;
        public LanguageType LanguageParser { get; set; }
        public bool LookIntoHyphenatedText { get; set; } = true;
        public bool OptionsEnabled { get; set; } = true;
        public string OptionsFileName { get; set; } = "RapidSpell_UserSettings.xml";
        public Options.UserOptions.StorageType OptionsStorageLocation { get; set; }
        public string RemoveDuplicateWordText { get; set; } = "Remove duplicate word";
        public bool SeparateHyphenWords { get; set; } = false;
        public bool ShowAddMenuOption { get; set; } = true;
        public bool ShowSuggestionsContextMenu { get; set; } = true;
        public bool ShowSuggestionsWhenTextIsSelected { get; set; } = false;
        public bool SuggestSplitWords { get; set; } = true;
        public SuggestionsMethodType SuggestionsMethod { get; set; }
        /// <summary>
        /// The stub draws no underlines, so UnderlineColor, UnderlineStyle and UnderlineYOffset
        /// change nothing here, unlike RapidSpell, which underlines misspelled words while the user
        /// types.
        /// </summary>
        public Color UnderlineColor { get; set; }
        public UnderlineStyle UnderlineStyle { get; set; }
        public int UnderlineYOffset { get; set; } = 1;
        public bool UpdateAllTextBoxes { get; set; } = true;
        public bool V2Parser { get; set; } = true;
        public bool WarnDuplicates { get; set; } = true;
        public bool CheckAsYouType { get; set; } = true;
        public string DictFilePath { get; set; }
        public string UserDictionaryFile { get; set; }

        public TXTextControl.TextControl TextControl
        {
            get => tx_;
            set
            {
                if (tx_ != null) tx_.MouseUp -= OnMouseUp;
                tx_ = value;
                if (tx_ != null) tx_.MouseUp += OnMouseUp;
            }
        }

        /// <summary>
        /// Checking happens only here, on a right mouse-up, from the start of the word under the
        /// pointer; typing itself triggers no check in this stub, unlike the real as-you-type
        /// checker.
        /// </summary>
        private void OnMouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right || !CheckAsYouType || !ShowSuggestionsContextMenu) return;
            if (tx_.SelectionLength > 0 && !ShowSuggestionsWhenTextIsSelected) return;
            Speller.IgnoreWordsWithDigits = IgnoreWordsWithDigits; Speller.IgnoreURLs = IgnoreURLsAndEmailAddresses;
            Speller.IgnoreCapitalized = IgnoreCapitalizedWords; Speller.AllowAnyCase = AllowAnyCase;
            Speller.Load(DictFilePath, UserDictionaryFile);
            int at = tx_.GetCharIndexFromPosition(e.Location);
            string text = tx_.Text;
            int start = at;
            while (start > 0 && (char.IsLetterOrDigit(text[start - 1]) || text[start - 1] == '\'')) start--;
            var m = Speller.NextError(text, start);
            if (m == null || m.Index > at) return;
            var menu = new ContextMenuStrip();
            foreach (var s in Speller.Suggestions(m.Value))
                menu.Items.Add(s, null, (o, a) => { tx_.Select(m.Index, m.Length); tx_.Selection.Text = ((ToolStripItem)o).Text; });
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add(IgnoreAllMenuText, null, (o, a) => Speller.IgnoreAll.Add(m.Value));
            if (ShowAddMenuOption) menu.Items.Add(AddMenuText, null, (o, a) => Speller.Add(m.Value));
            menu.Show(tx_, e.Location);
        }
    }

    /// <summary>Steps through the misspelled words of the TextControl, asking what to do with each.</summary>
    public class RapidSpellDialog : Form
    {
        internal Speller Speller = new Speller();
        private readonly TextBox word_ = new TextBox { Left = 10, Top = 28, Width = 260 };
        private readonly ListBox suggestions_ = new ListBox { Left = 10, Top = 78, Width = 260, Height = 120 };
        private readonly Label notIn_ = new Label { Left = 10, Top = 8, Width = 260 }, sugg_ = new Label { Left = 10, Top = 58, Width = 260 };
        private string action_;

        public RapidSpellDialog() : this(null) { }
        public RapidSpellDialog(IContainer container)
        {
            container?.Add(this);
            ClientSize = new Size(400, 215);
            Controls.AddRange(new Control[] { notIn_, word_, sugg_, suggestions_ });
            int y = 8;
            // The stub's form has only these six buttons, so ShowUndoButton and ShowOptionsButton
            // change nothing, while RapidSpell's dialog can show Undo and Options buttons.
            foreach (var a in new[] { "Ignore", "IgnoreAll", "Add", "Change", "ChangeAll", "Cancel" })
            {
                var b = new Button { Name = a, Left = 285, Top = y, Width = 105 };
                b.Click += (s, e) => { action_ = a; DialogResult = DialogResult.OK; };
                Controls.Add(b);
                y += 33;
            }
            suggestions_.SelectedIndexChanged += (s, e) => { if (suggestions_.SelectedItem != null) word_.Text = (string)suggestions_.SelectedItem; };
        }

        public OperationScope AllOperationScope { get; set; }
        public bool AllowAnyCase { get; set; } = false;
        public bool AllowMixedCase { get; set; } = false;
        public bool AlwaysShowDialog { get; set; } = false;
        public object BrowserTextControl { get; set; }
        public bool CheckCompoundWords { get; set; } = false;
        public bool CheckDisabledTextBoxes { get; set; } = false;
        public bool CheckFromStartOfTextOnMultiples { get; set; } = true;
        public bool CheckReadOnlyTextBoxes { get; set; } = false;
        public int ConsiderationRange { get; set; } = 500;
        public bool FindCapitalizedSuggestions { get; set; } = false;
        public LanguageType GUILanguage { get; set; }
        public bool IgnoreAllFields { get; set; } = false;
        public bool IgnoreCapitalizedWords { get; set; } = false;
        public bool IgnoreReadOnlyFields { get; set; } = true;
        public bool IgnoreURLsAndEmailAddresses { get; set; } = true;
        public bool IgnoreWordsWithDigits { get; set; } = true;
        public bool IgnoreXML { get; set; } = false;
        public bool IncludeUserDictionaryInSuggestions { get; set; } = false;
        public LanguageType LanguageParser { get; set; }
        public bool LookIntoHyphenatedText { get; set; } = true;
        public new bool Modal { get; set; } = false;
        public bool ModalAutoDispose { get; set; } = true;
        public IWin32Window ModalOwner { get; set; }
        public bool OptionsEnabled { get; set; } = true;
        public string OptionsFileName { get; set; } = "RapidSpell_UserSettings.xml";
        public Options.UserOptions.StorageType OptionsStorageLocation { get; set; }
        public bool QueryTextBoxMultiline { get; set; } = true;
        public bool SeparateHyphenWords { get; set; } = false;
        public bool ShowContextSentence { get; set; } = true;
        public bool ShowFinishedBoxAtEnd { get; set; } = true;
        public bool ShowOptionForCheckAsYouType { get; set; } = false;
        public bool ShowOptionsButton { get; set; } = true;
        public bool ShowUndoButton { get; set; } = true;
        public bool SuggestSplitWords { get; set; } = true;
        public SuggestionsMethodType SuggestionsMethod { get; set; }
        public bool V2Parser { get; set; } = true;
        public bool WarnDuplicates { get; set; } = true;
        public string DictFilePath { get; set; }
        public string UserDictionaryFile { get; set; }
        public TXTextControl.TextControl TextControl { get; set; }
        public DialogTexts Texts { get; } = new DialogTexts();

        /// <summary>Checks the text from its start; the user changes, ignores or adds each misspelled word.</summary>
        public void Check()
        {
            var tx = TextControl;
            if (tx == null) return;
            Speller.IgnoreWordsWithDigits = IgnoreWordsWithDigits; Speller.IgnoreURLs = IgnoreURLsAndEmailAddresses;
            Speller.IgnoreCapitalized = IgnoreCapitalizedWords; Speller.AllowAnyCase = AllowAnyCase;
            Speller.Load(DictFilePath, UserDictionaryFile);
            if (Speller.Words == null)
            {
                MessageBox.Show("No word list found (" + (DictFilePath ?? Speller.DefaultWordList) + ").", Texts.DialogTitleText);
                return;
            }
            Text = Texts.DialogTitleText; notIn_.Text = Texts.NotInDictionaryLabelText; sugg_.Text = Texts.SuggestionsLabelText;
            Controls["Ignore"].Text = Texts.IgnoreButtonText; Controls["IgnoreAll"].Text = Texts.IgnoreAllButtonText;
            Controls["Add"].Text = Texts.AddButtonText; Controls["Change"].Text = Texts.ChangeButtonText;
            Controls["ChangeAll"].Text = Texts.ChangeAllButtonText; Controls["Cancel"].Text = Texts.CancelButtonText;
            var changeAll = new System.Collections.Generic.Dictionary<string, string>();
            int pos = 0;
            for (var m = Speller.NextError(tx.Text, pos); m != null; m = Speller.NextError(tx.Text, pos))
            {
                tx.Select(m.Index, m.Length);
                string with;
                if (!changeAll.TryGetValue(m.Value, out with))
                {
                    word_.Text = m.Value;
                    suggestions_.Items.Clear();
                    var s = Speller.Suggestions(m.Value);
                    if (s.Count == 0) suggestions_.Items.Add(Texts.NoSuggestionsText); else suggestions_.Items.AddRange(s.ToArray());
                    action_ = "Cancel";
                    ShowDialog(ModalOwner);
                    with = word_.Text;
                    if (action_ == "Cancel") return;
                    if (action_ == "IgnoreAll") Speller.IgnoreAll.Add(m.Value);
                    if (action_ == "Add") Speller.Add(m.Value);
                    if (action_ == "ChangeAll") changeAll[m.Value] = with;
                    if (action_ != "Change" && action_ != "ChangeAll") { pos = m.Index + m.Length; continue; }
                }
                tx.Selection.Text = with;
                pos = m.Index + with.Length;
            }
            if (ShowFinishedBoxAtEnd) MessageBox.Show(Texts.CheckCompletePopUpText, Texts.CheckCompletePopUpTitle);
        }
    }

    /// <summary>The dialog's captions.</summary>
    public class DialogTexts
    {
        public string AddButtonText { get; set; } = "A&dd";
        public string CancelButtonText { get; set; } = "Canc&el";
        public string ChangeAllButtonText { get; set; } = "Chan&ge All";
        public string ChangeButtonText { get; set; } = "&Change";
        public string CheckCompletePopUpText { get; set; } = "The spelling check is complete.";
        public string CheckCompletePopUpTitle { get; set; } = "Spelling";
        public string CheckingSpellingText { get; set; } = "Checking Document...";
        public string DialogTitleText { get; set; } = "Spelling";
        public string FindSuggestionsLabelText { get; set; } = "Find Suggestions?";
        public string FindingSuggestionsLabelText { get; set; } = "Finding Suggestions...";
        public string FinishedCheckingSelectionPopUpText { get; set; } = "Finished checking selection, would you like to check the rest of the text?";
        public string FinishedCheckingSelectionPopUpTitle { get; set; } = "Finished Checking Selection";
        public string IgnoreAllButtonText { get; set; } = "Ignore &All";
        public string IgnoreButtonText { get; set; } = "&Ignore";
        public string InDictionaryLabelText { get; set; } = "In Dictionary:";
        public string NoSuggestionsText { get; set; } = "No Suggestions.";
        public string NotInDictionaryLabelText { get; set; } = "Not In Dictionary:";
        public string OptionsButtonText { get; set; } = "Options...";
        public string OptionsFormAdvancedSettingsText { get; set; } = "Advanced Settings";
        public string OptionsFormAlwaysSuggestCorrectionsText { get; set; } = "Always suggest corrections";
        public string OptionsFormBasicSettingsText { get; set; } = "Basic Settings";
        public string OptionsFormCancelText { get; set; } = "Cancel";
        public string OptionsFormCheckAsYouTypeText { get; set; } = "Check spelling as you type";
        public string OptionsFormIgnoreImproperCaseText { get; set; } = "Ignore improper case (eg. \"australia\", \"tABle\")";
        public string OptionsFormIgnoreInternetAddressesText { get; set; } = "Ignore internet addresses and emails";
        public string OptionsFormIgnoreWordsInUppercaseText { get; set; } = "Ignore words in UPPERCASE";
        public string OptionsFormIgnoreWordsWithNumbersText { get; set; } = "Ignore words with numbers";
        public string OptionsFormOKText { get; set; } = "OK";
        public string OptionsFormRecheckTextText { get; set; } = "Recheck Text";
        public string OptionsFormSuggestFromMainDictionaryOnlyText { get; set; } = "Suggest from main dictionary only";
        public string OptionsFormTitleText { get; set; } = "Spelling";
        public string OptionsFormUserDictionaryEditText { get; set; } = "User Dictionary...";
        public string RemoveDuplicateWordText { get; set; } = "Remove duplicate word";
        public string ResumeButtonText { get; set; } = "&Resume";
        public string SuggestionsLabelText { get; set; } = "Suggestions:";
        public string UndoButtonText { get; set; } = "Undo";
        public string UserDictionaryFormAddText { get; set; } = "Add";
        public string UserDictionaryFormCancelText { get; set; } = "Cancel";
        public string UserDictionaryFormContentsText { get; set; } = "User Dictionary Contents";
        public string UserDictionaryFormDeleteText { get; set; } = "Delete";
        public string UserDictionaryFormDictionaryLabelText { get; set; } = "Dictionary:";
        public string UserDictionaryFormOKText { get; set; } = "OK";
        public string UserDictionaryFormTitleText { get; set; } = "User Dictionary";
        public string UserDictionaryFormWordLabelText { get; set; } = "Word:";
    }

    /// <summary>Lets the dialog and the as-you-type checker share what the user ignores and adds.</summary>
    public class RapidSpellAYTDialogCoupler : Component
    {
        private RapidSpellAsYouType ayt_;
        private RapidSpellDialog dialog_;
        public RapidSpellAsYouType RapidSpellAsYouType { get => ayt_; set { ayt_ = value; Couple(); } }
        public RapidSpellDialog RapidSpellDialog { get => dialog_; set { dialog_ = value; Couple(); } }
        private void Couple() { if (ayt_ != null && dialog_ != null) dialog_.Speller = ayt_.Speller; }
    }
}
