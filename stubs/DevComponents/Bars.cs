// Stand-in for DevComponents DotNetBar (commercial, not served): ribbon, ribbon bars and dock bars.
// The ribbon shows a strip of its tabs (and its quick access items); a click on a tab shows that tab's
// RibbonPanel; a ribbon bar shows its items as buttons whose click runs the item's Click handlers.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class RibbonControl : Control
    {
        private readonly Panel _header = new Panel { Dock = DockStyle.Top, Height = 28 };
        private readonly ItemStrip _tabs, _qat;
        private RibbonTabItem _selected;

        public RibbonControl()
        {
            _tabs = new ItemStrip(Items) { Dock = DockStyle.Fill, ItemClicked = OnTabClicked };
            _qat = new ItemStrip(QuickToolbarItems) { Dock = DockStyle.Left, AutoSize = true };
            _header.Controls.Add(_tabs);
            _header.Controls.Add(_qat);
            Controls.Add(_header);
            Items.Changed += (s, e) => PerformLayout();
        }

        public SubItemsCollection Items { get; } = new SubItemsCollection();
        public SubItemsCollection QuickToolbarItems { get; } = new SubItemsCollection();
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public RibbonLocalization SystemText { get; } = new RibbonLocalization();
        /// <summary>
        /// These ribbon settings are only stored. The stub draws a plain strip of tab buttons,
        /// whereas the real ribbon uses them for its caption, key tips, strip font and look.
        /// </summary>
        public bool CanCustomize { get; set; }
        public bool CaptionVisible { get; set; }
        public Font KeyTipsFont { get; set; }
        public Font RibbonStripFont { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public int TabGroupHeight { get; set; }
        public bool TabGroupsVisible { get; set; }

        /// <summary>The tab whose panel is shown.</summary>
        public RibbonTabItem SelectedRibbonTabItem
        {
            get { EnsureSelection(); return _selected; }
            set { _selected = value; ShowSelected(); }
        }

        private void OnTabClicked(BaseItem item)
        {
            if (item is RibbonTabItem tab) SelectedRibbonTabItem = tab;
            item.RaiseClick();
        }

        private void EnsureSelection()
        {
            if (_selected != null && Items.Contains(_selected)) return;
            _selected = null;
            foreach (var i in Items) if (i is RibbonTabItem t && t.Visible && t.Checked) { _selected = t; break; }
            if (_selected == null) foreach (var i in Items) if (i is RibbonTabItem t && t.Visible) { _selected = t; break; }
        }

        private void ShowSelected()
        {
            EnsureSelection();
            foreach (var i in Items)
            {
                if (!(i is RibbonTabItem t)) continue;
                if (t.Checked != (t == _selected)) t.Checked = t == _selected;
                if (t.Panel != null) t.Panel.Visible = t == _selected;
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != _header) _header.SendToBack();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            ShowSelected();
            base.OnLayout(levent);
        }
    }

    public class RibbonPanel : Panel
    {
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public ElementStyle Style { get; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; } = new ElementStyle();
    }

    /// <summary>A group of a ribbon tab: its items as buttons, its Text as the title below them.</summary>
    public class RibbonBar : Control
    {
        private readonly ItemStrip _strip;
        private readonly Label _title = new Label { Dock = DockStyle.Bottom, Height = 18, TextAlign = ContentAlignment.MiddleCenter };

        public RibbonBar()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            _strip = new ItemStrip(Items) { Dock = DockStyle.Fill };
            Controls.Add(_strip);
            Controls.Add(_title);
        }

        public SubItemsCollection Items { get; } = new SubItemsCollection();
        public override string Text { get => base.Text; set { base.Text = value; _title.Text = value; } }
        public bool TitleVisible { get => _title.Visible; set => _title.Visible = value; }
        public bool AutoOverflowEnabled { get; set; }
        public ElementStyle BackgroundMouseOverStyle { get; } = new ElementStyle();
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public bool ContainerControlProcessDialogKey { get; set; }
        public bool DragDropSupport { get; set; }
        public int ItemSpacing { get; set; }
        public string LicenseKey { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public ElementStyle TitleStyle { get; } = new ElementStyle();
        public ElementStyle TitleStyleMouseOver { get; } = new ElementStyle();

        /// <summary>A control put in the bar (a nested bar) lies over the bar's own items.</summary>
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != _strip && e.Control != _title) e.Control.BringToFront();
        }
    }

    /// <summary>
    /// A menu, tool, status or dock bar. Its items show as buttons; in a dock container bar each
    /// DockContainerItem is a tab button that shows the item's Control.
    /// </summary>
    public class Bar : Control, ISupportInitialize
    {
        private readonly ItemStrip _strip;
        private int _selectedDockTab;
        private eLayoutType _layoutType;

        public Bar()
        {
            _strip = new ItemStrip(Items) { Dock = DockStyle.Fill, ItemClicked = OnItemClicked };
            Controls.Add(_strip);
        }

        public Bar(string text) : this() { Text = text; }

        public SubItemsCollection Items { get; } = new SubItemsCollection();
        /// <summary>
        /// Most of these settings are only stored. This bar cannot float, auto-hide, fade or be
        /// dragged to another dock side, as a DotNetBar bar can.
        /// </summary>
        public bool AntiAlias { get; set; }
        public int AutoHideAnimationTime { get; set; }
        public bool AutoSyncBarCaption { get; set; }
        public eBarType BarType { get; set; }
        public bool CanDockTop { get; set; } = true;
        public bool CanHide { get; set; }
        public bool CloseSingleTab { get; set; }
        public eDockSide DockSide { get; set; }
        public eBorderType DockedBorderStyle { get; set; }
        public bool FadeEffect { get; set; }
        public eGrabHandleStyle GrabHandleStyle { get; set; }
        public eBarImageSize ImageSize { get; set; }
        public int PaddingBottom { get; set; }
        public int PaddingTop { get; set; }
        public Color SingleLineColor { get; set; }
        public bool Stretch { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public bool TabNavigation { get; set; }
        public bool ThemeAware { get; set; }

        public eLayoutType LayoutType
        {
            get => _layoutType;
            set { _layoutType = value; _strip.Dock = value == eLayoutType.DockContainer ? DockStyle.Bottom : DockStyle.Fill; if (value == eLayoutType.DockContainer) _strip.Height = 26; }
        }

        public int SelectedDockTab
        {
            get => _selectedDockTab;
            set { _selectedDockTab = value; ShowDockTab(); }
        }

        private void OnItemClicked(BaseItem item)
        {
            if (item is DockContainerItem) SelectedDockTab = Items.IndexOf(item);
            item.RaiseClick();
        }

        private void ShowDockTab()
        {
            for (int i = 0; i < Items.Count; i++)
                if (Items[i] is DockContainerItem d && d.Control != null)
                {
                    if (d.Control.Parent != this) Controls.Add(d.Control);
                    d.Control.Dock = DockStyle.Fill;
                    d.Control.Visible = i == _selectedDockTab;
                    if (i == _selectedDockTab) d.Control.BringToFront();
                }
        }

        public void BeginInit() { }
        public void EndInit() { if (_layoutType == eLayoutType.DockContainer) ShowDockTab(); }
    }

    public class DockSite : Panel
    {
        public Color BackColor2 { get; set; }
        /// <summary>
        /// The document container tree only holds the bars and sizes it is given, and nothing in
        /// this stub lays the bars out from it. The real dock site arranges its docked bars from
        /// this tree.
        /// </summary>
        public DocumentDockContainer DocumentDockContainer { get; set; }
    }

    public abstract class DocumentBaseContainer { }

    public class DocumentBarContainer : DocumentBaseContainer
    {
        public DocumentBarContainer() { }
        public DocumentBarContainer(Bar bar, int layoutWidth, int layoutHeight) { Bar = bar; LayoutWidth = layoutWidth; LayoutHeight = layoutHeight; }
        public Bar Bar { get; set; }
        public int LayoutWidth { get; set; }
        public int LayoutHeight { get; set; }
    }

    public class DocumentDockContainer : DocumentBaseContainer
    {
        public DocumentDockContainer() { }
        public DocumentDockContainer(DocumentBaseContainer[] documents, eOrientation orientation)
        {
            Documents.AddRange(documents); Orientation = orientation;
        }
        public List<DocumentBaseContainer> Documents { get; } = new List<DocumentBaseContainer>();
        public eOrientation Orientation { get; set; }
    }

    public class PanelDockContainer : Panel
    {
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color DisabledBackColor { get; set; }
        public ItemStyle Style { get; } = new ItemStyle();
    }
}
