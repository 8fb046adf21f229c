// Stand-in for DevExpress (commercial, not served): DevExpress.Utils, Data, Export, LookAndFeel.
// Written from the callers in this repository: appearance/option chains are plain settable objects.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum HKeyPrefix { Default, None, Show, Hide }
    public enum Locations { Default, Top, Bottom, Left, Right }
    public enum GroupStyle { Default, Standard, Light, Title, Inherited, Card }
    public enum ToolTipAnchor { Default, Object, Cursor }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum ToolTipIconSize { Small, Large }
    public enum ToolTipStyle { Default, WindowsXP, Windows7 }
    public enum ToolTipType { Default, Standard, SuperTip, Flyout }
    public enum SvgImageColorizationMode { Default, None, CommonPalette, CurrentTheme, Full }

    /// <summary>A float point, as report controls take their position.</summary>
    public struct PointFloat
    {
        public PointFloat(float x, float y) { X = x; Y = y; }
        public float X { get; set; }
        public float Y { get; set; }
    }

    public class FormatInfo
    {
        public string FormatString { get; set; } = "";
        public FormatType FormatType { get; set; }
        public string GetDisplayText(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            if (!string.IsNullOrEmpty(FormatString) && value is IFormattable f)
            {
                string fs = FormatString;
                // "{0:...}" composite formats and plain format strings are both seen in the callers.
                return fs.Contains("{0") ? string.Format(fs, value) : f.ToString(fs, null);
            }
            return value.ToString();
        }
    }

    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseImage { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
        public Trimming Trimming { get; set; }
        public HKeyPrefix HotkeyPrefix { get; set; }
    }

    /// <summary>Colours, font and text options of one painted element; a plain holder.</summary>
    public class AppearanceObject
    {
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
        public Image Image { get; set; }
        public LinearGradientMode GradientMode { get; set; }
        public int FontSizeDelta { get; set; }
        public FontStyle FontStyleDelta { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
        /// <summary>
        /// Copies only the colours, font and image, so the gradient, the font deltas, the Options
        /// flags and the TextOptions keep their old values, whereas DevExpress's Assign copies the
        /// whole appearance.
        /// </summary>
        public void Assign(AppearanceObject other)
        {
            if (other == null) return;
            BackColor = other.BackColor; BackColor2 = other.BackColor2; BorderColor = other.BorderColor;
            ForeColor = other.ForeColor; Font = other.Font; Image = other.Image;
        }
    }

    public class SerializableAppearanceObject : AppearanceObject { }

    public class KeyShortcut
    {
        public KeyShortcut() { }
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; set; }
        public static KeyShortcut Empty => new KeyShortcut(Keys.None);
    }

    public class ToolTipItem
    {
        public string Text { get; set; }
        public int LeftIndent { get; set; }
        public Image Image { get; set; }
    }
    public class ToolTipTitleItem : ToolTipItem { }
    public class ToolTipSeparatorItem : ToolTipItem { }

    public class SuperToolTip
    {
        public List<ToolTipItem> Items { get; } = new List<ToolTipItem>();
    }

    public class ToolTipControlInfo
    {
        public ToolTipControlInfo() { }
        public ToolTipControlInfo(object obj, string text) { Object = obj; Text = text; }
        public object Object { get; set; }
        public string Text { get; set; }
        public SuperToolTip SuperTip { get; set; }
    }

    public class ToolTipControllerGetActiveObjectInfoEventArgs : EventArgs
    {
        public ToolTipControllerGetActiveObjectInfoEventArgs(Control control, Point position) { SelectedControl = control; ControlMousePosition = position; }
        public Control SelectedControl { get; }
        public Point ControlMousePosition { get; }
        public ToolTipControlInfo Info { get; set; }
    }
    public delegate void ToolTipControllerGetActiveObjectInfoEventHandler(object sender, ToolTipControllerGetActiveObjectInfoEventArgs e);

    /// <summary>Keeps super tips per control and shows their text through a WinForms ToolTip.</summary>
    public class ToolTipController : Component
    {
        readonly ToolTip _tip = new ToolTip();
        readonly Dictionary<Control, SuperToolTip> _tips = new Dictionary<Control, SuperToolTip>();
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }
        public bool AllowHtmlText { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int AutoPopDelay { get => _tip.AutoPopDelay; set => _tip.AutoPopDelay = value; }
        public bool CloseOnClick { get; set; }
        public ToolTipIconSize IconSize { get; set; }
        public bool Rounded { get; set; }
        public ToolTipStyle ToolTipStyle { get; set; }
        public ToolTipType ToolTipType { get; set; }
        /// <summary>
        /// Nothing in this stub raises this event as the pointer moves, and only
        /// RaiseGetActiveObjectInfo invokes it, whereas DevExpress raises it while the mouse is
        /// over the controls the controller serves.
        /// </summary>
        public event ToolTipControllerGetActiveObjectInfoEventHandler GetActiveObjectInfo;
        public void SetSuperTip(Control control, SuperToolTip tip)
        {
            if (control == null) return;
            _tips[control] = tip;
            // Only the items' texts are shown, one per line, in a plain WinForms tool tip, so
            // titles, separators, images and indents are not drawn as DevExpress draws a super
            // tip.
            _tip.SetToolTip(control, tip == null ? null : string.Join(Environment.NewLine, tip.Items.Select(i => i.Text)));
        }
        public SuperToolTip GetSuperTip(Control control) => control != null && _tips.TryGetValue(control, out var t) ? t : null;
        public void ShowHint(string text, Control control) => _tip.Show(text, control);
        /// <summary>
        /// Empty body: a hint shown by ShowHint stays until the WinForms ToolTip hides it, while
        /// DevExpress hides the hint at once.
        /// </summary>
        public void HideHint() { }
        internal ToolTipControlInfo RaiseGetActiveObjectInfo(Control c, Point p)
        {
            var e = new ToolTipControllerGetActiveObjectInfoEventArgs(c, p);
            GetActiveObjectInfo?.Invoke(this, e);
            return e.Info;
        }
    }

    /// <summary>A list of images by index, as designers fill it.</summary>
    public class ImageCollection : Component, ISupportInitialize
    {
        public ImageCollection() { }
        public ImageCollection(IContainer container) { container?.Add(this); }
        public ImageList.ImageCollection Images => _list.Images;
        readonly ImageList _list = new ImageList();
        /// <summary>
        /// A plain property: setting it loads no images, whereas in DevExpress the serialized
        /// stream fills the collection.
        /// </summary>
        public ImageCollectionStreamer ImageStream { get; set; }
        public Size ImageSize { get => _list.ImageSize; set => _list.ImageSize = value; }
        public void BeginInit() { }
        public void EndInit() { }
        public void SetKeyName(int index, string name) { if (index < _list.Images.Count) _list.Images.SetKeyName(index, name); }
        public void AddImage(Image image) => _list.Images.Add(image);
        public void AddImage(Image image, string name) => _list.Images.Add(name, image);
    }
    public class ImageCollectionStreamer { }

    /// <summary>Named svg images; GetImage gives a bitmap (blank: no svg renderer here).</summary>
    public class SvgImageCollection : Component, ISupportInitialize
    {
        readonly List<KeyValuePair<string, Svg.SvgImage>> _items = new List<KeyValuePair<string, Svg.SvgImage>>();
        public SvgImageCollection() { }
        public SvgImageCollection(IContainer container) { container?.Add(this); }
        public Size ImageSize { get; set; } = new Size(16, 16);
        public void Add(string name, Svg.SvgImage image) => _items.Add(new KeyValuePair<string, Svg.SvgImage>(name, image ?? new Svg.SvgImage()));
        public void Add(string name, string uri) => _items.Add(new KeyValuePair<string, Svg.SvgImage>(name, new Svg.SvgImage { Uri = uri }));
        public void Add(Svg.SvgImage image) => _items.Add(new KeyValuePair<string, Svg.SvgImage>("", image));
        public int Count => _items.Count;
        public Svg.SvgImage this[string name] => _items.FirstOrDefault(i => i.Key == name).Value;
        public Svg.SvgImage this[int index] => _items[index].Value;
        public Image GetImage(string name) => this[name] == null ? null : this[name].Render(ImageSize);
        public Image GetImage(int index) => index >= 0 && index < _items.Count ? _items[index].Value.Render(ImageSize) : null;
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class DxImageUri
    {
        public string Uri { get; set; }
    }

    /// <summary>Image options that editors and buttons carry; plain holders.</summary>
    public class ImageOptionsBase
    {
        public Image Image { get; set; }
        public ImageList ImageList { get; set; }
        public int ImageIndex { get; set; } = -1;
        public Svg.SvgImage SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public SvgImageColorizationMode SvgImageColorizationMode { get; set; }
        public DxImageUri ImageUri { get; } = new DxImageUri();
        public bool AllowGlyphSkinning { get; set; }
        public ContentAlignment Alignment { get; set; }
    }
}

namespace DevExpress.Utils.Svg
{
    /// <summary>An svg image kept as its text; Render gives a blank bitmap of the asked size.</summary>
    public class SvgImage
    {
        public string Uri { get; set; }
        public string Source { get; set; }
        public double Width { get; set; } = 16;
        public double Height { get; set; } = 16;
        public static SvgImage FromFile(string path) => new SvgImage { Source = File.ReadAllText(path), Uri = path };
        public static SvgImage FromStream(Stream stream) { using (var r = new StreamReader(stream)) return new SvgImage { Source = r.ReadToEnd() }; }
        public Image Render(Size size) => new Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height));
    }
}

namespace DevExpress.Utils.Menu
{
    /// <summary>One popup menu entry; Click runs the handler given.</summary>
    public class DXMenuItem
    {
        public DXMenuItem() { }
        public DXMenuItem(string caption) { Caption = caption; }
        public DXMenuItem(string caption, EventHandler click) : this(caption) { Click += click; }
        public DXMenuItem(string caption, EventHandler click, Image image) : this(caption, click) { Image = image; }
        /// <summary>
        /// The disabled image is dropped, while DevExpress shows it when the item is disabled.
        /// </summary>
        public DXMenuItem(string caption, EventHandler click, Image image, Image imageDisabled) : this(caption, click, image) { }
        public string Caption { get; set; }
        public object Tag { get; set; }
        public bool BeginGroup { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public Image Image { get; set; }
        public ImageOptionsBase ImageOptions { get; } = new ImageOptionsBase();
        public event EventHandler Click;
        public void PerformClick() => Click?.Invoke(this, EventArgs.Empty);
    }
    public class DXMenuCheckItem : DXMenuItem
    {
        public DXMenuCheckItem() { }
        public DXMenuCheckItem(string caption, bool check) : base(caption) { Checked = check; }
        public bool Checked { get; set; }
    }
    public class DXMenuItemCollection : List<DXMenuItem> { }
    public class DXPopupMenu : DXMenuItem
    {
        public DXMenuItemCollection Items { get; } = new DXMenuItemCollection();
        /// <summary>Shows the items as a context menu strip.</summary>
        public void Show(Control control, Point location)
        {
            var strip = new ContextMenuStrip();
            foreach (var item in Items.Where(i => i.Visible))
            {
                if (item.BeginGroup && strip.Items.Count > 0) strip.Items.Add(new ToolStripSeparator());
                var it = item;
                // A DXMenuCheckItem's Checked value is not passed on, so no check mark shows as it
                // does in DevExpress.
                var tsi = new ToolStripMenuItem(it.Caption, it.Image, (s, e) => it.PerformClick()) { Enabled = it.Enabled };
                strip.Items.Add(tsi);
            }
            strip.Show(control, location);
        }
    }
}

namespace DevExpress.Utils.Drawing
{
    /// <summary>A Graphics with pens and brushes made on demand.</summary>
    public class GraphicsCache : IDisposable
    {
        public GraphicsCache(Graphics g) { Graphics = g; Paint = new GraphicsPaint(g); }
        public GraphicsCache(PaintEventArgs e) : this(e.Graphics) { }
        public Graphics Graphics { get; }
        public GraphicsPaint Paint { get; }
        readonly Dictionary<Color, Pen> _pens = new Dictionary<Color, Pen>();
        readonly Dictionary<Color, Brush> _brushes = new Dictionary<Color, Brush>();
        public Pen GetPen(Color c) { if (!_pens.TryGetValue(c, out var p)) _pens[c] = p = new Pen(c); return p; }
        public Pen GetPen(Color c, int width) => new Pen(c, width);
        public Brush GetSolidBrush(Color c) { if (!_brushes.TryGetValue(c, out var b)) _brushes[c] = b = new SolidBrush(c); return b; }
        public void FillRectangle(Brush b, Rectangle r) => Graphics.FillRectangle(b, r);
        public void FillRectangle(Color c, Rectangle r) => Graphics.FillRectangle(GetSolidBrush(c), r);
        public void DrawRectangle(Pen p, Rectangle r) => Graphics.DrawRectangle(p, r);
        public void DrawString(string s, Font f, Brush b, Rectangle r, StringFormat sf) => Graphics.DrawString(s, f, b, r, sf);
        public void DrawImage(Image i, Rectangle r) => Graphics.DrawImage(i, r);
        public void Dispose()
        {
            foreach (var p in _pens.Values) p.Dispose();
            foreach (var b in _brushes.Values) b.Dispose();
        }
    }
    public class GraphicsPaint
    {
        readonly Graphics _g;
        public GraphicsPaint(Graphics g) { _g = g; }
        public void DrawPolygon(Graphics g, Pen pen, Point[] points) => (g ?? _g).DrawPolygon(pen, points);
        public void FillPolygon(Graphics g, Brush brush, Point[] points) => (g ?? _g).FillPolygon(brush, points);
    }
    public class ObjectInfoArgs
    {
        public Rectangle Bounds { get; set; }
        public int ImageIndex { get; set; } = -1;
        public GraphicsCache Cache { get; set; }
        public string DisplayText { get; set; }
    }
    /// <summary>Draws the default look of an object: a filled box with its text.</summary>
    public class ObjectPainter
    {
        public virtual void DrawObject(ObjectInfoArgs e)
        {
            if (e?.Cache == null) return;
            e.Cache.Graphics.FillRectangle(SystemBrushes.Control, e.Bounds);
            if (!string.IsNullOrEmpty(e.DisplayText)) e.Cache.Graphics.DrawString(e.DisplayText, SystemFonts.DefaultFont, SystemBrushes.ControlText, e.Bounds);
        }
    }
}

namespace DevExpress.Utils.Layout
{
    public enum StackPanelLayoutDirection { LeftToRight, TopDown, RightToLeft, BottomUp }
    /// <summary>Stacks its children; a FlowLayoutPanel.</summary>
    public class StackPanel : FlowLayoutPanel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public new DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        StackPanelLayoutDirection _dir;
        public StackPanelLayoutDirection LayoutDirection
        {
            get => _dir;
            set
            {
                _dir = value;
                FlowDirection = value == StackPanelLayoutDirection.TopDown ? FlowDirection.TopDown
                    : value == StackPanelLayoutDirection.BottomUp ? FlowDirection.BottomUp
                    : value == StackPanelLayoutDirection.RightToLeft ? FlowDirection.RightToLeft : FlowDirection.LeftToRight;
                WrapContents = false;
            }
        }
    }
}

namespace DevExpress.Utils.Controls
{
    public enum ExpandButtonMode { Normal, Inverted }
}

namespace DevExpress.LookAndFeel
{
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public string SkinName { get; set; } = "";
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
        /// <summary>
        /// Only stores the name and applies no skin to any control, unlike DevExpress.
        /// </summary>
        public void SetSkinStyle(string skinName) => SkinName = skinName;
    }
    public static class DXSkinColors
    {
        /// <summary>
        /// Fixed colours, whereas in DevExpress these follow the active skin.
        /// </summary>
        public static class FillColors
        {
            public static Color Primary => Color.RoyalBlue;
            public static Color Danger => Color.IndianRed;
            public static Color Success => Color.SeaGreen;
            public static Color Question => Color.SteelBlue;
            public static Color Warning => Color.Goldenrod;
        }
    }
}

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum CustomSummaryProcess { Start, Calculate, Finalize }

    public class SelectionChangedEventArgs : EventArgs
    {
        public SelectionChangedEventArgs() { }
        public SelectionChangedEventArgs(CollectionChangeAction action, int controllerRow) { Action = action; ControllerRow = controllerRow; }
        public CollectionChangeAction Action { get; }
        public int ControllerRow { get; }
    }
    public delegate void SelectionChangedEventHandler(object sender, SelectionChangedEventArgs e);

    public class CustomSummaryEventArgs : EventArgs
    {
        public object Item { get; set; }
        public bool IsTotalSummary { get; set; }
        public bool IsGroupSummary => !IsTotalSummary;
        public CustomSummaryProcess SummaryProcess { get; set; }
        public object TotalValue { get; set; }
        public object FieldValue { get; set; }
        public int RowHandle { get; set; }
        public bool TotalValueReady { get; set; }
    }
    public delegate void CustomSummaryEventHandler(object sender, CustomSummaryEventArgs e);
}

namespace DevExpress.Data.Filtering
{
    /// <summary>A filter criterion kept as the text that DataView.RowFilter reads.</summary>
    public class CriteriaOperator
    {
        protected string Text;
        public CriteriaOperator() { }
        protected CriteriaOperator(string text) { Text = text; }
        /// <summary>
        /// The text is kept unparsed, so malformed criteria give no error here, while DevExpress
        /// throws when it parses them.
        /// </summary>
        public static CriteriaOperator Parse(string text) => string.IsNullOrEmpty(text) ? null : new CriteriaOperator(text);
        public static string ToString(CriteriaOperator op) => op?.ToString() ?? "";
        public override string ToString() => Text ?? "";
        internal static string Quote(object v)
        {
            if (v == null) return "NULL";
            if (v is string s) return "'" + s.Replace("'", "''") + "'";
            if (v is DateTime d) return "#" + d.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "#";
            if (v is bool b) return b ? "true" : "false";
            return Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
        }
    }
    public class InOperator : CriteriaOperator
    {
        public InOperator(string propertyName, IEnumerable values)
            : base("[" + propertyName + "] In (" + string.Join(", ", values.Cast<object>().Select(Quote)) + ")") { }
    }
    public class BinaryOperator : CriteriaOperator
    {
        public BinaryOperator(string propertyName, object value) : base("[" + propertyName + "] = " + Quote(value)) { }
    }
}

namespace DevExpress.Export
{
    public enum ExportType { Default, DataAware, WYSIWYG }
    public enum PasteMode { Default, None, Append, Update }
    public enum ProgressMode { Default, Never, Always, Automatic }
}
