using ElbeZa.HUD.DB;
using System.Windows.Forms;

namespace ElbeZa.Plugins
{
    /// <summary>
    /// The fields half of the case-database plugin: the panel it shows, the HudDB control in it,
    /// and whether the first start has run.
    /// </summary>
    public partial class CloserDatabase
    {
        private Panel panel_;
        private HudDB db_;
        private bool AllreadyStarted;
    }
}
