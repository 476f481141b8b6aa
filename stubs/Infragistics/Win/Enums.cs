// Stand-in for the Infragistics WinForms controls v6.2: the Infragistics.Win enumerations the suite sets.
namespace Infragistics.Win
{
    public enum DefaultableBoolean { Default, True, False }
    public enum HAlign { Default, Left, Center, Right }
    public enum VAlign { Default, Top, Middle, Bottom }
    public enum ButtonAlignment { Left, Right }
    public enum TextTrimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum GradientStyle { Default, None, Vertical, Horizontal, ForwardDiagonal, BackwardDiagonal, SpecialForStatus }
    public enum UIElementBorderStyle { Default, None, Solid, Inset, Raised, InsetSoft, RaisedSoft }
    public enum UIElementButtonStyle { Default, Button, Button3D, Office2000Button }
    public enum ScaleImage { Default, Never, OnlyWhenNeeded, On, Always }
    public enum ShowInkButton { Default, Never, Always }
    public enum ImageBackgroundStyle { Default, Centered, Stretched, Tiled }
    public enum Alpha { Default, UseAlphaLevel, Opaque, Transparent }
    public enum HeaderStyle { Default, Standard, Windows, XPThemed }
}
