// Stand-in for the Infragistics WinForms controls v6.2: Appearance and FontData, the look settings the
// designers give the controls; ApplyTo carries those Windows Forms knows onto a control.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    /// <summary>
    /// This FontData holds only a name, a size and bold. The real FontData also has italic,
    /// underline and strikeout settings.
    /// </summary>
    public class FontData
    {
        public DefaultableBoolean Bold { get; set; }
        public string Name { get; set; }
        public float SizeInPoints { get; set; }

        public string BoldAsString
        {
            get { return Bold.ToString(); }
            set { Bold = (DefaultableBoolean)Enum.Parse(typeof(DefaultableBoolean), value, true); }
        }

        /// <summary>The font these settings make from a base font; the base where none is set.</summary>
        internal Font ToFont(Font baseFont)
        {
            if (baseFont == null) baseFont = Control.DefaultFont;
            if (string.IsNullOrEmpty(Name) && SizeInPoints <= 0 && Bold == DefaultableBoolean.Default) return baseFont;
            FontStyle style = Flag(baseFont.Style, FontStyle.Bold, Bold);
            return new Font(string.IsNullOrEmpty(Name) ? baseFont.FontFamily.Name : Name,
                SizeInPoints > 0 ? SizeInPoints : baseFont.SizeInPoints, style, GraphicsUnit.Point);
        }

        static FontStyle Flag(FontStyle style, FontStyle flag, DefaultableBoolean value)
        {
            if (value == DefaultableBoolean.True) return style | flag;
            if (value == DefaultableBoolean.False) return style & ~flag;
            return style;
        }
    }

    /// <summary>
    /// ApplyTo carries only the colours, the disabled colours and the font onto a control.
    /// BackColor2, BackGradientStyle, BorderColor, the alpha settings, TextTrimming and
    /// ImageBackgroundStyle are only stored here, whereas the real controls paint gradients,
    /// borders and images with them.
    /// </summary>
    public class Appearance
    {
        public Appearance() { FontData = new FontData(); }

        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BackColorDisabled { get; set; }
        public Color ForeColor { get; set; }
        public Color ForeColorDisabled { get; set; }
        public Color BorderColor { get; set; }
        public Alpha BorderAlpha { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public FontData FontData { get; private set; }
        public HAlign TextHAlign { get; set; }
        public VAlign TextVAlign { get; set; }
        public TextTrimming TextTrimming { get; set; }
        public ImageBackgroundStyle ImageBackgroundStyle { get; set; }
        public Alpha ThemedElementAlpha { get; set; }

        public string TextHAlignAsString
        {
            get { return TextHAlign.ToString(); }
            set { TextHAlign = (HAlign)Enum.Parse(typeof(HAlign), value, true); }
        }
        /// <summary>An Image, or an index/key into the owner's image list.</summary>
        public object Image { get; set; }

        /// <summary>Carries colours and font onto a control (the disabled colours while it is disabled; enabled
        /// again without colours of its own, it gets its default ones back).</summary>
        internal void ApplyTo(Control control)
        {
            if (control == null) return;
            Color back = !control.Enabled && !BackColorDisabled.IsEmpty ? BackColorDisabled : BackColor;
            Color fore = !control.Enabled && !ForeColorDisabled.IsEmpty ? ForeColorDisabled : ForeColor;
            if (!back.IsEmpty) { try { control.BackColor = back; } catch (ArgumentException) { } }
            else if (control.BackColor == BackColorDisabled) control.ResetBackColor();
            if (!fore.IsEmpty) control.ForeColor = fore;
            else if (control.ForeColor == ForeColorDisabled) control.ResetForeColor();
            Font font = FontData.ToFont(control.Font);
            if (!ReferenceEquals(font, control.Font)) control.Font = font;
        }

        internal Image GetImage(ImageList list)
        {
            if (Image is Image) return (Image)Image;
            if (list == null || Image == null) return null;
            if (Image is int && (int)Image >= 0 && (int)Image < list.Images.Count) return list.Images[(int)Image];
            if (Image is string && list.Images.ContainsKey((string)Image)) return list.Images[(string)Image];
            return null;
        }

        internal static ContentAlignment Align(HAlign h, VAlign v, ContentAlignment fallback)
        {
            if (h == HAlign.Default && v == VAlign.Default) return fallback;
            int col = h == HAlign.Center ? 1 : h == HAlign.Right ? 2 : 0;
            int row = v == VAlign.Top ? 0 : v == VAlign.Bottom ? 2 : 1;
            return (ContentAlignment)(1 << (row * 4 + col));
        }

        internal static HorizontalAlignment Align(HAlign h)
        {
            return h == HAlign.Right ? HorizontalAlignment.Right : h == HAlign.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left;
        }
    }
}
