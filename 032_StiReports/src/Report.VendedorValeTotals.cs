/*
 * Supplies the text of the totals rows in a sales-margin report. Each row holds labels, sums of
 * sp_venMargenVentas columns, a gross margin and a margin percentage, at four scopes:
 * GroupHeaderBand16, GroupHeaderBand15, GroupHeaderBand14 and the whole DataBand6. Each computed
 * box is a pair of methods: a __GetValue handler that puts the expression text into the event and
 * sets StoreToPrinted, and a _GetValue_End counterpart that builds the shown value from the box's
 * own aggregate objects (TextN_Sum, TextN_Sum1 and so on), converted to Decimal. The percentage
 * boxes come in twos chosen by the Calculo variable, and each prints an empty string when Calculo
 * is not its mode. GroupHeaderBand6__BeginRender resets a different set of aggregates whenever a
 * new group of that band starts.
 */
namespace StiReports
{
    using System;
    using Stimulsoft.Base;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Events;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Percentage box for the GroupHeaderBand16 scope when Calculo is 1. It shows the margin as
        /// a share of sales, (precioventa − totalcosto) / precioventa. The handler only hands over
        /// the expression text, and StoreToPrinted keeps the printed component so that
        /// Text369_GetValue_End can supply the value.
        /// </summary>
        public void Text369__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand16,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand16,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand16,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text369_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Text369_Sum1, _Sum2 and _Sum3 hold the three Sum terms in the order they appear in
            // the expression: sales, cost, sales. Example: sales 200 and cost 150 give (200 − 150)
            // / 200 = 0.25, which the 0.00% pattern prints as 25.00%. IIF is an ordinary method
            // call, so the division runs before Calculo is tested. A zero sales total therefore
            // makes decimal division throw DivideByZeroException even when Calculo is 0.
            return Text369.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 1), Format("{0:0.00%}", (((Decimal)ChangeType(Text369_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text369_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text369_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        /// <summary>
        /// Mode 0 counterpart of Text369 for the same group. It divides the margin by cost instead
        /// of sales, so for any Calculo at most one of the two boxes shows text.
        /// </summary>
        public void Text370__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand16,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand16,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand16,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text370_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // With sales 200 and cost 150 this gives 50 / 150 = 0.3333…, shown as 33.33%, because
            // the 0.00% pattern multiplies by 100 and keeps two decimals. Text370_Sum3 is the cost
            // total, so that sum is the divisor that must not be zero. Any Calculo other than 0
            // yields the empty string, which still passes through CheckExcelValue and TextFormat
            // like any other value.
            return Text370.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 0), Format("{0:0.00%}", (((Decimal)ChangeType(Text370_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text370_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text370_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        /// <summary>
        /// Fixed caption for the GroupHeaderBand15 totals row. No StoreToPrinted is set because the
        /// text does not depend on data.
        /// </summary>
        public void Text371__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Familia";
        }
        
        public void Text372__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sales total over the rows of the current GroupHeaderBand15 group.
            e.Value = "#%#{Sum(GroupHeaderBand15,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }
        
        public string Text372_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Text372_Sum is the single aggregate behind this box. ChangeType turns its result
            // into Decimal before CheckExcelValue and the component's TextFormat produce the
            // string.
            return Text372.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text372_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text373__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Cost total for the same GroupHeaderBand15 group. Text377 and the percentage boxes
            // recompute this sum through their own aggregates rather than reading this box.
            e.Value = "#%#{Sum(GroupHeaderBand15,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        
        public string Text373_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text373.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text373_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text374__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Discount total for the group, summed as stored with no sign change.
            e.Value = "#%#{Sum(GroupHeaderBand15,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text374_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text374.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text374_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text375__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Quantity total. It goes through the same Decimal conversion as the money columns, so
            // the box's TextFormat alone decides how it looks.
            e.Value = "#%#{Sum(GroupHeaderBand15,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        public string Text375_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text375.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text375_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text376__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Total of the pretot column for the group, aggregated separately from precioventa.
            e.Value = "#%#{Sum(GroupHeaderBand15,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        
        public string Text376_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text376.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text376_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text377__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Gross margin for the group, computed as sales minus cost.
            e.Value = "#%#{\r\nSum(GroupHeaderBand15,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand15,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text377_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Text377_Sum1 is the sales sum and Text377_Sum2 the cost sum, matching the order in
            // the expression. Sales 200 and cost 150 print 50 through the box's TextFormat, and a
            // loss comes out as a negative number.
            return Text377.TextFormat.Format(CheckExcelValue(sender, (((Decimal)ChangeType(Text377_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text377_Sum2.GetValue(), typeof(Decimal), true)))));
        }
        
        public void Text378__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same ratio as Text369, but scoped to GroupHeaderBand15. The band named in each Sum
            // decides which rows the three aggregates cover.
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand15,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand15,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand15,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text378_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Sum1 and Sum3 both accumulate sales, and Sum3 is the divisor. A zero sales total for
            // the group throws here just as it does in Text369_GetValue_End.
            return Text378.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 1), Format("{0:0.00%}", (((Decimal)ChangeType(Text378_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text378_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text378_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        public void Text379__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Markup-on-cost counterpart for GroupHeaderBand15, shown only when Calculo is 0.
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand15,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand15,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand15,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text379_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Example: sales 120 and cost 100 give 20 / 100 = 0.2, shown as 20.00%. For the same
            // group in mode 1, Text378 would show 20 / 120 = 16.67%.
            return Text379.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 0), Format("{0:0.00%}", (((Decimal)ChangeType(Text379_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text379_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text379_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        public void Text380__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the GroupHeaderBand14 totals row, a constant string.
            e.Value = "Total Vendededor";
        }
        
        public void Text381__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The same set of totals as the Total Familia row, now taken over GroupHeaderBand14.
            e.Value = "#%#{Sum(GroupHeaderBand14,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }
        
        public string Text381_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads only Text381_Sum, the aggregate that accumulates sales for this band.
            return Text381.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text381_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text382__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand14,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        
        public string Text382_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text382.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text382_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text383__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand14,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        public string Text383_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text383.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text383_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text384__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Gross margin over the GroupHeaderBand14 group. Each Sum in the text maps to one
            // aggregate: Text384_Sum1 for sales and Text384_Sum2 for cost.
            e.Value = "#%#{\r\nSum(GroupHeaderBand14,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand14,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text384_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text384.TextFormat.Format(CheckExcelValue(sender, (((Decimal)ChangeType(Text384_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text384_Sum2.GetValue(), typeof(Decimal), true)))));
        }
        
        public void Text385__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand14,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text385_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text385.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text385_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text386__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand14,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        
        public string Text386_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text386.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text386_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text387__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // In this scope the mode 0 box comes before the mode 1 box. Each tests Calculo on its
            // own, so their order does not change the result.
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand14,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand14,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand14,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text387_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // The divisor, Text387_Sum3, is the cost total. With cost 0 the division throws before
            // IIF is reached, whatever Calculo holds.
            return Text387.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 0), Format("{0:0.00%}", (((Decimal)ChangeType(Text387_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text387_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text387_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        public void Text388__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand14,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand14,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand14,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text388_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Divides by Text388_Sum3, the sales total for the GroupHeaderBand14 group.
            return Text388.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 1), Format("{0:0.00%}", (((Decimal)ChangeType(Text388_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text388_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text388_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        public void Text389__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the report-wide totals row.
            e.Value = "TOTAL INFORME";
        }
        
        public void Text390__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The report-wide totals use DataBand6 as the Sum scope, so each aggregate covers the
            // rows of that band instead of a single group.
            e.Value = "#%#{Sum(DataBand6,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }
        
        public string Text390_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text390.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text390_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text391__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand6,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }
        
        public string Text391_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text391.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text391_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text392__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand6,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text392_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text392.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text392_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text393__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand6,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        public string Text393_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text393.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text393_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text394__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand6,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }
        
        public string Text394_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text394.TextFormat.Format(CheckExcelValue(sender, ((Decimal)ChangeType(Text394_Sum.GetValue(), typeof(Decimal), true))));
        }
        
        public void Text395__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Report-wide gross margin: sales minus cost across DataBand6.
            e.Value = "#%#{\r\nSum(DataBand6,sp_venMargenVentas.precioventa)\r\n-\r\nSum(DataBand6,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text395_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Two aggregates, sales then cost. The subtraction is done in Decimal, so no binary
            // floating-point rounding enters the margin.
            return Text395.TextFormat.Format(CheckExcelValue(sender, (((Decimal)ChangeType(Text395_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text395_Sum2.GetValue(), typeof(Decimal), true)))));
        }
        
        public void Text396__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Report-wide markup on cost, filled only in Calculo mode 0.
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(DataBand6,sp_venMargenVentas.precioventa)-Sum(DataBand6,sp_venMargenVentas.totalcosto))\r\n/Sum(DataBand6,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text396_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Example: total sales 1000 and cost 800 give 200 / 800 = 0.25, shown as 25.00%. The
            // same totals give 200 / 1000 = 20.00% in Text397.
            return Text396.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 0), Format("{0:0.00%}", (((Decimal)ChangeType(Text396_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text396_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text396_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        public void Text397__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(DataBand6,sp_venMargenVentas.precioventa)-Sum(DataBand6,sp_venMargenVentas.totalcosto))\r\n/Sum(DataBand6,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text397_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // A zero report-wide sales total throws here in either mode, because all three
            // aggregates are read and divided before IIF runs.
            return Text397.TextFormat.Format(CheckExcelValue(sender, IIF((Calculo == 1), Format("{0:0.00%}", (((Decimal)ChangeType(Text397_Sum1.GetValue(), typeof(Decimal), true)) - ((Decimal)ChangeType(Text397_Sum2.GetValue(), typeof(Decimal), true))) / ((Decimal)ChangeType(Text397_Sum3.GetValue(), typeof(Decimal), true))), "")));
        }
        
        /// <summary>
        /// Runs when a GroupHeaderBand6 header starts rendering. It restarts the aggregates of the
        /// boxes tied to that band, so each new group's values count only its own rows.
        /// </summary>
        public void GroupHeaderBand6__BeginRender(object sender, System.EventArgs e)
        {
            // Each Init is followed by clearing that box's TextValue, so no text from the previous
            // group stays on the component before its new value is set.
            Text137_Sum.Init();
            Text137.TextValue = "";
            Text19_Sum.Init();
            Text19.TextValue = "";
            // Text21 draws on four aggregates and Text25 on two. Every one of them is
            // re-initialised here, because an aggregate left running would carry the previous
            // group's rows into the next result.
            Text21_Sum1.Init();
            Text21.TextValue = "";
            Text21_Sum2.Init();
            Text21.TextValue = "";
            Text21_Sum3.Init();
            Text21.TextValue = "";
            Text21_Sum4.Init();
            Text21.TextValue = "";
            Text22_Sum.Init();
            Text22.TextValue = "";
            Text23_Sum.Init();
            Text23.TextValue = "";
            Text24_Sum.Init();
            Text24.TextValue = "";
            Text25_Sum1.Init();
            Text25.TextValue = "";
            Text25_Sum2.Init();
            Text25.TextValue = "";
            // Text146 is the last box reset. A box whose total should restart with each
            // GroupHeaderBand6 group needs its own Init and TextValue reset in this method.
            Text146_Sum.Init();
            Text146.TextValue = "";
        }
    }
}
