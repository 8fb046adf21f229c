// Part of the stand-ins for DevExpress and DevComponents (commercial, not served), compiled into both:
// the drop-down calendar of their date editors. Mono's own drop-down calendar of DateTimePicker draws no
// day numbers and a day picked in it does not reach the value, so the editors drop this one down instead:
// the month's days under the weekday names, arrows to the months around, Today and Clear when shown.
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace StandIns
{
    internal sealed class DropDownCalendar : Control
    {
        private readonly int _cell, _row, _header, _names, _footer;
        private readonly DayOfWeek _firstDay;
        private readonly DateTime? _selected;
        private readonly bool _today, _clear;
        private readonly Action<DateTime?> _picked;
        private DateTime _month;
        private ToolStripDropDown _dropDown;
        [ThreadStatic] private static ToolStripDropDown _last;

        private DropDownCalendar(Font font, DateTime? selected, DayOfWeek firstDay, bool today, bool clear, Action<DateTime?> picked)
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint, true);
            Font = font;
            BackColor = SystemColors.Window;
            _selected = selected;
            _firstDay = firstDay;
            _today = today;
            _clear = clear;
            _picked = picked;
            var shown = selected ?? DateTime.Today;
            _month = new DateTime(shown.Year, shown.Month, 1);
            // Cells as wide as the widest weekday name in the editor's font.
            var names = CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames;
            int widest = 0;
            foreach (var n in names) widest = Math.Max(widest, TextRenderer.MeasureText(n, font).Width);
            _cell = Math.Max(28, widest + 4);
            _row = _names = Math.Max(20, font.Height + 4);
            _header = _footer = _row + 6;
            Size = new Size(7 * _cell, _header + _names + 6 * _row + (today || clear ? _footer : 0));
        }

        /// <summary>The drop-down button at the right of a date editor: a click there drops the calendar down.</summary>
        internal static bool OnButton(Control editor, Point at) => at.X >= editor.Width - SystemInformation.VerticalScrollBarWidth - 4;

        /// <summary>Alt+Down and F4 drop the calendar down, as in the real editors.</summary>
        internal static bool IsDropKey(KeyEventArgs e) => e.KeyCode == Keys.F4 || (e.Alt && e.KeyCode == Keys.Down);

        /// <summary>Shows the calendar under the editor; picked gets the day chosen, or null for Clear.</summary>
        internal static void Show(Control editor, DateTime? selected, DayOfWeek firstDay, bool today, bool clear, Action<DateTime?> picked)
        {
            // Mono's message loop still reaches a drop-down just closed: the one before goes when the next opens.
            _last?.Dispose();
            var calendar = new DropDownCalendar(editor.Font, selected, firstDay, today, clear, picked);
            var host = new ToolStripControlHost(calendar) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false, Size = calendar.Size };
            var dropDown = new ToolStripDropDown { Padding = Padding.Empty, AutoClose = true };
            dropDown.Items.Add(host);
            calendar._dropDown = _last = dropDown;
            // Mono's ToolStripControlHost disposes its control from the finalizer thread, which fails:
            // the drop-down is disposed on this thread instead, when the next opens or the editor goes.
            GC.SuppressFinalize(host);
            editor.Disposed += (s, e) => dropDown.Dispose();
            dropDown.Show(editor, new Point(0, editor.Height));
            calendar.Focus();
        }

        private DateTime FirstShown
        {
            get
            {
                int back = ((int)_month.DayOfWeek - (int)_firstDay + 7) % 7;
                return _month.AddDays(-back);
            }
        }

        private Rectangle DayRect(int index) => new Rectangle(index % 7 * _cell, _header + _names + index / 7 * _row, _cell, _row);
        private Rectangle PreviousRect => new Rectangle(0, 0, _cell, _header);
        private Rectangle NextRect => new Rectangle(Width - _cell, 0, _cell, _header);
        private Rectangle TodayRect => new Rectangle(0, Height - _footer, _clear ? Width / 2 : Width, _footer);
        private Rectangle ClearRect => new Rectangle(_today ? Width / 2 : 0, Height - _footer, _today ? Width - Width / 2 : Width, _footer);

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            var culture = CultureInfo.CurrentCulture;
            const TextFormatFlags centred = TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix;
            using (var bold = new Font(Font, FontStyle.Bold))
            {
                g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, Width, _header);
                TextRenderer.DrawText(g, culture.TextInfo.ToTitleCase(_month.ToString("MMMM yyyy", culture)), bold, new Rectangle(0, 0, Width, _header), SystemColors.ActiveCaptionText, centred);
                TextRenderer.DrawText(g, "<", bold, PreviousRect, SystemColors.ActiveCaptionText, centred);
                TextRenderer.DrawText(g, ">", bold, NextRect, SystemColors.ActiveCaptionText, centred);
                for (int i = 0; i < 7; i++)
                {
                    string name = culture.DateTimeFormat.GetAbbreviatedDayName((DayOfWeek)(((int)_firstDay + i) % 7));
                    TextRenderer.DrawText(g, name, Font, new Rectangle(i * _cell, _header, _cell, _names), SystemColors.GrayText, centred);
                }
                g.DrawLine(SystemPens.ControlDark, 2, _header + _names - 1, Width - 3, _header + _names - 1);
                var day = FirstShown;
                for (int i = 0; i < 42; i++, day = day.AddDays(1))
                {
                    var r = DayRect(i);
                    var fore = day.Month == _month.Month ? SystemColors.WindowText : SystemColors.GrayText;
                    if (_selected.HasValue && day == _selected.Value.Date) { g.FillRectangle(SystemBrushes.Highlight, r); fore = SystemColors.HighlightText; }
                    if (day == DateTime.Today) g.DrawRectangle(Pens.Red, r.X + 1, r.Y + 1, r.Width - 3, r.Height - 3);
                    TextRenderer.DrawText(g, day.Day.ToString(culture), Font, r, fore, centred);
                }
                if (_today || _clear) g.DrawLine(SystemPens.ControlDark, 2, Height - _footer, Width - 3, Height - _footer);
                if (_today) TextRenderer.DrawText(g, "Oggi", bold, TodayRect, SystemColors.WindowText, centred);
                if (_clear) TextRenderer.DrawText(g, "Cancella", bold, ClearRect, SystemColors.WindowText, centred);
            }
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (PreviousRect.Contains(e.Location)) { _month = _month.AddMonths(-1); Invalidate(); return; }
            if (NextRect.Contains(e.Location)) { _month = _month.AddMonths(1); Invalidate(); return; }
            if ((_today || _clear) && e.Y >= Height - _footer)
            {
                if (_today && TodayRect.Contains(e.Location)) Pick(DateTime.Today);
                else if (_clear && ClearRect.Contains(e.Location)) Pick(null);
                return;
            }
            for (int i = 0; i < 42; i++)
                if (DayRect(i).Contains(e.Location)) { Pick(FirstShown.AddDays(i)); return; }
        }

        protected override bool IsInputKey(Keys keyData) => keyData == Keys.Escape || base.IsInputKey(keyData);

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Escape) _dropDown?.Close();
        }

        private void Pick(DateTime? day)
        {
            _dropDown?.Close();
            _picked(day);
        }
    }
}
