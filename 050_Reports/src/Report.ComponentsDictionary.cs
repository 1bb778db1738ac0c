/*
 * Finishes configuring a report built in code. It formats the last total cells of the closing
 * footer and creates the page watermark and printer settings. It then links every band and text
 * cell to Page1 and its parent band, hooks render events and registers the sum aggregates. Next it
 * fills each band's and the page's component collections in layout order. Finally it declares the
 * columns and parameters of two SQL data sources and adds them, with one database entry, to the
 * report dictionary. Nothing in it reads data or renders output; it only builds and wires objects
 * that the report engine later walks.
 */
namespace Reports
{
    using System;
    using System.Drawing;
    using System.Drawing.Printing;
    using Stimulsoft.Base;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Base.Localization;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Components.TextFormats;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Engine;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Print;

    public partial class Report : StiReport
    {
        #region Cabecera
        /// <summary>
        /// Only assigns properties and wires objects together. Every field it touches must already
        /// be non-null when it runs, since each property set, Page, Parent and Components
        /// assignment dereferences the field. Text30 and the bands are used here without being
        /// created here, so they have to exist beforehand. Within the method the order matters in
        /// one respect: Text70, Text7, Text37 and the watermark are created before the later blocks
        /// that link them into bands and collections.
        /// </summary>
        public void InitializeComponent2()
        {
            #region Text30

            // Text30 gets the same look as the other footer totals: zero inner margins, black
            // text, whole-number formatting and no wrapping.
            this.Text30.Margins = new StiMargins(0, 0, 0, 0);
            this.Text30.TextBrush = new StiSolidBrush(Color.Black);
            // "N0" is the standard .NET numeric format with group separators and no decimals.
            // Under an en-US culture 1234567.8 prints as "1,234,568". The separator follows the
            // current culture, so the same value can print differently on another machine.
            this.Text30.TextFormat = new StiCustomFormatService("N0");
            // The arguments turn off right-to-left, line limit and word wrap, with zero rotation,
            // no hotkey prefix handling and no string trimming. A long number therefore stays on
            // one line rather than breaking.
            this.Text30.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion
            #region Text70

            // Text70 is created here, so this block must run before the later code that sets its
            // Page and Parent and adds it to FooterBand1.
            this.Text70 = new StiText();
            // CanGrow lets the cell grow taller than its 0.4 height if its content needs it at
            // render time; it never shrinks below the set size.
            this.Text70.CanGrow = true;
            // RectangleD takes left, top, width and height in report units. The cell spans 9.4 to
            // 11.2 horizontally, so its right edge meets Text37's left edge at 11.2 with no gap.
            this.Text70.ClientRectangle = new RectangleD(9.4, 0.29, 1.8, 0.4);
            // Guid gives each component its own identifier inside the report; each of the three
            // new cells here has a distinct value.
            this.Text70.Guid = "41962cb066544450bc4a083b233d4db9";
            // Right alignment lines up digits of different lengths under one another, matching the
            // other numeric totals.
            this.Text70.HorAlignment = StiTextHorAlignment.Right;
            this.Text70.Name = "Text70";
            // The displayed text is not a fixed string: the engine raises GetValue when the cell
            // is rendered and takes the text from Text70__GetValue. Removing this line leaves the
            // cell empty.
            this.Text70.GetValue += new StiGetValueEventHandler(this.Text70__GetValue);
            // Type None marks this as an ordinary data cell rather than a system text such as a
            // page number.
            this.Text70.Type = StiSystemTextType.None;
            this.Text70.VertAlignment = StiVertAlignment.Center;
            // Only the top side is drawn, as a solid black line of width 1. It forms a rule above
            // the grand total without boxing the cell.
            this.Text70.Border = new StiBorder(StiBorderSides.Top, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            // A transparent brush lets whatever lies behind the band show through; only the text
            // and top line are painted.
            this.Text70.Brush = new StiSolidBrush(Color.Transparent);
            // Arial at 7 points keeps the totals small enough to fit the narrow widths, such as
            // 1.8 units here.
            this.Text70.Font = new Font("Arial", 7F);
            // Null Indicator and Interaction mean no data-bar style indicator and no click or
            // drill-down behaviour is attached to the cell.
            this.Text70.Indicator = null;
            this.Text70.Interaction = null;
            this.Text70.Margins = new StiMargins(0, 0, 0, 0);
            this.Text70.TextBrush = new StiSolidBrush(Color.Black);
            // Same "N0" whole-number format as Text30, so all grand totals round to integers in
            // the same way.
            this.Text70.TextFormat = new StiCustomFormatService("N0");
            this.Text70.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion
            #region Text7

            // Text7 is the rightmost total in FooterBand1; like Text70 it is created here before
            // being linked to the band.
            this.Text7 = new StiText();
            this.Text7.CanGrow = true;
            // Spans 18.2 to 20.6 horizontally (18.2 + 2.4). At 2.4 it is the widest of the three
            // new cells, leaving more room for large values.
            this.Text7.ClientRectangle = new RectangleD(18.2, 0.29, 2.4, 0.4);
            this.Text7.Guid = "ac9ce690f2ef4baf8a454bf6e8578c21";
            this.Text7.HorAlignment = StiTextHorAlignment.Right;
            this.Text7.Name = "Text7";
            // Text7__GetValue supplies this cell's text at render time, just as Text70__GetValue
            // does for Text70.
            this.Text7.GetValue += new StiGetValueEventHandler(this.Text7__GetValue);
            this.Text7.Type = StiSystemTextType.None;
            this.Text7.VertAlignment = StiVertAlignment.Center;
            // Same top-only black rule as Text70, so the line above the totals looks continuous
            // across the footer.
            this.Text7.Border = new StiBorder(StiBorderSides.Top, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text7.Brush = new StiSolidBrush(Color.Transparent);
            this.Text7.Font = new Font("Arial", 7F);
            this.Text7.Indicator = null;
            this.Text7.Interaction = null;
            this.Text7.Margins = new StiMargins(0, 0, 0, 0);
            this.Text7.TextBrush = new StiSolidBrush(Color.Black);
            this.Text7.TextFormat = new StiCustomFormatService("N0");
            this.Text7.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion
            #region Text37

            // Text37 fills the slot right after Text70. It starts at 11.2, where Text70 ends, and
            // reaches 13.4 (11.2 + 2.2).
            this.Text37 = new StiText();
            this.Text37.CanGrow = true;
            this.Text37.ClientRectangle = new RectangleD(11.2, 0.29, 2.2, 0.4);
            this.Text37.Guid = "adca4ae2e31442bc9fff70356a4e3f14";
            this.Text37.HorAlignment = StiTextHorAlignment.Right;
            this.Text37.Name = "Text37";
            // Its value comes from Text37__GetValue. Each cell has its own handler, so changing
            // one total's expression does not affect the others.
            this.Text37.GetValue += new StiGetValueEventHandler(this.Text37__GetValue);
            this.Text37.Type = StiSystemTextType.None;
            this.Text37.VertAlignment = StiVertAlignment.Center;
            // The top border matches the other footer totals. If it is dropped here, the rule
            // above the totals shows a gap between 11.2 and 13.4.
            this.Text37.Border = new StiBorder(StiBorderSides.Top, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text37.Brush = new StiSolidBrush(Color.Transparent);
            this.Text37.Font = new Font("Arial", 7F);
            this.Text37.Indicator = null;
            this.Text37.Interaction = null;
            this.Text37.Margins = new StiMargins(0, 0, 0, 0);
            this.Text37.TextBrush = new StiSolidBrush(Color.Black);
            this.Text37.TextFormat = new StiCustomFormatService("N0");
            this.Text37.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion
            #region FooterBand1

            // A null Guid leaves the band without a stored identifier; Guid is not needed for the
            // Page, Parent and Components linking that follows.
            this.FooterBand1.Guid = null;
            this.FooterBand1.Interaction = null;
            #endregion
            #region Page1

            // A null ExcelSheetValue means no custom sheet name is computed for this page when the
            // report is exported to Excel.
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            // Half a unit of margin on all four sides, taken from the page size before bands are
            // laid out.
            this.Page1.Margins = new StiMargins(0.5, 0.5, 0.5, 0.5);
            #region StiWatermark

            // One watermark object is created for Page1 and attached to it further down, after the
            // report link is set.
            this.Page1_Watermark = new StiWatermark();
            // The watermark text would be drawn at 100 points; the null Image means no picture
            // watermark is used.
            this.Page1_Watermark.Font = new Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            // Color.FromArgb with alpha 50 and zero red, green and blue gives black at about 20%
            // opacity (50 of 255). Any watermark text is faint enough to read the report through
            // it.
            this.Page1_Watermark.TextBrush = new StiSolidBrush(Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0))))));
            #endregion
            // A new printer settings object is created and assigned to the report, so printing
            // starts from its defaults rather than from settings carried over on the instance.
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;

            // Links the page back to this report; the page needs this before its components are
            // rendered.
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;

            // Each band and cell gets both Page and Parent. Page always points to Page1, the only
            // page. Parent points to the container the component is added to in the Components
            // collections below. The two must agree: a cell whose Parent names one band but which
            // sits in another band's collection would be placed inconsistently.
            this.PageHeaderBand1.Page = this.Page1;
            this.PageHeaderBand1.Parent = this.Page1;

            // Header texts Text22 through Text32 all take PageHeaderBand1 as parent, matching the
            // list added to that band's Components below.
            this.Text22.Page = this.Page1;
            this.Text22.Parent = this.PageHeaderBand1;

            this.Text23.Page = this.Page1;
            this.Text23.Parent = this.PageHeaderBand1;

            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.PageHeaderBand1;

            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.PageHeaderBand1;

            this.Text35.Page = this.Page1;
            this.Text35.Parent = this.PageHeaderBand1;

            this.Text34.Page = this.Page1;
            this.Text34.Parent = this.PageHeaderBand1;

            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.PageHeaderBand1;

            this.Text32.Page = this.Page1;
            this.Text32.Parent = this.PageHeaderBand1;

            this.PageFooterBand1.Page = this.Page1;
            this.PageFooterBand1.Parent = this.Page1;

            // Text36 and Text26 belong to the page footer, so they appear at the bottom of every
            // printed page.
            this.Text36.Page = this.Page1;
            this.Text36.Parent = this.PageFooterBand1;

            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.PageFooterBand1;

            // Group header bands take the page itself as parent, not another band. Their nesting
            // comes from their order in Page1.Components, not from parent links.
            this.GroupHeaderBand1.Page = this.Page1;
            this.GroupHeaderBand1.Parent = this.Page1;

            this.Text15.Page = this.Page1;
            this.Text15.Parent = this.GroupHeaderBand1;

            this.GroupHeaderBand2.Page = this.Page1;
            this.GroupHeaderBand2.Parent = this.Page1;

            this.Text33.Page = this.Page1;
            this.Text33.Parent = this.GroupHeaderBand2;

            this.GroupHeaderBand3.Page = this.Page1;
            this.GroupHeaderBand3.Parent = this.Page1;

            this.HeaderBand1.Page = this.Page1;
            this.HeaderBand1.Parent = this.Page1;

            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.HeaderBand1;

            this.Text13.Page = this.Page1;
            this.Text13.Parent = this.HeaderBand1;

            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.HeaderBand1;

            this.Text48.Page = this.Page1;
            this.Text48.Parent = this.HeaderBand1;

            this.Text63.Page = this.Page1;
            this.Text63.Parent = this.HeaderBand1;

            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.HeaderBand1;

            // The data band also sits directly on the page. The grouping bands around it act on it
            // through their position in the page's component list.
            this.Datasp_cotInformeporVendedor.Page = this.Page1;
            this.Datasp_cotInformeporVendedor.Parent = this.Page1;

            this.GroupFooterBand3.Page = this.Page1;
            this.GroupFooterBand3.Parent = this.Page1;

            // The group footer cells are parented to the footer band they print in. Five of the
            // six in each footer have a matching _Sum entry in AggregateFunctions.
            this.Text79.Page = this.Page1;
            this.Text79.Parent = this.GroupFooterBand3;

            this.Text80.Page = this.Page1;
            this.Text80.Parent = this.GroupFooterBand3;

            this.Text81.Page = this.Page1;
            this.Text81.Parent = this.GroupFooterBand3;

            this.Text84.Page = this.Page1;
            this.Text84.Parent = this.GroupFooterBand3;

            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.GroupFooterBand3;

            this.Text9.Page = this.Page1;
            this.Text9.Parent = this.GroupFooterBand3;

            this.GroupFooterBand2.Page = this.Page1;
            this.GroupFooterBand2.Parent = this.Page1;

            this.Text71.Page = this.Page1;
            this.Text71.Parent = this.GroupFooterBand2;

            this.Text73.Page = this.Page1;
            this.Text73.Parent = this.GroupFooterBand2;

            this.Text74.Page = this.Page1;
            this.Text74.Parent = this.GroupFooterBand2;

            this.Text77.Page = this.Page1;
            this.Text77.Parent = this.GroupFooterBand2;

            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.GroupFooterBand2;

            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.GroupFooterBand2;

            this.GroupFooterBand1.Page = this.Page1;
            this.GroupFooterBand1.Parent = this.Page1;

            this.Text18.Page = this.Page1;
            this.Text18.Parent = this.GroupFooterBand1;

            this.Text21.Page = this.Page1;
            this.Text21.Parent = this.GroupFooterBand1;

            this.Text24.Page = this.Page1;
            this.Text24.Parent = this.GroupFooterBand1;

            this.Text67.Page = this.Page1;
            this.Text67.Parent = this.GroupFooterBand1;

            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.GroupFooterBand1;

            this.Text31.Page = this.Page1;
            this.Text31.Parent = this.GroupFooterBand1;

            // FooterBand1 is linked here, and its Guid was cleared earlier. Its six cells,
            // including the three created above, follow it.
            this.FooterBand1.Page = this.Page1;
            this.FooterBand1.Parent = this.Page1;

            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.FooterBand1;

            this.Text28.Page = this.Page1;
            this.Text28.Parent = this.FooterBand1;

            this.Text30.Page = this.Page1;
            this.Text30.Parent = this.FooterBand1;

            this.Text70.Page = this.Page1;
            this.Text70.Parent = this.FooterBand1;

            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.FooterBand1;

            this.Text37.Page = this.Page1;
            this.Text37.Parent = this.FooterBand1;
            // Hooks are added for each of the three group headers and the data band. BeginRender
            // and EndRender bracket a band's output, and Rendering fires as the band is output.
            // The handler names show which band each handler serves.
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            this.Datasp_cotInformeporVendedor.BeginRender += new System.EventHandler(this.Datasp_cotInformeporVendedor__BeginRender);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            this.Datasp_cotInformeporVendedor.EndRender += new System.EventHandler(this.Datasp_cotInformeporVendedor__EndRender);
            // Rendering handlers run repeatedly during output, unlike the Begin and End pair. Work
            // placed in them runs once per rendered instance.
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
            this.Datasp_cotInformeporVendedor.Rendering += new System.EventHandler(this.Datasp_cotInformeporVendedor__Rendering);
            // This handler is attached to the report's own EndRender, so it runs once after the
            // whole report has been rendered rather than per band.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            #endregion
            #region Report_AggregateFunctions

            // Lists the sum aggregate objects the engine must maintain during rendering. There are
            // twenty entries, five from each of GroupFooterBand3, GroupFooterBand2,
            // GroupFooterBand1 and FooterBand1. Cells such as Text9, Text71, Text18 and Text19
            // have no entry here, so no sum is tracked for them. A total cell whose _Sum object is
            // left out of this array is not registered with the engine.
            this.AggregateFunctions = new object[] {
                this.Text79_Sum,
                this.Text80_Sum,
                this.Text81_Sum,
                this.Text84_Sum,
                this.Text4_Sum,
                this.Text73_Sum,
                this.Text74_Sum,
                this.Text77_Sum,
                this.Text5_Sum,
                this.Text11_Sum,
                this.Text21_Sum,
                this.Text24_Sum,
                this.Text67_Sum,
                this.Text6_Sum,
                this.Text31_Sum,
                this.Text28_Sum,
                this.Text30_Sum,
                this.Text70_Sum,
                this.Text7_Sum,
                this.Text37_Sum};
            #endregion

            #region ComponentCollections-Pages

            // Each collection is cleared before AddRange, so calling this method again leaves
            // every band with exactly the listed components instead of duplicates.
            this.PageHeaderBand1.Components.Clear();
            this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                         this.Text22,
                                                         this.Text23,
                                                         this.Text29,
                                                         this.Text27,
                                                         this.Text35,
                                                         this.Text34,
                                                         this.Text1,
                                                         this.Text32});
            // The page footer holds only two cells, Text36 and Text26, consistent with their
            // Parent assignments above.
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                         this.Text36,
                                                         this.Text26});
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                          this.Text15});
            this.GroupHeaderBand2.Components.Clear();
            this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                          this.Text33});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                     this.Text8,
                                                     this.Text13,
                                                     this.Text12,
                                                     this.Text48,
                                                     this.Text63,
                                                     this.Text2});
            // GroupFooterBand3 holds the totals for the innermost group. These include Text79,
            // Text80, Text81, Text84 and Text4, each with a registered sum.
            this.GroupFooterBand3.Components.Clear();
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                          this.Text79,
                                                          this.Text80,
                                                          this.Text81,
                                                          this.Text84,
                                                          this.Text4,
                                                          this.Text9});
            // GroupFooterBand2 holds the next level's totals with the same column layout pattern.
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                          this.Text71,
                                                          this.Text73,
                                                          this.Text74,
                                                          this.Text77,
                                                          this.Text5,
                                                          this.Text11});
            // GroupFooterBand1 holds the outermost group's totals before the report-wide
            // FooterBand1.
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                          this.Text18,
                                                          this.Text21,
                                                          this.Text24,
                                                          this.Text67,
                                                          this.Text6,
                                                          this.Text31});
            // FooterBand1 receives all six of its cells, including Text70, Text7 and Text37
            // created at the start of this method.
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                                     this.Text19,
                                                     this.Text28,
                                                     this.Text30,
                                                     this.Text70,
                                                     this.Text7,
                                                     this.Text37});
            // The order of this list decides layout. Page bands come first. Group headers 1, 2 and
            // 3 run outermost to innermost, followed by the column header band and the data band.
            // Group footers then come in reverse (3, 2, 1) so the innermost group closes first,
            // and the report footer comes last. Reordering entries changes how the groups nest.
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                                               this.PageHeaderBand1,
                                               this.PageFooterBand1,
                                               this.GroupHeaderBand1,
                                               this.GroupHeaderBand2,
                                               this.GroupHeaderBand3,
                                               this.HeaderBand1,
                                               this.Datasp_cotInformeporVendedor,
                                               this.GroupFooterBand3,
                                               this.GroupFooterBand2,
                                               this.GroupFooterBand1,
                                               this.FooterBand1});
            // The report ends up with a single page; clearing first makes a repeated call leave
            // one page rather than two.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
                                    this.Page1});
            #endregion
            
            #region StiDataSource
            
            // Declares the columns expected from sp_Registro_Sel. Name, alias and source name are
            // the same string for every column, and each has a .NET type. imagen1 is declared as
            // byte[], so it carries raw image bytes rather than a path. Expressions that refer to
            // a column not declared here fail to resolve.
            this.sp_Registro_Sel.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("rutemp", "rutemp", "rutemp", typeof(int)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("digemp", "digemp", "digemp", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("diremp", "diremp", "diremp", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("regemp", "regemp", "regemp", typeof(int)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("fonemp1", "fonemp1", "fonemp1", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("faxemp1", "faxemp1", "faxemp1", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("emaemp", "emaemp", "emaemp", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("giremp", "giremp", "giremp", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("imagen1", "imagen1", "imagen1", typeof(byte[]))});
            // Adding the source to the dictionary is what makes its columns available to report
            // expressions and its Connecting event live.
            this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
            
            #endregion            
            
            #region StiDataSource

            // Declares the columns of the main source. Numeric amounts such as iva, neto and total
            // are decimal, while subtotal and orden are long, so expressions mixing them go
            // through numeric conversion. The Detalles... columns hold line-level values alongside
            // the document-level ones, so one document can appear on several rows.
            this.sp_venVentasPorVendedorArticulos.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("rutcliente", "rutcliente", "rutcliente", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("numinvini", "numinvini", "numinvini", typeof(long)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("numinv", "numinv", "numinv", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("numinvfin", "numinvfin", "numinvfin", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("fecven", "fecven", "fecven", typeof(System.DateTime)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("iva", "iva", "iva", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("neto", "neto", "neto", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("descuentos", "descuentos", "descuentos", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("subtotal", "subtotal", "subtotal", typeof(long)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("exento", "exento", "exento", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("totimpadi", "totimpadi", "totimpadi", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("totaladi", "totaladi", "totaladi", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("grudoc", "grudoc", "grudoc", typeof(int)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc", "coddoc", "coddoc", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc", "nomdoc", "nomdoc", typeof(string)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("libro", "libro", "libro", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("alias_doc", "alias_doc", "alias_doc", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("codsii", "codsii", "codsii", typeof(int)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("flgimp", "flgimp", "flgimp", typeof(string)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("orden", "orden", "orden", typeof(long)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("unineg", "unineg", "unineg", typeof(int)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("url", "url", "url", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("operacion", "operacion", "operacion", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("tipcom", "tipcom", "tipcom", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("numcom", "numcom", "numcom", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("feccom", "feccom", "feccom", typeof(System.DateTime)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("comprobante", "comprobante", "comprobante", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("comision", "comision", "comision", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(int)), 
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(int)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallePrecioTotal", "DetallePrecioTotal", "DetallePrecioTotal", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetalleDescuento", "DetalleDescuento", "DetalleDescuento", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetalleDescuentoNeto", "DetalleDescuentoNeto", "DetalleDescuentoNeto", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesDescuentoGlobal", "DetallesDescuentoGlobal", "DetallesDescuentoGlobal", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesCantidad", "DetallesCantidad", "DetallesCantidad", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesCodbus", "DetallesCodbus", "DetallesCodbus", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesNombFam", "DetallesNombFam", "DetallesNombFam", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesNombSub", "DetallesNombSub", "DetallesNombSub", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesNombArt", "DetallesNombArt", "DetallesNombArt", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesCodFam", "DetallesCodFam", "DetallesCodFam", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesCodSub", "DetallesCodSub", "DetallesCodSub", typeof(string)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("Identificador", "Identificador", "Identificador", typeof(long)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesSubTotal", "DetallesSubTotal", "DetallesSubTotal", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesNeto", "DetallesNeto", "DetallesNeto", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesComisionArticulo", "DetallesComisionArticulo", "DetallesComisionArticulo", typeof(decimal)),
                                                                       new Stimulsoft.Report.Dictionary.StiDataColumn("DetallesTotalComision", "DetallesTotalComision", "DetallesTotalComision", typeof(decimal))});
            // Declares eleven named parameters with the @ prefix used for SQL Server parameters.
            // The second and third constructor arguments are the provider type code and size
            // passed through with each parameter. Their values must be supplied before the
            // procedure is executed.
            this.sp_venVentasPorVendedorArticulos.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@codvenini", 8, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@codvenfin", 8, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", 8, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@ctaini", 8, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@ctafin", 8, 0),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@codfam", 22, 10),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@codsub", 22, 10),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@codbus", 22, 10),
                                                                          new Stimulsoft.Report.Dictionary.StiDataParameter("@incluirComisionesCero", 2, 1)});
            // Registers the main source after its columns and parameters are set, so the
            // dictionary sees the full definition.
            this.Dictionary.DataSources.Add(this.sp_venVentasPorVendedorArticulos);
            // StoredProcedure makes the source's command run as a procedure call with the
            // parameters above, rather than as a SQL text query.
            this.sp_venVentasPorVendedorArticulos.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // Adds the database entry that SQL sources connect through, identified by name. The
            // final false turns off prompting for a user name and password, so the connection uses
            // only what the string supplies.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "User ID=sa;Integrated Security=False;Data Source=sqlserver.example,49172;Initial Catalog=" +
                                                       "SalesDb;Persist Security Info=True", false));
            #endregion

            #region Events
            // Connecting fires when a source opens its connection, before its rows are loaded.
            // Each source has its own handler, so the run-time setup for one source does not touch
            // the other.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.sp_venVentasPorVendedorArticulos.Connecting += new System.EventHandler(this.Getsp_venVentasPorVendedorArticulos_SqlCommand);
            #endregion
        }
        #endregion
    }
}
