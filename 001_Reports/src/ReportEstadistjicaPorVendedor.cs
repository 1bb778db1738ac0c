/*
 * Builds a Stimulsoft report of per-salesperson statistics: for the period from FECINI to FECFIN,
 * each row shows a salesperson's code and name with counts and amounts of quotes, orders and
 * invoices. Header, title and column-caption handlers return fixed labels or values from the
 * report parameters and the company data source. The data band's BeginRender, Rendering and
 * EndRender handlers share six sum services: they reset them, add every row to them, and then bind
 * the footer totals to the methods that read the finished sums. MostrarRotulo decides which of the
 * two charts stays enabled.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Printing;
using System.Data;
using Stimulsoft.Controls;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Start and end of the reported period; they are only read here, to print the "Desde" and
        /// "Hasta" dates in the title band.
        /// </summary>
        public System.DateTime FECINI;
        public System.DateTime FECFIN;
        /// <summary>
        /// Branch selector for the title: 0 prints "TODAS", and any other value prints the branch
        /// name from DatosSucursal.
        /// </summary>
        public int Sucursales;
        public string RutEmpresa;
        public string Vendedores;
        /// <summary>
        /// Chart switch: true disables Chart1 and leaves Chart2, false disables Chart2 and leaves
        /// Chart1, so one of the two charts is enabled for either value.
        /// </summary>
        public bool MostrarRotulo;

        public Stimulsoft.Report.Components.StiPage Page1;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiText Text3;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text20;
        /// <summary>
        /// Data band that iterates over sp_venEstadisticasPorVendedor; its three render handlers at
        /// the end of the class drive the running sums for the footer.
        /// </summary>
        public Stimulsoft.Report.Components.StiDataBand Datasp_venEstadisticasPorVendedor;
        public Stimulsoft.Report.Components.StiText Datasp_venEstadisticasPorVendedor_codven;
        public Stimulsoft.Report.Components.StiText Datasp_venEstadisticasPorVendedor_nomven;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiText Datasp_venEstadisticasPorVendedor_totped;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text7;
        /// <summary>
        /// Each Sum service pairs with the footer text of the same prefix and accumulates one
        /// column of the data source across the band's rows.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text7_Sum;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text25_Sum;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text26_Sum;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Components.StiDataBand DataBand1;

        /// <summary>
        /// Chart2 and its three clustered-column series (Item49 to Item51) are kept when
        /// MostrarRotulo is true; Chart1 mirrors it with Item53 to Item55 and is kept when it is
        /// false.
        /// </summary>
        public Stimulsoft.Report.Chart.StiChart Chart2;
        public Stimulsoft.Report.Chart.StiClusteredColumnArea Chart2_Area;
        public Stimulsoft.Report.Chart.StiLegend Chart2_Legend;
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item49;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Item49_SeriesLabels;
        public Stimulsoft.Report.Chart.StiSeriesTopN Item49_TopN;
        public Stimulsoft.Report.Chart.StiTrendLineNone Item49_TrendLine;
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item50;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Item50_SeriesLabels;
        public Stimulsoft.Report.Chart.StiSeriesTopN Item50_TopN;
        public Stimulsoft.Report.Chart.StiTrendLineNone Item50_TrendLine;
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item51;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Item51_SeriesLabels;
        public Stimulsoft.Report.Chart.StiSeriesTopN Item51_TopN;
        public Stimulsoft.Report.Chart.StiTrendLineNone Item51_TrendLine;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Chart2_SeriesLabels;
        public Stimulsoft.Report.Chart.StiChartTable Chart2_Table;

        public Stimulsoft.Report.Chart.StiChart Chart1;
        public Stimulsoft.Report.Chart.StiClusteredColumnArea Chart1_Area;
        public Stimulsoft.Report.Chart.StiLegend Chart1_Legend;
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item53;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Item53_SeriesLabels;
        public Stimulsoft.Report.Chart.StiSeriesTopN Item53_TopN;
        public Stimulsoft.Report.Chart.StiTrendLineNone Item53_TrendLine;
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item54;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Item54_SeriesLabels;
        public Stimulsoft.Report.Chart.StiSeriesTopN Item54_TopN;
        public Stimulsoft.Report.Chart.StiTrendLineNone Item54_TrendLine;
        public Stimulsoft.Report.Chart.StiClusteredColumnSeries Item55;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Item55_SeriesLabels;
        public Stimulsoft.Report.Chart.StiSeriesTopN Item55_TopN;
        public Stimulsoft.Report.Chart.StiTrendLineNone Item55_TrendLine;
        public Stimulsoft.Report.Chart.StiInsideBaseAxisLabels Chart1_SeriesLabels;
        public Stimulsoft.Report.Chart.StiChartTable Chart1_Table;
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;

        /// <summary>
        /// Typed data sources whose current row the GetValue handlers read;
        /// sp_venEstadisticasPorVendedor feeds the detail rows and sums, sp_Registro_Sel the
        /// company name and DatosSucursal the branch name.
        /// </summary>
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;
        public Report.DatosVendedorDataSource DatosVendedor;
        public Report.venSucursalesDataSource venSucursales;
        public Report.venVendedoresDataSource venVendedores;
        public Report.sp_venEstadisticasPorVendedorDataSource sp_venEstadisticasPorVendedor;
        public Report.DatosSucursalDataSource DatosSucursal;

        public Report()
        {
            // Creates the components and fields declared above; every handler below relies on them
            // being set.
            InitializeComponent();
        }

				public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Prints the report's current time through the format configured on Text4.
					e.Value = this.Text4.TextFormat.Format(CheckExcelValue(sender, this.Time));
				}

				public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Page N of M is only known once all pages exist, so a placeholder is stored
					// on the printed component and resolved later through Text3_GetValue_End.
					e.Value = "#%#{PageNofM}";
					e.StoreToPrinted = true;
				}
				
				public string Text3_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// Gives the final page text; ReportWordsToEnd__EndRender binds Text3 to this
					// method.
					return ToString(sender, this.PageNofM, true);
				}

				public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Main title; the trailing line break adds an empty line inside the text box.
					e.Value = "Estadistica por Vendedor\r\n";
				}

				public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Estadistica de Cotizaciones, Pedidos y Facturación Emitidos";
				}

				public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Desde ";
				}

				public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Hasta";
				}

				public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Period start, formatted with Text29's own format; Text27 does the same for
					// FECFIN.
					e.Value = this.Text29.TextFormat.Format(CheckExcelValue(sender, this.FECINI));
				}

				public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = this.Text27.TextFormat.Format(CheckExcelValue(sender, this.FECFIN));
				}

				public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Prints the report's current date using Text6's format.
					e.Value = this.Text6.TextFormat.Format(CheckExcelValue(sender, this.Today));
				}

				public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Company name taken from the current row of sp_Registro_Sel, followed by a
					// line break.
					e.Value = ToString(sender, this.sp_Registro_Sel.empresa, true) + "\r\n";
				}

				public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Example: Sucursales = 0 gives "Sucursal:TODAS" followed by three line
					// breaks; any other value puts DatosSucursal.nomsuc after the colon instead.
					e.Value = this.Text5.TextFormat.Format(CheckExcelValue(sender, "Sucursal:" + IIF(this.Sucursales == 0, "TODAS", this.DatosSucursal.nomsuc) + "\r\n\r\n\r\n"));
				}

				public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Column captions from here to Text20 are fixed strings; some end in a line
					// break, which adds an extra line inside their cells.
					e.Value = "Cantidad";
				}

				public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Facturas";
				}

				public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Pedidos\r\n";
				}

				public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Vendedor\r\n";
				}

				public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Cotizaciones";
				}

				public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Cantidad\r\n";
				}

				public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = "Cantidad\r\n";
				}

				public void Datasp_venEstadisticasPorVendedor_codven__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Salesperson code of the current row, turned into text without a display
					// format.
					e.Value = this.ToString(sender, this.sp_venEstadisticasPorVendedor.codven, true);
				}

				public void Datasp_venEstadisticasPorVendedor_nomven__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = this.ToString(sender, this.sp_venEstadisticasPorVendedor.nomven, true);
				}

				public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Amounts (sumped, sumcot, sumven) go through each text box's TextFormat,
					// while the counts (totcot, totven, totped) are printed as plain text.
					e.Value = this.Text9.TextFormat.Format(CheckExcelValue(sender, this.sp_venEstadisticasPorVendedor.sumped));
				}

				public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Number of quotes for the current salesperson.
					e.Value = this.ToString(sender, this.sp_venEstadisticasPorVendedor.totcot, true);
				}

				public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = this.Text12.TextFormat.Format(CheckExcelValue(sender, this.sp_venEstadisticasPorVendedor.sumcot));
				}

				public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Number of invoices for the current salesperson.
					e.Value = this.ToString(sender, this.sp_venEstadisticasPorVendedor.totven, true);
				}

				public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					e.Value = this.Text16.TextFormat.Format(CheckExcelValue(sender, this.sp_venEstadisticasPorVendedor.sumven));
				}

				public void Datasp_venEstadisticasPorVendedor_totped__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Number of orders for the current salesperson.
					e.Value = this.ToString(sender, this.sp_venEstadisticasPorVendedor.totped, true);
				}

				public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Placeholder for the order amount total; the real value comes from
					// Text7_GetValue_End once the band has finished and Text7_Sum holds every row.
					e.Value = "#%#{Sum(Datasp_venEstadisticasPorVendedor,sp_venEstadisticasPorVendedor.sumped)}";
					e.StoreToPrinted = true;
				}
				
				public string Text7_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// The sum service returns an object, so it is converted to decimal before
					// formatting; for rows with sumped 100 and 250 this prints 350 in Text7's
					// format.
					return this.Text7.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text7_Sum.GetValue(), typeof(decimal), true)));
				}

				public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Placeholder for the total quote count, resolved by Text21_GetValue_End.
					e.Value = "#%#{Sum(Datasp_venEstadisticasPorVendedor,sp_venEstadisticasPorVendedor.totcot)}";
					e.StoreToPrinted = true;
				}
				
				public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// The count total is converted to decimal like the amount totals, but printed
					// as plain text rather than through a format.
					return ToString(sender, (decimal)ChangeType(this.Text21_Sum.GetValue(), typeof(decimal), true), true);
				}

				public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Placeholder for the total quoted amount, resolved by Text24_GetValue_End.
					e.Value = "#%#{Sum(Datasp_venEstadisticasPorVendedor,sp_venEstadisticasPorVendedor.sumcot)}";
					e.StoreToPrinted = true;
				}
				
				public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// Formats the quoted-amount sum collected in Text24_Sum.
					return this.Text24.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text24_Sum.GetValue(), typeof(decimal), true)));
				}

				public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Placeholder for the total invoice count, resolved by Text25_GetValue_End.
					e.Value = "#%#{Sum(Datasp_venEstadisticasPorVendedor,sp_venEstadisticasPorVendedor.totven)}";
					e.StoreToPrinted = true;
				}
				
				public string Text25_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// Plain-text invoice count from Text25_Sum.
					return ToString(sender, (decimal)ChangeType(this.Text25_Sum.GetValue(), typeof(decimal), true), true);
				}

				public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Placeholder for the total invoiced amount, resolved by Text26_GetValue_End.
					e.Value = "#%#{Sum(Datasp_venEstadisticasPorVendedor,sp_venEstadisticasPorVendedor.sumven)}";
					e.StoreToPrinted = true;
				}
				
				public string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// Formats the invoiced-amount sum collected in Text26_Sum.
					return this.Text26.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text26_Sum.GetValue(), typeof(decimal), true)));
				}

				public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Placeholder for the total order count, resolved by Text28_GetValue_End.
					e.Value = "#%#{Sum(Datasp_venEstadisticasPorVendedor,sp_venEstadisticasPorVendedor.totped)}";
					e.StoreToPrinted = true;
				}
				
				public string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
				{
					// Plain-text order count from Text28_Sum.
					return ToString(sender, (decimal)ChangeType(this.Text28_Sum.GetValue(), typeof(decimal), true), true);
				}

				public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
				{
					// Caption at the start of the totals row.
					e.Value = "Totales";
				}

				/// <summary>
				/// Chart2 is disabled when MostrarRotulo is false: its fill becomes transparent and
				/// its border gets no sides. The border is cloned before its sides are changed, so
				/// the change is made on a new copy and not on the object the component held
				/// before.
				/// </summary>
				private void Chart2_Conditions(object sender, System.EventArgs e)
				{
            if (!MostrarRotulo)
            {
                ((IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
                ((IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
				}

				/// <summary>
				/// Series titles shown in Chart2's legend; Chart1 uses the same three titles for
				/// its own series.
				/// </summary>
				public void Item49__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
				{
					e.Value = "Cotizado";
				}

				public void Item50__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
				{
					e.Value = "Pedido";
				}

				public void Item51__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
				{
					e.Value = "Facturado";
				}

				/// <summary>
				/// Mirror of Chart2_Conditions with the test reversed, so Chart1 is disabled
				/// exactly when MostrarRotulo is true.
				/// </summary>
				private void Chart1_Conditions(object sender, System.EventArgs e)
				{
            if (MostrarRotulo)
            {
                ((IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
                ((IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
				}

				/// <summary>
				/// Series titles for Chart1, matching those of Chart2.
				/// </summary>
				public void Item53__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
				{
					e.Value = "Cotizado";
				}

				public void Item54__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
				{
					e.Value = "Pedido";
				}

				public void Item55__GetTitle(object sender, Stimulsoft.Report.Events.StiGetTitleEventArgs e)
				{
					e.Value = "Facturado";
				}

				/// <summary>
				/// Runs before the band's rows: it resets each sum and clears each total's text, so
				/// the totals start from zero and show nothing left over from an earlier render.
				/// </summary>
				public void Datasp_venEstadisticasPorVendedor__BeginRender(object sender, System.EventArgs e)
				{
					this.Text7_Sum.Init();
					this.Text7.TextValue = "";
					this.Text21_Sum.Init();
					this.Text21.TextValue = "";
					this.Text24_Sum.Init();
					this.Text24.TextValue = "";
					this.Text25_Sum.Init();
					this.Text25.TextValue = "";
					this.Text26_Sum.Init();
					this.Text26.TextValue = "";
					this.Text28_Sum.Init();
					this.Text28.TextValue = "";
				}

				/// <summary>
				/// Runs after the last row: it binds each footer total to its _End method so the
				/// stored placeholders are replaced with the finished sums; the order of the six
				/// calls does not matter because each one touches only its own text box.
				/// </summary>
				public void Datasp_venEstadisticasPorVendedor__EndRender(object sender, System.EventArgs e)
				{
					this.Text7.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text7_GetValue_End));
					this.Text28.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
					this.Text26.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text26_GetValue_End));
					this.Text25.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text25_GetValue_End));
					this.Text24.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text24_GetValue_End));
					this.Text21.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text21_GetValue_End));
				}

				/// <summary>
				/// Called for each data row; it adds the current row's six columns to their
				/// matching sums. With no rows the sums stay at their initial value from
				/// BeginRender.
				/// </summary>
				public void Datasp_venEstadisticasPorVendedor__Rendering(object sender, System.EventArgs e)
				{
					this.Text7_Sum.CalcItem(this.sp_venEstadisticasPorVendedor.sumped);
					this.Text21_Sum.CalcItem(this.sp_venEstadisticasPorVendedor.totcot);
					this.Text24_Sum.CalcItem(this.sp_venEstadisticasPorVendedor.sumcot);
					this.Text25_Sum.CalcItem(this.sp_venEstadisticasPorVendedor.totven);
					this.Text26_Sum.CalcItem(this.sp_venEstadisticasPorVendedor.sumven);
					this.Text28_Sum.CalcItem(this.sp_venEstadisticasPorVendedor.totped);
				}

				/// <summary>
				/// Binds the page-number text to Text3_GetValue_End so that its placeholder is
				/// filled once the page count is known.
				/// </summary>
				public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
				{
					this.Text3.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text3_GetValue_End));
				}
				

    }
}
