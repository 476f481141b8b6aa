// Stand-in for the Infragistics WinForms controls v6.2: UltraMaskedEdit, a masked text box (on the Windows Forms
// MaskedTextBox) whose Text follows DataMode, with the mask enumerations the editors share.
using System;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinMaskedEdit
{
    public enum MaskMode { Raw, IncludeLiterals, IncludePromptChars, IncludeBoth, IncludeLiteralsWithPadding }
    public enum EditAsType { UseSpecifiedMask, String, Text, PlainText, Integer, Number, Currency, PhoneNumber, FormattedText, NumericText }
    public enum MaskedEditTabNavigation { NextControl, NextSection }

    public class UltraMaskedEdit : MaskedTextBox
    {
        private string inputMask_ = "";
        private MaskMode dataMode_ = MaskMode.Raw;
        private Appearance appearance_;
        private readonly bool ready_;
        private bool clicked_, setting_;

        public UltraMaskedEdit() { ResetOnSpace = false; TextMaskFormat = MaskFormat.ExcludePromptAndLiterals; ready_ = true; }

        /// <summary>As with the control, the text the designer sets up (mask, prompt, text) raises no TextChanged before the box is shown.</summary>
        protected override void OnTextChanged(EventArgs e) { bool s = setting_; setting_ = false; if (IsHandleCreated) base.OnTextChanged(e); setting_ = s; }

        public EditAsType EditAs { get; set; }
        public MaskedEditTabNavigation TabNavigation { get; set; }
        public MaskMode DisplayMode { get; set; }

        /// <summary>As with the control, a null prompt character shows empty places blank (the text box refuses '\0').</summary>
        public new char PromptChar
        {
            get { return base.PromptChar; }
            set { base.PromptChar = value == '\0' ? ' ' : value; }
        }

        /// <summary>The mask in the control's own syntax (9 # n digits, A a letters or digits, &amp; C any character).</summary>
        public string InputMask
        {
            get { return inputMask_; }
            set { inputMask_ = value ?? ""; string t = Text; Mask = ToMask(inputMask_); Text = t; }
        }

        /// <summary>What Text (and so a binding) holds: the bare entries, or with literals and/or prompt characters.</summary>
        public MaskMode DataMode
        {
            get { return dataMode_; }
            set { dataMode_ = value; TextMaskFormat = ToFormat(value); }
        }

        public Appearance Appearance
        {
            get { return appearance_ ?? (appearance_ = new Appearance()); }
            set { appearance_ = value; if (value != null) value.ApplyTo(this); }
        }

        /// <summary>The text in the given form, whatever the DataMode.</summary>
        public string GetText(MaskMode mode)
        {
            if (!ready_ || Mask.Length == 0 || setting_) return base.Text;
            System.ComponentModel.MaskedTextProvider provider = MaskedTextProvider;
            if (provider == null) return base.Text;
            if (Numeric) return NumberText(provider.ToString(false, true));
            bool prompt = mode == MaskMode.IncludePromptChars || mode == MaskMode.IncludeBoth;
            bool literals = mode != MaskMode.Raw && mode != MaskMode.IncludePromptChars;
            return provider.ToString(prompt, literals);
        }

        /// <summary>The text in the form DataMode names (read from the mask, also while a change is under way; while Text is
        /// set or a key typed, the shown text, so Mono's text box does not take a full mask's new entries for the shown ones
        /// and skip them; the handlers of TextChanged read the entries).</summary>
        public override string Text
        {
            get { return GetText(dataMode_); }
            set { Shown(() => base.Text = Numeric ? Places(value) : value); }
        }

        /// <summary>A number or currency with decimal places: as with the control, its text is the number ("250.50"), the
        /// whole part shown right-aligned before the decimal point, and a typed point goes on to the decimal places.</summary>
        bool Numeric { get { return (EditAs == EditAsType.Currency || EditAs == EditAsType.Number) && Mask.Contains("."); } }

        static string NumberText(string shown)
        {
            string[] parts = shown.Replace(" ", "").Replace(",", "").Split('.');
            string whole = parts[0], places = parts.Length > 1 ? parts[1] : "";
            return whole.Length + places.Length == 0 ? "" : (whole.Length == 0 ? "0" : whole) + (places.Length == 0 ? "" : "." + places);
        }

        string Places(string value)
        {
            if (string.IsNullOrEmpty(value)) return value;
            System.Globalization.NumberFormatInfo nfi = System.Globalization.CultureInfo.CurrentCulture.NumberFormat;
            string[] parts = value.Replace(nfi.CurrencySymbol, "").Replace(nfi.NumberGroupSeparator, "").Trim().Split('.');
            int wholePlaces = Mask.Substring(0, Mask.IndexOf('.')).Count(c => c == '9');
            if (parts.Length > 2 || parts[0].Length > wholePlaces) return value;
            return parts[0].PadLeft(wholePlaces) + (parts.Length > 1 ? "." + parts[1] : "");
        }

        /// <summary>Typed and deleted entries reach the shown text likewise.</summary>
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (Numeric && e.KeyChar == '.') { SelectionStart = Mask.IndexOf('.') + 1; SelectionLength = 0; e.Handled = true; return; }
            Shown(() => base.OnKeyPress(e));
        }
        protected override void OnKeyDown(KeyEventArgs e) { Shown(() => base.OnKeyDown(e)); }

        void Shown(Action change) { bool s = setting_; setting_ = true; try { change(); } finally { setting_ = s; } }

        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); if (appearance_ != null) appearance_.ApplyTo(this); }

        /// <summary>The click that enters the box selects its text (Mono puts the caret where it clicked, past the
        /// entries, where nothing can be typed).</summary>
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); clicked_ = MouseButtons != MouseButtons.None; }
        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); if (clicked_ && SelectionLength == 0) SelectAll(); clicked_ = false; }

        static MaskFormat ToFormat(MaskMode mode)
        {
            switch (mode)
            {
                case MaskMode.IncludeLiterals:
                case MaskMode.IncludeLiteralsWithPadding: return MaskFormat.IncludeLiterals;
                case MaskMode.IncludePromptChars: return MaskFormat.IncludePrompt;
                case MaskMode.IncludeBoth: return MaskFormat.IncludePromptAndLiterals;
                default: return MaskFormat.ExcludePromptAndLiterals;
            }
        }

        static string ToMask(string inputMask)
        {
            string m = inputMask.Replace("{LOC}", "");
            StringBuilder sb = new StringBuilder();
            foreach (char c in m)
            {
                switch (c)
                {
                    case '9': case '#': case 'n': sb.Append('9'); break;
                    case 'A': case 'a': sb.Append('a'); break;
                    case '&': case 'C': sb.Append('C'); break;
                    case '>': case '<': sb.Append(c); break;
                    case '0': case 'L': case '?': case '\\': case '$': sb.Append('\\').Append(c); break;
                    default: sb.Append(c); break;
                }
            }
            return sb.ToString();
        }
    }
}
