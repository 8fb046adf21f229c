// Stand-in for DevComponents DotNetBar (commercial, not served): controls on the matching WinForms
// controls; they hold what the user types or picks, and raise the WinForms events.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.Editors;

namespace DevComponents.DotNetBar
{
    public class ButtonX : Button
    {
        private readonly ToolTip _tip = new ToolTip();
        private string _tooltip;
        private eButtonTextAlignment _textAlignment = eButtonTextAlignment.Center;

        public eButtonColor ColorTable { get; set; }
        public eHotTrackingStyle HotTrackingStyle { get; set; }
        /// <summary>
        /// Only stored; the real ButtonX shows this image while the mouse is over the button.
        /// </summary>
        public Image HoverImage { get; set; }
        public Size ImageFixedSize { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public int ImageTextSpacing { get; set; }
        public ShapeDescriptor Shape { get; set; }
        public ShortcutsCollection Shortcuts { get; } = new ShortcutsCollection();
        public SubItemsCollection SubItems { get; } = new SubItemsCollection();
        public eDotNetBarStyle Style { get; set; }
        public bool AutoExpandOnClick { get; set; }
        public Color TextColor { get => ForeColor; set => ForeColor = value; }
        public string Tooltip { get => _tooltip; set { _tooltip = value; _tip.SetToolTip(this, value); } }
        public eButtonTextAlignment TextAlignment
        {
            get => _textAlignment;
            set
            {
                _textAlignment = value;
                TextAlign = value == eButtonTextAlignment.Left ? ContentAlignment.MiddleLeft
                          : value == eButtonTextAlignment.Right ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
            }
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (SubItems.Count > 0) ItemStrip.ShowSubItems(SubItems, this);
        }
    }

    public class LabelX : Label
    {
        private StringAlignment _h = StringAlignment.Near, _v = StringAlignment.Center;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eImagePosition ImagePosition { get; set; }
        public int ImageTextSpacing { get; set; }
        public int PaddingRight { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public bool WordWrap { get; set; }
        public StringAlignment TextAlignment { get => _h; set { _h = value; Align(); } }
        public StringAlignment TextLineAlignment { get => _v; set { _v = value; Align(); } }

        private void Align()
        {
            int col = (int)_h, row = (int)_v;
            var map = new[,]
            {
                { ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight },
                { ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight },
                { ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight },
            };
            TextAlign = map[row, col];
        }

        /// <summary>Text with markup is drawn as the real label renders it: tags apply, they are not shown.</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!StandIns.TextMarkup.Has(Text)) { base.OnPaint(e); return; }
            StandIns.TextMarkup.Draw(e.Graphics, Text, Font, Enabled ? ForeColor : SystemColors.GrayText, ClientRectangle, WordWrap, _h, _v);
        }
    }

    public class PanelEx : Panel
    {
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color DisabledBackColor { get; set; }
        public ItemStyle Style { get; } = new ItemStyle();
        public ItemStyle StyleMouseDown { get; } = new ItemStyle();
        public ItemStyle StyleMouseOver { get; } = new ItemStyle();
        public bool ThemeAware { get; set; }

        [Browsable(true)]
        public override string Text { get => base.Text; set { base.Text = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (string.IsNullOrEmpty(Text)) return;
            using (var sf = new StringFormat { Alignment = Style.Alignment, LineAlignment = StringAlignment.Center })
            using (var b = new SolidBrush(ForeColor))
                e.Graphics.DrawString(Text, Font, b, ClientRectangle, sf);
        }
    }

    /// <summary>
    /// A panel with a title bar whose button (or a click on the title) collapses and expands it; it opens
    /// to the width or height of ExpandedBounds: the designer's, then the bounds it had when last collapsed.
    /// </summary>
    public class ExpandablePanel : Panel
    {
        private readonly Panel _title = new Panel { Dock = DockStyle.Top, Height = 26 };
        private readonly Label _titleLabel = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleLeft };
        private readonly Button _button = new Button { Dock = DockStyle.Right, Width = 26, Text = "-", FlatStyle = FlatStyle.Flat };
        private bool _expanded = true, _hideControls;
        private eTitleButtonAlignment _buttonAlignment;

        public event EventHandler<ExpandedChangeEventArgs> ExpandedChanged;

        public ExpandablePanel()
        {
            _title.Controls.Add(_titleLabel);
            _title.Controls.Add(_button);
            Controls.Add(_title);
            _button.Click += (s, e) => SetExpanded(!_expanded, eEventSource.Mouse);
            _titleLabel.Click += (s, e) => SetExpanded(!_expanded, eEventSource.Mouse);
        }

        public bool Expanded { get => _expanded; set => SetExpanded(value, eEventSource.Code); }
        public string TitleText { get => _titleLabel.Text; set => _titleLabel.Text = value; }
        public int TitleHeight { get => _title.Height; set => _title.Height = value; }
        public eCollapseDirection CollapseDirection { get; set; }
        public bool HideControlsWhenCollapsed { get => _hideControls; set { _hideControls = value; if (!_expanded) ShowControls(); } }
        public Rectangle ExpandedBounds { get; set; }
        public eTitleButtonAlignment ExpandButtonAlignment
        {
            get => _buttonAlignment;
            set { _buttonAlignment = value; _button.Dock = value == eTitleButtonAlignment.Left ? DockStyle.Left : DockStyle.Right; }
        }
        /// <summary>
        /// Both images are only stored; the button shows "-" or "+" text instead, where the real
        /// panel draws these images.
        /// </summary>
        public Image ButtonImageCollapse { get; set; }
        public Image ButtonImageExpand { get; set; }
        /// <summary>
        /// Only stored: SetExpanded sets the new bounds at once, where the real ExpandablePanel
        /// animates the collapse or expansion over this time.
        /// </summary>
        public int AnimationTime { get; set; }
        public bool ShowFocusRectangle { get; set; }
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color DisabledBackColor { get; set; }
        public bool ThemeAware { get; set; }
        public ItemStyle Style { get; } = new ItemStyle();
        public ItemStyle StyleMouseDown { get; } = new ItemStyle();
        public ItemStyle StyleMouseOver { get; } = new ItemStyle();
        public ItemStyle TitleStyle { get; } = new ItemStyle();
        public ItemStyle TitleStyleMouseDown { get; } = new ItemStyle();
        public ItemStyle TitleStyleMouseOver { get; } = new ItemStyle();

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != _title) _title.SendToBack();
        }

        private void ShowControls()
        {
            if (_hideControls)
                foreach (Control c in Controls) if (c != _title) c.Visible = _expanded;
        }

        private void SetExpanded(bool value, eEventSource source)
        {
            if (value == _expanded) return;
            _expanded = value;
            bool sideways = CollapseDirection == eCollapseDirection.LeftToRight || CollapseDirection == eCollapseDirection.RightToLeft;
            var r = Bounds;
            if (!value)
            {
                ExpandedBounds = r;
                if (sideways) r.Width = _title.Height; else r.Height = _title.Height;
            }
            else if (!ExpandedBounds.IsEmpty)
            {
                if (sideways) r.Width = ExpandedBounds.Width; else r.Height = ExpandedBounds.Height;
            }
            // Right to left the panel opens leftwards: its right edge stays.
            if (CollapseDirection == eCollapseDirection.RightToLeft) r.X = Right - r.Width;
            Bounds = r;
            _button.Text = value ? "-" : "+";
            ShowControls();
            ExpandedChanged?.Invoke(this, new ExpandedChangeEventArgs(source, value));
        }
    }

    public class ExpandableSplitter : Splitter
    {
        public Color BackColor2 { get; set; }
        public eColorSchemePart BackColor2SchemePart { get; set; }
        public eColorSchemePart BackColorSchemePart { get; set; }
        public Color ExpandFillColor { get; set; }
        public eColorSchemePart ExpandFillColorSchemePart { get; set; }
        public Color ExpandLineColor { get; set; }
        public eColorSchemePart ExpandLineColorSchemePart { get; set; }
        /// <summary>
        /// Only stored; a click here does not collapse or expand this control as the real
        /// ExpandableSplitter does, and the splitter just resizes like a WinForms Splitter.
        /// </summary>
        public Control ExpandableControl { get; set; }
        public Color GripDarkColor { get; set; }
        public eColorSchemePart GripDarkColorSchemePart { get; set; }
        public Color GripLightColor { get; set; }
        public eColorSchemePart GripLightColorSchemePart { get; set; }
        public Color HotBackColor { get; set; }
        public Color HotBackColor2 { get; set; }
        public eColorSchemePart HotBackColor2SchemePart { get; set; }
        public eColorSchemePart HotBackColorSchemePart { get; set; }
        public Color HotExpandFillColor { get; set; }
        public eColorSchemePart HotExpandFillColorSchemePart { get; set; }
        public Color HotExpandLineColor { get; set; }
        public eColorSchemePart HotExpandLineColorSchemePart { get; set; }
        public Color HotGripDarkColor { get; set; }
        public eColorSchemePart HotGripDarkColorSchemePart { get; set; }
        public Color HotGripLightColor { get; set; }
        public eColorSchemePart HotGripLightColorSchemePart { get; set; }
        public eSplitterStyle Style { get; set; }
    }
}

namespace DevComponents.DotNetBar.Controls
{
    public class TextBoxX : TextBox
    {
        private Button _custom, _custom2;

        public event EventHandler ButtonCustomClick;
        public event EventHandler ButtonCustom2Click;

        public TextBoxX()
        {
            ButtonCustom = new InputButtonSettings(() => SyncButton(ref _custom, ButtonCustom, () => ButtonCustomClick?.Invoke(this, EventArgs.Empty)));
            ButtonCustom2 = new InputButtonSettings(() => SyncButton(ref _custom2, ButtonCustom2, () => ButtonCustom2Click?.Invoke(this, EventArgs.Empty)));
        }

        public ElementStyle Border { get; } = new ElementStyle();
        /// <summary>A small button inside the box, shown when Visible; a click raises ButtonCustomClick.</summary>
        public InputButtonSettings ButtonCustom { get; }
        public InputButtonSettings ButtonCustom2 { get; }
        public Color DisabledBackColor { get; set; }
        /// <summary>
        /// Only stored; the real TextBoxX paints a highlight colour while it has focus.
        /// </summary>
        public bool FocusHighlightEnabled { get; set; }
        public bool PreventEnterBeep { get; set; }
        public Color WatermarkColor { get; set; }
        /// <summary>
        /// Never drawn in this stub, unlike the real TextBoxX, which shows the watermark text while
        /// the box is empty.
        /// </summary>
        public string WatermarkText { get; set; }

        private void SyncButton(ref Button button, InputButtonSettings s, Action raise)
        {
            if (button == null)
            {
                if (!s.Visible) return;
                button = new Button { Dock = DockStyle.Right, Width = 20, Text = "...", Cursor = Cursors.Default, TabStop = false };
                button.Click += (o, e) => raise();
                Controls.Add(button);
            }
            button.Visible = s.Visible;
            button.Enabled = s.Enabled;
            button.Image = s.Image;
            if (s.Image != null) button.Text = "";
        }
    }

    public class ComboBoxEx : ComboBox
    {
        public Color DisabledBackColor { get; set; }
        public Color DisabledForeColor { get; set; }
        /// <summary>
        /// Both column settings are only stored; the drop-down lists single items, where the real
        /// ComboBoxEx can show several columns with headers.
        /// </summary>
        public string DropDownColumns { get; set; }
        public string DropDownColumnsHeaders { get; set; }
        public bool FocusCuesEnabled { get; set; }
        public bool FocusHighlightEnabled { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public Color WatermarkColor { get; set; }
        /// <summary>
        /// Never drawn in this stub, unlike the real ComboBoxEx, which shows the watermark text
        /// while nothing is entered.
        /// </summary>
        public string WatermarkText { get; set; }

        /// <summary>With DrawMode set to an owner-drawn mode the real control draws its items itself; so does this.</summary>
        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0 && e.Index < Items.Count)
            {
                var fore = (e.State & DrawItemState.Selected) != 0 ? SystemColors.HighlightText : Enabled ? ForeColor : SystemColors.GrayText;
                TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), Font, e.Bounds, fore,
                    TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix | TextFormatFlags.EndEllipsis);
            }
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }
    }

    /// <summary>A check box; with CheckBoxStyle RadioButton it unchecks its radio-style siblings when checked.</summary>
    public class CheckBoxX : CheckBox
    {
        private eCheckBoxStyle _style;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eCheckBoxPosition CheckBoxPosition
        {
            get => CheckAlign == ContentAlignment.MiddleRight ? eCheckBoxPosition.Right : eCheckBoxPosition.Left;
            set => CheckAlign = value == eCheckBoxPosition.Right ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
        }
        public eCheckBoxStyle CheckBoxStyle { get => _style; set { _style = value; AutoCheck = value == eCheckBoxStyle.CheckBox; } }
        public Size CheckSignSize { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public Color TextColor { get => ForeColor; set => ForeColor = value; }

        /// <summary>"Y" when checked, "N" when unchecked, Nothing when indeterminate.</summary>
        public object CheckValue
        {
            get => CheckState == CheckState.Indeterminate ? null : (Checked ? "Y" : "N");
            set
            {
                if (value == null) CheckState = CheckState.Indeterminate;
                else Checked = value is bool b ? b : string.Equals(value.ToString(), "Y", StringComparison.OrdinalIgnoreCase);
            }
        }

        /// <summary>The control is filled with BackgroundStyle's colour, where the designer sets one.</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!BackgroundStyle.BackColor.IsEmpty) BackColor = BackgroundStyle.BackColor;
            base.OnPaint(e);
        }

        protected override void OnClick(EventArgs e)
        {
            if (_style == eCheckBoxStyle.RadioButton && !Checked) Checked = true;
            base.OnClick(e);
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (_style == eCheckBoxStyle.RadioButton && Checked && Parent != null)
                foreach (Control c in Parent.Controls)
                    if (c != this && c is CheckBoxX x && x.CheckBoxStyle == eCheckBoxStyle.RadioButton && x.Checked) x.Checked = false;
            base.OnCheckedChanged(e);
        }
    }

    /// <summary>An on/off switch: a push-style check box that shows OnText or OffText.</summary>
    public class SwitchButton : CheckBox
    {
        private string _on = "ON", _off = "OFF";
        private Color _onBack = Color.Empty, _offBack = Color.Empty, _onFore = Color.Empty, _offFore = Color.Empty;

        public event EventHandler ValueChanged;

        public SwitchButton() { Appearance = Appearance.Button; TextAlign = ContentAlignment.MiddleCenter; ShowState(); }

        public bool Value { get => Checked; set => Checked = value; }
        public object ValueObject
        {
            get => Checked ? "Y" : "N";
            set => Checked = value is bool b ? b : value != null && string.Equals(value.ToString(), "Y", StringComparison.OrdinalIgnoreCase);
        }
        public string OnText { get => _on; set { _on = value; ShowState(); } }
        public string OffText { get => _off; set { _off = value; ShowState(); } }
        public Color OnBackColor { get => _onBack; set { _onBack = value; ShowState(); } }
        public Color OffBackColor { get => _offBack; set { _offBack = value; ShowState(); } }
        public Color OnTextColor { get => _onFore; set { _onFore = value; ShowState(); } }
        public Color OffTextColor { get => _offFore; set { _offFore = value; ShowState(); } }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eDotNetBarStyle Style { get; set; }

        private void ShowState()
        {
            Text = Checked ? _on : _off;
            var back = Checked ? _onBack : _offBack;
            var fore = Checked ? _onFore : _offFore;
            if (!back.IsEmpty) BackColor = back;
            if (!fore.IsEmpty) ForeColor = fore;
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            ShowState();
            base.OnCheckedChanged(e);
            ValueChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    /// <summary>A progress bar; Value is kept between Minimum and Maximum.</summary>
    public class ProgressBarX : ProgressBar
    {
        private eProgressItemType _type;

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public Color ChunkColor { get; set; }
        public Color ChunkColor2 { get; set; }
        /// <summary>
        /// Only stored; the real ProgressBarX draws its Text over the bar when this is true.
        /// </summary>
        public bool TextVisible { get; set; }
        public new eDotNetBarStyle Style { get; set; }
        public eProgressItemType ProgressType
        {
            get => _type;
            set { _type = value; base.Style = value == eProgressItemType.Marquee ? ProgressBarStyle.Marquee : ProgressBarStyle.Blocks; }
        }
        public new int Value
        {
            get => base.Value;
            set => base.Value = Math.Max(Minimum, Math.Min(Maximum, value));
        }
    }

    public class CircularProgress : Control
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eCircularProgressType ProgressBarType { get; set; }
        public Color ProgressColor { get; set; }
        public eDotNetBarStyle Style { get; set; }
        /// <summary>
        /// Only stored and nothing is painted, so the control stays blank, where the real
        /// CircularProgress draws a spinning indicator while running.
        /// </summary>
        public bool IsRunning { get; set; }
    }

    public class GroupPanel : GroupBox
    {
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public Color DisabledBackColor { get; set; }
        public ElementStyle Style { get; } = new ElementStyle();
        public ElementStyle StyleMouseDown { get; } = new ElementStyle();
        public ElementStyle StyleMouseOver { get; } = new ElementStyle();
    }

    /// <summary>A line across the control, horizontal or vertical by its shape.</summary>
    public class Line : Control
    {
        public Line() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        private int _thickness = 1;
        public int Thickness { get => _thickness; set { _thickness = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (var p = new Pen(ForeColor, _thickness))
            {
                if (Width >= Height) e.Graphics.DrawLine(p, 0, Height / 2, Width, Height / 2);
                else e.Graphics.DrawLine(p, Width / 2, 0, Width / 2, Height);
            }
        }
    }

    public class ReflectionImage : PictureBox
    {
        public ReflectionImage() { SizeMode = PictureBoxSizeMode.Zoom; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
    }
}
