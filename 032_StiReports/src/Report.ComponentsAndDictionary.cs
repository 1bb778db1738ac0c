/*
 * Assembles the report's runtime object graph by linking band, text-box, style and data-source
 * objects held as fields of the partial Report class. First it subscribes band-level Rendering and
 * EndRender handlers and one report-level EndRender handler. It then lists every text-box
 * accumulator in AggregateFunctions, fills each band's component list, places the bands on six
 * pages and the pages on the report. Last come the styles, the column and parameter schemas of
 * nine data sources, the SQL Server connection and one Connecting handler per source.
 */
#region StiGenerator Generated Code
namespace StiReports
{
    /// <summary>
    /// Clase que representa el reporte.
    /// </summary>
    public partial class Report
    {
        #region InitializeComponent12
        /// <summary>
        /// Links existing objects and creates no bands, text boxes, styles or data sources. Every
        /// field it names must already be assigned before it runs. The only new objects it builds
        /// are the arrays, event delegates, column and parameter descriptors and the database
        /// entry. All handler targets are methods of this same Report class.
        /// </summary>
        public void InitializeComponent12()
        {
            // EndRender handlers for the group headers and data bands of the article, salesperson
            // and voucher-salesperson pages. They run after a band instance is laid out, so they
            // see that row's final values.
            this.GroupHeaderBand9.EndRender += new System.EventHandler(this.GroupHeaderBand9__EndRender);
            // GroupHeaderBand4, GroupHeaderBand9 and DataBand3 sit on the MargenArticulos page,
            // alongside GroupHeaderBand8. Of those four bands, GroupHeaderBand8 alone gets no
            // EndRender subscription here, only the Rendering one further down.
            this.GroupHeaderBand4.EndRender += new System.EventHandler(this.GroupHeaderBand4__EndRender);
            this.DataBand3.EndRender += new System.EventHandler(this.DataBand3__EndRender);
            // GroupHeaderBand12 through DataBand5 belong to the MargenVendedor page.
            // GroupHeaderBand12 holds text boxes that carry running totals, such as Text216 and
            // Text245, so its EndRender handler runs on a band that shows sums, not just a group
            // caption.
            this.GroupHeaderBand12.EndRender += new System.EventHandler(this.GroupHeaderBand12__EndRender);
            this.GroupHeaderBand11.EndRender += new System.EventHandler(this.GroupHeaderBand11__EndRender);
            this.GroupHeaderBand10.EndRender += new System.EventHandler(this.GroupHeaderBand10__EndRender);
            this.GroupHeaderBand13.EndRender += new System.EventHandler(this.GroupHeaderBand13__EndRender);
            // DataBand5 is the data band of MargenVendedor. Its EndRender handler fires once for
            // every row the band prints, so whatever the handler does is repeated for each row.
            this.DataBand5.EndRender += new System.EventHandler(this.DataBand5__EndRender);
            // GroupHeaderBand17 to GroupHeaderBand14 and DataBand6 make up the group levels and
            // data band of MargenVendedorVale. As on MargenVendedor, every group header and the
            // data band of that page gets an EndRender handler.
            this.GroupHeaderBand17.EndRender += new System.EventHandler(this.GroupHeaderBand17__EndRender);
            this.GroupHeaderBand16.EndRender += new System.EventHandler(this.GroupHeaderBand16__EndRender);
            this.GroupHeaderBand15.EndRender += new System.EventHandler(this.GroupHeaderBand15__EndRender);
            this.GroupHeaderBand14.EndRender += new System.EventHandler(this.GroupHeaderBand14__EndRender);
            // DataBand6 is the last band subscribed to EndRender. The two salesperson pages and
            // MargenArticulos are the only pages whose bands receive EndRender handlers in this
            // method.
            this.DataBand6.EndRender += new System.EventHandler(this.DataBand6__EndRender);
            // Rendering handlers run before each band instance is output, one call per group or
            // row. Work done here is repeated for every row, not once per page.
            this.GroupHeaderBand6.Rendering += new System.EventHandler(this.GroupHeaderBand6__Rendering);
            // GroupHeaderBand6 and GroupHeaderBand5 are group headers of MargenDetallado.
            // GroupHeaderBand7 sits between them in that page's band list but gets no handler
            // subscribed in this method.
            this.GroupHeaderBand5.Rendering += new System.EventHandler(this.GroupHeaderBand5__Rendering);
            // DataBand4 is the MargenDetallado data band. It gets a Rendering handler only, unlike
            // the data bands of MargenArticulos, MargenVendedor and MargenVendedorVale, which also
            // get EndRender.
            this.DataBand4.Rendering += new System.EventHandler(this.DataBand4__Rendering);
            // GroupHeaderBand1 and DataBand1 are the single group header and the data band of
            // MargenFamilia. Both get Rendering handlers only.
            this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            // GroupHeaderBand3, GroupHeaderBand2 and DataBand2 are the two group headers and the
            // data band of MargenSubFamilia, again with Rendering handlers only.
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            // GroupHeaderBand8 is the one MargenArticulos band subscribed to Rendering without a
            // matching EndRender subscription.
            this.GroupHeaderBand8.Rendering += new System.EventHandler(this.GroupHeaderBand8__Rendering);
            // From GroupHeaderBand9 down to DataBand6, each band here was also subscribed to
            // EndRender above. Each of these bands therefore has one handler before its output and
            // one after. A value set in the Rendering handler is in place when the EndRender
            // handler for the same instance runs.
            this.GroupHeaderBand9.Rendering += new System.EventHandler(this.GroupHeaderBand9__Rendering);
            this.GroupHeaderBand4.Rendering += new System.EventHandler(this.GroupHeaderBand4__Rendering);
            this.DataBand3.Rendering += new System.EventHandler(this.DataBand3__Rendering);
            this.GroupHeaderBand12.Rendering += new System.EventHandler(this.GroupHeaderBand12__Rendering);
            this.GroupHeaderBand11.Rendering += new System.EventHandler(this.GroupHeaderBand11__Rendering);
            this.GroupHeaderBand10.Rendering += new System.EventHandler(this.GroupHeaderBand10__Rendering);
            this.GroupHeaderBand13.Rendering += new System.EventHandler(this.GroupHeaderBand13__Rendering);
            this.DataBand5.Rendering += new System.EventHandler(this.DataBand5__Rendering);
            this.GroupHeaderBand17.Rendering += new System.EventHandler(this.GroupHeaderBand17__Rendering);
            this.GroupHeaderBand16.Rendering += new System.EventHandler(this.GroupHeaderBand16__Rendering);
            this.GroupHeaderBand15.Rendering += new System.EventHandler(this.GroupHeaderBand15__Rendering);
            this.GroupHeaderBand14.Rendering += new System.EventHandler(this.GroupHeaderBand14__Rendering);
            // Each band exposes its own event, so the order of these subscriptions does not decide
            // which handler runs first. The page layout and data order decide that.
            this.DataBand6.Rendering += new System.EventHandler(this.DataBand6__Rendering);
            // Report-level EndRender runs once after all six pages have been produced, after every
            // band handler above.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // Every running total shown in a footer must be listed here, or the engine never
            // accumulates or resets it. Entries with a _SumN suffix are separate accumulators for
            // one text box whose expression holds several sums. Each entry belongs to exactly one
            // text box, so adding a total means adding its object here too.
            this.AggregateFunctions = new object[] {
                this.Text137_Sum,
                this.Text19_Sum,
                this.Text21_Sum1,
                this.Text21_Sum2,
                this.Text21_Sum3,
                this.Text21_Sum4,
                this.Text22_Sum,
                this.Text23_Sum,
                this.Text24_Sum,
                this.Text25_Sum1,
                this.Text25_Sum2,
                this.Text146_Sum,
                this.Text69_Sum,
                this.Text70_Sum,
                this.Text108_Sum,
                this.Text109_Sum,
                this.Text110_Sum,
                this.Text111_Sum1,
                this.Text111_Sum2,
                this.Text286_Sum,
                this.Text107_Sum1,
                this.Text107_Sum2,
                this.Text107_Sum3,
                this.Text107_Sum4,
                this.Text301_Sum1,
                this.Text301_Sum2,
                this.Text301_Sum3,
                this.Text57_Sum1,
                this.Text57_Sum2,
                this.Text57_Sum3,
                this.Text114_Sum,
                this.Text117_Sum,
                this.Text120_Sum,
                this.Text121_Sum,
                this.Text136_Sum,
                this.Text144_Sum1,
                this.Text144_Sum2,
                this.Text287_Sum,
                this.Text119_Sum1,
                this.Text119_Sum2,
                this.Text119_Sum3,
                this.Text119_Sum4,
                this.Text72_Sum,
                this.Text73_Sum,
                this.Text75_Sum,
                this.Text76_Sum,
                this.Text77_Sum,
                this.Text78_Sum,
                this.Text74_Sum1,
                this.Text74_Sum2,
                this.Text74_Sum3,
                this.Text74_Sum4,
                this.Text148_Sum,
                this.Text149_Sum,
                this.Text150_Sum1,
                this.Text150_Sum2,
                this.Text150_Sum3,
                this.Text150_Sum4,
                this.Text151_Sum,
                this.Text152_Sum,
                this.Text153_Sum,
                this.Text154_Sum1,
                this.Text154_Sum2,
                this.Text122_Sum,
                this.Text124_Sum,
                this.Text138_Sum1,
                this.Text138_Sum2,
                this.Text138_Sum3,
                this.Text138_Sum4,
                this.Text139_Sum,
                this.Text140_Sum,
                this.Text141_Sum,
                this.Text142_Sum1,
                this.Text142_Sum2,
                this.Text405_Sum,
                this.Text406_Sum,
                this.Text407_Sum,
                this.Text408_Sum,
                this.Text409_Sum,
                this.Text410_Sum,
                this.Text412_Sum1,
                this.Text412_Sum2,
                this.Text412_Sum3,
                this.Text412_Sum4,
                this.Text156_Sum,
                this.Text157_Sum,
                this.Text158_Sum1,
                this.Text158_Sum2,
                this.Text158_Sum3,
                this.Text158_Sum4,
                this.Text159_Sum,
                this.Text160_Sum,
                this.Text161_Sum,
                this.Text162_Sum1,
                this.Text162_Sum2,
                this.Text271_Sum1,
                this.Text271_Sum2,
                this.Text271_Sum3,
                this.Text201_Sum,
                this.Text202_Sum,
                this.Text204_Sum,
                this.Text205_Sum,
                this.Text206_Sum,
                this.Text207_Sum,
                this.Text211_Sum1,
                this.Text211_Sum2,
                this.Text211_Sum3,
                this.Text211_Sum4,
                this.Text176_Sum,
                this.Text179_Sum,
                this.Text180_Sum,
                this.Text181_Sum1,
                this.Text181_Sum2,
                this.Text181_Sum3,
                this.Text181_Sum4,
                this.Text291_Sum,
                this.Text302_Sum,
                this.Text312_Sum,
                this.Text209_Sum,
                this.Text210_Sum,
                this.Text212_Sum,
                this.Text213_Sum,
                this.Text214_Sum,
                this.Text215_Sum1,
                this.Text215_Sum2,
                this.Text232_Sum1,
                this.Text232_Sum2,
                this.Text232_Sum3,
                this.Text232_Sum4,
                this.Text218_Sum,
                this.Text219_Sum,
                this.Text221_Sum,
                this.Text222_Sum,
                this.Text223_Sum,
                this.Text224_Sum,
                this.Text292_Sum1,
                this.Text292_Sum2,
                this.Text292_Sum3,
                this.Text292_Sum4,
                this.Text243_Sum,
                this.Text216_Sum,
                this.Text245_Sum,
                this.Text246_Sum,
                this.Text247_Sum,
                this.Text248_Sum1,
                this.Text248_Sum2,
                this.Text244_Sum,
                this.Text249_Sum1,
                this.Text249_Sum2,
                this.Text249_Sum3,
                this.Text237_Sum1,
                this.Text237_Sum2,
                this.Text237_Sum3,
                this.Text174_Sum1,
                this.Text174_Sum2,
                this.Text174_Sum3,
                this.Text51_Sum,
                this.Text341_Sum1,
                this.Text341_Sum2,
                this.Text341_Sum3,
                this.Text269_Sum,
                this.Text270_Sum,
                this.Text272_Sum,
                this.Text273_Sum,
                this.Text274_Sum,
                this.Text275_Sum1,
                this.Text275_Sum2,
                this.Text177_Sum1,
                this.Text177_Sum2,
                this.Text177_Sum3,
                this.Text175_Sum1,
                this.Text175_Sum2,
                this.Text175_Sum3,
                this.Text277_Sum,
                this.Text278_Sum,
                this.Text280_Sum,
                this.Text281_Sum,
                this.Text282_Sum,
                this.Text283_Sum1,
                this.Text283_Sum2,
                this.Text35_Sum1,
                this.Text35_Sum2,
                this.Text35_Sum3,
                this.Text288_Sum1,
                this.Text288_Sum2,
                this.Text288_Sum3,
                this.Text379_Sum2,
                this.Text293_Sum,
                this.Text294_Sum,
                this.Text297_Sum,
                this.Text299_Sum1,
                this.Text299_Sum2,
                this.Text296_Sum,
                this.Text298_Sum,
                this.Text295_Sum1,
                this.Text295_Sum2,
                this.Text295_Sum3,
                this.Text300_Sum1,
                this.Text300_Sum2,
                this.Text300_Sum3,
                this.Text304_Sum,
                this.Text305_Sum,
                this.Text307_Sum,
                this.Text308_Sum,
                this.Text309_Sum,
                this.Text310_Sum1,
                this.Text310_Sum2,
                this.Text311_Sum1,
                this.Text311_Sum2,
                this.Text311_Sum3,
                this.Text313_Sum1,
                this.Text313_Sum2,
                this.Text313_Sum3,
                this.Text335_Sum,
                this.Text336_Sum,
                this.Text337_Sum,
                this.Text338_Sum,
                this.Text339_Sum1,
                this.Text339_Sum2,
                this.Text340_Sum,
                this.Text342_Sum1,
                this.Text342_Sum2,
                this.Text342_Sum3,
                this.Text343_Sum1,
                this.Text343_Sum2,
                this.Text343_Sum3,
                this.Text363_Sum,
                this.Text364_Sum,
                this.Text365_Sum,
                this.Text366_Sum,
                this.Text367_Sum,
                this.Text368_Sum1,
                this.Text368_Sum2,
                this.Text369_Sum1,
                this.Text369_Sum2,
                this.Text369_Sum3,
                this.Text370_Sum1,
                this.Text370_Sum2,
                this.Text370_Sum3,
                this.Text372_Sum,
                this.Text373_Sum,
                this.Text374_Sum,
                this.Text375_Sum,
                this.Text376_Sum,
                this.Text377_Sum1,
                this.Text377_Sum2,
                this.Text378_Sum1,
                this.Text378_Sum2,
                this.Text378_Sum3,
                this.Text379_Sum1,
                this.Text379_Sum3,
                this.Text381_Sum,
                this.Text382_Sum,
                this.Text383_Sum,
                this.Text384_Sum1,
                this.Text384_Sum2,
                this.Text385_Sum,
                this.Text386_Sum,
                this.Text387_Sum1,
                this.Text387_Sum2,
                this.Text387_Sum3,
                this.Text388_Sum1,
                this.Text388_Sum2,
                this.Text388_Sum3,
                this.Text390_Sum,
                this.Text391_Sum,
                this.Text392_Sum,
                this.Text393_Sum,
                this.Text394_Sum,
                this.Text395_Sum1,
                this.Text395_Sum2,
                this.Text396_Sum1,
                this.Text396_Sum2,
                this.Text396_Sum3,
                this.Text397_Sum1,
                this.Text397_Sum2,
                this.Text397_Sum3};
            // Each Clear() before AddRange keeps a second call to this method from duplicating
            // components inside a container.
            this.PageFooterBand4.Components.Clear();
            // Neither Text285 nor Text93 has an entry in AggregateFunctions, so this page footer
            // carries no running total. The same holds for the page footers of MargenFamilia,
            // MargenSubFamilia and MargenArticulos. The page footers of MargenVendedor and
            // MargenVendedorVale each hold one summed box.
            this.PageFooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text285,
            this.Text93});
            this.ReportTitleBand4.Components.Clear();
            // ReportTitleBand4 holds ten text boxes, none of them listed in AggregateFunctions.
            // The title bands of MargenFamilia, MargenSubFamilia and MargenArticulos also hold ten
            // each.
            this.ReportTitleBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text94,
            this.Text95,
            this.Text96,
            this.Text97,
            this.Text99,
            this.Text100,
            this.Text103,
            this.Text105,
            this.Text178,
            this.Text316});
            // Neither group header on this page carries a total. GroupHeaderBand5 and
            // GroupHeaderBand6 hold two text boxes each, and none of the four appears in
            // AggregateFunctions.
            this.GroupHeaderBand5.Components.Clear();
            this.GroupHeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text112,
            this.Text49});
            this.GroupHeaderBand6.Components.Clear();
            this.GroupHeaderBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text115,
            this.Text116});
            this.HeaderBand4.Components.Clear();
            // HeaderBand4 holds twenty text boxes with no accumulators. In the page list it comes
            // directly before DataBand4.
            this.HeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text17,
            this.Text118,
            this.Text123,
            this.Text125,
            this.Text126,
            this.Text1,
            this.Text2,
            this.Text3,
            this.Text4,
            this.Text5,
            this.Text6,
            this.Text7,
            this.Text8,
            this.Text9,
            this.Text10,
            this.Text11,
            this.Text12,
            this.Text13,
            this.Text14,
            this.Text15});
            this.DataBand4.Components.Clear();
            // None of these eleven text boxes in DataBand4 is in AggregateFunctions. On this page,
            // sums appear only in the group footers and FooterBand4 listed after the data band.
            this.DataBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text16,
            this.Text127,
            this.Text128,
            this.Text129,
            this.Text130,
            this.Text131,
            this.Text132,
            this.Text133,
            this.Text134,
            this.Text135,
            this.Text18});
            this.GroupFooterBand5.Components.Clear();
            // Text68 is the only box in GroupFooterBand5 without an accumulator. Text21 owns four
            // entries and Text25 two, so their expressions combine several sums. Each of the other
            // six boxes owns exactly one entry.
            this.GroupFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text68,
            this.Text137,
            this.Text19,
            this.Text21,
            this.Text22,
            this.Text23,
            this.Text24,
            this.Text25,
            this.Text146});
            this.GroupFooterBand3.Components.Clear();
            // Same shape as GroupFooterBand5: nine boxes, and the first one, Text26, has no
            // accumulator. Text107 owns four entries and Text111 two. The rest own one each.
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text26,
            this.Text69,
            this.Text70,
            this.Text108,
            this.Text109,
            this.Text110,
            this.Text111,
            this.Text286,
            this.Text107});
            this.FooterBand4.Components.Clear();
            // FooterBand4 follows the same nine-box pattern. Text113 has no accumulator, Text119
            // owns four, Text144 two, and the remaining six one each.
            this.FooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text113,
            this.Text114,
            this.Text117,
            this.Text120,
            this.Text121,
            this.Text136,
            this.Text144,
            this.Text287,
            this.Text119});
            // MargenDetallado nests three group headers and three group footers, the same depth as
            // MargenArticulos. MargenVendedor and MargenVendedorVale nest four deep,
            // MargenSubFamilia two and MargenFamilia one.
            this.MargenDetallado.Components.Clear();
            // Band order inside a page sets print order. Consecutive group headers nest outermost
            // first, and the group footers follow the data band in the matching order. Reordering
            // the headers changes the grouping hierarchy, not just the layout.
            this.MargenDetallado.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand4,
            this.ReportTitleBand4,
            this.GroupHeaderBand5,
            this.GroupHeaderBand7,
            this.GroupHeaderBand6,
            this.HeaderBand4,
            this.DataBand4,
            this.GroupFooterBand5,
            this.GroupFooterBand4,
            this.GroupFooterBand3,
            this.FooterBand4});
            this.PageFooterBand1.Components.Clear();
            // The MargenFamilia page footer holds Text20 and Text27, neither of which carries a
            // total.
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text20,
            this.Text27});
            this.ReportTitleBand1.Components.Clear();
            // Ten title text boxes, none summed, mirroring ReportTitleBand4 in count.
            this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text28,
            this.Text29,
            this.Text30,
            this.Text31,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text399,
            this.Text400,
            this.Text401});
            this.HeaderBand1.Components.Clear();
            // HeaderBand1 holds nineteen text boxes and, like every header band except
            // HeaderBand3, no accumulator.
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text41,
            this.Text42,
            this.Text44,
            this.Text45,
            this.Text46,
            this.Text47,
            this.Text48,
            this.Text50,
            this.Text52,
            this.Text54,
            this.Text56,
            this.Text58,
            this.Text43,
            this.Text319,
            this.Text320,
            this.Text321,
            this.Text322,
            this.Text323,
            this.Text324});
            this.GroupFooterBand1.Components.Clear();
            // Unlike most footers, two boxes here have no accumulator, and they are not at the
            // front of the list: Text37 and Text38. Text74 owns four entries, and Text72 to Text78
            // one each.
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text72,
            this.Text73,
            this.Text75,
            this.Text76,
            this.Text77,
            this.Text78,
            this.Text37,
            this.Text74,
            this.Text38});
            this.FooterBand1.Components.Clear();
            // Text147 is the only box without an accumulator and is listed last. Text150 owns four
            // entries, Text154 two, and the other five one each.
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text148,
            this.Text149,
            this.Text150,
            this.Text151,
            this.Text152,
            this.Text153,
            this.Text154,
            this.Text147});
            this.MargenFamilia.Components.Clear();
            // MargenFamilia has one grouping level: GroupHeaderBand1 opens it, and
            // GroupFooterBand1 follows DataBand1 before FooterBand1.
            this.MargenFamilia.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand1,
            this.GroupHeaderBand1,
            this.HeaderBand1,
            this.DataBand1,
            this.GroupFooterBand1,
            this.FooterBand1});
            this.PageFooterBand2.Components.Clear();
            // The MargenSubFamilia page footer, Text36 and Text39, carries no total.
            this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text36,
            this.Text39});
            this.ReportTitleBand2.Components.Clear();
            // Ten title text boxes, none listed in AggregateFunctions.
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text40,
            this.Text60,
            this.Text61,
            this.Text62,
            this.Text63,
            this.Text64,
            this.Text65,
            this.Text66,
            this.Text402,
            this.Text403});
            this.GroupHeaderBand2.Components.Clear();
            // GroupHeaderBand2 holds Text67 and Text315, neither with a total.
            this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text67,
            this.Text315});
            this.HeaderBand2.Components.Clear();
            // HeaderBand2 holds twenty column text boxes, none of them summed.
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text71,
            this.Text79,
            this.Text80,
            this.Text81,
            this.Text82,
            this.Text83,
            this.Text84,
            this.Text85,
            this.Text86,
            this.Text87,
            this.Text88,
            this.Text89,
            this.Text90,
            this.Text91,
            this.Text92,
            this.Text98,
            this.Text101,
            this.Text102,
            this.Text104,
            this.Text106});
            this.GroupFooterBand2.Components.Clear();
            // Text143 and Text145, the last two boxes, have no accumulator. Text138 owns four
            // entries, Text142 two, and Text122, Text124, Text139, Text140 and Text141 one each.
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text122,
            this.Text124,
            this.Text138,
            this.Text139,
            this.Text140,
            this.Text141,
            this.Text142,
            this.Text143,
            this.Text145});
            this.GroupFooterBand17.Components.Clear();
            // GroupFooterBand17 belongs to MargenSubFamilia, while GroupHeaderBand17 sits on
            // MargenVendedorVale, so matching numbers in band names do not pair a header with a
            // footer. Text404 has no accumulator and Text412 owns four.
            this.GroupFooterBand17.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text404,
            this.Text405,
            this.Text406,
            this.Text407,
            this.Text408,
            this.Text409,
            this.Text410,
            this.Text412});
            this.FooterBand2.Components.Clear();
            // FooterBand2 lists Text155 last and without an accumulator. Text158 owns four
            // entries, Text162 two, and the other five one each.
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text156,
            this.Text157,
            this.Text158,
            this.Text159,
            this.Text160,
            this.Text161,
            this.Text162,
            this.Text155});
            this.MargenSubFamilia.Components.Clear();
            // Headers GroupHeaderBand2 and GroupHeaderBand3 are answered by GroupFooterBand2 and
            // GroupFooterBand17. Find a group's footer by its position in this list, not by its
            // number.
            this.MargenSubFamilia.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand2,
            this.ReportTitleBand2,
            this.GroupHeaderBand2,
            this.GroupHeaderBand3,
            this.HeaderBand2,
            this.DataBand2,
            this.GroupFooterBand2,
            this.GroupFooterBand17,
            this.FooterBand2});
            this.PageFooterBand3.Components.Clear();
            // Text225 and Text226 form the MargenArticulos page footer, with no accumulated total.
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text225,
            this.Text226});
            this.ReportTitleBand3.Components.Clear();
            // Ten title text boxes, none summed.
            this.ReportTitleBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text163,
            this.Text164,
            this.Text165,
            this.Text166,
            this.Text167,
            this.Text168,
            this.Text169,
            this.Text170,
            this.Text398,
            this.Text314});
            this.GroupHeaderBand4.Components.Clear();
            // GroupHeaderBand4 and GroupHeaderBand8 each hold a single text box, Text171 and
            // Text172, with no total.
            this.GroupHeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text171});
            this.GroupHeaderBand8.Components.Clear();
            this.GroupHeaderBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text172});
            this.HeaderBand3.Components.Clear();
            // Text271 owns three accumulators, which makes HeaderBand3 the only header band in the
            // report with a summed box. The other eighteen boxes here have none.
            this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text182,
            this.Text183,
            this.Text184,
            this.Text185,
            this.Text186,
            this.Text187,
            this.Text188,
            this.Text189,
            this.Text190,
            this.Text191,
            this.Text192,
            this.Text193,
            this.Text194,
            this.Text195,
            this.Text196,
            this.Text197,
            this.Text198,
            this.Text199,
            this.Text271});
            this.GroupFooterBand6.Components.Clear();
            // GroupFooterBand6 holds ten boxes. Three of them, Text289, Text290 and Text173, have
            // no accumulator. Text181 owns four entries, and Text176, Text179, Text180, Text291,
            // Text302 and Text312 one each.
            this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text176,
            this.Text179,
            this.Text180,
            this.Text181,
            this.Text289,
            this.Text290,
            this.Text291,
            this.Text302,
            this.Text312,
            this.Text173});
            this.GroupFooterBand7.Components.Clear();
            // Text200 has no accumulator. Text211 owns four entries, and the other six one each.
            this.GroupFooterBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text200,
            this.Text201,
            this.Text202,
            this.Text204,
            this.Text205,
            this.Text206,
            this.Text207,
            this.Text211});
            this.GroupFooterBand8.Components.Clear();
            // Text208 has no accumulator. Text232 owns four entries, Text215 two, and the
            // remaining five one each.
            this.GroupFooterBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text208,
            this.Text209,
            this.Text210,
            this.Text212,
            this.Text213,
            this.Text214,
            this.Text215,
            this.Text232});
            this.FooterBand3.Components.Clear();
            // Text217 has no accumulator. Text292 owns four entries, and Text218 to Text224 one
            // each.
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text217,
            this.Text218,
            this.Text219,
            this.Text221,
            this.Text222,
            this.Text223,
            this.Text224,
            this.Text292});
            this.MargenArticulos.Components.Clear();
            // MargenArticulos nests three levels. Headers GroupHeaderBand4, GroupHeaderBand8 and
            // GroupHeaderBand9 are answered by GroupFooterBand6, GroupFooterBand7 and
            // GroupFooterBand8.
            this.MargenArticulos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand3,
            this.ReportTitleBand3,
            this.GroupHeaderBand4,
            this.GroupHeaderBand8,
            this.GroupHeaderBand9,
            this.HeaderBand3,
            this.DataBand3,
            this.GroupFooterBand6,
            this.GroupFooterBand7,
            this.GroupFooterBand8,
            this.FooterBand3});
            this.PageFooterBand5.Components.Clear();
            // Text301 owns three accumulators, so this page footer shows a combined total of three
            // sums. Text227 and Text228 carry none.
            this.PageFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text227,
            this.Text228,
            this.Text301});
            this.ReportTitleBand5.Components.Clear();
            // Seven title text boxes, none summed, matching ReportTitleBand6 in count.
            this.ReportTitleBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text229,
            this.Text230,
            this.Text231,
            this.Text233,
            this.Text234,
            this.Text235,
            this.Text236});
            this.GroupHeaderBand13.Components.Clear();
            // GroupHeaderBand13, GroupHeaderBand10 and GroupHeaderBand11 each hold one text box,
            // Text306, Text238 and Text239, with no total.
            this.GroupHeaderBand13.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text306});
            this.GroupHeaderBand10.Components.Clear();
            this.GroupHeaderBand10.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text238});
            this.GroupHeaderBand11.Components.Clear();
            this.GroupHeaderBand11.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text239});
            this.GroupHeaderBand12.Components.Clear();
            // Twelve boxes. The first three, Text240, Text242 and Text241, have no accumulator.
            // Text249, Text237 and Text174 own three each, Text248 two, and the other five one
            // each. This group header therefore displays totals as well as its caption.
            this.GroupHeaderBand12.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text240,
            this.Text242,
            this.Text241,
            this.Text216,
            this.Text245,
            this.Text246,
            this.Text247,
            this.Text248,
            this.Text244,
            this.Text249,
            this.Text237,
            this.Text174});
            this.HeaderBand5.Components.Clear();
            // HeaderBand5 holds eighteen column text boxes, none summed, the same count as
            // HeaderBand6.
            this.HeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text250,
            this.Text251,
            this.Text252,
            this.Text253,
            this.Text254,
            this.Text255,
            this.Text256,
            this.Text257,
            this.Text258,
            this.Text259,
            this.Text260,
            this.Text261,
            this.Text262,
            this.Text263,
            this.Text264,
            this.Text265,
            this.Text266,
            this.Text267});
            this.GroupFooterBand10.Components.Clear();
            // Text268 has no accumulator. Text177 and Text175 own three entries each, Text275 two,
            // and the other five one each.
            this.GroupFooterBand10.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text268,
            this.Text269,
            this.Text270,
            this.Text272,
            this.Text273,
            this.Text274,
            this.Text275,
            this.Text177,
            this.Text175});
            this.GroupFooterBand11.Components.Clear();
            // Text276 has no accumulator. Text35 and Text288 own three entries each, Text283 two,
            // and the rest one each.
            this.GroupFooterBand11.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text276,
            this.Text277,
            this.Text278,
            this.Text280,
            this.Text281,
            this.Text282,
            this.Text283,
            this.Text35,
            this.Text288});
            this.GroupFooterBand12.Components.Clear();
            // Text284 has no accumulator. Text295 and Text300 own three entries each, Text299 two,
            // and the other five one each.
            this.GroupFooterBand12.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text284,
            this.Text293,
            this.Text294,
            this.Text297,
            this.Text299,
            this.Text296,
            this.Text298,
            this.Text295,
            this.Text300});
            this.FooterBand5.Components.Clear();
            // Text303 has no accumulator. Text311 and Text313 own three entries each, Text310 two,
            // and the rest one each.
            this.FooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text303,
            this.Text304,
            this.Text305,
            this.Text307,
            this.Text308,
            this.Text309,
            this.Text310,
            this.Text311,
            this.Text313});
            // MargenVendedor nests four levels: headers GroupHeaderBand13, 10, 11 and 12, then
            // footers GroupFooterBand9 to 12 after DataBand5.
            this.MargenVendedor.Components.Clear();
            // Text243 sits directly on the page rather than in a band, so the page itself
            // positions it instead of any band flow. It also appears in the aggregate list, so it
            // still carries a total.
            this.MargenVendedor.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand5,
            this.Text243,
            this.ReportTitleBand5,
            this.GroupHeaderBand13,
            this.GroupHeaderBand10,
            this.GroupHeaderBand11,
            this.GroupHeaderBand12,
            this.HeaderBand5,
            this.DataBand5,
            this.GroupFooterBand9,
            this.GroupFooterBand10,
            this.GroupFooterBand11,
            this.GroupFooterBand12,
            this.FooterBand5});
            this.PageFooterBand6.Components.Clear();
            // Text57 owns three accumulators, the same arrangement as Text301 on the
            // MargenVendedor page footer. Text53 and Text55 carry none.
            this.PageFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text53,
            this.Text55,
            this.Text57});
            this.ReportTitleBand6.Components.Clear();
            // Seven title text boxes, none summed.
            this.ReportTitleBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text59,
            this.Text317,
            this.Text318,
            this.Text325,
            this.Text326,
            this.Text327,
            this.Text328});
            this.GroupHeaderBand14.Components.Clear();
            // GroupHeaderBand14, GroupHeaderBand15 and GroupHeaderBand16 each hold a single text
            // box, Text329, Text330 and Text331, with no total.
            this.GroupHeaderBand14.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text329});
            this.GroupHeaderBand15.Components.Clear();
            this.GroupHeaderBand15.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text330});
            this.GroupHeaderBand16.Components.Clear();
            this.GroupHeaderBand16.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text331});
            this.GroupHeaderBand17.Components.Clear();
            // Twelve boxes, mirroring GroupHeaderBand12. The first three have no accumulator.
            // Text341, Text342 and Text343 own three entries each, Text339 two, and Text335 to
            // Text338 plus Text340 one each.
            this.GroupHeaderBand17.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text332,
            this.Text333,
            this.Text334,
            this.Text335,
            this.Text336,
            this.Text337,
            this.Text338,
            this.Text339,
            this.Text340,
            this.Text341,
            this.Text342,
            this.Text343});
            this.HeaderBand6.Components.Clear();
            // Eighteen column text boxes, none summed.
            this.HeaderBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text344,
            this.Text345,
            this.Text346,
            this.Text347,
            this.Text348,
            this.Text349,
            this.Text350,
            this.Text351,
            this.Text352,
            this.Text353,
            this.Text354,
            this.Text355,
            this.Text356,
            this.Text357,
            this.Text358,
            this.Text359,
            this.Text360,
            this.Text361});
            this.GroupFooterBand14.Components.Clear();
            // Text362 has no accumulator. Text369 and Text370 own three entries each, Text368 two,
            // and Text363 to Text367 one each.
            this.GroupFooterBand14.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text362,
            this.Text363,
            this.Text364,
            this.Text365,
            this.Text366,
            this.Text367,
            this.Text368,
            this.Text369,
            this.Text370});
            this.GroupFooterBand15.Components.Clear();
            // Text371 has no accumulator. Text378 and Text379 own three entries each, Text377 two,
            // and Text372 to Text376 one each.
            this.GroupFooterBand15.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text371,
            this.Text372,
            this.Text373,
            this.Text374,
            this.Text375,
            this.Text376,
            this.Text377,
            this.Text378,
            this.Text379});
            this.GroupFooterBand16.Components.Clear();
            // Text380 has no accumulator. Text387 and Text388 own three entries each, Text384 two,
            // and Text381 to Text383, Text385 and Text386 one each.
            this.GroupFooterBand16.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text380,
            this.Text381,
            this.Text382,
            this.Text383,
            this.Text384,
            this.Text385,
            this.Text386,
            this.Text387,
            this.Text388});
            this.FooterBand6.Components.Clear();
            // Text389 has no accumulator. Text396 and Text397 own three entries each, Text395 two,
            // and Text390 to Text394 one each.
            this.FooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text389,
            this.Text390,
            this.Text391,
            this.Text392,
            this.Text393,
            this.Text394,
            this.Text395,
            this.Text396,
            this.Text397});
            // MargenVendedorVale repeats the MargenVendedor layout band for band. Both have a page
            // footer with a three-sum total, a text box placed on the page, a title, four group
            // headers, a header band, a data band, four group footers and a closing footer.
            this.MargenVendedorVale.Components.Clear();
            // Text51 is placed directly on the page, the same way Text243 is on the salesperson
            // page.
            this.MargenVendedorVale.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand6,
            this.Text51,
            this.ReportTitleBand6,
            this.GroupHeaderBand14,
            this.GroupHeaderBand15,
            this.GroupHeaderBand16,
            this.GroupHeaderBand17,
            this.HeaderBand6,
            this.DataBand6,
            this.GroupFooterBand13,
            this.GroupFooterBand14,
            this.GroupFooterBand15,
            this.GroupFooterBand16,
            this.FooterBand6});
            // The report holds exactly these six pages. Any page object not listed here does not
            // print, even if its bands are filled above.
            this.Pages.Clear();
            // Pages print in this order, so the detailed margin always comes first and the
            // voucher-salesperson margin last.
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.MargenDetallado,
            this.MargenFamilia,
            this.MargenSubFamilia,
            this.MargenArticulos,
            this.MargenVendedor,
            this.MargenVendedorVale});
            // Twelve styles are registered: two title, four header, three data, two footer and one
            // cross-tab style.
            this.Styles.Clear();
            // Components pick up styles by name, so removing or renaming an entry here strips that
            // formatting from every component that uses it.
            this.Styles.AddRange(new Stimulsoft.Report.StiBaseStyle[] {
            this.StyleTitle1,
            this.StyleTitle2,
            this.StyleHeader1,
            this.StyleHeader2,
            this.StyleHeader3,
            this.StyleHeader4,
            this.StyleData1,
            this.StyleData2,
            this.StyleData3,
            this.StyleFooter1,
            this.StyleFooter2,
            this.StyleCrossTab});
            // Data sources are added to the dictionary only after their columns are defined, so
            // expressions that bind to these columns resolve.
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
            // Company header data, including a byte[] image column for the logo, is read by the
            // title bands of every page.
            this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
            // DatosSucursal declares codsuc as long and nomsuc as string. priSucursales below
            // declares the same two columns with the same types in the opposite order.
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long))});
            this.Dictionary.DataSources.Add(this.DatosSucursal);
            // All three conCtacte columns are strings, including rutcte. The company tax number in
            // sp_Registro_Sel, rutemp, is an int, so the two cannot be compared without
            // conversion.
            this.conCtacte.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
            this.Dictionary.DataSources.Add(this.conCtacte);
            this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.Dictionary.DataSources.Add(this.priSucursales);
            // venVendedores pairs a long codven with nomven.
            this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.Dictionary.DataSources.Add(this.venVendedores);
            // ConAnalisis and ConUnidadNegocio both expose a column named descripcion. Expressions
            // must name the source along with the column to pick the right one. Their keys,
            // codigoAnalisis and idUniNeg, are both int.
            this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConAnalisis);
            this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConUnidadNegocio);
            // datosfiltro holds only two string columns, nomanalisis and nomunineg, and no key
            // column.
            this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
            this.Dictionary.DataSources.Add(this.datosfiltro);
            // Column names and CLR types must match what the procedure returns. A mismatched type
            // breaks conversion when the rows are read. codven is typed string here, while
            // codVenVale and the salesperson list's codven are numeric, so comparisons across them
            // need conversion.
            this.sp_venMargenVentas.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc", "coddoc", "coddoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("grudoc", "grudoc", "grudoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numinv", "numinv", "numinv", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numlin", "numlin", "numlin", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codfam", "codfam", "codfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsub", "codsub", "codsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codart", "codart", "codart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("coduni", "coduni", "coduni", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("salcan", "salcan", "salcan", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("unialt", "unialt", "unialt", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("canalt", "canalt", "canalt", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preuni", "preuni", "preuni", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preuniadi", "preuniadi", "preuniadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretot", "pretot", "pretot", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretotadi", "pretotadi", "pretotadi", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbod", "codbod", "codbod", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("boddes", "boddes", "boddes", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("glolin", "glolin", "glolin", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("costo", "costo", "costo", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecent", "fecent", "fecent", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numlinorden", "numlinorden", "numlinorden", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("estado", "estado", "estado", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcdescuento", "porcdescuento", "porcdescuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcadicional", "porcadicional", "porcadicional", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("adicional", "adicional", "adicional", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codcen", "codcen", "codcen", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codana", "codana", "codana", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tip_impadi", "tip_impadi", "tip_impadi", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("costoRef", "costoRef", "costoRef", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("saldoGral", "saldoGral", "saldoGral", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("stockGral", "stockGral", "stockGral", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preunibruto", "preunibruto", "preunibruto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fechacosto", "fechacosto", "fechacosto", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("np", "np", "np", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("loging", "loging", "loging", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecing", "fecing", "fecing", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("logmod", "logmod", "logmod", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod", "fecmod", "fecmod", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomfam", "nomfam", "nomfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsub", "nomsub", "nomsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc", "nomdoc", "nomdoc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("alias_doc", "alias_doc", "alias_doc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("precioventa", "precioventa", "precioventa", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totalcosto", "totalcosto", "totalcosto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("MARGEN", "MARGEN", "MARGEN", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbar", "codbar", "codbar", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codVenVale", "codVenVale", "codVenVale", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomVenVale", "nomVenVale", "nomVenVale", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcMargen1", "porcMargen1", "porcMargen1", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcMargen2", "porcMargen2", "porcMargen2", typeof(decimal))});
            // The byte casts are System.Data.SqlDbType values (31 Date, 8 Int, 22 VarChar, 0
            // BigInt), and the last argument is the size. The code and family bounds are therefore
            // VarChar(100) and VarChar(10), and the date, branch, salesperson and account bounds
            // take no size. Names and types must match the stored procedure's signature, or the
            // call fails or values are truncated.
            this.sp_venMargenVentas.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", ((byte)(31)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", ((byte)(31)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codloci", ((byte)(8)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codlocf", ((byte)(8)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codveni", ((byte)(8)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codvenf", ((byte)(8)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusi", ((byte)(22)), 100),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusf", ((byte)(22)), 100),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@famini", ((byte)(22)), 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@famfin", ((byte)(22)), 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@subini", ((byte)(22)), 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@subfin", ((byte)(22)), 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@ctaini", ((byte)(0)), 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@ctafin", ((byte)(0)), 0)});
            // sp_venMargenVentas is the only source in this method given parameters. The other
            // eight sources declare columns only. It is added to the dictionary after both its
            // columns and its parameters are in place. Its fourteen parameters form seven
            // start/end pairs: dates, codloc, codven, codbus, fam, sub and cta. Each member of a
            // pair has the same type code and size as its partner, so changing one bound's type
            // means changing both.
            this.Dictionary.DataSources.Add(this.sp_venMargenVentas);
            // Marks the source as a stored procedure, so its command text is the procedure name
            // and the parameters above are bound by name rather than embedded in a query.
            this.sp_venMargenVentas.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // Registers the SQL Server connection under the name the data sources refer to.
            // Renaming it without renaming the sources' database reference leaves them with no
            // connection to resolve.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Integrated Security=False;Data Source=sqlserver.example,49172;Initial Catalog" +
                    "=ERP_DATABASE;User ID=sa", false));
            // Every data source added to the dictionary above, nine in all, gets its own
            // Connecting handler named after it. Each handler is a separate method of this class,
            // so adding a data source also means adding a handler.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.conCtacte.Connecting += new System.EventHandler(this.GetconCtacte_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
            this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
            // Each Connecting handler supplies its source's command text just before the query
            // runs. A source without one has no command to execute.
            this.sp_venMargenVentas.Connecting += new System.EventHandler(this.Getsp_venMargenVentas_SqlCommand);

        }
        #endregion
    }
}
#endregion StiGenerator Generated Code
