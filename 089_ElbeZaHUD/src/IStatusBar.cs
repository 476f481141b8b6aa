namespace ElbeZa.HUD
{
    /// <summary>
    /// Plugin: Status-bar.
    /// </summary>
    public abstract class IStatusBar : Plugin
    {
        
    }// end of class IStatusBar
}// end of namespace ElbeZa.HUD
