// Stand-in for the chart control of .NET Framework (System.Windows.Forms.DataVisualization.Charting):
// Mono's assembly throws NotImplementedException from Chart.BeginInit/EndInit, from adding to the
// chart's named collections and from adding data points, so a form holding a chart can't be made.
// Written from the callers in this repository. The chart keeps its areas, legends, titles, series and
// points and paints them simply: the titles, then one line for each point of each series.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum GradientStyle { None, LeftRight, TopBottom, Center, DiagonalLeft, DiagonalRight, HorizontalCenter, VerticalCenter }
    public enum ChartDashStyle { NotSet, Dash, DashDot, DashDotDot, Dot, Solid }
    public enum BorderSkinStyle { None, Emboss, Raised, Sunken }
    public enum Docking { Top, Right, Bottom, Left }
    public enum TextStyle { Default, Frame, Embed, Emboss, Shadow }
    public enum ChartValueType { Auto, Double, Single, Int32, Int64, UInt32, UInt64, String, DateTime, Date, Time, DateTimeOffset }
    public enum SeriesChartType { Column, Pie }
    public enum ChartColorPalette { None, Bright, Grayscale, Excel, Light, Pastel, EarthTones, SemiTransparent, Berry, Chocolate, Fire, SeaGreen, BrightPastel }

    public abstract class ChartNamedElement
    {
        public string Name { get; set; }
    }

    /// <summary>A chart's collection of named elements, also reached by name.</summary>
    public class ChartNamedElementCollection<T> : Collection<T> where T : ChartNamedElement
    {
        /// <summary>
        /// A name not in the collection gives null in this stub, while the real collection's string
        /// indexer throws an ArgumentException.
        /// </summary>
        public T this[string name] => this.FirstOrDefault(e => e.Name == name);
    }

    public class Grid { public Color LineColor { get; set; } }
    public class LabelStyle { public Font Font { get; set; } }
    public class Axis
    {
        public Color LineColor { get; set; }
        public Grid MajorGrid { get; } = new Grid();
        public LabelStyle LabelStyle { get; } = new LabelStyle();
    }
    public class ChartArea3DStyle
    {
        public bool Enable3D { get; set; }
        public bool IsClustered { get; set; }
        public bool IsRightAngleAxes { get; set; } = true;
        public int PointGapDepth { get; set; }
        public int Rotation { get; set; }
        public int WallWidth { get; set; }
    }
    public class ChartArea : ChartNamedElement
    {
        public ChartArea() { }
        public ChartArea(string name) { Name = name; }
        public Color BackColor { get; set; }
        public Color BackSecondaryColor { get; set; }
        public Color BorderColor { get; set; }
        public int BorderWidth { get; set; } = 1;
        public Color ShadowColor { get; set; }
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
        public ChartArea3DStyle Area3DStyle { get; } = new ChartArea3DStyle();
    }
    public class Legend : ChartNamedElement
    {
        public bool Enabled { get; set; } = true;
        public bool IsTextAutoFit { get; set; } = true;
        public Font Font { get; set; }
        public Docking Docking { get; set; } = Docking.Right;
        public Color BackColor { get; set; }
        public StringAlignment Alignment { get; set; }
    }
    public class Title : ChartNamedElement
    {
        public string Text { get; set; } = "";
        public TextStyle TextStyle { get; set; }
        public int ShadowOffset { get; set; }
        public Color ShadowColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
        public Docking Docking { get; set; }
        public Color BackColor { get; set; }
        public ContentAlignment Alignment { get; set; } = ContentAlignment.MiddleCenter;
    }
    public class BorderSkin { public BorderSkinStyle SkinStyle { get; set; } }

    /// <summary>A point: the X value as given (a label when it is text) and its Y values.</summary>
    public class DataPoint
    {
        public object XValue { get; set; }
        public double[] YValues { get; set; }
    }
    public class DataPointCollection : Collection<DataPoint>
    {
        public int AddXY(object xValue, params object[] yValue)
        {
            Add(new DataPoint { XValue = xValue, YValues = yValue.Select(Convert.ToDouble).ToArray() });
            return Count - 1;
        }
    }
    public class Series : ChartNamedElement
    {
        readonly Dictionary<string, string> _proprieta = new Dictionary<string, string>();
        public Series() { }
        public Series(string name) { Name = name; }
        public string ChartArea { get; set; } = "";
        public string Legend { get; set; } = "";
        public SeriesChartType ChartType { get; set; }
        public string CustomProperties { get; set; } = "";
        public Color Color { get; set; }
        public Color BorderColor { get; set; }
        public Color ShadowColor { get; set; }
        public int ShadowOffset { get; set; }
        public ChartValueType XValueType { get; set; }
        public ChartValueType YValueType { get; set; }
        public ChartColorPalette Palette { get; set; }
        public DataPointCollection Points { get; } = new DataPointCollection();
        /// <summary>A custom property (PieLabelStyle, ...).</summary>
        public string this[string name]
        {
            get => _proprieta.TryGetValue(name, out var v) ? v : null;
            set => _proprieta[name] = value;
        }
    }

    public class Chart : Control, ISupportInitialize
    {
        public ChartNamedElementCollection<ChartArea> ChartAreas { get; } = new ChartNamedElementCollection<ChartArea>();
        public ChartNamedElementCollection<Legend> Legends { get; } = new ChartNamedElementCollection<Legend>();
        public ChartNamedElementCollection<Title> Titles { get; } = new ChartNamedElementCollection<Title>();
        public ChartNamedElementCollection<Series> Series { get; } = new ChartNamedElementCollection<Series>();
        public BorderSkin BorderSkin { get; } = new BorderSkin();
        public GradientStyle BackGradientStyle { get; set; }
        public Color BackSecondaryColor { get; set; }
        public Color BorderlineColor { get; set; }
        public ChartDashStyle BorderlineDashStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            // Chart areas, legends, colors, chart type, palette and 3D style are ignored when
            // painting. Each point is drawn as its X value followed by its Y values in the current
            // culture, which is unlike the real control's plotted chart.
            var righe = Titles.Select(t => t.Text).Concat(Series.SelectMany(s => s.Points).Select(p => p.XValue + " " + string.Join(" ", p.YValues)));
            float y = 2;
            foreach (var riga in righe)
            {
                TextRenderer.DrawText(e.Graphics, riga, Font, new Point(2, (int)y), ForeColor);
                y += Font.Height;
            }
        }
    }
}
