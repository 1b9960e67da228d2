// Stand-in for DevExpress Utils: image collection, tooltips (shown through WinForms ToolTip), localizer base.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    [Serializable]
    public class ImageCollectionStreamer
    {
        public ImageCollectionStreamer() { Images = new List<Image>(); }
        public List<Image> Images { get; private set; }
    }

    public class ImageCollection : Component, ISupportInitialize
    {
        readonly ImageList list = new ImageList { ColorDepth = ColorDepth.Depth32Bit };
        public ImageCollection() { }
        public ImageCollection(IContainer container) { if (container != null) container.Add(this); }
        public ImageList.ImageCollection Images { get { return list.Images; } }
        public ImageList ImageList { get { return list; } }
        public Size ImageSize { get { return list.ImageSize; } set { list.ImageSize = value; } }
        public Color TransparentColor { get { return list.TransparentColor; } set { list.TransparentColor = value; } }
        public ImageCollectionStreamer ImageStream
        {
            get { var s = new ImageCollectionStreamer(); foreach (Image i in list.Images) s.Images.Add(i); return s; }
            set { list.Images.Clear(); if (value != null) foreach (var i in value.Images) list.Images.Add(i); }
        }
        public void AddImage(Image image) { list.Images.Add(image); }
        public void AddImage(Image image, string key) { list.Images.Add(key, image); }
        public void BeginInit() { }
        public void EndInit() { }
        public static Image GetImage(ImageCollection images, int index)
        {
            return images != null && index >= 0 && index < images.Images.Count ? images.Images[index] : null;
        }
        internal static Image GetImage(object images, int index)
        {
            var ic = images as ImageCollection; if (ic != null) return GetImage(ic, index);
            var il = images as ImageList; if (il != null && index >= 0 && index < il.Images.Count) return il.Images[index];
            return null;
        }
    }

    public class ToolTipItem
    {
        public string Text { get; set; }
        public Image Image { get; set; }
    }
    public class ToolTipTitleItem : ToolTipItem { }
    public class ToolTipSeparatorItem : ToolTipItem { }

    public class SuperToolTip
    {
        public SuperToolTip() { Items = new List<ToolTipItem>(); }
        public List<ToolTipItem> Items { get; private set; }
        public bool AllowHtmlText { get; set; }
        public override string ToString() { var parts = new List<string>(); foreach (var i in Items) if (!string.IsNullOrEmpty(i.Text)) parts.Add(i.Text); return string.Join(Environment.NewLine, parts.ToArray()); }
    }

    public class ToolTipControllerShowEventArgs : EventArgs
    {
        public ToolTipControllerShowEventArgs() { }
        public string ToolTip { get; set; }
        public string Title { get; set; }
        public ToolTipIconType IconType { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public bool AllowHtmlText { get; set; }
    }

    public class ToolTipController : Component
    {
        static ToolTipController defaultController;
        readonly ToolTip tip = new ToolTip();
        public ToolTipController() { }
        public ToolTipController(IContainer container) { if (container != null) container.Add(this); }
        public bool AllowHtmlText { get; set; }
        public int AutoPopDelay { get { return tip.AutoPopDelay; } set { tip.AutoPopDelay = value; } }
        public int InitialDelay { get { return tip.InitialDelay; } set { tip.InitialDelay = value; } }
        public int ReshowDelay { get { return tip.ReshowDelay; } set { tip.ReshowDelay = value; } }
        public bool Active { get { return tip.Active; } set { tip.Active = value; } }
        public ToolTipIconType IconType { get; set; }
        public AppearanceObject Appearance { get { return appearance; } }
        readonly AppearanceObject appearance = new AppearanceObject();
        public void SetToolTip(Control c, string text) { if (c != null) tip.SetToolTip(c, text); }
        public string GetToolTip(Control c) { return tip.GetToolTip(c); }
        /// <summary>
        /// SetTitle, SetToolTipIconType and SetAllowHtmlText store nothing, so the tip shows plain
        /// text only, while DevExpress shows the title, the icon and HTML markup.
        /// </summary>
        public void SetTitle(Control c, string title) { }
        public void SetToolTipIconType(Control c, ToolTipIconType type) { }
        public void SetAllowHtmlText(Control c, DefaultBoolean value) { }
        /// <summary>
        /// Shows nothing when the application has no active form, while DevExpress shows the hint
        /// at the screen point regardless.
        /// </summary>
        public void ShowHint(string text, Point location) { var f = Form.ActiveForm; if (f != null) tip.Show(text, f, f.PointToClient(location), tip.AutoPopDelay > 0 ? tip.AutoPopDelay : 5000); }
        public void ShowHint(string text) { ShowHint(text, Cursor.Position); }
        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }
    }

    public class LayoutUpgadeEventArgs : EventArgs
    {
        public LayoutUpgadeEventArgs(string previousVersion) { PreviousVersion = previousVersion; }
        public string PreviousVersion { get; private set; }
    }
    public delegate void LayoutUpgadeEventHandler(object sender, LayoutUpgadeEventArgs e);
}
