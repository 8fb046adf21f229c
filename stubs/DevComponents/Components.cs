// Stand-in for DevComponents DotNetBar (commercial, not served): non-visual components.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar.Metro.ColorTables;

namespace DevComponents.DotNetBar
{
    /// <summary>Tooltips for controls, shown with a WinForms ToolTip (texts joined by lines).</summary>
    public class SuperTooltip : Component
    {
        private readonly ToolTip _tip = new ToolTip();
        public SuperTooltip() { }
        public SuperTooltip(IContainer container) : this() { container?.Add(this); }

        public SuperTooltipInfo DefaultTooltipSettings { get; set; } = new SuperTooltipInfo();
        public string LicenseKey { get; set; }

        public void SetSuperTooltip(Component component, SuperTooltipInfo info)
        {
            // The text goes to a plain WinForms tooltip, without the real SuperTooltip's separate
            // header and footer; non-control components get no tooltip here.
            if (component is Control c) _tip.SetToolTip(c, info?.Joined());
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) _tip.Dispose();
            base.Dispose(disposing);
        }
    }

    public class StyleManager : Component
    {
        public StyleManager() { }
        public StyleManager(IContainer container) : this() { container?.Add(this); }
        public Color ManagerColorTint { get; set; }
        /// <summary>
        /// Only stored in this stub, unlike the real StyleManager, which restyles the application's
        /// DotNetBar controls when this changes.
        /// </summary>
        public eStyle ManagerStyle { get; set; }
        public MetroColorGeneratorParameters MetroColorParameters { get; set; }
    }

    /// <summary>Holds the dock sites of a form's bars.</summary>
    public class DotNetBarManager : Component
    {
        public DotNetBarManager() { }
        public DotNetBarManager(IContainer container) : this() { container?.Add(this); }
        public DockSite BottomDockSite { get; set; }
        public DockSite LeftDockSite { get; set; }
        public DockSite RightDockSite { get; set; }
        public DockSite TopDockSite { get; set; }
        public DockSite ToolbarBottomDockSite { get; set; }
        public DockSite ToolbarLeftDockSite { get; set; }
        public DockSite ToolbarRightDockSite { get; set; }
        public DockSite ToolbarTopDockSite { get; set; }
        public ColorScheme ColorScheme { get; } = new ColorScheme();
        public string LicenseKey { get; set; }
        public Form ParentForm { get; set; }
        public eDotNetBarStyle Style { get; set; }
    }
}

namespace DevComponents.DotNetBar.Validator
{
    /// <summary>Remembers which controls are highlighted on focus.</summary>
    public class Highlighter : Component
    {
        private readonly System.Collections.Generic.Dictionary<Control, bool> _onFocus = new System.Collections.Generic.Dictionary<Control, bool>();
        public Highlighter() { }
        public Highlighter(IContainer container) : this() { container?.Add(this); }
        public string LicenseKey { get; set; }
        public void SetHighlightOnFocus(Control control, bool value) => _onFocus[control] = value;
        public bool GetHighlightOnFocus(Control control) => _onFocus.TryGetValue(control, out var v) && v;
    }
}
