/*
 * Defines a Stimulsoft report for sales statistics by analysis item. It has four pages: a client
 * summary, a client detail, a business-unit detail and a business-unit summary. The caller fills
 * the public parameter fields and data sources before rendering. The Conditions handlers use
 * `tipo` to switch pages off: `tipo` 2 keeps the client summary page and `tipo` 1 keeps the client
 * detail page. The `__GetValue` handlers supply header labels, filter captions and data cells.
 * Totals take two passes: a `__GetValue` handler stores a `#%#{...}` expression with
 * `StoreToPrinted` set, and the matching `_GetValue_End` formats the finished aggregate once the
 * band's rows have all been read. Net amounts are always the sum of `pretot` on rows whose `libro`
 * is "+" minus the sum on rows whose `libro` is "-".
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Collections.Generic;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using StiReports;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Report parameters set from outside before rendering. Of these, the handlers here read
        /// only `FecIni` and `FecFin` (the date range in the title), `codsuc` (0 prints "TODAS"
        /// instead of the branch name) and `tipo` (which client page stays enabled).
        /// </summary>
        public string RutEmpresa;
        public string Cliente;
        public long Npfin;
        public long Npini;
        public DateTime FecIni;
        public DateTime FecFin;
        /// <summary>
        /// Filter values kept with the date range. The `codsuc` check in `Text8` and `Text57`
        /// treats 0 as "no branch filter".
        /// </summary>
        public int Vendedores;
        public int codsuc;
        public int analisis;
        public int unineg;
        /// <summary>
        /// Selects which page survives its Conditions handler. 2 keeps the client summary page, 1
        /// keeps the client detail page, and any other value disables both of them.
        /// </summary>
        public int tipo;
        /// <summary>
        /// Components of the client summary page: a title band with the date range and filters, a
        /// group by analysis item and a nested group by client. Each group footer shows net
        /// amounts, a distinct document count and total units.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage AnalisisCliente_Resumen;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand2;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiText Text3;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand2;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text20;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Components.StiText Text109;
        public Stimulsoft.Report.Components.StiDataBand DataBand2;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
        public Stimulsoft.Report.Components.StiText Text34;
        public Stimulsoft.Report.Components.StiText Text39;
        /// <summary>
        /// Both services feed `Text39`'s client net total. `Text39_GetValue_End` subtracts `Sum2`
        /// from `Sum1`, in the same order as the "+" minus "-" expression stored by
        /// `Text39__GetValue`.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text39_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text39_Sum2;
        public Stimulsoft.Report.Components.StiText Text28;
        /// <summary>
        /// Counts distinct strings built from the document code, a dash and the invoice number.
        /// Several rows of the same document therefore count once, e.g. three lines of "33-100"
        /// plus one of "33-101" give 2.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiCountDistinctFunctionService Text28_CountDistinct;
        public Stimulsoft.Report.Components.StiText Text106;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text106_Sum;
        public Stimulsoft.Report.Components.StiText Text111;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand2;
        public Stimulsoft.Report.Components.StiText Text40;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text27_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text27_Sum2;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text48;
        public Stimulsoft.Report.Components.StiText Text69;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text69_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text69_Sum2;
        /// <summary>
        /// Components of the client detail page follow. It has its own title band and groups headed
        /// `GroupHeaderAnalisis` and `GroupHeaderDocumentos`, a data band `DataBand1` and paired
        /// sum services for each net total.
        /// </summary>
        public Stimulsoft.Report.Components.StiWatermark AnalisisCliente_Resumen_Watermark;
        public Stimulsoft.Report.Components.StiPage AnalisisCliente_Detalle;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        public Stimulsoft.Report.Components.StiText Text50;
        public Stimulsoft.Report.Components.StiText Text51;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
        public Stimulsoft.Report.Components.StiText Text52;
        public Stimulsoft.Report.Components.StiText Text53;
        public Stimulsoft.Report.Components.StiText Text54;
        public Stimulsoft.Report.Components.StiText Text55;
        public Stimulsoft.Report.Components.StiText Text56;
        public Stimulsoft.Report.Components.StiText Text57;
        public Stimulsoft.Report.Components.StiText Text58;
        public Stimulsoft.Report.Components.StiText Text59;
        public Stimulsoft.Report.Components.StiText Text60;
        public Stimulsoft.Report.Components.StiText Text61;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderAnalisis;
        public Stimulsoft.Report.Components.StiText Text62;
        public Stimulsoft.Report.Components.StiText Text72;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderDocumentos;
        public Stimulsoft.Report.Components.StiText Text85;
        public Stimulsoft.Report.Components.StiText Text90;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text65;
        public Stimulsoft.Report.Components.StiText Text66;
        public Stimulsoft.Report.Components.StiText Text68;
        public Stimulsoft.Report.Components.StiText Text75;
        public Stimulsoft.Report.Components.StiText Text73;
        public Stimulsoft.Report.Components.StiText Text89;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Components.StiDataBand DataBand1;
        public Stimulsoft.Report.Components.StiText Text77;
        public Stimulsoft.Report.Components.StiText Text79;
        public Stimulsoft.Report.Components.StiText Text81;
        public Stimulsoft.Report.Components.StiText Text83;
        public Stimulsoft.Report.Components.StiText Text84;
        public Stimulsoft.Report.Components.StiText Text87;
        public Stimulsoft.Report.Components.StiText Text74;
        public Stimulsoft.Report.Components.StiText Text82;
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterAnalisis;
        public Stimulsoft.Report.Components.StiText Text98;
        public Stimulsoft.Report.Components.StiText Text104;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text104_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text104_Sum2;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterDocumentos;
        public Stimulsoft.Report.Components.StiText Text107;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum2;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
        public Stimulsoft.Report.Components.StiText Text71;
        public Stimulsoft.Report.Components.StiText Text101;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text101_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text101_Sum2;
        public Stimulsoft.Report.Components.StiWatermark AnalisisCliente_Detalle_Watermark;
        /// <summary>
        /// Components of the business-unit detail page, with three nested group headers (bands 5, 7
        /// and 6) and a paired "+"/"-" sum service for each footer total.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage AnalisisUniNeg_Detalle;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand4;
        public Stimulsoft.Report.Components.StiText Text93;
        public Stimulsoft.Report.Components.StiText Text94;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand4;
        public Stimulsoft.Report.Components.StiText Text95;
        public Stimulsoft.Report.Components.StiText Text96;
        public Stimulsoft.Report.Components.StiText Text97;
        public Stimulsoft.Report.Components.StiText Text99;
        public Stimulsoft.Report.Components.StiText Text100;
        public Stimulsoft.Report.Components.StiText Text103;
        public Stimulsoft.Report.Components.StiText Text105;
        public Stimulsoft.Report.Components.StiText Text112;
        public Stimulsoft.Report.Components.StiText Text78;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand5;
        public Stimulsoft.Report.Components.StiText Text114;
        public Stimulsoft.Report.Components.StiText Text115;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand7;
        public Stimulsoft.Report.Components.StiText Text143;
        public Stimulsoft.Report.Components.StiText Text144;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand6;
        public Stimulsoft.Report.Components.StiText Text116;
        public Stimulsoft.Report.Components.StiText Text117;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand4;
        public Stimulsoft.Report.Components.StiText Text118;
        public Stimulsoft.Report.Components.StiText Text119;
        public Stimulsoft.Report.Components.StiText Text120;
        public Stimulsoft.Report.Components.StiText Text121;
        public Stimulsoft.Report.Components.StiText Text122;
        public Stimulsoft.Report.Components.StiText Text123;
        public Stimulsoft.Report.Components.StiText Text124;
        public Stimulsoft.Report.Components.StiText Text125;
        public Stimulsoft.Report.Components.StiText Text126;
        public Stimulsoft.Report.Components.StiDataBand DataBand4;
        public Stimulsoft.Report.Components.StiText Text127;
        public Stimulsoft.Report.Components.StiText Text128;
        public Stimulsoft.Report.Components.StiText Text129;
        public Stimulsoft.Report.Components.StiText Text130;
        public Stimulsoft.Report.Components.StiText Text131;
        public Stimulsoft.Report.Components.StiText Text132;
        public Stimulsoft.Report.Components.StiText Text133;
        public Stimulsoft.Report.Components.StiText Text134;
        public Stimulsoft.Report.Components.StiText Text135;
        public Stimulsoft.Report.Components.StiText Text136;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand5;
        public Stimulsoft.Report.Components.StiText Text137;
        public Stimulsoft.Report.Components.StiText Text138;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text138_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text138_Sum2;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand7;
        public Stimulsoft.Report.Components.StiText Text145;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text145_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text145_Sum2;
        public Stimulsoft.Report.Components.StiText Text146;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand6;
        public Stimulsoft.Report.Components.StiText Text139;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text139_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text139_Sum2;
        public Stimulsoft.Report.Components.StiText Text140;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand4;
        public Stimulsoft.Report.Components.StiText Text141;
        public Stimulsoft.Report.Components.StiText Text142;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text142_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text142_Sum2;
        public Stimulsoft.Report.Components.StiWatermark AnalisisUniNeg_Detalle_Watermark;
        /// <summary>
        /// Components of the business-unit summary page. Its group footer `GroupFooterBand3`
        /// carries the same kinds of totals as the client summary: net amount, distinct document
        /// count and unit sum.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage AnalisisUniNeg_Resumen;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand3;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand3;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Components.StiText Text33;
        public Stimulsoft.Report.Components.StiText Text35;
        public Stimulsoft.Report.Components.StiText Text36;
        public Stimulsoft.Report.Components.StiText Text37;
        public Stimulsoft.Report.Components.StiText Text38;
        public Stimulsoft.Report.Components.StiText Text41;
        public Stimulsoft.Report.Components.StiText Text42;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand3;
        public Stimulsoft.Report.Components.StiText Text43;
        public Stimulsoft.Report.Components.StiText Text44;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand8;
        public Stimulsoft.Report.Components.StiText Text147;
        public Stimulsoft.Report.Components.StiText Text148;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand4;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand3;
        public Stimulsoft.Report.Components.StiText Text46;
        public Stimulsoft.Report.Components.StiText Text47;
        public Stimulsoft.Report.Components.StiText Text49;
        public Stimulsoft.Report.Components.StiText Text45;
        public Stimulsoft.Report.Components.StiDataBand DataBand3;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
        public Stimulsoft.Report.Components.StiText Text64;
        public Stimulsoft.Report.Components.StiText Text67;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text67_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text67_Sum2;
        public Stimulsoft.Report.Components.StiText Text70;
        public Stimulsoft.Report.Dictionary.StiCountDistinctFunctionService Text70_CountDistinct;
        public Stimulsoft.Report.Components.StiText Text80;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text63_Sum;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand8;
        public Stimulsoft.Report.Components.StiText Text149;
        public Stimulsoft.Report.Components.StiText Text150;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum2;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand4;
        public Stimulsoft.Report.Components.StiText Text86;
        public Stimulsoft.Report.Components.StiText Text88;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text88_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text88_Sum2;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
        public Stimulsoft.Report.Components.StiText Text91;
        public Stimulsoft.Report.Components.StiText Text92;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text92_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text92_Sum2;
        public Stimulsoft.Report.Components.StiWatermark AnalisisUniNeg_Resumen_Watermark;
        /// <summary>
        /// Shared printer settings and named styles that the page components refer to by name.
        /// </summary>
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        public Stimulsoft.Report.StiStyle StyleTitle1;
        public Stimulsoft.Report.StiStyle StyleTitle2;
        public Stimulsoft.Report.StiStyle StyleHeader1;
        public Stimulsoft.Report.StiStyle StyleHeader2;
        public Stimulsoft.Report.StiStyle StyleHeader3;
        public Stimulsoft.Report.StiStyle StyleHeader4;
        public Stimulsoft.Report.StiStyle StyleData1;
        public Stimulsoft.Report.StiStyle StyleData2;
        public Stimulsoft.Report.StiStyle StyleData3;
        public Stimulsoft.Report.StiStyle StyleFooter1;
        public Stimulsoft.Report.StiStyle StyleFooter2;
        public Stimulsoft.Report.StiCrossTabStyle StyleCrossTab;
        /// <summary>
        /// Typed data sources. The handlers here read `sp_venEstadistica_Analisis` for the row
        /// data, `sp_Registro_Sel` for the company name, `DatosSucursal` for the branch name and
        /// `datosfiltro` for the analysis and business-unit filter names.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public DatosSucursalDataSource DatosSucursal;
        public conCtacteDataSource conCtacte;
        public priSucursalesDataSource priSucursales;
        public venVendedoresDataSource venVendedores;
        public ConAnalisisDataSource ConAnalisis;
        public ConUnidadNegocioDataSource ConUnidadNegocio;
        public datosfiltroDataSource datosfiltro;
        public sp_venEstadistica_AnalisisDataSource sp_venEstadistica_Analisis;

        public Report()
        {
            // Builds the pages, bands, components and data sources declared above. It must run
            // before any field of this class is used.
            InitializeComponent();
        }

        /// <summary>
        /// Conditions handler for the client summary page. Whenever `tipo` is not 2, the page is
        /// blanked and disabled. For example, `tipo` 1 turns this page off while the detail page
        /// stays on.
        /// </summary>
        private void AnalisisCliente_Resumen_Conditions(object sender, EventArgs e)
        {
            // The border is cloned before its sides are cleared, so the change is made on a new
            // `StiBorder` instead of the object the component held. Setting `Enabled` to false
            // then drops the component from the rendered output.
            if (tipo != 2)
            {
                ((IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }

        #region StiReport.Events

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The current time, converted with `CheckExcelValue` and then formatted with the
            // component's own text format.
            e.Value = Text1.TextFormat.Format(CheckExcelValue(sender, Time));
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Stores a placeholder because the total page count is unknown while pages are still
            // being built. `StoreToPrinted` keeps the expression on the printed component, and
            // `Text2_GetValue_End` fills in the final "page N of M" text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text2_GetValue_End(StiComponent sender)
        {
            // Runs after rendering, when `PageNofM` can resolve both the current and the total
            // page number.
            return Text2.TextFormat.Format(CheckExcelValue(sender, PageNofM));
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Start of the reporting period, taken from the `FecIni` parameter and formatted by
            // the component.
            e.Value = Text4.TextFormat.Format(CheckExcelValue(sender, FecIni));
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The company name from the registration data source, followed by a line break.
            e.Value = ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The date of printing, not of the data.
            e.Value = Text7.TextFormat.Format(CheckExcelValue(sender, Today));
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // End of the reporting period, from the `FecFin` parameter.
            e.Value = Text9.TextFormat.Format(CheckExcelValue(sender, FecFin));
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Resumen por Cliente";
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ventas Analisis";
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Filter caption for the summary page. `codsuc` 0 prints "TODAS", otherwise the branch
            // name from `DatosSucursal`, followed by the analysis and business-unit names. `IIF`
            // is an ordinary method call, so `DatosSucursal.nomsuc` is read even when `codsuc` is
            // 0. Example: `codsuc` 0 gives "Sucursal:TODAS    Analisis:…    U.Negocio:…".
            e.Value = "Sucursal:" + ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true) + "    Analisis:" + ToString(sender, datosfiltro.nomanalisis, true) + "    U.Negocio:" + ToString(sender, datosfiltro.nomunineg, true);
        }

        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Outer grouping key: a new group starts whenever the analysis detail code changes
            // between consecutive rows. The rows therefore need to arrive ordered by this code, or
            // the same code will split into several groups.
            e.Value = sp_venEstadistica_Analisis.codanalisisdet;
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Analysis item name shown beside its code in the group header.
            e.Value = ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venEstadistica_Analisis.codanalisisdet, true);
        }

        public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Inner grouping key within an analysis item: one group per client `rutcte`. Client
            // totals in `GroupFooterBand1` are scoped to this band.
            e.Value = sp_venEstadistica_Analisis.rutcte;
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Unidades";
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Column heading for the distinct document count produced by `Text28`.
            e.Value = "Cant. Dctos.\r\n";
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }

        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Client name printed in the client group footer, taken from the last row read for
            // that client.
            e.Value = ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }

        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net amount per client, scoped to `GroupHeaderBand2`. Rows marked "+" add their
            // `pretot` and rows marked "-" subtract it, while rows with any other `libro` value
            // count in neither sum. Example: 100 on "+" and 30 on "-" give 70.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            // Keeps the expression so that `Text39_GetValue_End` can replace it once the client
            // group has closed and both sums are complete.
            e.StoreToPrinted = true;
        }

        public string Text39_GetValue_End(StiComponent sender)
        {
            // Each sum service result is converted to `decimal` before subtracting. The converted
            // difference is then passed through `CheckExcelValue` and the component's number
            // format.
            return Text39.TextFormat.Format(CheckExcelValue(sender, (decimal)((decimal)ChangeType(Text39_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(Text39_Sum2.GetValue(), typeof(decimal), true))));
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Distinct documents per client. The key joins `coddoc` and `numinv` with a dash, so
            // the same invoice number under a different document code counts as a separate
            // document.
            e.Value = "#%#{CountDistinct(GroupHeaderBand2,sp_venEstadistica_Analisis.coddoc & '-' & sp_venEstadistica_Analisis.numinv )}";
            e.StoreToPrinted = true;
        }

        public string Text28_GetValue_End(StiComponent sender)
        {
            // The count is converted to `long` before formatting.
            return Text28.TextFormat.Format(CheckExcelValue(sender, (long)ChangeType(Text28_CountDistinct.GetValue(), typeof(long), true)));
        }

        public void Text106__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Total units per client, scoped to the client group header.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venEstadistica_Analisis.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text106_GetValue_End(StiComponent sender)
        {
            // Unit total converted to `decimal` and formatted.
            return Text106.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text106_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Client tax number shown in the client footer row alongside the name and totals.
            e.Value = ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption for the analysis item footer, e.g. "TOTAL " followed by the item name of the
            // last row in the group.
            e.Value = "TOTAL " + ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same "+" minus "-" net calculation as `Text39`, but scoped to `GroupHeaderBand1`, so
            // it totals every client under one analysis item.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text27_GetValue_End(StiComponent sender)
        {
            // Analysis item net total: `Sum1` minus `Sum2`, converted to `decimal` and formatted.
            return Text27.TextFormat.Format(CheckExcelValue(sender, (decimal)((decimal)ChangeType(Text27_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(Text27_Sum2.GetValue(), typeof(decimal), true))));
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL GENERAL ";
        }

        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Grand net total, scoped to `DataBand2`. It covers all rows of the page, across every
            // analysis item and client.
            e.Value = "#%#{\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text69_GetValue_End(StiComponent sender)
        {
            // Grand total after all rows are read: `Sum1` minus `Sum2`, converted to `decimal`.
            return Text69.TextFormat.Format(CheckExcelValue(sender, (decimal)((decimal)ChangeType(Text69_Sum1.GetValue(), typeof(decimal), true) - (decimal)ChangeType(Text69_Sum2.GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Conditions handler for the client detail page. It is blanked and disabled whenever
        /// `tipo` is not 1, so `tipo` 2 leaves only the summary page of the two client pages.
        /// </summary>
        private void AnalisisCliente_Detalle_Conditions(object sender, EventArgs e)
        {
            // The border is cloned before its sides are cleared so the new setting applies to a
            // separate object. The component is then disabled so it does not render.
            if (tipo != 1)
            {
                ((IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }

        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Print time in the detail page footer, handled like `Text1` on the summary page.
            e.Value = Text50.TextFormat.Format(CheckExcelValue(sender, Time));
        }

        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Page N of M placeholder for the detail page. It is resolved in `Text51_GetValue_End`
            // after the page count is known.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text51_GetValue_End(StiComponent sender)
        {
            // Final page numbering text, produced once rendering has finished.
            return Text51.TextFormat.Format(CheckExcelValue(sender, PageNofM));
        }

        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Detail page title, ending with a line break.
            e.Value = "Ventas Analisis por Cliente \r\n";
        }

        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Start of the period from `FecIni`.
            e.Value = Text53.TextFormat.Format(CheckExcelValue(sender, FecIni));
        }

        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company name from the registration data, followed by a line break, as on the summary
            // page.
            e.Value = ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
        }

        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Date of printing.
            e.Value = Text56.TextFormat.Format(CheckExcelValue(sender, Today));
        }

        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Branch caption only. It prints "TODAS" when `codsuc` is 0, and the analysis filter
            // goes to `Text61` instead of sharing this line as it does in `Text8`.
            e.Value = "Sucursal:" + ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
        }      

        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // End of the period from `FecFin`.
            e.Value = Text58.TextFormat.Format(CheckExcelValue(sender, FecFin));
        }

        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Detalle";
        }

        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Analysis filter name from `datosfiltro`, shown on its own line on the detail page.
            e.Value = "Analisis:" + ToString(sender, datosfiltro.nomanalisis, true);
        }

        public void GroupHeaderAnalisis__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Outer grouping key of the detail page: rows are grouped by analysis detail code, the
            // same key as `GroupHeaderBand1` on the summary page.
            e.Value = sp_venEstadistica_Analisis.codanalisisdet;
        }

        #endregion StiReport.Events
    }
}
