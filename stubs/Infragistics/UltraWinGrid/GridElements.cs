// Stand-in for the Infragistics UltraWinGrid control (v6.2): the summary footer elements a creation
// filter sees (footer > fixed area > line > value). Written from the ElbeZa callers only.
using System.Drawing;

namespace Infragistics.Win.UltraWinGrid
{
    public class SummaryFooterUIElement : UIElement
    {
        public SummaryFooterUIElement(UIElement parent) : base(parent) { Rect = new Rectangle(0, 0, 1, 1); }
    }

    public class FixedSummaryAreaUIElement : UIElement
    {
        public FixedSummaryAreaUIElement(UIElement parent) : base(parent) { Rect = new Rectangle(0, 0, 1, 1); }
    }

    public class FixedSummaryLineUIElement : UIElement
    {
        public FixedSummaryLineUIElement(UIElement parent) : base(parent) { Rect = new Rectangle(0, 0, 1, 1); }
    }

    public class SummaryValueUIElement : UIElement
    {
        public SummaryValueUIElement(UIElement parent, SummaryValue value) : base(parent) { Context = value; Rect = new Rectangle(0, 0, 1, 1); }
    }
}
