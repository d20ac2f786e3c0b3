// Stand-in for the Olectra Chart 2D ActiveX control (see ChartStandIn.cs): it keeps the series
// the program sets in each chart group and draws them as lines, with the axis titles.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using OlectraChart2D;

namespace OlectraChartStandIn
{
    /// <summary>
    /// Keeps three axes and the chart groups in lists and draws each series of numeric points as a
    /// polyline, scaled so that the smallest and largest X and Y over all groups fill the plot and
    /// coloured from SeriesColors in turn. ChartGroup2D holds each series as a list that grows to
    /// the highest index set and calls Changed after every set, so the host repaints unless
    /// batched; Draw then reads those same lists.
    /// </summary>
    public class Chart2DStandIn : ChartStandIn, _DChart2D, ChartArea, AxisCollection, ChartGroupCollection, ActionMapCollection
    {
        private readonly List<Axis2D> axes = new List<Axis2D>();
        private readonly List<ChartGroup2D> groups = new List<ChartGroup2D>();

        public Chart2DStandIn(Control host) : base(host)
        {
            for (int i = 0; i < 3; i++)
                axes.Add(new Axis2D(this));
        }

        public Title Header { get { return HeaderTitle; } }
        public Title Footer { get { return FooterTitle; } }
        /// <summary>
        /// Legend, Border, Interior and ChartLabels give null in this stub, where the control gives
        /// objects for them.
        /// </summary>
        public Legend Legend { get { return null; } }
        public Border Border { get { return null; } }
        public Interior Interior { get { return null; } }
        public ChartArea ChartArea { get { return this; } }
        public ChartGroupCollection ChartGroups { get { return this; } }
        public ChartLabelCollection ChartLabels { get { return null; } }
        public ActionMapCollection ActionMaps { get { return this; } }
        public IDataCursor DataSource { get; set; }

        AxisCollection ChartArea.Axes { get { return this; } }

        // Axes count from 1: the horizontal axis, the vertical axis, the second vertical axis.
        Axis AxisCollection.Item(object Index)
        {
            return axes[Convert.ToInt32(Index) - 1];
        }

        // Chart groups count from 1 and are made when first asked for.
        ChartGroup ChartGroupCollection.Item(object Index)
        {
            int index = Convert.ToInt32(Index);
            while (groups.Count < index)
                groups.Add(new ChartGroup2D(this));
            return groups[index - 1];
        }

        public bool DrawToFile(string FileName, FormatConstants Format)
        {
            return DrawToFile(FileName, Format == FormatConstants.oc2dFormatBitmap);
        }

        public bool CopyToClipboard(FormatConstants Format)
        {
            return CopyToClipboard(Format == FormatConstants.oc2dFormatBitmap);
        }

        /// <summary>
        /// CallAction does nothing in this stub, where the control carries out the action at the
        /// given point.
        /// </summary>
        public void CallAction(ActionConstants Action, int XCoord, int YCoord)
        {
        }

        /// <summary>
        /// DrawToDC and PrintChart throw NotSupportedException in this stub, where the control
        /// draws into the device context or prints the chart.
        /// </summary>
        public bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height) { throw NotInStandIn("DrawToDC"); }
        public bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height) { throw NotInStandIn("PrintChart"); }

        // Each series is a line through its points; points without a number leave a gap.
        protected override void Draw(Graphics g, Rectangle bounds)
        {
            g.Clear(Color.White);
            Rectangle plot = Rectangle.FromLTRB(bounds.Left + Font.Height + 50, bounds.Top + 10, bounds.Right - 15, bounds.Bottom - 2 * Font.Height - 14);
            if (plot.Width < 1 || plot.Height < 1)
                return;
            double xMin = double.MaxValue, xMax = double.MinValue, yMin = double.MaxValue, yMax = double.MinValue;
            foreach (ChartGroup2D group in groups)
                foreach (List<PointD> series in group.Series)
                    foreach (PointD p in series)
                        if (p.IsNumber)
                        {
                            xMin = Math.Min(xMin, p.X); xMax = Math.Max(xMax, p.X);
                            yMin = Math.Min(yMin, p.Y); yMax = Math.Max(yMax, p.Y);
                        }
            g.DrawRectangle(Pens.Black, plot);
            DrawTitles(g, plot, axes[0].Title.Text, axes[1].Title.Text);
            if (xMin > xMax)
                return;
            if (xMin == xMax) { xMin -= 1; xMax += 1; }
            if (yMin == yMax) { yMin -= 1; yMax += 1; }
            g.DrawString(Number(xMin), Font, Brushes.Black, plot.Left, plot.Bottom + 2);
            g.DrawString(Number(xMax), Font, Brushes.Black, plot.Right - g.MeasureString(Number(xMax), Font).Width, plot.Bottom + 2);
            g.DrawString(Number(yMax), Font, Brushes.Black, bounds.Left + Font.Height + 2, plot.Top);
            g.DrawString(Number(yMin), Font, Brushes.Black, bounds.Left + Font.Height + 2, plot.Bottom - Font.Height);
            int color = 0;
            foreach (ChartGroup2D group in groups)
                foreach (List<PointD> series in group.Series)
                    using (Pen pen = new Pen(SeriesColors[color++ % SeriesColors.Length], 2))
                    {
                        PointF? last = null;
                        foreach (PointD p in series)
                        {
                            if (!p.IsNumber) { last = null; continue; }
                            PointF at = new PointF((float)(plot.Left + (p.X - xMin) / (xMax - xMin) * plot.Width),
                                                   (float)(plot.Bottom - (p.Y - yMin) / (yMax - yMin) * plot.Height));
                            if (last.HasValue)
                                g.DrawLine(pen, last.Value, at);
                            else
                                g.FillRectangle(pen.Brush, at.X - 1, at.Y - 1, 3, 3);
                            last = at;
                        }
                    }
        }
    }

    public class Axis2D : Axis
    {
        private readonly TitleStandIn title;

        public Axis2D(ChartStandIn chart)
        {
            title = new TitleStandIn(chart);
        }

        public Title Title { get { return title; } }
    }

    public struct PointD
    {
        public double X, Y;

        public bool IsNumber
        {
            get { return !double.IsNaN(X) && !double.IsNaN(Y) && !double.IsInfinity(X) && !double.IsInfinity(Y); }
        }
    }

    // A chart group's data: series and points count from 1, and a series grows to take any
    // point that is set.
    public class ChartGroup2D : ChartGroup, Chart2DData
    {
        private readonly ChartStandIn chart;
        internal readonly List<List<PointD>> Series = new List<List<PointD>>();

        public ChartGroup2D(ChartStandIn chart)
        {
            this.chart = chart;
        }

        public Chart2DData Data { get { return this; } }

        private List<PointD> Points(int series, int count)
        {
            while (Series.Count < series)
                Series.Add(new List<PointD>());
            List<PointD> points = Series[series - 1];
            while (points.Count < count)
                points.Add(new PointD());
            return points;
        }

        public int get_NumPoints(int Series) { return Points(Series, 0).Count; }

        public void set_NumPoints(int Series, int p1)
        {
            List<PointD> points = Points(Series, p1);
            points.RemoveRange(p1, points.Count - p1);
            chart.Changed();
        }

        public double get_x(int Series, int Point) { return Points(Series, Point)[Point - 1].X; }
        public double get_y(int Series, int Point) { return Points(Series, Point)[Point - 1].Y; }

        public void set_x(int Series, int Point, double p2)
        {
            List<PointD> points = Points(Series, Point);
            points[Point - 1] = new PointD { X = p2, Y = points[Point - 1].Y };
            chart.Changed();
        }

        public void set_y(int Series, int Point, double p2)
        {
            List<PointD> points = Points(Series, Point);
            points[Point - 1] = new PointD { X = points[Point - 1].X, Y = p2 };
            chart.Changed();
        }
    }
}
