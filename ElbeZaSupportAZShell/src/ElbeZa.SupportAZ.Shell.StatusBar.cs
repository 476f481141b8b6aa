/*
 * Builds a status bar plugin with two panels: a stretching text panel for status text and a hidden
 * scrolling panel that announces an update. InitPlugin creates the control, attaches the click
 * handler, configures both panels and hands the bar to the shell's bottom area, so it must run
 * before SetStatusBarText or ShowAvailableUpdate, which use the panels. ShowAvailableUpdate stores
 * the update path in the update panel's Tag, and a click on that panel forwards it to the
 * application plugin as a message.
 */
using ElbeZa;
using Infragistics.Win.UltraWinStatusBar;
using System.Windows.Forms;
using System.Drawing;

namespace ElbeZa.SupportAZ
{
    public class StatusBar : ElbeZa.SupportAZ.IStatusBar
    {
        private Infragistics.Win.UltraWinStatusBar.UltraStatusBar statusbar_;


        /// <summary>
        /// Both panels stay null until InitStatusBar runs from InitPlugin.
        /// </summary>
        private Infragistics.Win.UltraWinStatusBar.UltraStatusPanel pnlLicInfo;
        private Infragistics.Win.UltraWinStatusBar.UltraStatusPanel pnlUpdText;

        public override int InitPlugin(object data)
        {
            statusbar_ = new Infragistics.Win.UltraWinStatusBar.UltraStatusBar();
            statusbar_.PanelClick += new Infragistics.Win.UltraWinStatusBar.PanelClickEventHandler(statusbar__PanelClick);
            InitStatusBar();
            Registrar.Instance().Shell.SetBottomArea(statusbar_);
            return 0;
        }

        /// <summary>
        /// The start, stop and associate hooks do no work and report 0.
        /// </summary>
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
            // Calling this before InitPlugin throws a NullReferenceException, because the panel
            // does not exist yet.
            pnlLicInfo.Text = sText;
        }


        public override void ShowAvailableUpdate(bool YesNo, string UpdatePath)
        {
            if (YesNo)
            {

                pnlUpdText.Visible = true;
                pnlUpdText.MarqueeInfo.Start();
                
                // The path is kept on the panel so the click handler can send it on; the hide
                // branch leaves the old Tag in place.
                pnlUpdText.Tag = UpdatePath; 

                //Remember this path take it and use when the user clicks the link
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


        

        #region Private methods

        private void InitStatusBar()
        {
            statusbar_.UseOsThemes = Infragistics.Win.DefaultableBoolean.False;
            statusbar_.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised;
            statusbar_.BorderStylePanel = Infragistics.Win.UIElementBorderStyle.Raised;
            statusbar_.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2000Button;
            statusbar_.InterPanelSpacing = 3;
            statusbar_.Padding = new Infragistics.Win.UltraWinStatusBar.UIElementMargins(2, 1, 1, 2);
            statusbar_.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.SpecialForStatus;

            statusbar_.PanelsVisible = true;
            statusbar_.ResizeStyle = Infragistics.Win.UltraWinStatusBar.ResizeStyle.Default;
            statusbar_.ScaleImages = Infragistics.Win.ScaleImage.Always;
            statusbar_.ShowToolTips = true;
            statusbar_.SizeGripVisible = Infragistics.Win.DefaultableBoolean.False;
            statusbar_.UseMnemonic = true;
            statusbar_.WrapText = true;

            pnlLicInfo = new Infragistics.Win.UltraWinStatusBar.UltraStatusPanel();
            pnlLicInfo.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Text;
            // Spring sizing gives this panel whatever width the 200-pixel update panel leaves
            // free.
            pnlLicInfo.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring;
            statusbar_.Panels.Add(pnlLicInfo);


            pnlUpdText = new Infragistics.Win.UltraWinStatusBar.UltraStatusPanel();
            // The click handler finds this panel by the key "UPD", so both places must change
            // together.
            pnlUpdText.Key = "UPD"; 
            pnlUpdText.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Marquee;
            pnlUpdText.Width = 200;
            pnlUpdText.Appearance.Image = Registrar.Instance().GetImage("Warning"); 
            pnlUpdText.Text = "Click here to install update.";
            pnlUpdText.ToolTipText = "Click here to install update.";
            pnlUpdText.MarqueeInfo.Delay = 200;
            pnlUpdText.MarqueeInfo.MarqueeStyle = Infragistics.Win.UltraWinStatusBar.MarqueeStyle.BouncingText;
            // The panel stays hidden until ShowAvailableUpdate(true) is called.
            pnlUpdText.Visible = false; 
            statusbar_.Panels.Add(pnlUpdText);



        }

        private void statusbar__PanelClick(object sender, Infragistics.Win.UltraWinStatusBar.PanelClickEventArgs e)
        {
            // Clicks on the text panel, or on any other panel, are ignored.
            if(e.Panel.Key == "UPD")
            {
                Plugin pl = Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Application"); 

                // If the application plugin is not registered, the click does nothing.
                if(pl != null)
                {
                    Item itm = new Item("UpdWarningClickeRd", "UpdWarningClickeRd"); 
                    // The Tag carries the path last given to ShowAvailableUpdate, or null if none
                    // was given.
                    itm.Tag = e.Panel.Tag; 
                    pl.SendMessage("UpdWarningClickeRd", itm); 
                }
            }
        }

        #endregion
    }
}
