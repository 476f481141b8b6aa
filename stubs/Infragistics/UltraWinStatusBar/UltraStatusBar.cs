// Stand-in for the Infragistics WinForms controls v6.2: UltraStatusBar on the Windows Forms StatusStrip. Each
// UltraStatusPanel is a status label (Text, Key, Width or Spring, Visible, image, tool tip, a marquee that
// scrolls its text); a click on a panel raises PanelClick. Without panels the bar shows its own Text.
using System;
using System.Collections.ObjectModel;
using System.Windows.Forms;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinStatusBar
{
    /// <summary>
    /// PanelStyle values are only stored by UltraStatusPanel.Style and change nothing shown here.
    /// The real control fills Date, Time, Progress and other styled panels with content by itself.
    /// </summary>
    public enum PanelStyle { Text, AutoStatusText, Button, StateButton, ControlContainer, Date, Time, Progress, KeyState, InsertKeyState, Marquee, RichText, HostControl, Link }
    public enum PanelSizingMode { Fixed, Automatic, Spring, Adjustable }
    public enum MarqueeStyle { Continuous, BouncingText, Alternate }
    public enum ResizeStyle { Default, None, Immediate, Deferred, Grip }

    public class UIElementMargins
    {
        public UIElementMargins(int left, int top, int right, int bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public int Left { get; private set; }
        public int Top { get; private set; }
        public int Right { get; private set; }
        public int Bottom { get; private set; }
    }

    /// <summary>Scrolls the panel's text one character each Delay milliseconds while started.</summary>
    public class MarqueeInfo
    {
        private readonly UltraStatusPanel panel_;
        private readonly Timer timer_ = new Timer();
        private int offset_, step_ = 1;

        internal MarqueeInfo(UltraStatusPanel panel) { panel_ = panel; Delay = 100; timer_.Tick += delegate { Step(); }; }

        public int Delay { get; set; }
        public MarqueeStyle MarqueeStyle { get; set; }

        public void Start() { offset_ = 0; step_ = 1; timer_.Interval = Math.Max(1, Delay); timer_.Start(); }
        public void Stop() { timer_.Stop(); offset_ = 0; panel_.Label.Text = panel_.Text; }

        void Step()
        {
            string text = panel_.Text ?? "";
            if (text.Length == 0) return;
            if (MarqueeStyle == MarqueeStyle.Continuous) offset_ = (offset_ + 1) % text.Length;
            else
            {
                if (offset_ + step_ < 0 || offset_ + step_ >= text.Length) step_ = -step_;
                offset_ += step_;
            }
            panel_.Label.Text = MarqueeStyle == MarqueeStyle.Continuous ? text.Substring(offset_) + "   " + text.Substring(0, offset_) : new string(' ', offset_) + text;
        }
    }

    public class UltraStatusPanel : KeyedSubObjectBase
    {
        private string text_ = "";
        private Appearance appearance_;
        private PanelSizingMode sizingMode_;
        private MarqueeInfo marqueeInfo_;

        public UltraStatusPanel() { Label = new ToolStripStatusLabel(); Label.Tag = this; }

        internal ToolStripStatusLabel Label { get; private set; }
        public PanelStyle Style { get; set; }
        public string Text { get { return text_; } set { text_ = value ?? ""; Label.Text = text_; } }
        public string ToolTipText { get { return Label.ToolTipText; } set { Label.ToolTipText = value; } }
        public bool Visible { get { return Label.Available; } set { Label.Available = value; } }
        public int Width { get { return Label.Width; } set { Label.AutoSize = false; Label.Width = value; } }
        public MarqueeInfo MarqueeInfo { get { return marqueeInfo_ ?? (marqueeInfo_ = new MarqueeInfo(this)); } }

        public PanelSizingMode SizingMode
        {
            get { return sizingMode_; }
            set { sizingMode_ = value; Label.Spring = value == PanelSizingMode.Spring; Label.AutoSize = value != PanelSizingMode.Fixed || Label.AutoSize; }
        }

        /// <summary>The panel's look; its Image shows beside the text.</summary>
        public Appearance Appearance
        {
            get { return appearance_ ?? (appearance_ = new Appearance()); }
            set { appearance_ = value; }
        }

        /// <summary>
        /// Only the image and the fore colour reach the label here, and only when ShowPanels runs
        /// after a change to Panels. The other Appearance settings, such as back colour and font,
        /// are ignored. The real control paints each panel with its whole appearance, and changes
        /// to it show at once.
        /// </summary>
        internal void ApplyAppearance()
        {
            if (appearance_ == null) return;
            Label.Image = appearance_.GetImage(null);
            if (!appearance_.ForeColor.IsEmpty) Label.ForeColor = appearance_.ForeColor;
        }
    }

    public class UltraStatusPanelsCollection : Collection<UltraStatusPanel>
    {
        private readonly UltraStatusBar bar_;
        internal UltraStatusPanelsCollection(UltraStatusBar bar) { bar_ = bar; }

        public new UltraStatusPanel Add(UltraStatusPanel panel) { base.Add(panel); return panel; }

        protected override void InsertItem(int index, UltraStatusPanel item) { base.InsertItem(index, item); bar_.ShowPanels(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); bar_.ShowPanels(); }
        protected override void ClearItems() { base.ClearItems(); bar_.ShowPanels(); }
    }

    public class PanelClickEventArgs : EventArgs
    {
        public PanelClickEventArgs(UltraStatusPanel panel) { Panel = panel; }
        public UltraStatusPanel Panel { get; private set; }
    }

    public delegate void PanelClickEventHandler(object sender, PanelClickEventArgs e);

    public class UltraStatusBar : StatusStrip
    {
        private readonly ToolStripStatusLabel textLabel_ = new ToolStripStatusLabel();
        private Appearance appearance_;

        public UltraStatusBar()
        {
            Panels = new UltraStatusPanelsCollection(this);
            textLabel_.Spring = true;
            textLabel_.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            Items.Add(textLabel_);
        }

        public event PanelClickEventHandler PanelClick;

        public UltraStatusPanelsCollection Panels { get; private set; }
        /// <summary>
        /// UseOsThemes through Padding, PanelsVisible, ResizeStyle, ScaleImages, UseMnemonic and
        /// WrapText are only stored in this stub and change nothing on screen. The real control
        /// lays out and draws the bar with them.
        /// </summary>
        public DefaultableBoolean UseOsThemes { get; set; }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public UIElementBorderStyle BorderStylePanel { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public int InterPanelSpacing { get; set; }
        public new UIElementMargins Padding { get; set; }
        public bool PanelsVisible { get; set; }
        public ResizeStyle ResizeStyle { get; set; }
        public ScaleImage ScaleImages { get; set; }
        public bool ShowToolTips { get { return ShowItemToolTips; } set { ShowItemToolTips = value; } }
        public new DefaultableBoolean SizeGripVisible { get { return base.SizingGrip ? DefaultableBoolean.True : DefaultableBoolean.False; } set { base.SizingGrip = value == DefaultableBoolean.True; } }
        public bool UseMnemonic { get; set; }
        public bool WrapText { get; set; }
        /// <summary>
        /// The bar's own Appearance is stored but never applied here, whereas the real control
        /// paints the bar with it.
        /// </summary>
        public Appearance Appearance { get { return appearance_ ?? (appearance_ = new Appearance()); } set { appearance_ = value; } }

        /// <summary>The text shown while the bar has no panels.</summary>
        public override string Text
        {
            get { return textLabel_.Text; }
            set { textLabel_.Text = value; }
        }

        internal void ShowPanels()
        {
            SuspendLayout();
            Items.Clear();
            if (Panels.Count == 0) Items.Add(textLabel_);
            foreach (UltraStatusPanel p in Panels) { p.ApplyAppearance(); Items.Add(p.Label); }
            ResumeLayout(true);
        }

        protected override void OnItemClicked(ToolStripItemClickedEventArgs e)
        {
            base.OnItemClicked(e);
            UltraStatusPanel panel = e.ClickedItem.Tag as UltraStatusPanel;
            if (panel != null && PanelClick != null) PanelClick(this, new PanelClickEventArgs(panel));
        }
    }
}
