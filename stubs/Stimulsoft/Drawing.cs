// Stand-in for Stimulsoft.Base.Drawing: geometry, brushes, borders and alignments the report layouts set.
using System;
using System.Drawing;
using System.Drawing.Text;

namespace Stimulsoft.Base.Drawing
{
    public struct RectangleD
    {
        public RectangleD(double x, double y, double width, double height) { X = x; Y = y; Width = width; Height = height; }
        public double X { get; set; }
        public double Y { get; set; }
        public double Width { get; set; }
        public double Height { get; set; }
    }

    public abstract class StiBrush { }

    public class StiSolidBrush : StiBrush
    {
        public StiSolidBrush(Color color) { Color = color; }
        public Color Color { get; set; }
    }

    public class StiGradientBrush : StiBrush
    {
        public StiGradientBrush(Color startColor, Color endColor, double angle) { StartColor = startColor; EndColor = endColor; Angle = angle; }
        public Color StartColor { get; set; }
        public Color EndColor { get; set; }
        public double Angle { get; set; }
    }

    [Flags]
    public enum StiBorderSides { None = 0, Top = 1, Left = 2, Right = 4, Bottom = 8, All = 15 }

    public enum StiPenStyle { Solid, Dash, DashDot, DashDotDot, Dot, Double, None }

    public enum StiHorAlignment { Left, Center, Right }

    public enum StiTextHorAlignment { Left, Center, Right, Width }

    public enum StiVertAlignment { Top, Center, Bottom }

    public enum StiCapStyle { None, Arrow, Open, Stealth, Diamond, Square, Oval }

    public class StiBorder : ICloneable
    {
        /// <summary>
        /// The shadow and topmost arguments are dropped here; Stimulsoft's StiBorder keeps them as
        /// properties.
        /// </summary>
        public StiBorder(StiBorderSides side, Color color, double size, StiPenStyle style, bool dropShadow, int shadowSize, StiBrush shadowBrush, bool topmost)
        {
            Side = side; Color = color; Size = size; Style = style;
        }
        public StiBorderSides Side { get; set; }
        public Color Color { get; set; }
        public double Size { get; set; }
        public StiPenStyle Style { get; set; }
        public object Clone() { return MemberwiseClone(); }
    }

    public class StiCap
    {
        /// <summary>
        /// Width, height and fill are dropped here, unlike Stimulsoft's StiCap.
        /// </summary>
        public StiCap(int width, StiCapStyle style, int height, bool fill, Color color) { Style = style; Color = color; }
        public StiCapStyle Style { get; set; }
        public Color Color { get; set; }
    }

    public class StiTextOptions
    {
        /// <summary>
        /// Right-to-left, line limit and hotkey prefix are dropped here, unlike Stimulsoft's
        /// StiTextOptions.
        /// </summary>
        public StiTextOptions(bool rightToLeft, bool lineLimit, bool wordWrap, float angle, HotkeyPrefix hotkeyPrefix, StringTrimming trimming)
        {
            WordWrap = wordWrap; Angle = angle; Trimming = trimming;
        }
        public bool WordWrap { get; set; }
        public float Angle { get; set; }
        public StringTrimming Trimming { get; set; }
    }
}
