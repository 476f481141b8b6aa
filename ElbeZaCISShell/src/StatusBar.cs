/*
 * Builds a styled status bar with two panels and places it in the shell's bottom area when the
 * plugin is initialized. One panel holds free text, and the other is a hidden update notice.
 * InitPlugin must run before SetStatusBarText or ShowAvailableUpdate, because those methods use
 * panels created there. Reporting an update shows the notice, starts its scrolling and stores the
 * update path in the panel's Tag. Clicking the notice forwards that path to the application plugin
 * in an "UpdWarningClicked" message.
 */
using System.Drawing;

namespace ElbeZa.CIS
{
	public class StatusBar : ElbeZa.CIS.IStatusBar
	{
        private Infragistics.Win.UltraWinStatusBar.UltraStatusBar statusbar_;
        private Infragistics.Win.UltraWinStatusBar.UltraStatusPanel pnlLicInfo;
        private Infragistics.Win.UltraWinStatusBar.UltraStatusPanel pnlUpdText;

        #region public override methods
        public override int InitPlugin(object data)
        {
            statusbar_ = new Infragistics.Win.UltraWinStatusBar.UltraStatusBar();
            // The handler is attached before any panel exists and filters clicks by panel key, so
            // it does not depend on panel order.
            statusbar_.PanelClick += new Infragistics.Win.UltraWinStatusBar.PanelClickEventHandler(statusbar__PanelClick);
            InitStatusBar();

            // The bar is fully configured by InitStatusBar before the shell receives it as its
            // bottom area.
            ElbeZa.Registrar.Instance().Shell.SetBottomArea(statusbar_);

            return 0;
        }

        public override int StartPlugin(object data)
        {
            return 0;
        }

        public override int StopPlugin(object data)
        {
            return 0;
        }

        public override void SetStatusBarText(string sText)
        {
            pnlLicInfo.Text = sText;
        }

        /// <summary>
        /// On false, the marquee is stopped before the panel is hidden, and the previous Tag is
        /// kept.
        /// </summary>
        public override void ShowAvailableUpdate(bool YesNo, string UpdatePath)
        {
            if (YesNo)
            {
                pnlUpdText.Visible = true;
                pnlUpdText.MarqueeInfo.Start();
                // The path is stored on the panel so the click handler can read it later without a
                // separate field.
                pnlUpdText.Tag = UpdatePath;
            }
            else
            {
                pnlUpdText.MarqueeInfo.Stop();
                pnlUpdText.Visible = false;
            }
        }

        public override int associate()
        {
            return 0;
        }

        #endregion

        #region private methods

        private void InitStatusBar()
        {
            statusbar_.UseOsThemes = Infragistics.Win.DefaultableBoolean.False;
            statusbar_.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft;
            statusbar_.BorderStylePanel = Infragistics.Win.UIElementBorderStyle.InsetSoft;
            statusbar_.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D;
            statusbar_.InterPanelSpacing = 3;
            statusbar_.Padding = new Infragistics.Win.UltraWinStatusBar.UIElementMargins(2, 1, 1, 2);
            statusbar_.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal;

            statusbar_.PanelsVisible = true;
            statusbar_.ResizeStyle = Infragistics.Win.UltraWinStatusBar.ResizeStyle.Grip;
            statusbar_.ScaleImages = Infragistics.Win.ScaleImage.On;
            statusbar_.ShowToolTips = true;
            statusbar_.SizeGripVisible = Infragistics.Win.DefaultableBoolean.False;
            statusbar_.UseMnemonic = true;
            statusbar_.WrapText = true;

            pnlLicInfo = new Infragistics.Win.UltraWinStatusBar.UltraStatusPanel();
            pnlLicInfo.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Text;
            // Automatic sizing lets this text panel grow with the text given to SetStatusBarText.
            pnlLicInfo.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic;
            statusbar_.Panels.Add(pnlLicInfo);

            pnlUpdText = new Infragistics.Win.UltraWinStatusBar.UltraStatusPanel();
            // The click handler matches this exact key, so the two strings must stay equal.
            pnlUpdText.Key = "UPD";
            pnlUpdText.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.RichText;
            pnlUpdText.Width = 200;
            pnlUpdText.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("Warning");
            pnlUpdText.Text = "Click here to install update.";
            pnlUpdText.ToolTipText =  "Click here to install update.";
            pnlUpdText.MarqueeInfo.Delay = 200;
            pnlUpdText.MarqueeInfo.MarqueeStyle = Infragistics.Win.UltraWinStatusBar.MarqueeStyle.Alternate;
            // The panel stays hidden until ShowAvailableUpdate(true) is called.
            pnlUpdText.Visible = false;
            statusbar_.Panels.Add(pnlUpdText);
        }
        #endregion

        #region message handler
        private void statusbar__PanelClick(object sender, Infragistics.Win.UltraWinStatusBar.PanelClickEventArgs e)
        {
            // Clicks on any other panel, such as the text panel, are ignored.
            if (e.Panel.Key == "UPD")
            {
                ElbeZa.Plugin updtPlugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Application");
                // If no plugin is registered under that name, the click has no effect.
                if (updtPlugin != null)
                {
                    ElbeZa.Item itm = new ElbeZa.Item("UpdWarningClicked", "UpdWarningClicked");
                    // Tag holds the path from the most recent ShowAvailableUpdate(true) call, so
                    // the receiver gets that path.
                    itm.Tag = e.Panel.Tag;
                    updtPlugin.SendMessage("UpdWarningClicked", itm);
                }
            }
        }
        #endregion

    }
}
