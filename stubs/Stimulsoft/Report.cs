// Stand-in for Stimulsoft.Report.StiReport: loads a compiled report, fills its fields and variables,
// and renders it by running the report's own code (Connecting, BeginRender/Rendering/EndRender,
// BeforePrint, GetValue) over the rows of its data sources, band by band, into plain pages of text.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Drawing;
using System.Windows.Forms;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Print;

namespace Stimulsoft.Report.Engine
{
    public enum StiEngineVersion { EngineV1, EngineV2 }
}

namespace Stimulsoft.Report.Print
{
    /// <summary>
    /// Empty in this stub, unlike Stimulsoft's StiPrinterSettings, which carries settings such as
    /// the printer name and the number of copies.
    /// </summary>
    public class StiPrinterSettings { }
}

namespace Stimulsoft.Report
{
    public enum StiReportUnitType { Centimeters, HundredthsOfInch, Inches, Millimeters }
    public enum StiReportLanguageType { CSharp, VB }
    public enum StiExportFormat { None, Pdf }
    public enum StiPreviewMode { Standard, StandardAndDotMatrix, DotMatrix }

    public class StiStylesCollection : StiCollection<StiBaseStyle> { }

    public class StiReport : IDisposable
    {
        public StiReport() { }

        /// <summary>The engine keeps every fetched row for the render; rows are kept anyway here.</summary>
        public bool CacheAllData { get; set; }

        public StiDictionary Dictionary { get; } = new StiDictionary();
        public StiDataSourcesCollection DataSources { get { return Dictionary.DataSources; } }
        public StiPagesCollection Pages { get; } = new StiPagesCollection();
        public StiStylesCollection Styles { get; } = new StiStylesCollection();
        public StiPagesCollection RenderedPages { get; } = new StiPagesCollection();
        /// <summary>A report built from an assembly is its own compiled report.</summary>
        public StiReport CompiledReport { get { return this; } }
        public bool IsRendered { get; set; }
        /// <summary>Whether the viewer asks for the report's parameters; the stand-in never asks.</summary>
        public bool RequestParameters { get; set; }

        public object[] AggregateFunctions { get; set; }
        /// <summary>
        /// Only stored here; the rendering below is the same whatever its value, whereas Stimulsoft
        /// picks its first or second engine by it.
        /// </summary>
        public StiEngineVersion EngineVersion { get; set; }
        public bool NeedsCompiling { get; set; }
        public StiPrinterSettings PrinterSettings { get; set; }
        public string[] ReferencedAssemblies { get; set; }
        public string ReportAlias { get; set; }
        public DateTime ReportChanged { get; set; }
        public DateTime ReportCreated { get; set; }
        public string ReportFile { get; set; }
        public string ReportGuid { get; set; }
        public string ReportName { get; set; }
        public StiReportUnitType ReportUnit { get; set; }
        public string ReportVersion { get; set; }
        public StiReportLanguageType ScriptLanguage { get; set; }
        public StiPreviewMode PreviewMode { get; set; }

        public event EventHandler EndRender;

        // The system variables the handlers read while rendering.
        public int Line { get; private set; }
        public int PageNumber { get; private set; }
        public int TotalPageCount { get; private set; }
        /// <summary>
        /// The words are always English here, whereas Stimulsoft takes the wording of "Page N of M"
        /// from its localization.
        /// </summary>
        public string PageNofM { get { return string.Format("Page {0} of {1}", PageNumber, TotalPageCount); } }
        public DateTime Time { get; private set; } = DateTime.Now;
        public DateTime Today { get { return DateTime.Today; } }

        #region Loading and parameters
        /// <summary>Creates the report class compiled into the assembly at assemblyFile.</summary>
        public static StiReport GetReportFromAssembly(string assemblyFile, bool lockAssembly)
        {
            var assembly = lockAssembly ? Assembly.LoadFrom(assemblyFile) : Assembly.Load(File.ReadAllBytes(assemblyFile));
            var type = assembly.GetTypes().First(t => typeof(StiReport).IsAssignableFrom(t) && !t.IsAbstract);
            return (StiReport)Activator.CreateInstance(type);
        }

        /// <summary>A public field or property of the report class, else a dictionary variable of that name.</summary>
        public object this[string name]
        {
            get
            {
                var member = FindMember(name);
                if (member is FieldInfo field) return field.GetValue(this);
                if (member is PropertyInfo property) return property.GetValue(this, null);
                return Dictionary.Variables[name]?.ValueObject;
            }
            set
            {
                var member = FindMember(name);
                if (member is FieldInfo field) field.SetValue(this, ChangeType(value, field.FieldType, true));
                else if (member is PropertyInfo property) property.SetValue(this, ChangeType(value, property.PropertyType, true), null);
                var variable = Dictionary.Variables[name];
                if (variable != null) variable.ValueObject = ChangeType(value, variable.Type ?? typeof(object), true);
                else if (member == null) Dictionary.Variables.Add(name, value);
            }
        }

        private MemberInfo FindMember(string name)
        {
            var type = GetType();
            if (type == typeof(StiReport)) return null;
            return (MemberInfo)type.GetField(name, BindingFlags.Public | BindingFlags.Instance)
                ?? type.GetProperty(name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly);
        }

        private readonly Dictionary<string, DataTable> registered = new Dictionary<string, DataTable>(StringComparer.OrdinalIgnoreCase);

        /// <summary>Registers the tables of dataSet for the table data sources, as "DataSet.Table" and as "Table".</summary>
        public void RegData(DataSet dataSet)
        {
            foreach (DataTable table in dataSet.Tables)
            {
                registered[dataSet.DataSetName + "." + table.TableName] = table;
                registered[table.TableName] = table;
            }
        }

        internal DataTable FindRegisteredTable(string name)
        {
            if (name == null) return null;
            DataTable table;
            if (registered.TryGetValue(name, out table)) return table;
            var dot = name.LastIndexOf('.');
            return dot >= 0 && registered.TryGetValue(name.Substring(dot + 1), out table) ? table : null;
        }

        private byte[] definition;

        /// <summary>A report file (.mrt) is kept as it is, to be saved again; its layout is not read.</summary>
        public void Load(byte[] bytes) { definition = bytes; }
        public void Load(string path) { definition = File.ReadAllBytes(path); ReportFile = path; }
        public void Load(Stream stream)
        {
            var buffer = new MemoryStream();
            stream.CopyTo(buffer);
            definition = buffer.ToArray();
        }
        /// <summary>
        /// Writes back only the bytes a Load took, and nothing when none were loaded (the path
        /// overload then writes an empty file); Stimulsoft's Save writes the report's current
        /// layout.
        /// </summary>
        public void Save(Stream stream) { if (definition != null) stream.Write(definition, 0, definition.Length); }
        public void Save(string path) { File.WriteAllBytes(path, definition ?? new byte[0]); ReportFile = path; }
        /// <summary>The report's code is compiled already, so there is nothing to compile.</summary>
        public void Compile() { }

        /// <summary>Every component of the layout's pages.</summary>
        public StiComponentsCollection GetComponents()
        {
            var all = new StiComponentsCollection();
            foreach (StiPage page in Pages) Collect(page, all);
            return all;
        }

        private static void Collect(StiContainer container, StiComponentsCollection all)
        {
            foreach (StiComponent component in container.Components)
            {
                all.Add(component);
                if (component is StiContainer inner) Collect(inner, all);
            }
        }

        public void Dispose() { RenderedPages.Clear(); }
        #endregion

        #region Rendering
        private StiPage template, current;
        private double cursor, contentHeight, footerHeight;
        private readonly List<StiPage> templatePages = new List<StiPage>();
        private readonly List<StiSimpleText> deferred = new List<StiSimpleText>();

        public void Render() { Render(true); }

        /// <summary>
        /// showProgress is ignored and no progress window ever appears, unlike Stimulsoft, which
        /// shows one while rendering when it is true.
        /// </summary>
        public void Render(bool showProgress)
        {
            RenderedPages.Clear();
            deferred.Clear();
            Time = DateTime.Now;
            TotalPageCount = 0;
            foreach (StiPage page in Pages) Attach(page);
            foreach (StiDataSource source in Dictionary.DataSources) source.Connect(this);
            foreach (StiPage page in Pages) RenderPage(page);
            if (Pages.Count == 0 && definition != null) RenderRegisteredData();
            TotalPageCount = RenderedPages.Count;
            EndRender?.Invoke(this, EventArgs.Empty);
            foreach (var copy in deferred.ToList())
            {
                var end = ((StiSimpleText)copy.Template).EndValue;
                PageNumber = copy.Page.Number;
                copy.Text = end != null ? AtRows(copy, end) : "";
            }
            deferred.Clear();
            IsRendered = true;
        }

        /// <summary>
        /// A report loaded from a report file has no layout here (the file is not read): its pages list
        /// the rows registered with RegData, one a row wrapped within the page, a row's pictures (byte
        /// columns) drawn under it in place of their values, so that the data still reaches the viewer,
        /// the printer and the PDF.
        /// </summary>
        private void RenderRegisteredData()
        {
            template = new StiPage();
            templatePages.Clear();
            footerHeight = 0;
            NewPage();
            var width = template.PageWidth - template.Margins.Left - template.Margins.Right;
            foreach (var table in registered.Values.Distinct())
            {
                AddLine(table.TableName, width, FontStyle.Bold);
                foreach (DataRow row in table.Rows)
                {
                    AddLine(string.Join("  ", table.Columns.Cast<DataColumn>().Where(c => !(row[c] is byte[]))
                        .Select(c => c.ColumnName + ": " + ToString(row[c]))), width, FontStyle.Regular);
                    foreach (var bytes in row.ItemArray.OfType<byte[]>()) AddImage(bytes, width);
                }
            }
        }

        /// <summary>A picture the row holds (an image column, such as a DTE's PDF417 stamp), 3 units high, under its line.</summary>
        private void AddImage(byte[] bytes, double width)
        {
            Image image;
            try { image = Image.FromStream(new MemoryStream(bytes)); }
            catch (ArgumentException) { return; }
            if (cursor + 3 > contentHeight) NewPage();
            var w = global::System.Math.Min(width, 3.0 * image.Width / image.Height);
            current.Components.Add(new StiImage { Image = image, ClientRectangle = new RectangleD(0, cursor, w, w * image.Height / image.Width), Page = current });
            cursor += 3;
        }

        /// <summary>A line of text, 0.5 units high or as high as its text wraps to in width.</summary>
        private void AddLine(string text, double width, FontStyle style)
        {
            var line = new StiText { Text = text, Font = new Font("Arial", 8f, style) };
            var k = StiPagePainter.PointsPerUnit(ReportUnit);
            var height = global::System.Math.Max(0.5, StiPagePainter.Height(line, text, width * k) / k);
            if (cursor + height > contentHeight && cursor > 0) NewPage();
            line.ClientRectangle = new RectangleD(0, cursor, width, height);
            line.Page = current;
            current.Components.Add(line);
            cursor += height;
        }

        private void Attach(StiContainer container)
        {
            container.Report = this;
            foreach (StiComponent component in container.Components)
            {
                component.Report = this;
                if (component is StiContainer inner) Attach(inner);
            }
        }

        /// <summary>The final text of a copy, with the data sources on the rows they were on when it was rendered (a row's share of a total).</summary>
        private string AtRows(StiSimpleText copy, StiGetValue end)
        {
            var sources = Dictionary.DataSources.Cast<StiDataSource>().ToList();
            var now = sources.Select(source => source.Position).ToList();
            for (var i = 0; i < sources.Count && i < copy.Rows.Length; i++) sources[i].Position = copy.Rows[i];
            var text = end(copy);
            for (var i = 0; i < sources.Count; i++) sources[i].Position = now[i];
            return text;
        }

        /// <summary>Gives the copies of template rendered so far with StoreToPrinted their final text.</summary>
        internal void ResolveDeferred(StiSimpleText template)
        {
            foreach (var copy in deferred.Where(c => c.Template == template).ToList())
            {
                PageNumber = copy.Page.Number;
                copy.Text = AtRows(copy, template.EndValue);
                deferred.Remove(copy);
            }
            if (current != null) PageNumber = current.Number;
        }

        private void RenderPage(StiPage page)
        {
            template = (StiPage)page.CloneForRender();
            templatePages.Clear();
            template.InvokeBeforePrint();
            if (!template.Enabled) return;
            var items = page.Components.Cast<StiComponent>().ToList();
            footerHeight = items.OfType<StiPageFooterBand>().Sum(b => b.ClientRectangle.Height);
            NewPage();
            for (int i = 0; i < items.Count; i++)
            {
                var item = items[i];
                if (item is StiPageHeaderBand || item is StiPageFooterBand || item is StiGroupHeaderBand || item is StiGroupFooterBand) continue;
                if (item is StiHeaderBand && HeadersBefore(items, i).OfType<StiGroupHeaderBand>().Any()) continue;
                if (item is StiDataBand data)
                {
                    int last = i;
                    while (last + 1 < items.Count && items[last + 1] is StiGroupFooterBand) last++;
                    var headers = HeadersBefore(items, i);
                    RenderDataBand(data, headers.OfType<StiGroupHeaderBand>().ToList(),
                        headers.SkipWhile(b => !(b is StiGroupHeaderBand)).OfType<StiHeaderBand>().ToList(),
                        items.GetRange(i + 1, last - i).Cast<StiGroupFooterBand>().ToList());
                }
                else if (item is StiBand band)
                {
                    band.InvokeBeginRender();
                    band.InvokeRendering();
                    PlaceBand(band);
                    band.InvokeEndRender();
                }
                else RenderComponent(item, 0, 0);
            }
            var footers = items.OfType<StiPageFooterBand>().ToList();
            foreach (var rendered in templatePages)
            {
                current = rendered;
                PageNumber = rendered.Number;
                double y = contentHeight;
                foreach (var footer in footers)
                {
                    bool last = rendered == templatePages[templatePages.Count - 1];
                    if (footer.PrintOn != StiPrintOnType.OnlyLastPage || last) RenderBandAt(footer, y, last);
                    y += footer.ClientRectangle.Height;
                }
            }
        }

        /// <summary>
        /// The group header and header bands standing right before items[i], in order. The groups are
        /// the data band's; a header band below a group header prints each time a group opens.
        /// </summary>
        private static List<StiBand> HeadersBefore(List<StiComponent> items, int i)
        {
            int first = i;
            while (first > 0 && (items[first - 1] is StiGroupHeaderBand || items[first - 1] is StiHeaderBand)) first--;
            return items.GetRange(first, i - first).Cast<StiBand>().ToList();
        }

        private void NewPage()
        {
            current = new StiPage
            {
                Name = template.Name, Guid = template.Guid, PageWidth = template.PageWidth, PageHeight = template.PageHeight,
                Margins = template.Margins, Orientation = template.Orientation, Border = template.Border, Report = this,
                Number = RenderedPages.Count + 1, Unit = ReportUnit,
            };
            RenderedPages.Add(current);
            templatePages.Add(current);
            PageNumber = current.Number;
            cursor = 0;
            contentHeight = template.PageHeight - template.Margins.Top - template.Margins.Bottom - footerHeight;
            foreach (var header in template.Components.OfType<StiPageHeaderBand>()) PlaceBand(header);
        }

        private void RenderDataBand(StiDataBand data, List<StiGroupHeaderBand> groups, List<StiHeaderBand> headers, List<StiGroupFooterBand> groupFooters)
        {
            var table = data as Components.Table.StiTable;
            double rowsTop = table?.HeaderHeight ?? 0;
            var source = string.IsNullOrEmpty(data.DataSourceName) ? null : Dictionary.DataSources[data.DataSourceName];
            int count = source != null ? source.Count : string.IsNullOrEmpty(data.DataSourceName) ? 1 : 0;
            var order = Enumerable.Range(0, count).ToList();
            if (source != null) order = Sort(source, order, data.Sort);
            var rows = new List<int>();
            var conditions = new List<object[]>();
            foreach (var index in order)
            {
                if (source != null) source.Position = index;
                if (!data.Accepts()) continue;
                rows.Add(index);
                conditions.Add(groups.Select(g => g.GetCondition()).ToArray());
            }
            // a group header's default sort direction (ascending) puts each group's rows together, the data band's own order within it
            var grouped = Enumerable.Range(0, rows.Count).OrderBy(r => conditions[r], Comparer<object[]>.Create(CompareConditions)).ToList();
            rows = grouped.Select(r => rows[r]).ToList();
            conditions = grouped.Select(r => conditions[r]).ToList();
            data.InvokeBeginRender();
            for (int r = 0; r < rows.Count; r++)
            {
                if (source != null) source.Position = rows[r];
                if (r == 0 && rowsTop > 0) PlaceBand(data, 0, rowsTop);
                int opened = r == 0 ? 0 : FirstChange(conditions[r - 1], conditions[r]);
                for (int k = opened; k < groups.Count; k++)
                {
                    groups[k].InvokeBeginRender();
                    PlaceBand(groups[k]);
                }
                if (opened < groups.Count)
                    foreach (var header in headers)
                    {
                        header.InvokeBeginRender();
                        header.InvokeRendering();
                        PlaceBand(header);
                        header.InvokeEndRender();
                    }
                foreach (var group in groups) group.InvokeRendering();
                Line = r + 1;
                // a row that the band's conditions switch off (BeforePrint) adds nothing to the sums its Rendering feeds
                var probe = data.CloneForRender();
                probe.InvokeBeforePrint();
                if (probe.Enabled) data.InvokeRendering();
                PlaceBand(data, rowsTop);
                int closed = r == rows.Count - 1 ? 0 : FirstChange(conditions[r], conditions[r + 1]);
                for (int k = groups.Count - 1; k >= closed; k--)
                {
                    int footer = groups.Count - 1 - k;
                    if (footer < groupFooters.Count) PlaceBand(groupFooters[footer]);
                    groups[k].InvokeEndRender();
                }
            }
            data.InvokeEndRender();
        }

        private static int CompareConditions(object[] a, object[] b)
        {
            for (int k = 0; k < a.Length; k++)
            {
                object x = a[k] is DBNull ? null : a[k], y = b[k] is DBNull ? null : b[k];
                int c = x == null || y == null || x.GetType() == y.GetType() ? global::System.Collections.Comparer.Default.Compare(x, y)
                    : string.CompareOrdinal(Convert.ToString(x, CultureInfo.InvariantCulture), Convert.ToString(y, CultureInfo.InvariantCulture));
                if (c != 0) return c;
            }
            return 0;
        }

        private static int FirstChange(object[] before, object[] after)
        {
            for (int k = 0; k < before.Length; k++)
                if (!Equals(before[k], after[k])) return k;
            return before.Length;
        }

        /// <summary>Sort holds pairs of direction ("ASC"/"DESC") and column name.</summary>
        private static List<int> Sort(StiDataSource source, List<int> order, string[] sort)
        {
            if (sort == null || sort.Length < 2) return order;
            IOrderedEnumerable<int> sorted = null;
            for (int i = 0; i + 1 < sort.Length; i += 2)
            {
                var column = sort[i + 1];
                bool descending = sort[i] == "DESC";
                Func<int, object> key = index => { source.Position = index; var v = source[column]; return v is DBNull ? null : v; };
                sorted = sorted == null
                    ? (descending ? order.OrderByDescending(key) : order.OrderBy(key))
                    : (descending ? sorted.ThenByDescending(key) : sorted.ThenBy(key));
            }
            return sorted.ToList();
        }

        /// <summary>Places band at the cursor; with top (and bottom) only its components that start from top (up to bottom).</summary>
        private void PlaceBand(StiBand band, double top = 0, double? bottom = null)
        {
            // A band takes the height of its layout rectangle, or of the slice between top and
            // bottom, and never grows or shrinks with what it holds here, as Stimulsoft's engine
            // can for components set to grow or shrink.
            var height = (bottom ?? band.ClientRectangle.Height) - top;
            if (cursor + height > contentHeight && cursor > 0 && !(band is StiPageHeaderBand)) NewPage();
            if (RenderBandAt(band, cursor - top, false, top, bottom ?? double.MaxValue)) cursor += height;
        }

        private bool RenderBandAt(StiBand band, double y, bool lastPage, double top = 0, double bottom = double.MaxValue)
        {
            var copy = band.CloneForRender();
            copy.InvokeBeforePrint();
            if (!copy.Enabled) return false;
            foreach (StiComponent component in band.Components)
                if ((component.PrintOn != StiPrintOnType.OnlyLastPage || lastPage || !(band is StiPageFooterBand))
                    && component.ClientRectangle.Y >= top && component.ClientRectangle.Y < bottom) RenderComponent(component, 0, y);
            return true;
        }

        private void RenderComponent(StiComponent component, double x, double y)
        {
            var copy = component.CloneForRender();
            var r = component.ClientRectangle;
            copy.ClientRectangle = new RectangleD(x + r.X, y + r.Y, r.Width, r.Height);
            copy.Page = current;
            copy.InvokeBeforePrint();
            if (!copy.Enabled) return;
            if (copy is StiSimpleText text)
            {
                text.Evaluate();
                if (text is StiText full) full.EvaluateTagAndToolTip();
                if (text.Deferred)
                {
                    text.Rows = Dictionary.DataSources.Cast<StiDataSource>().Select(source => source.Position).ToArray();
                    deferred.Add(text);
                }
            }
            if (copy is BarCodes.StiBarCode barCode) barCode.Evaluate();
            if (copy is StiRichText rich) rich.Evaluate();
            current.Components.Add(copy);
            if (component is StiContainer container && !(component is StiBand))
                foreach (StiComponent child in container.Components) RenderComponent(child, x + r.X, y + r.Y);
        }
        #endregion

        #region Output
        /// <summary>
        /// Exports without a viewer as the program's viewers (FrmCotizacion's and the others, at zoom 0.91) save it: GDI+
        /// rounds glyphs to whole pixels, so that a text that fills its box wraps at one zoom and not at another.
        /// </summary>
        public void ExportDocument(StiExportFormat format, string fileName) { ExportDocument(format, fileName, 0.91f * 96f / 72f); }

        /// <summary>Exports the texts laid out as the viewer shows them at scale pixels a point.</summary>
        internal void ExportDocument(StiExportFormat format, string fileName, float scale)
        {
            // Any format but PDF, None included, throws here, whereas Stimulsoft exports to many
            // formats through this call.
            if (format != StiExportFormat.Pdf) throw new NotSupportedException("Only PDF export is available: " + format);
            if (!IsRendered) Render(false);
            using (var stream = File.Create(fileName)) Export.StiPdfExport.Write(this, stream, scale);
        }

        /// <summary>Shows the rendered report in a window with the viewer.</summary>
        public void Show()
        {
            var form = new Form { Text = ReportName ?? "", Width = 900, Height = 700 };
            form.Controls.Add(new Viewer.StiViewerControl { Dock = DockStyle.Fill, Report = this });
            form.Show();
        }

        public void Print() { Print(true); }
        public void Print(bool showPrintDialog) { Print(showPrintDialog, new PrinterSettings()); }

        /// <summary>Sends the rendered pages to the printer through a PrintDocument.</summary>
        public void Print(bool showPrintDialog, PrinterSettings printerSettings)
        {
            if (!IsRendered) Render(false);
            using (var document = new PrintDocument { PrinterSettings = printerSettings, DocumentName = ReportName ?? "" })
            {
                int next = 0;
                document.PrintPage += (sender, e) =>
                {
                    // Mono's printer graphics place texts in points whatever the page unit: the page is painted in points
                    e.Graphics.PageUnit = GraphicsUnit.Point;
                    StiPagePainter.Paint(e.Graphics, RenderedPages[next], 1f, new PointF(0, 0), false);
                    e.HasMorePages = ++next < RenderedPages.Count;
                };
                if (showPrintDialog)
                    using (var dialog = new PrintDialog { Document = document, UseEXDialog = true })
                        if (dialog.ShowDialog() != DialogResult.OK) return;
                if (RenderedPages.Count > 0) document.Print();
            }
        }
        #endregion

        #region Functions the report code calls
        /// <summary>value converted to type; with convertNulls a missing value becomes the type's empty value.</summary>
        public static object ChangeType(object value, Type type, bool convertNulls)
        {
            if (value == null || value is DBNull)
            {
                if (!convertNulls) return null;
                if (type == typeof(string)) return "";
                return type.IsValueType ? Activator.CreateInstance(type) : null;
            }
            if (type.IsInstanceOfType(value)) return value;
            var target = Nullable.GetUnderlyingType(type) ?? type;
            if (target.IsEnum) return Enum.ToObject(target, value);
            if (target == typeof(string)) return Convert.ToString(value, CultureInfo.CurrentCulture);
            if (value is string s && s.Length == 0 && target.IsValueType) return Activator.CreateInstance(target);
            return Convert.ChangeType(value, target, CultureInfo.CurrentCulture);
        }

        /// <summary>The value unchanged: it only matters for an Excel export.</summary>
        public object CheckExcelValue(object sender, object value) { return value; }

        public string Format(string format, params object[] args) { return string.Format(CultureInfo.CurrentCulture, format, args); }

        public object IIF(bool condition, object whenTrue, object whenFalse) { return condition ? whenTrue : whenFalse; }

        public string ToString(object sender, object value, bool allowHtmlTags) { return ToString(value); }

        public string ToString(object sender, object value) { return ToString(value); }

        public string ToString(object value) { return value == null || value is DBNull ? "" : Convert.ToString(value, CultureInfo.CurrentCulture); }
        #endregion
    }
}
