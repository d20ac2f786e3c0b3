// Stand-in for the Olectra Chart ActiveX controls, a Windows COM renderer that cannot run here.
// A chart stand-in is the object a wrapper's ocx field holds in place of the control: it keeps
// every value the program sets, gives it back when read, and draws a plain picture of the values
// into the wrapper (no rotation, zoom or other rendering of the real control). This file holds
// what the 2D and 3D stand-ins share.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;

namespace OlectraChartStandIn
{
    public abstract class ChartStandIn
    {
        protected static readonly Color[] SeriesColors = { Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple };

        private readonly Control host;
        private bool isBatched;
        protected readonly TitleStandIn HeaderTitle, FooterTitle;

        protected ChartStandIn(Control host)
        {
            this.host = host;
            HeaderTitle = new TitleStandIn(this);
            FooterTitle = new TitleStandIn(this);
            host.Paint += delegate(object sender, PaintEventArgs e) { Draw(e.Graphics, host.ClientRectangle); };
        }

        protected Font Font
        {
            get { return host.Font; }
        }

        // While batched, changes are kept and drawn once batching ends.
        public bool IsBatched
        {
            get { return isBatched; }
            set
            {
                isBatched = value;
                Changed();
            }
        }

        internal void Changed()
        {
            if (!isBatched)
                host.Invalidate();
        }

        public void Refresh()
        {
            host.Invalidate();
        }

        protected abstract void Draw(Graphics g, Rectangle bounds);

        // The picture as shown, at the wrapper's size.
        private Bitmap Render()
        {
            Bitmap picture = new Bitmap(Math.Max(host.Width, 1), Math.Max(host.Height, 1));
            using (Graphics g = Graphics.FromImage(picture))
                Draw(g, new Rectangle(Point.Empty, picture.Size));
            return picture;
        }

        // Only the bitmap format has an encoder here; any other format writes nothing.
        protected bool DrawToFile(string fileName, bool bitmap)
        {
            if (!bitmap)
                return false;
            using (Bitmap picture = Render())
                picture.Save(fileName, ImageFormat.Bmp);
            return true;
        }

        protected bool CopyToClipboard(bool bitmap)
        {
            if (!bitmap)
                return false;
            Clipboard.SetImage(Render());
            return true;
        }

        // The control's settings that the program leaves alone are only kept.
        public bool IsDoubleBuffered { get; set; }
        public int ErrorOffset { get; set; }
        public int hWnd { get; set; }
        public bool AllowUserChanges { get; set; }
        public object ChartDispatch { get { return this; } }
        public string DataPath { get; set; }

        // What the real control does with files, editors and images of its own is not part of
        // the stand-in.
        public bool Load(string FileName) { throw NotInStandIn("Load"); }
        public bool Save(string FileName) { throw NotInStandIn("Save"); }
        public bool ShowChartEditorElement(short Element, bool Show) { throw NotInStandIn("ShowChartEditorElement"); }
        public bool IsChartEditorElementVisible(short Element) { throw NotInStandIn("IsChartEditorElementVisible"); }
        public bool LoadURL(string URLName) { throw NotInStandIn("LoadURL"); }
        public bool SaveImageAsJpeg(string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg) { throw NotInStandIn("SaveImageAsJpeg"); }
        public bool SaveImageAsPng(string FileName, bool Interlace) { throw NotInStandIn("SaveImageAsPng"); }
        public void AboutBox() { throw NotInStandIn("AboutBox"); }

        protected static Exception NotInStandIn(string member)
        {
            return new NotSupportedException(member + " is not part of the chart stand-in.");
        }

        protected void DrawTitles(Graphics g, Rectangle plot, string horizontal, string vertical)
        {
            using (StringFormat centered = new StringFormat())
            {
                centered.Alignment = StringAlignment.Center;
                g.DrawString(horizontal, Font, Brushes.Black, new RectangleF(plot.Left, plot.Bottom + Font.Height + 4, plot.Width, Font.Height + 2), centered);
                g.TranslateTransform(0, plot.Bottom);
                g.RotateTransform(-90);
                g.DrawString(vertical, Font, Brushes.Black, new RectangleF(0, 0, plot.Height, Font.Height + 2), centered);
                g.ResetTransform();
            }
        }

        protected static string Number(double value)
        {
            return value.ToString("G4");
        }
    }

    // The text of a chart or axis title.
    public class TitleStandIn : OlectraChart2D.Title, OlectraChart3D.Title
    {
        private readonly ChartStandIn chart;
        private string text = "";

        public TitleStandIn(ChartStandIn chart)
        {
            this.chart = chart;
        }

        public string Text
        {
            get { return text; }
            set
            {
                text = value;
                chart.Changed();
            }
        }
    }
}
