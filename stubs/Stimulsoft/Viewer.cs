// Stand-in for Stimulsoft's WinForms viewer: shows the rendered pages one under the other, scaled by Zoom,
// and reports clicks on the rendered components.
using System;
using System.Drawing;
using System.Windows.Forms;
using Stimulsoft.Report.Components;

namespace Stimulsoft.Report.Viewer
{
    public enum StiPageViewMode { SinglePage, Continuous, MultiplePages, View }

    public class StiViewerControl : UserControl
    {
        private const int Gap = 10;
        private readonly Panel canvas = new DoubleBufferedPanel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DarkGray };
        private StiReport report;
        private double zoom = 1;

        public StiViewerControl()
        {
            Controls.Add(canvas);
            var tools = new ToolStrip { Dock = DockStyle.Top };
            tools.Items.Add("Print", null, (sender, e) => report?.Print(true));
            tools.Items.Add("Save PDF", null, (sender, e) => SavePdf());
            tools.Items.Add("Close", null, (sender, e) => Close?.Invoke(this, EventArgs.Empty));
            Controls.Add(tools);
            canvas.Paint += (sender, e) => PaintPages(e.Graphics);
            canvas.MouseClick += (sender, e) => { ComponentAt(e.Location)?.InvokeClick(); Raise(ClickComponent, e.Location); };
            canvas.MouseDoubleClick += (sender, e) => { Raise(DoubleClickComponent, e.Location); OnDoubleClick(e); };
            canvas.KeyDown += (sender, e) => OnKeyDown(e);
        }

        /// <summary>The report shown; it is rendered first when it has not been.</summary>
        public StiReport Report
        {
            get { return report; }
            set
            {
                report = value;
                if (report != null && !report.IsRendered) report.Render(false);
                Relayout();
            }
        }

        public double Zoom
        {
            get { return zoom; }
            set { zoom = value; Relayout(); }
        }

        /// <summary>
        /// Stimulsoft's viewer uses these to choose how pages are laid out and which toolbar
        /// buttons it shows; in this stub they are only stored, so pages always stand one under the
        /// other and the toolbar always holds the same three buttons.
        /// </summary>
        public StiPageViewMode PageViewMode { get; set; }
        public bool IgnoreApplyStyle { get; set; }
        public bool ShowEditor { get; set; }
        public bool IsEditorActivated { get; set; }
        public bool ShowOpen { get; set; }
        public bool ShowZoom { get; set; }

        /// <summary>The viewer's captions come from the machine's language; nothing to load here.</summary>
        public void Localize() { }

        public event EventHandler Close;
        /// <summary>Raised with the rendered component under the mouse as sender.</summary>
        public event EventHandler ClickComponent;
        public event EventHandler DoubleClickComponent;

        private float PixelsPerPoint => (float)(zoom * 96 / 72);

        private void Relayout()
        {
            float width = 0, height = Gap;
            if (report != null)
                foreach (StiPage page in report.RenderedPages)
                {
                    var k = (float)StiPagePainter.PointsPerUnit(page.Unit) * PixelsPerPoint;
                    width = global::System.Math.Max(width, (float)page.PageWidth * k + 2 * Gap);
                    height += (float)page.PageHeight * k + Gap;
                }
            canvas.AutoScrollMinSize = new Size((int)width, (int)height);
            canvas.Invalidate();
        }

        private void PaintPages(Graphics g)
        {
            if (report == null) return;
            g.PageUnit = GraphicsUnit.Pixel;
            float top = Gap + canvas.AutoScrollPosition.Y;
            foreach (StiPage page in report.RenderedPages)
            {
                StiPagePainter.Paint(g, page, PixelsPerPoint, new PointF(Gap + canvas.AutoScrollPosition.X, top));
                top += (float)(page.PageHeight * StiPagePainter.PointsPerUnit(page.Unit)) * PixelsPerPoint + Gap;
            }
        }

        private void Raise(EventHandler handler, Point location)
        {
            var component = handler == null ? null : ComponentAt(location);
            if (component != null) handler(component, EventArgs.Empty);
        }

        /// <summary>The rendered component under location, if any.</summary>
        private StiComponent ComponentAt(Point location)
        {
            if (report == null) return null;
            float top = Gap + canvas.AutoScrollPosition.Y;
            foreach (StiPage page in report.RenderedPages)
            {
                var k = (float)StiPagePainter.PointsPerUnit(page.Unit) * PixelsPerPoint;
                foreach (StiComponent component in page.Components)
                {
                    var r = component.ClientRectangle;
                    var box = new RectangleF(Gap + canvas.AutoScrollPosition.X + (float)(page.Margins.Left + r.X) * k,
                        top + (float)(page.Margins.Top + r.Y) * k, (float)r.Width * k, (float)r.Height * k);
                    if (box.Contains(location)) return component;
                }
                top += (float)page.PageHeight * k + Gap;
            }
            return null;
        }

        private void SavePdf()
        {
            if (report == null) return;
            using (var dialog = new SaveFileDialog { Filter = "PDF (*.pdf)|*.pdf", FileName = (report.ReportName ?? "report") + ".pdf" })
                if (dialog.ShowDialog(this) == DialogResult.OK) report.ExportDocument(StiExportFormat.Pdf, dialog.FileName, PixelsPerPoint);
        }

        private class DoubleBufferedPanel : Panel
        {
            public DoubleBufferedPanel() { DoubleBuffered = true; ResizeRedraw = true; }
        }
    }
}
