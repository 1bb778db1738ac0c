/*
 * Builds a Stimulsoft report of sales per seller, broken down by article. The report groups by
 * seller, family, subfamily and article, and adds footer totals at each level plus a grand total.
 * Each text component gets its value from a __GetValue handler, which returns a fixed caption, a
 * report field, a data source parameter or a column of the current
 * sp_venVentasPorVendedorArticulos row. Totals are filled in two steps. The handler returns a
 * "#%#{Sum(...)}" placeholder and sets StoreToPrinted, a StiSumDecimalFunctionService field holds
 * the running sum, and the matching _GetValue_End method formats that sum as the printed text.
 * GroupHeaderBand4__BeginRender resets the article-level sums each time a new article group
 * starts.
 */
namespace Reports
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Drawing.Printing;
    using Stimulsoft.Base;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Chart;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Print;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Start of the reported period. The header shows it through Text29, formatted by Text29's
        /// own TextFormat.
        /// </summary>
        public System.DateTime FECINI;
        
        /// <summary>
        /// End of the reported period. The header shows it through Text27, formatted by Text27's
        /// TextFormat.
        /// </summary>
        public System.DateTime FECFIN;
        
        public int CODVENINI;
        
        public int CODLOC;
        
        public string RUTEMPRESA;
        
        public string CODFAM;
        
        public string CODSUB;
        
        public string CODBUS;
        
        public sbyte INCLUIRCOMISIONESCERO;
        
        public int CODVENFIN;
        
        public StiPage Page1;
        
        public StiPageHeaderBand PageHeaderBand1;
        
        public StiText Text22;
        
        public StiText Text23;
        
        public StiText Text29;
        
        public StiText Text27;
        
        public StiText Text35;
        
        public StiText Text34;
        
        public StiText Text1;
        
        public StiText Text32;
        
        public StiPageFooterBand PageFooterBand1;
        
        public StiText Text36;
        
        public StiText Text26;
        
        public StiGroupHeaderBand GroupHeaderBand1;
        
        public StiText Text15;
        
        public StiGroupHeaderBand GroupHeaderBand2;
        
        public StiText Text33;
        
        public StiGroupHeaderBand GroupHeaderBand3;
        
        public StiText Text9;
        
        public StiGroupHeaderBand GroupHeaderBand4;
        
        public StiHeaderBand HeaderBand1;
        
        public StiText Text8;
        
        public StiText Text13;
        
        public StiText Text12;
        
        public StiText Text48;
        
        public StiText Text60;
        
        public StiText Text63;
        
        public StiText Text2;
        
        /// <summary>
        /// Data band over the sales rows. The grand-total Sum expressions in FooterBand1 name this
        /// band as their scope, so they add up every row the band prints.
        /// </summary>
        public StiDataBand Datasp_cotInformeporVendedor;
        
        /// <summary>
        /// Footer of the article group. Its sums are scoped to GroupHeaderBand4 (Text16 names no
        /// band), and their accumulators are reset in GroupHeaderBand4__BeginRender.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand4;
        
        public StiText Text16;

        /// <summary>
        /// Holds the running total behind Text16. Text16_GetValue_End reads it, and
        /// GroupHeaderBand4__BeginRender calls Init on it. Each other *_Sum field below plays the
        /// same role for its own text.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text16_Sum;
        
        public StiText Text17;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text17_Sum;
        
        public StiText Text49;
        
        public StiText Text62;
        
        public StiText Text64;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text64_Sum;
        
        public StiText Text3;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text3_Sum;
        
        public StiText Text10;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text10_Sum;
        
        /// <summary>
        /// Footer of the subfamily group. Each sum in it is scoped to GroupHeaderBand3.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand3;
        
        public StiText Text78;
        
        public StiText Text79;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text79_Sum;
        
        public StiText Text80;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text80_Sum;
        
        public StiText Text81;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text81_Sum;
        
        public StiText Text83;
        
        public StiText Text84;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text84_Sum;
        
        public StiText Text4;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text4_Sum;
        
        /// <summary>
        /// Footer of the family group. Each sum in it is scoped to GroupHeaderBand2.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand2;
        
        public StiText Text71;
        
        public StiText Text73;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text73_Sum;
        
        public StiText Text74;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum;
        
        public StiText Text76;
        
        public StiText Text77;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text77_Sum;
        
        public StiText Text5;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text5_Sum;
        
        public StiText Text11;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text11_Sum;
        
        /// <summary>
        /// Footer of the seller group. Each sum in it is scoped to GroupHeaderBand1.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand1;
        
        public StiText Text18;
        
        public StiText Text21;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum;
        
        public StiText Text24;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        
        public StiText Text65;
        
        public StiText Text67;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text67_Sum;
        
        public StiText Text6;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text6_Sum;
        
        public StiText Text31;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text31_Sum;
        
        /// <summary>
        /// Report-wide footer. Its sums name Datasp_cotInformeporVendedor as scope, so they total
        /// every printed row under the TOTAL FINAL caption.
        /// </summary>
        public StiFooterBand FooterBand1;
        
        public StiText Text19;
        
        public StiText Text28;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        
        public StiText Text30;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        
        public StiText Text68;
        
        public StiText Text70;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text70_Sum;
        
        public StiText Text7;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text7_Sum;
        
        public StiText Text37;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text37_Sum;
        
        public StiWatermark Page1_Watermark;
        
        public StiPrinterSettings Report_PrinterSettings;
        
        /// <summary>
        /// Supplies the company name in the page header (Text35 reads its empresa column).
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        
        /// <summary>
        /// Main data source. Its current row provides the four group keys, the per-row texts and
        /// every column that the totals add up.
        /// </summary>
        public sp_venVentasPorVendedorArticulosDataSource sp_venVentasPorVendedorArticulos;
        
        /// <summary>
        /// Creates the report. The handlers below read fields such as Text16_Sum and
        /// sp_venVentasPorVendedorArticulos, so these must be set before the engine calls them.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Fixed captions like this one return a literal and read no data.
        /// </summary>
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }
        
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }
        
        /// <summary>
        /// Passes FECINI through CheckExcelValue, then formats it with Text29's TextFormat, so the
        /// date pattern lives on the component, not here.
        /// </summary>
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text29.TextFormat.Format(this.CheckExcelValue(sender, this.FECINI));
        }
        
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text27.TextFormat.Format(this.CheckExcelValue(sender, this.FECFIN));
        }
        
        /// <summary>
        /// Company name for the header. ToString is called with true as its third argument, as in
        /// every ToString call in this report.
        /// </summary>
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_Registro_Sel.empresa, true);
        }
        
        /// <summary>
        /// Print date, taken from the engine's Today and formatted by Text34's TextFormat.
        /// </summary>
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text34.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }
        
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ventas por Vendedor - Articulos";
        }
        
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text32.TextFormat.Format(this.CheckExcelValue(sender, "Vendedor : " + ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codvenini"].ParameterValue + " Al " + ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasPorVendedorArticulos)).Parameters["@codvenfin"].ParameterValue));
        }
        
        /// <summary>
        /// Print time, taken from the engine's Time and formatted by Text36's TextFormat.
        /// </summary>
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text36.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }
        
        /// <summary>
        /// The page count is not known while pages are still being built, so the handler returns a
        /// placeholder and sets StoreToPrinted. Text26_GetValue_End later supplies the real text.
        /// </summary>
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Gives the final page text from PageNofM once rendering has finished.
        /// </summary>
        public  string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, this.PageNofM, true);
        }
        
        /// <summary>
        /// Group key for the seller level: the seller code of the current row.
        /// </summary>
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.sp_venVentasPorVendedorArticulos.codven;
        }
        
        /// <summary>
        /// Seller group heading. For example, codven 7 with nomven "Ana" prints "Vendedor: 7 -
        /// Ana".
        /// </summary>
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor: " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.codven, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.nomven, true);
        }
        
        /// <summary>
        /// Group key for the family level: the family code of the current row.
        /// </summary>
        public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.sp_venVentasPorVendedorArticulos.DetallesCodFam;
        }
        
        /// <summary>
        /// Family heading, in the form "Familia: &lt;code&gt; - &lt;name&gt;", built the same way
        /// as the seller heading.
        /// </summary>
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Familia: " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesCodFam, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesNombFam, true);
        }
        
        /// <summary>
        /// Group key for the subfamily level: the subfamily code of the current row.
        /// </summary>
        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.sp_venVentasPorVendedorArticulos.DetallesCodSub;
        }
        
        /// <summary>
        /// Subfamily heading, in the form "SubFamilia: &lt;code&gt; - &lt;name&gt;".
        /// </summary>
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "SubFamilia: " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesCodSub, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesNombSub, true);
        }
        
        /// <summary>
        /// Group key for the article level. The Sum expressions scoped to GroupHeaderBand4 add up
        /// the rows that share this code.
        /// </summary>
        public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.sp_venVentasPorVendedorArticulos.DetallesCodbus;
        }
        
        /// <summary>
        /// Column headings in HeaderBand1. These handlers return fixed Spanish captions.
        /// </summary>
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Total";
        }
        
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }
        
        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Articulo";
        }
        
        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Comisión";
        }
        
        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }
        
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "T.Comisión";
        }
        
        /// <summary>
        /// Unlike the other footer sums, this expression names no band. The printed total comes
        /// from Text16_Sum, which is reset together with the other article-level sums.
        /// </summary>
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Converts the accumulator value to decimal and formats it with "{0:N0}", which uses the
        /// current culture's group separator and no decimals. For example, 1234567.6 prints as
        /// "1,234,568" under en-US. Every _GetValue_End below formats its own accumulator the same
        /// way.
        /// </summary>
        public  string Text16_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text16_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Net amount summed over the current article group.
        /// </summary>
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text17_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text17_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Article line: a leading space, then the article code, " - " and the article name from
        /// the current row.
        /// </summary>
        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = " " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesCodbus, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesNombArt, true);
        }
        
        /// <summary>
        /// Per-row value with no accumulator. It formats this row's article commission directly, so
        /// 1500.4 prints as "1,500" under en-US.
        /// </summary>
        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:N0}", this.sp_venVentasPorVendedorArticulos.DetallesComisionArticulo);
        }
        
        /// <summary>
        /// Quantity summed over the current article group.
        /// </summary>
        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text64_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text64_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Total commission summed over the current article group.
        /// </summary>
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text3_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text3_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Subtotal summed over the current article group.
        /// </summary>
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text10_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text10_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Caption of the subfamily footer.
        /// </summary>
        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL SUB-FAMILIA";
        }
        
        /// <summary>
        /// Subtotal summed over the whole subfamily group, so it spans every article group inside
        /// it.
        /// </summary>
        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text79_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text79_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Global discount summed over the subfamily group.
        /// </summary>
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text80_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text80_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Net amount summed over the subfamily group.
        /// </summary>
        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text81_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text81_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Quantity summed over the subfamily group.
        /// </summary>
        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text84_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text84_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Total commission summed over the subfamily group.
        /// </summary>
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text4_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text4_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Caption of the family footer.
        /// </summary>
        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL FAMILIA";
        }
        
        /// <summary>
        /// Global discount summed over the family group, across all its subfamilies.
        /// </summary>
        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text73_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text73_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Net amount summed over the family group.
        /// </summary>
        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text74_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text74_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Quantity summed over the family group.
        /// </summary>
        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text77_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text77_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Total commission summed over the family group.
        /// </summary>
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text5_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text5_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Subtotal summed over the family group.
        /// </summary>
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text11_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text11_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Caption of the seller footer.
        /// </summary>
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL VENDEDOR";
        }
        
        /// <summary>
        /// Global discount summed over the seller group, across all the seller's families.
        /// </summary>
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text21_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Net amount summed over the seller group.
        /// </summary>
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text24_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Quantity summed over the seller group.
        /// </summary>
        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text67_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text67_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Total commission summed over the seller group.
        /// </summary>
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text6_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text6_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Subtotal summed over the seller group.
        /// </summary>
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text31_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Caption of the report-wide footer.
        /// </summary>
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL FINAL";
        }
        
        /// <summary>
        /// Global discount summed over every row of the data band.
        /// </summary>
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text28_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Net amount summed over every row of the data band.
        /// </summary>
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Quantity summed over every row of the data band.
        /// </summary>
        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text70_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text70_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Total commission summed over every row of the data band.
        /// </summary>
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text7_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text7_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Subtotal summed over every row of the data band.
        /// </summary>
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }
        
        public  string Text37_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return string.Format("{0:N0}", ((decimal)((object)(StiReport.ChangeType(this.Text37_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Runs each time an article group starts rendering. For each of the five article-level
        /// totals, it restarts the accumulator with Init and clears the text. Without this, a new
        /// article's footer would keep adding to the previous article's sums. Each Init is paired
        /// with its own TextValue reset.
        /// </summary>
        public void GroupHeaderBand4__BeginRender(object sender, System.EventArgs e)
        {
            this.Text16_Sum.Init();
            this.Text16.TextValue = "";
            this.Text17_Sum.Init();
            this.Text17.TextValue = "";
            this.Text64_Sum.Init();
            this.Text64.TextValue = "";
            this.Text3_Sum.Init();
            this.Text3.TextValue = "";
            this.Text10_Sum.Init();
            this.Text10.TextValue = "";
        }
    }
}
