// Stand-in for the Infragistics WinForms controls v6.2: UltraMaskedEdit, a masked text box (on the Windows Forms
// MaskedTextBox) whose Text follows DataMode, with the mask enumerations the editors share. A number mask (n digits with
// ',' and '.', e.g. "{LOC}n,nnn,nnn.nn") holds a number, shown right-aligned in the mask's groups and decimals.
using System;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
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
        private int decimals_ = -1;
        private bool groups_;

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
            set
            {
                inputMask_ = value ?? ""; string t = Text;
                string m = inputMask_.Replace("{LOC}", "");
                bool number = Regex.IsMatch(m, @"^-?n[n,]*(\.n+)?$") && m.IndexOfAny(new[] { ',', '.' }) >= 0;
                decimals_ = !number ? -1 : m.Contains(".") ? m.Length - m.IndexOf('.') - 1 : 0;
                groups_ = m.Contains(",");
                Mask = number ? "" : ToMask(inputMask_); Text = t;
                if (number) TextAlign = HorizontalAlignment.Right;
            }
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
            if (!ready_ || setting_) return base.Text;
            if (decimals_ >= 0) return Number(base.Text, groups_ && mode != MaskMode.Raw && mode != MaskMode.IncludePromptChars);
            if (Mask.Length == 0) return base.Text;
            System.ComponentModel.MaskedTextProvider provider = MaskedTextProvider;
            if (provider == null) return base.Text;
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
            set
            {
                // A number is shown in the mask's form; not while it is typed, where the bound value comes back.
                if (decimals_ >= 0 && Focused && Number(value, false) == Number(base.Text, false)) return;
                Shown(() => base.Text = decimals_ >= 0 ? Number(value, groups_) : value);
            }
        }

        /// <summary>The number in a text in the mask's decimals, with or without its group separators; blank if none.</summary>
        string Number(string text, bool groups)
        {
            NumberFormatInfo nfi = CultureInfo.CurrentCulture.NumberFormat;
            decimal d;
            string t = (text ?? "").Replace(nfi.NumberGroupSeparator, "").Replace(PromptChar.ToString(), "").Trim();
            if (!decimal.TryParse(t, NumberStyles.Number, CultureInfo.CurrentCulture, out d)) return "";
            string digits = decimals_ > 0 ? "." + new string('0', decimals_) : "";
            return d.ToString((groups ? "#,##0" : "0") + digits, CultureInfo.CurrentCulture);
        }

        /// <summary>A number box takes digits, its separators and a sign, and shows the number in its form once left.</summary>
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            char c = e.KeyChar;
            if (decimals_ >= 0 && !char.IsControl(c) && !char.IsDigit(c) && c != ',' && !(c == '.' && decimals_ > 0) && !(c == '-' && inputMask_.Contains("-"))) e.Handled = true;
            Shown(() => base.OnKeyPress(e));
        }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); if (decimals_ >= 0) Shown(() => base.Text = Number(base.Text, groups_)); }

        /// <summary>Typed and deleted entries reach the shown text likewise.</summary>
        protected override void OnKeyDown(KeyEventArgs e) { Shown(() => base.OnKeyDown(e)); }

        void Shown(Action change) { bool s = setting_; setting_ = true; try { change(); } finally { setting_ = s; } }

        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); if (appearance_ != null) appearance_.ApplyTo(this); }

        /// <summary>The click that enters the box selects its text (Mono puts the caret where it clicked, past the
        /// entries, where nothing can be typed).</summary>
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); clicked_ = MouseButtons != MouseButtons.None; }
        /// <summary>A click takes the focus, as Mono's TextBox does itself (its MaskedTextBox only asks the container,
        /// which gives none while the form has lost the focus, e.g. to a navigation button that was rebuilt or to a
        /// message box, and the keys then typed went nowhere).</summary>
        protected override void OnMouseDown(MouseEventArgs e) { if (!Focused) Focus(); base.OnMouseDown(e); }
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
