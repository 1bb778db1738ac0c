// Stand-in for Stimulsoft's page painter: draws a rendered page (fills, borders, lines, images, bar codes, texts) with GDI+
// for the viewer and the printer, and gives the PDF export the lines, and the report the height, GDI+ lays a text out in.
using System.Collections.Generic;
using System.Drawing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.BarCodes;
using Stimulsoft.Report.Components;

namespace Stimulsoft.Report
{
    internal static class StiPagePainter
    {
        /// <summary>Points in one unit of the report.</summary>
        internal static double PointsPerUnit(StiReportUnitType unit)
        {
            switch (unit)
            {
                case StiReportUnitType.Centimeters: return 72 / 2.54;
                case StiReportUnitType.Millimeters: return 72 / 25.4;
                case StiReportUnitType.Inches: return 72;
                default: return 0.72;
            }
        }

        /// <summary>
        /// Paints page with its top left corner at origin; scale is graphics units per point. Texts are clipped to their
        /// component unless clip is false: Mono's printing (cairo PostScript) drops text clipped to a rectangle.
        /// </summary>
        internal static void Paint(Graphics g, StiPage page, float scale, PointF origin, bool clip = true)
        {
            float k = (float)PointsPerUnit(page.Unit) * scale;
            g.FillRectangle(Brushes.White, origin.X, origin.Y, (float)page.PageWidth * k, (float)page.PageHeight * k);
            if (page.Border != null && page.Border.Side != StiBorderSides.None)
                using (var pen = new Pen(page.Border.Color, global::System.Math.Max(1f, (float)page.Border.Size * scale)))
                    g.DrawRectangle(pen, origin.X + (float)page.Margins.Left * k, origin.Y + (float)page.Margins.Top * k,
                        (float)(page.PageWidth - page.Margins.Left - page.Margins.Right) * k, (float)(page.PageHeight - page.Margins.Top - page.Margins.Bottom) * k);
            foreach (StiComponent component in page.Components)
            {
                var r = component.ClientRectangle;
                var box = new RectangleF(origin.X + (float)(page.Margins.Left + r.X) * k, origin.Y + (float)(page.Margins.Top + r.Y) * k,
                    (float)r.Width * k, (float)r.Height * k);
                if (component.Brush is StiSolidBrush fill && fill.Color.A > 0)
                    using (var brush = new SolidBrush(fill.Color)) g.FillRectangle(brush, box);
                if (component is StiLinePrimitive line)
                    using (var pen = new Pen(line.Color, global::System.Math.Max(1f, line.Size * scale)))
                    {
                        if (line is StiHorizontalLinePrimitive) g.DrawLine(pen, box.Left, box.Top, box.Right, box.Top);
                        else if (line is StiVerticalLinePrimitive) g.DrawLine(pen, box.Left, box.Top, box.Left, box.Bottom);
                        else g.DrawRectangle(pen, box.X, box.Y, box.Width, box.Height);
                    }
                if (component.Border != null && component.Border.Side != StiBorderSides.None)
                    using (var pen = new Pen(component.Border.Color, global::System.Math.Max(1f, (float)component.Border.Size * scale)))
                    {
                        var sides = component.Border.Side;
                        if ((sides & StiBorderSides.Top) != 0) g.DrawLine(pen, box.Left, box.Top, box.Right, box.Top);
                        if ((sides & StiBorderSides.Bottom) != 0) g.DrawLine(pen, box.Left, box.Bottom, box.Right, box.Bottom);
                        if ((sides & StiBorderSides.Left) != 0) g.DrawLine(pen, box.Left, box.Top, box.Left, box.Bottom);
                        if ((sides & StiBorderSides.Right) != 0) g.DrawLine(pen, box.Right, box.Top, box.Right, box.Bottom);
                    }
                if (component is StiImage picture && picture.Image != null) g.DrawImage(picture.Image, box);
                // a bar code's label goes in the foot of its box that its bars leave
                if (component is StiBarCode barCode)
                    using (var brush = new SolidBrush(barCode.ForeColor))
                        foreach (var bar in Bars(barCode, box, scale, out box)) g.FillRectangle(brush, bar);
                var text = TextOf(component);
                if (string.IsNullOrEmpty(text)) continue;
                var color = ((component as StiText)?.TextBrush as StiSolidBrush)?.Color ?? Color.Black;
                using (var scaled = FontOf(component, scale))
                using (var brush = new SolidBrush(color))
                using (var format = FormatOf(component, clip))
                    g.DrawString(text, scaled, brush, box, format);
            }
        }

        /// <summary>The font a text component is drawn with, in graphics units for scale units a point.</summary>
        internal static Font FontOf(StiComponent component, float scale)
        {
            var font = (component as StiText)?.Font ?? (component as StiBarCode)?.Font ?? new Font("Arial", 8f);
            return new Font(font.FontFamily, font.SizeInPoints * scale, font.Style, GraphicsUnit.World);
        }

        /// <summary>A text's alignment in its box, wrapped unless its options say not, clipped to the box when clip.</summary>
        internal static StringFormat FormatOf(StiComponent component, bool clip)
        {
            var format = new StringFormat { Alignment = Horizontal(component), LineAlignment = Vertical(component) };
            var options = (component as StiText)?.TextOptions;
            if (options != null && !options.WordWrap) format.FormatFlags |= StringFormatFlags.NoWrap;
            if (!clip) format.FormatFlags |= StringFormatFlags.NoClip;
            return format;
        }

        private static readonly Graphics measuring = Graphics.FromImage(new Bitmap(1, 1));

        /// <summary>
        /// The height in points of text wrapped, as Paint draws it, in a box of the component width points wide: its lines
        /// at the font's line spacing. GDI+ rounds characters and lines to whole pixels, so that a text is some percent
        /// wider or narrower at one scale than at another: its lines are counted a tenth narrower, to hold them at any scale.
        /// </summary>
        internal static float Height(StiComponent component, string text, double width)
        {
            int characters, lines;
            lock (measuring)
                using (var font = FontOf(component, 10f))
                using (var format = FormatOf(component, false))
                {
                    measuring.MeasureString(text, font, new SizeF((float)(width * 0.9 * 10f), float.MaxValue), format, out characters, out lines);
                    return lines * font.GetHeight(measuring) / 10f;
                }
        }

        /// <summary>
        /// The lines Paint draws text in at scale, in the component's box (in points): each line's characters and their box,
        /// a line cut at its tabs, each piece in the box it stands in after its tab stop.
        /// The box of a line is found from its characters': those that a line break or a wrap leaves out have none.
        /// </summary>
        internal static List<KeyValuePair<string, RectangleF>> Lines(StiComponent component, string text, RectangleF box, float scale)
        {
            var lines = new List<KeyValuePair<string, RectangleF>>();
            int start = 0, end = -1;
            var line = RectangleF.Empty;
            void Add() => lines.Add(new KeyValuePair<string, RectangleF>(text.Substring(start, end - start + 1),
                new RectangleF(line.X / scale, line.Y / scale, line.Width / scale, line.Height / scale)));
            lock (measuring)
                using (var font = FontOf(component, scale))
                using (var format = FormatOf(component, false))
                    // GDI+ measures at most 32 ranges at a time
                    for (int first = 0; first < text.Length; first += 32)
                    {
                        var ranges = new CharacterRange[global::System.Math.Min(32, text.Length - first)];
                        for (int i = 0; i < ranges.Length; i++) ranges[i] = new CharacterRange(first + i, 1);
                        format.SetMeasurableCharacterRanges(ranges);
                        var regions = measuring.MeasureCharacterRanges(text, font, new RectangleF(box.X * scale, box.Y * scale, box.Width * scale, box.Height * scale), format);
                        for (int i = 0; i < regions.Length; i++)
                        {
                            var r = regions[i].GetBounds(measuring);
                            regions[i].Dispose();
                            if (text[first + i] == '\t')
                            {
                                if (end >= 0) Add();
                                end = -1;
                                continue;
                            }
                            if (r.Width <= 0) continue;
                            if (end >= 0 && r.Y == line.Y) line = RectangleF.Union(line, r);
                            else
                            {
                                if (end >= 0) Add();
                                start = first + i;
                                line = r;
                            }
                            end = first + i;
                        }
                    }
            if (end >= 0) Add();
            return lines;
        }

        /// <summary>The text a rendered component shows: a text's value, or a bar code's code when its label is shown.</summary>
        internal static string TextOf(StiComponent component)
        {
            if (component is StiSimpleText text) return text.Text;
            if (component is StiRichText rich) return rich.Text;
            if (component is StiBarCode barCode && barCode.ShowLabelText) return barCode.Code;
            return null;
        }

        /// <summary>
        /// A bar code's bars in box (unit graphics units a point), over the foot of the box that its label's lines take
        /// when the label is shown: label is that foot.
        /// </summary>
        internal static List<RectangleF> Bars(StiBarCode barCode, RectangleF box, float unit, out RectangleF label)
        {
            var text = TextOf(barCode);
            float foot = string.IsNullOrEmpty(text) ? 0 : global::System.Math.Min(box.Height, Height(barCode, text, box.Width / unit) * unit);
            label = new RectangleF(box.X, box.Bottom - foot, box.Width, foot);
            return barCode.Bars(new RectangleF(box.X, box.Y, box.Width, box.Height - foot));
        }

        internal static StringAlignment Horizontal(StiComponent component)
        {
            if (component is StiText text)
                return text.HorAlignment == StiTextHorAlignment.Center ? StringAlignment.Center
                    : text.HorAlignment == StiTextHorAlignment.Right ? StringAlignment.Far : StringAlignment.Near;
            return component is StiRichText ? StringAlignment.Near : StringAlignment.Center;
        }

        internal static StringAlignment Vertical(StiComponent component)
        {
            var alignment = (component as StiText)?.VertAlignment ?? (component as StiBarCode)?.VertAlignment ?? StiVertAlignment.Top;
            return alignment == StiVertAlignment.Center ? StringAlignment.Center
                : alignment == StiVertAlignment.Bottom ? StringAlignment.Far : StringAlignment.Near;
        }
    }
}
