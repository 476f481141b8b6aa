// Stand-in for the Infragistics WinForms controls v6.2: UIElement, the tree of drawn parts a control builds
// and hands to a creation filter, and the editor types grid columns hand out.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

namespace Infragistics.Win
{
    public interface IUIElementCreationFilter
    {
        void AfterCreateChildElements(UIElement parent);
        bool BeforeCreateChildElements(UIElement parent);
    }

    public class UIElement
    {
        public UIElement(UIElement parent) { Parent = parent; }

        public UIElement Parent { get; private set; }
        public Rectangle Rect { get; set; }
        /// <summary>The object this element draws (a row, a cell, a summary value ...).</summary>
        public object Context { get; protected set; }

        /// <summary>The context of the given type on this element or, when asked, on one of its ancestors.</summary>
        public object GetContext(Type type, bool checkParentElementContexts)
        {
            for (UIElement e = this; e != null; e = checkParentElementContexts ? e.Parent : null)
                if (e.Context != null && type.IsInstanceOfType(e.Context)) return e.Context;
            return null;
        }
    }

    public delegate void BeforeExitEditModeEventHandler(object sender, BeforeExitEditModeEventArgs e);

    public class BeforeExitEditModeEventArgs : CancelEventArgs
    {
    }

    /// <summary>What a grid column edits its cells with.</summary>
    public abstract class EmbeddableEditorBase
    {
    }
}

namespace Infragistics.Win.FormattedLinkLabel
{
    public delegate void LinkClickedEventHandler(object sender, LinkClickedEventArgs e);

    public class LinkClickedEventArgs : EventArgs
    {
        public LinkClickedEventArgs(string linkText) { LinkText = linkText; }
        public string LinkText { get; private set; }
    }

    /// <summary>The editor of a FormattedLinkLabel column: its owner calls OnLinkClicked when a link is clicked.</summary>
    public class FormattedLinkEditor : EmbeddableEditorBase
    {
        public event LinkClickedEventHandler LinkClicked;

        public void OnLinkClicked(string linkText)
        {
            LinkClickedEventArgs e = new LinkClickedEventArgs(linkText);
            if (LinkClicked != null) LinkClicked(this, e);
        }
    }
}
