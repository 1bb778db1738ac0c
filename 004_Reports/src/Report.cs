/*
 * Builds a Stimulsoft report over the rows of the sp_cotInformeporArticulo data source, grouped by
 * codfam, codsub and cod_articulo1, with quantity and price sums per group and for the whole
 * report. Each printed text box gets its value from its own __GetValue handler. Header labels
 * return fixed strings, and detail cells format a field of the current row through the box's own
 * TextFormat. The totals follow an event cycle: a band's BeginRender clears two sum services, its
 * Rendering handler adds the row's cantidad1 and precio1, and its EndRender points the total boxes
 * at _End methods that format the finished sums. The public fields codsuc, Totcodfam, Totcodsub
 * and Totcodart, when zero, switch off the branch line or a group footer.
 */
namespace Reports
{
    using System;
    using System.Drawing;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Print;
    
    
    public partial class Report : StiReport
    {
        
        public string RutEmpresa;
        
        /// <summary>
        /// When this is 0, Text38_Conditions disables Text38, so the "Sucursal:" line is not
        /// printed. Any other value leaves Text38 visible.
        /// </summary>
        public int codsuc;
        
        /// <summary>
        /// When this is 0, GroupFooterBand3_Conditions disables GroupFooterBand3. Any nonzero value
        /// leaves that footer printed.
        /// </summary>
        public int Totcodfam;
        
        /// <summary>
        /// When this is 0, GroupFooterBand2_Conditions disables GroupFooterBand2. Any nonzero value
        /// leaves that footer printed.
        /// </summary>
        public int Totcodsub;
        
        /// <summary>
        /// When this is 0, GroupFooterBand1_Conditions disables GroupFooterBand1. Any nonzero value
        /// leaves that footer printed.
        /// </summary>
        public int Totcodart;
        
        public System.DateTime FECINI;
        
        public System.DateTime FECFIN;
        
        public string CodFam;
        
        /// <summary>
        /// Text32__GetValue puts this value between fixed words of the title. For example, a value
        /// X prints as "Informe de Pedidos X por Artículo".
        /// </summary>
        public string tipoInforme;
        
        public StiPage Page1;
        
        public StiPageFooterBand PageFooterBand1;
        
        public StiText Text36;
        
        public StiText Text26;
        
        public StiReportTitleBand ReportTitleBand1;
        
        public StiText Text5;
        
        public StiText Text32;
        
        public StiText Text22;
        
        public StiText Text23;
        
        public StiText Text29;
        
        public StiText Text27;
        
        public StiText Text35;
        
        public StiText Text34;
        
        public StiText Text38;
        
        public StiGroupHeaderBand GroupHeaderBand3;
        
        public StiText Text39;
        
        public StiText Text40;
        
        public StiGroupHeaderBand GroupHeaderBand2;
        
        public StiText Text33;
        
        public StiText Text37;
        
        public StiGroupHeaderBand GroupHeaderBand1;
        
        public StiText Text31;
        
        public StiText Text126;
        
        public StiText Text11;
        
        public StiText Text4;
        
        public StiText Text19;
        
        public StiText Text7;
        
        public StiText Text8;
        
        public StiText Text2;
        
        public StiText Text1;
        
        public StiText Text9;
        
        public StiDataBand Datasp_cotInformeporVendedor;
        
        public StiText Datasp_cotInformeporVendedor_numdoc;
        
        public StiText Datasp_cotInformeporVendedor_fecha_ingreso;
        
        public StiText Datasp_cotInformeporVendedor_precio;
        
        public StiText Datasp_cotInformeporVendedor_mon_exento;
        
        public StiText Text6;
        
        public StiText Text12;
        
        public StiText Text10;
        
        public StiText Text13;
        
        public StiGroupFooterBand GroupFooterBand1;
        
        public StiText Text18;
        
        /// <summary>
        /// Decimal sum of cantidad1 for each GroupHeaderBand1 group. It is cleared in
        /// GroupHeaderBand1__BeginRender, fed in GroupHeaderBand1__Rendering and read by
        /// Text18_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text18_Sum;
        
        public StiText Text20;
        
        public StiText Text24;
        
        /// <summary>
        /// Decimal sum of precio1 that runs alongside Text18_Sum, with the same reset, feed and
        /// read points.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        
        public StiGroupFooterBand GroupFooterBand2;
        
        public StiText Text14;
        
        /// <summary>
        /// Sum of cantidad1 tied to GroupHeaderBand2. Its reset, feed and read follow the same
        /// pattern as Text18_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text14_Sum;
        
        public StiText Text15;
        
        public StiText Text25;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text25_Sum;
        
        public StiGroupFooterBand GroupFooterBand3;
        
        public StiText Text17;
        
        /// <summary>
        /// Sum of cantidad1 tied to GroupHeaderBand3. It is cleared when that group begins and read
        /// by Text17_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text17_Sum;
        
        public StiText Text21;
        
        public StiText Text28;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        
        public StiFooterBand FooterBand1;
        
        public StiText Text3;
        
        /// <summary>
        /// Sum of cantidad1 tied to the data band. It is cleared in
        /// Datasp_cotInformeporVendedor__BeginRender and fed once per rendered row.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text3_Sum;
        
        public StiText Text16;
        
        public StiText Text30;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        
        public StiWatermark Page1_Watermark;
        
        public StiPrinterSettings Report_PrinterSettings;
        
        /// <summary>
        /// Supplies nombre_fantasia, which Text35 prints.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        
        public sp_cotInformeporArticuloDataSource sp_cotInformeporArticulo;
        
        public venVendedoresDataSource venVendedores;
        
        public priSucursalesDataSource priSucursales;
        
        public DatosVendedorDataSource DatosVendedor;
        
        /// <summary>
        /// Supplies nomsuc for the Text38 branch line.
        /// </summary>
        public DatosSucursalDataSource DatosSucursal;
        
        /// <summary>
        /// Every handler below uses the component and sum fields, so they must be set before the
        /// engine fires any render event.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }
        
        public void Text36__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Formats the engine's current Time with Text36's own TextFormat. The display pattern
            // therefore comes from the component settings, not from this code.
            e.Value = this.Text36.TextFormat.Format(this.CheckExcelValue(sender, Time));
        }
        
        public void Text26__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The engine expands the PageNofM placeholder later, and StoreToPrinted keeps it with
            // the printed box. ReportWordsToEnd__EndRender then swaps in Text26_GetValue_End,
            // which can give the final page count.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text26_GetValue_End(StiComponent sender)
        {
            // Converts the engine's PageNofM value to text for the printed copy of Text26.
            return ToString(sender, PageNofM, true);
        }
        
        public void Text5__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Notas de Pedido Por Artículo\r\n";
        }
        
        public void Text32__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Builds the title by concatenation. If tipoInforme is X, the result is "Informe de
            // Pedidos X por Artículo".
            e.Value = ("Informe de Pedidos " 
                        + (ToString(sender, this.tipoInforme, true) + " por Artículo"));
        }
        
        public void Text22__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }
        
        public void Text23__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }
        
        public void Text29__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Prints the value held in the data source's @fecini parameter, not the FECINI field,
            // formatted by Text29's TextFormat.
            e.Value = this.Text29.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.Parameters["@fecini"].ParameterValue));
        }
        
        public void Text27__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Prints the value held in the data source's @fecfin parameter, formatted by Text27's
            // TextFormat.
            e.Value = this.Text27.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.Parameters["@fecfin"].ParameterValue));
        }
        
        public void Text35__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Prints the nombre_fantasia of the current sp_Registro_Sel row.
            e.Value = ToString(sender, sp_Registro_Sel.nombre_fantasia, true);
        }
        
        public void Text34__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Today is the engine's current date. Only the format set on Text34 decides how it
            // prints.
            e.Value = this.Text34.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }
        
        private void Text38_Conditions(object sender, EventArgs e)
        {
            // Condition handler for Text38. It changes the box only when codsuc is exactly 0.
            // Otherwise it returns without touching the box, so the designed look stays.
            if ((codsuc == 0))
            {
                ((IStiTextBrush)(sender)).TextBrush = new StiSolidBrush(Color.Red);
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(Color.Transparent);
                // StiConditionPermissions.All lets the condition replace every font property with
                // Arial 8.
                StiConditionHelper.ApplyFont(sender, new Font("Arial", 8F), StiConditionPermissions.All);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text38__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Joins the fixed label with DatosSucursal.nomsuc. For example, a branch name B gives
            // "Sucursal: B".
            e.Value = ("Sucursal: " 
                        + ToString(sender, DatosSucursal.nomsuc, true));
        }
        
        public void GroupHeaderBand3__GetValue(object sender, StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand3. A new group starts whenever the row's codfam differs
            // from the previous row's.
            e.Value = sp_cotInformeporArticulo.codfam;
        }
        
        public void Text39__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_cotInformeporArticulo.codfam, true);
        }
        
        public void Text40__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Familia:\r\n";
        }
        
        public void GroupHeaderBand2__GetValue(object sender, StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand2, taken from the row's codsub.
            e.Value = sp_cotInformeporArticulo.codsub;
        }
        
        public void Text33__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_cotInformeporArticulo.codsub, true);
        }
        
        public void Text37__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Sub-Familia:\r\n";
        }
        
        public void GroupHeaderBand1__GetValue(object sender, StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand1, taken from the row's cod_articulo1. Text18 and
            // Text24 hold the sums for this group.
            e.Value = sp_cotInformeporArticulo.cod_articulo1;
        }
        
        public void Text31__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_cotInformeporArticulo.cod_articulo1, true);
        }
        
        public void Text126__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Articulo:\r\n";
        }
        
        public void Text11__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Ingreso";
        }
        
        public void Text4__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        
        public void Text19__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Descripción\r\n";
        }
        
        public void Text7__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° Doc\r\n";
        }
        
        public void Text8__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        
        public void Text2__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text1__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Fam";
        }
        
        public void Text9__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Sub-Fam";
        }
        
        public void Datasp_cotInformeporVendedor_numdoc__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Prints numdoc of the current row as plain text, with no TextFormat applied.
            e.Value = ToString(sender, sp_cotInformeporArticulo.numdoc, true);
        }
        
        public void Datasp_cotInformeporVendedor_fecha_ingreso__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Formats the row's fecha_ingreso with the pattern set on this box.
            e.Value = this.Datasp_cotInformeporVendedor_fecha_ingreso.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.fecha_ingreso));
        }
        
        public void Datasp_cotInformeporVendedor_precio__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Datasp_cotInformeporVendedor_precio.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.cod_articulo1));
        }
        
        public void Datasp_cotInformeporVendedor_mon_exento__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Datasp_cotInformeporVendedor_mon_exento.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.nomart));
        }
        
        public void Text6__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Formats precio1 of the current row. The same field feeds every precio1 sum in this
            // report.
            e.Value = this.Text6.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.precio1));
        }
        
        public void Text12__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Formats cantidad1 of the current row. The same field feeds every cantidad1 sum.
            e.Value = this.Text12.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.cantidad1));
        }
        
        public void Text10__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text10.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.nomfam));
        }
        
        public void Text13__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text13.TextFormat.Format(this.CheckExcelValue(sender, sp_cotInformeporArticulo.nomsub));
        }
        
        private void GroupFooterBand1_Conditions(object sender, EventArgs e)
        {
            // Condition handler for GroupFooterBand1. It disables the band only when Totcodart is
            // 0. The transparent brush and border changes apply to the band object first.
            if ((Totcodart == 0))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text18__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Returns a placeholder rather than a number, because the group sum is not known yet.
            // StoreToPrinted keeps it with the printed copy until GroupHeaderBand1__EndRender
            // redirects Text18 to Text18_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.cantidad1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text18_GetValue_End(StiComponent sender)
        {
            // Reads the sum, converts it to decimal and formats it. For example, rows with
            // cantidad1 of 2, 3 and 5 in one group give CalcItem calls totalling 10, and 10 is
            // printed in Text18's format.
            return this.Text18.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text18_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text20__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The label goes through TextFormat and CheckExcelValue like the numeric cells, so it
            // follows the same rules for export.
            e.Value = this.Text20.TextFormat.Format(this.CheckExcelValue(sender, "Total Articulo"));
        }
        
        public void Text24__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same deferred-placeholder scheme as Text18, here for the precio1 sum of the
            // GroupHeaderBand1 group.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.precio1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text24_GetValue_End(StiComponent sender)
        {
            // For example, precio1 values of 100.5 and 200 in the group give a sum of 300.5, which
            // is converted to decimal and printed.
            return this.Text24.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text24_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        private void GroupFooterBand2_Conditions(object sender, EventArgs e)
        {
            // Condition handler for GroupFooterBand2, gated on Totcodsub. It works the same way as
            // GroupFooterBand1_Conditions.
            if ((Totcodsub == 0))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text14__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Deferred cantidad1 total for the GroupHeaderBand2 group. It is resolved by
            // Text14_GetValue_End after that band's EndRender.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.cantidad1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text14_GetValue_End(StiComponent sender)
        {
            // Formats the accumulated Text14_Sum as a decimal once the group has finished
            // rendering.
            return this.Text14.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text14_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text15__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text15.TextFormat.Format(this.CheckExcelValue(sender, "Total Sub-Familia"));
        }
        
        public void Text25__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Deferred precio1 total for the GroupHeaderBand2 group.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.precio1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text25_GetValue_End(StiComponent sender)
        {
            return this.Text25.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text25_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        private void GroupFooterBand3_Conditions(object sender, EventArgs e)
        {
            // Condition handler for GroupFooterBand3, gated on Totcodfam.
            if ((Totcodfam == 0))
            {
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text17__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Deferred cantidad1 total for the GroupHeaderBand3 group. It is resolved through
            // Text17_GetValue_End.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.cantidad1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text17_GetValue_End(StiComponent sender)
        {
            return this.Text17.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text17_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text21__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text21.TextFormat.Format(this.CheckExcelValue(sender, "Total Familia"));
        }
        
        public void Text28__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Deferred precio1 total for the GroupHeaderBand3 group.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.precio1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text28_GetValue_End(StiComponent sender)
        {
            return this.Text28.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text28_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text3__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Deferred cantidad1 total fed by the data band's Rendering handler.
            // Datasp_cotInformeporVendedor__EndRender resolves it.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.cantidad1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text3_GetValue_End(StiComponent sender)
        {
            return this.Text3.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text3_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text16__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text16.TextFormat.Format(this.CheckExcelValue(sender, "Total Informe"));
        }
        
        public void Text30__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Deferred precio1 counterpart of Text3, using the same BeginRender, Rendering and
            // EndRender chain on the data band.
            e.Value = "#%#{Sum(sp_cotInformeporArticulo.precio1)}";
            e.StoreToPrinted = true;
        }
        
        public string Text30_GetValue_End(StiComponent sender)
        {
            return this.Text30.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void GroupHeaderBand1__BeginRender(object sender, EventArgs e)
        {
            // Runs as each GroupHeaderBand1 group begins. Init zeroes the sum, and clearing
            // TextValue removes text left from the previous group. Without this, the second
            // group's total would include the first group's rows.
            this.Text18_Sum.Init();
            this.Text18.TextValue = "";
            this.Text24_Sum.Init();
            this.Text24.TextValue = "";
        }
        
        public void GroupHeaderBand2__BeginRender(object sender, EventArgs e)
        {
            // Resets the GroupHeaderBand2 sums, so each group counts only its own rows.
            this.Text14_Sum.Init();
            this.Text14.TextValue = "";
            this.Text25_Sum.Init();
            this.Text25.TextValue = "";
        }
        
        public void GroupHeaderBand3__BeginRender(object sender, EventArgs e)
        {
            // Resets the GroupHeaderBand3 sums at the start of each group.
            this.Text17_Sum.Init();
            this.Text17.TextValue = "";
            this.Text28_Sum.Init();
            this.Text28.TextValue = "";
        }
        
        public void Datasp_cotInformeporVendedor__BeginRender(object sender, EventArgs e)
        {
            // Resets the Text3 and Text30 sums when the data band begins rendering.
            this.Text3_Sum.Init();
            this.Text3.TextValue = "";
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
        }
        
        public void GroupHeaderBand1__EndRender(object sender, EventArgs e)
        {
            // Runs once the group is done. From here on, Text18 and Text24 get their text from the
            // _End methods, which read the now complete sums.
            this.Text18.SetText(new StiGetValue(Text18_GetValue_End));
            this.Text24.SetText(new StiGetValue(Text24_GetValue_End));
        }
        
        public void GroupHeaderBand2__EndRender(object sender, EventArgs e)
        {
            // Switches Text14 and Text25 to their _End formatters after the GroupHeaderBand2 group
            // ends.
            this.Text14.SetText(new StiGetValue(Text14_GetValue_End));
            this.Text25.SetText(new StiGetValue(Text25_GetValue_End));
        }
        
        public void GroupHeaderBand3__EndRender(object sender, EventArgs e)
        {
            // Switches Text17 and Text28 to their _End formatters after the GroupHeaderBand3 group
            // ends.
            this.Text17.SetText(new StiGetValue(Text17_GetValue_End));
            this.Text28.SetText(new StiGetValue(Text28_GetValue_End));
        }
        
        public void Datasp_cotInformeporVendedor__EndRender(object sender, EventArgs e)
        {
            // Switches Text3 and Text30 to their _End formatters after the data band ends.
            this.Text3.SetText(new StiGetValue(Text3_GetValue_End));
            this.Text30.SetText(new StiGetValue(Text30_GetValue_End));
        }
        
        public void GroupHeaderBand1__Rendering(object sender, EventArgs e)
        {
            // Runs for each rendered row and adds that row's values. The sums therefore depend on
            // every row passing through this handler between BeginRender and EndRender.
            this.Text18_Sum.CalcItem(sp_cotInformeporArticulo.cantidad1);
            this.Text24_Sum.CalcItem(sp_cotInformeporArticulo.precio1);
        }
        
        public void GroupHeaderBand2__Rendering(object sender, EventArgs e)
        {
            // Adds the current row's cantidad1 and precio1 to the GroupHeaderBand2 sums.
            this.Text14_Sum.CalcItem(sp_cotInformeporArticulo.cantidad1);
            this.Text25_Sum.CalcItem(sp_cotInformeporArticulo.precio1);
        }
        
        public void GroupHeaderBand3__Rendering(object sender, EventArgs e)
        {
            // Adds the current row's cantidad1 and precio1 to the GroupHeaderBand3 sums.
            this.Text17_Sum.CalcItem(sp_cotInformeporArticulo.cantidad1);
            this.Text28_Sum.CalcItem(sp_cotInformeporArticulo.precio1);
        }
        
        public void Datasp_cotInformeporVendedor__Rendering(object sender, EventArgs e)
        {
            // Adds the current row's values to the sums printed by Text3 and Text30.
            this.Text3_Sum.CalcItem(sp_cotInformeporArticulo.cantidad1);
            this.Text30_Sum.CalcItem(sp_cotInformeporArticulo.precio1);
        }
        
        public void ReportWordsToEnd__EndRender(object sender, EventArgs e)
        {
            // Fires at the end of the whole report. Only then does Text26 switch to
            // Text26_GetValue_End, so the PageNofM value is taken after all pages exist.
            this.Text26.SetText(new StiGetValue(Text26_GetValue_End));
        }
    }
}
