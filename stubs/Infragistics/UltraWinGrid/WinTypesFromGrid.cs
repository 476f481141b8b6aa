// Stand-in for the Infragistics WinForms controls v6.2: Infragistics.Win types that only the grid's
// callers name (kept here so the grid half of the stand-in builds on its own). Written from the callers.
namespace Infragistics.Win
{
    public enum HeaderStyle { Default, Standard, Windows, WindowsXPCommand, XPThemed }
}
