// Stand-in for Infragistics.Win UI elements: a tree of rectangles that a control lays out; the stand-in draws nothing itself.
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    public struct MouseMessageInfo
    {
        public MouseButtons Button; public int X, Y, Clicks;
    }

    public struct UIElementDrawParams
    {
        public Graphics Graphics;
        public Rectangle InvalidRect;
    }

    /// <summary>Themed drawing of edit areas; the stand-in draws no themes (false: draw plainly).</summary>
    public static class XPThemes
    {
        public static readonly ThemedEdit Edit = new ThemedEdit();
    }
    public class ThemedEdit
    {
        public enum EditState { Normal, Hot, Selected, Disabled, Focused, ReadOnly }
        public bool DrawEditArea(EditState state, ref UIElementDrawParams drawParams, Rectangle rect, Rectangle invalidRect) { return false; }
    }

    public class UIElementsCollection : CollectionBase
    {
        public UIElementsCollection() { }
        public UIElementsCollection(int capacity) { }
        public UIElement this[int index] { get { return (UIElement)List[index]; } }
        public int Add(UIElement element) { return List.Add(element); }
        public bool Contains(UIElement element) { return List.Contains(element); }
        public int IndexOf(UIElement element) { return List.IndexOf(element); }
        public void Remove(UIElement element) { List.Remove(element); }
    }

    public abstract class UIElement : IDisposable
    {
        protected UIElementsCollection childElementsCollection;
        private UIElement parent;
        private Rectangle rect;
        private bool dirty = true;
        private object primaryContext;

        protected UIElement(UIElement parent) { this.parent = parent; }
        protected UIElement(UIElement parent, object primaryContext) { this.parent = parent; this.primaryContext = primaryContext; }

        public UIElement Parent { get { return parent; } set { parent = value; } }
        public object PrimaryContext { get { return primaryContext; } set { primaryContext = value; } }
        public virtual Control Control { get { return parent == null ? null : parent.Control; } }
        public UIElementsCollection ChildElements
        {
            get { if (childElementsCollection == null) childElementsCollection = new UIElementsCollection(); return childElementsCollection; }
        }
        public Rectangle Rect { get { return rect; } set { if (rect != value) { rect = value; dirty = true; } } }
        public virtual UIElementBorderStyle BorderStyle { get { return UIElementBorderStyle.None; } }
        public virtual Border3DSide BorderSides { get { return Border3DSide.All; } }
        public Rectangle RectInsideBorders
        {
            get { Rectangle r = rect; if (BorderStyle != UIElementBorderStyle.None) r.Inflate(-1, -1); return r; }
        }
        public bool Disposed { get; private set; }

        public void DirtyChildElements() { DirtyChildElements(true); }
        public virtual void DirtyChildElements(bool invalidate)
        {
            dirty = true;
            if (invalidate) Invalidate();
        }
        public void VerifyChildElements() { VerifyChildElements(false); }
        public void VerifyChildElements(bool recursive)
        {
            if (dirty) { dirty = false; PositionChildElements(); }
            if (recursive && childElementsCollection != null)
                foreach (UIElement child in childElementsCollection) { child.parent = this; child.VerifyChildElements(true); }
        }
        protected virtual void PositionChildElements() { }
        /// <summary>
        /// Here the whole control is invalidated, while an Infragistics UIElement invalidates only
        /// its own rectangle on the control.
        /// </summary>
        public virtual void Invalidate() { Control c = Control; if (c != null) c.Invalidate(); }

        /// <summary>The first element of the given type in this element's subtree (itself included).</summary>
        public UIElement GetDescendant(Type type)
        {
            if (type.IsInstanceOfType(this)) return this;
            VerifyChildElements();
            if (childElementsCollection == null) return null;
            foreach (UIElement child in childElementsCollection)
            {
                UIElement found = child.GetDescendant(type);
                if (found != null) return found;
            }
            return null;
        }
        public UIElement GetDescendant(Type type, object context)
        {
            UIElement e = GetDescendant(type);
            return e != null && (context == null || e.primaryContext == context) ? e : null;
        }

        /// <summary>Takes an element of the given type out of a list of old children, so it can be reused.</summary>
        public static UIElement ExtractExistingElement(UIElementsCollection elements, Type type, bool remove)
        {
            if (elements == null) return null;
            foreach (UIElement e in elements)
                if (type.IsInstanceOfType(e)) { if (remove) elements.Remove(e); return e; }
            return null;
        }

        protected virtual void InitAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps) { }
        public void ResolveAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps) { InitAppearance(ref appearance, ref requestedProps); }
        protected virtual bool OnPreMouseDown(ref MouseMessageInfo msgInfo) { return false; }
        protected virtual bool OnMouseDown(MouseEventArgs e, bool adjustableArea, ref UIElement captureMouseForElement) { return false; }
        protected virtual bool OnMouseUp(MouseEventArgs e) { return false; }
        protected virtual void OnMouseEnter() { }
        protected virtual void OnMouseLeave() { }
        protected virtual void OnClick() { }
        protected virtual void DrawBackColor(ref UIElementDrawParams drawParams) { }
        protected virtual void DrawForeground(ref UIElementDrawParams drawParams) { }
        protected virtual void DrawImage(ref UIElementDrawParams drawParams) { }
        protected virtual void DrawBorders(ref UIElementDrawParams drawParams) { }
        protected virtual void DrawFocus(ref UIElementDrawParams drawParams) { }
        protected virtual bool DrawTheme(ref UIElementDrawParams drawParams) { return false; }
        protected virtual bool DrawsBackColor { get { return false; } }
        protected virtual bool DrawsFocusRect { get { return false; } }
        public virtual bool IsElementDrawn { get { return true; } }
        public bool IsMouseOver { get; internal set; }
        public virtual void Dispose() { Disposed = true; }
    }

    /// <summary>The root element of a control.</summary>
    public abstract class ControlUIElementBase : UIElement
    {
        private readonly Control control;
        protected ControlUIElementBase(Control control, object componentOwner) : base(null) { this.control = control; }
        public override Control Control { get { return control; } }
        public override void DirtyChildElements(bool invalidate)
        {
            base.DirtyChildElements(invalidate);
            if (control != null) Rect = control.ClientRectangle;
        }
    }

    public class TextUIElement : UIElement
    {
        public TextUIElement(UIElement parent, string text) : base(parent) { Text = text; }
        public virtual string Text { get; set; }
    }

    public class ButtonUIElement : UIElement
    {
        public ButtonUIElement(UIElement parent) : base(parent) { }
        protected bool leftButtonDown;
        protected virtual bool IsButtonStyleMouseActive { get { return false; } }
        public string Text { get; set; }
        public AppearanceBase Appearance { get; set; }
        public event UIElementEventHandler ElementClick;
        protected override void OnClick() { var h = ElementClick; if (h != null) h(this, new UIElementEventArgs(this)); }
        public void PerformClick() { OnClick(); }
    }

    public class CheckIndicatorUIElement : UIElement
    {
        public CheckIndicatorUIElement(UIElement parent) : base(parent) { }
        public CheckState CheckState { get; set; }
    }

    public class UIElementEventArgs : EventArgs
    {
        public UIElementEventArgs(UIElement element) { Element = element; }
        public UIElement Element { get; private set; }
    }
    public delegate void UIElementEventHandler(object sender, UIElementEventArgs e);

    /// <summary>Lets a program add or change elements after a control has laid them out.</summary>
    public interface IUIElementCreationFilter
    {
        void AfterCreateChildElements(UIElement parent);
        bool BeforeCreateChildElements(UIElement parent);
    }
}
