// Stand-in for the Infragistics WinForms controls v6.2: Infragistics.Win.Misc (UltraLabel, UltraButton,
// UltraGroupBox) on the Windows Forms Label, Button and GroupBox.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    public enum GroupBoxViewStyle { Default, Office2003, Office2007, VisualStudio2005, Janus }

    public class UltraLabel : Label
    {
    }

    public class UltraButton : Button
    {
    }

    /// <summary>A group box whose HeaderAppearance sets the caption's look.</summary>
    public class UltraGroupBox : GroupBox, System.ComponentModel.ISupportInitialize
    {
        private Appearance headerAppearance_;

        public GroupBoxViewStyle ViewStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        public Appearance HeaderAppearance
        {
            get { return headerAppearance_ ?? (headerAppearance_ = new Appearance()); }
            set { headerAppearance_ = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            if (headerAppearance_ == null) { base.OnPaint(e); return; }
            // The frame as the GroupBox draws it, then the caption in the header's font and colour.
            string text = Text;
            Font font = headerAppearance_.FontData.ToFont(Font);
            Color fore = headerAppearance_.ForeColor.IsEmpty ? ForeColor : headerAppearance_.ForeColor;
            Size size = TextRenderer.MeasureText(e.Graphics, text, font);
            int top = size.Height / 2;
            ControlPaint.DrawBorder3D(e.Graphics, new Rectangle(0, top, Width, Height - top), Border3DStyle.Etched);
            if (text.Length > 0)
            {
                Rectangle caption = new Rectangle(6, 0, size.Width + 2, size.Height);
                using (SolidBrush back = new SolidBrush(headerAppearance_.BackColor.IsEmpty ? BackColor : headerAppearance_.BackColor))
                    e.Graphics.FillRectangle(back, caption);
                TextRenderer.DrawText(e.Graphics, text, font, caption, Enabled ? fore : SystemColors.GrayText);
            }
        }
    }
}
