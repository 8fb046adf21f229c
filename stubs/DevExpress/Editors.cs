// Stand-in for DevExpress (commercial, not served): XtraEditors controls.
// Written from the callers in this repository. Each editor derives from the matching WinForms control
// and holds the value the user types or picks (EditValue, Text, Checked, SelectedIndex ...).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum LineLocation { Default, Top, Bottom, Left, Right, Center }
    public enum FormBorderEffect { Default, None, Shadow, Glow }
    public enum FindMode { Default, Always, FindClick }
    public enum FindPanelBehavior { Default, Filter, Search }
    public enum PaintStyles { Default, Light }
    public enum ProgressViewStyle { Broken, Solid }
    public enum SplitFixedPanel { None, Panel1, Panel2 }

    public class SimpleButtonImageOptions : ImageOptionsBase
    {
        public new DefaultBoolean AllowGlyphSkinning { get; set; }
        public ImageLocation Location { get; set; }
        public int ImageToTextIndent { get; set; }
        public ImageAlignToText ImageToTextAlignment { get; set; }
    }

    /// <summary>Enter moves to the next control when EnterMoveNextControl is set, as the editors do.</summary>
    internal static class EditorKeys
    {
        internal static bool MoveNext(Control c, KeyEventArgs e, bool enterMoveNext)
        {
            if (!enterMoveNext || e.KeyCode != Keys.Enter || e.Modifiers != Keys.None) return false;
            var p = c.Parent;
            while (p != null && !(p is ContainerControl)) p = p.Parent;
            (p ?? c.Parent)?.SelectNextControl(c, true, true, true, true);
            e.Handled = true; e.SuppressKeyPress = true;
            return true;
        }
        internal static bool IsNull(object v) => v == null || v == DBNull.Value;
    }

    /// <summary>
    /// A form. Mono activates an MDI child while it makes its handle, before Load; Windows raises
    /// Activated after Load, so an activation that comes first is raised once Load has run.
    /// </summary>
    public class XtraForm : Form, ISupportInitialize
    {
        bool _loaded, _activatedBeforeLoad;
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            _loaded = true;
            if (_activatedBeforeLoad) { _activatedBeforeLoad = false; base.OnActivated(EventArgs.Empty); }
        }
        protected override void OnActivated(EventArgs e)
        {
            if (_loaded) base.OnActivated(e); else _activatedBeforeLoad = true;
        }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public FormIconOptions IconOptions { get; } = new FormIconOptions();
        public FormBorderEffect FormBorderEffect { get; set; }
        public Color ActiveGlowColor { get; set; }
        public Color InactiveGlowColor { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public bool AllowFormSkin { get; set; } = true;
        public object BackgroundImageLayoutStore { get; set; }
        public Image BackgroundImageStore { get; set; }
    }
    public class FormIconOptions
    {
        public Image Image { get; set; }
        public DevExpress.Utils.Svg.SvgImage SvgImage { get; set; }
        public Icon Icon { get; set; }
        public bool ShowIcon { get; set; } = true;
    }

    public class XtraUserControl : UserControl, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
    }

    public class SimpleButton : Button, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public DefaultBoolean ShowFocusRectangle { get; set; }
        /// <summary>
        /// Only stored: nothing in this stub shows it, while a DevExpress SimpleButton shows its
        /// ToolTip text in a tooltip when the mouse rests on the button.
        /// </summary>
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public ToolTipAnchor ToolTipAnchor { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public PaintStyles PaintStyle { get; set; }
        public BorderStyles ButtonStyle { get; set; }
        /// <summary>
        /// Only stored, so the button still takes focus when this is false; a DevExpress
        /// SimpleButton with AllowFocus false cannot receive focus.
        /// </summary>
        public bool AllowFocus { get; set; } = true;
        public bool AllowHtmlDraw { get; set; }
    }

    /// <summary>
    /// A label. In the default auto-size mode it sizes itself to its text. With AllowHtmlString the
    /// text's tags apply, they are not shown (the stand-ins' StandIns.TextMarkup: &lt;b&gt; bold,
    /// &lt;br&gt; and &lt;p&gt; a new line, ...).
    /// </summary>
    public class LabelControl : Label, ISupportInitialize
    {
        public LabelControl() { AutoSize = true; }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        bool _html;
        public bool AllowHtmlString { get => _html; set { _html = value; Invalidate(); } }
        public bool AllowHtmlTextInToolTip { get; set; }
        public ImageOptionsBase ImageOptions { get; } = new ImageOptionsBase();
        public ImageAlignToText ImageAlignToText { get; set; }
        public int IndentBetweenImageAndText { get; set; }
        public Color LineColor { get; set; }
        public LineLocation LineLocation { get; set; }
        public System.Drawing.Drawing2D.DashStyle LineStyle { get; set; }
        public bool LineVisible { get; set; }
        public new BorderStyles BorderStyle { get; set; }
        public string ToolTip { get; set; }
        LabelAutoSizeMode _autoSizeMode = LabelAutoSizeMode.Default;
        public LabelAutoSizeMode AutoSizeMode
        {
            get => _autoSizeMode;
            // Vertical turns AutoSize off here, so the label keeps whatever size it has; in
            // DevExpress, Vertical keeps the width fixed and grows the height to fit word-wrapped
            // text.
            set { _autoSizeMode = value; AutoSize = value != LabelAutoSizeMode.None && value != LabelAutoSizeMode.Vertical; }
        }
        bool Markup => _html && StandIns.TextMarkup.Has(Text);
        public override Size GetPreferredSize(Size proposedSize) =>
            Markup ? StandIns.TextMarkup.Draw(null, Text, Font, ForeColor, Rectangle.Empty, false, StringAlignment.Near, StringAlignment.Near) + Padding.Size : base.GetPreferredSize(proposedSize);
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!Markup) { base.OnPaint(e); return; }
            var o = Appearance.TextOptions;
            var r = new Rectangle(Padding.Left, Padding.Top, ClientSize.Width - Padding.Horizontal, ClientSize.Height - Padding.Vertical);
            StandIns.TextMarkup.Draw(e.Graphics, Text, Font, Enabled ? ForeColor : SystemColors.GrayText, r, !AutoSize && o.WordWrap == WordWrap.Wrap,
                o.HAlignment == HorzAlignment.Center ? StringAlignment.Center : o.HAlignment == HorzAlignment.Far ? StringAlignment.Far : StringAlignment.Near,
                o.VAlignment == VertAlignment.Center ? StringAlignment.Center : o.VAlignment == VertAlignment.Bottom ? StringAlignment.Far : StringAlignment.Near);
        }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Only stored, and it hides Panel.BorderStyle, so this panel draws no border whatever the
        /// value; a DevExpress PanelControl draws a border unless it is set to NoBorder.
        /// </summary>
        public new BorderStyles BorderStyle { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public Locations CaptionLocation { get; set; }
        /// <summary>
        /// Only stored: the GroupBox still draws its Text as a caption when this is false, whereas
        /// a DevExpress GroupControl hides its caption.
        /// </summary>
        public bool ShowCaption { get; set; } = true;
        public GroupStyle GroupStyle { get; set; }
        public ImageOptionsBase CaptionImageOptions { get; } = new ImageOptionsBase();
    }

    /// <summary>A side of a split container: a panel docked in the matching SplitterPanel.</summary>
    public class SplitGroupPanel : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool ShowCaption { get; set; }
    }
    public class SplitContainerControl : SplitContainer, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public SplitContainerControl()
        {
            Panel1 = new SplitGroupPanel { Dock = DockStyle.Fill };
            Panel2 = new SplitGroupPanel { Dock = DockStyle.Fill };
            base.Panel1.Controls.Add(Panel1);
            base.Panel2.Controls.Add(Panel2);
        }
        public new SplitGroupPanel Panel1 { get; }
        public new SplitGroupPanel Panel2 { get; }
        public SplitFixedPanel FixedPanel2 { get; set; }
        public bool Collapsed { get => Panel1Collapsed || Panel2Collapsed; set => Panel2Collapsed = value; }
        public int SplitterPosition { get => SplitterDistance; set { if (value > 0) try { SplitterDistance = value; } catch (Exception) { } } }
        public bool Horizontal { get => Orientation == Orientation.Vertical; set => Orientation = value ? Orientation.Vertical : Orientation.Horizontal; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    /// <summary>A thin line across the control.</summary>
    public class SeparatorControl : Control, ISupportInitialize
    {
        public SeparatorControl() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public Color LineColor { get; set; } = Color.Gray;
        public int LineThickness { get; set; } = 1;
        public Orientation LineOrientation { get; set; } = Orientation.Horizontal;
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (var p = new Pen(LineColor, LineThickness))
            {
                if (LineOrientation == Orientation.Horizontal) e.Graphics.DrawLine(p, Padding.Left, Height / 2, Width - Padding.Right, Height / 2);
                else e.Graphics.DrawLine(p, Width / 2, Padding.Top, Width / 2, Height - Padding.Bottom);
            }
        }
    }

    /// <summary>A text box; EditValue is what it holds (Text as typed, or the object given).</summary>
    public class TextEdit : TextBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemTextEdit _properties;
        object _editValue;
        bool _setting;
        public TextEdit() { _properties = CreateProperties(); _properties.Changed += (s, e) => ApplyProperties(); }
        protected virtual RepositoryItemTextEdit CreateProperties() => new RepositoryItemTextEdit();
        public RepositoryItemTextEdit Properties => _properties;
        protected virtual void ApplyProperties()
        {
            base.ReadOnly = _properties.ReadOnly;
            if (_properties.MaxLength > 0) MaxLength = _properties.MaxLength;
            if (_properties.PasswordChar != '\0') PasswordChar = _properties.PasswordChar;
            UseSystemPasswordChar = _properties.UseSystemPasswordChar;
            CharacterCasing = _properties.CharacterCasing;
        }
        public new bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public ToolTipAnchor ToolTipAnchor { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public bool IsModified { get; set; }
        public event EventHandler EditValueChanged;
        /// <summary>
        /// Declared but never raised by TextEdit or the editors derived from it here, so a handler
        /// cannot cancel a change; DevExpress raises it before each change of EditValue and lets
        /// the handler cancel it.
        /// </summary>
        public event ChangingEventHandler EditValueChanging;
        public virtual object EditValue
        {
            get => _editValue;
            set
            {
                if (Equals(_editValue, value) && Text == FormatValue(value)) return;
                _editValue = value;
                _setting = true;
                try { Text = FormatValue(value); } finally { _setting = false; }
                RaiseEditValueChanged();
            }
        }
        protected virtual string FormatValue(object value) => EditorKeys.IsNull(value) ? "" : _properties.DisplayFormat.GetDisplayText(value);
        protected void RaiseEditValueChanged()
        {
            // This is set on every change, including one made by assigning EditValue in code; in
            // DevExpress, IsModified marks a change made by the user.
            IsModified = true;
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            _properties.RaiseEditValueChanged(this);
        }
        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (_setting) return;
            _editValue = Text;
            RaiseEditValueChanged();
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (!e.Handled) EditorKeys.MoveNext(this, e, EnterMoveNextControl);
        }
        public bool DoValidate() { var e = new CancelEventArgs(); OnValidating(e); if (!e.Cancel) OnValidated(EventArgs.Empty); return !e.Cancel; }
        public void Reset() => EditValue = null;
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Multiline = true; ScrollBars = ScrollBars.Vertical; AcceptsReturn = true; }
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
        public bool UseOptimizedRendering { get; set; }
    }

    /// <summary>A text box with buttons on its edge; a button click raises ButtonClick.</summary>
    public class ButtonEdit : TextEdit
    {
        readonly List<Button> _buttons = new List<Button>();
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        protected override void ApplyProperties()
        {
            base.ApplyProperties();
            if (!(base.Properties is RepositoryItemButtonEdit p)) return;
            ((TextBox)this).ReadOnly = p.ReadOnly || p.TextEditStyle != TextEditStyles.Standard;
            foreach (var b in _buttons) { Controls.Remove(b); b.Dispose(); }
            _buttons.Clear();
            foreach (var eb in p.Buttons.Where(x => x.Visible))
            {
                var btn = new Button { Text = string.IsNullOrEmpty(eb.Caption) ? "…" : eb.Caption, Dock = eb.IsLeft ? DockStyle.Left : DockStyle.Right, Width = eb.Width > 0 ? eb.Width : 20, Enabled = eb.Enabled, Tag = eb, Cursor = Cursors.Default, TabStop = false };
                btn.Click += (s, e) => PerformClick((EditorButton)((Button)s).Tag);
                _buttons.Add(btn);
                Controls.Add(btn);
            }
        }
        /// <summary>Raises ButtonClick for the button, as a click on it does.</summary>
        public void PerformClick(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            ButtonPressed?.Invoke(this, e);
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, button);
        }
    }

    /// <summary>A date picker that can also hold no date (EditValue null).</summary>
    public class DateEdit : DateTimePicker, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemDateEdit _properties = new RepositoryItemDateEdit();
        object _editValue;
        bool _setting;
        public DateEdit() { Format = DateTimePickerFormat.Custom; _properties.Changed += (s, e) => ShowValue(); ShowValue(); }
        public RepositoryItemDateEdit Properties => _properties;
        public bool EnterMoveNextControl { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;
        public object EditValue
        {
            get => _editValue;
            set
            {
                object v = EditorKeys.IsNull(value) || value is string t && t.Trim().Length == 0 ? null : value is DateTime ? value : (object)Convert.ToDateTime(value);
                if (Equals(_editValue, v)) return;
                _editValue = v;
                ShowValue();
                EditValueChanged?.Invoke(this, EventArgs.Empty);
                _properties.RaiseEditValueChanged(this);
            }
        }
        public DateTime DateTime
        {
            get => _editValue is DateTime d ? d : DateTime.MinValue;
            set => EditValue = value;
        }
        public override string Text
        {
            get => _editValue is DateTime d ? d.ToString(_properties.DateFormat) : "";
            set { if (string.IsNullOrWhiteSpace(value)) EditValue = null; else if (DateTime.TryParse(value, out var d)) EditValue = d; }
        }
        void ShowValue()
        {
            _setting = true;
            try
            {
                if (_editValue is DateTime d && d >= MinDate && d <= MaxDate) { CustomFormat = _properties.DateFormat; Value = d; }
                else CustomFormat = " ";
                Enabled = Enabled;
            }
            finally { _setting = false; }
            OnTextChanged(EventArgs.Empty);
        }
        protected override void OnValueChanged(EventArgs eventargs)
        {
            base.OnValueChanged(eventargs);
            if (_setting || _properties.ReadOnly) return;
            EditValue = Value;
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (!_properties.ReadOnly && StandIns.DropDownCalendar.IsDropKey(e)) { e.Handled = true; DropDown(); return; }
            if (!_properties.ReadOnly && (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back)) { EditValue = null; e.Handled = true; }
            base.OnKeyDown(e);
            if (!e.Handled) EditorKeys.MoveNext(this, e, EnterMoveNextControl);
        }
        // The drop-down button and its keys open the stand-ins' calendar (StandIns.DropDownCalendar).
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left && StandIns.DropDownCalendar.OnButton(this, e.Location))
            {
                if (!_properties.ReadOnly) { Focus(); DropDown(); }
                return;
            }
            base.OnMouseDown(e);
        }
        void DropDown() =>
            StandIns.DropDownCalendar.Show(this, _editValue as DateTime?, CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek, _properties.ShowToday, _properties.ShowClear,
                d => EditValue = d.HasValue ? (object)(d.Value.Date + DateTime.TimeOfDay) : null);
    }

    public class CheckEdit : CheckBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemCheckEdit _properties;
        public CheckEdit() { _properties = CreateProperties(); _properties.Changed += (s, e) => ApplyProperties(); }
        protected virtual RepositoryItemCheckEdit CreateProperties() => new RepositoryItemCheckEdit();
        public RepositoryItemCheckEdit Properties => _properties;
        protected virtual void ApplyProperties() { if (!string.IsNullOrEmpty(_properties.Caption)) Text = _properties.Caption; AutoCheck = !_properties.ReadOnly; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            // CheckBox.Checked is also true in the indeterminate state, so that state gives
            // ValueChecked here; DevExpress gives ValueGrayed for it.
            get => Checked ? _properties.ValueChecked : _properties.ValueUnchecked;
            set => Checked = !EditorKeys.IsNull(value) && (Equals(value, _properties.ValueChecked) || value is bool b && b || Convert.ToString(value) == Convert.ToString(_properties.ValueChecked));
        }
        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            _properties.RaiseEditValueChanged(this);
        }
    }

    public class ToggleSwitch : CheckEdit
    {
        public ToggleSwitch() { Appearance = System.Windows.Forms.Appearance.Button; ApplyProperties(); }
        protected override RepositoryItemCheckEdit CreateProperties() => new RepositoryItemToggleSwitch();
        public new RepositoryItemToggleSwitch Properties => (RepositoryItemToggleSwitch)base.Properties;
        protected override void ApplyProperties() { base.ApplyProperties(); Text = Checked ? Properties.OnText : Properties.OffText; }
        public bool IsOn { get => Checked; set => Checked = value; }
        public event EventHandler Toggled;
        protected override void OnCheckedChanged(EventArgs e)
        {
            ApplyProperties();
            base.OnCheckedChanged(e);
            Toggled?.Invoke(this, EventArgs.Empty);
        }
    }

    /// <summary>A combo whose items come from Properties.Items; EditValue is the item picked or the text typed.</summary>
    public class ComboBoxEdit : ComboBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemComboBox _properties;
        bool _setting;
        public ComboBoxEdit() { _properties = CreateProperties(); _properties.Changed += (s, e) => ApplyProperties(); }
        protected virtual RepositoryItemComboBox CreateProperties() => new RepositoryItemComboBox();
        public RepositoryItemComboBox Properties => _properties;
        protected virtual void ApplyProperties()
        {
            var sel = EditValue;
            _setting = true;
            try
            {
                DropDownStyle = _properties.TextEditStyle == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                Items.Clear();
                Items.AddRange(_properties.Items.ToArray());
                Enabled = Enabled;
            }
            finally { _setting = false; }
            if (sel != null) SelectValue(sel);
        }
        public bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;
        public event CloseUpEventHandler CloseUp;
        public object EditValue
        {
            get => SelectedIndex >= 0 ? SelectedItem : string.IsNullOrEmpty(Text) ? null : Text;
            set => SelectValue(value);
        }
        void SelectValue(object value)
        {
            if (EditorKeys.IsNull(value)) { SelectedIndex = -1; if (DropDownStyle != ComboBoxStyle.DropDownList) Text = ""; return; }
            int i = Items.IndexOf(value);
            if (i < 0) for (int k = 0; k < Items.Count; k++) if (Convert.ToString(Items[k]) == Convert.ToString(value)) { i = k; break; }
            if (i >= 0) SelectedIndex = i;
            else if (DropDownStyle != ComboBoxStyle.DropDownList) { SelectedIndex = -1; Text = Convert.ToString(value); }
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (_setting) return;
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            _properties.RaiseEditValueChanged(this);
        }
        protected override void OnTextUpdate(EventArgs e)
        {
            base.OnTextUpdate(e);
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
        protected override void OnDropDownClosed(EventArgs e)
        {
            base.OnDropDownClosed(e);
            var ce = new CloseUpEventArgs(EditValue);
            CloseUp?.Invoke(this, ce);
            _properties.RaiseCloseUp(this, ce);
        }
        /// <summary>
        /// ReadOnly here only swallows typed characters; the list can still be opened and an item
        /// picked with the mouse or the arrow keys. A read-only DevExpress ComboBoxEdit does not
        /// let the user change its value.
        /// </summary>
        protected override void OnKeyPress(KeyPressEventArgs e) { if (ReadOnly) e.Handled = true; base.OnKeyPress(e); }
        protected override void OnKeyDown(KeyEventArgs e) { base.OnKeyDown(e); if (!e.Handled) EditorKeys.MoveNext(this, e, EnterMoveNextControl); }
    }

    public class ImageComboBoxEdit : ComboBoxEdit
    {
        protected override RepositoryItemComboBox CreateProperties() => new RepositoryItemImageComboBox();
        public new RepositoryItemImageComboBox Properties => (RepositoryItemImageComboBox)base.Properties;
    }

    /// <summary>
    /// A drop-down list on Properties.DataSource; EditValue is the ValueMember of the row picked and
    /// Text its DisplayMember (an assignment to Text is not in effect). The row for a value is found in
    /// the data source itself, so the value holds also before the control is shown.
    /// </summary>
    public class LookUpEditBase : ComboBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemLookUpEditBase _properties;
        object _editValue;
        bool _setting;
        public LookUpEditBase() { DropDownStyle = ComboBoxStyle.DropDownList; _properties = CreateProperties(); _properties.Changed += (s, e) => Rebind(); }
        protected virtual RepositoryItemLookUpEditBase CreateProperties() => new RepositoryItemLookUpEdit();
        public RepositoryItemLookUpEditBase Properties => _properties;
        public bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }
        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        public event CloseUpEventHandler CloseUp;
        public event ChangingEventHandler EditValueChanging;

        void Rebind()
        {
            _setting = true;
            try
            {
                var src = _properties.DataSource;
                DataSource = null;
                Items.Clear();
                var rows = _properties.Rows;
                if (rows != null)
                    foreach (var r in rows) Items.Add(Convert.ToString(RepositoryItemLookUpEditBase.Field(r, string.IsNullOrEmpty(_properties.DisplayMember) ? _properties.ValueMember : _properties.DisplayMember)));
                ShowEditValue();
            }
            finally { _setting = false; }
        }
        void ShowEditValue()
        {
            bool was = _setting; _setting = true;
            try
            {
                int i = _properties.IndexOfKey(_editValue);
                SelectedIndex = i < Items.Count ? i : -1;
            }
            finally { _setting = was; }
        }
        public object EditValue
        {
            get => _editValue;
            set
            {
                if (Equals(_editValue, value)) return;
                var ch = new ChangingEventArgs(_editValue, value);
                EditValueChanging?.Invoke(this, ch);
                if (ch.Cancel) return;
                _editValue = value;
                ShowEditValue();
                RaiseChanged();
            }
        }
        void RaiseChanged()
        {
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            _properties.RaiseEditValueChanged(this);
        }
        public override string Text
        {
            get
            {
                string t = EditorKeys.IsNull(_editValue) ? "" : _properties.GetRowByKeyValue(_editValue) != null ? _properties.GetDisplayText(_editValue) : "";
                if (CustomDisplayText != null) { var e = new CustomDisplayTextEventArgs(_editValue, t); CustomDisplayText(this, e); t = e.DisplayText; }
                return t ?? "";
            }
            set { }
        }
        /// <summary>The data-source row of EditValue (a DataRowView for tables), or null.</summary>
        public object GetSelectedDataRow() => EditorKeys.IsNull(_editValue) ? null : _properties.GetRowByKeyValue(_editValue);
        public object GetColumnValue(string fieldName) => RepositoryItemLookUpEditBase.Field(GetSelectedDataRow(), fieldName);
        public int ItemIndex { get => _properties.IndexOfKey(_editValue); set => EditValue = _properties.GetKeyValue(value); }
        public void ShowPopup() { if (IsHandleCreated) DroppedDown = true; }
        public void ClosePopup() { if (IsHandleCreated) DroppedDown = false; }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (_setting || SelectedIndex < 0) return;
            var v = _properties.GetKeyValue(SelectedIndex);
            if (!Equals(v, _editValue)) { _editValue = v; RaiseChanged(); }
        }
        protected override void OnDropDownClosed(EventArgs e)
        {
            base.OnDropDownClosed(e);
            var ce = new CloseUpEventArgs(EditValue);
            CloseUp?.Invoke(this, ce);
            _properties.RaiseCloseUp(this, ce);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (!ReadOnly && e.KeyCode == Keys.Delete && _properties.AllowNullInput != DefaultBoolean.False) { EditValue = null; e.Handled = true; }
            base.OnKeyDown(e);
            if (!e.Handled) EditorKeys.MoveNext(this, e, EnterMoveNextControl);
        }
        protected override void OnMouseDown(MouseEventArgs e) { if (!ReadOnly) base.OnMouseDown(e); }
        public void PerformClick(EditorButton button) { var e = new ButtonPressedEventArgs(button); ButtonClick?.Invoke(this, e); _properties.RaiseButtonClick(this, button); }
    }

    public class LookUpEdit : LookUpEditBase
    {
        protected override RepositoryItemLookUpEditBase CreateProperties() => new RepositoryItemLookUpEdit();
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)base.Properties;
    }
    public class GridLookUpEditBase : LookUpEditBase
    {
        protected override RepositoryItemLookUpEditBase CreateProperties() => new RepositoryItemGridLookUpEdit();
        public new RepositoryItemGridLookUpEditBase Properties => (RepositoryItemGridLookUpEditBase)base.Properties;
    }
    public class GridLookUpEdit : GridLookUpEditBase
    {
        protected override RepositoryItemLookUpEditBase CreateProperties() => new RepositoryItemGridLookUpEdit();
        public new RepositoryItemGridLookUpEdit Properties => (RepositoryItemGridLookUpEdit)base.Properties;
    }
    public class SearchLookUpEdit : GridLookUpEditBase
    {
        protected override RepositoryItemLookUpEditBase CreateProperties() => new RepositoryItemSearchLookUpEdit();
        public new RepositoryItemSearchLookUpEdit Properties => (RepositoryItemSearchLookUpEdit)base.Properties;
    }

    /// <summary>
    /// A combo whose items carry a check: picking an item toggles it. EditValue is the checked values
    /// joined by the separator ("a, b"), Text their descriptions.
    /// </summary>
    public class CheckedComboBoxEdit : ComboBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemCheckedComboBoxEdit _properties = new RepositoryItemCheckedComboBoxEdit();
        bool _setting;
        public CheckedComboBoxEdit() { DropDownStyle = ComboBoxStyle.DropDownList; _properties.Changed += (s, e) => Refill(); }
        public RepositoryItemCheckedComboBoxEdit Properties => _properties;
        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;
        public event CloseUpEventHandler CloseUp;
        public bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        string Sep => _properties.SeparatorChar + " ";
        void Refill()
        {
            _setting = true;
            try { Items.Clear(); Items.AddRange(_properties.Items.Select(i => (object)i).ToArray()); SelectedIndex = -1; }
            finally { _setting = false; }
            Invalidate();
        }
        public object EditValue
        {
            get { var v = _properties.Items.GetCheckedValues(); return v.Count == 0 ? null : string.Join(Sep, v.Select(Convert.ToString)); }
            set
            {
                var parts = EditorKeys.IsNull(value) ? new string[0] : Convert.ToString(value).Split(_properties.SeparatorChar).Select(s => s.Trim()).ToArray();
                foreach (var i in _properties.Items) i.CheckState = parts.Contains(Convert.ToString(i.Value)) ? CheckState.Checked : CheckState.Unchecked;
                RaiseChanged();
            }
        }
        public override string Text
        {
            get => string.Join(Sep, _properties.Items.Where(i => i.CheckState == CheckState.Checked).Select(i => i.ToString()));
            set { }
        }
        public void CheckAll() { foreach (var i in _properties.Items) i.CheckState = CheckState.Checked; RaiseChanged(); }
        public void SetEditValue(object value) => EditValue = value;
        public void RefreshEditValue() => RaiseChanged();
        void RaiseChanged()
        {
            Invalidate();
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            _properties.RaiseEditValueChanged(this);
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (_setting || SelectedIndex < 0 || ReadOnly) return;
            var it = _properties.Items[SelectedIndex];
            it.CheckState = it.CheckState == CheckState.Checked ? CheckState.Unchecked : CheckState.Checked;
            _setting = true; try { SelectedIndex = -1; } finally { _setting = false; }
            RaiseChanged();
        }
        protected override void OnDropDownClosed(EventArgs e)
        {
            base.OnDropDownClosed(e);
            var ce = new CloseUpEventArgs(EditValue);
            CloseUp?.Invoke(this, ce);
            _properties.RaiseCloseUp(this, ce);
        }
    }

    /// <summary>A set of radio buttons from Properties.Items; EditValue is the Value of the one picked.</summary>
    public class RadioGroup : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemRadioGroup _properties = new RepositoryItemRadioGroup();
        readonly List<RadioButton> _buttons = new List<RadioButton>();
        int _selectedIndex = -1;
        bool _setting;
        public RadioGroup() { _properties.Changed += (s, e) => BuildButtons(); }
        public RepositoryItemRadioGroup Properties => _properties;
        public event EventHandler SelectedIndexChanged;
        public event EventHandler EditValueChanged;
        public bool ReadOnly { get => _properties.ReadOnly; set => _properties.ReadOnly = value; }
        public bool EnterMoveNextControl { get; set; }
        public int SelectedIndex
        {
            get => _selectedIndex;
            set
            {
                if (value < -1 || value >= _properties.Items.Count) value = -1;
                if (_selectedIndex == value) return;
                _selectedIndex = value;
                _setting = true;
                try { for (int i = 0; i < _buttons.Count; i++) _buttons[i].Checked = i == value; } finally { _setting = false; }
                SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
                EditValueChanged?.Invoke(this, EventArgs.Empty);
                _properties.RaiseEditValueChanged(this);
            }
        }
        public object EditValue
        {
            get => _selectedIndex >= 0 && _selectedIndex < _properties.Items.Count ? _properties.Items[_selectedIndex].Value : null;
            set => SelectedIndex = _properties.Items.GetItemIndexByValue(value);
        }
        public override string Text
        {
            get => _selectedIndex >= 0 && _selectedIndex < _properties.Items.Count ? _properties.Items[_selectedIndex].Description : "";
            set { }
        }
        void BuildButtons()
        {
            foreach (var b in _buttons) { Controls.Remove(b); b.Dispose(); }
            _buttons.Clear();
            for (int i = 0; i < _properties.Items.Count; i++)
            {
                var it = _properties.Items[i];
                var rb = new RadioButton { Text = it.Description, Enabled = it.Enabled && !_properties.ReadOnly, Checked = i == _selectedIndex, Tag = i, AutoCheck = false };
                rb.Click += (s, e) => { if (!ReadOnly) SelectedIndex = (int)((RadioButton)s).Tag; };
                _buttons.Add(rb);
                Controls.Add(rb);
            }
            if (_selectedIndex >= _properties.Items.Count) _selectedIndex = -1;
            LayoutButtons();
        }
        void LayoutButtons()
        {
            int n = _buttons.Count;
            if (n == 0) return;
            int cols = _properties.Columns > 0 ? Math.Min(_properties.Columns, n) : n;
            int rows = (n + cols - 1) / cols;
            int w = Math.Max(1, ClientSize.Width / cols), h = Math.Max(1, ClientSize.Height / rows);
            for (int i = 0; i < n; i++) _buttons[i].SetBounds((i % cols) * w, (i / cols) * h, w, h);
        }
        protected override void OnResize(EventArgs eventargs) { base.OnResize(eventargs); LayoutButtons(); }
    }

    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public int ItemCount => Items.Count;
        public bool MultiColumn2 { get; set; }
        /// <summary>The value of the item: its ValueMember field, CheckedListBoxItem.Value, or the item.</summary>
        public object GetItemValue(int index)
        {
            if (index < 0 || index >= Items.Count) return null;
            var it = Items[index];
            if (it is CheckedListBoxItem c) return c.Value;
            return string.IsNullOrEmpty(ValueMember) ? it : RepositoryItemLookUpEditBase.Field(it, ValueMember);
        }
        public string GetItemText(int index) => index >= 0 && index < Items.Count ? GetItemText(Items[index]) : "";
        public void CheckAll() { for (int i = 0; i < Items.Count; i++) SetItemChecked(i, true); }
        public void UnCheckAll() { for (int i = 0; i < Items.Count; i++) SetItemChecked(i, false); }
        public List<object> CheckedItemsValues => Enumerable.Range(0, Items.Count).Where(GetItemChecked).Select(GetItemValue).ToList();
    }

    /// <summary>A picture box; EditValue may be an Image or the bytes of one.</summary>
    public class PictureEdit : PictureBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemPictureEdit _properties = new RepositoryItemPictureEdit();
        object _editValue;
        public PictureEdit() { _properties.Changed += (s, e) => ApplyProperties(); }
        public RepositoryItemPictureEdit Properties => _properties;
        public event EventHandler EditValueChanged;
        void ApplyProperties()
        {
            switch (_properties.SizeMode)
            {
                case PictureSizeMode.Stretch: SizeMode = PictureBoxSizeMode.StretchImage; break;
                case PictureSizeMode.Zoom:
                // Squeeze maps to Zoom, which also enlarges an image smaller than the control;
                // DevExpress Squeeze shows a small image at its own size and only shrinks one that
                // is too large.
                case PictureSizeMode.Squeeze: SizeMode = PictureBoxSizeMode.Zoom; break;
                default: SizeMode = PictureBoxSizeMode.Normal; break;
            }
        }
        public object EditValue
        {
            get => _editValue;
            set
            {
                _editValue = value;
                if (value is Image img) Image = img;
                else if (value is byte[] bytes && bytes.Length > 0)
                {
                    try { Image = Image.FromStream(new System.IO.MemoryStream(bytes)); } catch (ArgumentException) { Image = null; }
                }
                else Image = null;
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
    }

    public class ProgressBarControl : ProgressBar, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemProgressBar _properties;
        public ProgressBarControl() { _properties = CreateProperties(); _properties.Changed += (s, e) => { Minimum = _properties.Minimum; Maximum = _properties.Maximum; }; }
        protected virtual RepositoryItemProgressBar CreateProperties() => new RepositoryItemProgressBar();
        public RepositoryItemProgressBar Properties => _properties;
        public int Position { get => Value; set => Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        public object EditValue { get => Position; set => Position = EditorKeys.IsNull(value) ? Minimum : Convert.ToInt32(value); }
        public void Increment(int value) => Position += value;
        public void PerformStep() => Position += _properties.Step;
    }
    public class MarqueeProgressBarControl : ProgressBarControl
    {
        public MarqueeProgressBarControl() { Style = ProgressBarStyle.Marquee; }
        protected override RepositoryItemProgressBar CreateProperties() => new RepositoryItemMarqueeProgressBar();
        public new RepositoryItemMarqueeProgressBar Properties => (RepositoryItemMarqueeProgressBar)base.Properties;
        public new object EditValue { get => Text; set => Text = Convert.ToString(value); }
    }

    /// <summary>A link; a click raises OpenLink and, when not handled, opens EditValue.</summary>
    public class HyperLinkEdit : LinkLabel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        readonly RepositoryItemHyperLinkEdit _properties = new RepositoryItemHyperLinkEdit();
        public RepositoryItemHyperLinkEdit Properties => _properties;
        public event OpenLinkEventHandler OpenLink;
        public event EventHandler EditValueChanged;
        public object EditValue { get => Text; set { Text = Convert.ToString(value); EditValueChanged?.Invoke(this, EventArgs.Empty); } }
        protected override void OnLinkClicked(LinkLabelLinkClickedEventArgs e)
        {
            base.OnLinkClicked(e);
            if (_properties.ReadOnly) return;
            var oe = new OpenLinkEventArgs(EditValue);
            OpenLink?.Invoke(this, oe);
            if (!oe.Handled && !_properties.RaiseOpenLink(this, oe) && !EditorKeys.IsNull(oe.EditValue))
                try { System.Diagnostics.Process.Start(Convert.ToString(oe.EditValue)); } catch (Exception) { }
        }
    }

    public class SpinEdit : TextEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemSpinEdit();
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)base.Properties;
        /// <summary>
        /// No spin buttons are shown, unlike a DevExpress SpinEdit, which has up and down buttons.
        /// Value is the text read as a decimal, and 0 when the text does not parse.
        /// </summary>
        public decimal Value { get => decimal.TryParse(Text, out var d) ? d : 0m; set => EditValue = value; }
    }

    /// <summary>Holds a filter criterion; shown as its text.</summary>
    public class FilterControl : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        DevExpress.Data.Filtering.CriteriaOperator _criteria;
        /// <summary>
        /// The control only keeps the criterion and shows its text; a DevExpress FilterControl lets
        /// the user build and edit the filter as a tree of conditions.
        /// </summary>
        public DevExpress.Data.Filtering.CriteriaOperator FilterCriteria
        {
            get => _criteria;
            set { _criteria = value; Text = value?.ToString() ?? ""; FilterChanged?.Invoke(this, EventArgs.Empty); }
        }
        public event EventHandler FilterChanged;
        public string FilterString { get => _criteria?.ToString() ?? ""; set => FilterCriteria = DevExpress.Data.Filtering.CriteriaOperator.Parse(value); }
    }
}
