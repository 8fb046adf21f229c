// Stand-in for DevComponents Editors (commercial, not served): input controls on NumericUpDown and
// DateTimePicker; they hold what the user types or picks.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.Editors
{
    /// <summary>Settings of a button inside an input control; the owner is told of each change.</summary>
    public class InputButtonSettings
    {
        private readonly Action _changed;
        private bool _visible, _enabled = true;
        private Image _image;

        public InputButtonSettings() { }
        internal InputButtonSettings(Action changed) { _changed = changed; }

        public bool Visible { get => _visible; set { _visible = value; _changed?.Invoke(); } }
        public bool Enabled { get => _enabled; set { _enabled = value; _changed?.Invoke(); } }
        public Image Image { get => _image; set { _image = value; _changed?.Invoke(); } }
        public string Tooltip { get; set; }
        public eShortcut Shortcut { get; set; }
        public string Text { get; set; }
    }

    /// <summary>An item of a ComboBoxEx; shows its Text.</summary>
    public class ComboItem : Component
    {
        public ComboItem() { }
        public ComboItem(string text) { Text = text; }
        public string Text { get; set; } = "";
        public object Tag { get; set; }
        public override string ToString() => Text;
    }

    /// <summary>
    /// The number inputs' common part. What the user types is the value as soon as it is read or the
    /// control is left. Mono marks typed text as a user edit only when its last reformat changed the
    /// text (else the next keystroke just clears its flag), so a typed value was lost until Enter.
    /// </summary>
    public abstract class NumericInputBase : NumericUpDown
    {
        private bool _formatting;

        protected override void UpdateEditText()
        {
            _formatting = true;
            try { base.UpdateEditText(); }
            finally { _formatting = false; }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!_formatting) UserEdit = true;
            base.OnTextChanged(e);
        }

        protected override void OnLeave(EventArgs e)
        {
            if (UserEdit) ValidateEditText();
            base.OnLeave(e);
        }
    }

    /// <summary>Whole number input.</summary>
    public class IntegerInput : NumericInputBase
    {
        public IntegerInput() { Minimum = int.MinValue; Maximum = int.MaxValue; DecimalPlaces = 0; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonFreeText { get; } = new InputButtonSettings();
        public new int Value { get => (int)base.Value; set => base.Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        public int MinValue { get => (int)Minimum; set => Minimum = value; }
        public int MaxValue { get => (int)Maximum; set => Maximum = value; }
    }

    /// <summary>Decimal number input (two decimals shown).</summary>
    public class DoubleInput : NumericInputBase
    {
        public DoubleInput() { Minimum = -1000000000000m; Maximum = 1000000000000m; DecimalPlaces = 2; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonCalculator { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonClear { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom2 { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonFreeText { get; } = new InputButtonSettings();
        public new double Value { get => (double)base.Value; set => base.Value = Math.Max(Minimum, Math.Min(Maximum, (decimal)value)); }
        public new double Increment { get => (double)base.Increment; set => base.Increment = (decimal)value; }
        public double MinValue { get => (double)Minimum; set => Minimum = (decimal)value; }
        public double MaxValue { get => (double)Maximum; set => Maximum = (decimal)value; }
    }
}

namespace DevComponents.Editors.DateTimeAdv
{
    /// <summary>Settings of the drop-down calendar.</summary>
    public class MonthCalendarItem
    {
        public DateTime[] AnnuallyMarkedDates { get; set; } = new DateTime[0];
        public DateTime[] MarkedDates { get; set; } = new DateTime[0];
        public DateTime[] MonthlyMarkedDates { get; set; } = new DateTime[0];
        public DayOfWeek[] WeeklyMarkedDays { get; set; } = new DayOfWeek[0];
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle CommandsBackgroundStyle { get; } = new ElementStyle();
        public ElementStyle NavigationBackgroundStyle { get; } = new ElementStyle();
        public Size CalendarDimensions { get; set; } = new Size(1, 1);
        public bool ClearButtonVisible { get; set; }
        public DateTime DisplayMonth { get; set; }
        public DayOfWeek FirstDayOfWeek { get; set; }
        public bool TodayButtonVisible { get; set; }
    }

    /// <summary>
    /// Date input. Value may hold a date the picker cannot show (such as DateTime.MinValue, the empty
    /// value); then the box shows blank until the user picks a date.
    /// </summary>
    public class DateTimeInput : DateTimePicker, ISupportInitialize
    {
        private DateTime _value = DateTime.MinValue;
        private bool _setting, _raised;

        public DateTimeInput() { ShowEmpty(); }

        public new DateTime Value
        {
            get => _value;
            set
            {
                _value = value;
                if (value >= MinDate && value <= MaxDate)
                {
                    _setting = true;
                    try { Format = DateTimePickerFormat.Short; base.Value = value; }
                    finally { _setting = false; }
                }
                else ShowEmpty();
            }
        }

        private void ShowEmpty() { Format = DateTimePickerFormat.Custom; CustomFormat = " "; }

        protected override void OnValueChanged(EventArgs e)
        {
            if (!_setting) { _value = base.Value; Format = DateTimePickerFormat.Short; }
            _raised = true;
            base.OnValueChanged(e);
        }

        // A date picked in the calendar while the box is blank is taken even if the picker held it already.
        protected override void OnCloseUp(EventArgs e)
        {
            if (Format == DateTimePickerFormat.Custom && !_setting) { _value = base.Value; Format = DateTimePickerFormat.Short; }
            base.OnCloseUp(e);
        }

        // The drop-down button and its keys open the stand-ins' calendar (StandIns.DropDownCalendar).
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left && StandIns.DropDownCalendar.OnButton(this, e.Location)) { Focus(); DropDown(); return; }
            base.OnMouseDown(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (StandIns.DropDownCalendar.IsDropKey(e)) { e.Handled = true; DropDown(); return; }
            base.OnKeyDown(e);
        }

        private void DropDown()
        {
            DateTime? shown = _value >= MinDate && _value <= MaxDate ? _value : (DateTime?)null;
            StandIns.DropDownCalendar.Show(this, shown, MonthCalendar.FirstDayOfWeek, MonthCalendar.TodayButtonVisible, MonthCalendar.ClearButtonVisible, Pick);
        }

        /// <summary>A day picked in the calendar (null: Clear) becomes the value and raises ValueChanged.</summary>
        private void Pick(DateTime? day)
        {
            var value = day.HasValue ? day.Value.Date + _value.TimeOfDay : DateTime.MinValue;
            if (value == _value) return;
            _raised = false;
            Value = value;
            if (!_raised) base.OnValueChanged(EventArgs.Empty);
        }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public InputButtonSettings ButtonClear { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonCustom2 { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonDropDown { get; } = new InputButtonSettings();
        public InputButtonSettings ButtonFreeText { get; } = new InputButtonSettings();
        public Color DisabledBackColor { get; set; }
        public bool FocusHighlightEnabled { get; set; }
        public bool IsPopupCalendarOpen { get; set; }
        public MonthCalendarItem MonthCalendar { get; } = new MonthCalendarItem();
        public eDotNetBarStyle Style { get; set; }
        public string WatermarkText { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
