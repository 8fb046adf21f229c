// Stand-in for DevExpress (commercial, not served): XtraBars (items, ribbon, navigation frame) and
// XtraLayout. Written from the callers in this repository. The ribbon shows its pages and items as a
// menu strip whose entries raise the items' ItemClick; the navigation frame shows its selected page;
// layout groups and items are plain holders (the designer places the controls themselves).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars
{
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public class BarShortcut
    {
        public BarShortcut() { }
        public BarShortcut(Keys key) { Key = key; }
        /// <summary>
        /// This stub OR-s the two keys into one value. DevExpress's two-key form is a two-keystroke
        /// sequence: one key, then the other. Here a pair such as Ctrl+K then Ctrl+C becomes a
        /// single Keys value with both key codes set, and no second keystroke is awaited.
        /// </summary>
        public BarShortcut(Keys key1, Keys key2) { Key = key1 | key2; }
        public Keys Key { get; set; }
    }
    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);
    public class BarItemLink
    {
        public BarItemLink(BarItem item) { Item = item; }
        public BarItem Item { get; }
        public bool BeginGroup { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class BarItemLinkCollection : List<BarItemLink>
    {
        internal Action Changed;
        public BarItemLink Add(BarItem item) { var l = new BarItemLink(item); base.Add(l); Changed?.Invoke(); return l; }
        public BarItemLink Add(BarItem item, bool beginGroup) { var l = Add(item); l.BeginGroup = beginGroup; return l; }
        public BarItemLink Add(BarItem item, bool beginGroup, string keyTip, string dropDownKeyTip, bool visible) { var l = Add(item, beginGroup); l.Visible = visible; return l; }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
    }
    /// <summary>A command of a bar or ribbon; PerformClick raises ItemClick.</summary>
    public class BarItem : Component
    {
        public string Caption { get; set; }
        public Guid CategoryGuid { get; set; }
        public bool Enabled { get; set; } = true;
        public Image Glyph { get; set; }
        public Image LargeGlyph { get; set; }
        public int Id { get; set; }
        public string Name { get; set; }
        public string Hint { get; set; }
        public object Tag { get; set; }
        public BarShortcut ItemShortcut { get; set; }
        public DevExpress.XtraBars.Ribbon.RibbonItemStyles RibbonStyle { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public ImageOptionsBase ImageOptions { get; } = new ImageOptionsBase();
        public BarItemVisibility Visibility { get; set; }
        public event ItemClickEventHandler ItemClick;
        public void PerformClick() { if (Enabled) ItemClick?.Invoke(this, new ItemClickEventArgs(this, new BarItemLink(this))); }
    }
    public class BarButtonItem : BarItem
    {
        public BarButtonItem() { }
        /// <summary>
        /// This stub ignores the manager argument, so the item does not appear in manager.Items.
        /// DevExpress's constructor adds the new item to that manager's item collection.
        /// </summary>
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; }
        public bool Down { get; set; }
    }
    public class BarStaticItem : BarItem { }
    public class BarSubItem : BarItem
    {
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
    }
    public class BarManager : Component
    {
        public BarManager() { }
        public BarManager(IContainer container) { container?.Add(this); }
        public Control Form { get; set; }
        public List<BarItem> Items { get; } = new List<BarItem>();
        public int MaxItemId { get; set; }
    }
}

namespace DevExpress.XtraBars.Ribbon
{
    [Flags] public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 4, All = 7 }
    public enum ReduceOperationBehavior { Single, UntilAvailable, Reversed }
    public enum ReduceOperationType { LargeButtons, SmallButtonsWithText, ButtonGroups, Gallery, CollapseGroup, CollapseItem }
    public class ReduceOperation
    {
        public ReduceOperationBehavior Behavior { get; set; }
        public RibbonPageGroup Group { get; set; }
        public int ItemLinkIndex { get; set; }
        public int ItemLinksCount { get; set; }
        public ReduceOperationType Operation { get; set; }
    }
    public class RibbonPageGroup : Component
    {
        public RibbonPageGroup() { }
        public RibbonPageGroup(string text) { Text = text; }
        public bool AllowTextClipping { get; set; } = true;
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public string Name { get; set; }
        public bool ShowCaptionButton { get; set; } = true;
        public string Text { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class RibbonPageGroupCollection : List<RibbonPageGroup>
    {
        public void AddRange(RibbonPageGroup[] groups) { base.AddRange(groups); }
    }
    public class RibbonPage : Component
    {
        public RibbonPage() { }
        public RibbonPage(string text) { Text = text; }
        public RibbonPageGroupCollection Groups { get; } = new RibbonPageGroupCollection();
        public string Name { get; set; }
        public List<ReduceOperation> ReduceOperations { get; } = new List<ReduceOperation>();
        public string Text { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class RibbonPageCollection : List<RibbonPage>
    {
        internal Action Changed;
        public new void Add(RibbonPage p) { base.Add(p); Changed?.Invoke(); }
        public void AddRange(RibbonPage[] pages) { base.AddRange(pages); Changed?.Invoke(); }
    }
    public class RibbonBarItems : List<BarItem>
    {
        public void AddRange(BarItem[] items) { base.AddRange(items); }
    }
    public class RibbonQuickAccessToolbar
    {
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
    }
    /// <summary>The ribbon as a menu strip: one menu per visible page, one entry per item link.</summary>
    public class RibbonControl : MenuStrip, ISupportInitialize
    {
        public RibbonControl() { Pages.Changed = Rebuild; Dock = DockStyle.Top; }
        public object ApplicationButtonDropDownControl { get; set; }
        public Image ApplicationIcon { get; set; }
        public BarButtonItem ExpandCollapseItem { get; } = new BarButtonItem();
        public RibbonBarItems Items { get; } = new RibbonBarItems();
        public int MaxItemId { get; set; }
        public BarItemLinkCollection PageHeaderItemLinks { get; } = new BarItemLinkCollection();
        public RibbonPageCollection Pages { get; } = new RibbonPageCollection();
        public RibbonQuickAccessToolbar Toolbar { get; } = new RibbonQuickAccessToolbar();
        public bool ShowApplicationButton { get; set; }
        public RibbonPage SelectedPage { get; set; }
        public void BeginInit() { }
        public void EndInit() => Rebuild();
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); Rebuild(); }
        /// <summary>Lays the pages and their items out as menus.</summary>
        public void Rebuild()
        {
            Items2.Clear();
            foreach (var page in Pages.Where(p => p.Visible))
            {
                var menu = new ToolStripMenuItem(page.Text);
                foreach (var g in page.Groups.Where(g => g.Visible))
                {
                    if (menu.DropDownItems.Count > 0) menu.DropDownItems.Add(new ToolStripSeparator());
                    foreach (var link in g.ItemLinks.Where(l => l.Visible && l.Item.Visibility != BarItemVisibility.Never))
                    {
                        var item = link.Item;
                        // Enabled is copied when the menu is built, so a later change to
                        // item.Enabled does not grey out the entry. PerformClick checks Enabled
                        // again, so clicking an entry whose item has since been disabled raises no
                        // ItemClick.
                        menu.DropDownItems.Add(new ToolStripMenuItem(item.Caption, item.Glyph, (s, e) => item.PerformClick()) { Enabled = item.Enabled });
                    }
                }
                Items2.Add(menu);
            }
        }
        ToolStripItemCollection Items2 => base.Items;
    }
    public class RibbonStatusBar : StatusStrip
    {
        public RibbonControl Ribbon { get; set; }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
    }
    public class ApplicationMenu : Component, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public ApplicationMenu() { }
        public ApplicationMenu(IContainer container) { container?.Add(this); }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public string Name { get; set; }
        public RibbonControl Ribbon { get; set; }
    }
    public class RibbonForm : DevExpress.XtraEditors.XtraForm
    {
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
    }
}

namespace DevExpress.XtraBars.Navigation
{
    public class NavigationPageBase : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public string Caption { get; set; }
        public string PageText { get; set; }
        public ImageOptionsBase ImageOptions { get; } = new ImageOptionsBase();
    }
    public class NavigationPage : NavigationPageBase { }
    public class NavigationPageCollection : List<NavigationPageBase>
    {
        public void AddRange(NavigationPageBase[] pages) { base.AddRange(pages); }
    }
    /// <summary>Shows one page at a time: the selected one.</summary>
    public class NavigationFrame : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        NavigationPageBase _selected;
        public NavigationPageCollection Pages { get; } = new NavigationPageCollection();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Only stored in this stub: the SelectedPage setter switches pages at once, whereas
        /// DevExpress's NavigationFrame can animate the change when this is true.
        /// </summary>
        public bool AllowTransitionAnimation { get; set; }
        public event EventHandler SelectedPageChanged;
        public NavigationPageBase SelectedPage
        {
            get => _selected;
            set
            {
                _selected = value;
                foreach (var p in Pages) { p.Visible = p == value; if (p == value) { p.Dock = DockStyle.Fill; p.BringToFront(); } }
                SelectedPageChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public int SelectedPageIndex { get => Pages.IndexOf(_selected); set => SelectedPage = value >= 0 && value < Pages.Count ? Pages[value] : null; }
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is NavigationPageBase p) { if (!Pages.Contains(p)) Pages.Add(p); p.Dock = DockStyle.Fill; p.Visible = _selected == null ? (SelectedPage = p) == p : p == _selected; }
        }
    }
}

namespace DevExpress.XtraLayout.Utils
{
    public enum LayoutType { Vertical, Horizontal }
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }
    public struct Padding
    {
        public Padding(int all) { Left = Right = Top = Bottom = all; }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get => Left; set { Left = Right = Top = Bottom = value; } }
    }
}

namespace DevExpress.XtraLayout
{
    using DevExpress.XtraLayout.Utils;
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }
    public enum TextAlignModeItem { UseParentOptions, AlignInGroups, AlignInLayoutControl, AutoSize, CustomSize, AlignWithControl }
    public class BaseLayoutItem : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public string Name { get; set; }
        public string Text { get; set; }
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public DevExpress.XtraLayout.Utils.Padding Padding { get; set; }
        public DevExpress.XtraLayout.Utils.Padding Spacing { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public TextAlignModeItem TextAlignMode { get; set; }
        public Size TextSize { get; set; }
        public int TextToControlDistance { get; set; }
        public bool TextVisible { get; set; } = true;
        public Locations TextLocation { get; set; }
        public LayoutVisibility Visibility { get; set; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public ImageOptionsBase ImageOptions { get; } = new ImageOptionsBase();
        public bool AllowHotTrack { get; set; }
        public bool AllowHtmlStringInCaption { get; set; }
    }
    public class LayoutControlItem : BaseLayoutItem
    {
        public Control Control { get; set; }
    }
    public class SimpleLabelItem : BaseLayoutItem { }
    public class EmptySpaceItem : BaseLayoutItem { }
    public class SplitterItem : BaseLayoutItem { }
    public class LayoutGroupItemCollection : List<BaseLayoutItem>
    {
        public void AddRange(BaseLayoutItem[] items) { base.AddRange(items); }
    }
    public class LayoutGroup : BaseLayoutItem
    {
        public LayoutGroupItemCollection Items { get; } = new LayoutGroupItemCollection();
        public AppearanceObject AppearanceGroup { get; } = new AppearanceObject();
        public ImageOptionsBase CaptionImageOptions { get; } = new ImageOptionsBase();
        public LayoutType DefaultLayoutType { get; set; }
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public DevExpress.Utils.Controls.ExpandButtonMode ExpandButtonMode { get; set; }
        public bool ExpandButtonVisible { get; set; }
        public bool Expanded { get; set; } = true;
        public bool GroupBordersVisible { get; set; } = true;
        public GroupStyle GroupStyle { get; set; }
        public FlowDirection FlowDirection { get; set; }
        /// <summary>
        /// In this stub AddItem only records the item in Items. The control is not added to any
        /// parent or positioned, unlike DevExpress, where the layout control places the control for
        /// each item it holds.
        /// </summary>
        public LayoutControlItem AddItem(string text, Control control) { var i = new LayoutControlItem { Text = text, Control = control }; Items.Add(i); return i; }
    }
    public class LayoutControlGroup : LayoutGroup { }
    public class TabbedControlGroup : BaseLayoutItem
    {
        public List<LayoutControlGroup> TabPages { get; } = new List<LayoutControlGroup>();
        public LayoutControlGroup SelectedTabPage { get; set; }
    }
    public class OptionsCustomizationForm
    {
        public Rectangle DesignTimeCustomizationFormPositionAndSize { get; set; }
    }
    /// <summary>A panel; the designer places its controls, the groups and items are kept as given.</summary>
    public class LayoutControl : Panel, ISupportInitialize
    {
        public LayoutControlGroup Root { get; set; } = new LayoutControlGroup();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() { }
        public void EndUpdate() { }
    }
}
