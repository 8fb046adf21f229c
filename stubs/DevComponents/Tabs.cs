// Stand-in for DevComponents DotNetBar (commercial, not served): tab controls. A strip of tab buttons
// on top; a click selects the tab and shows its attached panel, hiding the others.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>Common part of TabControl and SuperTabControl: the tab strip and the selection.</summary>
    public abstract class ItemTabControlBase : Control, ISupportInitialize
    {
        private readonly ItemStrip _strip;
        private int _selectedIndex = -1;
        private bool _initializing;

        protected ItemTabControlBase()
        {
            _strip = new ItemStrip(Tabs) { Dock = DockStyle.Top, Height = 26, ItemClicked = OnTabClicked };
            Controls.Add(_strip);
            Tabs.Changed += (s, e) => ShowSelected();
        }

        public SubItemsCollection Tabs { get; } = new SubItemsCollection();
        /// <summary>
        /// SelectedTabFont is only stored in this stub. ShowSelected just bolds the selected
        /// header's current font, whereas DotNetBar draws the selected tab's text in this font.
        /// </summary>
        public Font SelectedTabFont { get; set; }
        public bool TabsVisible { get => _strip.Visible; set => _strip.Visible = value; }

        public int SelectedTabIndex
        {
            get => _selectedIndex < Tabs.Count ? _selectedIndex : -1;
            set => SelectTab(value, eEventSource.Code);
        }

        protected abstract Control AttachedControlOf(BaseItem tab);
        protected abstract void RaiseSelectedTabChanged(BaseItem oldTab, BaseItem newTab, eEventSource source);

        protected void SelectTab(int index, eEventSource source)
        {
            if (index == _selectedIndex) { ShowSelected(); return; }
            BaseItem old = _selectedIndex >= 0 && _selectedIndex < Tabs.Count ? Tabs[_selectedIndex] : null;
            _selectedIndex = index;
            ShowSelected();
            BaseItem now = index >= 0 && index < Tabs.Count ? Tabs[index] : null;
            if (!_initializing && now != null && old != now) RaiseSelectedTabChanged(old, now, source);
        }

        private void OnTabClicked(BaseItem item)
        {
            SelectTab(Tabs.IndexOf(item), eEventSource.Mouse);
            item.RaiseClick();
        }

        private void ShowSelected()
        {
            if (_selectedIndex < 0 && Tabs.Count > 0) _selectedIndex = 0;
            for (int i = 0; i < Tabs.Count; i++)
            {
                var c = AttachedControlOf(Tabs[i]);
                if (c != null) { c.Visible = i == _selectedIndex; if (i == _selectedIndex) c.BringToFront(); }
                // The selected tab's header stands out, as on the real strip.
                if (i < _strip.Controls.Count && _strip.Controls[i] is Button b)
                {
                    b.BackColor = i == _selectedIndex ? SystemColors.Window : SystemColors.Control;
                    b.Font = new Font(b.Font, i == _selectedIndex ? FontStyle.Bold : FontStyle.Regular);
                }
            }
        }

        // The designer sizes the control while its layout is suspended and resumes it without a layout,
        // which leaves Mono's docked strip as narrow as the control was when made: lay out once it is made.
        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            PerformLayout();
        }

        public bool SelectNextTab()
        {
            if (SelectedTabIndex + 1 >= Tabs.Count) return false;
            SelectTab(SelectedTabIndex + 1, eEventSource.Code); return true;
        }

        public bool SelectPreviousTab()
        {
            if (SelectedTabIndex <= 0) return false;
            SelectTab(SelectedTabIndex - 1, eEventSource.Code); return true;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != _strip) { _strip.SendToBack(); ShowSelected(); }
        }

        public void BeginInit() { _initializing = true; }
        public void EndInit() { _initializing = false; ShowSelected(); }
    }

    public class TabItem : BaseItem
    {
        public TabItem() { }
        public TabItem(IContainer container) : this() { container?.Add(this); }
        public Control AttachedControl { get; set; }
    }

    public class TabStripTabChangedEventArgs : EventArgs
    {
        public TabStripTabChangedEventArgs(TabItem oldTab, TabItem newTab, eEventSource source) { OldTab = oldTab; NewTab = newTab; EventSource = source; }
        public TabItem OldTab { get; }
        public TabItem NewTab { get; }
        public eEventSource EventSource { get; }
    }

    public class TabControl : ItemTabControlBase
    {
        public event EventHandler<TabStripTabChangedEventArgs> SelectedTabChanged;

        /// <summary>
        /// CanReorderTabs is only stored in this stub. Its strip has no dragging, so tabs stay in
        /// collection order, unlike DotNetBar, which lets the user drag tabs to a new place when
        /// this is true.
        /// </summary>
        public bool CanReorderTabs { get; set; }
        public eTabStripStyle Style { get; set; }
        public eTabLayoutType TabLayoutType { get; set; }
        public TabItem SelectedTab
        {
            get => SelectedTabIndex >= 0 ? Tabs[SelectedTabIndex] as TabItem : null;
            set => SelectedTabIndex = Tabs.IndexOf(value);
        }

        protected override Control AttachedControlOf(BaseItem tab) => (tab as TabItem)?.AttachedControl;
        protected override void RaiseSelectedTabChanged(BaseItem oldTab, BaseItem newTab, eEventSource source) =>
            SelectedTabChanged?.Invoke(this, new TabStripTabChangedEventArgs(oldTab as TabItem, newTab as TabItem, source));
    }

    public class TabControlPanel : Panel
    {
        public Color DisabledBackColor { get; set; }
        public ItemStyle Style { get; } = new ItemStyle();
        public TabItem TabItem { get; set; }
    }

    public class SuperTabStripSelectedTabChangedEventArgs : EventArgs
    {
        public SuperTabStripSelectedTabChangedEventArgs(BaseItem oldValue, BaseItem newValue, eEventSource source) { OldValue = oldValue; NewValue = newValue; EventSource = source; }
        public BaseItem OldValue { get; }
        public BaseItem NewValue { get; }
        public eEventSource EventSource { get; }
    }

    /// <summary>The close and menu boxes at the end of a SuperTabControl's strip.</summary>
    public class SuperTabControlBox : BaseItem
    {
        public BaseItem CloseBox { get; } = new BaseItem("CloseBox");
        public BaseItem MenuBox { get; } = new BaseItem("MenuBox");
    }

    public class SuperTabControl : ItemTabControlBase
    {
        public event EventHandler<SuperTabStripSelectedTabChangedEventArgs> SelectedTabChanged;

        /// <summary>
        /// This control box is never drawn in this stub, so its close and menu boxes do nothing.
        /// DotNetBar's SuperTabControl shows them at the end of the tab strip.
        /// </summary>
        public SuperTabControlBox ControlBox { get; } = new SuperTabControlBox();
        public bool ReorderTabsEnabled { get; set; }
        public Font TabFont { get; set; }
        public eSuperTabStyle TabStyle { get; set; }
        public SuperTabItem SelectedTab
        {
            get => SelectedTabIndex >= 0 ? Tabs[SelectedTabIndex] as SuperTabItem : null;
            set => SelectedTabIndex = Tabs.IndexOf(value);
        }

        protected override Control AttachedControlOf(BaseItem tab) => (tab as SuperTabItem)?.AttachedControl;
        protected override void RaiseSelectedTabChanged(BaseItem oldTab, BaseItem newTab, eEventSource source) =>
            SelectedTabChanged?.Invoke(this, new SuperTabStripSelectedTabChangedEventArgs(oldTab, newTab, source));
    }

    public class SuperTabControlPanel : Panel
    {
        public SuperTabItem TabItem { get; set; }
    }
}
