// Stand-in for DevComponents DotNetBar (commercial, not served): items of bars, ribbons and tab strips.
// An item is a component; the control that hosts it shows it as a WinForms button or label, so that a
// click on it raises the item's Click.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>Items of a bar, ribbon, tab strip or sub menu.</summary>
    public class SubItemsCollection : Collection<BaseItem>
    {
        internal event EventHandler Changed;
        public void AddRange(BaseItem[] items) { foreach (var i in items) Add(i); }
        public BaseItem this[string name]
        {
            get { foreach (var i in this) if (string.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase)) return i; return null; }
        }
        public bool Contains(string name) => this[name] != null;
        protected override void InsertItem(int index, BaseItem item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void SetItem(int index, BaseItem item) { base.SetItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class BaseItem : Component
    {
        private string _text = "";
        private bool _visible = true, _enabled = true;
        private Image _image;

        internal event EventHandler Changed;
        public event EventHandler Click;

        public BaseItem() { }
        public BaseItem(string name) { Name = name; }
        public BaseItem(string name, string text) { Name = name; _text = text; }

        public string Name { get; set; } = "";
        public string Text { get => _text; set { _text = value; OnChanged(); } }
        public bool Visible { get => _visible; set { _visible = value; OnChanged(); } }
        public bool Enabled { get => _enabled; set { _enabled = value; OnChanged(); } }
        /// <summary>
        /// Image is stored and raises Changed, but the strip shows only text, while DotNetBar draws
        /// the item's image.
        /// </summary>
        public Image Image { get => _image; set { _image = value; OnChanged(); } }
        public object Tag { get; set; }
        public string Tooltip { get; set; }
        public bool GlobalItem { get; set; }
        public bool BeginGroup { get; set; }
        public bool ThemeAware { get; set; }
        public bool Stretch { get; set; }
        public int Width { get; set; }
        public string KeyTips { get; set; }
        public SubItemsCollection SubItems { get; } = new SubItemsCollection();
        public ShortcutsCollection Shortcuts { get; } = new ShortcutsCollection();

        protected void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        protected virtual void OnClick(EventArgs e) => Click?.Invoke(this, e);
        /// <summary>Raises Click as a user's click would.</summary>
        public void RaiseClick() => OnClick(EventArgs.Empty);
        public override string ToString() => Text;
    }

    public class ButtonItem : BaseItem
    {
        private bool _checked;
        public ButtonItem() { }
        public ButtonItem(string name) : base(name) { }
        public ButtonItem(string name, string text) : base(name, text) { }

        public eButtonStyle ButtonStyle { get; set; }
        public bool AutoCheckOnClick { get; set; }
        public bool Checked { get => _checked; set { _checked = value; OnChanged(); } }
        public string OptionGroup { get; set; }
        public bool FontBold { get; set; }
        public bool FontItalic { get; set; }
        public Color ForeColor { get; set; } = Color.Empty;
        public bool HotFontBold { get; set; }
        public bool HotFontUnderline { get; set; }
        public Color HotForeColor { get; set; } = Color.Empty;
        public eHotTrackingStyle HotTrackingStyle { get; set; }
        public Image HoverImage { get; set; }
        public Size ImageFixedSize { get; set; }
        public int ImagePaddingHorizontal { get; set; }
        public int ImagePaddingVertical { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public ePopupAnimation PopupAnimation { get; set; }
        public ShapeDescriptor Shape { get; set; }
        public int SubItemsExpandWidth { get; set; }

        protected override void OnClick(EventArgs e)
        {
            if (AutoCheckOnClick)
            {
                // With an OptionGroup set, a click only checks this item and leaves the rest of
                // its group checked. In DotNetBar, buttons that share an option group act like
                // radio buttons.
                if (!string.IsNullOrEmpty(OptionGroup)) Checked = true; else Checked = !Checked;
            }
            base.OnClick(e);
        }
    }

    public class LabelItem : BaseItem
    {
        public LabelItem() { }
        public LabelItem(string name) : base(name) { }
        public LabelItem(string name, string text) : base(name, text) { }
        public bool ContainerNewLineAfter { get; set; }
        public bool DividerStyle { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; } = Color.Empty;
        public bool WordWrap { get; set; }
    }

    /// <summary>An item that shows a control.</summary>
    public class ControlContainerItem : BaseItem
    {
        public ControlContainerItem() { }
        public ControlContainerItem(string name) : base(name) { }
        public bool AllowItemResize { get; set; }
        public Control Control { get; set; }
        public eMenuVisibility MenuVisibility { get; set; }
    }

    /// <summary>An item of a dock bar that shows a control.</summary>
    public class DockContainerItem : BaseItem
    {
        public DockContainerItem() { }
        public DockContainerItem(string name) : base(name) { }
        public DockContainerItem(string name, string text) : base(name, text) { }
        public Control Control { get; set; }
        public string GlobalName { get; set; }
        public int ImageIndex { get; set; } = -1;
    }

    /// <summary>A tab of a ribbon; its Panel is shown while the tab is selected.</summary>
    public class RibbonTabItem : ButtonItem
    {
        public RibbonPanel Panel { get; set; }
        public Size FixedSize { get; set; }
        public Color NotificationMarkColor { get; set; }
    }

    /// <summary>A tab of a SuperTabControl; its AttachedControl is shown while it is selected.</summary>
    public class SuperTabItem : BaseItem
    {
        public Control AttachedControl { get; set; }
        public bool CloseButtonVisible { get; set; } = true;
        public Font TabFont { get; set; }
    }

    /// <summary>
    /// Shows a list of items as buttons and labels in a flow. A click on a button raises its item's Click;
    /// an item with sub items also drops down a menu of them.
    /// </summary>
    internal class ItemStrip : FlowLayoutPanel
    {
        private readonly SubItemsCollection _items;
        private readonly ToolTip _tip = new ToolTip();

        public ItemStrip(SubItemsCollection items)
        {
            _items = items;
            WrapContents = false;
            AutoScroll = false;
            _items.Changed += (s, e) => Rebuild();
        }

        internal Action<BaseItem> ItemClicked;

        private readonly System.Collections.Generic.List<Action> _unhook = new System.Collections.Generic.List<Action>();

        public void Rebuild()
        {
            SuspendLayout();
            foreach (var u in _unhook) u();
            _unhook.Clear();
            Controls.Clear();
            foreach (var item in _items) Controls.Add(MakeControl(item));
            ResumeLayout();
        }

        private Control MakeControl(BaseItem item)
        {
            Control c;
            if (item is ControlContainerItem cci && cci.Control != null) c = cci.Control;
            else if (item is LabelItem) c = new Label { AutoSize = true, TextAlign = ContentAlignment.MiddleLeft, Margin = new Padding(3, 6, 3, 3) };
            else
            {
                var b = new Button { AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, FlatStyle = FlatStyle.Flat };
                b.FlatAppearance.BorderSize = 0;
                b.Click += (s, e) => OnItemButtonClick(item, b);
                c = b;
            }
            Sync(item, c);
            EventHandler changed = (s, e) => Sync(item, c);
            item.Changed += changed;
            _unhook.Add(() => item.Changed -= changed);
            if (!string.IsNullOrEmpty(item.Tooltip)) _tip.SetToolTip(c, item.Tooltip);
            return c;
        }

        private static void Sync(BaseItem item, Control c)
        {
            if (!(item is ControlContainerItem)) c.Text = item.Text;
            c.Visible = item.Visible;
            c.Enabled = item.Enabled;
            if (c is Button b)
            {
                // A checked ButtonItem shows only as bold text here, where DotNetBar draws a
                // checked background instead.
                b.Font = new Font(b.Font, item is ButtonItem bi && bi.Checked ? FontStyle.Bold : FontStyle.Regular);
            }
        }

        private void OnItemButtonClick(BaseItem item, Control owner)
        {
            if (ItemClicked != null) ItemClicked(item); else item.RaiseClick();
            if (item.SubItems.Count > 0) ShowSubItems(item.SubItems, owner);
        }

        internal static void ShowSubItems(SubItemsCollection items, Control owner)
        {
            var menu = new ContextMenuStrip();
            AddMenuItems(menu.Items, items);
            menu.Show(owner, new Point(0, owner.Height));
        }

        private static void AddMenuItems(ToolStripItemCollection target, SubItemsCollection items)
        {
            foreach (var sub in items)
            {
                if (!sub.Visible) continue;
                if (sub.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                // Menu entries copy only the text and Enabled, so a checked sub item shows no
                // check mark and no image, unlike DotNetBar menus.
                var mi = new ToolStripMenuItem(sub.Text) { Enabled = sub.Enabled };
                var captured = sub;
                if (sub.SubItems.Count > 0) AddMenuItems(mi.DropDownItems, sub.SubItems);
                else mi.Click += (s, e) => captured.RaiseClick();
                target.Add(mi);
            }
        }
    }
}
