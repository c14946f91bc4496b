// Stands in for System.Windows.Forms.DataVisualization.Charting: a Chart that draws each of its
// series as a line in its chart area, scaled to the points or to the axis Minimum/Maximum where
// set, with a legend of the series names. Not strong-named, so Mono loads this copy and not the
// one in its GAC.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    /// <summary>
    /// This enum has only Line, while the library's SeriesChartType lists many chart types, so code
    /// naming any other type won't compile against this stub.
    /// </summary>
    public enum SeriesChartType
    {
        Line
    }

    public class Chart : Control, ISupportInitialize
    {
        // Line colours given to the series in the order they were added.
        private static readonly Color[] Palette = { Color.RoyalBlue, Color.DarkOrange, Color.Firebrick, Color.SeaGreen };

        public Chart()
        {
            ChartAreas = new ChartNamedElementCollection<ChartArea>(this);
            Legends = new ChartNamedElementCollection<Legend>(this);
            Series = new ChartNamedElementCollection<Series>(this);
            BackColor = Color.White;
            DoubleBuffered = true;
            ResizeRedraw = true;
        }

        public ChartNamedElementCollection<ChartArea> ChartAreas { get; }

        public ChartNamedElementCollection<Legend> Legends { get; }

        public ChartNamedElementCollection<Series> Series { get; }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            Invalidate();
        }

        // The chart areas share the height; the legends take a column at the right.
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            List<Series> inLegend = Series.Where(s => Legends.Any(l => l.Name == s.Legend)).ToList();
            int legendWidth = inLegend.Count == 0 ? 0 : 30 + inLegend.Max(s => (int)g.MeasureString(s.Name, Font).Width);
            for (int i = 0; i < ChartAreas.Count; i++)
            {
                int h = Height / ChartAreas.Count;
                PaintArea(g, ChartAreas[i], new Rectangle(0, i * h, Width - legendWidth, h));
            }
            for (int i = 0; i < inLegend.Count; i++)
            {
                int y = 10 + i * (Font.Height + 4);
                using (Brush b = new SolidBrush(ColorOf(inLegend[i])))
                    g.FillRectangle(b, Width - legendWidth, y + Font.Height / 2 - 2, 16, 4);
                g.DrawString(inLegend[i].Name, Font, Brushes.Black, Width - legendWidth + 20, y);
            }
        }

        private Color ColorOf(Series series)
        {
            return Palette[Series.IndexOf(series) % Palette.Length];
        }

        private void PaintArea(Graphics g, ChartArea area, Rectangle r)
        {
            List<Series> series = Series.Where(s => s.ChartArea == area.Name).ToList();
            var points = series.SelectMany(s => s.Points.List).ToList();
            double[] x = area.AxisX.Range(points.Select(p => p.X));
            double[] y = area.AxisY.Range(points.Select(p => p.Y));
            Rectangle plot = Rectangle.FromLTRB(r.Left + 70, r.Top + 10, r.Right - 15, r.Bottom - 20 - 2 * Font.Height);
            Func<double, float> toX = v => (float)(plot.Left + (v - x[0]) / (x[1] - x[0]) * plot.Width);
            Func<double, float> toY = v => (float)(plot.Bottom - (v - y[0]) / (y[1] - y[0]) * plot.Height);
            StringFormat centre = new StringFormat { Alignment = StringAlignment.Center };
            for (double v = x[0]; v <= x[1] + x[2] / 1e6; v += x[2])
            {
                g.DrawLine(Pens.LightGray, toX(v), plot.Top, toX(v), plot.Bottom);
                g.DrawString(v.ToString("G6"), Font, Brushes.Black, toX(v), plot.Bottom + 3, centre);
            }
            for (double v = y[0]; v <= y[1] + y[2] / 1e6; v += y[2])
            {
                g.DrawLine(Pens.LightGray, plot.Left, toY(v), plot.Right, toY(v));
                g.DrawString(v.ToString("G6"), Font, Brushes.Black, plot.Left - 3, toY(v) - Font.Height / 2, new StringFormat { Alignment = StringAlignment.Far });
            }
            g.DrawRectangle(Pens.Black, plot);
            g.DrawString(area.AxisX.Title, Font, Brushes.Black, plot.Left + plot.Width / 2, plot.Bottom + 6 + Font.Height, centre);
            g.TranslateTransform(r.Left + 2, plot.Top + plot.Height / 2);
            g.RotateTransform(-90);
            g.DrawString(area.AxisY.Title, Font, Brushes.Black, 0, 0, centre);
            g.ResetTransform();
            g.SetClip(plot);
            foreach (Series s in series.Where(s => s.Points.List.Count > 1))
                using (Pen pen = new Pen(ColorOf(s), 2))
                    g.DrawLines(pen, s.Points.List.Select(p => new PointF(toX(p.X), toY(p.Y))).ToArray());
            g.ResetClip();
        }
    }

    public class ChartNamedElementCollection<T> : Collection<T> where T : ChartNamedElement
    {
        private readonly Chart chart;

        internal ChartNamedElementCollection(Chart chart)
        {
            this.chart = chart;
        }

        public T this[string name]
        {
            get { return this.First(e => e.Name == name); }
        }

        protected override void InsertItem(int index, T item)
        {
            item.chart = chart;
            base.InsertItem(index, item);
            chart.Invalidate();
        }
    }

    public abstract class ChartNamedElement
    {
        internal Chart chart;

        public string Name { get; set; }

        internal void Changed()
        {
            chart?.Invalidate();
        }
    }

    public class Legend : ChartNamedElement
    {
    }

    public class ChartArea : ChartNamedElement
    {
        public ChartArea()
        {
            AxisX = new Axis(this);
            AxisY = new Axis(this);
        }

        public Axis AxisX { get; }

        public Axis AxisY { get; }
    }

    public class Axis
    {
        private readonly ChartArea area;
        private string title;
        private double interval, minimum = double.NaN, maximum = double.NaN;

        internal Axis(ChartArea area)
        {
            this.area = area;
        }

        public string Title
        {
            get { return title; }
            set { title = value; area.Changed(); }
        }

        public double Interval
        {
            get { return interval; }
            set { interval = value; area.Changed(); }
        }

        public double Minimum
        {
            get { return minimum; }
            set { minimum = value; area.Changed(); }
        }

        public double Maximum
        {
            get { return maximum; }
            set { maximum = value; area.Changed(); }
        }

        // Lowest value, highest value and grid step shown: Minimum and Maximum where set, else
        // those of the points widened to whole steps; the step is Interval where set, else
        // 1, 2 or 5 times a power of ten giving about five steps.
        internal double[] Range(IEnumerable<double> values)
        {
            double min = double.IsNaN(minimum) ? values.DefaultIfEmpty(0).Min() : minimum;
            double max = double.IsNaN(maximum) ? values.DefaultIfEmpty(1).Max() : maximum;
            if (max <= min)
                max = min + 1;
            double step = interval;
            if (step <= 0)
            {
                double power = Math.Pow(10, Math.Floor(Math.Log10((max - min) / 5)));
                step = new[] { 1, 2, 5, 10 }.Select(f => f * power).First(s => s * 5 >= max - min);
            }
            if (double.IsNaN(minimum))
                min = Math.Floor(min / step) * step;
            if (double.IsNaN(maximum))
                max = Math.Ceiling(max / step) * step;
            return new[] { min, max, step };
        }
    }

    public class Series : ChartNamedElement
    {
        public Series()
        {
            Points = new DataPointCollection(this);
        }

        public string ChartArea { get; set; }

        /// <summary>
        /// In this stub the drawing never reads this property and draws every series as a line,
        /// while the library draws each series by its chart type.
        /// </summary>
        public SeriesChartType ChartType { get; set; }

        public string Legend { get; set; }

        public DataPointCollection Points { get; }
    }

    public class DataPointCollection
    {
        private readonly Series series;
        internal readonly List<(double X, double Y)> List = new List<(double X, double Y)>();

        internal DataPointCollection(Series series)
        {
            this.series = series;
        }

        /// <summary>
        /// Returns nothing here, while the library's AddXY returns the index of the new point. Only
        /// the two numbers are kept, with no DataPoint object.
        /// </summary>
        public void AddXY(double xValue, double yValue)
        {
            List.Add((xValue, yValue));
            series.Changed();
        }

        public void Clear()
        {
            List.Clear();
            series.Changed();
        }
    }
}
