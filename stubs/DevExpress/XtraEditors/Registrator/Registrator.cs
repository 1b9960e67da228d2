// Stand-in for DevExpress XtraEditors.Registrator/ViewInfo/Drawing: a registry of custom editors (name → repository item type) and the view-info/painter names it takes.
using System;
using System.Collections.Generic;
using System.Drawing;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors.Registrator
{
    public class EditorClassInfo
    {
        /// <summary>
        /// This stub keeps only the name, editor type and properties type. DevExpress also stores
        /// the view info type, painter, design-time visibility and image, which this stub drops.
        /// </summary>
        public EditorClassInfo(string name, Type editorType, Type propertiesType, Type viewInfoType, object painter, bool designTimeVisible, Image image, Type accessibleType)
        { Name = name; EditorType = editorType; PropertiesType = propertiesType; }
        public EditorClassInfo(string name, Type editorType, Type propertiesType, Type viewInfoType, object painter, bool designTimeVisible, Image image)
            : this(name, editorType, propertiesType, viewInfoType, painter, designTimeVisible, image, null) { }
        public EditorClassInfo(string name, Type editorType, Type propertiesType, Type viewInfoType, object painter, bool designTimeVisible)
            : this(name, editorType, propertiesType, viewInfoType, painter, designTimeVisible, null, null) { }
        public string Name { get; private set; }
        public Type EditorType { get; private set; }
        public Type PropertiesType { get; private set; }
    }

    public class EditorClassInfoCollection : List<EditorClassInfo>
    {
        public EditorClassInfo this[string name] { get { return Find(e => e.Name == name); } }
        public bool Contains(string name) { return this[name] != null; }
    }

    public class EditorRegistrationInfo
    {
        static readonly EditorRegistrationInfo def = new EditorRegistrationInfo();
        public static EditorRegistrationInfo Default { get { return def; } }
        public EditorClassInfoCollection Editors { get; } = new EditorClassInfoCollection();
        internal RepositoryItem CreateRepositoryItem(string editorTypeName)
        {
            var info = editorTypeName == null ? null : Editors[editorTypeName];
            return info != null && info.PropertiesType != null ? (RepositoryItem)Activator.CreateInstance(info.PropertiesType) : null;
        }
    }
}

namespace DevExpress.XtraEditors.ViewInfo
{
    public class BaseEditViewInfo
    {
        public BaseEditViewInfo(RepositoryItem item) { Item = item; }
        public RepositoryItem Item { get; private set; }
    }
    public class TextEditViewInfo : BaseEditViewInfo { public TextEditViewInfo(RepositoryItem item) : base(item) { } }
    public class ButtonEditViewInfo : TextEditViewInfo
    {
        public ButtonEditViewInfo(RepositoryItem item) : base(item) { }
        internal ButtonEdit Owner;
        /// <summary>Tells whether a point (in the editor's coordinates) is on one of its buttons.</summary>
        public EditHitInfo CalcHitInfo(System.Drawing.Point pt)
        {
            // Hit testing here asks the owning ButtonEdit, so a view info with no Owner reports
            // None for every point.
            var hi = new EditHitInfo { HitPoint = pt, HitTest = EditHitTest.None };
            var b = Owner != null ? Owner.ButtonAt(pt) : null;
            if (b != null) { hi.HitTest = EditHitTest.Button; hi.HitObject = b; }
            else if (Owner != null && Owner.ClientRectangle.Contains(pt)) hi.HitTest = EditHitTest.MaskBox;
            return hi;
        }
    }
    public enum EditHitTest { None, Button, MaskBox, Glyph, Link }
    public class EditHitInfo
    {
        public EditHitTest HitTest { get; internal set; }
        public object HitObject { get; internal set; }
        public System.Drawing.Point HitPoint { get; internal set; }
    }
    public class PopupBaseEditViewInfo : ButtonEditViewInfo { public PopupBaseEditViewInfo(RepositoryItem item) : base(item) { } }
    public class PopupContainerEditViewInfo : PopupBaseEditViewInfo { public PopupContainerEditViewInfo(RepositoryItem item) : base(item) { } }
}

namespace DevExpress.XtraEditors.Drawing
{
    /// <summary>
    /// The painters are empty here, unlike DevExpress, whose painters draw the editors.
    /// </summary>
    public class BaseEditPainter { }
    public class TextEditPainter : BaseEditPainter { }
    public class ButtonEditPainter : TextEditPainter { }
}
