/*
 * Builds the rest of a Stimulsoft report's object tree and data dictionary. It constructs the
 * report footer band with its three total cells, a watermark and a printer settings object. It
 * then gives every band and text a Page and a Parent and hooks the band and report render events.
 * Next it registers the sum aggregates and fills each container's Components list, then the page's
 * band list and the report's page list. It finishes by declaring the columns and parameters of six
 * data sources, one named SQL database, and a Connecting handler for each source. Steps that
 * attach components read fields that must already hold instances; only the objects created with
 * new here are built by this method.
 */
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Components.TextFormats;

namespace Reports
{
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : StiReport
    {
        /// <summary>
        /// Finishes wiring the report after the bands, texts and data sources have been created,
        /// because this method sets their Page and Parent but never constructs them. If it runs
        /// before that, the first such access throws a NullReferenceException. The footer band and
        /// its three texts are the only components built here.
        /// </summary>
        public void InitializeComponent2()
        {
            // 
            // FooterBand1
            // 
            this.FooterBand1 = new StiFooterBand();
            // The footer spans the full 19.6 printable width and is 1.6 tall. The three total
            // cells share the row at top 0.49: Text16 covers 13 to 15, Text3 covers 15.2 to 17.4,
            // and Text30 covers 17.4 to 19.6. That puts Text30's right edge exactly on the band
            // edge, so widening or moving any cell pushes the last one past the band.
            this.FooterBand1.ClientRectangle = new RectangleD(0D, 14.51D, 19.6D, 1.6D);
            // Name is how the engine and report expressions find a component. Each Name set in
            // this method matches its field name, so a renamed field leaves the old Name in place
            // until it is changed here too.
            this.FooterBand1.Name = "FooterBand1";
            // With StiBorderSides.None no border line is drawn, so the color, width and pen style
            // have no visible effect until some sides are turned on. Each text built below gets
            // its own border object with the same arguments.
            this.FooterBand1.Border = new StiBorder(StiBorderSides.None, Color.Black, 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            // A transparent brush paints nothing behind the band, so whatever lies beneath the
            // footer area, including the faint watermark, stays visible.
            this.FooterBand1.Brush = new StiSolidBrush(Color.Transparent);
            // 
            // Text3
            // 
            this.Text3 = new StiText();
            // CanGrow lets the cell take more height than its 0.4 when the formatted value needs
            // it, rather than cutting the text off at the cell's bottom edge.
            this.Text3.CanGrow = true;
            // ClientRectangle is left, top, width, height, measured from the band's own origin.
            // Here 15.2 + 2.2 = 17.4, which is exactly Text30's left edge, so Text3 and Text30
            // touch with no gap between them.
            this.Text3.ClientRectangle = new RectangleD(15.2D, 0.49D, 2.2D, 0.4D);
            // The Guid string identifies this component within the report. The three footer texts
            // each carry a different value, so a copied text needs its own value before it is
            // added.
            this.Text3.Guid = "df139a3e20a64300a7d25f47e7c60604";
            // Right alignment puts the last digit against the cell's right edge, so totals of
            // different lengths end at the same x position, 17.4 for this cell.
            this.Text3.HorAlignment = StiTextHorAlignment.Right;
            this.Text3.Name = "Text3";
            // The += adds a subscription, so this handler is called when the engine asks the cell
            // for its value. Running this method a second time on the same object adds a second
            // subscription to the same handler.
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            // As a Totals text, the displayed value comes from the Text3__GetValue handler. The
            // running sum is kept by the Text3_Sum aggregate registered in AggregateFunctions
            // below, and the two must stay paired.
            this.Text3.Type = StiSystemTextType.Totals;
            // Centering places the 7-point bold text halfway down the 0.4-high cell, and the other
            // two footer cells do the same, so the row of totals shares one baseline.
            this.Text3.VertAlignment = StiVertAlignment.Center;
            // The arguments match Text3's own border and the band's border, so the whole footer
            // row has no drawn lines.
            this.Text3.Border = new StiBorder(StiBorderSides.None, Color.Black, 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text3.Brush = new StiSolidBrush(Color.Transparent);
            // Bold Arial at 7 points is used for all three footer totals. A font change applied to
            // only one of them makes that cell stand out from the row.
            this.Text3.Font = new System.Drawing.Font("Arial", 7F, System.Drawing.FontStyle.Bold);
            // A null Indicator means no indicator is drawn in this cell.
            this.Text3.Indicator = null;
            // A null Interaction means the cell has no interaction settings. The band and the
            // other footer texts are set the same way below.
            this.Text3.Interaction = null;
            // Zero margins let the right-aligned digits run to the cell's very edge at 17.4, with
            // no inner padding pushing them left.
            this.Text3.Margins = new StiMargins(0D, 0D, 0D, 0D);
            // Black text on a transparent background keeps the totals readable over the light
            // watermark.
            this.Text3.TextBrush = new StiSolidBrush(Color.Black);
            // This number format is applied to whatever the GetValue handler returns. The handler
            // should hand back a number rather than preformatted text, or the format has nothing
            // to act on.
            this.Text3.TextFormat = new StiNumberFormatService(1, ".", 2, ",", 3, true, true, " ");
            // Text16 and Text30 use the same TextOptions arguments. Changing only one cell's
            // options makes the three totals wrap or trim differently.
            this.Text3.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text16
            // 
            this.Text16 = new StiText();
            // Like the other two footer cells, Text16 can grow in height when its value needs more
            // than 0.4.
            this.Text16.CanGrow = true;
            // This cell has no HorAlignment setting, unlike Text3 and Text30, so it keeps the
            // component default.
            this.Text16.ClientRectangle = new RectangleD(13D, 0.49D, 2D, 0.4D);
            // This is a Guid value distinct from those of Text3 and Text30, so the three footer
            // cells stay separately identifiable.
            this.Text16.Guid = "0ddb912ee43747a291a90c1c1fc70916";
            // The Name matches the field name, so expressions that reference Text16 reach this
            // object.
            this.Text16.Name = "Text16";
            // The engine asks Text16__GetValue for this cell's content whenever it renders the
            // cell.
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            // Text16 is also a Totals text, but no Text16_Sum appears in AggregateFunctions. Its
            // value depends only on what Text16__GetValue returns.
            this.Text16.Type = StiSystemTextType.Totals;
            // Vertical centering matches Text3 and Text30, so all three totals sit on one line
            // across the footer.
            this.Text16.VertAlignment = StiVertAlignment.Center;
            // No sides are enabled, so this border draws nothing, the same as on the other footer
            // cells.
            this.Text16.Border = new StiBorder(StiBorderSides.None, Color.Black, 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text16.Brush = new StiSolidBrush(Color.Transparent);
            // The font is the same bold 7-point Arial as the other two totals.
            this.Text16.Font = new System.Drawing.Font("Arial", 7F, System.Drawing.FontStyle.Bold);
            this.Text16.Indicator = null;
            this.Text16.Interaction = null;
            // With zero margins, the cell's text area is the full 2-wide rectangle from 13 to 15.
            this.Text16.Margins = new StiMargins(0D, 0D, 0D, 0D);
            this.Text16.TextBrush = new StiSolidBrush(Color.Black);
            // This is the same number format as Text3 and Text30, so whatever numeric value each
            // handler returns is printed with identical separators and decimals across the row.
            this.Text16.TextFormat = new StiNumberFormatService(1, ".", 2, ",", 3, true, true, " ");
            // The text options are identical to the other two footer cells.
            this.Text16.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text30
            // 
            this.Text30 = new StiText();
            // Text30 can grow in height the same way as its neighbours.
            this.Text30.CanGrow = true;
            // Text30 starts at 17.4, where Text3 ends. Text16 ends at 13 + 2 = 15, which leaves a
            // 0.2 gap before Text3 starts at 15.2. Only the Text3 to Text30 joint has no gap.
            this.Text30.ClientRectangle = new RectangleD(17.4D, 0.49D, 2.2D, 0.4D);
            // This Guid is distinct from the other two footer cells.
            this.Text30.Guid = "7f3b83f76c8c4e45be801cb8d872ab56";
            // Right alignment makes this value end at 19.6, the band's right edge, because the
            // margins below are zero.
            this.Text30.HorAlignment = StiTextHorAlignment.Right;
            this.Text30.Name = "Text30";
            // The value shown in this cell comes from Text30__GetValue.
            this.Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
            // Text30 is a Totals text whose aggregate, Text30_Sum, appears in the
            // AggregateFunctions list set further down.
            this.Text30.Type = StiSystemTextType.Totals;
            // The cell is vertically centered like its two neighbours.
            this.Text30.VertAlignment = StiVertAlignment.Center;
            // This border has no visible sides, matching the rest of the footer.
            this.Text30.Border = new StiBorder(StiBorderSides.None, Color.Black, 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text30.Brush = new StiSolidBrush(Color.Transparent);
            // The font is the same bold 7-point Arial used by all three totals.
            this.Text30.Font = new System.Drawing.Font("Arial", 7F, System.Drawing.FontStyle.Bold);
            // No indicator is drawn in this cell.
            this.Text30.Indicator = null;
            // The cell has no interaction settings.
            this.Text30.Interaction = null;
            // With zero margins, the text can reach the band's edge at 19.6.
            this.Text30.Margins = new StiMargins(0D, 0D, 0D, 0D);
            this.Text30.TextBrush = new StiSolidBrush(Color.Black);
            // The third copy of the shared number format keeps all footer totals printed the same
            // way.
            this.Text30.TextFormat = new StiNumberFormatService(1, ".", 2, ",", 3, true, true, " ");
            // The options match Text3 and Text16.
            this.Text30.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Guid
            // 
            this.FooterBand1.Guid = null;
            // Like its texts, the footer band has no interaction settings.
            this.FooterBand1.Interaction = null;
            // 
            // Page1
            // 
            this.Page1.ExcelSheetValue = null;
            // Page1 has no interaction settings.
            this.Page1.Interaction = null;
            // The margin is 1 on every side. The 19.6 band width assumes the printable width this
            // leaves, so changing the margins or paper size means rechecking every band's width.
            this.Page1.Margins = new StiMargins(1D, 1D, 1D, 1D);
            // 
            // Page1_Watermark
            // 
            this.Page1_Watermark = new StiWatermark();
            // The watermark font is set to 100-point Arial, but no watermark text is assigned in
            // this method, so only text set elsewhere at run time would use it.
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            // A null Image means the watermark draws no picture.
            this.Page1_Watermark.Image = null;
            // ARGB (50, 0, 0, 0) is black at alpha 50 of 255, about 20 % opacity, so watermark
            // text shows faintly behind the content.
            this.Page1_Watermark.TextBrush = new StiSolidBrush(Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0))))));
            // 
            // Report_PrinterSettings
            // 
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            // The report's PrinterSettings must point at this same instance, otherwise settings
            // changed later on Report_PrinterSettings are not the ones used for printing.
            this.PrinterSettings = this.Report_PrinterSettings;
            // This links Page1 back to this report instance, so the page refers to the same report
            // that holds its bands and dictionary.
            this.Page1.Report = this;
            // This attaches the watermark built above. Until this line runs, the watermark object
            // is not attached to any page.
            this.Page1.Watermark = this.Page1_Watermark;
            // 
            // Page1_PageFooterBand1
            //
            this.PageFooterBand1.Page = this.Page1;
            // Each band and text gets both Page and Parent. Parent decides which container lays it
            // out, and Page ties it to Page1. A component with only one of the two set is not
            // placed correctly.
            this.PageFooterBand1.Parent = this.Page1;
            // Text36 and Text26 are children of the page footer band, not of the page, so they are
            // laid out inside that band.
            this.Text36.Page = this.Page1;
            this.Text36.Parent = this.PageFooterBand1;
            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.PageFooterBand1;
            // 
            // Page1_ReportTitleBand1
            //
            this.ReportTitleBand1.Page = this.Page1;
            this.ReportTitleBand1.Parent = this.Page1;
            // Every title text gets the same two assignments: Page1 as its page and
            // ReportTitleBand1 as its container.
            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.ReportTitleBand1;
            this.Text32.Page = this.Page1;
            this.Text32.Parent = this.ReportTitleBand1;
            this.Text22.Page = this.Page1;
            this.Text22.Parent = this.ReportTitleBand1;
            this.Text23.Page = this.Page1;
            this.Text23.Parent = this.ReportTitleBand1;
            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.ReportTitleBand1;
            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.ReportTitleBand1;
            this.Text35.Page = this.Page1;
            this.Text35.Parent = this.ReportTitleBand1;
            this.Text34.Page = this.Page1;
            this.Text34.Parent = this.ReportTitleBand1;
            this.Text38.Page = this.Page1;
            this.Text38.Parent = this.ReportTitleBand1;
            //GroupHeaderBand3
            this.GroupHeaderBand3.Page = this.Page1;
            // The three group header bands all take Page1 as their parent. Their nesting comes
            // from their order in Page1's Components list, not from Parent.
            this.GroupHeaderBand3.Parent = this.Page1;
            // Text39 and Text40 are the two children of GroupHeaderBand3.
            this.Text39.Page = this.Page1;
            this.Text39.Parent = this.GroupHeaderBand3;
            this.Text40.Page = this.Page1;
            this.Text40.Parent = this.GroupHeaderBand3;
            //GroupHeaderBand2
            this.GroupHeaderBand2.Page = this.Page1;
            // GroupHeaderBand2 is another direct child of the page. Its two texts, Text33 and
            // Text37, are parented to it next.
            this.GroupHeaderBand2.Parent = this.Page1;
            this.Text33.Page = this.Page1;
            this.Text33.Parent = this.GroupHeaderBand2;
            this.Text37.Page = this.Page1;
            this.Text37.Parent = this.GroupHeaderBand2;
            // 
            // Page1_GroupHeaderBand1
            //
            this.GroupHeaderBand1.Page = this.Page1;
            // GroupHeaderBand1 carries ten texts, the most of any group header. All ten are
            // parented to it below.
            this.GroupHeaderBand1.Parent = this.Page1;
            this.Text31.Page = this.Page1;
            this.Text31.Parent = this.GroupHeaderBand1;
            this.Text126.Page = this.Page1;
            this.Text126.Parent = this.GroupHeaderBand1;
            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.GroupHeaderBand1;
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.GroupHeaderBand1;
            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.GroupHeaderBand1;
            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.GroupHeaderBand1;
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.GroupHeaderBand1;
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.GroupHeaderBand1;
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.GroupHeaderBand1;
            this.Text9.Page = this.Page1;
            this.Text9.Parent = this.GroupHeaderBand1;
            // 
            // Page1_Datasp_cotInformeporVendedor
            //
            this.Datasp_cotInformeporVendedor.Page = this.Page1;
            // The data band is a direct child of the page, alongside the group bands that surround
            // it in the page's list.
            this.Datasp_cotInformeporVendedor.Parent = this.Page1;
            // These data-band render events are attached here. The same handler attached again,
            // for example by running this method twice, would fire once per attachment.
            Datasp_cotInformeporVendedor.BeginRender += new System.EventHandler(this.Datasp_cotInformeporVendedor__BeginRender);
            // EndRender is raised when this band finishes rendering. The handler is wired here,
            // after the band's Page and Parent have been set.
            Datasp_cotInformeporVendedor.EndRender += new System.EventHandler(this.Datasp_cotInformeporVendedor__EndRender);
            // Rendering is a third, separate event from BeginRender and EndRender, and it has its
            // own handler.
            Datasp_cotInformeporVendedor.Rendering += new System.EventHandler(this.Datasp_cotInformeporVendedor__Rendering);
            // The four fields named after data columns are children of the data band, so they
            // render with each row the band outputs.
            this.Datasp_cotInformeporVendedor_numdoc.Page = this.Page1;
            this.Datasp_cotInformeporVendedor_numdoc.Parent = this.Datasp_cotInformeporVendedor;
            this.Datasp_cotInformeporVendedor_fecha_ingreso.Page = this.Page1;
            this.Datasp_cotInformeporVendedor_fecha_ingreso.Parent = this.Datasp_cotInformeporVendedor;
            this.Datasp_cotInformeporVendedor_precio.Page = this.Page1;
            this.Datasp_cotInformeporVendedor_precio.Parent = this.Datasp_cotInformeporVendedor;
            this.Datasp_cotInformeporVendedor_mon_exento.Page = this.Page1;
            this.Datasp_cotInformeporVendedor_mon_exento.Parent = this.Datasp_cotInformeporVendedor;
            // Text6, Text12, Text10 and Text13 are also children of the data band, making eight
            // components that repeat with each row.
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.Datasp_cotInformeporVendedor;
            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.Datasp_cotInformeporVendedor;
            this.Text10.Page = this.Page1;
            this.Text10.Parent = this.Datasp_cotInformeporVendedor;
            this.Text13.Page = this.Page1;
            this.Text13.Parent = this.Datasp_cotInformeporVendedor;
            // 
            // Page1_GroupFooterBand1
            //
            this.GroupFooterBand1.Page = this.Page1;
            // Group footers, like headers, hang directly off the page. Each of the three gets
            // three texts as children.
            this.GroupFooterBand1.Parent = this.Page1;
            // The first and third texts of this footer are summed through Text18_Sum and
            // Text24_Sum. Text20 between them has no aggregate entry.
            this.Text18.Page = this.Page1;
            this.Text18.Parent = this.GroupFooterBand1;
            this.Text20.Page = this.Page1;
            this.Text20.Parent = this.GroupFooterBand1;
            this.Text24.Page = this.Page1;
            this.Text24.Parent = this.GroupFooterBand1;
            // GroupFooterBand2 follows the same pattern. Text14 and Text25 have aggregates, while
            // the middle text, Text15, has none.
            this.GroupFooterBand2.Page = this.Page1;
            this.GroupFooterBand2.Parent = this.Page1;
            this.Text14.Page = this.Page1;
            this.Text14.Parent = this.GroupFooterBand2;
            this.Text15.Page = this.Page1;
            this.Text15.Parent = this.GroupFooterBand2;
            this.Text25.Page = this.Page1;
            this.Text25.Parent = this.GroupFooterBand2;
            // GroupFooterBand3 repeats the same layout, with Text17_Sum and Text28_Sum registered
            // and no aggregate for Text21.
            this.GroupFooterBand3.Page = this.Page1;
            this.GroupFooterBand3.Parent = this.Page1;
            this.Text17.Page = this.Page1;
            this.Text17.Parent = this.GroupFooterBand3;
            this.Text21.Page = this.Page1;
            this.Text21.Parent = this.GroupFooterBand3;
            this.Text28.Page = this.Page1;
            this.Text28.Parent = this.GroupFooterBand3;
            // The report footer band is attached to the page like the other bands. Its Page and
            // Parent are set only here, after its three texts were built above.
            this.FooterBand1.Page = this.Page1;
            this.FooterBand1.Parent = this.Page1;
            // The footer texts are parented to FooterBand1, so their ClientRectangle coordinates,
            // such as Text3's 15.2, are measured from the band's own origin.
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.FooterBand1;
            this.Text16.Page = this.Page1;
            this.Text16.Parent = this.FooterBand1;
            this.Text30.Page = this.Page1;
            this.Text30.Parent = this.FooterBand1;
            // 
            // Report Events
            // 
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            // The three group header bands are given BeginRender, EndRender and Rendering
            // handlers, one handler per band for each event. These handlers are attached to the
            // same band objects whose Page and Parent were set above.
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            // The Rendering handlers are wired last among the header events. Subscription order
            // between different events does not change when each is raised.
            this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            // This runs once when the whole report finishes rendering, after all bands.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // This lists the sum aggregates the engine must reset and accumulate. It covers two
            // cells in each group footer and two in the report footer. Text20, Text15, Text21 and
            // Text16 have no entry here, so they rely only on their GetValue handlers. Adding a
            // new summed cell needs its aggregate added to this list.
            this.AggregateFunctions = new object[] {
            Text18_Sum,
            Text24_Sum,
            Text14_Sum,
            Text25_Sum,
            Text17_Sum,
            Text28_Sum,
            Text3_Sum,
            Text30_Sum};
            // Clear comes before AddRange in every container, so calling this setup again does not
            // duplicate components. The AddRange order is also the order in which children are
            // drawn, so later entries overlap earlier ones.
            PageFooterBand1.Components.Clear();
            // Text36 is listed before Text26, so Text26 is drawn over Text36 wherever the two
            // overlap.
            PageFooterBand1.Components.AddRange(new StiComponent[] {
            this.Text36,
            this.Text26});
            ReportTitleBand1.Components.Clear();
            // The nine title texts are added in the same order in which their Page and Parent were
            // set above.
            ReportTitleBand1.Components.AddRange(new StiComponent[] {
            this.Text5,
            this.Text32,
            this.Text22,
            this.Text23,
            this.Text29,
            this.Text27,
            this.Text35,
            this.Text34,
            this.Text38});
            GroupHeaderBand3.Components.Clear();
            // GroupHeaderBand3 holds just Text39 and Text40.
            GroupHeaderBand3.Components.AddRange(new StiComponent[] {
            this.Text39,
            this.Text40});
            GroupHeaderBand2.Components.Clear();
            // GroupHeaderBand2 holds just Text33 and Text37.
            GroupHeaderBand2.Components.AddRange(new StiComponent[] {
            this.Text33,
            this.Text37});
            GroupHeaderBand1.Components.Clear();
            // The ten texts here match the ten whose Parent was set to GroupHeaderBand1 above. A
            // text added to only one of the two places is either unparented or not rendered by
            // this band.
            GroupHeaderBand1.Components.AddRange(new StiComponent[] {
            this.Text31,
            this.Text126,
            this.Text11,
            this.Text4,
            this.Text19,
            this.Text7,
            this.Text8,
            this.Text2,
            this.Text1,
            this.Text9});
            Datasp_cotInformeporVendedor.Components.Clear();
            // The four column-named fields come first and the four other texts after them, so any
            // of the later texts that overlaps a field is drawn on top of it.
            Datasp_cotInformeporVendedor.Components.AddRange(new StiComponent[] {
            this.Datasp_cotInformeporVendedor_numdoc,
            this.Datasp_cotInformeporVendedor_fecha_ingreso,
            this.Datasp_cotInformeporVendedor_precio,
            this.Datasp_cotInformeporVendedor_mon_exento,
            this.Text6,
            this.Text12,
            this.Text10,
            this.Text13});
            GroupFooterBand1.Components.Clear();
            // Each group footer lists its texts as summed, unsummed, summed, matching the pattern
            // of the AggregateFunctions list.
            GroupFooterBand1.Components.AddRange(new StiComponent[] {
            this.Text18,
            this.Text20,
            this.Text24});
            GroupFooterBand2.Components.Clear();
            // Text14 and Text25 here line up with Text14_Sum and Text25_Sum in AggregateFunctions.
            GroupFooterBand2.Components.AddRange(new StiComponent[] {
            this.Text14,
            this.Text15,
            this.Text25});
            GroupFooterBand3.Components.Clear();
            // Text17 and Text28 line up with Text17_Sum and Text28_Sum.
            GroupFooterBand3.Components.AddRange(new StiComponent[] {
            this.Text17,
            this.Text21,
            this.Text28});
            FooterBand1.Components.Clear();
            // Text3 is listed before Text16 even though Text16 sits to its left. The list sets
            // drawing order, not position, and the cells do not overlap (13 to 15 and 15.2 to
            // 17.4), so this order has no visible effect.
            FooterBand1.Components.AddRange(new StiComponent[] {
            this.Text3,
            this.Text16,
            this.Text30});
            // Clearing first means Page1 ends up with exactly the ten bands listed next, whatever
            // it held before.
            Page1.Components.Clear();
            // Band order on the page defines grouping. GroupHeaderBand3 is the outermost group,
            // then 2, then 1, followed by the data band. The footers are listed 1, 2, 3, which
            // closes the innermost group first. Reordering these changes how the groups nest and
            // which totals reset at each break.
            Page1.Components.AddRange(new StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand1,
            this.GroupHeaderBand3,
            this.GroupHeaderBand2,
            this.GroupHeaderBand1,
            this.Datasp_cotInformeporVendedor,
            this.GroupFooterBand1,
            this.GroupFooterBand2,
            this.GroupFooterBand3,
            this.FooterBand1});
            // Page1 is the only page. Pages is cleared first so repeated setup leaves exactly one.
            Pages.Clear();
            // The report's page list ends up holding only Page1.
            Pages.AddRange(new StiPage[] {
            this.Page1});
            // 
            // sp_Registro_Sel
            // 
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
            new Stimulsoft.Report.Dictionary.StiDataColumn("imagen1", "imagen1", "imagen1", typeof(byte[])),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigo_postal", "codigo_postal", "codigo_postal", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigo_actividad", "codigo_actividad", "codigo_actividad", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_rep", "nombre_rep", "nombre_rep", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rut_rep", "rut_rep", "rut_rep", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dv_rep", "dv_rep", "dv_rep", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("giro", "giro", "giro", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("oficina_sii", "oficina_sii", "oficina_sii", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol", "fecha_resol", "fecha_resol", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol", "numero_resol", "numero_resol", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("observaciones", "observaciones", "observaciones", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_fantasia", "nombre_fantasia", "nombre_fantasia", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rut_firmante", "rut_firmante", "rut_firmante", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol_bol", "fecha_resol_bol", "fecha_resol_bol", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_Acepta", "nombre_Acepta", "nombre_Acepta", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pais", "pais", "pais", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("num_legal", "num_legal", "num_legal", typeof(string))});
            // Each data source is registered under its own name, and expressions in the report
            // refer to it by that name. Two sources with the same name would collide in the
            // dictionary.
            this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
            // 
            // sp_cotInformeporArticulo
            // 
            this.sp_cotInformeporArticulo.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc", "coddoc", "coddoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numdoc", "numdoc", "numdoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cotizacion", "cotizacion", "cotizacion", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_ingreso", "fecha_ingreso", "fecha_ingreso", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ult_despacho", "ult_despacho", "ult_despacho", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nro_despacho", "nro_despacho", "nro_despacho", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("orden_compra", "orden_compra", "orden_compra", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cliente", "cliente", "cliente", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("sucursal", "sucursal", "sucursal", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("contacto", "contacto", "contacto", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("plazo_entrega", "plazo_entrega", "plazo_entrega", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("vendedor", "vendedor", "vendedor", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("analisis", "analisis", "analisis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comentarios", "comentarios", "comentarios", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cod_articulo", "cod_articulo", "cod_articulo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cod_articulo_cli", "cod_articulo_cli", "cod_articulo_cli", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("costo", "costo", "costo", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("moneda", "moneda", "moneda", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tasa", "tasa", "tasa", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("precio", "precio", "precio", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("forma_pago", "forma_pago", "forma_pago", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad_dias", "cantidad_dias", "cantidad_dias", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("estado", "estado", "estado", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("impreso", "impreso", "impreso", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("listaprecio", "listaprecio", "listaprecio", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("subtotal", "subtotal", "subtotal", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("poriva", "poriva", "poriva", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("loging", "loging", "loging", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecing", "fecing", "fecing", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("logmod", "logmod", "logmod", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod", "fecmod", "fecmod", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_validez", "fecha_validez", "fecha_validez", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbod", "codbod", "codbod", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dir_des", "dir_des", "dir_des", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("com_des", "com_des", "com_des", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciu_des", "ciu_des", "ciu_des", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("exento", "exento", "exento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("mon_iva", "mon_iva", "mon_iva", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("mon_exento", "mon_exento", "mon_exento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totimpadi", "totimpadi", "totimpadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("motivo", "motivo", "motivo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_termino", "fecha_termino", "fecha_termino", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc1", "coddoc1", "coddoc1", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numdoc1", "numdoc1", "numdoc1", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numlin", "numlin", "numlin", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cod_articulo1", "cod_articulo1", "cod_articulo1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad1", "cantidad1", "cantidad1", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("precio1", "precio1", "precio1", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcdescuento", "porcdescuento", "porcdescuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuento1", "descuento1", "descuento1", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("prelis", "prelis", "prelis", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("glosa", "glosa", "glosa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cant_des", "cant_des", "cant_des", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("canalt", "canalt", "canalt", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcadicional", "porcadicional", "porcadicional", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("adicional", "adicional", "adicional", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codcen", "codcen", "codcen", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codana", "codana", "codana", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tip_impadi", "tip_impadi", "tip_impadi", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_entrega", "fecha_entrega", "fecha_entrega", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_termino1", "fecha_termino1", "fecha_termino1", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dirdes", "dirdes", "dirdes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comdes", "comdes", "comdes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudes", "ciudes", "ciudes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("regdes", "regdes", "regdes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codfam", "codfam", "codfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsub", "codsub", "codsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomfam", "nomfam", "nomfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsub", "nomsub", "nomsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipoVenta", "tipoVenta", "tipoVenta", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("desde_cotizacion", "desde_cotizacion", "desde_cotizacion", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("origen", "origen", "origen", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("vale", "vale", "vale", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fechavale", "fechavale", "fechavale", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("hora_ingreso", "hora_ingreso", "hora_ingreso", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("balanza", "balanza", "balanza", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("referencias", "referencias", "referencias", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("utm", "utm", "utm", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pordescuento", "pordescuento", "pordescuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("idjumpseller", "idjumpseller", "idjumpseller", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("coditem", "coditem", "coditem", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("facturaAnticipada", "facturaAnticipada", "facturaAnticipada", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numdocAnticipado", "numdocAnticipado", "numdocAnticipado", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipdocAnticipado", "tipdocAnticipado", "tipdocAnticipado", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numTraspaso", "numTraspaso", "numTraspaso", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("idwoocommerce", "idwoocommerce", "idwoocommerce", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("oportunidad", "oportunidad", "oportunidad", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("url", "url", "url", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cant_pro", "cant_pro", "cant_pro", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preunibruto", "preunibruto", "preunibruto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("saldoGral", "saldoGral", "saldoGral", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("stockGral", "stockGral", "stockGral", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("idlinea", "idlinea", "idlinea", typeof(string))});
            // This second AddRange appends to the columns added above rather than replacing them.
            // Columns are matched to the result set by name, so every name here must differ from
            // those already added. The stored procedure returns names such as nomart1 and
            // listaprecio1 with a suffix to keep them distinct from nomart and listaprecio.
            this.sp_cotInformeporArticulo.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("imp_base", "imp_base", "imp_base", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("imp_variable", "imp_variable", "imp_variable", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("listaprecio1", "listaprecio1", "listaprecio1", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preciovar", "preciovar", "preciovar", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipoexento", "tipoexento", "tipoexento", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuentoneto", "descuentoneto", "descuentoneto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuentoglobal", "descuentoglobal", "descuentoglobal", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("promocion", "promocion", "promocion", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pos_item", "pos_item", "pos_item", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("loging1", "loging1", "loging1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecing1", "fecing1", "fecing1", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("logmod1", "logmod1", "logmod1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod1", "fecmod1", "fecmod1", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numproyecto", "numproyecto", "numproyecto", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart1", "nomart1", "nomart1", typeof(string))});
            // Parameter names must match the stored procedure's parameter names exactly, including
            // the @. The second and third arguments give each parameter's type code and size as
            // the dictionary expects them. A parameter listed here that the procedure does not
            // declare makes the call fail.
            this.sp_cotInformeporArticulo.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codfam", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codsub", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@artini", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@artfin", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codloc", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@coddoc", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@tipo", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", 8, 0)});
            // Add stores a reference to the data source object, so the Type set on the next line
            // still applies to the registered source.
            this.Dictionary.DataSources.Add(this.sp_cotInformeporArticulo);
            // Because the type is StoredProcedure, the command text built in the Connecting
            // handler is executed as a procedure name with the parameters above, not as an ad hoc
            // query.
            this.sp_cotInformeporArticulo.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // 
            // venVendedores
            // 
            this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comision", "comision", "comision", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cargo", "cargo", "cargo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fono1", "fono1", "fono1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fono2", "fono2", "fono2", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("celu", "celu", "celu", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fax", "fax", "fax", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("email", "email", "email", typeof(string))});
            // venVendedores and DatosVendedor declare the same ten column names with different
            // types: codven and codloc are long here but int there, and comision is string here
            // but decimal there. An expression must treat each value as the type its own source
            // declares.
            this.Dictionary.DataSources.Add(this.venVendedores);
            // 
            // priSucursales
            // 
            this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            // priSucursales declares only codsuc and nomsuc. DatosSucursal, below, declares those
            // two columns with the same types plus six more.
            this.Dictionary.DataSources.Add(this.priSucursales);
            // 
            // DatosVendedor
            // 
            this.DatosVendedor.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comision", "comision", "comision", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cargo", "cargo", "cargo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fono1", "fono1", "fono1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fono2", "fono2", "fono2", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("celu", "celu", "celu", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fax", "fax", "fax", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("email", "email", "email", typeof(string))});
            // DatosVendedor is the fifth source added to the dictionary. Each source gets its own
            // Add call right after its columns are declared.
            this.Dictionary.DataSources.Add(this.DatosVendedor);
            // 
            // DatosSucursal
            // 
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dirsuc", "dirsuc", "dirsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comsuc", "comsuc", "comsuc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciusuc", "ciusuc", "ciusuc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("regsuc", "regsuc", "regsuc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigosii", "codigosii", "codigosii", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string))});
            // DatosSucursal is the sixth and last source added. The database and the Connecting
            // handlers for all six sources are registered after it.
            this.Dictionary.DataSources.Add(this.DatosSucursal);
            // 
            // STIDBCONECCIONAPRIXUS
            // 
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=ERPDB_DEMO;Integrated Security=False;User ID=s" +
                        "a;Data Source=db-server.example,49740;Persist Security Info=False", false));
            // 
            // sp_Registro_Sel
            // 
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            // 
            // sp_cotInformeporArticulo
            // 
            this.sp_cotInformeporArticulo.Connecting += new System.EventHandler(this.Getsp_cotInformeporArticulo_SqlCommand);
            // 
            // venVendedores
            // 
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            // 
            // priSucursales
            // 
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            // 
            // DatosVendedor
            // 
            this.DatosVendedor.Connecting += new System.EventHandler(this.GetDatosVendedor_SqlCommand);
            // 
            // DatosSucursal
            // 
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
        }
    }
}
