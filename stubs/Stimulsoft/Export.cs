// Stand-in for Stimulsoft's PDF export: writes the rendered pages' fills, borders, lines, images, bar codes and texts with PDFsharp,
// each text in the lines, and clipped to the box, that the viewer paints it in.
using System;
using System.Drawing;
using System.Drawing.Imaging;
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
        internal static void Write(StiReport report, Stream stream, float scale)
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
                        foreach (StiComponent component in page.Components) Draw(g, page, component, k, scale);
                    }
                }
                document.Save(stream, false);
            }
        }

        /// <summary>Draws component; its text in the lines the viewer paints it in at scale pixels a point.</summary>
        private static void Draw(XGraphics g, StiPage page, StiComponent component, double k, float scale)
        {
            var r = component.ClientRectangle;
            var box = new XRect((page.Margins.Left + r.X) * k, (page.Margins.Top + r.Y) * k, r.Width * k, r.Height * k);
            // Only a solid fill that is not fully transparent is drawn; a gradient brush leaves
            // the box unfilled here, where Stimulsoft's own PDF export paints the gradient.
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
                // The border's pen style is not read: each side comes out as a solid line at least
                // half a point wide, where Stimulsoft draws dashed, dotted and double borders as
                // set.
                var pen = new XPen(XColor.FromArgb(component.Border.Color.ToArgb()), global::System.Math.Max(0.5, component.Border.Size));
                var sides = component.Border.Side;
                if ((sides & StiBorderSides.Top) != 0) g.DrawLine(pen, box.Left, box.Top, box.Right, box.Top);
                if ((sides & StiBorderSides.Bottom) != 0) g.DrawLine(pen, box.Left, box.Bottom, box.Right, box.Bottom);
                if ((sides & StiBorderSides.Left) != 0) g.DrawLine(pen, box.Left, box.Top, box.Left, box.Bottom);
                if ((sides & StiBorderSides.Right) != 0) g.DrawLine(pen, box.Right, box.Top, box.Right, box.Bottom);
            }
            if (component is StiImage picture && picture.Image != null)
            {
                var png = new MemoryStream();
                picture.Image.Save(png, ImageFormat.Png);
                png.Position = 0;
                g.DrawImage(XImage.FromStream(png), box);
            }
            if (component is BarCodes.StiBarCode barCode)
            {
                var ink = new XSolidBrush(XColor.FromArgb(barCode.ForeColor.ToArgb()));
                RectangleF label;
                foreach (var bar in StiPagePainter.Bars(barCode, new RectangleF((float)box.X, (float)box.Y, (float)box.Width, (float)box.Height), 1, out label))
                    g.DrawRectangle(ink, bar.X, bar.Y, bar.Width, bar.Height);
                box = new XRect(label.X, label.Y, label.Width, label.Height);
            }
            var text = StiPagePainter.TextOf(component);
            if (string.IsNullOrEmpty(text)) return;
            var color = ((component as StiText)?.TextBrush as StiSolidBrush)?.Color ?? Color.Black;
            var brush = new XSolidBrush(XColor.FromArgb(color.ToArgb()));
            using (var font = StiPagePainter.FontOf(component, 1f))
            {
                // The text options' angle and trimming are not applied, so every line is drawn
                // upright, and a text brush that is not solid turns black; Stimulsoft honours
                // both.
                var xfont = new XFont(font.Name, font.Size, (font.Bold ? XFontStyleEx.Bold : XFontStyleEx.Regular) | (font.Italic ? XFontStyleEx.Italic : XFontStyleEx.Regular));
                var family = font.FontFamily;
                double ascent = family.GetCellAscent(font.Style), descent = family.GetCellDescent(font.Style);
                // the viewer's lines, clipped to the box; PDFsharp's font is not the viewer's, so each line is fitted to its width there
                var clip = g.Save();
                g.IntersectClip(box);
                foreach (var row in StiPagePainter.Lines(component, text, new RectangleF((float)box.X, (float)box.Y, (float)box.Width, (float)box.Height), scale))
                {
                    var width = g.MeasureString(row.Key, xfont).Width;
                    var state = g.Save();
                    g.TranslateTransform(row.Value.X, row.Value.Y + row.Value.Height * ascent / (ascent + descent));
                    if (width > 0) g.ScaleTransform(row.Value.Width / width, 1);
                    g.DrawString(row.Key, xfont, brush, 0, 0, XStringFormats.BaseLineLeft);
                    g.Restore(state);
                }
                g.Restore(clip);
            }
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
