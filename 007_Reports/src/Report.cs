/*
 * Builds a report of order notes grouped by business unit, with money totals for each group and an
 * overall total. Public fields hold the parameters (date range, unit and branch selectors) and the
 * bands, text components, sum accumulators and data sources that the handlers below read. Caption
 * handlers return fixed strings. Row cells read the current record of sp_cotInformeporUnidad and
 * format it with their own TextFormat. Totals run in three steps: a BeginRender handler resets the
 * sums and clears the text, a Rendering handler adds each row, and an EndRender handler replaces a
 * stored placeholder with the finished formatted sum. Page numbering uses the same deferred
 * replacement when the report ends.
 */
namespace Reports
{
    using System;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Print;
    
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Start of the reported date range; Text29 formats and shows it.
        /// </summary>
        public System.DateTime FECINI;
        
        /// <summary>
        /// End of the reported date range; Text27 formats and shows it.
        /// </summary>
        public System.DateTime FECFIN;
        
        /// <summary>
        /// Unit selector. When it is 0, Text28_Conditions disables the "U. de Negocios" line.
        /// </summary>
        public int Unidad;
        
        public string RutEmpresa;
        
        /// <summary>
        /// Branch selector. When it is 0, Text38_Conditions disables the "Sucursal" line.
        /// </summary>
        public int Sucursales;
        
        public int Coddoc;
        
        public Stimulsoft.Report.Components.StiPage Page1;
        
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        
        public Stimulsoft.Report.Components.StiText Text36;
        
        public Stimulsoft.Report.Components.StiText Text26;
        
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
        
        public Stimulsoft.Report.Components.StiText Text5;
        
        public Stimulsoft.Report.Components.StiText Text32;
        
        public Stimulsoft.Report.Components.StiText Text22;
        
        public Stimulsoft.Report.Components.StiText Text23;
        
        public Stimulsoft.Report.Components.StiText Text29;
        
        public Stimulsoft.Report.Components.StiText Text27;
        
        public Stimulsoft.Report.Components.StiText Text35;
        
        public Stimulsoft.Report.Components.StiText Text34;
        
        public Stimulsoft.Report.Components.StiText Text28;
        
        public Stimulsoft.Report.Components.StiText Text38;
        
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        
        public Stimulsoft.Report.Components.StiText Text15;
        
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        
        public Stimulsoft.Report.Components.StiText Text11;
        
        public Stimulsoft.Report.Components.StiText Text4;
        
        public Stimulsoft.Report.Components.StiText Text19;
        
        public Stimulsoft.Report.Components.StiText Text7;
        
        public Stimulsoft.Report.Components.StiText Text2;
        
        public Stimulsoft.Report.Components.StiText Text3;
        
        public Stimulsoft.Report.Components.StiText Text8;
        
        public Stimulsoft.Report.Components.StiText Text10;
        
        public Stimulsoft.Report.Components.StiText Text13;
        
        public Stimulsoft.Report.Components.StiDataBand Datasp_cotInformeporVendedor;
        
        public Stimulsoft.Report.Components.StiText Datasp_cotInformeporVendedor_numdoc;
        
        public Stimulsoft.Report.Components.StiText Datasp_cotInformeporVendedor_fecha_ingreso;
        
        public Stimulsoft.Report.Components.StiText Datasp_cotInformeporVendedor_precio;
        
        public Stimulsoft.Report.Components.StiText Datasp_cotInformeporVendedor_mon_exento;
        
        public Stimulsoft.Report.Components.StiText Datasp_cotInformeporVendedor_subtotal;
        
        public Stimulsoft.Report.Components.StiText Text6;
        
        public Stimulsoft.Report.Components.StiText Text9;
        
        public Stimulsoft.Report.Components.StiText Text12;
        
        public Stimulsoft.Report.Components.StiText Text14;
        
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
        
        public Stimulsoft.Report.Components.StiText Text16;
        
        /// <summary>
        /// Per-group sum of subtotal. GroupHeaderBand1__BeginRender resets it,
        /// GroupHeaderBand1__Rendering feeds it, and Text16_GetValue_End reads it.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text16_Sum;
        
        public Stimulsoft.Report.Components.StiText Text17;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text17_Sum;
        
        public Stimulsoft.Report.Components.StiText Text18;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text18_Sum;
        
        public Stimulsoft.Report.Components.StiText Text20;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text20_Sum;
        
        public Stimulsoft.Report.Components.StiText Text21;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum;
        
        public Stimulsoft.Report.Components.StiText Text24;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        
        public Stimulsoft.Report.Components.StiText Text25;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text25_Sum;
        
        public Stimulsoft.Report.Components.StiText Text31;
        
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        
        public Stimulsoft.Report.Components.StiText Text30;
        
        /// <summary>
        /// Sum of precio reset by Datasp_cotInformeporVendedor__BeginRender rather than per group,
        /// so it accumulates over a wider span than Text20_Sum, which adds the same column.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        
        public Stimulsoft.Report.Components.StiText Text33;
        
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        
        /// <summary>
        /// Source of the company name shown by Text35.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        
        /// <summary>
        /// Source of the unit description shown by Text28.
        /// </summary>
        public DatosUnidadDataSource DatosUnidad;
        
        public venUnidadDataSource venUnidad;
        
        /// <summary>
        /// Main row source. Every row cell, group key and sum reads its current record, so values
        /// always reflect the row being rendered.
        /// </summary>
        public sp_cotInformeporUnidadDataSource sp_cotInformeporUnidad;
        
        public priSucursalesDataSource priSucursales;
        
        /// <summary>
        /// Source of the branch name shown by Text38.
        /// </summary>
        public DatosSucursalDataSource DatosSucursal;
        
        /// <summary>
        /// The handlers below dereference the component, accumulator and data-source fields without
        /// null checks, so those fields must be set up before rendering starts.
        /// </summary>
        public Report() {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Prints the report's current time, passed through CheckExcelValue and formatted with
        /// Text36's own TextFormat.
        /// </summary>
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = this.Text36.TextFormat.Format(base.CheckExcelValue(sender, base.Time));
        }
        
        /// <summary>
        /// The page count is not known until all pages exist, so this emits a placeholder and sets
        /// StoreToPrinted so that the printed copy is kept and can be rewritten later.
        /// </summary>
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Produces the final "page N of M" text. ReportWordsToEnd__EndRender installs it after
        /// rendering finishes.
        /// </summary>
        public string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return base.ToString(sender, base.PageNofM, true);
        }
        
        /// <summary>
        /// Report title. The trailing CRLF adds an empty line inside the text box.
        /// </summary>
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Notas de Pedido por U.Negocio\r\n";
        }
        
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Informe de Notas de Pedido por Unidad de Negocio";
        }
        
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Desde ";
        }
        
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Hasta";
        }
        
        /// <summary>
        /// Shows FECINI formatted by Text29's TextFormat, next to the "Desde" caption.
        /// </summary>
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = this.Text29.TextFormat.Format(base.CheckExcelValue(sender, this.FECINI));
        }
        
        /// <summary>
        /// Shows FECFIN formatted by Text27's TextFormat, next to the "Hasta" caption.
        /// </summary>
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = this.Text27.TextFormat.Format(base.CheckExcelValue(sender, this.FECFIN));
        }
        
        /// <summary>
        /// Company name taken from the current record of sp_Registro_Sel.
        /// </summary>
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = base.ToString(sender, this.sp_Registro_Sel.empresa, true);
        }
        
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Prints today's date formatted by Text34's TextFormat.
            e.Value = this.Text34.TextFormat.Format(base.CheckExcelValue(sender, base.Today));
        }
        
        /// <summary>
        /// Style condition for the unit line. With Unidad 0 the component gets red text, a
        /// transparent background, 8pt Arial and no border, and it is then disabled so it does not
        /// print. With any other value, such as 3, nothing changes and Text28 prints "U. de
        /// Negocios: " followed by the unit description.
        /// </summary>
        private void Text28_Conditions(object sender, System.EventArgs e) {
            if ((this.Unidad == 0)) {
                ((Stimulsoft.Report.Components.IStiTextBrush)(sender)).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                Stimulsoft.Report.Components.StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8F), Stimulsoft.Report.Components.StiConditionPermissions.All);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // A null description still yields the prefix, because base.ToString is asked for a
            // string and the result is concatenated.
            e.Value = ("U. de Negocios: " + base.ToString(sender, this.DatosUnidad.descripcion, true));
        }
        
        /// <summary>
        /// Same rule as Text28_Conditions, keyed on Sucursales: 0 disables the branch line, any
        /// other value leaves it unchanged.
        /// </summary>
        private void Text38_Conditions(object sender, System.EventArgs e) {
            if ((this.Sucursales == 0)) {
                ((Stimulsoft.Report.Components.IStiTextBrush)(sender)).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                Stimulsoft.Report.Components.StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8F), Stimulsoft.Report.Components.StiConditionPermissions.All);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Branch line built from the nomsuc column of DatosSucursal's current record.
            e.Value = ("Sucursal: " + base.ToString(sender, this.DatosSucursal.nomsuc, true));
        }
        
        /// <summary>
        /// Group key. The group header compares idUniNeg from the current record, so rows are
        /// grouped by business unit id.
        /// </summary>
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e) {
            e.Value = this.sp_cotInformeporUnidad.idUniNeg;
        }
        
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Group heading showing the unit description from the row that opens the group.
            e.Value = base.ToString(sender, this.sp_cotInformeporUnidad.descripcion, true);
        }
        
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Column captions for the header band. Each handler returns a fixed string, some with
            // a trailing line break.
            e.Value = "Fecha Ingreso";
        }
        
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Subtotal";
        }
        
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Descuento";
        }
        
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "N° Doc\r\n";
        }
        
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Exento";
        }
        
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Iva";
        }
        
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Total";
        }
        
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Adicional";
        }
        
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Neto";
        }
        
        public void Datasp_cotInformeporVendedor_numdoc__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Document number of the current row, converted to a string.
            e.Value = base.ToString(sender, this.sp_cotInformeporUnidad.numdoc, true);
        }
        
        public void Datasp_cotInformeporVendedor_fecha_ingreso__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Entry date of the current row, formatted with this cell's TextFormat.
            e.Value = this.Datasp_cotInformeporVendedor_fecha_ingreso.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.fecha_ingreso));
        }
        
        public void Datasp_cotInformeporVendedor_precio__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Despite the cell's name, it shows the row's subtotal column.
            e.Value = this.Datasp_cotInformeporVendedor_precio.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.subtotal));
        }
        
        public void Datasp_cotInformeporVendedor_mon_exento__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Row's mon_exento value, formatted.
            e.Value = this.Datasp_cotInformeporVendedor_mon_exento.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.mon_exento));
        }
        
        public void Datasp_cotInformeporVendedor_subtotal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Despite the cell's name, it shows the row's mon_iva column.
            e.Value = this.Datasp_cotInformeporVendedor_subtotal.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.mon_iva));
        }
        
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Row's precio column, formatted by Text6.
            e.Value = this.Text6.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.precio));
        }
        
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Net value computed per row as subtotal minus exento. For example, subtotal 1000 and
            // exento 200 give 800. It uses the exento column, not mon_exento.
            e.Value = this.Text9.TextFormat.Format(base.CheckExcelValue(sender, (this.sp_cotInformeporUnidad.subtotal - this.sp_cotInformeporUnidad.exento)));
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Row's totimpadi column, formatted.
            e.Value = this.Text12.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.totimpadi));
        }
        
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Row's descuento column, formatted.
            e.Value = this.Text14.TextFormat.Format(base.CheckExcelValue(sender, this.sp_cotInformeporUnidad.descuento));
        }
        
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // The group's sum is unknown while rows are still rendering, so a placeholder
            // expression is stored and later replaced through Text16_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.subtotal)}";
            e.StoreToPrinted = true;
        }
        
        public string Text16_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // Reads the accumulated sum, converts it to decimal with ChangeType, then formats it
            // with Text16's TextFormat. If the group's rows had subtotals 1000 and 500, this
            // formats 1500.
            return this.Text16.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text16_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred per-group total of mon_exento, completed by Text17_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.mon_exento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text17_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text17.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text17_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred per-group total of mon_iva, completed by Text18_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.mon_iva)}";
            e.StoreToPrinted = true;
        }
        
        public string Text18_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text18.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text18_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred per-group total of precio, completed by Text20_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text20_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text20.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text20_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred per-group total of the same net expression Text9 shows on each row. Rows
            // (1000, 200) and (500, 0) sum to 800 + 500 = 1300.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.subtotal - sp_cotInformeporUnidad.exento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text21.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text21_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred per-group total of totimpadi, completed by Text24_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.totimpadi)}";
            e.StoreToPrinted = true;
        }
        
        public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text24.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text24_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred per-group total of descuento, completed by Text25_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text25_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text25.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text25_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Label for the per-group totals row, passed through the component's TextFormat like
            // the numeric cells.
            e.Value = this.Text31.TextFormat.Format(base.CheckExcelValue(sender, "Subtotales"));
        }
        
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Deferred total of precio fed into Text30_Sum, which is reset only when the data band
            // begins, not per group.
            e.Value = "#%#{Sum(sp_cotInformeporUnidad.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return this.Text30.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // Label for the overall total row.
            e.Value = this.Text33.TextFormat.Format(base.CheckExcelValue(sender, "Total"));
        }
        
        /// <summary>
        /// Starts a fresh group. Each of the seven group accumulators is reset and its text
        /// cleared. Without this, the previous group's sums would carry into the next one and stale
        /// text could show.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e) {
            this.Text16_Sum.Init();
            this.Text16.TextValue = "";
            this.Text17_Sum.Init();
            this.Text17.TextValue = "";
            this.Text18_Sum.Init();
            this.Text18.TextValue = "";
            this.Text20_Sum.Init();
            this.Text20.TextValue = "";
            this.Text21_Sum.Init();
            this.Text21.TextValue = "";
            this.Text24_Sum.Init();
            this.Text24.TextValue = "";
            this.Text25_Sum.Init();
            this.Text25.TextValue = "";
        }
        
        /// <summary>
        /// Resets only the precio total behind Text30, so that total spans everything rendered
        /// between this reset and Datasp_cotInformeporVendedor__EndRender.
        /// </summary>
        public void Datasp_cotInformeporVendedor__BeginRender(object sender, System.EventArgs e) {
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
        }
        
        /// <summary>
        /// Closes a group by pointing each total cell at its _GetValue_End method, which replaces
        /// the stored placeholder with the finished sum. Each line touches a different component,
        /// so their order does not matter.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e) {
            this.Text16.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text16_GetValue_End));
            this.Text25.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text25_GetValue_End));
            this.Text24.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text24_GetValue_End));
            this.Text21.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text21_GetValue_End));
            this.Text20.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text20_GetValue_End));
            this.Text18.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text18_GetValue_End));
            this.Text17.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text17_GetValue_End));
        }
        
        /// <summary>
        /// Installs the final value for Text30 once its span has been rendered.
        /// </summary>
        public void Datasp_cotInformeporVendedor__EndRender(object sender, System.EventArgs e) {
            this.Text30.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text30_GetValue_End));
        }
        
        /// <summary>
        /// Adds the current record to each group accumulator, one value per column. Text21's
        /// accumulator receives the row's subtotal minus exento, so it matches the values Text9
        /// prints.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e) {
            this.Text16_Sum.CalcItem(this.sp_cotInformeporUnidad.subtotal);
            this.Text17_Sum.CalcItem(this.sp_cotInformeporUnidad.mon_exento);
            this.Text18_Sum.CalcItem(this.sp_cotInformeporUnidad.mon_iva);
            this.Text20_Sum.CalcItem(this.sp_cotInformeporUnidad.precio);
            this.Text21_Sum.CalcItem((this.sp_cotInformeporUnidad.subtotal - this.sp_cotInformeporUnidad.exento));
            this.Text24_Sum.CalcItem(this.sp_cotInformeporUnidad.totimpadi);
            this.Text25_Sum.CalcItem(this.sp_cotInformeporUnidad.descuento);
        }
        
        /// <summary>
        /// Adds the current row's precio to the accumulator behind Text30.
        /// </summary>
        public void Datasp_cotInformeporVendedor__Rendering(object sender, System.EventArgs e) {
            this.Text30_Sum.CalcItem(this.sp_cotInformeporUnidad.precio);
        }
        
        /// <summary>
        /// Runs after the whole report has rendered, when the page count is known, and rewrites the
        /// stored page-number placeholder in Text26.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e) {
            this.Text26.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text26_GetValue_End));
        }
    }
}
