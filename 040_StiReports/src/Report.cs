/*
 * Builds a three-page report (Pendientes, Emitidos, Emitidos2) whose text cells get their values
 * from the handlers below. Rows of sp_cotDespachosPendientes pass the Saldo > 0 filter on
 * Datasp_invTrazaOC_PE, are grouped by coduninegdetalle in GroupHeaderBand1, and fill the row
 * cells, the group footer totals and the report footer totals. The two Conditions handlers read
 * the tipo variable and disable Pendientes unless tipo is 2, and Emitidos unless tipo is 1. Each
 * total and the page counter is split in two: GetValue stores a "#%#{...}" placeholder with
 * StoreToPrinted set, and the matching _GetValue_End method later formats the finished value.
 */
#region StiGenerator generated code, do not modify!

namespace StiReports
{
    using System;
    using System.Drawing;
    using System.Drawing.Printing;
    using System.Data;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Base.Localization;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Print;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Engine;
    
    
    public partial class Report : StiReport
    {
        /// <summary>
        /// Report variables follow; in the handlers shown only codsuc and tipo are read, the rest
        /// are passed in but not referenced here.
        /// </summary>
        public int Cliente;
        
        public string RutEmpresa;
        
        public System.DateTime FecIni;
        
        public System.DateTime FecFin;
        
        public int Vendedores;
        
        /// <summary>
        /// Read by Text38: zero prints "TODAS" as the branch name, any other value prints
        /// DatosSucursal.nomsuc instead.
        /// </summary>
        public int codsuc;
        
        public long Npini;
        
        public long Npfin;
        
        public int unineg;
        
        public int analisis;
        
        /// <summary>
        /// Chooses which page stays visible. For example, tipo 2 keeps Pendientes and disables
        /// Emitidos, tipo 1 does the reverse, and any other value disables both.
        /// </summary>
        public int tipo;
        
        /// <summary>
        /// Pending-orders page; Pendientes_Conditions can disable it.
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
        
        public StiGroupHeaderBand GroupHeaderBand1;
        
        public StiText Text17;
        
        public StiText Text21;
        
        public StiText Text8;
        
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
        /// Detail band for the pending rows; Datasp_invTrazaOC_PE__GetFilter decides which rows it
        /// prints, and Text31–Text33 total over this band by name.
        /// </summary>
        public StiDataBand Datasp_invTrazaOC_PE;
        
        public StiText Text3;
        
        /// <summary>
        /// Interaction for the order-number cell; Text3__GetTag supplies the unformatted NP value
        /// it carries.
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
        
        public StiText Text44;
        
        public StiText Text95;
        
        public StiText Text96;
        
        public StiText Text48;
        
        public StiGroupFooterBand GroupFooterBand1;
        
        public StiText Text27;
        
        /// <summary>
        /// Accumulates the per-group Saldo sum that Text27_GetValue_End reads once the group is
        /// complete.
        /// </summary>
        public StiSumDecimalFunctionService Text27_Sum;
        
        public StiText Text28;
        
        public StiSumDecimalFunctionService Text28_Sum;
        
        public StiText Text30;
        
        public StiSumDecimalFunctionService Text30_Sum;
        
        public StiText Text45;
        
        public StiSumDecimalFunctionService Text45_Sum;
        
        public StiText Text51;
        
        public StiFooterBand FooterBand1;
        
        public StiText Text31;
        
        /// <summary>
        /// Report-level accumulators like this one feed the FooterBand1 totals through the matching
        /// _GetValue_End methods.
        /// </summary>
        public StiSumDecimalFunctionService Text31_Sum;
        
        public StiText Text32;
        
        public StiSumDecimalFunctionService Text32_Sum;
        
        public StiText Text33;
        
        public StiSumDecimalFunctionService Text33_Sum;
        
        public StiText Text34;
        
        public StiText Text46;
        
        public StiSumDecimalFunctionService Text46_Sum;
        
        public StiWatermark Pendientes_Watermark;
        
        /// <summary>
        /// Issued-orders page, reusing the same layout with its own components; Emitidos_Conditions
        /// can disable it.
        /// </summary>
        public StiPage Emitidos;
        
        public StiPageHeaderBand PageHeaderBand2;
        
        public StiText Text98;
        
        public StiText Text99;
        
        public StiText Text100;
        
        public StiText Text101;
        
        public StiText Text102;
        
        public StiText Text103;
        
        public StiText Text104;
        
        public StiText Text105;
        
        public StiText Text106;
        
        public StiText Text107;
        
        public StiPageFooterBand PageFooterBand3;
        
        public StiText Text43;
        
        public StiText Text97;
        
        public StiGroupHeaderBand GroupHeaderBand3;
        
        public StiText Text108;
        
        public StiText Text109;
        
        public StiText Text110;
        
        public StiText Text111;
        
        public StiText Text112;
        
        public StiText Text113;
        
        public StiText Text114;
        
        public StiText Text115;
        
        public StiText Text116;
        
        public StiText Text117;
        
        public StiText Text118;
        
        public StiText Text119;
        
        public StiText Text120;
        
        public StiText Text121;
        
        public StiText Text122;
        
        public StiDataBand DataBand2;
        
        public StiText Text123;
        
        public StiInteraction Text123_Interaction;
        
        public StiText Text124;
        
        public StiText Text125;
        
        public StiText Text126;
        
        public StiText Text127;
        
        public StiText Text128;
        
        public StiText Text129;
        
        public StiText Text130;
        
        public StiText Text131;
        
        public StiText Text132;
        
        public StiText Text133;
        
        public StiText Text134;
        
        public StiText Text135;
        
        public StiText Text136;
        
        public StiGroupFooterBand GroupFooterBand3;
        
        public StiText Text137;
        
        public StiSumDecimalFunctionService Text137_Sum;
        
        public StiText Text138;
        
        public StiSumDecimalFunctionService Text138_Sum;
        
        public StiText Text139;
        
        public StiSumDecimalFunctionService Text139_Sum;
        
        public StiText Text140;
        
        public StiSumDecimalFunctionService Text140_Sum;
        
        public StiText Text141;
        
        public StiFooterBand FooterBand3;
        
        public StiText Text142;
        
        public StiSumDecimalFunctionService Text142_Sum;
        
        public StiText Text143;
        
        public StiSumDecimalFunctionService Text143_Sum;
        
        public StiText Text144;
        
        public StiSumDecimalFunctionService Text144_Sum;
        
        public StiText Text145;
        
        public StiText Text146;
        
        public StiSumDecimalFunctionService Text146_Sum;
        
        public StiWatermark Emitidos_Watermark;
        
        /// <summary>
        /// Third page with its own title, group, header, data and footer bands; no handler in this
        /// document checks tipo against it.
        /// </summary>
        public StiPage Emitidos2;
        
        public StiPageFooterBand PageFooterBand1;
        
        public StiText Text5;
        
        public StiText Text50;
        
        public StiReportTitleBand ReportTitleBand1;
        
        public StiText Text52;
        
        public StiText Text53;
        
        public StiText Text54;
        
        public StiText Text55;
        
        public StiText Text56;
        
        public StiText Text57;
        
        public StiText Text58;
        
        public StiText Text59;
        
        public StiText Text60;
        
        public StiText Text61;
        
        public StiGroupHeaderBand GroupHeaderBand2;
        
        public StiText Text62;
        
        public StiText Text63;
        
        public StiText Text64;
        
        public StiHeaderBand HeaderBand2;
        
        public StiText Text65;
        
        public StiText Text66;
        
        public StiText Text67;
        
        public StiText Text68;
        
        public StiText Text69;
        
        public StiText Text70;
        
        public StiText Text72;
        
        public StiText Text74;
        
        public StiText Text75;
        
        public StiText Text89;
        
        public StiDataBand DataBand1;
        
        public StiText Text76;
        
        public StiInteraction Text76_Interaction;
        
        public StiText Text77;
        
        public StiText Text78;
        
        public StiText Text79;
        
        public StiText Text80;
        
        public StiText Text81;
        
        public StiText Text83;
        
        public StiText Text84;
        
        public StiText Text86;
        
        public StiText Text87;
        
        public StiText Text88;
        
        public StiText Text90;
        
        public StiText Text93;
        
        public StiGroupFooterBand GroupFooterBand2;
        
        public StiText Text91;
        
        public StiSumDecimalFunctionService Text91_Sum;
        
        public StiText Text92;
        
        public StiSumDecimalFunctionService Text92_Sum;
        
        public StiText Text71;
        
        public StiFooterBand FooterBand2;
        
        public StiText Text73;
        
        public StiText Text82;
        
        public StiSumDecimalFunctionService Text82_Sum;
        
        public StiText Text85;
        
        public StiSumDecimalFunctionService Text85_Sum;
        
        public StiWatermark Emitidos2_Watermark;
        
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
        
        public sp_Registro_SelDataSource sp_Registro_Sel;
        
        public DatosSucursalDataSource DatosSucursal;
        
        public conCtacteDataSource conCtacte;
        
        public priSucursalesDataSource priSucursales;
        
        public sp_cotDespachosPendientesDataSource sp_cotDespachosPendientes;
        
        public venVendedoresDataSource venVendedores;
        
        public ConAnalisisDataSource ConAnalisis;
        
        public ConUnidadNegocioDataSource ConUnidadNegocio;
        
        /// <summary>
        /// Supplies nomunineg for the business-unit caption in Text37.
        /// </summary>
        public datosfiltroDataSource datosfiltro;
        
        /// <summary>
        /// InitializeComponent has to run before rendering, because every handler dereferences
        /// component fields such as Text22 and data-source fields such as
        /// sp_cotDespachosPendientes.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Hides the page when tipo is not 2. The brush becomes transparent and the border sides
        /// become None on a cloned Border, so the Border object the page held before is not
        /// modified. Enabled = false then keeps the page out of the output.
        /// </summary>
        private void Pendientes_Conditions(object sender, EventArgs e)
        {
            if ((this.tipo != 2))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text1__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Pendientes\r\n";
        }
        
        public void Text22__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text22.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
        }
        
        public void Text23__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        
        /// <summary>
        /// Company display name from the first source; the cell shows it as plain text.
        /// </summary>
        public void Text35__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia, true);
        }
        
        public void Text36__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Prints the run date, using Today, through Text36's format.
            e.Value = this.Text36.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }
        
        public void Text38__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Branch caption. For codsuc 0 the IIF yields "Sucursal:TODAS". For codsuc 5 it yields
            // "Sucursal:" followed by DatosSucursal.nomsuc, with no space after the colon.
            e.Value = ("Sucursal:" + this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true));
        }
        
        public void Text40__GetValue(object sender, StiGetValueEventArgs e)
        {
            // End of the date range, read from the @fecfin parameter value in the same way Text22
            // reads @fecini.
            e.Value = this.Text40.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
        }
        
        public void Text42__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        
        public void Text18__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Informe de Pedidos Pendientes por U.Negocio";
        }
        
        /// <summary>
        /// Business-unit caption built from the filter source, e.g. "U.Negocio:" + nomunineg.
        /// </summary>
        public void Text37__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ("U.Negocio:" + this.ToString(sender, this.datosfiltro.nomunineg, true));
        }
        
        public void Text39__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Prints the run time, using Time, through Text39's format.
            e.Value = this.Text39.TextFormat.Format(this.CheckExcelValue(sender, Time));
        }
        
        /// <summary>
        /// The total page count only exists after every page is laid out. So this stores a
        /// placeholder, and Text49_GetValue_End supplies the text.
        /// </summary>
        public void Text49__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text49_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Second half of the page counter: formats PageNofM, for example page 2 of 5, with
            // Text49's TextFormat.
            return this.Text49.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }
        
        /// <summary>
        /// Group condition for GroupHeaderBand1: a new group, with its own header and its own
        /// Text27–Text45 footer sums, opens when coduninegdetalle differs from the previous row's
        /// value.
        /// </summary>
        public void GroupHeaderBand1__GetValue(object sender, StiValueEventArgs e)
        {
            e.Value = this.sp_cotDespachosPendientes.coduninegdetalle;
        }
        
        public void Text17__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group caption: the business-unit description, shown next to its code in Text8.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.uninegdetalle, true);
        }
        
        public void Text21__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Salesperson line in the group header, prefixed "Vendedor: ".
            e.Value = ("Vendedor: " + this.ToString(sender, this.sp_cotDespachosPendientes.Vendedor, true));
        }
        
        public void Text8__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.coduninegdetalle, true);
        }
        
        /// <summary>
        /// From here to Text94 the handlers return fixed column captions for the group header;
        /// changing a caption means changing only its string.
        /// </summary>
        public void Text10__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }
        
        public void Text12__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        
        public void Text7__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text13__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "C.Solicitada";
        }
        
        public void Text4__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }
        
        public void Text9__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        
        public void Text19__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Saldo";
        }
        
        public void Text20__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }
        
        public void Text2__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "C. Despachada";
        }
        
        public void Text47__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        
        public void Text41__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        
        public void Text94__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        /// <summary>
        /// Row filter: only rows with Saldo above zero print. For example, Saldo 0 or −1 drops the
        /// row and Saldo 3 keeps it. Text31–Text33 sum over this band.
        /// </summary>
        public void Datasp_invTrazaOC_PE__GetFilter(object sender, StiFilterEventArgs e)
        {
            e.Value = (this.sp_cotDespachosPendientes.Saldo > 0);
        }
        
        /// <summary>
        /// The tag keeps the order number NP without the display formatting used in
        /// Text3__GetValue; Text3_Interaction uses this component's tag.
        /// </summary>
        public void Text3__GetTag(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.NP, false);
        }
        
        public void Text3__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.NP, true);
        }
        
        /// <summary>
        /// Fixed tooltip text for the order-number cell.
        /// </summary>
        public void Text3__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = "Doble Click Abrir Documento";
        }
        
        public void Text29__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Purchase-order number of the current row.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.Orden_de_Compra, true);
        }
        
        public void Text25__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.Articulo, true);
        }
        
        public void Text6__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.nomart);
        }
        
        public void Text11__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Delivery date as two-digit day, month and year. If Fecha_Entrega is null,
            // string.Format returns an empty string, so the cell stays blank.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.Fecha_Entrega);
        }
        
        public void Text15__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Quantity columns and the money columns below each pass the row value through their
            // own component's TextFormat, so number format changes belong on the component, not
            // here.
            e.Value = this.Text15.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Cantidad_Solicitada));
        }
        
        public void Text16__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text16.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Cantidad_Despachada));
        }
        
        public void Text14__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text14.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Precio));
        }
        
        public void Text24__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text24.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Total));
        }
        
        public void Text26__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text26.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotDespachosPendientes.Saldo));
        }
        
        public void Text44__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Six leading spaces indent the salesperson name inside its cell.
            e.Value = ("      " + this.ToString(sender, this.sp_cotDespachosPendientes.Vendedor, true));
        }
        
        public void Text95__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The cell shows the customer's RUT; the tooltip handler below shows the customer's
            // name for the same cell.
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.RutCliente, true);
        }
        
        public void Text95__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotDespachosPendientes.Cliente, false);
        }
        
        public void Text96__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ("      " + this.ToString(sender, this.sp_cotDespachosPendientes.Cliente, true));
        }
        
        public void Text48__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Entry date, formatted like Text11; a null value also prints as an empty string.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.fecha_ingreso);
        }
        
        public void Text27__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group total of Saldo. The placeholder names GroupHeaderBand1, so the sum resets for
            // each business-unit group, and StoreToPrinted defers the final text to
            // Text27_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
        
        public string Text27_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the group's accumulated Saldo from Text27_Sum, converts it to decimal with
            // ChangeType, then formats it. For example, group rows with Saldo 2 and 5 print 7.
            return this.Text27.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text27_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text28__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same group-scoped deferral as Text27, summing Cantidad_Despachada.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text28.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text28_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text30__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same group-scoped deferral, summing Cantidad_Solicitada.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text30.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text45__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same group-scoped deferral, summing Total, the line price total.
            e.Value = "#%#{Sum(GroupHeaderBand1, sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text45_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text45.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text45_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text51__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The literal label goes through Text51's TextFormat, like the numeric cells.
            e.Value = this.Text51.TextFormat.Format(this.CheckExcelValue(sender, "Total U.Negocio"));
        }
        
        public void Text31__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Report total of Saldo, scoped to the Datasp_invTrazaOC_PE band rather than a group,
            // so it covers every printed row in the footer band.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
        
        public string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts Text31_Sum's value to decimal and formats it, as the group-level End
            // methods do.
            return this.Text31.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text31_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text32__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Report-level Cantidad_Despachada total, scoped to the data band like Text31.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text32_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text32.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text32_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text33__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Report-level Cantidad_Solicitada total, scoped to the data band like Text31.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text33_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text33.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text33_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text34__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Label for the footer row, run through Text34's TextFormat.
            e.Value = this.Text34.TextFormat.Format(this.CheckExcelValue(sender, "Total General"));
        }
        
        public void Text46__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Unlike Text31–Text33, this Sum names no band, only the Total column. Its value is
            // read from Text46_Sum in Text46_GetValue_End.
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text46_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text46.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(ChangeType(this.Text46_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Mirror of Pendientes_Conditions for the Emitidos page, keyed on tipo 1: for any other
        /// tipo it clears the brush, removes the border sides on a cloned Border, and disables the
        /// page.
        /// </summary>
        private void Emitidos_Conditions(object sender, EventArgs e)
        {
            if ((this.tipo != 1))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        /// <summary>
        /// Title caption for the Emitidos page; the trailing line break matches Text1's.
        /// </summary>
        public void Text98__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Emitidos\r\n";
        }
    }
}
#endregion
