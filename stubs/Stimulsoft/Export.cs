// Stand-in for Stimulsoft's PDF export: writes the rendered pages' fills, borders, lines and texts with PDFsharp.
using System;
using System.Drawing;
using System.IO;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.Components;

namespace Stimulsoft.Report.Export
{
    internal static class StiPdfExport
    {
        internal static void Write(StiReport report, Stream stream)
        {
            if (GlobalFontSettings.FontResolver == null && Environment.OSVersion.Platform != PlatformID.Win32NT) GlobalFontSettings.FontResolver = new StiFontResolver();
            using (var document = new PdfDocument())
            {
                document.Info.Title = report.ReportName ?? "";
                // PDFsharp's compressed streams fail their checksum when it runs under Mono: write them plain.
                document.Options.NoCompression = true;
                document.Options.CompressContentStreams = false;
                foreach (StiPage page in report.RenderedPages)
                {
                    double k = StiPagePainter.PointsPerUnit(page.Unit);
                    var pdfPage = document.AddPage();
                    pdfPage.Width = XUnit.FromPoint(page.PageWidth * k);
                    pdfPage.Height = XUnit.FromPoint(page.PageHeight * k);
                    using (var g = XGraphics.FromPdfPage(pdfPage))
                    {
                        if (page.Border != null && page.Border.Side != StiBorderSides.None)
                            g.DrawRectangle(new XPen(XColor.FromArgb(page.Border.Color.ToArgb()), global::System.Math.Max(0.5, page.Border.Size)),
                                page.Margins.Left * k, page.Margins.Top * k, (page.PageWidth - page.Margins.Left - page.Margins.Right) * k,
                                (page.PageHeight - page.Margins.Top - page.Margins.Bottom) * k);
                        foreach (StiComponent component in page.Components) Draw(g, page, component, k);
                    }
                }
                document.Save(stream, false);
            }
        }

        private static void Draw(XGraphics g, StiPage page, StiComponent component, double k)
        {
            var r = component.ClientRectangle;
            var box = new XRect((page.Margins.Left + r.X) * k, (page.Margins.Top + r.Y) * k, r.Width * k, r.Height * k);
            if (component.Brush is StiSolidBrush fill && fill.Color.A > 0) g.DrawRectangle(new XSolidBrush(XColor.FromArgb(fill.Color.ToArgb())), box);
            if (component is StiLinePrimitive line)
            {
                var pen = new XPen(XColor.FromArgb(line.Color.ToArgb()), global::System.Math.Max(0.5, line.Size));
                if (line is StiHorizontalLinePrimitive) g.DrawLine(pen, box.Left, box.Top, box.Right, box.Top);
                else if (line is StiVerticalLinePrimitive) g.DrawLine(pen, box.Left, box.Top, box.Left, box.Bottom);
                else g.DrawRectangle(pen, box);
            }
            if (component.Border != null && component.Border.Side != StiBorderSides.None)
            {
                var pen = new XPen(XColor.FromArgb(component.Border.Color.ToArgb()), global::System.Math.Max(0.5, component.Border.Size));
                var sides = component.Border.Side;
                if ((sides & StiBorderSides.Top) != 0) g.DrawLine(pen, box.Left, box.Top, box.Right, box.Top);
                if ((sides & StiBorderSides.Bottom) != 0) g.DrawLine(pen, box.Left, box.Bottom, box.Right, box.Bottom);
                if ((sides & StiBorderSides.Left) != 0) g.DrawLine(pen, box.Left, box.Top, box.Left, box.Bottom);
                if ((sides & StiBorderSides.Right) != 0) g.DrawLine(pen, box.Right, box.Top, box.Right, box.Bottom);
            }
            var text = StiPagePainter.TextOf(component);
            if (string.IsNullOrEmpty(text)) return;
            var style = component as StiText;
            var font = style?.Font;
            var xfont = new XFont(font?.Name ?? "Arial", font?.SizeInPoints ?? 8,
                (font != null && font.Bold ? XFontStyleEx.Bold : XFontStyleEx.Regular) | (font != null && font.Italic ? XFontStyleEx.Italic : XFontStyleEx.Regular));
            var color = (style?.TextBrush as StiSolidBrush)?.Color ?? Color.Black;
            var format = new XStringFormat();
            var h = StiPagePainter.Horizontal(component);
            var v = StiPagePainter.Vertical(component);
            format.Alignment = h == StringAlignment.Center ? XStringAlignment.Center : h == StringAlignment.Far ? XStringAlignment.Far : XStringAlignment.Near;
            format.LineAlignment = v == StringAlignment.Center ? XLineAlignment.Center : v == StringAlignment.Far ? XLineAlignment.Far : XLineAlignment.Near;
            g.DrawString(text, xfont, new XSolidBrush(XColor.FromArgb(color.ToArgb())), box, format);
        }
    }

    /// <summary>Off Windows PDFsharp needs font files: every family maps to DejaVu Sans (or Liberation Sans) from the system's fonts.</summary>
    internal class StiFontResolver : IFontResolver
    {
        private static readonly string[] Folders = { "/usr/share/fonts/truetype/dejavu", "/usr/share/fonts/truetype/liberation", "/usr/share/fonts/dejavu" };
        private static readonly string[][] Faces =
        {
            new[] { "DejaVuSans.ttf", "DejaVuSans-Bold.ttf", "DejaVuSans-Oblique.ttf", "DejaVuSans-BoldOblique.ttf" },
            new[] { "LiberationSans-Regular.ttf", "LiberationSans-Bold.ttf", "LiberationSans-Italic.ttf", "LiberationSans-BoldItalic.ttf" },
        };

        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            return new FontResolverInfo((bold ? 1 : 0) + (italic ? 2 : 0) + "");
        }

        public byte[] GetFont(string faceName)
        {
            int style = int.Parse(faceName);
            foreach (var folder in Folders)
                foreach (var faces in Faces)
                {
                    var path = Path.Combine(folder, faces[style]);
                    if (File.Exists(path)) return File.ReadAllBytes(path);
                }
            throw new FileNotFoundException("No DejaVu Sans or Liberation Sans font found for the PDF export.");
        }
    }
}
