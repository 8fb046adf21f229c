// Stand-in for DevExpress (commercial, not served): XtraCharts. Written from the callers in this
// repository. The chart keeps its series, points and titles and paints them simply: the title,
// then a bar for each point of each series, scaled to the largest value.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraCharts
{
    public enum ViewType { Bar, Pie, Line, Area, Doughnut, StackedBar, Point }
    public enum LegendAlignmentHorizontal { Left, LeftOutside, Center, Right, RightOutside }
    public enum LegendAlignmentVertical { Top, TopOutside, Center, Bottom, BottomOutside }
    public enum LegendDirection { TopToBottom, BottomToTop, LeftToRight, RightToLeft }
    public enum PieExplodeMode { None, All, MinValue, MaxValue, UseFilters, UsePoints, Others }
    public enum PieSeriesLabelPosition { Inside, Outside, TwoColumns, Radial, Tangent }
    public enum ResolveOverlappingMode { None, Default, HideOverlapped, JustifyAroundPoint, JustifyAllAroundPoint }
    public enum DataFilterCondition { Equal, NotEqual, GreaterThan, GreaterThanOrEqual, LessThan, LessThanOrEqual }
    public enum SeriesPointKey { Argument, Value_1, Value_2, Value_3, Value_4 }

    public class ChartTitle
    {
        public string Text { get; set; }
        public Font Font { get; set; }
        public int Indent { get; set; }
        public Color TextColor { get; set; }
    }
    public class ChartTitleCollection : List<ChartTitle>
    {
        public void AddRange(ChartTitle[] t) { base.AddRange(t); }
    }
    public class Legend
    {
        public LegendAlignmentHorizontal AlignmentHorizontal { get; set; }
        public LegendAlignmentVertical AlignmentVertical { get; set; }
        public LegendDirection Direction { get; set; }
        public bool EquallySpacedItems { get; set; }
        public Font Font { get; set; }
        public string Name { get; set; }
        public int TextOffset { get; set; }
        public DefaultBoolean Visibility { get; set; }
    }
    public class SeriesPoint
    {
        public SeriesPoint() { }
        public SeriesPoint(object argument, params double[] values) { Argument = Convert.ToString(argument); Values = values; }
        public SeriesPoint(object argument, params object[] values) { Argument = Convert.ToString(argument); Values = values.Select(v => Convert.ToDouble(v)).ToArray(); }
        public string Argument { get; set; }
        public double[] Values { get; set; } = new double[0];
        public Color Color { get; set; }
    }
    public class SeriesPointCollection : List<SeriesPoint>
    {
        public void AddRange(SeriesPoint[] p) { base.AddRange(p); }
    }
    public class SeriesPointFilter
    {
        public SeriesPointFilter() { }
        public SeriesPointFilter(SeriesPointKey key, DataFilterCondition condition, object value) { Key = key; Condition = condition; Value = value; }
        public SeriesPointKey Key { get; set; }
        public DataFilterCondition Condition { get; set; }
        public object Value { get; set; }
    }
    public class SeriesLabelBase
    {
        public string TextPattern { get; set; }
        public Font Font { get; set; }
        public DefaultBoolean Visible { get; set; }
    }
    public class PieSeriesLabel : SeriesLabelBase
    {
        public int ColumnIndent { get; set; }
        public int LineLength { get; set; }
        public PieSeriesLabelPosition Position { get; set; }
        public int ResolveOverlappingMinIndent { get; set; }
        public ResolveOverlappingMode ResolveOverlappingMode { get; set; }
    }
    public class SeriesViewBase
    {
        public Color Color { get; set; }
    }
    public class SideBySideBarSeriesView : SeriesViewBase
    {
        public double BarWidth { get; set; } = 0.6;
    }
    public class PieSeriesView : SeriesViewBase
    {
        public PieExplodeMode ExplodeMode { get; set; }
        public int ExplodedDistancePercentage { get; set; }
        public List<SeriesPointFilter> ExplodedPointsFilters { get; } = new List<SeriesPointFilter>();
        public bool RuntimeExploding { get; set; }
    }
    public class LineSeriesView : SeriesViewBase { }
    public class Series
    {
        public Series() : this("", ViewType.Bar) { }
        public Series(string name, ViewType viewType)
        {
            Name = name; ViewType = viewType;
            View = viewType == ViewType.Pie || viewType == ViewType.Doughnut ? (SeriesViewBase)new PieSeriesView() : viewType == ViewType.Line ? new LineSeriesView() : new SideBySideBarSeriesView();
            Label = viewType == ViewType.Pie || viewType == ViewType.Doughnut ? new PieSeriesLabel() : new SeriesLabelBase();
        }
        public string Name { get; set; }
        public ViewType ViewType { get; }
        public string ArgumentDataMember { get; set; }
        public object DataSource { get; set; }
        public SeriesLabelBase Label { get; set; }
        public string LegendTextPattern { get; set; }
        public SeriesPointCollection Points { get; } = new SeriesPointCollection();
        public List<string> ValueDataMembers { get; } = new ValueDataMemberCollection();
        public SeriesViewBase View { get; set; }
        public DefaultBoolean LabelsVisibility { get; set; }
        /// <summary>The points: those added, else one per data-source row.</summary>
        internal IEnumerable<SeriesPoint> AllPoints()
        {
            if (Points.Count > 0 || DataSource == null || ValueDataMembers.Count == 0) return Points;
            var rows = ListBindingHelper.GetList(DataSource) as IList;
            if (rows == null) return Points;
            return rows.Cast<object>().Select(r => new SeriesPoint(DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase.Field(r, ArgumentDataMember),
                ValueDataMembers.Select(m => { var v = DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase.Field(r, m); return v == null || v == DBNull.Value ? 0d : Convert.ToDouble(v); }).ToArray()));
        }
    }
    public class ValueDataMemberCollection : List<string>
    {
        public void AddRange(string[] members) { base.AddRange(members); }
    }
    public class SeriesCollection : List<Series>
    {
        internal Action Changed;
        public new void Add(Series s) { base.Add(s); Changed?.Invoke(); }
        public void AddRange(Series[] s) { base.AddRange(s); Changed?.Invoke(); }
        public new void Clear() { base.Clear(); Changed?.Invoke(); }
    }
    public class Diagram { }
    public class XYDiagram : Diagram
    {
        public bool Rotated { get; set; }
    }
    public class SimpleDiagram : Diagram { }

    public class ChartControl : Control, ISupportInitialize
    {
        public ChartControl() { Series.Changed = Invalidate; SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true); BackColor = Color.White; }
        public SeriesCollection Series { get; } = new SeriesCollection();
        public Series[] SeriesSerializable { get => Series.ToArray(); set { Series.Clear(); if (value != null) Series.AddRange(value); } }
        public ChartTitleCollection Titles { get; } = new ChartTitleCollection();
        /// <summary>
        /// The legend is kept but never painted in this stub, whatever its Visibility or alignment.
        /// DevExpress draws it beside the diagram.
        /// </summary>
        public Legend Legend { get; } = new Legend();
        public Diagram Diagram { get; set; } = new XYDiagram();
        public bool RuntimeHitTesting { get; set; }
        public object DataSource { get; set; }
        public void BeginInit() { }
        public void EndInit() => Invalidate();
        public void ExportToImage(string path, System.Drawing.Imaging.ImageFormat format)
        {
            using (var b = new Bitmap(Math.Max(1, Width), Math.Max(1, Height))) { DrawToBitmap(b, new Rectangle(0, 0, b.Width, b.Height)); b.Save(path, format); }
        }
        /// <summary>
        /// This stub paints every series as horizontal bars of each point's first value, whatever
        /// the ViewType, Diagram, labels or explode settings; DevExpress draws pies, lines and the
        /// other view types as such. Negative values are drawn rightward by size and labelled with
        /// their sign. For points with values 5 and -10, max is 10: the -10 bar fills the width
        /// Width - labelW - 60, the 5 bar fills half of it, and their labels read -10 and 5.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            int y = 4;
            foreach (var t in Titles)
            {
                var f = t.Font ?? Font;
                using (var b = new SolidBrush(t.TextColor.IsEmpty ? ForeColor : t.TextColor)) g.DrawString(t.Text ?? "", f, b, 4, y);
                y += f.Height + 2;
            }
            var pts = Series.SelectMany(s => s.AllPoints().Select(p => new { s, p })).ToList();
            if (pts.Count == 0) return;
            double max = Math.Max(1e-9, pts.Max(x => x.p.Values.Length > 0 ? Math.Abs(x.p.Values[0]) : 0));
            int rowH = Math.Max(12, (Height - y - 4) / pts.Count), labelW = Math.Min(160, Width / 3);
            var colors = new[] { Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Teal };
            for (int i = 0; i < pts.Count; i++)
            {
                double v = pts[i].p.Values.Length > 0 ? pts[i].p.Values[0] : 0;
                int w = (int)((Width - labelW - 60) * Math.Abs(v) / max);
                var top = y + i * rowH;
                g.DrawString(pts[i].p.Argument ?? "", Font, Brushes.Black, 2, top);
                using (var b = new SolidBrush(pts[i].s.View?.Color.IsEmpty == false ? pts[i].s.View.Color : colors[i % colors.Length])) g.FillRectangle(b, labelW, top + 1, Math.Max(1, w), rowH - 3);
                g.DrawString(v.ToString("0.##"), Font, Brushes.Black, labelW + w + 4, top);
            }
        }
    }
}
