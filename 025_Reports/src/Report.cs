/*
 * Builds a one-page client sales ranking. A title band shows the date range and the filter labels,
 * followed by a column header, one data row per record from the ranking stored procedure, and a
 * footer with the sales total and an optional column chart. InitializeComponent creates the report
 * variables, components, data sources and event hooks, and the rendering engine then calls the
 * GetValue, BeforePrint and render handlers defined here. Each data source gets its SQL text in a
 * Connecting handler, so every query is built from the variable values current at render time. The
 * percentage and total cells rely on two running sums that the data band resets at BeginRender,
 * feeds on each row and resolves at EndRender, while the page counter is resolved only after the
 * whole report ends.
 */
namespace Reports
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Drawing.Printing;
    using System.Windows.Forms;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Chart;
    using Stimulsoft.Report.Print;
    
    
    /// <summary>
    /// Report class whose public fields mirror the dictionary variables and hold every component,
    /// so the handlers below read them directly instead of looking them up by name.
    /// </summary>
    public class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Number of clients asked of the ranking procedure; defaults to 10 and is written into the
        /// procedure call as literal text.
        /// </summary>
        public int Canti;
        
        public DateTime FECINI;
        
        public DateTime FECFIN;
        
        /// <summary>
        /// Selected branch code; 0 is the "TODAS" entry of the prompt list and makes the title
        /// print TODAS instead of a branch name.
        /// </summary>
        public long SUCURSALES;
        
        /// <summary>
        /// Company RUT passed as a quoted literal to sp_Registro_Sel; its variable is created with
        /// the prompt flag off, unlike the filters.
        /// </summary>
        public string RutEmpresa;
        
        public long unineg;
        
        /// <summary>
        /// Selected analysis code; passed to the procedure as text and resolved to a label by
        /// datosfiltro.
        /// </summary>
        public long analisis;
        
        /// <summary>
        /// When false, Chart2's BeforePrint handler disables the chart.
        /// </summary>
        public bool IncluirGrafico;
        
        public bool Tipo;
        
        /// <summary>
        /// Gets the same first-of-month default as FECINI, but its variable is created with the
        /// prompt flag off.
        /// </summary>
        public DateTime MesActualIni;
        
        public StiPage Page1;
        
        public StiPageFooterBand PageFooterBand1;
        
        public StiText Text26;
        
        public StiText Text36;
        
        public StiReportTitleBand ReportTitleBand2;
        
        public StiText Text12;
        
        public StiText Text14;
        
        public StiText Text29;
        
        public StiText Text27;
        
        public StiText Text15;
        
        public StiText Text34;
        
        public StiText Text8;
        
        public StiText Text125;
        
        public StiText Text129;
        
        public StiText Text16;
        
        public StiHeaderBand HeaderBand1;
        
        public StiText Text11;
        
        public StiText Text10;
        
        /// <summary>
        /// Makes the RUT header clickable, sorting the data band by rutcte.
        /// </summary>
        public StiInteraction Text10_Interaction;
        
        public StiText Text13;
        
        public StiText Text4;
        
        public StiText Text19;
        
        /// <summary>
        /// Makes the amount header clickable, sorting the data band by ventaTotal.
        /// </summary>
        public StiInteraction Text19_Interaction;
        
        public StiText Text7;
        
        public StiText Text3;
        
        /// <summary>
        /// Data band that prints one row per sp_venRankClientes record; its Sort list is empty, so
        /// rows keep the order the procedure returns them in.
        /// </summary>
        public StiDataBand Datasp_venRankClientes2;
        
        public StiText Datasp_venRankClientes_nomcte;
        
        public StiText Datasp_venRankClientes_rutcte;
        
        public StiText Datasp_venRankClientes_totDoctos;
        
        public StiText Datasp_venRankClientes_ventaTotal;
        
        public StiText Text2;
        
        /// <summary>
        /// Running sum of ventaTotal used as the divisor of the per-row percentage in Text2.
        /// </summary>
        public StiSumDecimalFunctionService Text2_Sum1;
        
        public StiText Text6;
        
        public StiText Text5;
        
        public StiFooterBand FooterBand1;
        
        public StiText Text1;
        
        /// <summary>
        /// A second running sum over the same column, printed as the footer total in Text1; each
        /// text owns its own aggregate instance.
        /// </summary>
        public StiSumDecimalFunctionService Text1_Sum;
        
        public StiChart Chart2;
        
        public StiClusteredColumnArea Chart2_Area;
        
        public StiLegend Chart2_Legend;
        
        public StiClusteredColumnSeries Item43;
        
        public StiRightAxisLabels Item43_SeriesLabels;
        
        public StiSeriesTopN Item43_TopN;
        
        public StiTrendLineNone Item43_TrendLine;
        
        public StiInsideEndAxisLabels Chart2_SeriesLabels;
        
        public StiChartTable Chart2_Table;
        
        public StiWatermark Page1_Watermark;
        
        public StiPrinterSettings Report_PrinterSettings;
        
        /// <summary>
        /// Data sources. Each one's Connecting event sets its SQL text, so the text always reflects
        /// the current variable values.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;

        public priSucursalesDataSource priSucursales;

        public sp_venRankClientesDataSource sp_venRankClientes;

        public DatosSucursalDataSource DatosSucursal;

        public ConAnalisisDataSource ConAnalisis;

        public ConUnidadNegocioDataSource ConUnidadNegocio;

        public datosfiltroDataSource datosfiltro;
        
        public Report()
        {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Emits a placeholder instead of text because the page count is unknown while pages are
        /// still being built; StoreToPrinted keeps it in the rendered page so
        /// ReportWordsToEnd__EndRender can replace it through Text26_GetValue_End.
        /// </summary>
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text26_GetValue_End(StiComponent sender)
        {
            // Called after rendering has finished, when PageNofM can supply both the current page
            // and the final page count.
            return this.ToString(sender, PageNofM, true);
        }
        
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Current time, formatted by Text36's "T" time format.
            e.Value = Text36.TextFormat.Format(this.CheckExcelValue(sender, Time));
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }
        
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }
        
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // FECINI passed through CheckExcelValue and formatted with the short date pattern "d";
            // Text27 does the same for FECFIN.
            e.Value = Text29.TextFormat.Format(this.CheckExcelValue(sender, FECINI));
        }
        
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text27.TextFormat.Format(this.CheckExcelValue(sender, FECFIN));
        }
        
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_Registro_Sel.nombre_fantasia, true);
        }
        
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Today's date in the long date pattern "D".
            e.Value = Text34.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }
        
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ranking - Clientes\r\n";
        }
        
        public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // A SUCURSALES value of 0 gives "Sucursal:TODAS"; any other value prints nomsuc from
            // DatosSucursal, whose query selects the branch with that code.
            e.Value = ("Sucursal:" + this.ToString(sender, this.IIF((SUCURSALES == 0L), "TODAS", DatosSucursal.nomsuc), true));
        }
        
        public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // datosfiltro returns a single row holding both labels, so this text and Text16 read
            // from the same row.
            e.Value = ("Analisis:" + this.ToString(sender, datosfiltro.nomanalisis, true));
        }
        
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("U.Negocio :" + this.ToString(sender, datosfiltro.nomunineg, true));
        }
        
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Nombre";
        }
        
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Rut\r\n";
        }
        
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "% ";
        }
        
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Doctos.";
        }
        
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto Neto";
        }
        
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#\r\n";
        }
        
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Unidades";
        }
        
        public void Datasp_venRankClientes_nomcte__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venRankClientes.nomcte, true);
        }
        
        /// <summary>
        /// BeforePrint handler of the RUT cell that restyles and disables the cell for one specific
        /// row value.
        /// </summary>
        private void Datasp_venRankClientes_rutcte_Conditions(object sender, System.EventArgs e)
        {
            // The row's rutcte is compared as lowercase text with "0", so only rows whose RUT
            // renders exactly as "0" match. On a match the cell gets a transparent fill, red 8pt
            // Arial text and no border, and is disabled. The border is cloned before its Side is
            // changed, so the change applies to the copy and leaves the original border object
            // untouched.
            if ((sp_venRankClientes.rutcte.ToString().ToLower() == this.ToString("0").ToLower()))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
                ((IStiTextBrush)(sender)).TextBrush = new StiSolidBrush(System.Drawing.Color.Red);
                StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8), StiConditionPermissions.All);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Datasp_venRankClientes_rutcte__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins the number and the check digit, e.g. a rutcte of 76000 with a digcte of "5"
            // gives "76000 - 5".
            e.Value = (this.ToString(sender, sp_venRankClientes.rutcte, true) + (" - " + this.ToString(sender, sp_venRankClientes.digcte, true)));
        }
        
        public void Datasp_venRankClientes_totDoctos__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Datasp_venRankClientes_totDoctos.TextFormat.Format(this.CheckExcelValue(sender, sp_venRankClientes.totDoctos));
        }
        
        public void Datasp_venRankClientes_ventaTotal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Datasp_venRankClientes_ventaTotal.TextFormat.Format(this.CheckExcelValue(sender, sp_venRankClientes.ventaTotal));
        }
        
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder for the row's share of the total. The sum is complete only after the
            // last row, so the real value is filled in at the band's EndRender through
            // Text2_GetValue_End.
            e.Value = "#%#{Div(sp_venRankClientes.ventaTotal,(Sum(sp_venRankClientes.ventaTotal)),0) * 100}";
            e.StoreToPrinted = true;
        }
        
        public string Text2_GetValue_End(StiComponent sender)
        {
            // Divides ventaTotal, as read when this runs, by the finished Text2_Sum1 and
            // multiplies the result by 100; Div returns its third argument, 0, when the sum is
            // zero. For example, 300 against a sum of 1000 gives 30.
            return Text2.TextFormat.Format(this.CheckExcelValue(sender, (Stimulsoft.Report.Dictionary.StiFunctionsMath.Div(((System.Decimal)(sp_venRankClientes.ventaTotal)), ((System.Decimal)(Stimulsoft.Report.StiReport.ChangeType(Text2_Sum1.GetValue(), typeof(System.Decimal), true))), 0) * 100)));
        }
        
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Line is the band's running row number, so this cell shows the ranking position under
            // the "#" header.
            e.Value = this.ToString(sender, Line, true);
        }
        
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Units column, formatted with the same number format service settings as Text2.
            e.Value = Text5.TextFormat.Format(this.CheckExcelValue(sender, sp_venRankClientes.unidadestotal));
        }
        
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder for the footer total, replaced at the band's EndRender once every row
            // has been added to Text1_Sum.
            e.Value = "#%#{Sum(sp_venRankClientes.ventaTotal)}";
            e.StoreToPrinted = true;
        }
        
        public string Text1_GetValue_End(StiComponent sender)
        {
            // Converts the accumulated sum to decimal before formatting; rows of 300 and 700, for
            // example, print 1000 in Text1's format.
            return Text1.TextFormat.Format(this.CheckExcelValue(sender, ((System.Decimal)(Stimulsoft.Report.StiReport.ChangeType(Text1_Sum.GetValue(), typeof(System.Decimal), true)))));
        }
        
        private void Chart2_Conditions(object sender, System.EventArgs e)
        {
            // Runs before the chart prints. When IncluirGrafico is false it clears the fill and
            // border and disables the chart, leaving only the total in the footer.
            if ((this.IncluirGrafico != true))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Item43__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
        {
            // Fixed series title; the legend that would show it is set invisible in
            // InitializeComponent.
            e.Value = "Series 1";
        }
        
        /// <summary>
        /// This event occurs at getting of data, but components  not yet rendered.
        /// </summary>
        public void Datasp_venRankClientes2__BeginRender(object sender, System.EventArgs e)
        {
            // Resets both sums and clears the two texts before the first row, so a second render
            // does not add onto totals from an earlier pass.
            Text2_Sum1.Init();
            Text2.TextValue = "";
            Text1_Sum.Init();
            Text1.TextValue = "";
        }
        
        /// <summary>
        /// This event occurs after getting of data and rendering components.
        /// </summary>
        public void Datasp_venRankClientes2__EndRender(object sender, System.EventArgs e)
        {
            // Runs after the last row and points the two placeholders at their End methods, which
            // then read the completed sums.
            Text2.SetText(Text2_GetValue_End);
            Text1.SetText(Text1_GetValue_End);
        }
        
        /// <summary>
        /// This event occurs at getting of data and rendering components.
        /// </summary>
        public void Datasp_venRankClientes2__Rendering(object sender, System.EventArgs e)
        {
            // Adds the current row's ventaTotal to both sums, once per rendered row.
            Text2_Sum1.CalcItem(sp_venRankClientes.ventaTotal);
            Text1_Sum.CalcItem(sp_venRankClientes.ventaTotal);
        }
        
        /// <summary>
        /// This event occurs after the end of all report calculations
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            // The report-level EndRender fires after all pages exist, which is when Text26 can
            // learn the total page count.
            Text26.SetText(Text26_GetValue_End);
        }
        
        #region StiReport Designer generated code - do not modify
        /// <summary>
        /// Builds the whole report in memory. It creates the dictionary variables with their
        /// defaults and prompt lists, the two sum services, and every band and text with its
        /// layout. It then links each component to its parent and page, hooks the band and report
        /// events, and adds the data source columns and parameters, the database entry and the
        /// Connecting handlers. Components are placed into their bands and the bands onto Page1
        /// only after all of them have been created.
        /// </summary>
        private void InitializeComponent()
        {
            this.datosfiltro = new datosfiltroDataSource();
            this.ConUnidadNegocio = new ConUnidadNegocioDataSource();
            this.ConAnalisis = new ConAnalisisDataSource();
            this.DatosSucursal = new DatosSucursalDataSource();
            this.sp_venRankClientes = new sp_venRankClientesDataSource();
            this.priSucursales = new priSucursalesDataSource();
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.Dictionary.Variables.Add(new StiVariable("", "Canti", "Cantidad ", "", typeof(int), "10", false, StiVariableInitBy.Value, true));
            this.Dictionary.Variables.Add(new StiVariable("", "FECINI", "Desde", "", typeof(DateTime), "DateSerial(Year(DateTime.Now), Month(DateTime.Now) + 0, 1)", false, StiVariableInitBy.Expression, true));
            this.Dictionary.Variables.Add(new StiVariable("", "FECFIN", "Hasta", "", typeof(DateTime), "Today", false, StiVariableInitBy.Expression, true));
            this.Dictionary.Variables.Add(new StiVariable("", "SUCURSALES", "Sucursal", "", typeof(long), "0", false, StiVariableInitBy.Value, true, new StiDialogInfo(StiDateTimeType.Date, "", false, "priSucursales.codsuc", "priSucursales.nomsuc")));
            this.Dictionary.Variables.Add(new StiVariable("", "RutEmpresa", "RutEmpresa", "", typeof(string), "12345678", false, StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new StiVariable("", "unineg", "U.Negocio", "", typeof(long), "0", false, StiVariableInitBy.Value, true, new StiDialogInfo(StiDateTimeType.Date, "", false, "ConUnidadNegocio.idUniNeg", "ConUnidadNegocio.descripcion")));
            this.Dictionary.Variables.Add(new StiVariable("", "analisis", "Analisis", "", typeof(long), "0", false, StiVariableInitBy.Value, true, new StiDialogInfo(StiDateTimeType.Date, "", false, "ConAnalisis.codigoAnalisis", "ConAnalisis.descripcion")));
            this.Dictionary.Variables.Add(new StiVariable("", "IncluirGrafico", "Incluir Grafico", "Incluir Grafico", typeof(bool), "true", false, StiVariableInitBy.Value, true));
            this.Dictionary.Variables.Add(new StiVariable("", "Tipo", "N Ultimos/Primero", "", typeof(bool), "false", false, StiVariableInitBy.Value, true));
            this.Dictionary.Variables.Add(new StiVariable("", "MesActualIni", "MesActualIni", "", typeof(DateTime), "DateSerial(Year(DateTime.Now), Month(DateTime.Now) + 0, 1)", false, StiVariableInitBy.Expression, false));
            this.NeedsCompiling = false;
            this.Text1_Sum = new StiSumDecimalFunctionService();
            this.Text2_Sum1 = new StiSumDecimalFunctionService();
            this.Canti = 10;
            this.FECINI = StiFunctionsDate.DateSerial(StiFunctionsDate.Year(DateTime.Now), StiFunctionsDate.Month(DateTime.Now), 1L);
            this.FECFIN = this.Today;
            this.SUCURSALES = 0L;
            this.RutEmpresa = "12345678";
            this.unineg = 0L;
            this.analisis = 0L;
            this.IncluirGrafico = true;
            this.Tipo = false;
            this.MesActualIni = StiFunctionsDate.DateSerial(StiFunctionsDate.Year(DateTime.Now), StiFunctionsDate.Month(DateTime.Now), 1L);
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
            this.ReportChanged = new DateTime(2022, 8, 3, 20, 17, 17, 223);
            this.ReportCreated = new DateTime(2012, 11, 20, 9, 34, 14, 0);
            this.ReportFile = "C:\\Users\\usuario\\OneDrive\\Documentos\\GitHub\\ventas\\Sistema de Ventas\\bin\\Debug\\Informes\\RankClientes.mrt";
            this.ReportGuid = "8c2eabaad05e462c82b21a7e2c35308c";
            this.ReportName = "Report";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ReportVersion = "2012.3.1500";
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            // 
            // Page1
            // 
            this.Page1 = new StiPage();
            this.Page1.Guid = "ff52ddec448842898e53983cad223b47";
            this.Page1.Name = "Page1";
            this.Page1.PageHeight = 27.9;
            this.Page1.PageWidth = 21.6;
            this.Page1.PaperSize = PaperKind.LetterExtra;
            this.Page1.Border = new StiBorder(StiBorderSides.None, Color.Black, 2, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Page1.Brush = new StiSolidBrush(Color.Transparent);
            // 
            // PageFooterBand1
            // 
            this.PageFooterBand1 = new StiPageFooterBand();
            this.PageFooterBand1.ClientRectangle = new RectangleD(0, 26.3, 20.6, 0.6);
            this.PageFooterBand1.Name = "PageFooterBand1";
            this.PageFooterBand1.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.PageFooterBand1.Brush = new StiSolidBrush(Color.Transparent);
            // 
            // Text26
            // 
            this.Text26 = new StiText();
            this.Text26.ClientRectangle = new RectangleD(17.2, 0.1, 3.4, 0.4);
            this.Text26.Guid = "62bbce6bc3094c25a4d15611928e69d2";
            this.Text26.HorAlignment = StiTextHorAlignment.Right;
            this.Text26.Name = "Text26";
            this.Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
            this.Text26.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text26.Brush = new StiSolidBrush(Color.Transparent);
            this.Text26.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text26.Indicator = null;
            this.Text26.Interaction = null;
            this.Text26.Margins = new StiMargins(0, 0, 0, 0);
            this.Text26.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text26.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text36
            // 
            this.Text36 = new StiText();
            this.Text36.ClientRectangle = new RectangleD(0, 0.1, 1.6, 0.4);
            this.Text36.Guid = "c5a2fa1af68040b69f983d23f3f8826b";
            this.Text36.Name = "Text36";
            this.Text36.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text36__GetValue);
            this.Text36.Type = StiSystemTextType.Expression;
            this.Text36.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text36.Brush = new StiSolidBrush(Color.Transparent);
            this.Text36.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text36.Indicator = null;
            this.Text36.Interaction = null;
            this.Text36.Margins = new StiMargins(0, 0, 0, 0);
            this.Text36.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text36.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
            this.Text36.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            this.PageFooterBand1.Guid = null;
            this.PageFooterBand1.Interaction = null;
            // 
            // ReportTitleBand2
            // 
            this.ReportTitleBand2 = new StiReportTitleBand();
            this.ReportTitleBand2.ClientRectangle = new RectangleD(0, 0.4, 20.6, 1.71);
            this.ReportTitleBand2.Guid = "35290b07db134cfdb5baaf50bd0d463e";
            this.ReportTitleBand2.Name = "ReportTitleBand2";
            this.ReportTitleBand2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.ReportTitleBand2.Brush = new StiSolidBrush(Color.Transparent);
            // 
            // Text12
            // 
            this.Text12 = new StiText();
            this.Text12.ClientRectangle = new RectangleD(6.6, 0.1, 1.2, 0.4);
            this.Text12.Guid = "6e9bf521a027457a88961596b591fb13";
            this.Text12.Name = "Text12";
            this.Text12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text12__GetValue);
            this.Text12.Type = StiSystemTextType.Expression;
            this.Text12.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text12.Brush = new StiSolidBrush(Color.Transparent);
            this.Text12.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text12.Indicator = null;
            this.Text12.Interaction = null;
            this.Text12.Margins = new StiMargins(0, 0, 0, 0);
            this.Text12.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text12.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text14
            // 
            this.Text14 = new StiText();
            this.Text14.ClientRectangle = new RectangleD(8.8, 0.1, 1.2, 0.4);
            this.Text14.Guid = "e9c6f4ae6e5e457ca7d9c05ddaf277fa";
            this.Text14.Name = "Text14";
            this.Text14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text14__GetValue);
            this.Text14.Type = StiSystemTextType.Expression;
            this.Text14.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text14.Brush = new StiSolidBrush(Color.Transparent);
            this.Text14.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text14.Indicator = null;
            this.Text14.Interaction = null;
            this.Text14.Margins = new StiMargins(0, 0, 0, 0);
            this.Text14.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text14.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text29
            // 
            this.Text29 = new StiText();
            this.Text29.ClientRectangle = new RectangleD(6.6, 0.5, 2, 0.4);
            this.Text29.Guid = "af955af2b8434a428c6eddd95b731167";
            this.Text29.Name = "Text29";
            this.Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
            this.Text29.Type = StiSystemTextType.Expression;
            this.Text29.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text29.Brush = new StiSolidBrush(Color.Transparent);
            this.Text29.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text29.Indicator = null;
            this.Text29.Interaction = null;
            this.Text29.Margins = new StiMargins(0, 0, 0, 0);
            this.Text29.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text29.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("d", " ");
            this.Text29.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text27
            // 
            this.Text27 = new StiText();
            this.Text27.ClientRectangle = new RectangleD(8.8, 0.5, 2.2, 0.4);
            this.Text27.Guid = "c6fe5e05f6114fc094303634e7f14f7b";
            this.Text27.Name = "Text27";
            this.Text27.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text27__GetValue);
            this.Text27.Type = StiSystemTextType.Expression;
            this.Text27.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text27.Brush = new StiSolidBrush(Color.Transparent);
            this.Text27.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text27.Indicator = null;
            this.Text27.Interaction = null;
            this.Text27.Margins = new StiMargins(0, 0, 0, 0);
            this.Text27.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text27.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("d", " ");
            this.Text27.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text15
            // 
            this.Text15 = new StiText();
            this.Text15.ClientRectangle = new RectangleD(11.5, 0, 9.11, 0.92);
            this.Text15.Guid = "b0a0d7718ce940a5975a20073a8b74ec";
            this.Text15.HorAlignment = StiTextHorAlignment.Right;
            this.Text15.Name = "Text15";
            this.Text15.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text15__GetValue);
            this.Text15.Type = StiSystemTextType.Expression;
            this.Text15.VertAlignment = StiVertAlignment.Center;
            this.Text15.Border = new StiBorder(StiBorderSides.Bottom, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text15.Brush = new StiSolidBrush(Color.Transparent);
            this.Text15.Font = new Font("Arial", 14F);
            this.Text15.Indicator = null;
            this.Text15.Interaction = null;
            this.Text15.Margins = new StiMargins(0, 0, 0, 0);
            this.Text15.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text15.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text34
            // 
            this.Text34 = new StiText();
            this.Text34.ClientRectangle = new RectangleD(15.6, 1, 5, 0.6);
            this.Text34.Guid = "b7ad612e1a9b4ab19addb6d50dd144d0";
            this.Text34.HorAlignment = StiTextHorAlignment.Right;
            this.Text34.Name = "Text34";
            this.Text34.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text34__GetValue);
            this.Text34.Type = StiSystemTextType.Expression;
            this.Text34.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text34.Brush = new StiSolidBrush(Color.Transparent);
            this.Text34.Font = new Font("Arial", 9F);
            this.Text34.Indicator = null;
            this.Text34.Interaction = null;
            this.Text34.Margins = new StiMargins(0, 0, 0, 0);
            this.Text34.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
            this.Text34.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
            this.Text34.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text8
            // 
            this.Text8 = new StiText();
            this.Text8.ClientRectangle = new RectangleD(0, 0, 11.51, 0.92);
            this.Text8.Guid = "f94011b9168f46a8a39336a3ea4c1059";
            this.Text8.Name = "Text8";
            this.Text8.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text8__GetValue);
            this.Text8.Type = StiSystemTextType.Expression;
            this.Text8.VertAlignment = StiVertAlignment.Center;
            this.Text8.Border = new StiBorder(StiBorderSides.Bottom, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text8.Brush = new StiSolidBrush(Color.Transparent);
            this.Text8.Font = new Font("Arial", 18F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.Text8.Indicator = null;
            this.Text8.Interaction = null;
            this.Text8.Margins = new StiMargins(0, 0, 0, 0);
            this.Text8.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text8.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text125
            // 
            this.Text125 = new StiText();
            this.Text125.ClientRectangle = new RectangleD(4, 1, 3.6, 0.4);
            this.Text125.Guid = "3e3ccac65e4d41ae956de1f4fb8675e8";
            this.Text125.Name = "Text125";
            this.Text125.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text125__GetValue);
            this.Text125.Type = StiSystemTextType.Expression;
            this.Text125.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text125.Brush = new StiSolidBrush(Color.Transparent);
            this.Text125.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text125.Indicator = null;
            this.Text125.Interaction = null;
            this.Text125.Margins = new StiMargins(0, 0, 0, 0);
            this.Text125.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text125.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text129
            // 
            this.Text129 = new StiText();
            this.Text129.ClientRectangle = new RectangleD(11.8, 1, 3.2, 0.4);
            this.Text129.Guid = "9feda0a81ae8418db4f54540b5d41f18";
            this.Text129.Name = "Text129";
            this.Text129.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text129__GetValue);
            this.Text129.Type = StiSystemTextType.Expression;
            this.Text129.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text129.Brush = new StiSolidBrush(Color.Transparent);
            this.Text129.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text129.Indicator = null;
            this.Text129.Interaction = null;
            this.Text129.Margins = new StiMargins(0, 0, 0, 0);
            this.Text129.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text129.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text16
            // 
            this.Text16 = new StiText();
            this.Text16.ClientRectangle = new RectangleD(7.6, 1, 4.2, 0.4);
            this.Text16.Guid = "a800af0c06c0469e86e98a3deba6ee75";
            this.Text16.Name = "Text16";
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            this.Text16.Type = StiSystemTextType.Expression;
            this.Text16.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text16.Brush = new StiSolidBrush(Color.Transparent);
            this.Text16.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text16.Indicator = null;
            this.Text16.Interaction = null;
            this.Text16.Margins = new StiMargins(0, 0, 0, 0);
            this.Text16.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text16.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            this.ReportTitleBand2.Interaction = null;
            // 
            // HeaderBand1
            // 
            this.HeaderBand1 = new StiHeaderBand();
            this.HeaderBand1.ClientRectangle = new RectangleD(0, 2.91, 20.6, 0.8);
            this.HeaderBand1.Name = "HeaderBand1";
            this.HeaderBand1.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.HeaderBand1.Brush = new StiSolidBrush(Color.Transparent);
            // 
            // Text11
            // 
            this.Text11 = new StiText();
            this.Text11.ClientRectangle = new RectangleD(3, 0, 6.2, 0.6);
            this.Text11.Guid = "49f1c68b2e094a88bbdc8ab27dc70c2a";
            this.Text11.HorAlignment = StiTextHorAlignment.Center;
            this.Text11.Name = "Text11";
            this.Text11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text11__GetValue);
            this.Text11.Type = StiSystemTextType.Expression;
            this.Text11.VertAlignment = StiVertAlignment.Center;
            this.Text11.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text11.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text11.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text11.Indicator = null;
            this.Text11.Interaction = null;
            this.Text11.Margins = new StiMargins(0, 0, 0, 0);
            this.Text11.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text11.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text10
            // 
            this.Text10 = new StiText();
            this.Text10.ClientRectangle = new RectangleD(0.8, 0, 2.2, 0.6);
            this.Text10.Guid = "f36417fe5f364b5aada569d3d7b2e276";
            this.Text10.HorAlignment = StiTextHorAlignment.Center;
            this.Text10.Name = "Text10";
            this.Text10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text10__GetValue);
            this.Text10.Type = StiSystemTextType.Expression;
            this.Text10.VertAlignment = StiVertAlignment.Center;
            this.Text10.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text10.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text10.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text10.Indicator = null;
            this.Text10_Interaction = new StiInteraction();
            this.Text10_Interaction.SortingColumn = "Datasp_venRankClientes2.rutcte";
            this.Text10_Interaction.DrillDownPageGuid = null;
            this.Text10.Margins = new StiMargins(0, 0, 0, 0);
            this.Text10.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text10.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text13
            // 
            this.Text13 = new StiText();
            this.Text13.ClientRectangle = new RectangleD(15.6, 0, 1.6, 0.6);
            this.Text13.Guid = "46a387e00c5046469c25b25db19e1290";
            this.Text13.HorAlignment = StiTextHorAlignment.Center;
            this.Text13.Name = "Text13";
            this.Text13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text13__GetValue);
            this.Text13.Type = StiSystemTextType.Expression;
            this.Text13.VertAlignment = StiVertAlignment.Center;
            this.Text13.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text13.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text13.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text13.Indicator = null;
            this.Text13.Interaction = null;
            this.Text13.Margins = new StiMargins(0, 0, 0, 0);
            this.Text13.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text13.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text4
            // 
            this.Text4 = new StiText();
            this.Text4.ClientRectangle = new RectangleD(9.2, 0, 3.2, 0.6);
            this.Text4.Guid = "df5978f1b9f144af83d1f06441ddba8f";
            this.Text4.HorAlignment = StiTextHorAlignment.Center;
            this.Text4.Name = "Text4";
            this.Text4.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text4__GetValue);
            this.Text4.Type = StiSystemTextType.Expression;
            this.Text4.VertAlignment = StiVertAlignment.Center;
            this.Text4.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text4.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text4.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text4.Indicator = null;
            this.Text4.Interaction = null;
            this.Text4.Margins = new StiMargins(0, 0, 0, 0);
            this.Text4.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text4.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text19
            // 
            this.Text19 = new StiText();
            this.Text19.ClientRectangle = new RectangleD(17.2, 0, 3.4, 0.6);
            this.Text19.Guid = "b70548ab26554ab0ac2ba0656dfbafce";
            this.Text19.HorAlignment = StiTextHorAlignment.Center;
            this.Text19.Name = "Text19";
            this.Text19.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text19__GetValue);
            this.Text19.Type = StiSystemTextType.Expression;
            this.Text19.VertAlignment = StiVertAlignment.Center;
            this.Text19.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text19.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text19.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text19.Indicator = null;
            this.Text19_Interaction = new StiInteraction();
            this.Text19_Interaction.SortingColumn = "Datasp_venRankClientes2.ventaTotal";
            this.Text19_Interaction.DrillDownPageGuid = null;
            this.Text19.Margins = new StiMargins(0, 0, 0, 0);
            this.Text19.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text19.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text7
            // 
            this.Text7 = new StiText();
            this.Text7.ClientRectangle = new RectangleD(0, 0, 0.8, 0.6);
            this.Text7.Guid = "92dfdb81e8e04535876dd7fc471c78be";
            this.Text7.HorAlignment = StiTextHorAlignment.Center;
            this.Text7.Name = "Text7";
            this.Text7.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text7__GetValue);
            this.Text7.Type = StiSystemTextType.Expression;
            this.Text7.VertAlignment = StiVertAlignment.Center;
            this.Text7.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text7.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text7.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text7.Indicator = null;
            this.Text7.Interaction = null;
            this.Text7.Margins = new StiMargins(0, 0, 0, 0);
            this.Text7.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text7.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text3
            // 
            this.Text3 = new StiText();
            this.Text3.ClientRectangle = new RectangleD(12.4, 0, 3.2, 0.6);
            this.Text3.Guid = "c586b8812ba24ed58d422daa04b0773c";
            this.Text3.HorAlignment = StiTextHorAlignment.Center;
            this.Text3.Name = "Text3";
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            this.Text3.Type = StiSystemTextType.Expression;
            this.Text3.VertAlignment = StiVertAlignment.Center;
            this.Text3.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text3.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.Text3.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.Text3.Indicator = null;
            this.Text3.Interaction = null;
            this.Text3.Margins = new StiMargins(0, 0, 0, 0);
            this.Text3.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
            this.Text3.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            this.HeaderBand1.Guid = null;
            this.HeaderBand1.Interaction = null;
            // 
            // Datasp_venRankClientes2
            // 
            this.Datasp_venRankClientes2 = new StiDataBand();
            this.Datasp_venRankClientes2.ClientRectangle = new RectangleD(0, 4.51, 20.6, 0.4);
            this.Datasp_venRankClientes2.DataSourceName = "sp_venRankClientes";
            this.Datasp_venRankClientes2.Name = "Datasp_venRankClientes2";
            this.Datasp_venRankClientes2.Sort = new string[0];
            this.Datasp_venRankClientes2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Datasp_venRankClientes2.Brush = new StiSolidBrush(Color.Transparent);
            this.Datasp_venRankClientes2.BusinessObjectGuid = null;
            // 
            // Datasp_venRankClientes_nomcte
            // 
            this.Datasp_venRankClientes_nomcte = new StiText();
            this.Datasp_venRankClientes_nomcte.CanGrow = true;
            this.Datasp_venRankClientes_nomcte.ClientRectangle = new RectangleD(3, 0, 6.2, 0.4);
            this.Datasp_venRankClientes_nomcte.Name = "Datasp_venRankClientes_nomcte";
            this.Datasp_venRankClientes_nomcte.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Datasp_venRankClientes_nomcte__GetValue);
            this.Datasp_venRankClientes_nomcte.VertAlignment = StiVertAlignment.Center;
            this.Datasp_venRankClientes_nomcte.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Datasp_venRankClientes_nomcte.Brush = new StiSolidBrush(Color.Transparent);
            this.Datasp_venRankClientes_nomcte.Font = new Font("Arial", 8F);
            this.Datasp_venRankClientes_nomcte.Guid = null;
            this.Datasp_venRankClientes_nomcte.Indicator = null;
            this.Datasp_venRankClientes_nomcte.Interaction = null;
            this.Datasp_venRankClientes_nomcte.Margins = new StiMargins(0, 0, 0, 0);
            this.Datasp_venRankClientes_nomcte.TextBrush = new StiSolidBrush(Color.Black);
            this.Datasp_venRankClientes_nomcte.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Datasp_venRankClientes_rutcte
            // 
            this.Datasp_venRankClientes_rutcte = new StiText();
            this.Datasp_venRankClientes_rutcte.CanGrow = true;
            this.Datasp_venRankClientes_rutcte.ClientRectangle = new RectangleD(1, 0, 2, 0.4);
            this.Datasp_venRankClientes_rutcte.BeforePrint += new System.EventHandler(this.Datasp_venRankClientes_rutcte_Conditions);
            this.Datasp_venRankClientes_rutcte.Name = "Datasp_venRankClientes_rutcte";
            this.Datasp_venRankClientes_rutcte.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Datasp_venRankClientes_rutcte__GetValue);
            this.Datasp_venRankClientes_rutcte.Type = StiSystemTextType.Expression;
            this.Datasp_venRankClientes_rutcte.VertAlignment = StiVertAlignment.Center;
            this.Datasp_venRankClientes_rutcte.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Datasp_venRankClientes_rutcte.Brush = new StiSolidBrush(Color.Transparent);
            this.Datasp_venRankClientes_rutcte.Font = new Font("Arial", 8F);
            this.Datasp_venRankClientes_rutcte.Guid = null;
            this.Datasp_venRankClientes_rutcte.Indicator = null;
            this.Datasp_venRankClientes_rutcte.Interaction = null;
            this.Datasp_venRankClientes_rutcte.Margins = new StiMargins(0, 0, 0, 0);
            this.Datasp_venRankClientes_rutcte.TextBrush = new StiSolidBrush(Color.Black);
            this.Datasp_venRankClientes_rutcte.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Datasp_venRankClientes_totDoctos
            // 
            this.Datasp_venRankClientes_totDoctos = new StiText();
            this.Datasp_venRankClientes_totDoctos.CanGrow = true;
            this.Datasp_venRankClientes_totDoctos.ClientRectangle = new RectangleD(9.2, 0, 3.2, 0.4);
            this.Datasp_venRankClientes_totDoctos.HorAlignment = StiTextHorAlignment.Right;
            this.Datasp_venRankClientes_totDoctos.Name = "Datasp_venRankClientes_totDoctos";
            this.Datasp_venRankClientes_totDoctos.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Datasp_venRankClientes_totDoctos__GetValue);
            this.Datasp_venRankClientes_totDoctos.VertAlignment = StiVertAlignment.Center;
            this.Datasp_venRankClientes_totDoctos.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Datasp_venRankClientes_totDoctos.Brush = new StiSolidBrush(Color.Transparent);
            this.Datasp_venRankClientes_totDoctos.Font = new Font("Arial", 8F);
            this.Datasp_venRankClientes_totDoctos.Guid = null;
            this.Datasp_venRankClientes_totDoctos.Indicator = null;
            this.Datasp_venRankClientes_totDoctos.Interaction = null;
            this.Datasp_venRankClientes_totDoctos.Margins = new StiMargins(0, 0, 0, 0);
            this.Datasp_venRankClientes_totDoctos.TextBrush = new StiSolidBrush(Color.Black);
            this.Datasp_venRankClientes_totDoctos.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            this.Datasp_venRankClientes_totDoctos.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Datasp_venRankClientes_ventaTotal
            // 
            this.Datasp_venRankClientes_ventaTotal = new StiText();
            this.Datasp_venRankClientes_ventaTotal.CanGrow = true;
            this.Datasp_venRankClientes_ventaTotal.ClientRectangle = new RectangleD(17.2, 0, 3.2, 0.4);
            this.Datasp_venRankClientes_ventaTotal.HorAlignment = StiTextHorAlignment.Right;
            this.Datasp_venRankClientes_ventaTotal.Name = "Datasp_venRankClientes_ventaTotal";
            this.Datasp_venRankClientes_ventaTotal.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Datasp_venRankClientes_ventaTotal__GetValue);
            this.Datasp_venRankClientes_ventaTotal.Type = StiSystemTextType.Expression;
            this.Datasp_venRankClientes_ventaTotal.VertAlignment = StiVertAlignment.Center;
            this.Datasp_venRankClientes_ventaTotal.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Datasp_venRankClientes_ventaTotal.Brush = new StiSolidBrush(Color.Transparent);
            this.Datasp_venRankClientes_ventaTotal.Font = new Font("Arial", 8F);
            this.Datasp_venRankClientes_ventaTotal.Guid = null;
            this.Datasp_venRankClientes_ventaTotal.Indicator = null;
            this.Datasp_venRankClientes_ventaTotal.Interaction = null;
            this.Datasp_venRankClientes_ventaTotal.Margins = new StiMargins(0, 0, 0, 0);
            this.Datasp_venRankClientes_ventaTotal.TextBrush = new StiSolidBrush(Color.Black);
            this.Datasp_venRankClientes_ventaTotal.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            this.Datasp_venRankClientes_ventaTotal.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text2
            // 
            this.Text2 = new StiText();
            this.Text2.CanGrow = true;
            this.Text2.ClientRectangle = new RectangleD(15.8, 0, 1.4, 0.4);
            this.Text2.Guid = "d4bfc1cd294f4fc18ac4aec0cf072e2f";
            this.Text2.HorAlignment = StiTextHorAlignment.Right;
            this.Text2.Name = "Text2";
            this.Text2.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text2__GetValue);
            this.Text2.Type = StiSystemTextType.Expression;
            this.Text2.VertAlignment = StiVertAlignment.Center;
            this.Text2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text2.Brush = new StiSolidBrush(Color.Transparent);
            this.Text2.Font = new Font("Arial", 8F);
            this.Text2.Indicator = null;
            this.Text2.Interaction = null;
            this.Text2.Margins = new StiMargins(0, 0, 0, 0);
            this.Text2.TextBrush = new StiSolidBrush(Color.Black);
            this.Text2.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ".", 2, ",", 3, true, true, " ");
            this.Text2.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text6
            // 
            this.Text6 = new StiText();
            this.Text6.ClientRectangle = new RectangleD(0, 0, 0.8, 0.4);
            this.Text6.HorAlignment = StiTextHorAlignment.Right;
            this.Text6.Name = "Text6";
            this.Text6.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text6__GetValue);
            this.Text6.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text6.Brush = new StiSolidBrush(Color.Transparent);
            this.Text6.Font = new Font("Arial", 8F);
            this.Text6.Guid = null;
            this.Text6.Indicator = null;
            this.Text6.Interaction = null;
            this.Text6.Margins = new StiMargins(0, 0, 0, 0);
            this.Text6.TextBrush = new StiSolidBrush(Color.Black);
            this.Text6.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Text5
            // 
            this.Text5 = new StiText();
            this.Text5.CanGrow = true;
            this.Text5.ClientRectangle = new RectangleD(12.4, 0, 3.2, 0.4);
            this.Text5.Guid = "047411b45af94f95b4ac0d75ad7d0f12";
            this.Text5.HorAlignment = StiTextHorAlignment.Right;
            this.Text5.Name = "Text5";
            this.Text5.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text5__GetValue);
            this.Text5.Type = StiSystemTextType.DataColumn;
            this.Text5.VertAlignment = StiVertAlignment.Center;
            this.Text5.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text5.Brush = new StiSolidBrush(Color.Transparent);
            this.Text5.Font = new Font("Arial", 8F);
            this.Text5.Indicator = null;
            this.Text5.Interaction = null;
            this.Text5.Margins = new StiMargins(0, 0, 0, 0);
            this.Text5.TextBrush = new StiSolidBrush(Color.Black);
            this.Text5.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ".", 2, ",", 3, true, true, " ");
            this.Text5.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            this.Datasp_venRankClientes2.DataRelationName = null;
            this.Datasp_venRankClientes2.Guid = null;
            this.Datasp_venRankClientes2.Interaction = null;
            this.Datasp_venRankClientes2.MasterComponent = null;
            // 
            // FooterBand1
            // 
            this.FooterBand1 = new StiFooterBand();
            this.FooterBand1.ClientRectangle = new RectangleD(0, 5.71, 20.6, 15.4);
            this.FooterBand1.Name = "FooterBand1";
            this.FooterBand1.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.FooterBand1.Brush = new StiSolidBrush(Color.Transparent);
            // 
            // Text1
            // 
            this.Text1 = new StiText();
            this.Text1.ClientRectangle = new RectangleD(16.4, 0, 4, 0.6);
            this.Text1.HorAlignment = StiTextHorAlignment.Right;
            this.Text1.Name = "Text1";
            this.Text1.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text1__GetValue);
            this.Text1.Type = StiSystemTextType.Expression;
            this.Text1.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Text1.Brush = new StiSolidBrush(Color.Transparent);
            this.Text1.Font = new Font("Arial", 8F, FontStyle.Bold);
            this.Text1.Guid = null;
            this.Text1.Indicator = null;
            this.Text1.Interaction = null;
            this.Text1.Margins = new StiMargins(0, 0, 0, 0);
            this.Text1.TextBrush = new StiSolidBrush(Color.Black);
            this.Text1.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            this.Text1.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, StringTrimming.None);
            // 
            // Chart2
            // 
            this.Chart2 = new StiChart();
            this.Chart2.ClientRectangle = new RectangleD(0.4, 0.6, 19.8, 10.6);
            this.Chart2.BeforePrint += new System.EventHandler(this.Chart2_Conditions);
            this.Chart2.CustomStyleName = "";
            this.Chart2.GrowToHeight = true;
            this.Chart2.Name = "Chart2";
            this.Chart2.Sort = new string[0];
            this.Chart2_Area = new StiClusteredColumnArea();
            this.Chart2_Area.BorderColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_Area.Brush = new StiGradientBrush(Color.FromArgb(255, 255, 255, 255), Color.FromArgb(255, 252, 250, 248), 90);
            this.Chart2_Area.GridLinesHor = new StiGridLinesHor(Color.FromArgb(100, 62, 60, 58), StiPenStyle.Dot, true, Color.FromArgb(100, 62, 60, 58), StiPenStyle.Dot, false, 0, true);
            this.Chart2_Area.GridLinesHorRight = new StiGridLinesHor(Color.Silver, StiPenStyle.Dot, false, Color.Gainsboro, StiPenStyle.Dot, false, 0, true);
            this.Chart2_Area.GridLinesVert = new StiGridLinesVert(Color.FromArgb(100, 62, 60, 58), StiPenStyle.Dot, true, Color.FromArgb(100, 62, 60, 58), StiPenStyle.Dot, false, 0, true);
            this.Chart2_Area.InterlacingHor = new StiInterlacingHor(new StiSolidBrush(Color.FromArgb(10, 112, 110, 108)), true, true);
            this.Chart2_Area.InterlacingVert = new StiInterlacingVert(new StiSolidBrush(Color.FromArgb(10, 112, 110, 108)), true, true);
            this.Chart2_Area.XAxis = new StiXBottomAxis(new StiAxisLabels("", "", "", 45F, new Font("Tahoma", 8F), true, StiLabelsPlacement.OneLine, Color.FromArgb(255, 62, 60, 58), 0F, StiMarkerAlignment.Center, 0F, true, false), new StiAxisRange(true, 0, 0), new StiAxisTitle(new Font("Tahoma", 12F, FontStyle.Bold), "", Color.FromArgb(255, 62, 60, 58), true, StringAlignment.Near, StiDirection.LeftToRight, true), new StiAxisTicks(true, 5F, false, 2F, 4, 0, 5F), new StiAxisInteraction(false, true), StiArrowStyle.None, StiPenStyle.Solid, Color.FromArgb(255, 62, 60, 58), 1F, true, true, StiShowXAxis.Both, false, true, new StiAxisDateTimeStep(StiTimeDateStep.None, 1), false);
            this.Chart2_Area.XTopAxis = new StiXTopAxis(new StiAxisLabels("", "", "", 0F, new Font("Tahoma", 8F), true, StiLabelsPlacement.OneLine, Color.FromArgb(255, 62, 60, 58), 0F, StiMarkerAlignment.Center, 0F, true, false), new StiAxisRange(true, 0, 0), new StiAxisTitle(new Font("Tahoma", 12F, FontStyle.Bold), "", Color.FromArgb(255, 62, 60, 58), true, StringAlignment.Center, StiDirection.LeftToRight, true), new StiAxisTicks(true, 5F, false, 2F, 4, 0, 5F), new StiAxisInteraction(false, true), StiArrowStyle.None, StiPenStyle.Solid, Color.FromArgb(255, 62, 60, 58), 1F, false, true, false, true, false);
            this.Chart2_Area.YAxis = new StiYLeftAxis(new StiAxisLabels("", "", "", 0F, new Font("Tahoma", 8F), true, StiLabelsPlacement.OneLine, Color.FromArgb(255, 62, 60, 58), 0F, StiMarkerAlignment.Center, 0F, true, false), new StiAxisRange(true, 0, 0), new StiAxisTitle(new Font("Tahoma", 12F, FontStyle.Bold), "", Color.FromArgb(255, 62, 60, 58), true, StringAlignment.Center, StiDirection.BottomToTop, true), new StiAxisTicks(true, 5F, false, 2F, 4, 0, 5F), new StiAxisInteraction(false, true), StiArrowStyle.None, StiPenStyle.Solid, Color.FromArgb(255, 62, 60, 58), 1F, true, true, StiShowYAxis.Both, true, false);
            this.Chart2_Area.YRightAxis = new StiYRightAxis(new StiAxisLabels("", "", "", 0F, new Font("Tahoma", 8F), true, StiLabelsPlacement.OneLine, Color.FromArgb(255, 62, 60, 58), 0F, StiMarkerAlignment.Left, 0F, true, false), new StiAxisRange(true, 0, 0), new StiAxisTitle(new Font("Tahoma", 12F, FontStyle.Bold), "", Color.FromArgb(255, 62, 60, 58), true, StringAlignment.Center, StiDirection.TopToBottom, true), new StiAxisTicks(true, 5F, false, 2F, 4, 0, 5F), new StiAxisInteraction(false, true), StiArrowStyle.None, StiPenStyle.Solid, Color.FromArgb(255, 62, 60, 58), 1F, false, true, true, false);
            this.Chart2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.Chart2.Brush = new StiSolidBrush(Color.FromArgb(255, 255, 255, 255));
            this.Chart2.Guid = null;
            this.Chart2.Interaction = null;
            this.Chart2_Legend = new StiLegend();
            this.Chart2_Legend.BorderColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_Legend.Direction = StiLegendDirection.TopToBottom;
            this.Chart2_Legend.LabelsColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_Legend.MarkerSize = new Size(10, 10);
            this.Chart2_Legend.MarkerVisible = false;
            this.Chart2_Legend.TitleColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_Legend.Visible = false;
            this.Chart2_Legend.Brush = new StiGradientBrush(Color.FromArgb(255, 255, 255, 255), Color.FromArgb(255, 232, 230, 228), 90);
            this.Chart2_Legend.Font = new Font("Arial", 8F);
            this.Chart2_Legend.TitleFont = new Font("Arial", 14F, FontStyle.Bold);
            this.Chart2.MasterComponent = null;
            // 
            // Item43
            // 
            this.Item43 = new StiClusteredColumnSeries();
            this.Item43.ArgumentDataColumn = "sp_venRankClientes.nomcte";
            this.Item43.BorderColor = Color.FromArgb(255, 51, 58, 68);
            this.Item43.GetTitle += new Stimulsoft.Report.Events.StiGetTitleEventHandler(this.Item43__GetTitle);
            this.Item43.ValueDataColumn = "sp_venRankClientes.ventaTotal";
            this.Item43.Brush = new StiGradientBrush(Color.FromArgb(255, 151, 158, 168), Color.FromArgb(255, 101, 108, 118), 0);
            this.Item43.BrushNegative = new StiSolidBrush(Color.Firebrick);
            this.Item43.DrillDownPageGuid = null;
            this.Item43_SeriesLabels = new StiRightAxisLabels();
            this.Item43_SeriesLabels.BorderColor = Color.FromArgb(255, 62, 60, 58);
            this.Item43_SeriesLabels.LabelColor = Color.FromArgb(255, 62, 60, 58);
            this.Item43_SeriesLabels.MarkerSize = new Size(8, 6);
            this.Item43_SeriesLabels.UseSeriesColor = true;
            this.Item43_SeriesLabels.ValueTypeSeparator = "-";
            this.Item43_SeriesLabels.Brush = new StiSolidBrush(Color.FromArgb(255, 212, 210, 208));
            this.Item43_SeriesLabels.Font = new Font("Arial", 7F);
            this.Item43_TopN = new StiSeriesTopN();
            this.Item43_TrendLine = new StiTrendLineNone();
            this.Item43_TrendLine.LineColor = Color.Black;
            this.Item43_TrendLine.ShowShadow = true;
            this.Chart2_SeriesLabels = new StiInsideEndAxisLabels();
            this.Chart2_SeriesLabels.BorderColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_SeriesLabels.LabelColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_SeriesLabels.MarkerSize = new Size(8, 6);
            this.Chart2_SeriesLabels.ValueTypeSeparator = "-";
            this.Chart2_SeriesLabels.Visible = false;
            this.Chart2_SeriesLabels.Brush = new StiSolidBrush(Color.FromArgb(255, 212, 210, 208));
            this.Chart2_SeriesLabels.Font = new Font("Arial", 7F);
            this.Chart2.Style = new StiStyle13();
            this.Chart2_Table = new StiChartTable();
            this.Chart2_Table.GridLineColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_Table.TextColor = Color.FromArgb(255, 62, 60, 58);
            this.Chart2_Table.Font = new Font("Tahoma", 8F);
            this.Chart2.Title = new StiChartTitle(new Font("Tahoma", 12F, FontStyle.Bold), "", new StiSolidBrush(Color.FromArgb(255, 62, 60, 58)), true, StringAlignment.Center, StiChartTitleDock.Top, 2, false, true);
            this.FooterBand1.Guid = null;
            this.FooterBand1.Interaction = null;
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            this.Page1.Margins = new StiMargins(0.5, 0.5, 0.5, 0.5);
            this.Page1_Watermark = new StiWatermark();
            this.Page1_Watermark.Font = new Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            this.Page1_Watermark.TextBrush = new StiSolidBrush(Color.FromArgb(50, 0, 0, 0));
            this.Report_PrinterSettings = new StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            this.PageFooterBand1.Page = this.Page1;
            this.PageFooterBand1.Parent = this.Page1;
            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.PageFooterBand1;
            this.Text36.Page = this.Page1;
            this.Text36.Parent = this.PageFooterBand1;
            this.ReportTitleBand2.Page = this.Page1;
            this.ReportTitleBand2.Parent = this.Page1;
            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.ReportTitleBand2;
            this.Text14.Page = this.Page1;
            this.Text14.Parent = this.ReportTitleBand2;
            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.ReportTitleBand2;
            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.ReportTitleBand2;
            this.Text15.Page = this.Page1;
            this.Text15.Parent = this.ReportTitleBand2;
            this.Text34.Page = this.Page1;
            this.Text34.Parent = this.ReportTitleBand2;
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.ReportTitleBand2;
            this.Text125.Page = this.Page1;
            this.Text125.Parent = this.ReportTitleBand2;
            this.Text129.Page = this.Page1;
            this.Text129.Parent = this.ReportTitleBand2;
            this.Text16.Page = this.Page1;
            this.Text16.Parent = this.ReportTitleBand2;
            this.HeaderBand1.Page = this.Page1;
            this.HeaderBand1.Parent = this.Page1;
            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.HeaderBand1;
            this.Text10.Interaction = this.Text10_Interaction;
            this.Text10.Page = this.Page1;
            this.Text10.Parent = this.HeaderBand1;
            this.Text13.Page = this.Page1;
            this.Text13.Parent = this.HeaderBand1;
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.HeaderBand1;
            this.Text19.Interaction = this.Text19_Interaction;
            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.HeaderBand1;
            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.HeaderBand1;
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.HeaderBand1;
            this.Datasp_venRankClientes2.Page = this.Page1;
            this.Datasp_venRankClientes2.Parent = this.Page1;
            this.Datasp_venRankClientes_nomcte.Page = this.Page1;
            this.Datasp_venRankClientes_nomcte.Parent = this.Datasp_venRankClientes2;
            this.Datasp_venRankClientes_rutcte.Page = this.Page1;
            this.Datasp_venRankClientes_rutcte.Parent = this.Datasp_venRankClientes2;
            this.Datasp_venRankClientes_totDoctos.Page = this.Page1;
            this.Datasp_venRankClientes_totDoctos.Parent = this.Datasp_venRankClientes2;
            this.Datasp_venRankClientes_ventaTotal.Page = this.Page1;
            this.Datasp_venRankClientes_ventaTotal.Parent = this.Datasp_venRankClientes2;
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.Datasp_venRankClientes2;
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.Datasp_venRankClientes2;
            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.Datasp_venRankClientes2;
            this.FooterBand1.Page = this.Page1;
            this.FooterBand1.Parent = this.Page1;
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.FooterBand1;
            this.Chart2.Area = this.Chart2_Area;
            this.Chart2.Legend = this.Chart2_Legend;
            this.Chart2.Page = this.Page1;
            this.Chart2.Parent = this.FooterBand1;
            this.Chart2.SeriesLabels = this.Chart2_SeriesLabels;
            this.Chart2.Table = this.Chart2_Table;
            this.Chart2_Area.Chart = this.Chart2;
            this.Chart2_Legend.Chart = this.Chart2;
            this.Item43.Chart = this.Chart2;
            this.Item43.SeriesLabels = this.Item43_SeriesLabels;
            this.Item43.TopN = this.Item43_TopN;
            this.Item43.TrendLine = this.Item43_TrendLine;
            this.Item43_SeriesLabels.Chart = this.Chart2;
            this.Chart2_SeriesLabels.Chart = this.Chart2;
            // 
            // Add to Datasp_venRankClientes2.Events
            // 
            this.Datasp_venRankClientes2.BeginRender += new System.EventHandler(this.Datasp_venRankClientes2__BeginRender);
            this.Datasp_venRankClientes2.EndRender += new System.EventHandler(this.Datasp_venRankClientes2__EndRender);
            this.Datasp_venRankClientes2.Rendering += new System.EventHandler(this.Datasp_venRankClientes2__Rendering);
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            this.AggregateFunctions = new object[] {
                    this.Text2_Sum1,
                    this.Text1_Sum};
            // 
            // Add to PageFooterBand1.Components
            // 
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new StiComponent[] {
                        this.Text26,
                        this.Text36});
            // 
            // Add to ReportTitleBand2.Components
            // 
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new StiComponent[] {
                        this.Text12,
                        this.Text14,
                        this.Text29,
                        this.Text27,
                        this.Text15,
                        this.Text34,
                        this.Text8,
                        this.Text125,
                        this.Text129,
                        this.Text16});
            // 
            // Add to HeaderBand1.Components
            // 
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new StiComponent[] {
                        this.Text11,
                        this.Text10,
                        this.Text13,
                        this.Text4,
                        this.Text19,
                        this.Text7,
                        this.Text3});
            // 
            // Add to Datasp_venRankClientes2.Components
            // 
            this.Datasp_venRankClientes2.Components.Clear();
            this.Datasp_venRankClientes2.Components.AddRange(new StiComponent[] {
                        this.Datasp_venRankClientes_nomcte,
                        this.Datasp_venRankClientes_rutcte,
                        this.Datasp_venRankClientes_totDoctos,
                        this.Datasp_venRankClientes_ventaTotal,
                        this.Text2,
                        this.Text6,
                        this.Text5});
            // 
            // Add to Chart2.Series
            // 
            this.Chart2.Series.Clear();
            this.Chart2.Series.AddRange(new IStiSeries[] {
                        this.Item43});
            // 
            // Add to FooterBand1.Components
            // 
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new StiComponent[] {
                        this.Text1,
                        this.Chart2});
            // 
            // Add to Page1.Components
            // 
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new StiComponent[] {
                        this.PageFooterBand1,
                        this.ReportTitleBand2,
                        this.HeaderBand1,
                        this.Datasp_venRankClientes2,
                        this.FooterBand1});
            // 
            // Add to Pages
            // 
            this.Pages.Clear();
            this.Pages.AddRange(new StiPage[] {
                        this.Page1});
            this.sp_Registro_Sel.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
                        new StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
                        new StiDataColumn("rutemp", "rutemp", "rutemp", typeof(int)),
                        new StiDataColumn("digemp", "digemp", "digemp", typeof(string)),
                        new StiDataColumn("diremp", "diremp", "diremp", typeof(string)),
                        new StiDataColumn("regemp", "regemp", "regemp", typeof(int)),
                        new StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
                        new StiDataColumn("fonemp1", "fonemp1", "fonemp1", typeof(string)),
                        new StiDataColumn("faxemp1", "faxemp1", "faxemp1", typeof(string)),
                        new StiDataColumn("emaemp", "emaemp", "emaemp", typeof(string)),
                        new StiDataColumn("giremp", "giremp", "giremp", typeof(string)),
                        new StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
                        new StiDataColumn("imagen1", "imagen1", "imagen1", typeof(byte[])),
                        new StiDataColumn("codigo_postal", "codigo_postal", "codigo_postal", typeof(string)),
                        new StiDataColumn("codigo_actividad", "codigo_actividad", "codigo_actividad", typeof(int)),
                        new StiDataColumn("nombre_rep", "nombre_rep", "nombre_rep", typeof(string)),
                        new StiDataColumn("rut_rep", "rut_rep", "rut_rep", typeof(int)),
                        new StiDataColumn("dv_rep", "dv_rep", "dv_rep", typeof(string)),
                        new StiDataColumn("giro", "giro", "giro", typeof(string)),
                        new StiDataColumn("oficina_sii", "oficina_sii", "oficina_sii", typeof(string)),
                        new StiDataColumn("fecha_resol", "fecha_resol", "fecha_resol", typeof(DateTime)),
                        new StiDataColumn("numero_resol", "numero_resol", "numero_resol", typeof(int)),
                        new StiDataColumn("observaciones", "observaciones", "observaciones", typeof(string)),
                        new StiDataColumn("nombre_fantasia", "nombre_fantasia", "nombre_fantasia", typeof(string)),
                        new StiDataColumn("rut_firmante", "rut_firmante", "rut_firmante", typeof(string)),
                        new StiDataColumn("fecha_resol_bol", "fecha_resol_bol", "fecha_resol_bol", typeof(DateTime)),
                        new StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int)),
                        new StiDataColumn("nombre_Acepta", "nombre_Acepta", "nombre_Acepta", typeof(string))});
            this.DataSources.Add(this.sp_Registro_Sel);
            this.priSucursales.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
                        new StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.DataSources.Add(this.priSucursales);
            this.sp_venRankClientes.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("rutcte", "rutcte", "rutcte", typeof(decimal)),
                        new StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string)),
                        new StiDataColumn("totDoctos", "totDoctos", "totDoctos", typeof(int)),
                        new StiDataColumn("ventaTotal", "ventaTotal", "ventaTotal", typeof(long)),
                        new StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
                        new StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
                        new StiDataColumn("unidadestotal", "unidadestotal", "unidadestotal", typeof(long))});
            this.sp_venRankClientes.Parameters.AddRange(new StiDataParameter[] {
                        new StiDataParameter("@codsuc", 8, 0),
                        new StiDataParameter("@fecini", 31, 0),
                        new StiDataParameter("@fecfin", 31, 0),
                        new StiDataParameter("@cantidad", 8, 0),
                        new StiDataParameter("@tipo", 12, 10)});
            this.DataSources.Add(this.sp_venRankClientes);
            this.sp_venRankClientes.Type = StiSqlSourceType.StoredProcedure;
            this.DatosSucursal.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
                        new StiDataColumn("codigosii", "codigosii", "codigosii", typeof(string)),
                        new StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
                        new StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
                        new StiDataColumn("dirsuc", "dirsuc", "dirsuc", typeof(string)),
                        new StiDataColumn("comsuc", "comsuc", "comsuc", typeof(long)),
                        new StiDataColumn("ciusuc", "ciusuc", "ciusuc", typeof(long)),
                        new StiDataColumn("regsuc", "regsuc", "regsuc", typeof(long))});
            this.DataSources.Add(this.DatosSucursal);
            this.ConAnalisis.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
                        new StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.DataSources.Add(this.ConAnalisis);
            this.ConUnidadNegocio.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
                        new StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.DataSources.Add(this.ConUnidadNegocio);
            this.datosfiltro.Columns.AddRange(new StiDataColumn[] {
                        new StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
                        new StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
            this.DataSources.Add(this.datosfiltro);
            this.Dictionary.Databases.Add(new StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=PELDAREX_12345678;Integrated Security=False;User ID=sa;Data Source=desarrollo.peldarex.example,49172;Persist Security Info=False", false));
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.sp_venRankClientes.Connecting += new System.EventHandler(this.Getsp_venRankClientes_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
            this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
        }
        
        /// <summary>
        /// Builds the call with the company RUT as a quoted literal. Each apostrophe in RutEmpresa
        /// is doubled so the value stays inside the quotes, e.g. O'X becomes 'O''X'.
        /// </summary>
        public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
        {
            this.sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel '" + this.ToString(RutEmpresa).Replace("'", "''") + "'";
        }
        
        public void GetpriSucursales_SqlCommand(object sender, System.EventArgs e)
        {
            // Puts a 0/"TODAS" row in front of the branch list used by the SUCURSALES prompt, so 0
            // is the all-branches choice; UNION also removes duplicate rows and the result is
            // ordered by code.
            this.priSucursales.SqlCommand = "SELECT 0 as codsUC, 'TODAS' as nomsuc\r\nUNION\r\nselect codsuc,nomsuc from priSucursales\r\n\tORDER BY codsUC\r\n";
        }
        
        public void Getsp_venRankClientes_SqlCommand(object sender, System.EventArgs e)
        {
            // SUCURSALES, Canti, Tipo, unineg and analisis are written into the text as literals.
            // The dates go through the @fecini and @fecfin placeholders, so they reach the server
            // as typed parameter values rather than formatted strings.
            this.sp_venRankClientes.SqlCommand = "execute sp_venRankClientes " + this.ToString(SUCURSALES) + ",@fecini,@fecfin," + this.ToString(Canti) + "," + this.ToString(Tipo) + "," + this.ToString(unineg) + "," + this.ToString(analisis) + "\r\n";
            this.sp_venRankClientes.Parameters["@codsuc"].ParameterValue = 0;
            this.sp_venRankClientes.Parameters["@fecini"].ParameterValue = FECINI;
            this.sp_venRankClientes.Parameters["@fecfin"].ParameterValue = FECFIN;
            this.sp_venRankClientes.Parameters["@cantidad"].ParameterValue = 10;
            this.sp_venRankClientes.Parameters["@tipo"].ParameterValue = Tipo;
        }
        
        public void GetDatosSucursal_SqlCommand(object sender, System.EventArgs e)
        {
            // Selects the branch whose code equals SUCURSALES; Text125 reads its nomsuc only when
            // SUCURSALES is not 0, because 0 prints TODAS instead.
            this.DatosSucursal.SqlCommand = "select * from priSucursales where codsuc = " + this.ToString(SUCURSALES);
        }
        
        public void GetConAnalisis_SqlCommand(object sender, System.EventArgs e)
        {
            // The 0/"TODAS" row is selected FROM conAnalisis, so UNION collapses it to a single
            // row, and the row is absent when that table is empty; the real entries are limited to
            // tipoanalisis 1.
            this.ConAnalisis.SqlCommand = "SELECT 0 as [codigoAnalisis]  ,'TODAS' AS [descripcion] FROM [conAnalisis] \r\nUNION\r\nSELECT [codigoAnalisis]  ,[descripcion] FROM [conAnalisis] WHERE tipoanalisis=1\r\n";
        }
        
        public void GetConUnidadNegocio_SqlCommand(object sender, System.EventArgs e)
        {
            this.ConUnidadNegocio.SqlCommand = "SELECT 0 as [idUniNeg]  ,'TODOS' AS [descripcion] \r\nUNION\r\nSELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] \r\n";
        }
        
        public void Getdatosfiltro_SqlCommand(object sender, System.EventArgs e)
        {
            this.datosfiltro.SqlCommand = "SELECT COALESCE((SELECT descripcion \r\nFROM conAnalisis\r\nwhere codigoAnalisis=" + this.ToString(analisis) + " AND tipoanalisis=1),'TODOS') as nomanalisis\r\n,COALESCE((SELECT [descripcion]    \r\n\tFROM [conUnidadNegocio]\r\n\twhere idUniNeg=" + this.ToString(unineg) + "),'TODOS') as nomunineg\r\n\r\n";
        }
        #endregion StiReport Designer generated code - do not modify

        /// <summary>
        /// Creates dataset
        /// </summary>
        public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Binds the source to the database entry that InitializeComponent registers under the
            /// same name; the SQL text itself is set later by Getsp_Registro_Sel_SqlCommand.
            /// </summary>
            public sp_Registro_SelDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_Registro_Sel", "sp_Registro_Sel", "", true, false, 30)
            {
            }

            public virtual int idcomuna
            {
                // Each typed getter reads the named column of the current row and converts it with
                // ChangeType to the declared type; every other property of these source classes
                // follows the same pattern.
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["idcomuna"], typeof(int), true)));
                }
            }

            public virtual string empresa
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["empresa"], typeof(string), true)));
                }
            }

            public virtual int rutemp
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["rutemp"], typeof(int), true)));
                }
            }

            public virtual string digemp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["digemp"], typeof(string), true)));
                }
            }

            public virtual string diremp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["diremp"], typeof(string), true)));
                }
            }

            public virtual int regemp
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["regemp"], typeof(int), true)));
                }
            }

            public virtual string ciudad
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(string), true)));
                }
            }

            public virtual string fonemp1
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["fonemp1"], typeof(string), true)));
                }
            }

            public virtual string faxemp1
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["faxemp1"], typeof(string), true)));
                }
            }

            public virtual string emaemp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["emaemp"], typeof(string), true)));
                }
            }

            public virtual string giremp
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["giremp"], typeof(string), true)));
                }
            }

            public virtual string Comuna
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["Comuna"], typeof(string), true)));
                }
            }

            public virtual byte[] imagen1
            {
                get
                {
                    return ((byte[])(Stimulsoft.Report.StiReport.ChangeType(this["imagen1"], typeof(byte[]), true)));
                }
            }

            public virtual string codigo_postal
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["codigo_postal"], typeof(string), true)));
                }
            }

            public virtual int codigo_actividad
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codigo_actividad"], typeof(int), true)));
                }
            }

            public virtual string nombre_rep
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_rep"], typeof(string), true)));
                }
            }

            public virtual int rut_rep
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["rut_rep"], typeof(int), true)));
                }
            }

            public virtual string dv_rep
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["dv_rep"], typeof(string), true)));
                }
            }

            public virtual string giro
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["giro"], typeof(string), true)));
                }
            }

            public virtual string oficina_sii
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["oficina_sii"], typeof(string), true)));
                }
            }

            public virtual System.DateTime fecha_resol
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol"], typeof(System.DateTime), true)));
                }
            }

            public virtual int numero_resol
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numero_resol"], typeof(int), true)));
                }
            }

            public virtual string observaciones
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["observaciones"], typeof(string), true)));
                }
            }

            /// <summary>
            /// The only column of this source that the layout reads; Text15 prints it in the title.
            /// </summary>
            public virtual string nombre_fantasia
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_fantasia"], typeof(string), true)));
                }
            }

            public virtual string rut_firmante
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["rut_firmante"], typeof(string), true)));
                }
            }

            public virtual System.DateTime fecha_resol_bol
            {
                get
                {
                    return ((System.DateTime)(Stimulsoft.Report.StiReport.ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true)));
                }
            }

            public virtual int numero_resol_bol
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["numero_resol_bol"], typeof(int), true)));
                }
            }

            public virtual string nombre_Acepta
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nombre_Acepta"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Creates dataset
        /// </summary>
        public class priSucursalesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Source behind the SUCURSALES prompt list, which uses codsuc as the value and nomsuc
            /// as the label.
            /// </summary>
            public priSucursalesDataSource() : 
                    base("CONECCIONAPRIXUS", "priSucursales", "priSucursales", "", true, false, 30)
            {
            }

            public virtual long codsuc
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(long), true)));
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Creates dataset
        /// </summary>
        public class sp_venRankClientesDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Main ranking source, set as a stored procedure source in InitializeComponent; it
            /// feeds the data band, both sums and the chart series.
            /// </summary>
            public sp_venRankClientesDataSource() : 
                    base("CONECCIONAPRIXUS", "sp_venRankClientes", "sp_venRankClientes", "", true, false, 30)
            {
            }

            /// <summary>
            /// Declared as decimal; the RUT condition tests its text form against "0".
            /// </summary>
            public virtual decimal rutcte
            {
                get
                {
                    return ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this["rutcte"], typeof(decimal), true)));
                }
            }

            public virtual string nomcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomcte"], typeof(string), true)));
                }
            }

            public virtual int totDoctos
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["totDoctos"], typeof(int), true)));
                }
            }

            /// <summary>
            /// Stored as long but cast to decimal in Text2_GetValue_End and summed by the decimal
            /// sum services.
            /// </summary>
            public virtual long ventaTotal
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["ventaTotal"], typeof(long), true)));
                }
            }

            public virtual string digcte
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["digcte"], typeof(string), true)));
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }

            public virtual long unidadestotal
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["unidadestotal"], typeof(long), true)));
                }
            }
        }
        
        /// <summary>
        /// Creates dataset
        /// </summary>
        public class DatosSucursalDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Holds the branch selected by SUCURSALES; only nomsuc is printed.
            /// </summary>
            public DatosSucursalDataSource() : 
                    base("CONECCIONAPRIXUS", "DatosSucursal", "DatosSucursal", "", true, false, 30)
            {
            }

            public virtual long codsuc
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["codsuc"], typeof(long), true)));
                }
            }

            public virtual string codigosii
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["codigosii"], typeof(string), true)));
                }
            }

            public virtual string ciudad
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["ciudad"], typeof(string), true)));
                }
            }

            public virtual string nomsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomsuc"], typeof(string), true)));
                }
            }

            public virtual string dirsuc
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["dirsuc"], typeof(string), true)));
                }
            }

            public virtual long comsuc
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["comsuc"], typeof(long), true)));
                }
            }

            public virtual long ciusuc
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["ciusuc"], typeof(long), true)));
                }
            }

            public virtual long regsuc
            {
                get
                {
                    return ((long)(Stimulsoft.Report.StiReport.ChangeType(this["regsuc"], typeof(long), true)));
                }
            }
        }
        
        /// <summary>
        /// Creates dataset
        /// </summary>
        public class ConAnalisisDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Source behind the analisis prompt list, which uses codigoAnalisis as the value and
            /// descripcion as the label.
            /// </summary>
            public ConAnalisisDataSource() : 
                    base("CONECCIONAPRIXUS", "ConAnalisis", "ConAnalisis", "", true, false, 30)
            {
            }

            public virtual int codigoAnalisis
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["codigoAnalisis"], typeof(int), true)));
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Creates dataset
        /// </summary>
        public class ConUnidadNegocioDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// Source behind the unineg prompt list, which uses idUniNeg as the value and
            /// descripcion as the label.
            /// </summary>
            public ConUnidadNegocioDataSource() : 
                    base("CONECCIONAPRIXUS", "ConUnidadNegocio", "ConUnidadNegocio", "", true, false, 30)
            {
            }

            public virtual int idUniNeg
            {
                get
                {
                    return ((int)(Stimulsoft.Report.StiReport.ChangeType(this["idUniNeg"], typeof(int), true)));
                }
            }

            public virtual string descripcion
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
        }
        
        /// <summary>
        /// Creates dataset
        /// </summary>
        public class datosfiltroDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            
            /// <summary>
            /// One-row source whose two labels fill the Analisis and U.Negocio title texts.
            /// </summary>
            public datosfiltroDataSource() : 
                    base("CONECCIONAPRIXUS", "datosfiltro", "datosfiltro", "", true, false, 30)
            {
            }

            public virtual string nomanalisis
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomanalisis"], typeof(string), true)));
                }
            }

            public virtual string nomunineg
            {
                get
                {
                    return ((string)(Stimulsoft.Report.StiReport.ChangeType(this["nomunineg"], typeof(string), true)));
                }
            }
        }
    }
}
