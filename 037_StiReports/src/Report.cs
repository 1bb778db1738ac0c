/*
 * Defines a Stimulsoft report with two pages, Pendientes and Emitidos, whose bands read rows from
 * the sp_cotDespachosPendientes data source and group them by RutCliente. Each page has a
 * Conditions handler that hides the page unless the tipo field matches: 2 for Pendientes, 1 for
 * Emitidos. Each text component gets its text from a GetValue handler, which returns a literal, a
 * column of the current row or a formatted value. Handlers that return a "#%#{...}" expression
 * with StoreToPrinted set leave a placeholder, and the paired _GetValue_End method supplies the
 * final text from a sum service or PageNofM. Of the parameter fields, only codsuc and tipo are
 * read by the handlers shown here.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using Stimulsoft.Controls;
using Stimulsoft.Base;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Base.Localization;
using Stimulsoft.Report;
using Stimulsoft.Report.Gui;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Export;
using Stimulsoft.Report.Print;

namespace StiReports
{
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region Private

        #endregion

        #region Report Components
        /// <summary>
        /// First page, with the pending-orders layout; Pendientes_Conditions hides it whenever tipo
        /// is not 2.
        /// </summary>
        public StiPage Pendientes;

        public StiPageHeaderBand PageHeaderBand1;
        public StiText Text1;
        public StiText Text22;
        public StiText Text23;
        public StiText Text35;
        public StiText Text36;
        public StiText Text38;
        public StiText Text40;
        public StiText Text42;
        public StiText Text18;
        public StiText Text37;

        public StiPageFooterBand PageFooterBand2;
        public StiText Text39;
        public StiText Text49;

        /// <summary>
        /// Starts a new group whenever RutCliente changes on the current row; see
        /// GroupHeaderBand3__GetValue.
        /// </summary>
        public StiGroupHeaderBand GroupHeaderBand3;
        public StiText Text85;
        public StiText Text86;
        public StiText Text88;
        public StiText Text10;
        public StiText Text12;
        public StiText Text7;
        public StiText Text13;
        public StiText Text4;
        public StiText Text9;
        public StiText Text19;
        public StiText Text20;
        public StiText Text2;
        public StiText Text47;
        public StiText Text41;
        public StiText Text94;

        /// <summary>
        /// One row per record of sp_cotDespachosPendientes; its handlers read the data source's
        /// current row, so each value belongs to the row being printed.
        /// </summary>
        public StiDataBand Datasp_invTrazaOC_PE;
        public StiText Text3;
        /// <summary>
        /// Interaction for Text3, which also has tag and tooltip handlers (Text3__GetTag,
        /// Text3__GetToolTip).
        /// </summary>
        public StiInteraction Text3_Interaction;
        public StiText Text29;
        public StiText Text25;
        public StiText Text6;
        public StiText Text11;
        public StiText Text15;
        public StiText Text16;
        public StiText Text14;
        public StiText Text24;
        public StiText Text26;
        public StiText Text43;
        public StiText Text48;
        public StiText Text44;
        public StiText Text69;

        /// <summary>
        /// Per-client subtotals; each TextNN_Sum service gathers the values that
        /// TextNN_GetValue_End later formats.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand1;
        public StiText Text27;
        public StiSumDecimalFunctionService Text27_Sum;
        public StiText Text28;
        public StiSumDecimalFunctionService Text28_Sum;
        public StiText Text30;
        public StiSumDecimalFunctionService Text30_Sum;
        public StiText Text45;
        public StiSumDecimalFunctionService Text45_Sum;

        public StiText Text5;

        /// <summary>
        /// Page-wide totals: three sums scoped to the data band plus an unscoped sum for Text96.
        /// </summary>
        public StiFooterBand FooterBand1;
        public StiText Text31;
        public StiSumDecimalFunctionService Text31_Sum;
        public StiText Text32;
        public StiSumDecimalFunctionService Text32_Sum;
        public StiText Text33;
        public StiSumDecimalFunctionService Text33_Sum;
        public StiText Text34;
        public StiText Text96;
        public StiSumDecimalFunctionService Text96_Sum;
        public StiWatermark Pendientes_Watermark;

        /// <summary>
        /// Second page, with the issued-orders layout; Emitidos_Conditions hides it whenever tipo
        /// is not 1.
        /// </summary>
        public StiPage Emitidos;

        public StiPageHeaderBand PageHeaderBand2;
        public StiText Text72;
        public StiText Text90;
        public StiText Text95;
        public StiText Text98;
        public StiText Text100;
        public StiText Text101;
        public StiText Text102;
        public StiText Text103;
        public StiText Text104;
        public StiText Text105;

        public StiPageFooterBand PageFooterBand3;
        public StiText Text62;
        public StiText Text71;

        public StiGroupHeaderBand GroupHeaderBand1;
        public StiText Text8;
        public StiText Text17;
        public StiText Text21;
        public StiText Text46;
        public StiText Text50;
        public StiText Text51;
        public StiText Text52;
        public StiText Text53;
        public StiText Text54;
        public StiText Text55;
        public StiText Text56;
        public StiText Text57;
        public StiText Text58;
        public StiText Text59;
        public StiText Text60;

        public StiDataBand DataBand1;
        public StiText Text61;
        public StiInteraction Text61_Interaction;
        public StiText Text63;
        public StiText Text64;
        public StiText Text65;
        public StiText Text66;
        public StiText Text67;
        public StiText Text68;
        public StiText Text70;
        public StiText Text73;
        public StiText Text74;
        public StiText Text75;
        public StiText Text76;
        public StiText Text77;
        public StiText Text78;

        /// <summary>
        /// Per-client subtotals for the Emitidos page, fed by the paired sum services declared
        /// below.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand2;
        public StiText Text79;
        public StiSumDecimalFunctionService Text79_Sum;
        public StiText Text80;
        public StiSumDecimalFunctionService Text80_Sum;
        public StiText Text81;
        public StiSumDecimalFunctionService Text81_Sum;
        public StiText Text82;
        public StiSumDecimalFunctionService Text82_Sum;

        public StiText Text83;

        public StiFooterBand FooterBand2;
        public StiText Text84;
        public StiSumDecimalFunctionService Text84_Sum;
        public StiText Text87;
        public StiSumDecimalFunctionService Text87_Sum;
        public StiText Text89;
        public StiSumDecimalFunctionService Text89_Sum;

        public StiText Text91;
        public StiText Text92;
        public StiSumDecimalFunctionService Text92_Sum;
        public StiWatermark Emitidos_Watermark;

        #endregion

        #region Report Properties
        public StiPrinterSettings Report_PrinterSettings;

        public StiStyle StyleTitle1;

        public StiStyle StyleTitle2;

        public StiStyle StyleHeader1;

        public StiStyle StyleHeader2;

        public StiStyle StyleHeader3;

        public StiStyle StyleHeader4;

        public StiStyle StyleData1;

        public StiStyle StyleData2;

        public StiStyle StyleData3;

        public StiStyle StyleFooter1;

        public StiStyle StyleFooter2;

        public StiCrossTabStyle StyleCrossTab;
        /// <summary>
        /// Report parameters; in the handlers shown, codsuc selects the branch label and tipo
        /// selects which page renders.
        /// </summary>
        public string RutEmpresa;
        public int Cliente;
        public Int64 Npfin;
        public Int64 Npini;
        public DateTime FecIni;
        public DateTime FecFin;
        public int Vendedores;
        public int codsuc;
        public int unineg;
        public int analisis;
        public int tipo;
        #endregion

        #region Report DataSources
        /// <summary>
        /// Data sources whose current row the GetValue handlers read during rendering.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public DatosSucursalDataSource DatosSucursal;
        public conCtacteDataSource conCtacte;
        public priSucursalesDataSource priSucursales;
        public sp_cotDespachosPendientesDataSource sp_cotDespachosPendientes;
        public venVendedoresDataSource venVendedores;
        public ConAnalisisDataSource ConAnalisis;
        public ConUnidadNegocioDataSource ConUnidadNegocio;
        public datosfiltroDataSource datosfiltro;
        #endregion

        public Report()
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
        }

        /// <summary>
        /// Runs as the Pendientes page's condition. When tipo is not 2 it makes the page
        /// transparent, removes its borders and disables it, so it is not rendered. Examples: tipo
        /// 2 shows Pendientes while Emitidos_Conditions hides Emitidos; tipo 1 does the reverse;
        /// any other value, such as 0, hides both pages.
        /// </summary>
        private void Pendientes_Conditions(object sender, System.EventArgs e)
        {
            if ((this.tipo != 2))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)(sender)).Border = (StiBorder)((IStiBorder)(sender)).Border.Clone();
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Pendientes\r\n";
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Takes the start date from the @fecini parameter of sp_cotDespachosPendientes rather
            // than from the FecIni field, then formats it with this component's TextFormat.
            e.Value = Text22.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia);
        }

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text36.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }

        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF is an ordinary method call, so DatosSucursal.nomsuc is evaluated even when
            // codsuc is 0. Example: codsuc 0 gives "Sucursal:TODAS", and any other value gives
            // "Sucursal:" followed by nomsuc from the current DatosSucursal row.
            e.Value = "Sucursal:" + this.ToString(sender, this.IIF((codsuc == 0),"TODAS",DatosSucursal.nomsuc));
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // End date from the @fecfin parameter, formatted like the start date in Text22.
            e.Value = Text40.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
        }

        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de Despachos Pendientes por Analisis";
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Takes the analysis name from datosfiltro's current row; the analisis field is not
            // consulted here.
            e.Value = "Analisis:" + this.ToString(sender, this.datosfiltro.nomanalisis);
        }

        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text39.TextFormat.Format(this.CheckExcelValue(sender, Time));
        }

        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Returns a placeholder rather than text. StoreToPrinted keeps it on the printed
            // component, and Text49_GetValue_End supplies the text once the PageNofM value is
            // available.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text49_GetValue_End(StiComponent sender)
        {
            // Supplies the final text for the Text49 placeholder, formatting PageNofM with this
            // component's TextFormat.
            return Text49.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }

        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The group condition is RutCliente, so a group header prints each time the value
            // differs from the previous row. Rows for one client therefore form a single group
            // only if the data arrives adjacent.
            e.Value = sp_cotDespachosPendientes.RutCliente;
        }

        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.RutCliente);
        }

        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente);
        }

        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor: " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor);
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C.Solicitada";
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo";
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C. Despachada";
        }

        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }

        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }

        public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }

        public void Text3__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The tag carries the current row's NP value as a string, alongside the same NP shown
            // by Text3__GetValue.
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, false);
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP);
        }

        public void Text3__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The tooltip text is fixed and does not depend on the row.
            e.Value = "Doble Click Abrir Documento";
        }

        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra);
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Articulo);
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = String.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = String.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text15.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text16.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Cantidad_Despachada));
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text14.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Computes the line amount per row as Saldo times Precio. Example: Saldo 3 and Precio
            // 1500 give 4500 before formatting. The subtotals in Text45 and Text96 sum the Total
            // column instead of this product.
            e.Value = Text24.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo * sp_cotDespachosPendientes.Precio));
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Saldo of the current row, formatted the same way as the quantities in Text15 and
            // Text16.
            e.Value = Text26.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo));
        }

        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.RutCliente);
        }

        public void Text43__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The tooltip shows the client name while the cell itself shows RutCliente.
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente, false);
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = String.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
        }

        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The leading spaces indent the seller name within its cell.
            e.Value = "      " + this.ToString(sender, this.sp_cotDespachosPendientes.Vendedor);
        }

        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Cliente);
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder for the Saldo sum within the current GroupHeaderBand3 group, so the
            // total restarts for each client. The final number comes from Text27_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }

        public string Text27_GetValue_End(StiComponent sender)
        {
            // Reads the accumulated Text27_Sum, converts it to decimal with ChangeType and formats
            // it. Example: rows with Saldo 2, 5 and 1 in one client group give 8.
            return Text27.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text27_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Group subtotal of Cantidad_Despachada, finished by Text28_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }

        public string Text28_GetValue_End(StiComponent sender)
        {
            return Text28.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text28_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Group subtotal of Cantidad_Solicitada, finished by Text30_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text30_GetValue_End(StiComponent sender)
        {
            return Text30.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text30_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Group subtotal of the Total column (not Saldo times Precio), finished by
            // Text45_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3, sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }

        public string Text45_GetValue_End(StiComponent sender)
        {
            return Text45.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text45_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The literal label is passed through CheckExcelValue and TextFormat like the numeric
            // cells beside it.
            e.Value = Text5.TextFormat.Format(this.CheckExcelValue(sender, "Total Analisis"));
        }

        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // This sum is scoped to the Datasp_invTrazaOC_PE data band rather than to a group, so
            // it runs across all rows of the page. Example: group subtotals of 8 and 4 give 12
            // here.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }

        public string Text31_GetValue_End(StiComponent sender)
        {
            // Converts and formats the band-wide Saldo sum, in the same way as the group
            // subtotals.
            return Text31.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text31_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Band-wide sum of Cantidad_Despachada, finished by Text32_GetValue_End.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }

        public string Text32_GetValue_End(StiComponent sender)
        {
            return Text32.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text32_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Band-wide sum of Cantidad_Solicitada, finished by Text33_GetValue_End.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text33_GetValue_End(StiComponent sender)
        {
            return Text33.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text33_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text34.TextFormat.Format(this.CheckExcelValue(sender, "Total General"));
        }

        public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Unlike Text31 to Text33, this Sum names no band, so its scope is left to the
            // engine's default for the footer that contains it.
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }

        public string Text96_GetValue_End(StiComponent sender)
        {
            // Formats the grand total of Total from Text96_Sum after converting it to decimal.
            return Text96.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text96_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Mirror of Pendientes_Conditions for the second page, with tipo 1 as the value that keeps
        /// it visible. The border is cloned before its sides are cleared, for the same reason as on
        /// the first page.
        /// </summary>
        private void Emitidos_Conditions(object sender, System.EventArgs e)
        {
            if ((this.tipo != 1))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)(sender)).Border = (StiBorder)((IStiBorder)(sender)).Border.Clone();
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }

        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Emitidos\r\n";
        }

        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The Emitidos header also takes its date range from the parameters of
            // sp_cotDespachosPendientes, so both pages show the same range.
            e.Value = Text90.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
        }

        public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia);
        }

        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text100.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }

        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same branch label as Text38: "TODAS" when codsuc is 0, otherwise the current nomsuc.
            e.Value = "Sucursal:" + this.ToString(sender, this.IIF((codsuc == 0),"TODAS",DatosSucursal.nomsuc));
        }

        public void Text102__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text102.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
        }

        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        public void Text104__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de Pedidos Emitidos por Clientes";
        }

        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Analisis:" + this.ToString(sender, this.datosfiltro.nomanalisis);
        }

        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text62.TextFormat.Format(this.CheckExcelValue(sender, Time));
        }

        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Page numbering works as on the first page: the placeholder is stored and
            // Text71_GetValue_End supplies the final text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text71_GetValue_End(StiComponent sender)
        {
            return Text71.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }

        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The Emitidos page also groups on RutCliente from the same data source, so one group
            // prints for each run of identical client RUTs.
            e.Value = this.sp_cotDespachosPendientes.RutCliente;
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.RutCliente);
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente);
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller header for the group, taken from the first row read when the group starts.
            e.Value = "Vendedor: " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor);
        }

        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }

        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
    }
}
