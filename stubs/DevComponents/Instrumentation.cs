// Stand-in for DevComponents Instrumentation (commercial, not served): a knob gauge that holds its
// Value between MinValue and MaxValue and shows it.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.Instrumentation.Primitives
{
    public class LinearGradientColorTable
    {
        public LinearGradientColorTable() { }
        public LinearGradientColorTable(Color start, Color end) { Start = start; End = end; }
        public Color Start { get; set; }
        public Color End { get; set; }
        public int GradientAngle { get; set; }
    }
}

namespace DevComponents.Instrumentation
{
    using DevComponents.Instrumentation.Primitives;

    public class KnobColorTable
    {
        public LinearGradientColorTable KnobIndicatorColor { get; set; }
        public LinearGradientColorTable MaxZoneIndicatorColor { get; set; }
        public LinearGradientColorTable MinZoneIndicatorColor { get; set; }
    }

    public class KnobControl : Control
    {
        public KnobControl() { SetStyle(ControlStyles.SupportsTransparentBackColor, true); }
        private decimal _value, _min, _max = 100;

        public decimal Value { get => _value; set { _value = Math.Max(_min, Math.Min(_max, value)); Invalidate(); } }
        public decimal MinValue { get => _min; set { _min = value; Invalidate(); } }
        public decimal MaxValue { get => _max; set { _max = value; Invalidate(); } }
        public decimal MinorTickAmount { get; set; }
        public bool AllowDecimalValueSelection { get; set; }
        public KnobColorTable KnobColor { get; set; }
        public eKnobStyle KnobStyle { get; set; }
        public bool ReadOnly { get; set; }
        public int StartAngle { get; set; }
        public int SweepAngle { get; set; }

        /// <summary>
        /// Draws only the value, rounded to a whole number and centred; unlike DotNetBar's knob, it
        /// draws no dial, so the style, colours, angles and ticks go unused.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
            using (var b = new SolidBrush(ForeColor))
                e.Graphics.DrawString(_value.ToString("0"), Font, b, ClientRectangle, sf);
        }
    }
}
