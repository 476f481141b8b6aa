/*
 * Status bar plugin for the shell: InitPlugin creates an Infragistics status bar and places it in
 * the shell's bottom area, and SetStatusBarText later writes text to it.
 */
using System.Windows.Forms;

namespace ElbeZa.HUD
{
    public class StatusBar : IStatusBar
    {
        public override int InitPlugin(object data)
        {
            statusbar_ = new Infragistics.Win.UltraWinStatusBar.UltraStatusBar();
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
            // InitPlugin must have run first, because statusbar_ is only assigned there.
            statusbar_.Text = sText;

        }

        public override int associate()
        {
            return 0;
        }

    }
}
