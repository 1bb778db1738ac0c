/*
 * Builds a Stimulsoft report of monthly net sales for one year. The report lists one row per month
 * with its net amount, then draws the same figures as a column chart. The constructor runs
 * InitializeComponent, which registers the report variables, builds the page layout, declares the
 * SQL data sources and hooks each source's Connecting event to a method below. Those methods set
 * the SQL text and copy parameter values from the public fields, so the fields must hold their
 * final values before the data sources connect. During rendering the GetValue handlers build the
 * text of each field, and EndRender fills in the page counter.
 */
namespace Reports
{
    /// <summary>
    /// Report definition whose public fields act as the report variables. The GetValue and
    /// Connecting handlers read those fields when rendering and when loading data.
    /// </summary>
    public class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// All setup is done in InitializeComponent. A new instance already has default variable
        /// values, layout and data sources, so a caller only needs to overwrite fields and render.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Start of the date range. It defaults to the first day of the current month (DateSerial
        /// of the current year and month, day 1). It is bound to the start-date parameter of
        /// sp_cotInformeporSucursal, Cotizaciones, Pedidos and Facturado.
        /// </summary>
        public System.DateTime FECINI;
        
        /// <summary>
        /// End of the date range, defaulting to Today. It is bound to the end-date parameter of the
        /// same four sources as FECINI, and those queries compare it inclusively with BETWEEN.
        /// </summary>
        public System.DateTime FECFIN;
        
        public int Sucursales;
        
        public string RutEmpresa;
        
        public int Vendedores;
        
        public bool MostrarRotulo;
        
        public long ano;
        
        /// <summary>
        /// Controls the detail rows. When it is false, Datasp_VenVentaspormes_Conditions disables
        /// the data band on each pass, so only the title, chart and footers print. Its default is
        /// false.
        /// </summary>
        public bool Detalle;
        
        public long unineg;
        
        public long analisis;
        
        public int vendedorUsuario;
        
        /// <summary>
        /// The single page of the report: landscape A4, 29.7 by 21 cm, with 1 cm margins. Its
        /// Components collection holds the page footer, title band, data band and footer band, in
        /// that order.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Page1;
        
        /// <summary>
        /// Holds only Text4, the render time. It is placed at the bottom of the layout.
        /// </summary>
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        
        public Stimulsoft.Report.Components.StiText Text4;
        
        /// <summary>
        /// Title band at the top of the page. It holds Text1 (title), Text6 (today's date,
        /// right-aligned), Text2 (branch name) and Text8 (filter names).
        /// </summary>
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
        
        public Stimulsoft.Report.Components.StiText Text1;
        
        public Stimulsoft.Report.Components.StiText Text6;
        
        public Stimulsoft.Report.Components.StiText Text2;
        
        public Stimulsoft.Report.Components.StiText Text8;
        
        /// <summary>
        /// Data band that repeats once per row of sp_VenVentaspormes. It shows the month
        /// description and the net amount, and its BeforePrint runs the Detalle check.
        /// </summary>
        public Stimulsoft.Report.Components.StiDataBand Datasp_VenVentaspormes;
        
        public Stimulsoft.Report.Components.StiText Datasp_VenVentaspormes_MES;
        
        public Stimulsoft.Report.Components.StiText Datasp_VenVentaspormes_Neto;
        
        /// <summary>
        /// Footer band after the data band, 16.2 cm high. It holds Chart1 and the page counter
        /// Text3, so the chart is drawn once after all detail rows.
        /// </summary>
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        
        /// <summary>
        /// Clustered column chart with its only series, Item29. The chart has GrowToHeight set, so
        /// it can stretch to fill the footer band.
        /// </summary>
        public Stimulsoft.Report.Chart.StiChart Chart1;
        
        public Stimulsoft.Report.Chart.StiClusteredColumnArea Chart1_Area;
        
        public Stimulsoft.Report.Chart.StiLegend Chart1_Legend;
        
        /// <summary>
        /// The one chart series. It takes its X arguments from sp_VenVentaspormes.MES_DESC and its
        /// column heights from sp_VenVentaspormes.Neto. Negative values are drawn with a Firebrick
        /// brush.
        /// </summary>
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item29;
        
        public Stimulsoft.Report.Chart.StiCenterAxisLabels Item29_SeriesLabels;
        
        public Stimulsoft.Report.Chart.StiSeriesTopN Item29_TopN;
        
        public Stimulsoft.Report.Chart.StiTrendLineNone Item29_TrendLine;
        
        public Stimulsoft.Report.Chart.StiInsideEndAxisLabels Chart1_SeriesLabels;
        
        public Stimulsoft.Report.Chart.StiChartTable Chart1_Table;
        
        /// <summary>
        /// Page counter in the footer band. It first prints a placeholder, and EndRender later
        /// swaps in the real "page N of M" text.
        /// </summary>
        public Stimulsoft.Report.Components.StiText Text3;
        
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        
        /// <summary>
        /// Each data-source field below is created in InitializeComponent, added to
        /// Dictionary.DataSources and given a Connecting handler. The handler supplies its SQL text
        /// and parameter values.
        /// </summary>
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;
        
        public Report.DatosVendedorDataSource DatosVendedor;
        
        public Report.venSucursalesDataSource venSucursales;
        
        public Report.sp_cotInformeporSucursalDataSource sp_cotInformeporSucursal;
        
        public Report.CotizacionesDataSource Cotizaciones;
        
        public Report.PedidosDataSource Pedidos;
        
        public Report.FacturadoDataSource Facturado;
        
        public Report.venVendedoresDataSource venVendedores;
        
        /// <summary>
        /// The data source behind the detail band and the chart. It is loaded from a stored
        /// procedure that takes the year, branch, business unit, analysis and salesperson filters.
        /// </summary>
        public Report.sp_VenVentaspormesDataSource sp_VenVentaspormes;
        
        /// <summary>
        /// List of distinct years with sales documents. It is only the value list for the ano
        /// prompt.
        /// </summary>
        public Report.anosDataSource anos;
        
        /// <summary>
        /// Row for the selected branch. Its nomsuc is printed by Text2 in the title band.
        /// </summary>
        public Report.DatosSucursalDataSource DatosSucursal;
        
        public Report.ConAnalisisDataSource ConAnalisis;
        
        public Report.ConUnidadNegocioDataSource ConUnidadNegocio;
        
        /// <summary>
        /// One-row source with the display names of the analysis and business-unit filters. Text8
        /// reads it.
        /// </summary>
        public Report.datosfiltroDataSource datosfiltro;
        
        #region S> StiEvents_ComponentEvent
        /// <summary>
        /// Render time in the page footer. The Time value passes through CheckExcelValue and is
        /// then formatted with the "T" long-time pattern set on Text4.
        /// </summary>
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text4.TextFormat.Format(CheckExcelValue(sender, this.Time));
        }
        
        /// <summary>
        /// Title text. The ano field is converted with ToString and appended to the fixed Spanish
        /// prefix. A trailing CRLF adds an empty second line inside the 0.92 cm high box, which is
        /// vertically centred.
        /// </summary>
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = (("Ventas Mensuales " + ToString(sender, this.ano, true)) 
                        + "\r\n");
        }
        
        /// <summary>
        /// Today's date, formatted with the "D" long-date pattern configured for Text6.
        /// </summary>
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text6.TextFormat.Format(CheckExcelValue(sender, this.Today));
        }
        
        /// <summary>
        /// Reads nomsuc from the current row of DatosSucursal. That source returns the
        /// priSucursales row whose codsuc equals Sucursales. With no matching row, the value comes
        /// from an empty source.
        /// </summary>
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.DatosSucursal.nomsuc, true);
        }
        
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = (((" Analisis:" + ToString(sender, this.datosfiltro.nomanalisis, true)) 
                        + "    U.Negocio:") 
                        + ToString(sender, this.datosfiltro.nomunineg, true));
        }
        
        /// <summary>
        /// BeforePrint handler of the data band, so it runs each time the band is about to print a
        /// row. Because sender is the band itself, turning it off hides the month and net texts it
        /// contains.
        /// </summary>
        private void Datasp_VenVentaspormes_Conditions(object sender, System.EventArgs e)
        {
            // Only the false case changes anything. With Detalle true, the row keeps the
            // transparent brush and no-border look set in InitializeComponent.
            if ((this.Detalle == false))
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        /// <summary>
        /// Month label of the current sp_VenVentaspormes row. The same column feeds the chart's X
        /// axis through ArgumentDataColumn.
        /// </summary>
        public void Datasp_VenVentaspormes_MES__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.sp_VenVentaspormes.MES_DESC, true);
        }
        
        /// <summary>
        /// Net amount of the current row. Neto is read as long, passed through CheckExcelValue,
        /// then formatted by the currency format service set on this component in
        /// InitializeComponent.
        /// </summary>
        public void Datasp_VenVentaspormes_Neto__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Datasp_VenVentaspormes_Neto.TextFormat.Format(CheckExcelValue(sender, this.sp_VenVentaspormes.Neto));
        }
        
        /// <summary>
        /// Legend and series title. For example, ano = 5 would produce "Año 5". This ToString
        /// overload takes no sender, unlike the text handlers.
        /// </summary>
        public void Item29__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
        {
            e.Value = ("Año " + ToString(this.ano));
        }
        
        /// <summary>
        /// Total page count is not known while a page is rendering. So this returns the literal
        /// placeholder and sets StoreToPrinted, which keeps the component available for the
        /// end-of-render pass.
        /// </summary>
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Called after rendering, when PageNofM can report the final total. Without it the
        /// placeholder text would stay on the pages.
        /// </summary>
        public string Text3_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return ToString(sender, this.PageNofM, true);
        }
        
        /// <summary>
        /// Runs once when the whole report has finished rendering. It gives Text3 the
        /// Text3_GetValue_End delegate, so the stored placeholder is replaced with the real page
        /// counter.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text3)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text3_GetValue_End));
        }
        #endregion

        /// <summary>
        /// Builds the report in a fixed sequence. First it creates the data source objects and
        /// registers the variables with their defaults and prompt lists. Next it creates each
        /// component, styles it and links it to its parent. The components are then put into their
        /// band collections, and the page is added to Pages. After that it declares each data
        /// source's columns and parameters, registers the one SQL database they all name, and hooks
        /// each Connecting handler. Handlers added to GetValue, BeforePrint and EndRender decide
        /// what the text fields show.
        /// </summary>
        private void InitializeComponent()
        {
            this.datosfiltro = new Report.datosfiltroDataSource();
            this.ConUnidadNegocio = new Report.ConUnidadNegocioDataSource();
            this.ConAnalisis = new Report.ConAnalisisDataSource();
            this.DatosSucursal = new Report.DatosSucursalDataSource();
            this.anos = new Report.anosDataSource();
            this.sp_VenVentaspormes = new Report.sp_VenVentaspormesDataSource();
            this.venVendedores = new Report.venVendedoresDataSource();
            this.Facturado = new Report.FacturadoDataSource();
            this.Pedidos = new Report.PedidosDataSource();
            this.Cotizaciones = new Report.CotizacionesDataSource();
            this.sp_cotInformeporSucursal = new Report.sp_cotInformeporSucursalDataSource();
            this.venSucursales = new Report.venSucursalesDataSource();
            this.DatosVendedor = new Report.DatosVendedorDataSource();
            this.sp_Registro_Sel = new Report.sp_Registro_SelDataSource();
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "FECINI", "Desde", "", typeof(System.DateTime), "DateSerial(Year(DateTime.Now), Month(DateTime.Now) + 0, 1)", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Expression, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "FECFIN", "Hasta", "", typeof(System.DateTime), "Today", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Expression, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Sucursales", "Sucursales", "", typeof(int), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, true, new Stimulsoft.Report.Dictionary.StiDialogInfo(Stimulsoft.Report.Dictionary.StiDateTimeType.DateAndTime, "", false, "venSucursales.codsuc", "venSucursales.nomsuc")));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "RutEmpresa", "RutEmpresa", "", typeof(string), "12345678", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Vendedores", "Vendedores", "", typeof(int), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, true, new Stimulsoft.Report.Dictionary.StiDialogInfo(Stimulsoft.Report.Dictionary.StiDateTimeType.DateAndTime, "", false, "venVendedores.codven", "venVendedores.nomven")));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "MostrarRotulo", "Mostrar Rotulos", "Mostrar Rotulos", typeof(bool), "false", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "ano", "Año ", "", typeof(long), "Year(Today)", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Expression, true, new Stimulsoft.Report.Dictionary.StiDialogInfo(Stimulsoft.Report.Dictionary.StiDateTimeType.DateAndTime, "", false, "anos.ano", "anos.ano")));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Detalle", "Detalle", "", typeof(bool), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Expression, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "unineg", "U.Negocio", "", typeof(long), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, true, new Stimulsoft.Report.Dictionary.StiDialogInfo(Stimulsoft.Report.Dictionary.StiDateTimeType.DateAndTime, "", false, "ConUnidadNegocio.idUniNeg", "ConUnidadNegocio.descripcion")));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "analisis", "Analisis", "", typeof(long), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, true, new Stimulsoft.Report.Dictionary.StiDialogInfo(Stimulsoft.Report.Dictionary.StiDateTimeType.DateAndTime, "", false, "ConAnalisis.codigoAnalisis", "ConAnalisis.descripcion")));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "vendedorUsuario", "vendedorUsuario", "", typeof(int), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.NeedsCompiling = false;
            this.FECINI = Stimulsoft.Report.Dictionary.StiFunctionsDate.DateSerial(Stimulsoft.Report.Dictionary.StiFunctionsDate.Year(System.DateTime.Now), Stimulsoft.Report.Dictionary.StiFunctionsDate.Month(System.DateTime.Now), 1L);
            this.FECFIN = this.Today;
            this.Sucursales = 0;
            this.RutEmpresa = "12345678";
            this.Vendedores = 0;
            this.MostrarRotulo = false;
            this.ano = Stimulsoft.Report.Dictionary.StiFunctionsDate.Year(this.Today);
            this.Detalle = false;
            this.unineg = 0L;
            this.analisis = 0L;
            this.vendedorUsuario = 0;
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReferencedAssemblies = new string[] {
                    "System.Dll",
                    "System.Drawing.Dll",
                    "System.Windows.Forms.Dll",
                    "System.Data.Dll",
                    "System.Xml.Dll",
                    "Stimulsoft.Controls.Dll",
                    "Stimulsoft.Base.Dll",
                    "Stimulsoft.Report.Dll"};
            this.ReportAlias = "Report";
            this.ReportChanged = new System.DateTime(2022, 12, 5, 18, 0, 46, 597);
            this.ReportCreated = new System.DateTime(2012, 11, 20, 9, 34, 14, 0);
            this.ReportFile = "C:\\Users\\usuario\\Desktop\\VenVentasMensuales.mrt";
            this.ReportGuid = "ea974841f8c24a9187343dd4345b1dc4";
            this.ReportName = "Report";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ReportVersion = "2012.3.1500";
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Page1 = new Stimulsoft.Report.Components.StiPage();
            this.Page1.Guid = "ff52ddec448842898e53983cad223b47";
            this.Page1.LargeHeight = true;
            this.Page1.Name = "Page1";
            this.Page1.Orientation = Stimulsoft.Report.Components.StiPageOrientation.Landscape;
            this.Page1.PageHeight = ((double)(21));
            this.Page1.PageWidth = ((double)(29.7));
            this.Page1.PaperSize = System.Drawing.Printing.PaperKind.A4;
            this.Page1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 2, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Page1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageFooterBand1 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 75.4, 27.7, 0.6);
            this.PageFooterBand1.Name = "PageFooterBand1";
            this.PageFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.2, 0, 1.6, 0.4);
            this.Text4.Guid = "c106b63be151490cb39952f6d96eaf31";
            this.Text4.Name = "Text4";
            this.Text4.GetValue += this.Text4__GetValue;
            this.Text4.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text4.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text4.Indicator = null;
            this.Text4.Interaction = null;
            this.Text4.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text4.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            this.Text4.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
            this.Text4.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.PageFooterBand1.Guid = null;
            this.PageFooterBand1.Interaction = null;
            this.ReportTitleBand2 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.4, 27.7, 1.71);
            this.ReportTitleBand2.Guid = "466c815577e24d08992f4b173791c9aa";
            this.ReportTitleBand2.Name = "ReportTitleBand2";
            this.ReportTitleBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 27.51, 0.92);
            this.Text1.Guid = "4e6b5703779a461f8ca9ae7420911d16";
            this.Text1.Name = "Text1";
            this.Text1.GetValue += this.Text1__GetValue;
            this.Text1.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1.Font = new System.Drawing.Font("Arial", 24F);
            this.Text1.Indicator = null;
            this.Text1.Interaction = null;
            this.Text1.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            this.Text1.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0.2, 5.4, 0.6);
            this.Text6.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text6.Name = "Text6";
            this.Text6.GetValue += this.Text6__GetValue;
            this.Text6.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text6.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text6.Font = new System.Drawing.Font("Arial", 9F);
            this.Text6.Guid = null;
            this.Text6.Indicator = null;
            this.Text6.Interaction = null;
            this.Text6.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text6.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(102)))), ((int)(((byte)(77)))), ((int)(((byte)(38))))));
            this.Text6.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
            this.Text6.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.2, 1, 4.2, 0.6);
            this.Text2.Guid = "2035ac53b5f34704a362cc6a77c7f15c";
            this.Text2.Name = "Text2";
            this.Text2.GetValue += this.Text2__GetValue;
            this.Text2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text2.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text2.Indicator = null;
            this.Text2.Interaction = null;
            this.Text2.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Text2.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.2, 0.4, 12, 0.4);
            this.Text8.Guid = "0de15977a7ee458185a9401b5cda63da";
            this.Text8.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text8.Name = "Text8";
            this.Text8.GetValue += this.Text8__GetValue;
            this.Text8.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text8.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text8.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text8.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text8.Indicator = null;
            this.Text8.Interaction = null;
            this.Text8.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text8.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            this.Text8.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.ReportTitleBand2.Interaction = null;
            this.Datasp_VenVentaspormes = new Stimulsoft.Report.Components.StiDataBand();
            this.Datasp_VenVentaspormes.CanShrink = true;
            this.Datasp_VenVentaspormes.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 2.91, 27.7, 0.8);
            this.Datasp_VenVentaspormes.BeforePrint += this.Datasp_VenVentaspormes_Conditions;
            this.Datasp_VenVentaspormes.DataSourceName = "sp_VenVentaspormes";
            this.Datasp_VenVentaspormes.Name = "Datasp_VenVentaspormes";
            this.Datasp_VenVentaspormes.Sort = new string[0];
            this.Datasp_VenVentaspormes.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_VenVentaspormes.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Datasp_VenVentaspormes.BusinessObjectGuid = null;
            this.Datasp_VenVentaspormes_MES = new Stimulsoft.Report.Components.StiText();
            this.Datasp_VenVentaspormes_MES.CanGrow = true;
            this.Datasp_VenVentaspormes_MES.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.4, 0, 2.8, 0.4);
            this.Datasp_VenVentaspormes_MES.Name = "Datasp_VenVentaspormes_MES";
            this.Datasp_VenVentaspormes_MES.GetValue += this.Datasp_VenVentaspormes_MES__GetValue;
            this.Datasp_VenVentaspormes_MES.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.Datasp_VenVentaspormes_MES.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Datasp_VenVentaspormes_MES.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_VenVentaspormes_MES.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Datasp_VenVentaspormes_MES.Font = new System.Drawing.Font("Arial", 8F);
            this.Datasp_VenVentaspormes_MES.Guid = null;
            this.Datasp_VenVentaspormes_MES.Indicator = null;
            this.Datasp_VenVentaspormes_MES.Interaction = null;
            this.Datasp_VenVentaspormes_MES.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Datasp_VenVentaspormes_MES.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Datasp_VenVentaspormes_MES.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.Datasp_VenVentaspormes_Neto = new Stimulsoft.Report.Components.StiText();
            this.Datasp_VenVentaspormes_Neto.CanGrow = true;
            this.Datasp_VenVentaspormes_Neto.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6, 0, 3.8, 0.4);
            this.Datasp_VenVentaspormes_Neto.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Datasp_VenVentaspormes_Neto.Name = "Datasp_VenVentaspormes_Neto";
            this.Datasp_VenVentaspormes_Neto.GetValue += this.Datasp_VenVentaspormes_Neto__GetValue;
            this.Datasp_VenVentaspormes_Neto.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Datasp_VenVentaspormes_Neto.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_VenVentaspormes_Neto.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Datasp_VenVentaspormes_Neto.Font = new System.Drawing.Font("Arial", 8F);
            this.Datasp_VenVentaspormes_Neto.Guid = null;
            this.Datasp_VenVentaspormes_Neto.Indicator = null;
            this.Datasp_VenVentaspormes_Neto.Interaction = null;
            this.Datasp_VenVentaspormes_Neto.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Datasp_VenVentaspormes_Neto.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.Datasp_VenVentaspormes_Neto.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCurrencyFormatService(((int)(0)), ((int)(0)), ".", ((int)(2)), ",", ((int)(3)), "$", true, true, " ");
            this.Datasp_VenVentaspormes_Neto.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.Datasp_VenVentaspormes.Guid = null;
            this.Datasp_VenVentaspormes.Interaction = null;
            this.Datasp_VenVentaspormes.MasterComponent = null;
            this.FooterBand1 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 4.51, 27.7, 16.2);
            this.FooterBand1.Name = "FooterBand1";
            this.FooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Chart1 = new Stimulsoft.Report.Chart.StiChart();
            this.Chart1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.4, 0.09, 26.8, 12.7);
            this.Chart1.CustomStyleName = "";
            this.Chart1.GrowToHeight = true;
            this.Chart1.Name = "Chart1";
            this.Chart1.Sort = new string[0];
            this.Chart1_Area = new Stimulsoft.Report.Chart.StiClusteredColumnArea();
            this.Chart1_Area.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Area.Brush = new Stimulsoft.Base.Drawing.StiGradientBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255))))), System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255))))), 90F);
            this.Chart1_Area.GridLinesHor = new Stimulsoft.Report.Chart.StiGridLinesHor(System.Drawing.Color.FromArgb(((int)(((byte)(100)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), Stimulsoft.Base.Drawing.StiPenStyle.Dot, true, System.Drawing.Color.FromArgb(((int)(((byte)(100)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), Stimulsoft.Base.Drawing.StiPenStyle.Dot, false, 0, true);
            this.Chart1_Area.GridLinesHorRight = new Stimulsoft.Report.Chart.StiGridLinesHor(System.Drawing.Color.Silver, Stimulsoft.Base.Drawing.StiPenStyle.Dot, false, System.Drawing.Color.Gainsboro, Stimulsoft.Base.Drawing.StiPenStyle.Dot, false, 0, true);
            this.Chart1_Area.GridLinesVert = new Stimulsoft.Report.Chart.StiGridLinesVert(System.Drawing.Color.FromArgb(((int)(((byte)(100)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), Stimulsoft.Base.Drawing.StiPenStyle.Dot, true, System.Drawing.Color.FromArgb(((int)(((byte)(100)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), Stimulsoft.Base.Drawing.StiPenStyle.Dot, false, 0, true);
            this.Chart1_Area.InterlacingHor = new Stimulsoft.Report.Chart.StiInterlacingHor(new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(10)))), ((int)(((byte)(138)))), ((int)(((byte)(136)))), ((int)(((byte)(125)))))), true, true);
            this.Chart1_Area.InterlacingVert = new Stimulsoft.Report.Chart.StiInterlacingVert(new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(10)))), ((int)(((byte)(138)))), ((int)(((byte)(136)))), ((int)(((byte)(125)))))), true, true);
            this.Chart1_Area.XAxis = new Stimulsoft.Report.Chart.StiXBottomAxis(new Stimulsoft.Report.Chart.StiAxisLabels("", "", "", 90, new System.Drawing.Font("Tahoma", 8F), true, Stimulsoft.Report.Chart.StiLabelsPlacement.OneLine, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 0, Stimulsoft.Report.Chart.StiMarkerAlignment.Center, 0, true, false), new Stimulsoft.Report.Chart.StiAxisRange(true, 0D, 0D), new Stimulsoft.Report.Chart.StiAxisTitle(new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold), "", System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), true, System.Drawing.StringAlignment.Center, Stimulsoft.Report.Chart.StiDirection.LeftToRight, true), new Stimulsoft.Report.Chart.StiAxisTicks(true, 5, false, 2, 4, 0, 5), new Stimulsoft.Report.Chart.StiAxisInteraction(false, true), Stimulsoft.Report.Chart.StiArrowStyle.None, Stimulsoft.Base.Drawing.StiPenStyle.Solid, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 1, true, true, Stimulsoft.Report.Chart.StiShowXAxis.Both, false, true, new Stimulsoft.Report.Chart.StiAxisDateTimeStep(Stimulsoft.Report.Chart.StiTimeDateStep.None, 1), false);
            this.Chart1_Area.XTopAxis = new Stimulsoft.Report.Chart.StiXTopAxis(new Stimulsoft.Report.Chart.StiAxisLabels("", "", "", 0, new System.Drawing.Font("Tahoma", 8F), true, Stimulsoft.Report.Chart.StiLabelsPlacement.OneLine, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 0, Stimulsoft.Report.Chart.StiMarkerAlignment.Center, 0, true, false), new Stimulsoft.Report.Chart.StiAxisRange(true, 0D, 0D), new Stimulsoft.Report.Chart.StiAxisTitle(new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold), "", System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), true, System.Drawing.StringAlignment.Center, Stimulsoft.Report.Chart.StiDirection.LeftToRight, true), new Stimulsoft.Report.Chart.StiAxisTicks(true, 5, false, 2, 4, 0, 5), new Stimulsoft.Report.Chart.StiAxisInteraction(false, true), Stimulsoft.Report.Chart.StiArrowStyle.None, Stimulsoft.Base.Drawing.StiPenStyle.Solid, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 1, false, true, false, true, false);
            this.Chart1_Area.YAxis = new Stimulsoft.Report.Chart.StiYLeftAxis(new Stimulsoft.Report.Chart.StiAxisLabels("C", "", "", 0, new System.Drawing.Font("Tahoma", 8F), true, Stimulsoft.Report.Chart.StiLabelsPlacement.OneLine, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 0, Stimulsoft.Report.Chart.StiMarkerAlignment.Center, 0, true, false), new Stimulsoft.Report.Chart.StiAxisRange(true, 0D, 0D), new Stimulsoft.Report.Chart.StiAxisTitle(new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold), "", System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), true, System.Drawing.StringAlignment.Center, Stimulsoft.Report.Chart.StiDirection.BottomToTop, true), new Stimulsoft.Report.Chart.StiAxisTicks(true, 5, false, 2, 4, 0, 5), new Stimulsoft.Report.Chart.StiAxisInteraction(false, true), Stimulsoft.Report.Chart.StiArrowStyle.None, Stimulsoft.Base.Drawing.StiPenStyle.Solid, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 1, true, true, Stimulsoft.Report.Chart.StiShowYAxis.Both, true, false);
            this.Chart1_Area.YRightAxis = new Stimulsoft.Report.Chart.StiYRightAxis(new Stimulsoft.Report.Chart.StiAxisLabels("", "", "", 0, new System.Drawing.Font("Tahoma", 8F), true, Stimulsoft.Report.Chart.StiLabelsPlacement.OneLine, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 0, Stimulsoft.Report.Chart.StiMarkerAlignment.Left, 0, true, false), new Stimulsoft.Report.Chart.StiAxisRange(true, 0D, 0D), new Stimulsoft.Report.Chart.StiAxisTitle(new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold), "", System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), true, System.Drawing.StringAlignment.Center, Stimulsoft.Report.Chart.StiDirection.TopToBottom, true), new Stimulsoft.Report.Chart.StiAxisTicks(true, 5, false, 2, 4, 0, 5), new Stimulsoft.Report.Chart.StiAxisInteraction(false, true), Stimulsoft.Report.Chart.StiArrowStyle.None, Stimulsoft.Base.Drawing.StiPenStyle.Solid, System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75))))), 1, false, true, true, false);
            this.Chart1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Chart1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255))))));
            this.Chart1.Guid = null;
            this.Chart1.Interaction = null;
            this.Chart1_Legend = new Stimulsoft.Report.Chart.StiLegend();
            this.Chart1_Legend.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Legend.HorAlignment = Stimulsoft.Report.Chart.StiLegendHorAlignment.LeftOutside;
            this.Chart1_Legend.LabelsColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Legend.MarkerSize = new System.Drawing.Size(10, 10);
            this.Chart1_Legend.TitleColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Legend.Brush = new Stimulsoft.Base.Drawing.StiGradientBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255))))), System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(245))))), 90F);
            this.Chart1_Legend.Font = new System.Drawing.Font("Arial", 8F);
            this.Chart1_Legend.TitleFont = new System.Drawing.Font("Arial", 14F, System.Drawing.FontStyle.Bold);
            this.Chart1.MasterComponent = null;
            this.Item29 = new Stimulsoft.Report.Chart.StiClusteredColumnSeries();
            this.Item29.ArgumentDataColumn = "sp_VenVentaspormes.MES_DESC";
            this.Item29.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(0)))), ((int)(((byte)(29)))), ((int)(((byte)(89)))));
            this.Item29.GetTitle += this.Item29__GetTitle;
            this.Item29.ValueDataColumn = "sp_VenVentaspormes.Neto";
            this.Item29.Brush = new Stimulsoft.Base.Drawing.StiGradientBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(79)))), ((int)(((byte)(129)))), ((int)(((byte)(189))))), System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(29)))), ((int)(((byte)(79)))), ((int)(((byte)(139))))), 0F);
            this.Item29.BrushNegative = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Firebrick);
            this.Item29.DrillDownPageGuid = null;
            this.Item29_SeriesLabels = new Stimulsoft.Report.Chart.StiCenterAxisLabels();
            this.Item29_SeriesLabels.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Item29_SeriesLabels.LabelColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Item29_SeriesLabels.MarkerSize = new System.Drawing.Size(8, 6);
            this.Item29_SeriesLabels.ValueTypeSeparator = "-";
            this.Item29_SeriesLabels.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(238)))), ((int)(((byte)(236)))), ((int)(((byte)(225))))));
            this.Item29_SeriesLabels.Font = new System.Drawing.Font("Arial", 7F);
            this.Item29_TopN = new Stimulsoft.Report.Chart.StiSeriesTopN();
            this.Item29_TrendLine = new Stimulsoft.Report.Chart.StiTrendLineNone();
            this.Item29_TrendLine.LineColor = System.Drawing.Color.Black;
            this.Item29_TrendLine.ShowShadow = true;
            this.Chart1_SeriesLabels = new Stimulsoft.Report.Chart.StiInsideEndAxisLabels();
            this.Chart1_SeriesLabels.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_SeriesLabels.Format = "C";
            this.Chart1_SeriesLabels.LabelColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_SeriesLabels.MarkerSize = new System.Drawing.Size(8, 6);
            this.Chart1_SeriesLabels.ValueTypeSeparator = "-";
            this.Chart1_SeriesLabels.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(238)))), ((int)(((byte)(236)))), ((int)(((byte)(225))))));
            this.Chart1_SeriesLabels.Font = new System.Drawing.Font("Arial", 7F);
            this.Chart1.Style = new Stimulsoft.Report.Chart.StiStyle09();
            this.Chart1_Table = new Stimulsoft.Report.Chart.StiChartTable();
            this.Chart1_Table.GridLineColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Table.TextColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))));
            this.Chart1_Table.Font = new System.Drawing.Font("Tahoma", 8F);
            this.Chart1.Title = new Stimulsoft.Report.Chart.StiChartTitle(new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold), "", new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(88)))), ((int)(((byte)(86)))), ((int)(((byte)(75)))))), true, System.Drawing.StringAlignment.Center, Stimulsoft.Report.Chart.StiChartTitleDock.Top, 2, false, true);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(25.8, 14.09, 1.8, 0.4);
            this.Text3.Name = "Text3";
            this.Text3.GetValue += this.Text3__GetValue;
            this.Text3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text3.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text3.Guid = null;
            this.Text3.Indicator = null;
            this.Text3.Interaction = null;
            this.Text3.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text3.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(193)))), ((int)(((byte)(152)))), ((int)(((byte)(89))))));
            this.Text3.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.FooterBand1.Guid = null;
            this.FooterBand1.Interaction = null;
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0))))));
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            this.PageFooterBand1.Page = this.Page1;
            this.PageFooterBand1.Parent = this.Page1;
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.PageFooterBand1;
            this.ReportTitleBand2.Page = this.Page1;
            this.ReportTitleBand2.Parent = this.Page1;
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.ReportTitleBand2;
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.ReportTitleBand2;
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.ReportTitleBand2;
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.ReportTitleBand2;
            this.Datasp_VenVentaspormes.Page = this.Page1;
            this.Datasp_VenVentaspormes.Parent = this.Page1;
            this.Datasp_VenVentaspormes_MES.Page = this.Page1;
            this.Datasp_VenVentaspormes_MES.Parent = this.Datasp_VenVentaspormes;
            this.Datasp_VenVentaspormes_Neto.Page = this.Page1;
            this.Datasp_VenVentaspormes_Neto.Parent = this.Datasp_VenVentaspormes;
            this.FooterBand1.Page = this.Page1;
            this.FooterBand1.Parent = this.Page1;
            this.Chart1.Area = this.Chart1_Area;
            this.Chart1.Legend = this.Chart1_Legend;
            this.Chart1.Page = this.Page1;
            this.Chart1.Parent = this.FooterBand1;
            this.Chart1.SeriesLabels = this.Chart1_SeriesLabels;
            this.Chart1.Table = this.Chart1_Table;
            this.Chart1_Area.Chart = this.Chart1;
            this.Chart1_Legend.Chart = this.Chart1;
            this.Item29.Chart = this.Chart1;
            this.Item29.SeriesLabels = this.Item29_SeriesLabels;
            this.Item29.TopN = this.Item29_TopN;
            this.Item29.TrendLine = this.Item29_TrendLine;
            this.Item29_SeriesLabels.Chart = this.Chart1;
            this.Chart1_SeriesLabels.Chart = this.Chart1;
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.FooterBand1;
            this.EndRender += this.ReportWordsToEnd__EndRender;
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text4});
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text1,
                    this.Text6,
                    this.Text2,
                    this.Text8});
            this.Datasp_VenVentaspormes.Components.Clear();
            this.Datasp_VenVentaspormes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Datasp_VenVentaspormes_MES,
                    this.Datasp_VenVentaspormes_Neto});
            this.Chart1.Series.Clear();
            this.Chart1.Series.AddRange(new Stimulsoft.Report.Chart.IStiSeries[] {
                    this.Item29});
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Chart1,
                    this.Text3});
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.PageFooterBand1,
                    this.ReportTitleBand2,
                    this.Datasp_VenVentaspormes,
                    this.FooterBand1});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
                    this.Page1});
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
            this.sp_Registro_Sel.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@rutemp", ((int)(System.Data.SqlDbType.VarChar)), ((int)(20)))});
            this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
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
            this.DatosVendedor.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codven", ((int)(System.Data.SqlDbType.Int)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.DatosVendedor);
            this.venSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.Dictionary.DataSources.Add(this.venSucursales);
            this.sp_cotInformeporSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codbod", "codbod", "codbod", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("dir_des", "dir_des", "dir_des", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("com_des", "com_des", "com_des", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ciu_des", "ciu_des", "ciu_des", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("exento", "exento", "exento", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("mon_iva", "mon_iva", "mon_iva", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("mon_exento", "mon_exento", "mon_exento", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("totimpadi", "totimpadi", "totimpadi", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("motivo", "motivo", "motivo", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_termino", "fecha_termino", "fecha_termino", typeof(System.DateTime)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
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
                    new Stimulsoft.Report.Dictionary.StiDataColumn("subtotal", "subtotal", "subtotal", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("poriva", "poriva", "poriva", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("loging", "loging", "loging", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("fecing", "fecing", "fecing", typeof(System.DateTime)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("logmod", "logmod", "logmod", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod", "fecmod", "fecmod", typeof(System.DateTime)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_validez", "fecha_validez", "fecha_validez", typeof(System.DateTime)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.sp_cotInformeporSucursal.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", ((int)(System.Data.SqlDbType.Date)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", ((int)(System.Data.SqlDbType.Date)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codigo", ((int)(System.Data.SqlDbType.Int)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@tipo", ((int)(System.Data.SqlDbType.Int)), ((int)(10)))});
            this.Dictionary.DataSources.Add(this.sp_cotInformeporSucursal);
            this.sp_cotInformeporSucursal.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            this.Cotizaciones.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("NETO", "NETO", "NETO", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.Cotizaciones.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecinicot", ((int)(System.Data.SqlDbType.Date)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfincot", ((int)(System.Data.SqlDbType.Date)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.Cotizaciones);
            this.Pedidos.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("NETO", "NETO", "NETO", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.Pedidos.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@feciniped", ((int)(System.Data.SqlDbType.Date)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfinped", ((int)(System.Data.SqlDbType.Date)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.Pedidos);
            this.Facturado.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("NETO", "NETO", "NETO", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("CODVEN", "CODVEN", "CODVEN", typeof(int))});
            this.Facturado.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecinifac", ((int)(System.Data.SqlDbType.Date)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfinfac", ((int)(System.Data.SqlDbType.Date)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.Facturado);
            this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.venVendedores.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorUsuario", ((int)(System.Data.SqlDbType.Int)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.venVendedores);
            this.sp_VenVentaspormes.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ANO", "ANO", "ANO", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("MES", "MES", "MES", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("Neto", "Neto", "Neto", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("MES_DESC", "MES_DESC", "MES_DESC", typeof(string))});
            this.sp_VenVentaspormes.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@ano", ((int)(System.Data.SqlDbType.BigInt)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", ((int)(System.Data.SqlDbType.Int)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@unineg", ((int)(System.Data.SqlDbType.BigInt)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", ((int)(System.Data.SqlDbType.BigInt)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codven", ((int)(System.Data.SqlDbType.Int)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.sp_VenVentaspormes);
            this.anos.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ano", "ano", "ano", typeof(int))});
            this.Dictionary.DataSources.Add(this.anos);
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codigosii", "codigosii", "codigosii", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("dirsuc", "dirsuc", "dirsuc", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("comsuc", "comsuc", "comsuc", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("ciusuc", "ciusuc", "ciusuc", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("regsuc", "regsuc", "regsuc", typeof(long))});
            this.DatosSucursal.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", ((int)(System.Data.SqlDbType.Int)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.DatosSucursal);
            this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConAnalisis);
            this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConUnidadNegocio);
            this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
            this.datosfiltro.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", ((int)(System.Data.SqlDbType.BigInt)), ((int)(0))),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@unineg", ((int)(System.Data.SqlDbType.BigInt)), ((int)(0)))});
            this.Dictionary.DataSources.Add(this.datosfiltro);
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=Peldarex_12345678;Integrated Security=False;U" +
                        "ser ID=sa;Data Source=db.example,49172;Persist Security Info=False", false));
            this.sp_Registro_Sel.Connecting += this.Getsp_Registro_Sel_SqlCommand;
            this.DatosVendedor.Connecting += this.GetDatosVendedor_SqlCommand;
            this.venSucursales.Connecting += this.GetvenSucursales_SqlCommand;
            this.sp_cotInformeporSucursal.Connecting += this.Getsp_cotInformeporSucursal_SqlCommand;
            this.Cotizaciones.Connecting += this.GetCotizaciones_SqlCommand;
            this.Pedidos.Connecting += this.GetPedidos_SqlCommand;
            this.Facturado.Connecting += this.GetFacturado_SqlCommand;
            this.venVendedores.Connecting += this.GetvenVendedores_SqlCommand;
            this.sp_VenVentaspormes.Connecting += this.Getsp_VenVentaspormes_SqlCommand;
            this.anos.Connecting += this.Getanos_SqlCommand;
            this.DatosSucursal.Connecting += this.GetDatosSucursal_SqlCommand;
            this.ConAnalisis.Connecting += this.GetConAnalisis_SqlCommand;
            this.ConUnidadNegocio.Connecting += this.GetConUnidadNegocio_SqlCommand;
            this.datosfiltro.Connecting += this.Getdatosfiltro_SqlCommand;
        }
        
        #region S> SqlCommands
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel @rutemp";
            this.sp_Registro_Sel.Parameters["@rutemp"].ParameterValue = this.RutEmpresa;
        }
        
        public void GetDatosVendedor_SqlCommand(object sender, System.EventArgs e)
        {
            this.DatosVendedor.SqlCommand = "select * from Venvendedores where codven = @codven";
            this.DatosVendedor.Parameters["@codven"].ParameterValue = this.Vendedores;
        }
        
        /// <summary>
        /// Value list for the branch prompt. A literal row (0, 'TODAS') is joined by UNION to every
        /// Prisucursales row, so 0 can stand for all branches. UNION also drops duplicate rows.
        /// </summary>
        public void GetvenSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            this.venSucursales.SqlCommand = "SELECT 0 as codsuc, \'TODAS\' as nomsuc\r\nUNION\r\nselect codsuc,nomsuc from Prisucursales";
        }
        
        public void Getsp_cotInformeporSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_cotInformeporSucursal.SqlCommand = "execute sp_cotInformeporSucursal @fecini,@fecfin,@codigo,@tipo";
            this.sp_cotInformeporSucursal.Parameters["@fecini"].ParameterValue = this.FECINI;
            this.sp_cotInformeporSucursal.Parameters["@fecfin"].ParameterValue = this.FECFIN;
            this.sp_cotInformeporSucursal.Parameters["@codigo"].ParameterValue = this.Sucursales;
            this.sp_cotInformeporSucursal.Parameters["@tipo"].ParameterValue = 1;
        }
        
        /// <summary>
        /// Per salesperson, this sums subtotal minus mon_exento over cotNotaPedido rows with coddoc
        /// 1, then divides by 10000. The date filter sits in the INNER JOIN condition, where it
        /// filters the same way a WHERE clause would. Example: one salesperson has two rows,
        /// subtotal 30000 with mon_exento 0, and subtotal 20000 with mon_exento 10000. That gives
        /// (30000 + 10000) / 10000 = 4.
        /// </summary>
        public void GetCotizaciones_SqlCommand(object sender, System.EventArgs e)
        {
            this.Cotizaciones.SqlCommand = "SELECT    SUM(cotNotaPedido.subtotal - cotNotaPedido.mon_exento)/10000 AS NETO, venVe" +
                "ndedores.codven,venVendedores.nomven\r\n\tFROM         cotNotaPedido INNER JOIN" +
                "\r\n\tvenVendedores ON cotNotaPedido.vendedor = venVendedores.codven\r\nAND CONVERT" +
                "(DATE, cotNotaPedido.fecha_ingreso) BETWEEN @fecinicot AND @fecfincot\r\nGROUP BY " +
                "cotNotaPedido.coddoc, venVendedores.codven,venVendedores.nomven\r\nHAVING      (co" +
                "tNotaPedido.coddoc = 1)\r\n \r\n";
            // CONVERT(DATE, ...) strips the time from fecha_ingreso before the inclusive BETWEEN.
            // As a result, a document entered late on the FECFIN day is still counted.
            this.Cotizaciones.Parameters["@fecinicot"].ParameterValue = this.FECINI;
            this.Cotizaciones.Parameters["@fecfincot"].ParameterValue = this.FECFIN;
        }
        
        /// <summary>
        /// Same query shape as Cotizaciones, but it keeps only coddoc 2 rows. It also uses its own
        /// parameter names, so each source binds FECINI and FECFIN separately.
        /// </summary>
        public void GetPedidos_SqlCommand(object sender, System.EventArgs e)
        {
            this.Pedidos.SqlCommand = "SELECT     SUM(cotNotaPedido.subtotal - cotNotaPedido.mon_exento)/10000  AS NE" +
                "TO, venVendedores.codven,venVendedores.nomven\r\n\tFROM         cotNotaPedido INNER " +
                "JOIN\r\n\tvenVendedores ON cotNotaPedido.vendedor = venVendedores.codven\r\nAND CONVE" +
                "RT(DATE, cotNotaPedido.fecha_ingreso) BETWEEN @feciniped AND @fecfinped\r\nGROUP BY" +
                " cotNotaPedido.coddoc, venVendedores.codven,venVendedores.nomven\r\nHAVING      (c" +
                "otNotaPedido.coddoc = 2) ";
            this.Pedidos.Parameters["@feciniped"].ParameterValue = this.FECINI;
            this.Pedidos.Parameters["@fecfinped"].ParameterValue = this.FECFIN;
        }
        
        /// <summary>
        /// Per salesperson, this sums venEncabezado.neto divided by 10000. It keeps only rows with
        /// grudoc 10 and flgimp 'S' whose fecdoc date lies in FECINI..FECFIN. RTRIM strips trailing
        /// spaces from nomven before it is returned.
        /// </summary>
        public void GetFacturado_SqlCommand(object sender, System.EventArgs e)
        {
            this.Facturado.SqlCommand = "SELECT     SUM(venEncabezado.neto)/10000  AS NETO,venVendedores.CODVEN,RTRI" +
                "M(venVendedores.nomven) AS nomven\r\n\tFROM         venEncabezado INNER JOIN\r\n\tve" +
                "nVendedores ON venEncabezado.codven = venVendedores.codven\r\n                  " +
                "    AND venEncabezado.grudoc=10 AND venEncabezado.flgimp=\'S\' \r\n AND CONVERT(DATE, " +
                "venEncabezado.fecdoc) BETWEEN @fecinifac AND @fecfinfac\r\nGROUP BY venVendedores" +
                ".CODVEN,venVendedores.nomven\r\n";
            this.Facturado.Parameters["@fecinifac"].ParameterValue = this.FECINI;
            this.Facturado.Parameters["@fecfinfac"].ParameterValue = this.FECFIN;
        }
        
        public void GetvenVendedores_SqlCommand(object sender, System.EventArgs e)
        {
            this.venVendedores.SqlCommand = "IF @vendedorUsuario = 0\r\n" +
                        "BEGIN\r\n" +
                        "SELECT 0 AS [codven], \'TODOS\' as [nomven]\r\n" +
                        "\tUNION \r\n" +
                        "select [codven],[nomven] from venVendedores \r\n" +
                        "END\t\r\n" +
                        "ELSE\r\n" +
                        "BEGIN\r\n" +
                        "select [codven],[nomven] from venVendedores \r\n" +
                        "\tWHERE @vendedorUsuario = 0 or codven = @vendedorUsuario\r\n" +
                        "END ";
            this.venVendedores.Parameters["@vendedorUsuario"].ParameterValue = this.vendedorUsuario;
        }
        
        /// <summary>
        /// The argument order in the EXECUTE text is positional. The five parameter values below
        /// must keep the same order as the procedure's arguments: year, branch, business unit,
        /// analysis, salesperson.
        /// </summary>
        public void Getsp_VenVentaspormes_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_VenVentaspormes.SqlCommand = "execute sp_VenVentaspormes @ano,@codsuc,@unineg,@analisis,@codven";
            // The long ano goes into a BigInt parameter. Sucursales and Vendedores are ints and go
            // into Int parameters.
            this.sp_VenVentaspormes.Parameters["@ano"].ParameterValue = this.ano;
            this.sp_VenVentaspormes.Parameters["@codsuc"].ParameterValue = this.Sucursales;
            this.sp_VenVentaspormes.Parameters["@unineg"].ParameterValue = this.unineg;
            this.sp_VenVentaspormes.Parameters["@analisis"].ParameterValue = this.analisis;
            this.sp_VenVentaspormes.Parameters["@codven"].ParameterValue = this.Vendedores;
        }
        
        /// <summary>
        /// Groups venEncabezado by the year part of fecdoc, giving one row per year that has
        /// documents, sorted ascending. An empty table yields no years to pick from.
        /// </summary>
        public void Getanos_SqlCommand(object sender, System.EventArgs e)
        {
            this.anos.SqlCommand = "SELECT DATEPART(year, venEncabezado.fecdoc) as ano\r\n\tFROM [venEncabezado]\r\n\tGROUP B" +
                "Y DATEPART(year, venEncabezado.fecdoc)\r\n  order by DATEPART(year, venEncabezado.fe" +
                "cdoc)";
        }
        
        /// <summary>
        /// Looks up the chosen branch in priSucursales for the title band. The column list declared
        /// for this source has codsuc as long.
        /// </summary>
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            this.DatosSucursal.SqlCommand = "select * from priSucursales where codsuc=@codsuc";
            this.DatosSucursal.Parameters["@codsuc"].ParameterValue = this.Sucursales;
        }
        
        /// <summary>
        /// The first SELECT reads FROM conAnalisis, so it produces the (0, 'TODAS') row once per
        /// table row, and UNION collapses these to one. If the table is empty, the 'TODAS' row does
        /// not appear. The second SELECT lists only analyses with tipoanalisis = 1.
        /// </summary>
        public void GetConAnalisis_SqlCommand(object sender, System.EventArgs e)
        {
            this.ConAnalisis.SqlCommand = "SELECT 0 as [codigoAnalisis]  ,\'TODAS\' AS [descripcion] FROM [conAnalisis] \r\nUNION\r\nSELE" +
                "CT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1\r\n";
        }
        
        public void GetConUnidadNegocio_SqlCommand(object sender, System.EventArgs e)
        {
            this.ConUnidadNegocio.SqlCommand = "SELECT 0 as [idUniNeg]  ,\'TODOS\' AS [descripcion] \r\nUNION\r\nSELECT [idUniNeg]  ,[descri" +
                "pcion] FROM [conUnidadNegocio] ";
        }
        
        public void Getdatosfiltro_SqlCommand(object sender, System.EventArgs e)
        {
            this.datosfiltro.SqlCommand = "SELECT COALESCE((SELECT descripcion \r\nFROM conAnalisis\r\nwhere cod" +
                        "igoAnalisis=@analisis AND tipoanalisis=1),\'TODOS\') as nomanalisis\r\n" +
                        ",COALESCE((SELECT [descripcion]    \r\n" +
                        "\tFROM [conUnidadNegocio]\r\n" +
                        "\twhere idUniNeg=@unineg),\'TODOS\') as nomunineg\r\n";
            // These two values must match the ones sent to sp_VenVentaspormes. Both read the same
            // fields, so the names in the header match the filters applied to the figures.
            this.datosfiltro.Parameters["@analisis"].ParameterValue = this.analisis;
            this.datosfiltro.Parameters["@unineg"].ParameterValue = this.unineg;
        }
        #endregion
        
        #region S> DataSources
        
        /// <summary>
        /// Typed wrapper over the sp_Registro_Sel result. Each property reads one column of the
        /// current row through the indexer and converts it with StiReport.ChangeType to the
        /// declared type.
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            /// <summary>
            /// The base constructor gives the database name registered in InitializeComponent, plus
            /// the source's name and alias. The SQL text is left empty here and supplied by the
            /// Connecting handler.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            /// <summary>
            /// Same pattern as every property in these classes. The value is converted to the
            /// declared C# type no matter how the column arrives from SQL.
            /// </summary>
            public virtual int idcomuna
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["idcomuna"], typeof(int), true)))));
                }
            }
            
            public virtual string empresa
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(string), true)))));
                }
            }
            
            public virtual int rutemp
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["rutemp"], typeof(int), true)))));
                }
            }
            
            public virtual string digemp
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["digemp"], typeof(string), true)))));
                }
            }
            
            public virtual string diremp
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["diremp"], typeof(string), true)))));
                }
            }
            
            public virtual int regemp
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["regemp"], typeof(int), true)))));
                }
            }
            
            public virtual string ciudad
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(string), true)))));
                }
            }
            
            public virtual string fonemp1
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["fonemp1"], typeof(string), true)))));
                }
            }
            
            public virtual string faxemp1
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["faxemp1"], typeof(string), true)))));
                }
            }
            
            public virtual string emaemp
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["emaemp"], typeof(string), true)))));
                }
            }
            
            public virtual string giremp
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["giremp"], typeof(string), true)))));
                }
            }
            
            public virtual string Comuna
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(string), true)))));
                }
            }
            
            /// <summary>
            /// Binary column. ChangeType is asked for byte[], so the raw column bytes come through
            /// without text conversion.
            /// </summary>
            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(((byte[])(Stimulsoft.Report.StiReport.ChangeType(this["imagen1"], typeof(byte[]), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper over the single salesperson row selected by codven. Its column types (int
        /// code, decimal comision) follow the declarations in InitializeComponent.
        /// </summary>
        public class DatosVendedorDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosVendedorDataSource() : 
                    base("CONECCIONAPRIXUS", "DatosVendedor", "DatosVendedor", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int codven
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(int), true)))));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)))));
                }
            }
            
            public virtual decimal comision
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["comision"], typeof(decimal), true)))));
                }
            }
            
            public virtual int codloc
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codloc"], typeof(int), true)))));
                }
            }
            
            public virtual string cargo
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["cargo"], typeof(string), true)))));
                }
            }
            
            public virtual string fono1
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["fono1"], typeof(string), true)))));
                }
            }
            
            public virtual string fono2
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["fono2"], typeof(string), true)))));
                }
            }
            
            public virtual string celu
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["celu"], typeof(string), true)))));
                }
            }
            
            public virtual string fax
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["fax"], typeof(string), true)))));
                }
            }
            
            public virtual string email
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["email"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the branch value list. codsuc supplies the prompt value and nomsuc the
        /// text shown.
        /// </summary>
        public class venSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venSucursalesDataSource() : 
                    base("CONECCIONAPRIXUS", "venSucursales", "venSucursales", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int codsuc
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(int), true)))));
                }
            }
            
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the wide result of sp_cotInformeporSucursal. The declared column types
        /// decide the conversions below: money fields are decimal, subtotal and descuento are int,
        /// and dates are DateTime.
        /// </summary>
        public class sp_cotInformeporSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_cotInformeporSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_cotInformeporSucursal", "sp_cotInformeporSucursal", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int codloc
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codloc"], typeof(int), true)))));
                }
            }
            
            public virtual int codbod
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codbod"], typeof(int), true)))));
                }
            }
            
            public virtual string dir_des
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["dir_des"], typeof(string), true)))));
                }
            }
            
            public virtual string com_des
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["com_des"], typeof(string), true)))));
                }
            }
            
            public virtual string ciu_des
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciu_des"], typeof(string), true)))));
                }
            }
            
            public virtual int exento
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["exento"], typeof(int), true)))));
                }
            }
            
            public virtual decimal mon_iva
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["mon_iva"], typeof(decimal), true)))));
                }
            }
            
            public virtual decimal mon_exento
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["mon_exento"], typeof(decimal), true)))));
                }
            }
            
            public virtual decimal totimpadi
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["totimpadi"], typeof(decimal), true)))));
                }
            }
            
            public virtual string motivo
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["motivo"], typeof(string), true)))));
                }
            }
            
            /// <summary>
            /// DateTime columns go through the same ChangeType path, so the prompt's date
            /// parameters and these values share the DateTime type.
            /// </summary>
            public virtual System.DateTime fecha_termino
            {
                get
                {
                    return ((System.DateTime)(((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_termino"], typeof(System.DateTime), true)))));
                }
            }
            
            public virtual int codven
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(int), true)))));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)))));
                }
            }
            
            public virtual int coddoc
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["coddoc"], typeof(int), true)))));
                }
            }
            
            public virtual int numdoc
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["numdoc"], typeof(int), true)))));
                }
            }
            
            public virtual int cotizacion
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["cotizacion"], typeof(int), true)))));
                }
            }
            
            public virtual System.DateTime fecha_ingreso
            {
                get
                {
                    return ((System.DateTime)(((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_ingreso"], typeof(System.DateTime), true)))));
                }
            }
            
            public virtual System.DateTime ult_despacho
            {
                get
                {
                    return ((System.DateTime)(((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["ult_despacho"], typeof(System.DateTime), true)))));
                }
            }
            
            public virtual int nro_despacho
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["nro_despacho"], typeof(int), true)))));
                }
            }
            
            public virtual int orden_compra
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["orden_compra"], typeof(int), true)))));
                }
            }
            
            public virtual int cliente
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["cliente"], typeof(int), true)))));
                }
            }
            
            public virtual int sucursal
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["sucursal"], typeof(int), true)))));
                }
            }
            
            public virtual int contacto
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["contacto"], typeof(int), true)))));
                }
            }
            
            public virtual string plazo_entrega
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["plazo_entrega"], typeof(string), true)))));
                }
            }
            
            public virtual int vendedor
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["vendedor"], typeof(int), true)))));
                }
            }
            
            public virtual int analisis
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["analisis"], typeof(int), true)))));
                }
            }
            
            public virtual string comentarios
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["comentarios"], typeof(string), true)))));
                }
            }
            
            public virtual string cod_articulo
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["cod_articulo"], typeof(string), true)))));
                }
            }
            
            public virtual string cod_articulo_cli
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["cod_articulo_cli"], typeof(string), true)))));
                }
            }
            
            public virtual decimal cantidad
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad"], typeof(decimal), true)))));
                }
            }
            
            public virtual int costo
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["costo"], typeof(int), true)))));
                }
            }
            
            public virtual int moneda
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["moneda"], typeof(int), true)))));
                }
            }
            
            public virtual decimal tasa
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["tasa"], typeof(decimal), true)))));
                }
            }
            
            public virtual decimal precio
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["precio"], typeof(decimal), true)))));
                }
            }
            
            public virtual int forma_pago
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["forma_pago"], typeof(int), true)))));
                }
            }
            
            public virtual int cantidad_dias
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["cantidad_dias"], typeof(int), true)))));
                }
            }
            
            public virtual int estado
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["estado"], typeof(int), true)))));
                }
            }
            
            public virtual string impreso
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["impreso"], typeof(string), true)))));
                }
            }
            
            public virtual int listaprecio
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["listaprecio"], typeof(int), true)))));
                }
            }
            
            public virtual int subtotal
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["subtotal"], typeof(int), true)))));
                }
            }
            
            public virtual int descuento
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["descuento"], typeof(int), true)))));
                }
            }
            
            public virtual decimal poriva
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["poriva"], typeof(decimal), true)))));
                }
            }
            
            public virtual string loging
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["loging"], typeof(string), true)))));
                }
            }
            
            public virtual System.DateTime fecing
            {
                get
                {
                    return ((System.DateTime)(((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecing"], typeof(System.DateTime), true)))));
                }
            }
            
            public virtual string logmod
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["logmod"], typeof(string), true)))));
                }
            }
            
            public virtual System.DateTime fecmod
            {
                get
                {
                    return ((System.DateTime)(((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecmod"], typeof(System.DateTime), true)))));
                }
            }
            
            public virtual System.DateTime fecha_validez
            {
                get
                {
                    return ((System.DateTime)(((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_validez"], typeof(System.DateTime), true)))));
                }
            }
            
            public virtual int codsuc
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(int), true)))));
                }
            }
            
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the quotation totals. NETO is declared decimal, matching the result of
        /// the divided SUM.
        /// </summary>
        public class CotizacionesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public CotizacionesDataSource() : 
                    base("CONECCIONAPRIXUS", "Cotizaciones", "Cotizaciones", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual decimal NETO
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["NETO"], typeof(decimal), true)))));
                }
            }
            
            public virtual int codven
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(int), true)))));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the order totals. It has the same three columns and types as
        /// CotizacionesDataSource.
        /// </summary>
        public class PedidosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public PedidosDataSource() : 
                    base("CONECCIONAPRIXUS", "Pedidos", "Pedidos", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual decimal NETO
            {
                get
                {
                    return ((decimal)(((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["NETO"], typeof(decimal), true)))));
                }
            }
            
            public virtual int codven
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(int), true)))));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for invoiced totals. Unlike the other two total sources, NETO is converted
        /// to long and the code column is named CODVEN.
        /// </summary>
        public class FacturadoDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public FacturadoDataSource() : 
                    base("CONECCIONAPRIXUS", "Facturado", "Facturado", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual long NETO
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["NETO"], typeof(long), true)))));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)))));
                }
            }
            
            public virtual int CODVEN
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["CODVEN"], typeof(int), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the salesperson prompt list. codven is converted to long here, while
        /// the Vendedores field it fills is an int.
        /// </summary>
        public class venVendedoresDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public venVendedoresDataSource() : 
                    base("CONECCIONAPRIXUS", "venVendedores", "venVendedores", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual long codven
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["codven"], typeof(long), true)))));
                }
            }
            
            public virtual string nomven
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomven"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper over the monthly rows that drive the detail band and the chart. Each row
        /// carries a year, a month number, a net amount and a month description.
        /// </summary>
        public class sp_VenVentaspormesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public sp_VenVentaspormesDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_VenVentaspormes", "sp_VenVentaspormes", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int ANO
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["ANO"], typeof(int), true)))));
                }
            }
            
            public virtual int MES
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["MES"], typeof(int), true)))));
                }
            }
            
            /// <summary>
            /// Net amount as long. Both Datasp_VenVentaspormes_Neto and the chart's ValueDataColumn
            /// read this column.
            /// </summary>
            public virtual long Neto
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["Neto"], typeof(long), true)))));
                }
            }
            
            /// <summary>
            /// Month text. It supplies both the detail band's label and the chart's X-axis
            /// arguments.
            /// </summary>
            public virtual string MES_DESC
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["MES_DESC"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the year list. Its int ano values feed the long ano variable's prompt.
        /// </summary>
        public class anosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public anosDataSource() : 
                    base("CONECCIONAPRIXUS", "anos", "anos", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int ano
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["ano"], typeof(int), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the selected branch row. Most codes here are read as long, and only
        /// nomsuc is printed.
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public DatosSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual long codsuc
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(long), true)))));
                }
            }
            
            public virtual string codigosii
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["codigosii"], typeof(string), true)))));
                }
            }
            
            public virtual string ciudad
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(string), true)))));
                }
            }
            
            public virtual string nomsuc
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)))));
                }
            }
            
            public virtual string dirsuc
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["dirsuc"], typeof(string), true)))));
                }
            }
            
            public virtual long comsuc
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["comsuc"], typeof(long), true)))));
                }
            }
            
            public virtual long ciusuc
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["ciusuc"], typeof(long), true)))));
                }
            }
            
            public virtual long regsuc
            {
                get
                {
                    return ((long)(((long)(Stimulsoft.Report.StiReport.ChangeType(this["regsuc"], typeof(long), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the analysis prompt list. codigoAnalisis is the value and descripcion
        /// the text shown.
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConAnalisisDataSource() : 
                    base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int codigoAnalisis
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["codigoAnalisis"], typeof(int), true)))));
                }
            }
            
            public virtual string descripcion
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the business-unit prompt list. Its 0 row comes from the literal SELECT
        /// in GetConUnidadNegocio_SqlCommand.
        /// </summary>
        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public ConUnidadNegocioDataSource() : 
                    base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual int idUniNeg
            {
                get
                {
                    return ((int)(((int)(Stimulsoft.Report.StiReport.ChangeType(this["idUniNeg"], typeof(int), true)))));
                }
            }
            
            public virtual string descripcion
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(string), true)))));
                }
            }
            #endregion
        }
        
        /// <summary>
        /// Typed wrapper for the one-row filter-name result. Both columns are non-null strings
        /// because the query uses COALESCE.
        /// </summary>
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public datosfiltroDataSource() : 
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }
            
            #region S> Properties
            
            public virtual string nomanalisis
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomanalisis"], typeof(string), true)))));
                }
            }
            
            public virtual string nomunineg
            {
                get
                {
                    return ((string)(((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomunineg"], typeof(string), true)))));
                }
            }
            #endregion
        }
        #endregion
    }
}
