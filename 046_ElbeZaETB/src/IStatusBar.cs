using ElbeZa;


namespace ElbeZa.ETB {
    /// <summary>
    /// Empty abstract base; marks status-bar extensions as a distinct plug-in kind.
    /// </summary>
    public abstract class IStatusBar : Plugin {
    }
}
