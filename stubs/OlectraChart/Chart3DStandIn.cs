// Stand-in for the Olectra Chart 3D ActiveX control (see ChartStandIn.cs): it keeps the
// elevation grid, axis bounds, titles and action maps the program sets, and draws the grid as
// cells shaded from blue (low) to red (high), seen from above.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using OlectraChart3D;

namespace OlectraChartStandIn
{
    /// <summary>
    /// Keeps three axes, the chart groups and the added action maps, and draws only the first
    /// group's elevation grid as cells coloured from blue to red between the z axis bounds.
    /// ChartGroup3D resizes its grid by copying the values that fit and padding with NaN, which
    /// Draw shades gray. AxisBound3D and the grid call Changed on each set, so the host repaints
    /// unless batched.
    /// </summary>
    public class Chart3DStandIn : ChartStandIn, _DChart3D, ChartArea, AxisCollection, ChartGroupCollection, ActionMapCollection
    {
        private readonly List<Axis3D> axes = new List<Axis3D>();
        private readonly List<ChartGroup3D> groups = new List<ChartGroup3D>();
        private readonly List<ActionMap3D> actionMaps = new List<ActionMap3D>();

        public Chart3DStandIn(Control host) : base(host)
        {
            for (int i = 0; i < 3; i++)
                axes.Add(new Axis3D(this));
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
        public PreviewMethodConstants PreviewMethod { get; set; }

        // The maps added since the last RemoveAll, in the order they were added.
        public IList<ActionMap3D> Maps { get { return actionMaps.AsReadOnly(); } }

        AxisCollection ChartArea.Axes { get { return this; } }

        // Axes count from 1: x (columns), y (rows), z (values).
        Axis AxisCollection.Item(object Index)
        {
            return axes[Convert.ToInt32(Index) - 1];
        }

        ChartGroup ChartGroupCollection.Item(object Index)
        {
            int index = Convert.ToInt32(Index);
            while (groups.Count < index)
                groups.Add(new ChartGroup3D(this));
            return groups[index - 1];
        }

        ActionMap ActionMapCollection.Add(short Message, short Modifier, short KeyCode, short Action)
        {
            ActionMap3D map = new ActionMap3D { Message = Message, Modifier = Modifier, KeyCode = KeyCode, Action = Action };
            actionMaps.Add(map);
            return map;
        }

        void ActionMapCollection.RemoveAll()
        {
            actionMaps.Clear();
        }

        public bool DrawToFile(string FileName, FormatConstants Format)
        {
            return DrawToFile(FileName, Format == FormatConstants.oc3dFormatBitmap);
        }

        public bool CopyToClipboard(FormatConstants Format)
        {
            return CopyToClipboard(Format == FormatConstants.oc3dFormatBitmap);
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

        // Rows run down, columns across; cells without a number are gray. The z axis bounds are
        // the axis's own values unless they are left at their defaults, which follow the data.
        protected override void Draw(Graphics g, Rectangle bounds)
        {
            g.Clear(Color.White);
            Rectangle plot = Rectangle.FromLTRB(bounds.Left + Font.Height + 10, bounds.Top + 2 * Font.Height + 8, bounds.Right - 10, bounds.Bottom - 2 * Font.Height - 14);
            if (plot.Width < 1 || plot.Height < 1)
                return;
            DrawTitles(g, plot, axes[0].Title.Text, axes[1].Title.Text);
            if (groups.Count == 0)
                return;
            double[,] values = groups[0].Values;
            double low = double.MaxValue, high = double.MinValue;
            foreach (double v in values)
                if (!double.IsNaN(v) && !double.IsInfinity(v))
                {
                    low = Math.Min(low, v);
                    high = Math.Max(high, v);
                }
            if (!axes[2].Min.IsDefault) low = axes[2].Min.Value;
            if (!axes[2].Max.IsDefault) high = axes[2].Max.Value;
            g.DrawString(axes[2].Title.Text + "  " + Number(low) + " - " + Number(high), Font, Brushes.Black, plot.Left, bounds.Top + 4);
            int rows = values.GetLength(0), columns = values.GetLength(1);
            for (int r = 0; r < rows; r++)
                for (int c = 0; c < columns; c++)
                {
                    RectangleF cell = RectangleF.FromLTRB(plot.Left + c * plot.Width / (float)columns, plot.Top + r * plot.Height / (float)rows,
                                                          plot.Left + (c + 1) * plot.Width / (float)columns, plot.Top + (r + 1) * plot.Height / (float)rows);
                    using (Brush brush = new SolidBrush(Shade(values[r, c], low, high)))
                        g.FillRectangle(brush, cell);
                }
            g.DrawRectangle(Pens.Black, plot);
        }

        private static Color Shade(double value, double low, double high)
        {
            if (double.IsNaN(value) || double.IsInfinity(value))
                return Color.LightGray;
            double share = high > low ? Math.Max(0, Math.Min(1, (value - low) / (high - low))) : 0.5;
            return Color.FromArgb((int)(255 * share), 0, (int)(255 * (1 - share)));
        }
    }

    public class Axis3D : Axis
    {
        private readonly TitleStandIn title;
        private readonly AxisBound3D max, min;

        public Axis3D(ChartStandIn chart)
        {
            title = new TitleStandIn(chart);
            max = new AxisBound3D(chart);
            min = new AxisBound3D(chart);
        }

        public Title Title { get { return title; } }
        public AxisBound Max { get { return max; } }
        public AxisBound Min { get { return min; } }
    }

    // Setting a Value clears IsDefault, as setting IsDefault takes the data's bound again.
    public class AxisBound3D : AxisBound
    {
        private readonly ChartStandIn chart;
        private bool isDefault = true;
        private double value;

        public AxisBound3D(ChartStandIn chart)
        {
            this.chart = chart;
        }

        public bool IsDefault
        {
            get { return isDefault; }
            set { isDefault = value; chart.Changed(); }
        }

        public double Value
        {
            get { return value; }
            set { this.value = value; isDefault = false; chart.Changed(); }
        }
    }

    // The elevation grid; rows and columns count from 1, and resizing keeps the values that fit.
    public class ChartGroup3D : ChartGroup, Chart3DData
    {
        private readonly ChartStandIn chart;
        internal double[,] Values = new double[0, 0];

        public ChartGroup3D(ChartStandIn chart)
        {
            this.chart = chart;
        }

        public Chart3DData ElevationData { get { return this; } }

        public int RowCount
        {
            get { return Values.GetLength(0); }
            set { Resize(value, ColumnCount); }
        }

        public int ColumnCount
        {
            get { return Values.GetLength(1); }
            set { Resize(RowCount, value); }
        }

        private void Resize(int rows, int columns)
        {
            double[,] resized = new double[rows, columns];
            for (int r = 0; r < rows; r++)
                for (int c = 0; c < columns; c++)
                    resized[r, c] = r < RowCount && c < ColumnCount ? Values[r, c] : double.NaN;
            Values = resized;
            chart.Changed();
        }

        public double get_Value(int Row, int Column) { return Values[Row - 1, Column - 1]; }

        public void set_Value(int Row, int Column, double p2)
        {
            Values[Row - 1, Column - 1] = p2;
            chart.Changed();
        }
    }

    public class ActionMap3D : ActionMap
    {
        public short Message, Modifier, KeyCode, Action;
    }
}
