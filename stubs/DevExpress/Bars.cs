// Stand-in for DevExpress.XtraBars: the BarManager, its bars, items and dock controls. The manager
// shows its form's bars with Windows Forms tool strips: the main menu as a MenuStrip, the status bar
// as a StatusStrip, other bars as ToolStrips, each in the BarDockControl of its side. A click on an
// item raises its ItemClick; Caption, Enabled and Down (shown checked) follow changes, and a
// sub-menu is filled again from its links each time it opens.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }

    [Flags]
    public enum BarCanDockStyle { None = 0, Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }

    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }

    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }

    public enum BarStaticItemSize { None, Content, Spring }

    public enum AnimationType { Default, System, SystemDefault, Fade, Slide, Unfold, Random, None }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item) { Item = item; }
        public BarItem Item { get; }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) { Item = item; }
        public BarItem Item { get; }
    }

    internal enum ViewKind { Menu, Tool, Status }

    public class BarItem : Component
    {
        readonly List<ToolStripItem> views = new List<ToolStripItem>();
        string caption = "";
        bool enabled = true;

        public event ItemClickEventHandler ItemClick;

        public int Id { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public int ImageIndex { get; set; } = -1;
        public BarItemPaintStyle PaintStyle { get; set; }

        public string Caption
        {
            get { return caption; }
            set { caption = value ?? ""; Update(v => v.Text = caption); }
        }

        public bool Enabled
        {
            get { return enabled; }
            set { enabled = value; Update(v => v.Enabled = enabled); }
        }

        /// <summary>Raises ItemClick as a click on one of the item's links does.</summary>
        public void PerformClick() { OnClick(); }

        internal virtual void OnClick() { ItemClick?.Invoke(this, new ItemClickEventArgs(this)); }

        internal void Update(Action<ToolStripItem> change)
        {
            views.RemoveAll(v => v.IsDisposed);
            foreach (var v in views) change(v);
        }

        internal virtual ToolStripItem CreateItem(ViewKind kind, BarManager manager)
        {
            if (kind == ViewKind.Menu) return new ToolStripMenuItem();
            if (kind == ViewKind.Status) return new ToolStripStatusLabel();
            return new ToolStripButton();
        }

        internal ToolStripItem CreateView(ViewKind kind, BarManager manager)
        {
            var v = CreateItem(kind, manager);
            v.Text = caption;
            v.Enabled = enabled;
            v.Tag = this;
            var images = manager.Images as ImageList;
            if (images != null && ImageIndex >= 0 && ImageIndex < images.Images.Count) v.Image = images.Images[ImageIndex];
            if (!(this is BarSubItem)) v.Click += (s, e) => OnClick();
            views.Add(v);
            return v;
        }
    }

    public class BarButtonItem : BarItem
    {
        bool down;

        public BarButtonStyle ButtonStyle { get; set; }

        public bool Down
        {
            get { return down; }
            set
            {
                down = value;
                Update(v =>
                {
                    if (v is ToolStripMenuItem) ((ToolStripMenuItem)v).Checked = down;
                    else if (v is ToolStripButton) ((ToolStripButton)v).Checked = down;
                });
            }
        }

        internal override void OnClick()
        {
            if (ButtonStyle == BarButtonStyle.Check || ButtonStyle == BarButtonStyle.CheckDropDown) Down = !Down;
            base.OnClick();
        }

        internal override ToolStripItem CreateItem(ViewKind kind, BarManager manager)
        {
            var v = base.CreateItem(kind, manager);
            if (v is ToolStripMenuItem) ((ToolStripMenuItem)v).Checked = down;
            else if (v is ToolStripButton) ((ToolStripButton)v).Checked = down;
            return v;
        }
    }

    public class BarLargeButtonItem : BarButtonItem
    {
        internal override ToolStripItem CreateItem(ViewKind kind, BarManager manager)
        {
            var v = base.CreateItem(kind, manager);
            if (kind == ViewKind.Tool) v.TextImageRelation = TextImageRelation.ImageAboveText;
            return v;
        }
    }

    public class BarSubItem : BarItem
    {
        public List<LinkPersistInfo> LinksPersistInfo { get; } = new List<LinkPersistInfo>();

        internal override ToolStripItem CreateItem(ViewKind kind, BarManager manager)
        {
            ToolStripDropDownItem v = kind == ViewKind.Menu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            Fill(v, manager);
            v.DropDownOpening += (s, e) => Fill(v, manager);
            return v;
        }

        void Fill(ToolStripDropDownItem v, BarManager manager)
        {
            foreach (var old in v.DropDownItems.Cast<ToolStripItem>().ToList()) old.Dispose();
            foreach (var link in LinksPersistInfo) v.DropDownItems.Add(link.Item.CreateView(ViewKind.Menu, manager));
        }
    }

    public class BarStaticItem : BarItem
    {
        public BarStaticItemSize AutoSize { get; set; } = BarStaticItemSize.Content;
        public BorderStyles Border { get; set; }
        public StringAlignment TextAlignment { get; set; } = StringAlignment.Center;
        public int Width { get; set; }

        internal override ToolStripItem CreateItem(ViewKind kind, BarManager manager)
        {
            if (kind == ViewKind.Menu) return base.CreateItem(kind, manager);
            var v = kind == ViewKind.Status ? new ToolStripStatusLabel { Spring = AutoSize == BarStaticItemSize.Spring } : new ToolStripLabel();
            v.TextAlign = TextAlignment == StringAlignment.Near ? ContentAlignment.MiddleLeft
                : TextAlignment == StringAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
            return v;
        }
    }

    public class BarListItem : BarItem
    {
    }

    public class BarToolbarsListItem : BarItem
    {
    }

    public class BarEditItem : BarItem
    {
        public RepositoryItem Edit { get; set; }
    }

    public class BarOptions
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool MultiLine { get; set; }
        public bool UseWholeRow { get; set; }
        public bool DrawDragBorder { get; set; } = true;
    }

    public class Bar
    {
        BarManager manager;
        ToolStrip strip;

        public Bar() { Appearance.Changed += (s, e) => ApplyBackColor(); }

        public string BarName { get; set; }
        public string Text { get; set; }
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public List<LinkPersistInfo> LinksPersistInfo { get; } = new List<LinkPersistInfo>();
        public BarOptions OptionsBar { get; } = new BarOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        internal ToolStrip CreateStrip(BarManager owner)
        {
            manager = owner;
            var kind = ViewKind.Tool;
            if (this == owner.MainMenu) { strip = new MenuStrip(); kind = ViewKind.Menu; }
            else if (this == owner.StatusBar) { strip = new StatusStrip { SizingGrip = false }; kind = ViewKind.Status; }
            else strip = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
            strip.Text = Text;
            strip.Renderer = new BarRenderer();
            foreach (var link in LinksPersistInfo) strip.Items.Add(link.Item.CreateView(kind, owner));
            ApplyBackColor();
            return strip;
        }

        /// <summary>The bar's own colour, else the controller's, else the system's; a transparent
        /// colour shows the form's.</summary>
        void ApplyBackColor()
        {
            if (strip == null) return;
            var a = Appearance.Options.UseBackColor ? Appearance : manager.Controller?.AppearancesBar.Bar;
            var c = a != null && a.Options.UseBackColor ? a.BackColor : SystemColors.Control;
            strip.BackColor = c.A < 255 ? manager.Form.BackColor : c;
        }

        class BarRenderer : ToolStripProfessionalRenderer
        {
            protected override void OnRenderToolStripBackground(ToolStripRenderEventArgs e)
            {
                using (var b = new SolidBrush(e.ToolStrip.BackColor)) e.Graphics.FillRectangle(b, e.AffectedBounds);
            }
        }
    }

    public class BarDockControl : Control
    {
        public BarDockControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            Appearance.Changed += (s, e) => BackColor = Appearance.BackColor;
        }

        public AppearanceObject Appearance { get; } = new AppearanceObject();

        /// <summary>Grows or shrinks to hold its bars.</summary>
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            bool side = Dock == DockStyle.Left || Dock == DockStyle.Right;
            int size = Controls.Cast<Control>().Sum(c => side ? c.Width : c.Height);
            if (side) Width = size; else Height = size;
        }
    }

    public class BarManagerAppearances
    {
        public AppearanceObject Bar { get; } = new AppearanceObject();
    }

    public class BarManagerProperties
    {
        public bool AllowLinkLighting { get; set; } = true;
        public AnimationType MenuAnimationType { get; set; }
    }

    public class BarAndDockingController : Component, ISupportInitialize
    {
        public BarAndDockingController() { }
        public BarAndDockingController(IContainer container) { container.Add(this); }

        public BarManagerAppearances AppearancesBar { get; } = new BarManagerAppearances();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public string PaintStyleName { get; set; }
        public BarManagerProperties PropertiesBar { get; } = new BarManagerProperties();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class BarManager : Component, ISupportInitialize
    {
        static readonly DockStyle[] sides = { System.Windows.Forms.DockStyle.Top, System.Windows.Forms.DockStyle.Bottom, System.Windows.Forms.DockStyle.Left, System.Windows.Forms.DockStyle.Right };
        Control form;
        bool initializing;

        public BarManager() { }
        public BarManager(IContainer container) { container.Add(this); }

        public List<Bar> Bars { get; } = new List<Bar>();
        public List<BarItem> Items { get; } = new List<BarItem>();
        public List<BarDockControl> DockControls { get; } = new List<BarDockControl>();
        public List<RepositoryItem> RepositoryItems { get; } = new List<RepositoryItem>();
        public BarAndDockingController Controller { get; set; }
        public object Images { get; set; }
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public int MaxItemId { get; set; }

        public Control Form
        {
            get { return form; }
            set { form = value; if (!initializing) Build(); }
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Build(); }

        /// <summary>Puts the bars of each side, by row, into that side's dock control (the
        /// designer adds them top, bottom, left, right).</summary>
        void Build()
        {
            if (form == null) return;
            for (int i = 0; i < DockControls.Count && i < sides.Length; i++)
            {
                var dock = DockControls[i];
                dock.Dock = sides[i];
                foreach (var old in dock.Controls.Cast<Control>().ToList()) old.Dispose();
                var side = (BarDockStyle)Enum.Parse(typeof(BarDockStyle), sides[i].ToString());
                // a docked control added later lies outside the earlier ones, so the last row is added first
                foreach (var bar in Bars.Where(b => b.DockStyle == side).OrderByDescending(b => b.DockRow).ThenByDescending(b => b.DockCol))
                {
                    var strip = bar.CreateStrip(this);
                    strip.Dock = sides[i];
                    if (i > 1) strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
                    dock.Controls.Add(strip);
                    if (strip is MenuStrip && form is Form) ((Form)form).MainMenuStrip = (MenuStrip)strip;
                }
                dock.PerformLayout();
            }
        }
    }
}
