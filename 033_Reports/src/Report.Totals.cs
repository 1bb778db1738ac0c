/*
 * Computes the totals texts of a sales-margin report built on Stimulsoft's StiReport, at the
 * GroupHeaderBand8 and GroupHeaderBand4 group levels and across the whole DataBand3. Each total
 * has a __GetValue handler that stores a #%#{...} expression with StoreToPrinted set, and a
 * _GetValue_End method that later reads that component's aggregate services. The End method
 * converts each aggregate to decimal, combines them as a single sum, a difference or a guarded
 * ratio, and formats the result through CheckExcelValue and the component's TextFormat. The
 * group-header BeginRender handlers call Init on the aggregates and clear the texts, so each new
 * group starts its sums from scratch. Calculo picks the ratio column: 1 shows (sales − cost) /
 * sales, 0 shows MARGEN / (sales − discount), and the unselected column prints only a line break.
 */
#pragma warning disable 1591

namespace Reports {
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Drawing.Printing;
    using System.Windows.Forms;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    
    public partial class Report : Stimulsoft.Report.StiReport {
        
        /// <summary>
        /// Returns Sum1 minus Sum2 from Text207_Sum1 and Text207_Sum2.
        /// GroupHeaderBand8__BeginRender resets both, so the difference covers only the current
        /// GroupHeaderBand8 group. For example, sums of 1 250 and 400 give 850, which
        /// CheckExcelValue and Text207's TextFormat then turn into the shown text.
        /// </summary>
        public string Text207_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // ChangeType converts whatever each aggregate returns into decimal before the cast.
            // The subtraction therefore runs in decimal arithmetic, which keeps amounts exact to
            // their decimal places.
            return Text207.TextFormat.Format(base.CheckExcelValue(sender, (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text207_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text207_Sum2)).GetValue(), typeof(decimal), true))))));
        }
        
        /// <summary>
        /// Sets the component text to a marker expression rather than a number. The #%# prefix
        /// together with StoreToPrinted keeps this expression with the component until
        /// Text203_GetValue_End supplies the figure from the finished GroupHeaderBand8 sums.
        /// </summary>
        public void Text203__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            // The expression spells out the same formula that Text203_GetValue_End computes in C#.
            // Editing one without the other leaves the stored expression and the shown figure
            // describing different formulas.
            e.Value = "#%#{"
                        + "\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0,00%}\", \r\n((Sum(GroupHeaderBand8,sp_venMargenVentas.precioventa)\r\n-" +
                "\r\nSum(GroupHeaderBand8,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(GroupHeaderBand8,sp_venMargenV" +
                "entas.precioventa)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// With Calculo 1, sales of 200 and cost of 150 give (200 − 150) / 200 = 0.25, which is
        /// passed to Format with the pattern shown. IIF is a method, so its arguments are computed
        /// before Calculo is tested. The zero check therefore guards the division even when Calculo
        /// is not 1.
        /// </summary>
        public string Text203_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // Sum1 is sales, Sum2 is cost and Sum3 is the divisor sales, matching the expression
            // above. A group whose sales add up to zero prints an empty string, and the division
            // is skipped. The trailing "\r\n" matches the line break that ends the stored
            // expression.
            return Text203.TextFormat.Format(base.CheckExcelValue(sender, (IIF((Calculo == 1), ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum3)).GetValue(), typeof(decimal), true))) == 0 ? "" : Format("{0:0,00%}", (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum2)).GetValue(), typeof(decimal), true)))) / ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum3)).GetValue(), typeof(decimal), true)))), "") + "\r\n")));
        }
        
        /// <summary>
        /// Follows the same stored-expression pattern as Text203__GetValue, here for the Calculo 0
        /// ratio of MARGEN over sales minus discount in the GroupHeaderBand8 group.
        /// </summary>
        public void Text211__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nIIF(\r\n(Calculo==0)\r\n,Format(\"{0:0,00%}\", (\r\n\t\t\t\t\t\tSum(GroupHeaderBand8,s" +
                "p_venMargenVentas.MARGEN)\r\n\t\t\t\t\t\t/\r\n\t\t\t\t\t\t(\r\n\t\t\t\t\t\t\tSum(GroupHeaderBand8,s" +
                "p_venMargenVentas.precioventa)\r\n\t\t\t\t\t\t\t-\r\n\t\t\t\t\t\t\tSum(GroupHeaderBand8,sp_venM" +
                "argenVentas.descuento)\r\n\t\t\t\t\t\t)\r\n\t\t\t\t\t  ))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// With Calculo 0, MARGEN 45, sales 200 and discount 20 give 45 / (200 − 20) = 0.25. The
        /// divisor is read from Text211_Sum2 and Text211_Sum3 twice, once for the zero test and
        /// once for the division. If the discount exceeds the sales, the divisor is negative and
        /// the ratio changes sign, since only an exact zero is caught.
        /// </summary>
        public string Text211_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // Sum1 is MARGEN, Sum2 is sales and Sum3 is discount. The subtraction is grouped
            // before the division. A group where discount equals sales prints an empty string,
            // and the division is skipped.
            return Text211.TextFormat.Format(base.CheckExcelValue(sender, (IIF((Calculo == 0), (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum2)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum3)).GetValue(), typeof(decimal), true)))) == 0 ? "" : Format("{0:0,00%}", (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum1)).GetValue(), typeof(decimal), true))) / (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum2)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum3)).GetValue(), typeof(decimal), true)))))), "") + "\r\n")));
        }
        
        /// <summary>
        /// This is a fixed caption. It is a plain string with neither the #%# prefix nor
        /// StoreToPrinted, so it does not wait on any group sums.
        /// </summary>
        public void Text208__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "Total Familia";
        }
        
        /// <summary>
        /// Net sales of the GroupHeaderBand4 group: the precioventa sum minus the descuento sum.
        /// Text209_GetValue_End resolves it from Text209_Sum1 and Text209_Sum2.
        /// </summary>
        public void Text209__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.precioventa) - Sum(GroupHeaderBand4,sp_ven" +
                "MargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Sales of 500 and a discount of 50 give 450. GroupHeaderBand4__BeginRender resets both
        /// accumulators, so the figure covers a single group of that band.
        /// </summary>
        public string Text209_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text209.TextFormat.Format(base.CheckExcelValue(sender, (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text209_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text209_Sum2)).GetValue(), typeof(decimal), true))))));
        }
        
        /// <summary>
        /// Stores the cost total expression for the GroupHeaderBand4 group, which is backed by the
        /// single aggregate Text210_Sum.
        /// </summary>
        public void Text210__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// The single-sum End methods in this file share this shape: read one aggregate, convert it
        /// to decimal, pass it through CheckExcelValue and format it with the component's own
        /// TextFormat, with no other arithmetic.
        /// </summary>
        public string Text210_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text210.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text210_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Stores the discount total for the GroupHeaderBand4 group. The same descuento sum is
        /// subtracted from sales in Text209.
        /// </summary>
        public void Text212__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Reads Text212_Sum, which GroupHeaderBand4__BeginRender initialises at the start of each
        /// group.
        /// </summary>
        public string Text212_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text212.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text212_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Stores the quantity total (cantidad) for the GroupHeaderBand4 group.
        /// </summary>
        public void Text213__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// The quantity is converted to decimal like the money columns. How it looks on the page,
        /// decimals included, depends entirely on Text213's TextFormat.
        /// </summary>
        public string Text213_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text213.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text213_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Stores the pretot total for the GroupHeaderBand4 group, which is backed by Text214_Sum.
        /// </summary>
        public void Text214__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Reads Text214_Sum, which GroupHeaderBand4__BeginRender resets, so the value belongs to
        /// the current group.
        /// </summary>
        public string Text214_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text214.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text214_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Gross margin amount of the GroupHeaderBand4 group: precioventa minus totalcosto. This is
        /// the same numerator that Text220 divides by sales.
        /// </summary>
        public void Text215__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nSum(GroupHeaderBand4,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand4,s" +
                "p_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Sales of 800 and cost of 600 give 200. Unlike Text209, the discount is not subtracted
        /// here.
        /// </summary>
        public string Text215_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text215.TextFormat.Format(base.CheckExcelValue(sender, (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text215_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text215_Sum2)).GetValue(), typeof(decimal), true))))));
        }
        
        /// <summary>
        /// Calculo 1 ratio for the GroupHeaderBand4 group. It has the same shape as Text203, but
        /// over this band's sums.
        /// </summary>
        public void Text220__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0,00%}\", \r\n((Sum(GroupHeaderBand4,sp_venMarge" +
                "nVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand4,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(Gr" +
                "oupHeaderBand4,sp_venMargenVentas.precioventa)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Sum1 is sales, Sum2 is cost and Sum3 is sales again as the divisor. Sales of 800 and
        /// cost of 600 give 200 / 800 = 0.25 before Format. Any Calculo other than 1 prints only
        /// the trailing line break.
        /// </summary>
        public string Text220_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // A family with zero summed sales prints an empty string, and the division is skipped.
            return Text220.TextFormat.Format(base.CheckExcelValue(sender, (IIF((Calculo == 1), ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum3)).GetValue(), typeof(decimal), true))) == 0 ? "" : Format("{0:0,00%}", (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum2)).GetValue(), typeof(decimal), true)))) / ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum3)).GetValue(), typeof(decimal), true)))), "") + "\r\n")));
        }
        
        /// <summary>
        /// Stores the Calculo 0 ratio expression for this totals text. Text232's three accumulators
        /// are reset in GroupHeaderBand4__BeginRender.
        /// </summary>
        public void Text232__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nIIF(\r\n(Calculo==0)\r\n,Format(\"{0:0,00%}\", (\r\n\t\t\t\t\t\tSum(GroupHeaderBand8,s" +
                "p_venMargenVentas.MARGEN)\r\n\t\t\t\t\t\t/\r\n\t\t\t\t\t\t(\r\n\t\t\t\t\t\t\tSum(GroupHeaderBand8,s" +
                "p_venMargenVentas.precioventa)\r\n\t\t\t\t\t\t\t-\r\n\t\t\t\t\t\t\tSum(GroupHeaderBand4,sp_venM" +
                "argenVentas.descuento)\r\n\t\t\t\t\t\t)\r\n\t\t\t\t\t  ))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// For example, Sum1 90, Sum2 400 and Sum3 40 give 90 / 360 = 0.25. When Sum3 is larger
        /// than Sum2 the divisor is negative and the ratio changes sign, since only an exact zero
        /// is caught.
        /// </summary>
        public string Text232_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // This is shown only when Calculo is 0. The result is Sum1 / (Sum2 - Sum3), and a zero
            // divisor prints an empty string.
            return Text232.TextFormat.Format(base.CheckExcelValue(sender, (IIF((Calculo == 0), (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum2)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum3)).GetValue(), typeof(decimal), true)))) == 0 ? "" : Format("{0:0,00%}", (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum1)).GetValue(), typeof(decimal), true))) / (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum2)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum3)).GetValue(), typeof(decimal), true)))))), "") + "\r\n")));
        }
        
        /// <summary>
        /// Caption for the whole-report totals. Like Text208 it is a plain string that needs no
        /// deferred resolution.
        /// </summary>
        public void Text217__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "TOTAL INFORME";
        }
        
        /// <summary>
        /// Net sales over the whole DataBand3: the precioventa sum minus the descuento sum,
        /// resolved by Text218_GetValue_End.
        /// </summary>
        public void Text218__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.precioventa) - Sum(DataBand3,sp_venMargenVentas" +
                ".descuento)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Sales of 10 000 and a discount of 1 200 give 8 800, which is then passed through
        /// CheckExcelValue and Text218's TextFormat.
        /// </summary>
        public string Text218_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text218.TextFormat.Format(base.CheckExcelValue(sender, (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text218_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text218_Sum2)).GetValue(), typeof(decimal), true))))));
        }
        
        /// <summary>
        /// Stores the cost total over DataBand3, which is backed by Text219_Sum.
        /// </summary>
        public void Text219__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Converts the single DataBand3 cost sum to decimal and formats it.
        /// </summary>
        public string Text219_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text219.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text219_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Stores the discount total over DataBand3. The same descuento sum is subtracted in
        /// Text218.
        /// </summary>
        public void Text221__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Converts the single DataBand3 discount sum to decimal and formats it.
        /// </summary>
        public string Text221_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text221.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text221_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Stores the quantity total (cantidad) over DataBand3.
        /// </summary>
        public void Text222__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Like Text213, the quantity goes through decimal conversion, and Text222's TextFormat
        /// decides how it is shown.
        /// </summary>
        public string Text222_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text222.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text222_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Stores the pretot total over DataBand3, which is backed by Text223_Sum.
        /// </summary>
        public void Text223__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Converts the single DataBand3 pretot sum to decimal and formats it.
        /// </summary>
        public string Text223_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text223.TextFormat.Format(base.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text223_Sum)).GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Gross margin amount over DataBand3: precioventa minus totalcosto, with the discount not
        /// subtracted.
        /// </summary>
        public void Text224__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nSum(DataBand3,sp_venMargenVentas.precioventa)\r\n-\r\nSum(DataBand3,sp_venMargenV" +
                "entas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Sales of 10 000 and cost of 7 500 give 2 500. The same pair divided by sales gives
        /// Text279's ratio.
        /// </summary>
        public string Text224_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            return Text224.TextFormat.Format(base.CheckExcelValue(sender, (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text224_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text224_Sum2)).GetValue(), typeof(decimal), true))))));
        }
        
        /// <summary>
        /// Calculo 1 ratio over DataBand3, with the same formula as Text203 and Text220 at the
        /// report level.
        /// </summary>
        public void Text279__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0,00%}\", \r\n((Sum(DataBand3,sp_venMargenVenta" +
                "s.precioventa)\r\n-\r\nSum(DataBand3,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(DataBand3,sp_ven" +
                "MargenVentas.precioventa)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Sales of 10 000 and cost of 7 500 give 2 500 / 10 000 = 0.25 when Calculo is 1. As with
        /// the group versions, IIF computes its arguments first, so the zero test is what keeps the
        /// division from running on a zero divisor.
        /// </summary>
        public string Text279_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // If the summed sales for the whole report are zero, an empty string is printed.
            return Text279.TextFormat.Format(base.CheckExcelValue(sender, (IIF((Calculo == 1), ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text279_Sum3)).GetValue(), typeof(decimal), true))) == 0 ? "" : Format("{0:0,00%}", (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text279_Sum1)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text279_Sum2)).GetValue(), typeof(decimal), true)))) / ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text279_Sum3)).GetValue(), typeof(decimal), true)))), "") + "\r\n")));
        }
        
        /// <summary>
        /// Calculo 0 ratio over DataBand3: the MARGEN sum divided by sales minus discount.
        /// </summary>
        public void Text292__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e) {
            e.Value = "#%#{"
                        + "\r\nIIF(\r\n(Calculo==0)\r\n,Format(\"{0:0,00%}\", (\r\n\t\t\t\t\t\tSum(DataBand3,sp_venMar" +
                "genVentas.MARGEN)\r\n\t\t\t\t\t\t/\r\n\t\t\t\t\t\t(\r\n\t\t\t\t\t\t\tSum(DataBand3,sp_venMargenVe" +
                "ntas.precioventa)\r\n\t\t\t\t\t\t\t-\r\n\t\t\t\t\t\t\tSum(DataBand3,sp_venMargenVentas.descuento)\r\n\t" +
                "\t\t\t\t\t\t)\r\n\t\t\t\t\t  ))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// For example, MARGEN 2 000, sales 10 000 and discount 2 000 give 2 000 / 8 000 = 0.25.
        /// </summary>
        public string Text292_GetValue_End(Stimulsoft.Report.Components.StiComponent sender) {
            // This is shown only when Calculo is 0. The result is Sum1 / (Sum2 - Sum3), and a zero
            // divisor prints an empty string.
            return Text292.TextFormat.Format(base.CheckExcelValue(sender, (IIF((Calculo == 0), (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text292_Sum2)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text292_Sum3)).GetValue(), typeof(decimal), true)))) == 0 ? "" : Format("{0:0,00%}", (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text292_Sum1)).GetValue(), typeof(decimal), true))) / (((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text292_Sum2)).GetValue(), typeof(decimal), true))) - ((decimal)(Stimulsoft.Report.StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text292_Sum3)).GetValue(), typeof(decimal), true)))))), "") + "\r\n")));
        }
        
        /// <summary>
        /// Runs as each GroupHeaderBand8 group starts. It calls Init on every aggregate behind
        /// Text271, Text201–Text207, Text203 and Text211, so their End methods read sums of the
        /// current group only. Clearing TextValue drops the text left from the previous group.
        /// Components with two or three aggregates are cleared after each Init, which just sets the
        /// same empty value again. An aggregate added to one of these texts needs its own Init call
        /// here, or its sum carries over from earlier groups.
        /// </summary>
        public void GroupHeaderBand8__BeginRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text271_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text271)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text271_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text271)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text271_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text271)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text201_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text201)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text201_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text201)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text202_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text202)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text204_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text204)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text205_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text205)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text206_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text206)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text207_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text207)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text207_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text207)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text203)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text203)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text203_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text203)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text211)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text211)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text211_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text211)).TextValue = "";
        }
        
        /// <summary>
        /// Applies the same reset at the start of each GroupHeaderBand9 group for the aggregates
        /// behind Text176, Text178–Text181, Text291, Text302 and Text312. Each Init comes before
        /// the text is cleared, so sums read from these services start fresh for every group.
        /// </summary>
        public void GroupHeaderBand9__BeginRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text176_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text176)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text179_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text179)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text180_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text180)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text180_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text180)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text181_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text181)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text181_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text181)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text181_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text181)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text291_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text291)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text302_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text302)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text312_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text312)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text312_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text312)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text178_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text178)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text178_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text178)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text178_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text178)).TextValue = "";
        }
        
        /// <summary>
        /// Resets the aggregates behind Text209, Text210, Text212–Text215, Text220 and Text232 at
        /// the start of each GroupHeaderBand4 group. Text211's sums are reset by
        /// GroupHeaderBand8__BeginRender instead, so each text's figures cover the band whose
        /// handler initialises its aggregates.
        /// </summary>
        public void GroupHeaderBand4__BeginRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text209_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text209)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text209_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text209)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text210_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text210)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text212_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text212)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text213_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text213)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text214_Sum)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text214)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text215_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text215)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text215_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text215)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text220)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text220)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text220_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text220)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text232)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text232)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text232_Sum3)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(Text232)).TextValue = "";
        }
    }
}
#pragma warning restore 1591
