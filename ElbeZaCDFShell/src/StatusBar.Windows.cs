/*
 * Supplies a plugin status bar that creates an Infragistics status bar control, places it in the
 * shell's bottom area and shows text on request.
 */
namespace ElbeZa.CDF
{
    public class StatusBar: IStatusBar
    {
        public override int InitPlugin(object data)
        {
            // SetStatusBarText writes to this control, so InitPlugin must run before it.
            statusbar_ = new Infragistics.Win.UltraWinStatusBar.UltraStatusBar();
            Registrar.Instance().Shell.SetBottomArea(statusbar_);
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
            statusbar_.Text = sText;
        }

        public override int associate()
        {
            return 0;
        }
    }
}
