using System.Windows.Forms;

namespace ElbeZa.SupportAZ
{
    /// <summary>
    /// Abstract with no members, so it adds nothing beyond Plugin itself.
    /// </summary>
    public abstract class IStatusBar : Plugin
    {
    }
}
