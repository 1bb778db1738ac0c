/*
 * Builds the runtime object graph of a single-page report. It styles one chart's table and title,
 * sets page margins, a watermark and printer settings, then links every band, text box, chart and
 * series to its page and container and fills each container's component collection. Next it
 * declares six data sources with their columns, gives one of them two parameters and the
 * stored-procedure type, and registers a SQL database. It ends by hooking each source's Connecting
 * event to a handler of this class. Apart from the watermark and printer settings, which it
 * creates, every object it touches must already be constructed before it runs.
 */
namespace Reports
{
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Only assigns properties, collections and events on existing components, so it must run
        /// after they are constructed and before the report is rendered. Component collections are
        /// emptied with Clear before AddRange, so a second call leaves them with the same members.
        /// The event subscriptions with +=, Columns.AddRange and DataSources.Add have no matching
        /// Clear, so each call adds to what is already there.
        /// </summary>
        public void InitializeComponent2()
        {
            // FromArgb takes alpha first, so 255 makes the table text fully opaque, with red 88,
            // green 86 and blue 75. The same colour is used again for the brush of Chart1's title.
            this.Chart1_Table.TextColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Table.Font = new System.Drawing.Font("Tahoma", 8F);
            // The title text is an empty string. It uses a bold 12-point Tahoma font and a solid
            // brush in the table's colour, is centred and is docked at the top of Chart1.
            this.Chart1.Title = new Stimulsoft.Report.Chart.StiChartTitle(new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold), "", new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))))), true, System.Drawing.StringAlignment.Center, Stimulsoft.Report.Chart.StiChartTitleDock.Top, 2, true, true);
            // With no relation name and no master component, DataBand1 is not bound as the detail
            // of another band. Its interaction is left unset as well.
            this.DataBand1.DataRelationName = null;
            this.DataBand1.Interaction = null;
            this.DataBand1.MasterComponent = null;
            // The page has no Excel sheet value and no interaction. Its margins are 0.5 on each of
            // the four sides, in the report's unit.
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 0.5, 0.5);
            // The watermark is created here and fully configured before it is attached to Page1
            // further down.
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            // An alpha of 50 out of 255 on black draws the watermark text at about 20% opacity (50
            // / 255 ≈ 0.196). No image is set, and the text font is a 100-point Arial.
            this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))))) ;
            // One printer settings instance is stored both in the Report_PrinterSettings field and
            // in the report's PrinterSettings property, so a change made through either is seen by
            // the other.
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            // This back-reference lets the page reach the report that owns it.
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            // Each component gets two links: Page, the page it is drawn on, and Parent, the
            // container it sits in. Bands point their Parent at Page1, and text boxes point theirs
            // at their band. These links must agree with the Components collections filled further
            // down, where the same objects go into the same containers.
            this.PageFooterBand1.Page = this.Page1;
            this.PageFooterBand1.Parent = Page1;
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.PageFooterBand1;
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.PageFooterBand1;
            // ReportTitleBand2 is the parent of nine text components, Text1 through Text29. The
            // same nine appear, in the same order, in its collection below.
            this.ReportTitleBand2.Page = this.Page1;
            this.ReportTitleBand2.Parent = Page1;
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.ReportTitleBand2;
            this.Text17.Page = this.Page1;
            this.Text17.Parent = this.ReportTitleBand2;
            this.Text22.Page = this.Page1;
            this.Text22.Parent = this.ReportTitleBand2;
            this.Text23.Page = this.Page1;
            this.Text23.Parent = this.ReportTitleBand2;
            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.ReportTitleBand2;
            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.ReportTitleBand2;
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.ReportTitleBand2;
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.ReportTitleBand2;
            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.ReportTitleBand2;
            // HeaderBand1 is the parent of seven text components. They are added to its collection
            // further down in this order.
            this.HeaderBand1.Page = this.Page1;
            this.HeaderBand1.Parent = Page1;
            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.HeaderBand1;
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.HeaderBand1;
            this.Text13.Page = this.Page1;
            this.Text13.Parent = this.HeaderBand1;
            this.Text14.Page = this.Page1;
            this.Text14.Parent = this.HeaderBand1;
            this.Text18.Page = this.Page1;
            this.Text18.Parent = this.HeaderBand1;
            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.HeaderBand1;
            this.Text20.Page = this.Page1;
            this.Text20.Parent = this.HeaderBand1;
            // This band is the parent of eight components. Three of them, codven, nomven and
            // totped, are named after columns of the sp_venEstadisticasPorVendedor source. Its
            // BeginRender, Rendering and EndRender events are hooked further down.
            this.Datasp_venEstadisticasPorVendedor.Page = this.Page1;
            this.Datasp_venEstadisticasPorVendedor.Parent = Page1;
            this.Datasp_venEstadisticasPorVendedor_codven.Page = this.Page1;
            this.Datasp_venEstadisticasPorVendedor_codven.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Datasp_venEstadisticasPorVendedor_nomven.Page = this.Page1;
            this.Datasp_venEstadisticasPorVendedor_nomven.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Text9.Page = this.Page1;
            this.Text9.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Text10.Page = this.Page1;
            this.Text10.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Text15.Page = this.Page1;
            this.Text15.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Text16.Page = this.Page1;
            this.Text16.Parent = this.Datasp_venEstadisticasPorVendedor;
            this.Datasp_venEstadisticasPorVendedor_totped.Page = this.Page1;
            this.Datasp_venEstadisticasPorVendedor_totped.Parent = this.Datasp_venEstadisticasPorVendedor;
            // FooterBand1 is the parent of seven text components. Six of them have a matching sum
            // object in AggregateFunctions below, and Text30 does not.
            this.FooterBand1.Page = this.Page1;
            this.FooterBand1.Parent = Page1;
            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.FooterBand1;
            this.Text21.Page = this.Page1;
            this.Text21.Parent = this.FooterBand1;
            this.Text24.Page = this.Page1;
            this.Text24.Parent = this.FooterBand1;
            this.Text25.Page = this.Page1;
            this.Text25.Parent = this.FooterBand1;
            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.FooterBand1;
            this.Text28.Page = this.Page1;
            this.Text28.Parent = this.FooterBand1;
            this.Text30.Page = this.Page1;
            this.Text30.Parent = this.FooterBand1;
            // DataBand1 holds no text components, only the two charts that are wired next.
            this.DataBand1.Page = this.Page1;
            this.DataBand1.Parent = Page1;
            // Chart2 is linked to its own area, legend, series labels and table. Each of those
            // parts, and each of its three series, gets a Chart reference back to Chart2, so the
            // link is set in both directions.
            this.Chart2.Area = this.Chart2_Area;
            this.Chart2.Legend = this.Chart2_Legend;
            this.Chart2.Page = this.Page1;
            this.Chart2.Parent = this.DataBand1;
            this.Chart2.SeriesLabels = this.Chart2_SeriesLabels;
            this.Chart2.Table = this.Chart2_Table;
            this.Chart2_Area.Chart = this.Chart2;
            this.Chart2_Legend.Chart = this.Chart2;
            // Each series owns its own series labels, TopN and TrendLine objects. The series
            // labels point back to the chart, not to the series.
            this.Item49.Chart = this.Chart2;
            this.Item49.SeriesLabels = this.Item49_SeriesLabels;
            this.Item49.TopN = this.Item49_TopN;
            this.Item49.TrendLine = this.Item49_TrendLine;
            this.Item49_SeriesLabels.Chart = this.Chart2;
            this.Item50.Chart = this.Chart2;
            this.Item50.SeriesLabels = this.Item50_SeriesLabels;
            this.Item50.TopN = this.Item50_TopN;
            this.Item50.TrendLine = this.Item50_TrendLine;
            this.Item50_SeriesLabels.Chart = this.Chart2;
            this.Item51.Chart = this.Chart2;
            this.Item51.SeriesLabels = this.Item51_SeriesLabels;
            this.Item51.TopN = this.Item51_TopN;
            this.Item51.TrendLine = this.Item51_TrendLine;
            this.Item51_SeriesLabels.Chart = this.Chart2;
            this.Chart2_SeriesLabels.Chart = this.Chart2;
            // Chart1 is wired the same way as Chart2, with its own area, legend, labels and table
            // and with series Item53 to Item55. Its table font and title were styled at the top of
            // the method.
            this.Chart1.Area = this.Chart1_Area;
            this.Chart1.Legend = this.Chart1_Legend;
            this.Chart1.Page = this.Page1;
            this.Chart1.Parent = this.DataBand1;
            this.Chart1.SeriesLabels = this.Chart1_SeriesLabels;
            this.Chart1.Table = this.Chart1_Table;
            this.Chart1_Area.Chart = this.Chart1;
            this.Chart1_Legend.Chart = this.Chart1;
            this.Item53.Chart = this.Chart1;
            this.Item53.SeriesLabels = this.Item53_SeriesLabels;
            this.Item53.TopN = this.Item53_TopN;
            this.Item53.TrendLine = this.Item53_TrendLine;
            this.Item53_SeriesLabels.Chart = this.Chart1;
            this.Item54.Chart = this.Chart1;
            this.Item54.SeriesLabels = this.Item54_SeriesLabels;
            this.Item54.TopN = this.Item54_TopN;
            this.Item54.TrendLine = this.Item54_TrendLine;
            this.Item54_SeriesLabels.Chart = this.Chart1;
            this.Item55.Chart = this.Chart1;
            this.Item55.SeriesLabels = this.Item55_SeriesLabels;
            this.Item55.TopN = this.Item55_TopN;
            this.Item55.TrendLine = this.Item55_TrendLine;
            this.Item55_SeriesLabels.Chart = this.Chart1;
            this.Chart1_SeriesLabels.Chart = this.Chart1;
            // The per-seller band's begin, rendering and end events go to three handlers of this
            // class. Their names repeat the band's name.
            this.Datasp_venEstadisticasPorVendedor.BeginRender += new System.EventHandler(this.Datasp_venEstadisticasPorVendedor__BeginRender);
            this.Datasp_venEstadisticasPorVendedor.EndRender += new System.EventHandler(this.Datasp_venEstadisticasPorVendedor__EndRender);
            this.Datasp_venEstadisticasPorVendedor.Rendering += new System.EventHandler(this.Datasp_venEstadisticasPorVendedor__Rendering);
            // This handler is on the report as a whole, not on a band, so it is tied to the end of
            // the report's render rather than the end of one band.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // Holds the six sum objects whose names match footer texts Text7, Text21, Text24,
            // Text25, Text26 and Text28. Text30 in the same footer has no entry.
            this.AggregateFunctions = new object[] {
                    this.Text7_Sum,
                    this.Text21_Sum,
                    this.Text24_Sum,
                    this.Text25_Sum,
                    this.Text26_Sum,
                    this.Text28_Sum};
            // Clearing before AddRange leaves each container holding exactly the listed
            // components, in this order, whatever it held before. The same pattern repeats for
            // every container below.
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text4,
                    this.Text3});
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text1,
                    this.Text17,
                    this.Text22,
                    this.Text23,
                    this.Text29,
                    this.Text27,
                    this.Text6,
                    this.Text2,
                    this.Text5});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text11,
                    this.Text8,
                    this.Text13,
                    this.Text14,
                    this.Text18,
                    this.Text19,
                    this.Text20});
            // The eight components added here are the same ones whose Parent was set to this band
            // above, in the same order.
            this.Datasp_venEstadisticasPorVendedor.Components.Clear();
            this.Datasp_venEstadisticasPorVendedor.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Datasp_venEstadisticasPorVendedor_codven,
                    this.Datasp_venEstadisticasPorVendedor_nomven,
                    this.Text9,
                    this.Text10,
                    this.Text12,
                    this.Text15,
                    this.Text16,
                    this.Datasp_venEstadisticasPorVendedor_totped});
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text7,
                    this.Text21,
                    this.Text24,
                    this.Text25,
                    this.Text26,
                    this.Text28,
                    this.Text30});
            // Each chart's Series collection is emptied and refilled with three series. These are
            // the same objects whose Chart back-references were set above.
            this.Chart2.Series.Clear();
            this.Chart2.Series.AddRange(new Stimulsoft.Report.Chart.IStiSeries[] {
                    this.Item49,
                    this.Item50,
                    this.Item51});
            this.Chart1.Series.Clear();
            this.Chart1.Series.AddRange(new Stimulsoft.Report.Chart.IStiSeries[] {
                    this.Item53,
                    this.Item54,
                    this.Item55});
            // DataBand1 ends up holding both charts, with Chart2 listed before Chart1.
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Chart2,
                    this.Chart1});
            // Page1 holds six bands, listed in this order with PageFooterBand1 first and DataBand1
            // last.
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.PageFooterBand1,
                    this.ReportTitleBand2,
                    this.HeaderBand1,
                    this.Datasp_venEstadisticasPorVendedor,
                    this.FooterBand1,
                    this.DataBand1});
            // After this the report has exactly one page.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
                    this.Page1});
            // Each data source first gets its column definitions and is then added to DataSources.
            // Every column repeats its name in all three string arguments and gives a CLR type.
            // imagen1 is the only column in this method typed as byte[].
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
            this.DataSources.Add(this.sp_Registro_Sel);
            // DatosVendedor and venVendedores declare the same ten column names with different
            // types. codven and codloc are int here but long in venVendedores, and comision is
            // decimal here but string there. Code that reads these columns must use the type of
            // the source it reads from.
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
            this.DataSources.Add(this.DatosVendedor);
            // venSucursales declares only codsuc and nomsuc. DatosSucursal also declares both,
            // with the same types, int and string.
            this.venSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.DataSources.Add(this.venSucursales);
            // Declares codven and codloc as long and comision as string. These types differ from
            // the same columns in DatosVendedor above.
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
            this.DataSources.Add(this.venVendedores);
            // Holds three int counts (totcot, totped, totven), the seller's codven and nomven, and
            // three decimal sums (sumcot, sumped, sumven). Counts and amounts therefore have
            // different numeric types.
            this.sp_venEstadisticasPorVendedor.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("totcot", "totcot", "totcot", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("totped", "totped", "totped", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("totven", "totven", "totven", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("sumcot", "sumcot", "sumcot", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("sumped", "sumped", "sumped", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("sumven", "sumven", "sumven", typeof(decimal))});
            // The source gets two parameters, @fecini and @fecfin. Both are constructed with the
            // same two numeric arguments.
            this.sp_venEstadisticasPorVendedor.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 34, 200),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 34, 200)});
            this.DataSources.Add(this.sp_venEstadisticasPorVendedor);
            // The source type is set after it is added to DataSources. This marks its command as a
            // stored procedure rather than plain query text.
            this.sp_venEstadisticasPorVendedor.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // Declares nine columns. comsuc, ciusuc and regsuc are int, while ciudad is a string.
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("dirsuc", "dirsuc", "dirsuc", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("comsuc", "comsuc", "comsuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ciusuc", "ciusuc", "ciusuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("regsuc", "regsuc", "regsuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codigosii", "codigosii", "codigosii", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("correlativo", "correlativo", "correlativo", typeof(int))});
            this.DataSources.Add(this.DatosSucursal);
            // Registers one SQL database in the dictionary, passing the same string as its name
            // and alias, then a connection string and a boolean flag. Integrated Security=False
            // means the connection uses the user ID given in the connection string, not Windows
            // credentials. Connect Timeout=100 sets, in seconds, how long an attempt to open the
            // connection may take.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Connect Timeout=100;Initial Catalog=SALESDB;Integrated Security=False;" +
                                "User ID=<user>;Data Source=dbserver.example,49172;Per" +
                                "sist Security Info=False", false));
            // Each of the six sources gets its own Connecting handler, named Get plus the source
            // name plus _SqlCommand. The handlers are attached only after every source and the
            // database have been registered.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.DatosVendedor.Connecting += new System.EventHandler(this.GetDatosVendedor_SqlCommand);
            this.venSucursales.Connecting += new System.EventHandler(this.GetvenSucursales_SqlCommand);
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            this.sp_venEstadisticasPorVendedor.Connecting += new System.EventHandler(this.Getsp_venEstadisticasPorVendedor_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
        }
    }
}
