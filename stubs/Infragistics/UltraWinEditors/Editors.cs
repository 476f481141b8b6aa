// Stand-in for the Infragistics WinForms controls v6.2: the text editors (UltraTextEditor, UltraNumericEditor,
// UltraCurrencyEditor) on the Windows Forms TextBox. The numeric ones hold a Value, parse what is typed (each
// change raises ValueChanged) and show it through FormatString outside edit mode, or NullText while it is empty.
using System;
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;
using Infragistics.Win.UltraWinMaskedEdit;

namespace Infragistics.Win.UltraWinEditors
{
    /// <summary>What the text editors share: Appearance, the edit-mode events and the tab settings.</summary>
    public abstract class TextEditorControlBase : TextBox, ISupportInitialize
    {
        private Appearance appearance_;
        private string nullText_;

        public event EventHandler AfterEnterEditMode;
        public event EventHandler AfterExitEditMode;
        public event BeforeExitEditModeEventHandler BeforeExitEditMode;
        public event EventHandler ValueChanged;

        protected TextEditorControlBase()
        {
            // Windows Forms shows the change an object bound to the editor notifies through
            // INotifyPropertyChanged (a total, say); Mono's binding does not, so the editor reads the
            // bound value again itself, unless the user is typing in it.
            DataBindings.CollectionChanged += (s, e) =>
            {
                Binding b = e.Element as Binding;
                INotifyPropertyChanged source = b == null ? null : b.DataSource as INotifyPropertyChanged;
                if (e.Action != CollectionChangeAction.Add || source == null) return;
                source.PropertyChanged += (o, pe) =>
                {
                    if (Focused || b.Control != this || b.BindingManagerBase == null) return;
                    if (string.IsNullOrEmpty(pe.PropertyName) || pe.PropertyName == b.BindingMemberInfo.BindingField) b.ReadValue();
                };
            };
        }

        public MaskedEditTabNavigation TabNavigation { get; set; }
        public char PromptChar { get; set; }
        public bool AlwaysInEditMode { get; set; }
        /// <summary>The text shown for an empty value outside edit mode (the numeric editors show it).</summary>
        public string NullText { get { return nullText_; } set { nullText_ = value; OnNullTextChanged(); } }

        public Appearance Appearance
        {
            get { return appearance_ ?? (appearance_ = new Appearance()); }
            set { appearance_ = value; ApplyAppearance(); }
        }

        void ApplyAppearance()
        {
            if (appearance_ == null) return;
            appearance_.ApplyTo(this);
            if (appearance_.TextHAlign != HAlign.Default) TextAlign = Appearance.Align(appearance_.TextHAlign);
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); ApplyAppearance(); }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            EnterEditMode();
            if (AfterEnterEditMode != null) AfterEnterEditMode(this, EventArgs.Empty);
        }

        protected override void OnValidating(CancelEventArgs e)
        {
            base.OnValidating(e);
            if (e.Cancel) return;
            BeforeExitEditModeEventArgs be = new BeforeExitEditModeEventArgs();
            if (BeforeExitEditMode != null) BeforeExitEditMode(this, be);
            e.Cancel = be.Cancel;
        }

        protected override void OnLeave(EventArgs e)
        {
            base.OnLeave(e);
            ExitEditMode();
            if (AfterExitEditMode != null) AfterExitEditMode(this, EventArgs.Empty);
        }

        protected virtual void EnterEditMode() { }
        protected virtual void ExitEditMode() { }
        protected void RaiseValueChanged() { if (ValueChanged != null) ValueChanged(this, EventArgs.Empty); OnValueChanged(EventArgs.Empty); }
        protected virtual void OnValueChanged(EventArgs e) { }
        protected virtual void OnNullTextChanged() { }
    }

    public class UltraTextEditor : TextEditorControlBase
    {
        public object Value { get { return Text; } set { Text = value == null || value is DBNull ? "" : Convert.ToString(value); } }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); RaiseValueChanged(); }
    }

    /// <summary>The numeric editors: Value parsed from the text, kept within MinValue..MaxValue and the decimals of MaskInput.</summary>
    public abstract class NumericEditorBase : TextEditorControlBase
    {
        private object value_;
        private string maskInput_ = "";
        private string formatString_;
        private bool showing_;
        private bool clicked_;
        private bool editing_;

        protected NumericEditorBase() { TextAlign = HorizontalAlignment.Right; Nullable = false; }

        public ButtonAlignment SpinButtonAlignment { get; set; }
        public MaskMode MaskDisplayMode { get; set; }
        public bool Nullable { get; set; }
        public object MinValue { get; set; }
        public object MaxValue { get; set; }

        /// <summary>The digits and decimals the user may type, e.g. "-nnn,nnn,nnn.nn" (a leading '-' allows negatives).</summary>
        public string MaskInput { get { return maskInput_; } set { maskInput_ = value ?? ""; Show(); } }
        public string FormatString { get { return formatString_; } set { formatString_ = value; Show(); } }

        int Decimals
        {
            get
            {
                int dot = maskInput_.IndexOf('.');
                if (dot < 0) return maskInput_.Length == 0 ? DefaultDecimals : 0;
                int n = 0;
                for (int i = dot + 1; i < maskInput_.Length && maskInput_[i] == 'n'; i++) n++;
                return n;
            }
        }

        protected virtual int DefaultDecimals { get { return 0; } }
        protected virtual string DefaultFormat { get { return null; } }

        /// <summary>The value held: a number, or Nothing when the box is empty and Nullable.</summary>
        protected object ValueCore
        {
            get { return value_; }
            set { SetValue(Normalize(value), true); }
        }

        object Normalize(object value)
        {
            if (value == null || value is DBNull || (value is string && ((string)value).Trim().Length == 0))
                return Nullable ? null : Typed(0m);
            decimal d;
            if (value is string) { if (!TryParse((string)value, out d)) return value_; }
            else d = Convert.ToDecimal(value, CultureInfo.CurrentCulture);
            return Typed(d);
        }

        object Typed(decimal d)
        {
            d = Math.Round(d, Decimals, MidpointRounding.AwayFromZero);
            if (Decimals > 0 || this is UltraCurrencyEditor) return d;
            if (d >= int.MinValue && d <= int.MaxValue) return (int)d;
            return d;
        }

        bool TryParse(string text, out decimal d)
        {
            NumberFormatInfo nfi = CultureInfo.CurrentCulture.NumberFormat;
            string t = text.Replace(nfi.CurrencySymbol, "").Replace(nfi.NumberGroupSeparator, "").Replace(PromptChar == '\0' ? "_" : PromptChar.ToString(), "").Trim();
            bool neg = t.StartsWith("(") && t.EndsWith(")");
            if (neg) t = t.Substring(1, t.Length - 2);
            if (t == "-" || t == "." || t == "-.") { d = 0; return true; }
            if (!decimal.TryParse(t, NumberStyles.Number, CultureInfo.CurrentCulture, out d)) return false;
            if (neg) d = -d;
            return true;
        }

        bool InRange(object v)
        {
            if (v == null) return true;
            decimal d = Convert.ToDecimal(v);
            if (d < 0 && maskInput_.Length > 0 && !maskInput_.StartsWith("-")) return false;
            if (MinValue != null && !(MinValue is DBNull) && d < Convert.ToDecimal(MinValue)) return false;
            if (MaxValue != null && !(MaxValue is DBNull) && d > Convert.ToDecimal(MaxValue)) return false;
            return true;
        }

        void SetValue(object v, bool show)
        {
            bool changed = !Equals(v, value_);
            value_ = v;
            // An unchanged value bound again while the user types in the box leaves the text and caret.
            if (show && (changed || !editing_)) Show();
            if (changed) RaiseValueChanged();
        }

        /// <summary>Shows the value: plain while edited, through FormatString otherwise; no value as NullText outside edit mode.</summary>
        void Show()
        {
            showing_ = true;
            try
            {
                if (value_ == null) Text = editing_ ? "" : NullText ?? "";
                else if (editing_) Text = Convert.ToDecimal(value_).ToString(Decimals > 0 ? "0." + new string('0', Decimals) : "0", CultureInfo.CurrentCulture);
                else
                {
                    string f = string.IsNullOrEmpty(formatString_) ? DefaultFormat : formatString_;
                    Text = f == null ? Convert.ToString(value_, CultureInfo.CurrentCulture) : Convert.ToDecimal(value_).ToString(f, CultureInfo.CurrentCulture);
                }
            }
            finally { showing_ = false; }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (showing_) return;
            object v = Normalize(Text);
            if (InRange(v)) SetValue(v, false);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            char c = e.KeyChar;
            if (!char.IsControl(c) && !char.IsDigit(c) && c != '-' && c != ',' && !(c == '.' && Decimals > 0)) e.Handled = true;
        }

        // Edit mode is the editor's own state: Mono raises Enter before the box has the focus and Leave while it still has it.
        protected override void EnterEditMode() { if (!ReadOnly) { editing_ = true; Show(); SelectAll(); clicked_ = MouseButtons != MouseButtons.None; } }
        /// <summary>The click that entered edit mode keeps the text selected (Mono puts the caret where it clicked).</summary>
        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); if (clicked_ && SelectionLength == 0) SelectAll(); clicked_ = false; }
        protected override void ExitEditMode() { editing_ = false; Show(); }
        protected override void OnNullTextChanged() { Show(); }
    }

    public class UltraNumericEditor : NumericEditorBase
    {
        private Appearance buttonAppearance_;

        public UltraNumericEditor() { Nullable = false; ValueCore = 0; }
        /// <summary>The look of the spin buttons, which this editor does not show.</summary>
        public Appearance ButtonAppearance { get { return buttonAppearance_ ?? (buttonAppearance_ = new Appearance()); } set { buttonAppearance_ = value; } }
        public object Value { get { return ValueCore; } set { ValueCore = value; } }
    }

    public class UltraCurrencyEditor : NumericEditorBase
    {
        public UltraCurrencyEditor() { ValueCore = 0m; }
        protected override int DefaultDecimals { get { return 2; } }
        protected override string DefaultFormat { get { return "C"; } }
        public decimal Value { get { return ValueCore == null ? 0m : Convert.ToDecimal(ValueCore); } set { ValueCore = value; } }
    }
}
