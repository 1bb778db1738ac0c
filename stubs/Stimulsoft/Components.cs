// Stand-in for Stimulsoft.Report.Components: pages, bands, texts and primitives the report layouts build.
// A rendered page is a StiPage whose components are clones of the layout's components, each at its
// place on the page with the text its handlers produced.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Drawing;
using System.Drawing.Printing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.Components.TextFormats;
using Stimulsoft.Report.Events;

namespace Stimulsoft.Report
{
    public class StiBase
    {
        public string Name { get; set; }
    }

    /// <summary>A list the layouts fill with Add/AddRange and that callers may treat as a CollectionBase.</summary>
    public class StiCollection<T> : CollectionBase
    {
        public void Add(T item) { List.Add(item); }
        public void AddRange(T[] items) { foreach (var item in items) List.Add(item); }
        public bool Contains(T item) { return List.Contains(item); }
        public T this[int index] { get { return (T)List[index]; } }
    }

    public abstract class StiBaseStyle
    {
        public string Name { get; set; }
        public string Description { get; set; }
    }

    public class StiStyle : StiBaseStyle
    {
        public bool AllowUseBorderFormatting { get; set; }
        public bool AllowUseBorderSides { get; set; }
        public bool AllowUseFont { get; set; }
        public bool AllowUseHorAlignment { get; set; }
        public bool AllowUseTextBrush { get; set; }
        public bool AllowUseTextOptions { get; set; }
        public bool AllowUseVertAlignment { get; set; }
        public StiBorder Border { get; set; }
        public StiBrush Brush { get; set; }
        public Font Font { get; set; }
        public StiTextHorAlignment HorAlignment { get; set; }
        public Image Image { get; set; }
        public StiBrush TextBrush { get; set; }
        public StiVertAlignment VertAlignment { get; set; }
    }

    public class StiCrossTabStyle : StiBaseStyle
    {
        public Color Color { get; set; }
    }
}

namespace Stimulsoft.Report.Components
{
    public delegate string StiGetValue(StiComponent sender);

    public interface IStiBorder { StiBorder Border { get; set; } }
    public interface IStiBrush { StiBrush Brush { get; set; } }
    public interface IStiTextBrush { StiBrush TextBrush { get; set; } }

    public enum StiSystemTextType { None, Expression, DataColumn, SystemVariables, Totals }
    public enum StiPrintOnType { AllPages = 0, ExceptFirstPage = 1, ExceptLastPage = 2, OnlyFirstPage = 4, OnlyLastPage = 8 }
    public enum StiPageOrientation { Portrait, Landscape }
    [Flags] public enum StiRestrictions { None = 0, AllowMove = 1, AllowResize = 2, AllowSelect = 4, AllowChange = 8, AllowDelete = 16, All = 31 }
    [Flags] public enum StiConditionPermissions { None = 0, Font = 1, All = 1 }

    public class StiComponentsCollection : StiCollection<StiComponent>
    {
        public StiComponent this[string name] { get { foreach (StiComponent c in List) if (c.Name == name) return c; return null; } }
    }
    public class StiPagesCollection : StiCollection<StiPage> { }

    public class StiMargins
    {
        public StiMargins(double left, double right, double top, double bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public double Left { get; set; }
        public double Right { get; set; }
        public double Top { get; set; }
        public double Bottom { get; set; }
    }

    public class StiInteraction
    {
        public bool DrillDownEnabled { get; set; }
        public string DrillDownPageGuid { get; set; }
        public string SortingColumn { get; set; }
    }

    public class StiComponent : StiBase, IStiBorder, IStiBrush
    {
        public string Guid { get; set; }
        public RectangleD ClientRectangle { get; set; }
        public StiPage Page { get; set; }
        public StiContainer Parent { get; set; }
        public StiReport Report { get; set; }
        public bool Enabled { get; set; } = true;
        public StiInteraction Interaction { get; set; }
        public StiBorder Border { get; set; }
        public StiBrush Brush { get; set; }
        public bool CanGrow { get; set; }
        public bool CanShrink { get; set; }
        public bool GrowToHeight { get; set; }
        public string ComponentStyle { get; set; }
        public StiPrintOnType PrintOn { get; set; }
        public StiComponent MasterComponent { get; set; }
        public object TagValue { get; set; }
        public string ToolTipValue { get; set; }
        public string HyperlinkValue { get; set; }
        public event EventHandler BeforePrint;
        /// <summary>Raised by the viewer when the rendered component is clicked.</summary>
        public event EventHandler Click;

        /// <summary>The layout component a rendered copy was made from.</summary>
        public StiComponent Template { get; private set; }

        internal StiComponent CloneForRender()
        {
            var copy = (StiComponent)MemberwiseClone();
            copy.Template = this;
            return copy;
        }

        internal void InvokeBeforePrint() { BeforePrint?.Invoke(this, EventArgs.Empty); }
        internal void InvokeClick() { Click?.Invoke(this, EventArgs.Empty); }
    }

    public class StiContainer : StiComponent
    {
        public StiComponentsCollection Components { get; } = new StiComponentsCollection();
    }

    public class StiWatermark
    {
        public Font Font { get; set; }
        public Image Image { get; set; }
        public StiBrush TextBrush { get; set; }
    }

    public class StiPage : StiContainer
    {
        public StiPage() { PageWidth = 21; PageHeight = 29.7; Margins = new StiMargins(1, 1, 1, 1); }
        public double PageWidth { get; set; }
        public double PageHeight { get; set; }
        public StiMargins Margins { get; set; }
        public StiPageOrientation Orientation { get; set; }
        public PaperKind PaperSize { get; set; }
        public bool LargeHeight { get; set; }
        public string ExcelSheetValue { get; set; }
        public StiWatermark Watermark { get; set; }
        /// <summary>Names the page's sheet in an Excel export, which the stand-in does not have: never raised.</summary>
        public event StiGetExcelSheetEventHandler GetExcelSheet;

        public void NewGuid() { Guid = global::System.Guid.NewGuid().ToString("N"); }

        /// <summary>Converts the page's sizes, and those of its components, from one unit to another.</summary>
        public void Convert(Units.StiUnit from, Units.StiUnit to)
        {
            double f(double v) => to.ConvertFromHInches(from.ConvertToHInches(v));
            PageWidth = f(PageWidth); PageHeight = f(PageHeight);
            Margins = new StiMargins(f(Margins.Left), f(Margins.Right), f(Margins.Top), f(Margins.Bottom));
            // Only the page's own components are converted here, not the components inside its
            // bands. Stimulsoft's Convert also converts the children of each container.
            foreach (StiComponent c in Components)
            {
                var r = c.ClientRectangle;
                c.ClientRectangle = new RectangleD(f(r.X), f(r.Y), f(r.Width), f(r.Height));
            }
            Unit = to.Unit;
        }

        /// <summary>On a rendered page: its number and the unit its sizes are in.</summary>
        internal int Number;
        internal StiReportUnitType Unit;
    }

    public abstract class StiBand : StiContainer
    {
        public bool PrintOnAllPages { get; set; }
        public event EventHandler BeginRender;
        public event EventHandler EndRender;
        public event EventHandler Rendering;
        internal void InvokeBeginRender() { BeginRender?.Invoke(this, EventArgs.Empty); }
        internal void InvokeEndRender() { EndRender?.Invoke(this, EventArgs.Empty); }
        internal void InvokeRendering() { Rendering?.Invoke(this, EventArgs.Empty); }
    }

    public class StiReportTitleBand : StiBand { }
    public class StiReportSummaryBand : StiBand { }
    public class StiPageHeaderBand : StiBand { }
    public class StiPageFooterBand : StiBand { }
    public class StiHeaderBand : StiBand { }
    public class StiFooterBand : StiBand { }
    public class StiGroupFooterBand : StiBand { }

    public class StiGroupHeaderBand : StiBand
    {
        /// <summary>Gives the group's condition for the current row; a new value starts a new group.</summary>
        public event StiValueEventHandler GetValue;
        internal object GetCondition()
        {
            var e = new StiValueEventArgs();
            GetValue?.Invoke(this, e);
            return e.Value;
        }
    }

    public class StiDataBand : StiBand
    {
        public string DataSourceName { get; set; }
        public string DataRelationName { get; set; }
        public string BusinessObjectGuid { get; set; }
        public string[] Sort { get; set; }
        public bool CanBreak { get; set; }
        public bool PrintIfDetailEmpty { get; set; }
        /// <summary>Says for the current row whether it is printed.</summary>
        public event StiFilterEventHandler FilterMethodHandler;
        internal bool Accepts()
        {
            if (FilterMethodHandler == null) return true;
            var e = new StiFilterEventArgs { Value = true };
            FilterMethodHandler(this, e);
            return e.Value;
        }
    }

    public class StiSimpleText : StiComponent
    {
        public event StiGetValueEventHandler GetValue;
        /// <summary>Raised after GetValue with the text as Value: a handler that sets TextValue replaces the text (a condition's text).</summary>
        public event StiValueEventHandler TextProcess;
        /// <summary>The value the code gives the text; shown when no GetValue handler sets one.</summary>
        public string TextValue { get; set; }
        /// <summary>The text shown on a rendered page.</summary>
        public string Text { get; set; }
        internal StiGetValue EndValue;
        internal bool Deferred;
        /// <summary>The row of each data source when a deferred copy was rendered.</summary>
        internal int[] Rows = new int[0];

        /// <summary>Gives the final value to the copies rendered with StoreToPrinted, now and at the end of the render.</summary>
        public void SetText(StiGetValue getValue)
        {
            EndValue = getValue;
            Report?.ResolveDeferred(this);
        }

        internal void Evaluate()
        {
            var e = new StiGetValueEventArgs { Value = TextValue };
            GetValue?.Invoke(this, e);
            Text = e.Value == null ? "" : e.Value.ToString();
            Deferred = e.StoreToPrinted;
            if (TextProcess == null) return;
            TextValue = Text;
            TextProcess(this, new StiValueEventArgs { Value = Text });
            Text = TextValue ?? "";
        }
    }

    public class StiText : StiSimpleText, IStiTextBrush
    {
        public StiSystemTextType Type { get; set; }
        public StiFormatService TextFormat { get; set; } = new StiGeneralFormatService();
        public StiTextOptions TextOptions { get; set; }
        public StiBrush TextBrush { get; set; }
        public Font Font { get; set; }
        public StiTextHorAlignment HorAlignment { get; set; }
        public StiVertAlignment VertAlignment { get; set; }
        public StiMargins Margins { get; set; }
        public bool Editable { get; set; }
        public object Indicator { get; set; }
        public event StiValueEventHandler GetTag;
        public event StiValueEventHandler GetToolTip;

        internal void EvaluateTagAndToolTip()
        {
            if (GetTag != null) { var e = new StiValueEventArgs(); GetTag(this, e); TagValue = e.Value; }
            if (GetToolTip != null) { var e = new StiValueEventArgs(); GetToolTip(this, e); ToolTipValue = e.Value?.ToString(); }
        }
    }

    public class StiImage : StiComponent
    {
        public Image Image { get; set; }
    }

    public class StiRichText : StiComponent
    {
        public event StiGetValueEventHandler GetValue;
        /// <summary>On a rendered page: the plain text of the RTF value that GetValue gave.</summary>
        public string Text { get; set; }

        internal void Evaluate()
        {
            var e = new StiGetValueEventArgs();
            GetValue?.Invoke(this, e);
            Text = PlainText(e.Value == null ? "" : e.Value.ToString());
        }

        /// <summary>
        /// The text an RTF value shows (__LP__ and __RP__ stand for its braces): paragraphs become lines,
        /// \tab a tab, \'hh a character; formatting, the font and colour tables and \* groups are dropped.
        /// </summary>
        internal static string PlainText(string rtf)
        {
            rtf = rtf.Replace("__LP__", "{").Replace("__RP__", "}");
            var text = new StringBuilder();
            var outer = new Stack<bool>();
            bool skipping = false;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') outer.Push(skipping);
                else if (c == '}') skipping = outer.Count > 0 && outer.Pop();
                else if (c == '\r' || c == '\n') continue;
                else if (c != '\\') { if (!skipping) text.Append(c); }
                else if (++i < rtf.Length)
                {
                    c = rtf[i];
                    if (c == '\'') { if (!skipping && i + 2 < rtf.Length) text.Append((char)global::System.Convert.ToByte(rtf.Substring(i + 1, 2), 16)); i += 2; }
                    else if (c == '*') skipping = true;
                    else if (!char.IsLetter(c)) { if (!skipping && (c == '\\' || c == '{' || c == '}')) text.Append(c); }
                    else
                    {
                        int start = i;
                        while (i < rtf.Length && char.IsLetter(rtf[i])) i++;
                        var word = rtf.Substring(start, i - start);
                        while (i < rtf.Length && (char.IsDigit(rtf[i]) || rtf[i] == '-')) i++;
                        if (i < rtf.Length && rtf[i] != ' ') i--;
                        if (word == "fonttbl" || word == "colortbl" || word == "stylesheet" || word == "info" || word == "pict") skipping = true;
                        else if (!skipping && (word == "par" || word == "line")) text.Append('\n');
                        else if (!skipping && word == "tab") text.Append('\t');
                    }
                }
            }
            return text.ToString().TrimEnd();
        }
    }

    public class StiLinePrimitive : StiComponent
    {
        public Color Color { get; set; }
        public float Size { get; set; }
        public StiCap StartCap { get; set; }
        public StiCap EndCap { get; set; }
    }

    public class StiHorizontalLinePrimitive : StiLinePrimitive { }
    public class StiVerticalLinePrimitive : StiLinePrimitive { }
    public class StiRectanglePrimitive : StiLinePrimitive { }
    public class StiRoundedRectanglePrimitive : StiRectanglePrimitive
    {
        public float Round { get; set; }
    }
    public class StiStartPointPrimitive : StiComponent { }
    public class StiEndPointPrimitive : StiComponent { }

    public static class StiConditionHelper
    {
        public static void ApplyFont(object component, Font font, StiConditionPermissions permissions)
        {
            if (component is StiText text && (permissions & StiConditionPermissions.Font) != 0) text.Font = font;
        }
    }
}

namespace Stimulsoft.Report.Components.Table
{
    /// <summary>A data band whose cells are laid out in rows: its first HeaderRowsCount rows print once, before the data rows.</summary>
    public class StiTable : StiDataBand
    {
        public int HeaderRowsCount { get; set; }

        /// <summary>Where the data rows start: the top of the first cell row below the header rows.</summary>
        internal double HeaderHeight => HeaderRowsCount <= 0 ? 0 : Components.Cast<StiComponent>().Select(c => c.ClientRectangle.Y).Distinct()
            .OrderBy(y => y).Skip(HeaderRowsCount).DefaultIfEmpty(ClientRectangle.Height).First();
    }

    public class StiTableCell : StiText
    {
        public int ID { get; set; }
        public int[] JoinCells { get; set; }
        public StiRestrictions Restrictions { get; set; }
    }
}
