/*
 * Defines a Stimulsoft report that lists rows of the sp_venMargenVentas data source in three
 * nested groups (codfam, then codsub, then codbus), with a title that shows the company from
 * sp_Registro_Sel and the FecIni–FecFin range. Caption texts get fixed strings from their
 * __GetValue handlers, and detail and group header texts read the current row of a data source.
 * Each total works in two steps. Its __GetValue handler stores a "#%#{...}" expression with
 * StoreToPrinted set, and the paired _GetValue_End method later builds the printed text from the
 * Sum aggregate services declared as fields. The Calculo field decides which margin percentage
 * texts are filled and which print empty.
 */
using Stimulsoft.Base;
using Stimulsoft.Base.Design;
using System;
using Stimulsoft.Report;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Design;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Import;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Units;
using Stimulsoft.Report.SaveLoad;
using Stimulsoft.Report.Journals;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public string RutEmpresa;
        /// <summary>
        /// Start date of the reported range, formatted by Text164 with its own TextFormat, while
        /// FecFin is formatted the same way by Text168.
        /// </summary>
        public System.DateTime FecIni;
        public System.DateTime FecFin;
        /// <summary>
        /// Chooses the percentage columns. A value of 1 fills Text271 and Text178 (margin over
        /// sale), and 0 fills Text181 (margin over cost). Any other value makes all three print
        /// only an empty line.
        /// </summary>
        public int Calculo;
        public string CodbusIni;
        public int VenIni;
        public int VenFin;
        public string CodbusFin;
        
        /// <summary>
        /// Component fields for the page, its bands and their text boxes. Fields named TextNNN_Sum
        /// or TextNNN_SumN are Sum aggregate services whose accumulated values the matching
        /// _GetValue_End method reads once the group is complete.
        /// </summary>
        public StiPage Page1;
        public StiPageFooterBand PageFooterBand3;
        public StiText Text225;
        public StiText Text226;
        public StiReportTitleBand ReportTitleBand3;
        public StiText Text163;
        public StiText Text164;
        public StiText Text165;
        public StiText Text166;
        public StiText Text167;
        public StiText Text168;
        public StiText Text169;
        public StiText Text170;
        /// <summary>
        /// GroupHeaderBand4, GroupHeaderBand8 and GroupHeaderBand9 form the group nesting. Their
        /// condition handlers return codfam, codsub and codbus, so a Sum bound to GroupHeaderBand9
        /// covers one codbus inside one subfamily.
        /// </summary>
        public StiGroupHeaderBand GroupHeaderBand4;
        public StiText Text171;
        public StiGroupHeaderBand GroupHeaderBand8;
        public StiText Text172;
        public StiGroupHeaderBand GroupHeaderBand9;
        public StiHeaderBand HeaderBand3;
        public StiText Text182;
        public StiText Text183;
        public StiText Text184;
        public StiText Text185;
        public StiText Text186;
        public StiText Text187;
        public StiText Text188;
        public StiText Text189;
        public StiText Text190;
        public StiText Text191;
        public StiText Text192;
        public StiText Text193;
        public StiText Text194;
        public StiText Text195;
        public StiText Text196;
        public StiText Text197;
        public StiText Text198;
        public StiText Text199;
        public StiText Text271;
        /// <summary>
        /// The three sums for Text271 follow the order of values in its expression: sale, cost,
        /// then sale again as the divisor. All three are bound to the subfamily group.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text271_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text271_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text271_Sum3;
        public StiDataBand DataBand3;
        /// <summary>
        /// Totals in this footer are bound to GroupHeaderBand9, so each printed value covers the
        /// rows of one codbus group.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand6;
        public StiText Text176;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text176_Sum;
        public StiText Text179;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text179_Sum;
        public StiText Text180;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text180_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text180_Sum2;
        public StiText Text181;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text181_Sum3;
        public StiText Text289;
        public StiText Text290;
        public StiText Text291;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text291_Sum;
        public StiText Text302;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text302_Sum;
        public StiText Text312;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text312_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text312_Sum2;
        public StiText Text173;
        public StiText Text178;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text178_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text178_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text178_Sum3;
        /// <summary>
        /// Footer for the subfamily level. Its texts, under the "Total Sub Familia" caption, sum
        /// over GroupHeaderBand8 and hold the same kinds of totals that GroupFooterBand6 holds per
        /// codbus.
        /// </summary>
        public StiGroupFooterBand GroupFooterBand7;
        public StiText Text200;
        public StiText Text201;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text201_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text201_Sum2;
        public StiText Text202;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text202_Sum;
        public StiText Text204;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text204_Sum;
        public StiText Text205;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text205_Sum;
        public StiText Text206;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text206_Sum;
        public StiText Text207;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text207_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text207_Sum2;
        public StiText Text203;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text203_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text203_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text203_Sum3;
        public StiText Text211;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text211_Sum3;
        public StiGroupFooterBand GroupFooterBand8;
        public StiText Text208;
        public StiText Text209;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text209_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text209_Sum2;
        public StiText Text210;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text210_Sum;
        public StiText Text212;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text212_Sum;
        public StiText Text213;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text213_Sum;
        public StiText Text214;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text214_Sum;
        public StiText Text215;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text215_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text215_Sum2;
        public StiText Text220;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text220_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text220_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text220_Sum3;
        public StiText Text232;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text232_Sum3;
        public StiFooterBand FooterBand3;
        public StiText Text217;
        public StiText Text218;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text218_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text218_Sum2;
        public StiText Text219;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text219_Sum;
        public StiText Text221;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text221_Sum;
        public StiText Text222;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text222_Sum;
        public StiText Text223;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text223_Sum;
        public StiText Text224;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text224_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text224_Sum2;
        public StiText Text279;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text279_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text279_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text279_Sum3;
        public StiText Text292;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text292_Sum3;
        
        public StiWatermark Page1_Watermark;
        
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        /// <summary>
        /// sp_Registro_Sel supplies only the company name for the title. sp_venMargenVentas
        /// supplies the group keys, the item fields and every column summed in the footers.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public sp_venMargenVentasDataSource sp_venMargenVentas;
        /// <summary>
        /// Handlers below dereference component fields such as Text164.TextFormat and the Sum
        /// services. The constructor calls InitializeComponent so that these are in place before
        /// rendering starts.
        /// </summary>
        public Report()
		{
			this.InitializeComponent();
		}
        public void Text225__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's Time value through the text's own format. CheckExcelValue
            // receives the sender component together with the value before formatting.
            e.Value = Text225.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }
        public void Text226__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The page number and count cannot be known while a page is still rendering. The
            // placeholder is stored on the printed component and replaced later by
            // Text226_GetValue_End.
            e.Value = @"#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        public string Text226_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Second step of the page counter: formats PageNofM once it can be resolved.
            return Text226.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }
        public void Text163__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe Margen de Ventas";
        }
        public void Text164__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text164.TextFormat.Format(this.CheckExcelValue(sender, FecIni));
        }
        public void Text165__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        public void Text166__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company name from the current sp_Registro_Sel row, followed by a line break, for the
            // title band.
            e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
        }
        public void Text167__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text167.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }
        public void Text168__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text168.TextFormat.Format(this.CheckExcelValue(sender, FecFin));
        }
        public void Text169__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        public void Text170__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Artículos";
        }
        public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Family group key. A new family group and its header start whenever codfam changes
            // from one row to the next. This is why the data must arrive ordered by codfam, then
            // codsub, then codbus for the groups and their sums to stay contiguous.
            e.Value = sp_venMargenVentas.codfam;
        }
        public void Text171__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The padding spaces after the label are part of the printed text. They line the
            // family name up with the subfamily name in Text172, so trimming them shifts the
            // layout.
            e.Value = "Familia:            " + this.ToString(sender, sp_venMargenVentas.nomfam, true);
        }
        public void GroupHeaderBand8__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Subfamily key, nested inside the family group. Sums bound to GroupHeaderBand8
            // restart with each new codsub.
            e.Value = sp_venMargenVentas.codsub;
        }
        public void Text172__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub Familia:    " + this.ToString(sender, sp_venMargenVentas.nomsub, true);
        }
        public void GroupHeaderBand9__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Innermost key. Every footer sum bound to GroupHeaderBand9 covers the rows that share
            // one codbus.
            e.Value = sp_venMargenVentas.codbus;
        }
        /// <summary>
        /// Column captions for the header band. Several headings are split over two stacked texts,
        /// such as "Venta" with "Total" and "Monto" with "Margen", so each handler returns one
        /// fragment.
        /// </summary>
        public void Text182__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Barra";
        }
        public void Text183__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }
        public void Text184__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Bus.";
        }
        public void Text185__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Información Articulo\r\n";
        }
        public void Text186__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }
        public void Text187__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }
        public void Text188__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Total";
        }
        public void Text189__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }
        public void Text190__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }
        public void Text191__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        public void Text192__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }
        public void Text193__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }
        public void Text194__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Costo";
        }
        public void Text195__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }
        public void Text196__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }
        public void Text197__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Porc.";
        }
        public void Text198__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }
        public void Text199__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        public void Text271__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Stored expression for the subfamily margin over sale. Text271_GetValue_End evaluates
            // the same formula from the three Sum services and adds a guard for a zero sale total
            // that the expression text does not show.
            e.Value = "#%#{\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0,00%}\", \r\n((Sum(GroupHeaderBand8,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand8,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(GroupHeaderBand8,sp_venMargenVentas.precioventa)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Margin percentage over sale for the whole subfamily. It is printed only when Calculo ==
        /// 1; otherwise an empty string is printed. Sum1 and Sum3 are precioventa and Sum2 is
        /// totalcosto. For example, sale 1000 and cost 800 give (1000 - 800) / 1000 = 0.20, and the
        /// % format multiplies that by 100. A subfamily whose sale sum is zero prints an empty
        /// string.
        /// </summary>
        public string Text271_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // IIF is a method call, so both branches are evaluated before Calculo is tested.
            // Decimal division by zero throws, so the inner ternary must test Sum3 before
            // dividing, even for reports where Calculo is 0. The trailing line break is appended
            // in both cases.
            return Text271.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(Calculo == 1, ((decimal)StiReport.ChangeType(Text271_Sum3.GetValue(), typeof(decimal), true)) == 0 ? "" : this.Format(@"{0:0,00%}", (((decimal)StiReport.ChangeType(Text271_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text271_Sum2.GetValue(), typeof(decimal), true))) / ((decimal)StiReport.ChangeType(Text271_Sum3.GetValue(), typeof(decimal), true))), "") + "\r\n"));
        }
        public void Text176__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sum of pretot over one codbus group, resolved after the group ends.
            e.Value = @"#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        public string Text176_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // The aggregate value is converted to decimal through ChangeType before it is
            // formatted, so the cast that follows works whatever numeric type the Sum service
            // returns.
            return Text176.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text176_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text179__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        public string Text179_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text179.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text179_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text180__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Margin amount for one codbus group: sale sum minus cost sum.
            e.Value = "#%#{\r\nSum(GroupHeaderBand9,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand9,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text180_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Sum1 is precioventa and Sum2 is totalcosto. For example, sale 1000 and cost 800
            // print 200, and cost above sale prints a negative amount. No division happens here,
            // so this text needs no zero guard.
            return Text180.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)StiReport.ChangeType(Text180_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text180_Sum2.GetValue(), typeof(decimal), true))));
        }
        public void Text181__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Margin over cost for one codbus group, shown only when Calculo is 0. The divisor is
            // the cost sum, unlike Text271 and Text178, which divide by sale.
            e.Value = "#%#{\r\nIIF(\r\n(Calculo==0)\r\n,Format(\"{0:0,00%}\", \r\n((Sum(GroupHeaderBand9,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand9,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(GroupHeaderBand9,sp_venMargenVentas.totalcosto)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Sum1 is precioventa, and Sum2 and Sum3 are totalcosto. An item with zero total cost
        /// prints an empty string, and the division is skipped.
        /// </summary>
        public string Text181_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // For example, sale 1000 and cost 800 give (1000 - 800) / 800 = 0.25. Because IIF
            // evaluates both arguments, the zero-cost check must stay inside the first argument to
            // avoid a division exception when Calculo is 1.
            return Text181.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(Calculo == 0, ((decimal)StiReport.ChangeType(Text181_Sum3.GetValue(), typeof(decimal), true)) == 0 ? "" : this.Format(@"{0:0,00%}", (((decimal)StiReport.ChangeType(Text181_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text181_Sum2.GetValue(), typeof(decimal), true))) / ((decimal)StiReport.ChangeType(Text181_Sum3.GetValue(), typeof(decimal), true))), "") + "\r\n"));
        }
        public void Text289__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Detail text with the codbus of the current row. It repeats the key that
            // GroupHeaderBand9 groups on.
            e.Value = this.ToString(sender, sp_venMargenVentas.codbus, true);
        }
        public void Text290__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Barcode of the current row, converted to text through the report's ToString helper.
            e.Value = this.ToString(sender, sp_venMargenVentas.codbar, true);
        }
        public void Text291__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Quantity total for the codbus group, resolved after the group ends like the other
            // footer sums.
            e.Value = @"#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        public string Text291_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text291.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text291_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text302__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Discount total for the codbus group. The same descuento column is subtracted from
            // sale in Text312 and Text178.
            e.Value = @"#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        public string Text302_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text302.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text302_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text312__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net sale for the codbus group: sale sum minus discount sum.
            e.Value = @"#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.precioventa) - Sum(GroupHeaderBand9,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        public string Text312_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Sum1 is precioventa and Sum2 is descuento. For example, sale 1000 with discount 50
            // prints 950.
            return Text312.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)StiReport.ChangeType(Text312_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text312_Sum2.GetValue(), typeof(decimal), true))));
        }
        public void Text173__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Item name from the current row.
            e.Value = this.ToString(sender, sp_venMargenVentas.nomart, true);
        }
        public void Text178__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // This percentage divides the summed MARGEN column by the net sale (sale minus
            // discount). It does not use precioventa minus totalcosto, so it can differ from the
            // amount printed by Text180.
            e.Value = "#%#{\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0,00%}\", (\r\n\t\t\t\t\t\tSum(GroupHeaderBand9,sp_venMargenVentas.MARGEN) \r\n\t\t\t\t\t\t/ \r\n\t\t\t\t\t\t(\r\n\t\t\t\t\t\t\tSum(GroupHeaderBand9,sp_venMargenVentas.precioventa)\r\n\t\t\t\t\t\t\t-\r\n\t\t\t\t\t\t\tSum(GroupHeaderBand9,sp_venMargenVentas.descuento)\r\n\t\t\t\t\t\t)\r\n\t\t\t\t\t  ))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Sum1 is MARGEN, Sum2 is precioventa and Sum3 is descuento. For example, MARGEN 190 over
        /// net sale 1000 - 50 = 950 gives 0.20. Equal sale and discount sums give a zero divisor,
        /// and an empty string is printed.
        /// </summary>
        public string Text178_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // The subtraction is done twice, once for the zero test and once as the divisor. Both
            // must use the same Sum2 and Sum3, or the guard no longer protects the division. As
            // with the other percentages, the guard sits inside IIF because both IIF arguments are
            // always computed.
            return Text178.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(Calculo == 1, (((decimal)StiReport.ChangeType(Text178_Sum2.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text178_Sum3.GetValue(), typeof(decimal), true))) == 0 ? "" : this.Format(@"{0:0,00%}", ((decimal)StiReport.ChangeType(Text178_Sum1.GetValue(), typeof(decimal), true)) / (((decimal)StiReport.ChangeType(Text178_Sum2.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text178_Sum3.GetValue(), typeof(decimal), true)))), "") + "\r\n"));
        }
        public void Text200__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption for the subfamily footer row.
            e.Value = "Total Sub Familia";
        }
        public void Text201__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net sale for the whole subfamily, mirroring Text312 but bound to GroupHeaderBand8.
            e.Value = @"#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.precioventa) - Sum(GroupHeaderBand8,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        public string Text201_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Sum1 is precioventa and Sum2 is descuento over the subfamily. For example, two items
            // with sales 600 and 400 and discounts 30 and 20 print 1000 - 50 = 950.
            return Text201.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)StiReport.ChangeType(Text201_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)StiReport.ChangeType(Text201_Sum2.GetValue(), typeof(decimal), true))));
        }
        public void Text202__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Cost total for the whole subfamily.
            e.Value = @"#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        public string Text202_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Formats the subfamily cost sum after converting it to decimal.
            return Text202.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text202_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text204__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Discount total for the subfamily.
            e.Value = @"#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        public string Text204_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text204.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text204_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text205__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Quantity total for the subfamily. It is summed as decimal, so fractional quantities
            // add up without rounding.
            e.Value = @"#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        public string Text205_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text205.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text205_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text206__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sum of pretot over the subfamily, the group-level counterpart of Text176.
            e.Value = @"#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        public string Text206_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text206.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text206_Sum.GetValue(), typeof(decimal), true)));
        }
        public void Text207__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Subfamily margin amount: sale sum minus cost sum over GroupHeaderBand8, stored for
            // later evaluation through Text207_Sum1 and Text207_Sum2.
            e.Value = "#%#{\r\nSum(GroupHeaderBand8,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand8,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
    }
}
