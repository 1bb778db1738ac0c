/*
 * Builds a printable order-tracking report on the Stimulsoft report engine. It has a page counter
 * and issue time, a title block with the company and the order header, and then five tabular
 * sections, each a header, data and footer band: order lines, unplanned items, production orders,
 * dispatches and invoicing. Every text box gets its content from its own GetValue handler, which
 * reads the current row of one of the data source fields or returns a fixed label. Footer totals
 * and the page counter are resolved late: the GetValue handler stores a #%# expression, a sum
 * service accumulates values while the band renders, and a matching _GetValue_End method returns
 * the final text. The BeginRender handlers reset those sums each time their data band starts.
 */
namespace Reports
{
    using System;
    using System.Data;
    using System.Drawing.Printing;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Print;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public int RutEmpresa;
        public int sucursal;
        public int analisis;
        public int unineg;
        public int cliente;
        public int np;

        /// <summary>
        /// Component fields for the page, its bands and their text boxes; most TextNN handlers
        /// reach back into their own field to use its TextFormat, so renaming a component means
        /// renaming both the field and its handler pair.
        /// </summary>
        public StiPage Page1;
        public StiText Text154;
        public StiText Text4;
        public StiText Text155;
        public StiReportTitleBand ReportTitleBand1;
        public StiText Text2;
        public StiText Text32;
        public StiText Text3;
        public StiText Text6;
        public StiText Text7;
        public StiText Text8;
        public StiText Text17;
        public StiText Text18;
        public StiText Text9;
        public StiHeaderBand HeaderBand5;
        public StiText Text16;
        public StiText Text21;
        public StiText Text65;
        public StiText Text73;
        public StiText Text76;
        public StiText Text78;
        public StiDataBand DataBand1;
        public StiText Text19;
        public StiText Text74;
        public StiText Text75;
        public StiText Text77;
        public StiText Text79;
        public StiFooterBand FooterBand5;
        public StiText Text82;
        /// <summary>
        /// Running sum behind Text82, the order-line total; it is cleared in DataBand1__BeginRender
        /// and read in Text82_GetValue_End.
        /// </summary>
        public StiSumDecimalFunctionService Text82_Sum;
        public StiText Text83;
        public StiHeaderBand HeaderBand2;
        public StiText Text31;
        public StiText Text33;
        public StiText Text35;
        public StiText Text34;
        public StiDataBand DataBand5;
        public StiText Text36;
        public StiText Text37;
        public StiText Text38;
        public StiFooterBand FooterBand2;
        public StiHeaderBand HeaderBand1;
        public StiText Text153;
        public StiText Text22;
        public StiText Text24;
        public StiText Text25;
        public StiText Text28;
        public StiText Text61;
        public StiText Text63;
        public StiText Text26;
        public StiText Text44;
        public StiDataBand Dataproduccion;
        public StiText Text5;
        public StiText Text10;
        public StiText Text12;
        public StiText Text13;
        public StiText Text27;
        public StiText Text30;
        public StiText Text14;
        public StiText Text23;
        public StiFooterBand FooterBand1;
        public StiText Text89;
        /// <summary>
        /// Three running sums for the production footer (quantity ordered, quantity processed and
        /// their difference); all three are cleared together in Dataproduccion__BeginRender.
        /// </summary>
        public StiSumDecimalFunctionService Text89_Sum;
        public StiText Text90;
        public StiText Text91;
        public StiSumDecimalFunctionService Text91_Sum;
        public StiText Text92;
        public StiSumDecimalFunctionService Text92_Sum;
        public StiHeaderBand HeaderBand3;
        public StiText Text39;
        public StiText Text42;
        public StiText Text45;
        public StiText Text46;
        public StiText Text29;
        public StiText Text15;
        public StiText Text40;
        public StiText Text52;
        public StiDataBand DataBand2;
        public StiText Text20;
        public StiText Text47;
        public StiText Text48;
        public StiText Text50;
        public StiText Text51;
        public StiText Text11;
        public StiText Text81;
        public StiFooterBand FooterBand3;
        public StiText Text84;
        /// <summary>
        /// Running sums for the dispatch footer, net amount and quantity, cleared in
        /// DataBand2__BeginRender.
        /// </summary>
        public StiSumDecimalFunctionService Text84_Sum;
        public StiText Text85;
        public StiText Text41;
        public StiSumDecimalFunctionService Text41_Sum;
        public StiHeaderBand HeaderBand4;
        public StiText Text54;
        public StiText Text55;
        public StiText Text57;
        public StiText Text58;
        public StiText Text59;
        public StiText Text60;
        public StiText Text62;
        public StiText Text80;
        public StiDataBand DataBand6;
        public StiText Text66;
        public StiText Text67;
        public StiText Text69;
        public StiText Text70;
        public StiText Text71;
        public StiText Text1;
        public StiText Text88;
        public StiFooterBand FooterBand4;
        public StiText Text86;
        /// <summary>
        /// Running sums for the invoicing footer, net amount and quantity, cleared in
        /// DataBand6__BeginRender.
        /// </summary>
        public StiSumDecimalFunctionService Text86_Sum;
        public StiText Text87;
        public StiText Text43;
        public StiSumDecimalFunctionService Text43_Sum;
        public StiWatermark Page1_Watermark;
        public StiPrinterSettings Report_PrinterSettings;
        /// <summary>
        /// Data sources read by the handlers: sp_Registro_Sel feeds the company block, npEncabezado
        /// the order header, npDetalle the order lines, and sinPlanificacion, conPlanificacion,
        /// despachos and facturacion one section each. Handlers read the source's current row, so a
        /// field value only matches the printed row while its band is iterating that source.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public conPlanificacionDataSource conPlanificacion;
        public sinPlanificacionDataSource sinPlanificacion;
        public despachosDataSource despachos;
        public facturacionDataSource facturacion;
        public npEncabezadoDataSource npEncabezado;
        public npDetalleDataSource npDetalle;

        /// <summary>
        /// The handlers below dereference the component and data source fields with no null checks,
        /// so those fields have to be assigned before rendering starts; the constructor calls
        /// InitializeComponent before any of that can happen.
        /// </summary>
        public Report()
        {
            InitializeComponent();
        }

        #region Report Events
        /// <summary>
        /// Page counter. TotalPageCount is only known after every page is laid out, so this returns
        /// the #%# expression text and sets StoreToPrinted so the rendered box is kept and filled
        /// in later by Text154_GetValue_End.
        /// </summary>
        public void Text154__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#Página {PageNumber} de {TotalPageCount}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Builds the final counter from PageNumber and TotalPageCount, e.g. page 2 of 5 gives
        /// "Página 2 de 5", then passes it through CheckExcelValue and Text4-style TextFormat
        /// handling of this box.
        /// </summary>
        public string Text154_GetValue_End(StiComponent sender)
        {
            return this.Text154.TextFormat.Format(CheckExcelValue(sender, "Página " + this.PageNumber + " de " + this.TotalPageCount));
        }

        /// <summary>
        /// Shows the report's Time value; how the time is displayed is decided by Text4's
        /// TextFormat, not here.
        /// </summary>
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text4.TextFormat.Format(CheckExcelValue(sender, Time));
        }
        public void Text155__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text155.TextFormat.Format(CheckExcelValue(sender, "Emitido el"));
        }

        /// <summary>
        /// Company block on two lines: the name, a CR LF break, then the tax number and check digit
        /// joined by " - ", e.g. 12345678 and 9 give "12345678 - 9".
        /// </summary>
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text2.TextFormat.Format(CheckExcelValue(sender, this.sp_Registro_Sel.nombre_fantasia + "\r\n" + this.sp_Registro_Sel.rutemp + " - " + this.sp_Registro_Sel.digemp));
        }
        /// <summary>
        /// Title with the order number; it goes through ToString rather than TextFormat, so no
        /// component format is applied to numdoc.
        /// </summary>
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "SEGUIMIENTO DE PEDIDO " + ToString(sender, this.npEncabezado.numdoc, true);
        }

        /// <summary>
        /// Customer line built as number, hyphen, check digit, space, name, e.g. 1234, 5 and name N
        /// give "Cliente: 1234-5 N".
        /// </summary>
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente: " + ToString(sender, this.npEncabezado.cliente, true) + "-" + ToString(sender, this.npEncabezado.digcte, true) + " " + ToString(sender, this.npEncabezado.nomcte, true);
        }

        /// <summary>
        /// Order-header dates are passed through unformatted here, so the date pattern shown comes
        /// from each box's TextFormat.
        /// </summary>
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text6.TextFormat.Format(CheckExcelValue(sender, this.npEncabezado.fecha_termino));
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text7.TextFormat.Format(CheckExcelValue(sender, this.npEncabezado.fecha_ingreso));
        }

        /// <summary>
        /// Quotation number from the order header, converted with ToString and no TextFormat.
        /// </summary>
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.npEncabezado.cotizacion, true);
        }

        /// <summary>
        /// Fixed labels for the header fields; they still go through CheckExcelValue and TextFormat
        /// like the value boxes.
        /// </summary>
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text17.TextFormat.Format(CheckExcelValue(sender, "Cotizacion:"));
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text18.TextFormat.Format(CheckExcelValue(sender, "F.Emisión:"));
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text9.TextFormat.Format(CheckExcelValue(sender, "F.Entrega:"));
        }

        /// <summary>
        /// Section title and column captions for the order lines; plain constants with no
        /// formatting step.
        /// </summary>
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DETALLE PEDIDO";
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Nombre";
        }

        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto. $";
        }

        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }

        /// <summary>
        /// Order-line cells, evaluated once per npDetalle row while its data band iterates; code
        /// and name are plain strings.
        /// </summary>
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.npDetalle.cod_articulo, true);
        }

        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.npDetalle.nomart, true);
        }

        /// <summary>
        /// Quantity, net total and discount are numeric and rely on each box's TextFormat for their
        /// number format.
        /// </summary>
        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text75.TextFormat.Format(CheckExcelValue(sender, this.npDetalle.cantidad));
        }

        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text77.TextFormat.Format(CheckExcelValue(sender, this.npDetalle.total));
        }

        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text79.TextFormat.Format(CheckExcelValue(sender, this.npDetalle.descuento));
        }

        /// <summary>
        /// Order-line total. Returns the #%# expression for Sum(npDetalle.total) and keeps the box
        /// with StoreToPrinted, since the sum is complete only after all rows have rendered.
        /// </summary>
        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(npDetalle.total)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text82_Sum, converts it to decimal with ChangeType and formats it, e.g. lines of
        /// 1000 and 2500 give 3500 before formatting.
        /// </summary>
        public string Text82_GetValue_End(StiComponent sender)
        {
            return this.Text82.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text82_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text83.TextFormat.Format(CheckExcelValue(sender, "Total:"));
        }

        /// <summary>
        /// Captions for the unplanned-items section.
        /// </summary>
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Nombre";
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "SIN PLANIFICACION";
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Np";
        }

        /// <summary>
        /// Unplanned-item rows: code and name as text, quantity through Text38's TextFormat; this
        /// section has no total.
        /// </summary>
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.sinPlanificacion.cod_articulo, true);
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.sinPlanificacion.nomart, true);
        }

        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text38.TextFormat.Format(CheckExcelValue(sender, this.sinPlanificacion.cantidad));
        }

        /// <summary>
        /// Captions for the production section, one per column of the conPlanificacion rows below.
        /// </summary>
        public void Text153__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PRODUCCION";
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Nombre";
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Op";
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Proc";
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Inicio";
        }

        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Op";
        }

        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Termino";
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo Un.";
        }

        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        /// <summary>
        /// Production rows from conPlanificacion, starting with the production order id.
        /// </summary>
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.conPlanificacion.idOP, true);
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.conPlanificacion.nomart, true);
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text12.TextFormat.Format(CheckExcelValue(sender, this.conPlanificacion.cantidadNp));
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text13.TextFormat.Format(CheckExcelValue(sender, this.conPlanificacion.cantProceso));
        }

        /// <summary>
        /// Start and end values are handed to TextFormat unchanged, so the date or time pattern
        /// comes from Text27 and Text30.
        /// </summary>
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text27.TextFormat.Format(CheckExcelValue(sender, this.conPlanificacion.inicio));
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text30.TextFormat.Format(CheckExcelValue(sender, this.conPlanificacion.termino));
        }

        /// <summary>
        /// Remaining units per production order: cantidadNp minus cantProceso, e.g. 100 ordered and
        /// 60 processed gives 40; nothing here clamps the result, so more processed than ordered
        /// gives a negative figure.
        /// </summary>
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text14.TextFormat.Format(CheckExcelValue(sender, this.conPlanificacion.cantidadNp - this.conPlanificacion.cantProceso));
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.conPlanificacion.cod_articulo, true);
        }

        /// <summary>
        /// Total ordered quantity; same deferred pattern as Text82, resolved in Text89_GetValue_End
        /// from Text89_Sum.
        /// </summary>
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(conPlanificacion.cantidadNp)}";
            e.StoreToPrinted = true;
        }

        public string Text89_GetValue_End(StiComponent sender)
        {
            return this.Text89.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text89_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text90.TextFormat.Format(CheckExcelValue(sender, "Totales:"));
        }

        /// <summary>
        /// Total processed quantity, resolved in Text91_GetValue_End from Text91_Sum.
        /// </summary>
        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(conPlanificacion.cantProceso)}";
            e.StoreToPrinted = true;
        }

        public string Text91_GetValue_End(StiComponent sender)
        {
            return this.Text91.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text91_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Sums the per-row difference rather than subtracting the two totals; the result is the
        /// same, e.g. rows 100/60 and 50/50 give 40 either way, and it matches the per-row Text14
        /// values.
        /// </summary>
        public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(conPlanificacion.cantidadNp-conPlanificacion.cantProceso)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Converts the accumulated difference to decimal before formatting, like the other totals.
        /// </summary>
        public string Text92_GetValue_End(StiComponent sender)
        {
            return this.Text92.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text92_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Captions for the dispatch section.
        /// </summary>
        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Numero";
        }

        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Des";
        }

        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tip Doc";
        }

        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fec Doc";
        }

        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DESPACHOS";
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto. $";
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Nombre";
        }

        /// <summary>
        /// Dispatch rows: document type, number, date, quantity, item code, net amount and item
        /// name from the current despachos row.
        /// </summary>
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.despachos.Tip_ref, true);
        }

        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text47.TextFormat.Format(CheckExcelValue(sender, this.despachos.Num_ref));
        }

        /// <summary>
        /// Formats the document date directly with a fixed day-month-year pattern instead of
        /// CheckExcelValue and TextFormat, so a format set on Text48 is not used by this handler.
        /// </summary>
        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd-MM-yyyy hh:mm}", this.despachos.fecdoc);
        }

        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text50.TextFormat.Format(CheckExcelValue(sender, this.despachos.cantidad));
        }

        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text51.TextFormat.Format(CheckExcelValue(sender, this.despachos.Cod_bus));
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text11.TextFormat.Format(CheckExcelValue(sender, this.despachos.neto));
        }

        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text81.TextFormat.Format(CheckExcelValue(sender, this.despachos.nomart));
        }

        /// <summary>
        /// Dispatch net total, deferred until all despachos rows are rendered and returned by
        /// Text84_GetValue_End.
        /// </summary>
        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(despachos.neto)}";
            e.StoreToPrinted = true;
        }

        public string Text84_GetValue_End(StiComponent sender)
        {
            return this.Text84.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text84_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text85.TextFormat.Format(CheckExcelValue(sender, "Totales:"));
        }

        /// <summary>
        /// Dispatch quantity total, returned by Text41_GetValue_End from Text41_Sum.
        /// </summary>
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(despachos.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text41_GetValue_End(StiComponent sender)
        {
            return this.Text41.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text41_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Captions for the invoicing section, which has the same columns as the dispatch section.
        /// </summary>
        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Numero";
        }

        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Fac";
        }

        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Nombre";
        }

        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tip Doc";
        }

        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fec Doc";
        }

        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "FACTURACION";
        }

        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto. $";
        }

        /// <summary>
        /// Invoicing rows mirror the dispatch rows, read from the current facturacion row.
        /// </summary>
        public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text66.TextFormat.Format(CheckExcelValue(sender, this.facturacion.Num_ref));
        }

        /// <summary>
        /// Same fixed date pattern as Text48, again outside TextFormat.
        /// </summary>
        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd-MM-yyyy hh:mm}", this.facturacion.fecdoc);
        }

        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text69.TextFormat.Format(CheckExcelValue(sender, this.facturacion.cantidad));
        }

        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text70.TextFormat.Format(CheckExcelValue(sender, this.facturacion.Cod_bus));
        }

        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text71.TextFormat.Format(CheckExcelValue(sender, this.facturacion.nomart));
        }

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.facturacion.Tip_ref, true);
        }

        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text88.TextFormat.Format(CheckExcelValue(sender, this.facturacion.neto));
        }

        /// <summary>
        /// Invoicing net total, returned by Text86_GetValue_End.
        /// </summary>
        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(facturacion.neto)}";
            e.StoreToPrinted = true;
        }

        public string Text86_GetValue_End(StiComponent sender)
        {
            return this.Text86.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text86_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text87.TextFormat.Format(CheckExcelValue(sender, "Totales:"));
        }

        /// <summary>
        /// Invoicing quantity total, returned by Text43_GetValue_End.
        /// </summary>
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(facturacion.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text43_GetValue_End(StiComponent sender)
        {
            return this.Text43.TextFormat.Format(CheckExcelValue(sender, StiReport.ChangeType(this.Text43_Sum.GetValue(), typeof(decimal), true)));
        }

        #endregion Report Events

        #region ComponentsEvents
        /// <summary>
        /// Runs when DataBand1 starts rendering: Init zeroes Text82_Sum and the box text is
        /// cleared, so the footer total covers only this pass over the rows and does not add onto
        /// an earlier render.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text82_Sum.Init();
            this.Text82.TextValue = "";
        }

        /// <summary>
        /// Resets all three production sums together; a sum left out here would carry values from a
        /// previous pass into its footer.
        /// </summary>
        public void Dataproduccion__BeginRender(object sender, System.EventArgs e)
        {
            this.Text89_Sum.Init();
            this.Text89.TextValue = "";
            this.Text91_Sum.Init();
            this.Text91.TextValue = "";
            this.Text92_Sum.Init();
            this.Text92.TextValue = "";
        }

        /// <summary>
        /// Resets both dispatch sums before DataBand2 iterates its rows.
        /// </summary>
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text84_Sum.Init();
            this.Text84.TextValue = "";
            this.Text41_Sum.Init();
            this.Text41.TextValue = "";
        }

        /// <summary>
        /// Resets both invoicing sums before DataBand6 iterates its rows.
        /// </summary>
        public void DataBand6__BeginRender(object sender, System.EventArgs e)
        {
            this.Text86_Sum.Init();
            this.Text86.TextValue = "";
            this.Text43_Sum.Init();
            this.Text43.TextValue = "";
        }
        #endregion ComponentsEvents
}
}
