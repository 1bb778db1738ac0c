/*
 * Builds a per-branch quotation report on a Stimulsoft report base: header texts show the company,
 * the branch, the print date and the FECINI–FECFIN range, and data rows from
 * sp_cotInformeporSucursal are grouped by branch code. Each row prints numeric amounts through
 * each component's TextFormat after CheckExcelValue. Totals run in three steps: a BeginRender
 * handler resets each sum, a Rendering handler adds the current row's value, and an EndRender
 * handler attaches the delegate that prints the finished sum. Total text components first emit a
 * "#%#{...}" placeholder with StoreToPrinted set, so their final text can be filled in after the
 * group or band ends.
 */
namespace Reports
{
    using Reports;
    using Stimulsoft.Base;
    using Stimulsoft.Base.Build;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Build;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Components.TextFormats;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Dictionary.Design;
    using Stimulsoft.Report.Events;
    using System;
    using System.Drawing.Design;
    using System.Resources;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Start of the reported date range, printed by Text29 through its text format.
        /// </summary>
        public System.DateTime FECINI;
        
        /// <summary>
        /// End of the reported date range, printed by Text27 through its text format.
        /// </summary>
        public System.DateTime FECFIN;
        
        public int Sucursales;
        
        public string RutEmpresa;
        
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
        
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        
        public Stimulsoft.Report.Components.StiText Text15;
        
        public Stimulsoft.Report.Components.StiText Text1;
        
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
        
        /// <summary>
        /// Data band whose row texts all read from sp_cotInformeporSucursal, despite the band's
        /// name; its own BeginRender, Rendering and EndRender handlers drive the Text31 total.
        /// </summary>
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
        /// Running decimal sum for Text16; Init clears it, CalcItem adds one value, and GetValue
        /// returns the total read in Text16_GetValue_End. The other _Sum fields follow the same
        /// cycle.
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
        
        public Stimulsoft.Report.Components.StiText Text30;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        
        public Stimulsoft.Report.Components.StiText Text31;
        
        /// <summary>
        /// Unlike the group sums, this sum is reset and closed by the data band's handlers, not the
        /// group header's, so it spans what that band renders rather than one branch group.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text31_Sum;
        
        public Stimulsoft.Report.Components.StiText Text33;
        
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        
        /// <summary>
        /// Supplies the empresa value shown by Text35.
        /// </summary>
        public Reports.Report.sp_Registro_SelDataSource sp_Registro_Sel;
        
        /// <summary>
        /// Supplies the nomsuc value shown by Text28 in the title band.
        /// </summary>
        public Reports.Report.DatosSucursalDataSource DatosSucursal;
        
        public Reports.Report.venSucursalesDataSource venSucursales;
        
        /// <summary>
        /// Row source read by the group condition, every row text and every CalcItem call; its
        /// current row is the one whose values get added.
        /// </summary>
        public Reports.Report.sp_cotInformeporSucursalDataSource sp_cotInformeporSucursal;

        /// <summary>
        /// The handlers below read the component, data-source and _Sum fields, so
        /// InitializeComponent has to run before any rendering starts.
        /// </summary>
        public Report() : 
                base()
        {
            this.InitializeComponent();
        }

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's current time through the component's TextFormat.
            e.Value = Text36.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }

        /// <summary>
        /// PageNofM can't be resolved while pages are still being produced, because the total page
        /// count is unknown. So the text is left as a placeholder, kept with StoreToPrinted, and
        /// replaced once ReportWordsToEnd__EndRender attaches Text26_GetValue_End.
        /// </summary>
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Runs after rendering ends, when PageNofM holds both the current page and the final page
        /// count.
        /// </summary>
        public string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return ToString(sender, this.PageNofM, true);
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cotizaciones Por Sucursal\r\n";
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de Cotizaciones por Sucursal";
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
            e.Value = Text29.TextFormat.Format(this.CheckExcelValue(sender, this.FECINI));
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text27.TextFormat.Format(this.CheckExcelValue(sender, this.FECFIN));
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Appends a line break after the company name so whatever follows it in the same text
            // starts on a new line.
            e.Value = ToString(sender, this.sp_Registro_Sel.empresa, true) + "\r\n";
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Proper-cases the Today value and adds a trailing space and line break; the combined
            // string, not a date, is what passes through the TextFormat.
            e.Value = Text34.TextFormat.Format(this.CheckExcelValue(sender, StiFunctionsStrings.ToProperCase(this.Today) + " \r\n"));
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Branch name from DatosSucursal, separate from the per-group branch name that Text15
            // reads from the row source.
            e.Value = ToString(sender, this.DatosSucursal.nomsuc, true);
        }

        /// <summary>
        /// Group condition: a new group starts whenever codsuc differs from the previous row's
        /// value. Rows for one branch therefore need to arrive together, or that branch shows up as
        /// several groups, each with its own totals.
        /// </summary>
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.sp_cotInformeporSucursal.codsuc;
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.sp_cotInformeporSucursal.nomsuc, true);
        }

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, this.sp_cotInformeporSucursal.codsuc, true);
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fecha Ingreso";
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Subtotal";
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descuento";
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° Doc\r\n";
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Exento";
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Iva";
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Adicional";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Datasp_cotInformeporVendedor_numdoc__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Document number is printed as plain text through ToString, with no TextFormat
            // applied.
            e.Value = ToString(sender, this.sp_cotInformeporSucursal.numdoc, true);
        }

        public void Datasp_cotInformeporVendedor_fecha_ingreso__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Datasp_cotInformeporVendedor_fecha_ingreso.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.fecha_ingreso));
        }

        public void Datasp_cotInformeporVendedor_precio__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Despite the component's name, this column shows the row's subtotal, not precio.
            e.Value = Datasp_cotInformeporVendedor_precio.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.subtotal));
        }

        public void Datasp_cotInformeporVendedor_mon_exento__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Datasp_cotInformeporVendedor_mon_exento.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.mon_exento));
        }

        public void Datasp_cotInformeporVendedor_subtotal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Despite the component's name, this column shows mon_iva, the row's tax amount.
            e.Value = Datasp_cotInformeporVendedor_subtotal.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.mon_iva));
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The row's precio value appears in Text6, and the Text20 and Text31 totals sum the
            // same field.
            e.Value = Text6.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.precio));
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Computed per row: subtotal minus exento. For example, subtotal 250 and exento 50
            // print 200. The Text21 total sums the same expression, so the column and its total
            // agree.
            e.Value = Text9.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.subtotal - this.sp_cotInformeporSucursal.exento));
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text12.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.totimpadi));
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text14.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotInformeporSucursal.descuento));
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder only; the real group total is produced by Text16_GetValue_End. The same
            // placeholder-then-delegate pattern repeats for each total below.
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.subtotal)}";
            e.StoreToPrinted = true;
        }
        
        public string Text16_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the finished sum, converts it to decimal with ChangeType, then formats it. Two
            // rows with subtotals 100 and 250 in one branch give 350.
            return Text16.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text16_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.mon_exento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text17_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text17.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text17_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.mon_iva)}";
            e.StoreToPrinted = true;
        }
        
        public string Text18_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text18.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text18_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text20_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text20.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text20_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The placeholder text repeats the per-row difference, but the printed value comes
            // from Text21_Sum, which CalcItem fed with subtotal minus exento for each row.
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.subtotal - sp_cotInformeporSucursal.exento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text21.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text21_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.totimpadi)}";
            e.StoreToPrinted = true;
        }
        
        public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text24.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text24_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text25_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text25.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text25_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text30 sums the same field as Text16 and is reset and closed by the same group
            // handlers, so both print the same figure.
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.subtotal)}";
            e.StoreToPrinted = true;
        }
        
        public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text30.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same field as Text20, but Text31_Sum is reset when the data band begins rendering,
            // not when each group header does.
            e.Value = "#%#{Sum(sp_cotInformeporSucursal.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text31.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(this.Text31_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Fixed label "Totales" sent through CheckExcelValue and the TextFormat like the
            // numeric cells.
            e.Value = Text33.TextFormat.Format(this.CheckExcelValue(sender, "Totales"));
        }

        /// <summary>
        /// Runs at the start of each branch group: resets every per-group sum and clears the
        /// matching text. Without this, one branch's amounts would carry into the next branch's
        /// totals.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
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
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
        }

        /// <summary>
        /// Resets only the Text31 sum, scoped to the data band instead of the group.
        /// </summary>
        public void Datasp_cotInformeporVendedor__BeginRender(object sender, System.EventArgs e)
        {
            this.Text31_Sum.Init();
            this.Text31.TextValue = "";
        }

        /// <summary>
        /// Once the group ends, binds each total's text to its _End delegate, which reads the sum
        /// that is now complete. The order of these calls doesn't matter, because each line touches
        /// a separate text and sum pair.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text16.SetText(new Stimulsoft.Report.Components.StiGetValue(Text16_GetValue_End));
            this.Text30.SetText(new Stimulsoft.Report.Components.StiGetValue(Text30_GetValue_End));
            this.Text25.SetText(new Stimulsoft.Report.Components.StiGetValue(Text25_GetValue_End));
            this.Text24.SetText(new Stimulsoft.Report.Components.StiGetValue(Text24_GetValue_End));
            this.Text21.SetText(new Stimulsoft.Report.Components.StiGetValue(Text21_GetValue_End));
            this.Text20.SetText(new Stimulsoft.Report.Components.StiGetValue(Text20_GetValue_End));
            this.Text18.SetText(new Stimulsoft.Report.Components.StiGetValue(Text18_GetValue_End));
            this.Text17.SetText(new Stimulsoft.Report.Components.StiGetValue(Text17_GetValue_End));
        }

        /// <summary>
        /// Binds Text31 to its finisher once the data band has finished, after every row has been
        /// added.
        /// </summary>
        public void Datasp_cotInformeporVendedor__EndRender(object sender, System.EventArgs e)
        {
            this.Text31.SetText(new Stimulsoft.Report.Components.StiGetValue(Text31_GetValue_End));
        }

        /// <summary>
        /// Called for each row while the group renders; adds that row's values to all eight group
        /// sums. Text16 and Text30 both receive subtotal, and Text21 receives the same
        /// subtotal-minus-exento difference shown in Text9.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text16_Sum.CalcItem(this.sp_cotInformeporSucursal.subtotal);
            this.Text17_Sum.CalcItem(this.sp_cotInformeporSucursal.mon_exento);
            this.Text18_Sum.CalcItem(this.sp_cotInformeporSucursal.mon_iva);
            this.Text20_Sum.CalcItem(this.sp_cotInformeporSucursal.precio);
            this.Text21_Sum.CalcItem(this.sp_cotInformeporSucursal.subtotal - this.sp_cotInformeporSucursal.exento);
            this.Text24_Sum.CalcItem(this.sp_cotInformeporSucursal.totimpadi);
            this.Text25_Sum.CalcItem(this.sp_cotInformeporSucursal.descuento);
            this.Text30_Sum.CalcItem(this.sp_cotInformeporSucursal.subtotal);
        }

        /// <summary>
        /// Adds each rendered row's precio to the data-band-scoped Text31 sum.
        /// </summary>
        public void Datasp_cotInformeporVendedor__Rendering(object sender, System.EventArgs e)
        {
            this.Text31_Sum.CalcItem(this.sp_cotInformeporSucursal.precio);
        }

        /// <summary>
        /// Runs after the whole report has rendered, when the page count is final, and swaps
        /// Text26's placeholder for its page-number delegate.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.Text26.SetText(new Stimulsoft.Report.Components.StiGetValue(Text26_GetValue_End));
        }
    }
}
