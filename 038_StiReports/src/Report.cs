/*
 * Holds the code side of a Stimulsoft report with two pages, Emitidos and Pendientes. Each text
 * component gets its content from its own event handler, fed mostly by the
 * sp_cotDespachosPendientes data source and a few lookup sources. Public fields such as tipo,
 * Vendedores and codsuc serve as report parameters that the handlers read: tipo decides whether
 * the Emitidos page is drawn, and a zero in Vendedores or codsuc makes a header label show an
 * all-values word instead of a name. Label handlers return fixed text, while value handlers pass
 * the field through CheckExcelValue and then the component's own TextFormat. Totals and the page
 * counter are first emitted as placeholder expressions marked StoreToPrinted, and matching _End
 * methods later turn the backing aggregate or PageNofM into the final formatted text.
 */
namespace StiReports
{
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Components.Table;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Print;
    using System;
    using System.Drawing;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public int RutEmpresa;
        public int Cliente;
        public int Vendedores;
        public DateTime FecIni;
        public DateTime FecFin;
        /// <summary>
        /// Zero makes the branch header label (Text100) print TODAS in place of
        /// DatosSucursal.nomsuc.
        /// </summary>
        public int codsuc;
        public long Npini;
        public long Npfin;
        public int analisis;
        public int unineg;
        /// <summary>
        /// Only the value 1 keeps the Emitidos page enabled; any other value makes
        /// Emitidos_Conditions blank and disable it.
        /// </summary>
        public int tipo;
        /// <summary>
        /// Components of the Emitidos page: a page footer, a title band with filter labels, two
        /// nested group headers, the row band DataBand1, a group footer with per-group sums and a
        /// report footer with overall sums.
        /// </summary>
        public StiPage Emitidos;
        public StiPageFooterBand PageFooterBand1;
        public StiText Text50;
        public StiText Text58;
        public StiReportTitleBand ReportTitleBand1;
        public StiText Text59;
        public StiText Text60;
        public StiText Text61;
        public StiText Text62;
        public StiText Text63;
        public StiText Text65;
        public StiText Text66;
        public StiText Text67;
        public StiText Text68;
        public StiText Text52;
        public StiText Text54;
        public StiText Text55;
        public StiText Text56;
        public StiText Text57;
        public StiText Text72;
        public StiText Text73;
        public StiText Text80;
        public StiText Text83;
        public StiText Text100;
        public StiText Text101;
        public StiGroupHeaderBand GroupHeaderBand3;
        public StiText Text70;
        public StiText Text71;
        public StiGroupHeaderBand GroupHeaderBand7;
        public StiText Text86;
        public StiText Text116;
        public StiText Text74;
        public StiText Text76;
        public StiText Text77;
        public StiText Text78;
        public StiText Text79;
        public StiText Text81;
        public StiText Text82;
        public StiText Text75;
        public StiText Text84;
        public StiText Text89;
        public StiText Text95;
        public StiText Text96;
        public StiText Text131;
        public StiText Text133;
        /// <summary>
        /// Row band of the Emitidos page; Text98, Text99 and Text138 name it as the scope of the
        /// report-level sums.
        /// </summary>
        public StiDataBand DataBand1;
        public StiText Text97;
        public StiText Text94;
        public StiInteraction Text94_Interaction;
        public StiText Text102;
        public StiText Text103;
        public StiText Text104;
        public StiText Text107;
        public StiText Text108;
        public StiText Text109;
        public StiText Text110;
        public StiText Text111;
        public StiText Text112;
        public StiText Text113;
        public StiText Text114;
        public StiText Text115;
        public StiText Text134;
        public StiText Text135;
        public StiGroupFooterBand GroupFooterBand5;
        public StiText Text117;
        /// <summary>
        /// Each _Sum service holds the running decimal aggregate for its text component; the
        /// component's _End method reads it back through GetValue.
        /// </summary>
        public StiSumDecimalFunctionService Text117_Sum;
        public StiText Text118;
        public StiSumDecimalFunctionService Text118_Sum;
        public StiText Text119;
        public StiText Text136;
        public StiSumDecimalFunctionService Text136_Sum;
        public StiText Text137;
        public StiSumDecimalFunctionService Text137_Sum;
        public StiHorizontalLinePrimitive HorizontalLinePrimitive2;
        public StiFooterBand FooterBand2;
        public StiText Text91;
        public StiText Text98;
        public StiSumDecimalFunctionService Text98_Sum;
        public StiText Text99;
        public StiSumDecimalFunctionService Text99_Sum;
        public StiText Text138;
        public StiSumDecimalFunctionService Text138_Sum;
        public StiText Text139;
        public StiSumDecimalFunctionService Text139_Sum;
        public StiHorizontalLinePrimitive HorizontalLinePrimitive3;
        public StiWatermark Emitidos_Watermark;
        /// <summary>
        /// Components of the Pendientes page, laid out like Emitidos: a title band, two group
        /// headers, the row band Datasp_invTrazaOC_PE, a group footer and a report footer, each
        /// footer with its own _Sum services.
        /// </summary>
        public StiPage Pendientes;
        public StiPageFooterBand PageFooterBand2;
        public StiText Text39;
        public StiText Text49;
        public StiReportTitleBand ReportTitleBand2;
        public StiText Text1;
        public StiText Text22;
        public StiText Text23;
        public StiText Text36;
        public StiText Text38;
        public StiText Text40;
        public StiText Text42;
        public StiText Text18;
        public StiText Text37;
        public StiText Text5;
        public StiText Text127;
        public StiText Text128;
        public StiText Text8;
        public StiText Text17;
        public StiText Text21;
        public StiText Text27;
        public StiText Text28;
        public StiText Text30;
        public StiText Text45;
        public StiText Text35;
        public StiGroupHeaderBand GroupHeaderBand2;
        public StiText Text51;
        public StiText Text53;
        public StiGroupHeaderBand GroupHeaderBand8;
        public StiText Text125;
        public StiText Text126;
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
        public StiText Text85;
        public StiText Text88;
        public StiText Text90;
        public StiText Text69;
        public StiText Text132;
        public StiText Text140;
        public StiDataBand Datasp_invTrazaOC_PE;
        public StiText Text44;
        public StiText Text3;
        public StiInteraction Text3_Interaction;
        public StiText Text29;
        public StiText Text25;
        public StiText Text6;
        public StiText Text11;
        public StiText Text15;
        public StiText Text16;
        public StiText Text24;
        public StiText Text26;
        public StiText Text43;
        public StiText Text48;
        public StiText Text92;
        public StiText Text93;
        public StiText Text64;
        public StiText Text130;
        public StiText Text14;
        public StiText Text141;
        public StiGroupFooterBand GroupFooterBand6;
        public StiText Text120;
        public StiSumDecimalFunctionService Text120_Sum;
        public StiText Text121;
        public StiSumDecimalFunctionService Text121_Sum;
        public StiText Text122;
        public StiSumDecimalFunctionService Text122_Sum;
        public StiText Text123;
        public StiSumDecimalFunctionService Text123_Sum;
        public StiText Text124;
        public StiText Text87;
        public StiSumDecimalFunctionService Text87_Sum;
        public StiText Text105;
        public StiSumDecimalFunctionService Text105_Sum;
        public StiHorizontalLinePrimitive HorizontalLinePrimitive4;
        public StiFooterBand FooterBand1;
        public StiText Text31;
        public StiSumDecimalFunctionService Text31_Sum;
        public StiText Text32;
        public StiSumDecimalFunctionService Text32_Sum;
        public StiText Text33;
        public StiSumDecimalFunctionService Text33_Sum;
        public StiText Text34;
        public StiText Text46;
        public StiSumDecimalFunctionService Text46_Sum;
        public StiText Text106;
        public StiSumDecimalFunctionService Text106_Sum;
        public StiText Text129;
        public StiSumDecimalFunctionService Text129_Sum;
        public StiHorizontalLinePrimitive HorizontalLinePrimitive5;
        public StiWatermark Pendientes_Watermark;
        /// <summary>
        /// Printer settings and the named styles that InitializeComponent can assign to the
        /// components above.
        /// </summary>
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
        /// Data sources: sp_cotDespachosPendientes supplies the rows, sp_Registro_Sel supplies
        /// nombre_fantasia for the title, and datosfiltro, venVendedores and DatosSucursal supply
        /// the names shown in the filter header.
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
        
        public Report()
        {
            // Creates and wires every component field. It has to run before any handler, because
            // the handlers dereference fields such as Text50.TextFormat and the data source
            // columns.
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Conditional-formatting handler for the Emitidos page; sender is the component being
        /// checked, cast to the brush, border and component interfaces it implements.
        /// </summary>
        private void Emitidos_Conditions(object sender, EventArgs e)
        {
            // With tipo 1 nothing changes. For 0, 2 or any other value the page gets a transparent
            // brush, no border sides and Enabled false, so it does not render.
            if ((this.tipo != 1))
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text50__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Print time, sent through CheckExcelValue and then through this component's own
            // TextFormat, the same pattern used by every formatted value below.
            e.Value = System.Convert.ToString(this.Text50.TextFormat.Format(this.CheckExcelValue(sender, this.Time)));
        }
        
        public void Text58__GetValue(object sender, StiGetValueEventArgs e)
        {
            // PageNofM needs the total page count, which is known only after the report has
            // rendered. The placeholder is therefore stored in the printed page (StoreToPrinted),
            // and Text58_GetValue_End produces the final text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text58_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Deferred half of Text58: it formats the page counter once rendering is done.
            return System.Convert.ToString(this.Text58.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM)));
        }
        
        public void Text59__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Emitidos por Articulo\r\n";
        }
        
        public void Text60__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The start date comes from the @fecini parameter value of sp_cotDespachosPendientes,
            // so the header shows the range the data was actually queried with.
            e.Value = System.Convert.ToString(this.Text60.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue)));
        }
        
        public void Text61__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        
        public void Text62__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Company display name from sp_Registro_Sel, shown in the title band.
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia, true);
        }
        
        public void Text63__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = System.Convert.ToString(this.Text63.TextFormat.Format(this.CheckExcelValue(sender, this.Today)));
        }
        
        public void Text65__GetValue(object sender, StiGetValueEventArgs e)
        {
            // End date from the @fecfin parameter of the same data source as the start date in
            // Text60.
            e.Value = System.Convert.ToString(this.Text65.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue)));
        }
        
        public void Text66__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        
        public void Text67__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Emitidos por Articulo";
        }
        
        public void Text68__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Analysis name from datosfiltro, with no all-values fallback, unlike the vendor and
            // branch labels.
            e.Value = this.ToString(sender, this.datosfiltro.nomanalisis, true);
        }
        
        public void Text52__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Analisis";
        }
        
        public void Text54__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Vendedor ";
        }
        
        public void Text55__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void Text56__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void Text57__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.IIF((this.Vendedores == 0), "TODOS", this.venVendedores.nomven), true);
        }
        
        public void Text72__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Sucursal";
        }
        
        public void Text73__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio";
        }
        
        public void Text80__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Business-unit name from datosfiltro, shown after the U.Negocio label.
            e.Value = this.ToString(sender, this.datosfiltro.nomunineg, true);
        }
        
        public void Text83__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void Text100__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same pattern as the vendor label: codsuc 0 prints TODAS, and any other value prints
            // the current DatosSucursal.nomsuc.
            e.Value = this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true);
        }
        
        public void Text101__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void Text70__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Family name of the current row, printed in the outer group header GroupHeaderBand3.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.nomfam, true);
        }
        
        public void Text71__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Familia:\r\n";
        }
        
        public void GroupHeaderBand7__GetValue(object sender, StiValueEventArgs e)
        {
            // Group condition for GroupHeaderBand7: rows are grouped by article name, so a new
            // article header starts whenever nomart changes between consecutive rows.
            e.Value = this.sp_cotDespachosPendientes.nomart;
        }
        
        public void Text86__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Articulo:\r\n";
        }
        
        public void Text116__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Repeats the grouping key nomart as the visible article name in that group header.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.nomart, true);
        }
        
        public void Text74__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }
        
        public void Text76__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        
        public void Text77__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text78__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "C. Solicitada";
        }
        
        public void Text79__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }
        
        public void Text81__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        
        public void Text82__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }
        
        public void Text75__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        
        public void Text84__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        
        public void Text89__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        public void Text95__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "U.Neg.";
        }
        
        public void Text96__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Ana.";
        }
        
        public void Text131__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Descuento";
        }
        
        public void Text133__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "% Desc";
        }
        
        public void Text97__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Six leading spaces indent the vendor name inside its cell.
            e.Value = "      " + this.ToString(sender, this.sp_cotDespachosPendientes.Vendedor, true);
        }
        
        public void Text94__GetTag(object sender, StiValueEventArgs e)
        {
            // The tag carries the same NP as the visible text, read with the flag false where the
            // display uses true; Text94_Interaction is attached to this component.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.NP, false);
        }
        
        public void Text94__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.NP, true);
        }
        
        public void Text94__GetToolTip(object sender, StiValueEventArgs e)
        {
            // Fixed tooltip text for the NP cell.
            e.Value = "Doble Click Abrir Documento";
        }
        
        public void Text102__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Purchase-order number of the current row.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.Orden_de_Compra, true);
        }
        
        public void Text103__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.Articulo, true);
        }
        
        public void Text104__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.nomart);
        }
        
        public void Text107__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The dd/MM/yy pattern applies only when the value is a date, so a delivery date on 3
            // March 2024 prints as 03/03/24.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.Fecha_Entrega);
        }
        
        public void Text108__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Requested quantity of the row, formatted by Text108's TextFormat; this column is
            // also what the quantity totals add up.
            e.Value = System.Convert.ToString(this.Text108.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Cantidad_Solicitada)));
        }
        
        public void Text109__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = System.Convert.ToString(this.Text109.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Precio)));
        }
        
        public void Text110__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Row total, the column summed by Text118 per group and by Text99 for the whole band.
            e.Value = System.Convert.ToString(this.Text110.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Total)));
        }
        
        public void Text111__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Entry date in the same dd/MM/yy pattern as the delivery date.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.fecha_ingreso);
        }
        
        public void Text112__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.RutCliente, true);
        }
        
        public void Text113__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.Cliente, true);
        }
        
        public void Text114__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.codanadetalle, true);
        }
        
        public void Text114__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.uninegdetalle, false);
        }
        
        public void Text115__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.coduninegdetalle, true);
        }
        
        public void Text115__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.analisisdetalle, false);
        }
        
        public void Text134__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Discount amount of the row, the column summed by Text137 and Text138.
            e.Value = System.Convert.ToString(this.Text134.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.descuento)));
        }
        
        public void Text135__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The stored percentage is divided by 100 before formatting; a decimal 15 becomes
            // 0.15.
            e.Value = System.Convert.ToString(this.Text135.TextFormat.Format(this.CheckExcelValue(sender, (this.sp_cotDespachosPendientes.porcdescuento / 100))));
        }
        
        public void Text117__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Quantity sum scoped to GroupHeaderBand3, so it resets at each outer group and shows
            // that group's subtotal. The value is deferred through StoreToPrinted to
            // Text117_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text117_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the accumulated sum from Text117_Sum and converts it to decimal with
            // StiReport.ChangeType before applying CheckExcelValue and the format.
            return System.Convert.ToString(this.Text117.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text117_Sum.GetValue(), typeof(decimal), true))))));
        }
        
        public void Text118__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group-level sum of Total, the same deferral pattern as Text117.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text118_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return System.Convert.ToString(this.Text118.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text118_Sum.GetValue(), typeof(decimal), true))))));
        }
        
        public void Text119__GetValue(object sender, StiGetValueEventArgs e)
        {
            // A fixed label passed through CheckExcelValue and TextFormat like a data value; the
            // group subtotals beside it belong to GroupHeaderBand3.
            e.Value = System.Convert.ToString(this.Text119.TextFormat.Format(this.CheckExcelValue(sender, "Total Vendedor")));
        }
        
        public void Text136__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group-level sum of the unit price column Precio, finished by Text136_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text136_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return System.Convert.ToString(this.Text136.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text136_Sum.GetValue(), typeof(decimal), true))))));
        }
        
        public void Text137__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group-level sum of the discount amounts, finished by Text137_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text137_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return System.Convert.ToString(this.Text137.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text137_Sum.GetValue(), typeof(decimal), true))))));
        }
        
        public void Text91__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Label for the report footer, whose sums run over the whole DataBand1 rather than one
            // group.
            e.Value = System.Convert.ToString(this.Text91.TextFormat.Format(this.CheckExcelValue(sender, "Total General")));
        }
        
        public void Text98__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Quantity sum scoped to DataBand1, so it covers every row of the band and gives the
            // grand total; Text98_GetValue_End formats it.
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text98_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return System.Convert.ToString(this.Text98.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text98_Sum.GetValue(), typeof(decimal), true))))));
        }
        
        public void Text99__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Grand total of Total over DataBand1, completed by Text99_GetValue_End through
            // Text99_Sum.
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text99_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return System.Convert.ToString(this.Text99.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text99_Sum.GetValue(), typeof(decimal), true))))));
        }
        
        public void Text138__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Grand total of the discount amounts over DataBand1, stored as a placeholder for
            // deferred evaluation like the other report-footer sums.
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.descuento)}";
            e.StoreToPrinted = true;
        }
    }
}
