// Stand-in for the Infragistics WinForms controls v6.2: Infragistics.Shared, the base of the keyed parts of the
// controls (explorer bar groups and items, status bar panels).
namespace Infragistics.Shared
{
    public abstract class SubObjectBase
    {
        public object Tag { get; set; }
    }

    public abstract class KeyedSubObjectBase : SubObjectBase
    {
        public string Key { get; set; }
    }
}
