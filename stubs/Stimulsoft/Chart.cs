// Stand-in for Stimulsoft's charts and bar codes: the layouts set them up; a chart renders as its frame
// only, a bar code as its symbol (ZXing.Net's writer) with its code under it when its label text is shown.
using System;
using System.Collections.Generic;
using System.Drawing;
using ZXing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Events;

namespace Stimulsoft.Report.BarCodes
{
    public enum StiEanSupplementType { None, TwoDigit, FiveDigit }
    public enum StiQRCodeErrorCorrectionLevel { Level1, Level2, Level3, Level4 }
    public enum StiQRCodeSize { Automatic }

    public abstract class StiBarCodeTypeService
    {
        internal abstract BarcodeFormat Format { get; }
    }
    public class StiCode128AutoBarCodeType : StiBarCodeTypeService
    {
        /// <summary>
        /// Module and height are dropped here, so the symbol's size comes only from the box passed
        /// to Bars, while Stimulsoft's bar code types keep both as their Module and Height
        /// settings.
        /// </summary>
        public StiCode128AutoBarCodeType(double module, double height) { }
        internal override BarcodeFormat Format { get { return BarcodeFormat.CODE_128; } }
    }
    public class StiEAN13BarCodeType : StiBarCodeTypeService
    {
        /// <summary>
        /// The supplement settings and quiet zone indicator are dropped too, so an EAN-13 is drawn
        /// without the two- or five-digit add-on that Stimulsoft would print beside it.
        /// </summary>
        public StiEAN13BarCodeType(float module, float height, StiEanSupplementType supplementType, string supplementCode, bool showQuietZoneIndicator) { }
        internal override BarcodeFormat Format { get { return BarcodeFormat.EAN_13; } }
    }
    public class StiQRCodeBarCodeType : StiBarCodeTypeService
    {
        /// <summary>
        /// The error correction level is dropped, so ZXing encodes with its own default level
        /// rather than the one asked for.
        /// </summary>
        public StiQRCodeBarCodeType(double module, StiQRCodeErrorCorrectionLevel errorCorrectionLevel, StiQRCodeSize matrixSize) { }
        internal override BarcodeFormat Format { get { return BarcodeFormat.QR_CODE; } }
    }

    public class StiBarCode : StiComponent
    {
        public bool AutoScale { get; set; }
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; } = Color.Black;
        public StiBarCodeTypeService BarCodeType { get; set; }
        public Font Font { get; set; }
        public StiHorAlignment HorAlignment { get; set; }
        public StiVertAlignment VertAlignment { get; set; }
        public bool ShowLabelText { get; set; } = true;
        public event StiValueEventHandler GetBarCode;
        /// <summary>The code the GetBarCode handler gave on a rendered copy.</summary>
        public string Code { get; set; }

        internal void Evaluate()
        {
            var e = new StiValueEventArgs();
            GetBarCode?.Invoke(this, e);
            Code = e.Value?.ToString() ?? "";
        }

        /// <summary>
        /// The dark modules of the code's symbol with its quiet zone, fitted to box: a linear code's bars across its
        /// whole box, a square symbol's modules centred; none when the code does not fit the symbology.
        /// </summary>
        internal List<RectangleF> Bars(RectangleF box)
        {
            var bars = new List<RectangleF>();
            ZXing.Common.BitMatrix matrix;
            // With a requested size of zero, ZXing gives one cell per module and a single row for
            // a linear code, and it throws ArgumentException for a code the format cannot carry,
            // such as letters in an EAN-13.
            try { matrix = new MultiFormatWriter().encode(Code, BarCodeType.Format, 0, 0); }
            catch (ArgumentException) { return bars; }
            float w = box.Width / matrix.Width, h = matrix.Height == 1 ? box.Height : w;
            // For example, a 29 by 29 matrix in a 100 by 50 box first gets w of 100/29, but the
            // box height caps each square module at 50/29, about 1.72, and the symbol is then
            // centred across the width.
            if (matrix.Height > 1) w = h = global::System.Math.Min(w, box.Height / matrix.Height);
            float x0 = box.X + (box.Width - w * matrix.Width) / 2, y0 = box.Y + (box.Height - h * matrix.Height) / 2;
            for (int y = 0; y < matrix.Height; y++)
                for (int x = 0; x < matrix.Width; x++)
                {
                    if (!matrix[x, y]) continue;
                    int start = x;
                    while (x + 1 < matrix.Width && matrix[x + 1, y]) x++;
                    bars.Add(new RectangleF(x0 + start * w, y0 + y * h, (x - start + 1) * w, h));
                }
            return bars;
        }
    }
}

namespace Stimulsoft.Report.Chart
{
    public interface IStiSeries { }
    public class StiSeriesCollection : StiCollection<IStiSeries> { }

    public enum StiArrowStyle { None }
    public enum StiChartTitleDock { Top, Right, Bottom, Left }
    public enum StiDirection { LeftToRight, RightToLeft, TopToBottom, BottomToTop }
    public enum StiLabelsPlacement { None, OneLine, TwoLines, AutoRotation }
    public enum StiLegendDirection { TopToBottom, LeftToRight }
    public enum StiLegendHorAlignment { LeftOutside, Left, Center, Right, RightOutside }
    public enum StiMarkerAlignment { Left, Center, Right }
    public enum StiShowXAxis { Bottom, Center, Both }
    public enum StiShowYAxis { Left, Center, Both }
    public enum StiTimeDateStep { None }

    // Axis parts: only built by the layouts, so each keeps nothing of its arguments.
    public class StiAxisDateTimeStep { public StiAxisDateTimeStep(params object[] settings) { } }
    public class StiAxisInteraction { public StiAxisInteraction(params object[] settings) { } }
    public class StiAxisLabels { public StiAxisLabels(params object[] settings) { } }
    public class StiAxisRange { public StiAxisRange(params object[] settings) { } }
    public class StiAxisTicks { public StiAxisTicks(params object[] settings) { } }
    public class StiAxisTitle { public StiAxisTitle(params object[] settings) { } }
    public class StiGridLinesHor { public StiGridLinesHor(params object[] settings) { } }
    public class StiGridLinesVert { public StiGridLinesVert(params object[] settings) { } }
    public class StiInterlacingHor { public StiInterlacingHor(params object[] settings) { } }
    public class StiInterlacingVert { public StiInterlacingVert(params object[] settings) { } }
    public class StiXBottomAxis { public StiXBottomAxis(params object[] settings) { } }
    public class StiXTopAxis { public StiXTopAxis(params object[] settings) { } }
    public class StiYLeftAxis { public StiYLeftAxis(params object[] settings) { } }
    public class StiYRightAxis { public StiYRightAxis(params object[] settings) { } }
    public class StiSeriesTopN { }
    public class StiChartTitle { public StiChartTitle(params object[] settings) { } }

    public abstract class StiChartStyle { }
    public class StiStyle09 : StiChartStyle { }
    public class StiStyle13 : StiChartStyle { }

    public class StiChartTable
    {
        public Font Font { get; set; }
        public Color GridLineColor { get; set; }
        public Color TextColor { get; set; }
    }

    public class StiTrendLineNone
    {
        public Color LineColor { get; set; }
        public bool ShowShadow { get; set; }
    }

    public abstract class StiSeriesLabels
    {
        public Color BorderColor { get; set; }
        public StiBrush Brush { get; set; }
        public StiChart Chart { get; set; }
        public Font Font { get; set; }
        public string Format { get; set; }
        public Color LabelColor { get; set; }
        public Size MarkerSize { get; set; }
        public bool UseSeriesColor { get; set; }
        public string ValueTypeSeparator { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class StiCenterAxisLabels : StiSeriesLabels { }
    public class StiInsideBaseAxisLabels : StiSeriesLabels { }
    public class StiInsideEndAxisLabels : StiSeriesLabels { }
    public class StiRightAxisLabels : StiSeriesLabels { }

    public class StiLegend
    {
        public Color BorderColor { get; set; }
        public StiBrush Brush { get; set; }
        public StiChart Chart { get; set; }
        public StiLegendDirection Direction { get; set; }
        public Font Font { get; set; }
        public StiLegendHorAlignment HorAlignment { get; set; }
        public Color LabelsColor { get; set; }
        public Size MarkerSize { get; set; }
        public bool MarkerVisible { get; set; }
        public Color TitleColor { get; set; }
        public Font TitleFont { get; set; }
        public bool Visible { get; set; }
    }

    public class StiClusteredColumnArea
    {
        public Color BorderColor { get; set; }
        public StiBrush Brush { get; set; }
        public StiChart Chart { get; set; }
        public StiGridLinesHor GridLinesHor { get; set; }
        public StiGridLinesHor GridLinesHorRight { get; set; }
        public StiGridLinesVert GridLinesVert { get; set; }
        public StiInterlacingHor InterlacingHor { get; set; }
        public StiInterlacingVert InterlacingVert { get; set; }
        public StiXBottomAxis XAxis { get; set; }
        public StiXTopAxis XTopAxis { get; set; }
        public StiYLeftAxis YAxis { get; set; }
        public StiYRightAxis YRightAxis { get; set; }
    }

    public class StiClusteredColumnSeries : IStiSeries
    {
        public string ArgumentDataColumn { get; set; }
        public string ValueDataColumn { get; set; }
        public Color BorderColor { get; set; }
        public StiBrush Brush { get; set; }
        public StiBrush BrushNegative { get; set; }
        public StiChart Chart { get; set; }
        public string DrillDownPageGuid { get; set; }
        public StiSeriesLabels SeriesLabels { get; set; }
        public StiSeriesTopN TopN { get; set; }
        public StiTrendLineNone TrendLine { get; set; }
        public event StiGetTitleEventHandler GetTitle;
    }

    public class StiChart : StiComponent
    {
        public StiClusteredColumnArea Area { get; set; }
        public StiLegend Legend { get; set; }
        public StiSeriesCollection Series { get; } = new StiSeriesCollection();
        public StiSeriesLabels SeriesLabels { get; set; }
        public string[] Sort { get; set; }
        public StiChartStyle Style { get; set; }
        public StiChartTable Table { get; set; }
        public StiChartTitle Title { get; set; }
        public string CustomStyleName { get; set; }
    }
}
