// Stand-in for Stimulsoft's page painter: draws a rendered page (fills, borders, lines, images, texts) with GDI+
// for the viewer and the printer.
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
                var text = TextOf(component);
                if (string.IsNullOrEmpty(text)) continue;
                var style = component as StiText;
                var font = style?.Font ?? (component as StiBarCode)?.Font ?? new Font("Arial", 8f);
                var color = (style?.TextBrush as StiSolidBrush)?.Color ?? Color.Black;
                using (var scaled = new Font(font.FontFamily, font.SizeInPoints * scale, font.Style, GraphicsUnit.World))
                using (var brush = new SolidBrush(color))
                using (var format = new StringFormat { Alignment = Horizontal(component), LineAlignment = Vertical(component) })
                {
                    if (style?.TextOptions != null && !style.TextOptions.WordWrap) format.FormatFlags |= StringFormatFlags.NoWrap;
                    if (!clip) format.FormatFlags |= StringFormatFlags.NoClip;
                    g.DrawString(text, scaled, brush, box, format);
                }
            }
        }

        /// <summary>The text a rendered component shows: a text's value, or a bar code's code when its label is shown.</summary>
        internal static string TextOf(StiComponent component)
        {
            if (component is StiSimpleText text) return text.Text;
            if (component is StiRichText rich) return rich.Text;
            if (component is StiBarCode barCode && barCode.ShowLabelText) return barCode.Code;
            return null;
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
