/*
 * Supplies the value handlers for the text components of a Stimulsoft report over the
 * sp_venMargenVentas data. Caption handlers assign a fixed string. Totals fields use paired
 * methods: a __GetValue handler assigns a "#%#{...}" expression string and sets StoreToPrinted,
 * and a _GetValue_End method reads that field's aggregate objects. The _GetValue_End method
 * converts each aggregate to decimal with StiReport.ChangeType, combines the values, passes the
 * result through CheckExcelValue and formats it with the component's TextFormat. Totals are taken
 * per group header band and cover sale price, cost, discount, quantity, margin and a margin
 * percentage whose base is chosen by Calculo.
 */
namespace StiReports
{
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Face;
    using Stimulsoft.Report.Units;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Engine.FormatProviders;
    using Stimulsoft.Base.Serializing;

    public partial class Report : Stimulsoft.Report.StiReport
    {

        /// <summary>
        /// Builds the displayed text from the single aggregate Text247_Sum, converted to decimal,
        /// checked with CheckExcelValue and then formatted with the component's own TextFormat.
        /// </summary>
        public string Text247_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text247.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType((this.Text247_Sum).GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Assigns the margin expression for band 12, which is sale price total minus cost total.
        /// StoreToPrinted is set so the value is kept with the printed component.
        /// </summary>
        public void Text248__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand12,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand12,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Mirrors the expression above in code. The first aggregate is the sale price sum and the
        /// second is the cost sum, in the order the expression lists them. For example, 1500 - 1000
        /// gives 500, which is then formatted. If the expression text changes, this arithmetic has
        /// to change with it.
        /// </summary>
        public string Text248_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text248.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType((this.Text248_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text248_Sum2).GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Assigns the band 12 total of the pretot column as an expression string, kept with the
        /// printed component.
        /// </summary>
        public void Text244__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand12,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Formats the single pretot aggregate as a decimal. The data flow matches the other
        /// single-sum _End methods.
        /// </summary>
        public string Text244_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text244.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text244_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 12 percentage expression used when Calculo is 0. The margin is divided
        /// by the cost total, and the result is shown empty for any other Calculo value.
        /// </summary>
        public void Text249__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand12,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand12,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand12,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Computes (Sum1 - Sum2) / Sum3 and formats it as "{0:0.00%}" when Calculo is 0, and
        /// returns an empty string otherwise. For example, sales 1500 and cost 1000 give 500 / 1000
        /// = 0.5, shown as "50.00%". IIF is an ordinary method call, so the division runs whatever
        /// Calculo holds. A zero Sum3 makes decimal division throw DivideByZeroException.
        /// </summary>
        public string Text249_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text249.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 0), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text249_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text249_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text249_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Assigns the band 12 percentage expression used when Calculo is 1. Here the margin is
        /// divided by the sale price total instead of the cost.
        /// </summary>
        public void Text237__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand12,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand12,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand12,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Same arithmetic as Text249 but with the sale total as divisor, and it applies only when
        /// Calculo is 1. For example, (1500 - 1000) / 1500 = 0.3333, shown as "33.33%". The
        /// division is still evaluated when Calculo is not 1.
        /// </summary>
        public string Text237_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text237.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 1), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text237_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text237_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text237_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Assigns the same band 12 cost-based percentage expression as Text249, so both components
        /// show the same figure.
        /// </summary>
        public void Text174__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand12,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand12,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand12,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Computes the same Calculo == 0 cost-based percentage as Text249_GetValue_End, using this
        /// component's own three aggregates.
        /// </summary>
        public string Text174_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text174.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 0), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text174_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text174_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text174_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// The handlers from here to Text267 assign fixed column captions. They do not set
        /// StoreToPrinted and have no _End counterpart.
        /// </summary>
        public void Text250__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Barra";
        }

        public void Text251__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text252__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Bus.";
        }

        /// <summary>
        /// The caption ends in a line break, so it occupies an extra line in the component.
        /// </summary>
        public void Text253__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Información Articulo\r\n";
        }

        public void Text254__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }

        public void Text255__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text256__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Total";
        }

        public void Text257__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }

        public void Text258__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }

        public void Text259__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Text260__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }

        public void Text261__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text262__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Costo";
        }

        public void Text263__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }

        public void Text264__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }

        public void Text265__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Porc.";
        }

        public void Text266__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }
        public void Text267__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        /// <summary>
        /// Caption for the band 11 totals that follow, which use the same set of columns as the
        /// band 12 totals.
        /// </summary>
        public void Text268__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Sub Familia";
        }

        /// <summary>
        /// Assigns the band 11 sale price total as an expression string.
        /// </summary>
        public void Text269__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand11,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Each single-sum _End method in this file follows the same steps: take one aggregate,
        /// convert it with ChangeType to decimal, apply CheckExcelValue and format it.
        /// </summary>
        public string Text269_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text269.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text269_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 11 cost total.
        /// </summary>
        public void Text270__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand11,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text270_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text270.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text270_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 11 discount total.
        /// </summary>
        public void Text272__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand11,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text272_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text272.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text272_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 11 quantity total. The quantity goes through the same decimal
        /// conversion and TextFormat as the money columns.
        /// </summary>
        public void Text273__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand11,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text273_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text273.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text273_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 11 pretot total.
        /// </summary>
        public void Text274__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand11,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text274_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text274.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text274_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 11 margin expression, which is sale price total minus cost total.
        /// </summary>
        public void Text275__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand11,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand11,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Subtracts the second aggregate (cost) from the first (sale price). For example, 800 -
        /// 600 gives 200.
        /// </summary>
        public string Text275_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text275.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType((this.Text275_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text275_Sum2).GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Assigns the band 11 sale-based percentage expression, which applies when Calculo is 1.
        /// </summary>
        public void Text177__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand11,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand11,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand11,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Computes (Sum1 - Sum2) / Sum3 over the sale total when Calculo is 1, and returns empty
        /// text otherwise. For example, (800 - 600) / 800 = 0.25 gives "25.00%". A zero divisor
        /// throws even when Calculo is not 1, because IIF's arguments are evaluated first.
        /// </summary>
        public string Text177_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text177.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 1), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text177_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text177_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text177_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Assigns the band 11 cost-based percentage expression, which applies when Calculo is 0.
        /// </summary>
        public void Text175__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand11,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand11,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand11,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Computes (Sum1 - Sum2) / Sum3 over the cost total when Calculo is 0. For example, 200 /
        /// 600 = 0.3333 gives "33.33%". Any Calculo other than 0 or 1 leaves both percentage fields
        /// empty.
        /// </summary>
        public string Text175_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text175.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 0), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text175_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text175_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text175_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Caption for the band 10 totals below, which repeat the band 11 column set.
        /// </summary>
        public void Text276__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
           e.Value = "Total Familia";
        }

        /// <summary>
        /// Assigns the band 10 sale price total.
        /// </summary>
        public void Text277__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand10,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Single-aggregate formatting for the band 10 sale price total.
        /// </summary>
        public string Text277_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text277.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text277_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 10 cost total.
        /// </summary>
        public void Text278__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand10,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text278_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text278.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text278_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 10 discount total.
        /// </summary>
        public void Text280__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand10,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text280_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text280.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text280_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 10 quantity total.
        /// </summary>
        public void Text281__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand10,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text281_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text281.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text281_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 10 pretot total.
        /// </summary>
        public void Text282__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand10,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text282_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text282.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text282_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 10 margin expression: sale price total minus cost total.
        /// </summary>
        public void Text283__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand10,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand10,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Subtracts the cost aggregate from the sale price aggregate, in the order the expression
        /// lists them.
        /// </summary>
        public string Text283_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text283.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType((this.Text283_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text283_Sum2).GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Assigns the band 10 sale-based percentage expression, which applies when Calculo is 1.
        /// </summary>
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand10,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand10,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand10,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Divides the band 10 margin by the sale total and formats it as a percentage when Calculo
        /// is 1, otherwise returns empty text. The division runs in either case.
        /// </summary>
        public string Text35_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text35.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 1), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text35_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text35_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text35_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Assigns the band 10 cost-based percentage expression, which applies when Calculo is 0.
        /// </summary>
        public void Text288__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand10,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand10,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand10,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Divides the band 10 margin by the cost total when Calculo is 0. A zero cost total throws
        /// DivideByZeroException whatever Calculo holds.
        /// </summary>
        public string Text288_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text288.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 0), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text288_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text288_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text288_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Caption for the band 13 totals that follow. The caption text is used exactly as written.
        /// </summary>
        public void Text284__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Vendededor";
        }

        /// <summary>
        /// Assigns the band 13 sale price total.
        /// </summary>
        public void Text293__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand13,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Single-aggregate formatting for the band 13 sale price total.
        /// </summary>
        public string Text293_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text293.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text293_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 13 cost total.
        /// </summary>
        public void Text294__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand13,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text294_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text294.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text294_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 13 quantity total.
        /// </summary>
        public void Text297__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand13,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text297_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text297.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text297_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 13 margin expression: sale price total minus cost total.
        /// </summary>
        public void Text299__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand13,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand13,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Subtracts the cost aggregate from the sale price aggregate for band 13.
        /// </summary>
        public string Text299_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text299.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType((this.Text299_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text299_Sum2).GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Assigns the band 13 discount total.
        /// </summary>
        public void Text296__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand13,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text296_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text296.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text296_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 13 pretot total.
        /// </summary>
        public void Text298__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand13,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text298_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text298.TextFormat.Format(this.CheckExcelValue(sender, (decimal)(StiReport.ChangeType((this.Text298_Sum).GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Assigns the band 13 cost-based percentage expression, which applies when Calculo is 0.
        /// </summary>
        public void Text295__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand13,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand13,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand13,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Divides the band 13 margin by the cost total when Calculo is 0, and returns empty text
        /// otherwise. For example, (2000 - 1600) / 1600 = 0.25 gives "25.00%".
        /// </summary>
        public string Text295_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text295.TextFormat.Format(this.CheckExcelValue(sender, (this.IIF((Calculo == 0), this.Format("{0:0.00%}", (((decimal)(StiReport.ChangeType((this.Text295_Sum1).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType((this.Text295_Sum2).GetValue(), typeof(decimal), true))) / (decimal)(StiReport.ChangeType((this.Text295_Sum3).GetValue(), typeof(decimal), true)))), ""))));
        }

        /// <summary>
        /// Assigns the band 13 sale-based percentage expression, which applies when Calculo is 1.
        /// The margin is divided by the sale price total, and StoreToPrinted is set like the other
        /// expression handlers.
        /// </summary>
        public void Text300__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand13,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand13,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand13,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }
    }
}
