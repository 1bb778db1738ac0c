/*
 * Builds the event-handler side of a report that renders one row per record of
 * sp_venVentasAcumuladas, with twelve numeric columns n1 to n12, a row total, and column and grand
 * totals below the rows. Literal headers and per-row cells are produced directly in their GetValue
 * handlers. Totals are deferred: each band resets its aggregates in BeginRender, feeds every
 * rendered row into them in Rendering, and in EndRender replaces the placeholder text of each
 * total cell with the finished value. The TextN_Sum, Text82_Min and Text65_Max aggregates are
 * state shared by these three handlers, so they must run in that order for each pass of a band.
 */
using Stimulsoft.Base;
using Stimulsoft.Base.Context;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dictionary;
using System;
using System.Data.SqlClient;
namespace Reports
{
    /// <summary>
    /// Сводка с накопительными итогами.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {

        /// <summary>
        /// Returns a fixed label that no data source value affects, so any change to this header
        /// text has to be made here.
        /// </summary>
        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Octubre";
        }

        /// <summary>
        /// Like Text46, this is a fixed literal label that does not depend on the data.
        /// </summary>
        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Noviembre";
        }

        /// <summary>
        /// Takes nomven from the current record of sp_venVentasAcumuladas, so the cell shows
        /// whichever row the band is rendering when the event fires.
        /// </summary>
        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venVentasAcumuladas.nomven, true);
        }

        /// <summary>
        /// Text51 to Text62 follow one pattern: column nK of the current record goes through
        /// CheckExcelValue and is then formatted by the cell's own TextFormat, so the display
        /// format of each monthly column is set on the component, not here. Text51 reads n1 and
        /// Text62 reads n12. Keeping this mapping aligned with DataBand1__Rendering keeps each
        /// column total consistent with the cells above it.
        /// </summary>
        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text51.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n1));
        }

        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text52.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n2));
        }

        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text53.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n3));
        }

        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text54.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n4));
        }

        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text55.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n5));
        }

        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text56.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n6));
        }

        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text57.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n7));
        }

        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text58.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n8));
        }

        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text59.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n9));
        }

        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text60.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n10));
        }

        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text61.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n11));
        }

        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text62.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n12));
        }

        /// <summary>
        /// Adds all twelve columns of the current record and formats the result with "{0:N0}",
        /// which gives group separators and no decimals. For example, n1 = 1200, n2 = 300 and the
        /// rest 0 yield 1500, shown as "1,500" under an en-US culture. Unlike the monthly cells,
        /// this value does not go through Text64.TextFormat, so its format can only be changed
        /// here.
        /// </summary>
        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.Format("{0:N0}", (sp_venVentasAcumuladas.n1 + sp_venVentasAcumuladas.n2 + sp_venVentasAcumuladas.n3 + sp_venVentasAcumuladas.n4 + sp_venVentasAcumuladas.n5 + sp_venVentasAcumuladas.n6 + sp_venVentasAcumuladas.n7 + sp_venVentasAcumuladas.n8 + sp_venVentasAcumuladas.n9 + sp_venVentasAcumuladas.n10 + sp_venVentasAcumuladas.n11 + sp_venVentasAcumuladas.n12)), true);
        }

        /// <summary>
        /// A plain label for the totals line; it needs no aggregate.
        /// </summary>
        public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total :";
        }

        /// <summary>
        /// Sets an expression placeholder instead of a number, because the column total is not
        /// known until every row has been rendered. StoreToPrinted = true keeps this component so
        /// that DataBand1__EndRender can later overwrite its text through SetText with
        /// Text97_GetValue_End. Text98 to Text108 repeat this pattern for n2 to n12.
        /// </summary>
        public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n1)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads the running sum Text97_Sum built by DataBand1__Rendering and converts it to
        /// decimal with StiReport.ChangeType. It then sends the value through CheckExcelValue and
        /// the cell's TextFormat, the same path the per-row cells use.
        /// </summary>
        public string Text97_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text97.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text97_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n2)}";
            e.StoreToPrinted = true;
        }

        public string Text98_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text98.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text98_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n3)}";
            e.StoreToPrinted = true;
        }

        public string Text99_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text99.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text99_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n4)}";
            e.StoreToPrinted = true;
        }

        public string Text100_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text100.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text100_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n5)}";
            e.StoreToPrinted = true;
        }

        public string Text101_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text101.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text101_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text102__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n6)}";
            e.StoreToPrinted = true;
        }

        public string Text102_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text102.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text102_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n7)}";
            e.StoreToPrinted = true;
        }

        public string Text103_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text103.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text103_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text104__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n8)}";
            e.StoreToPrinted = true;
        }

        public string Text104_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text104.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text104_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n9)}";
            e.StoreToPrinted = true;
        }

        public string Text105_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text105.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text105_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text106__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n10)}";
            e.StoreToPrinted = true;
        }

        public string Text106_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text106.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text106_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas.n11)}";
            e.StoreToPrinted = true;
        }

        public string Text107_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text107.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text107_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text108__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The line breaks inside this Sum expression belong only to the placeholder text; the
            // printed value comes from Text108_GetValue_End, which reads Text108_Sum.
            e.Value = "#%#{Sum(\r\nsp_venVentasAcumuladas.n12\r\n)}";
            e.StoreToPrinted = true;
        }

        public string Text108_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text108.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text108_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// This is the grand total placeholder. The value that replaces it comes from Text109_Sum,
        /// which accumulates each row's twelve-column total. The trailing "\r\n" here matches the
        /// one that Text109_GetValue_End appends.
        /// </summary>
        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Format(\"{0:N0}\",\r\n\tSum( \r\n\t\tsp_venVentasAcumuladas.n1 +\r\n\t\tsp_venVentasAcumuladas.n2 +\r\n\t\tsp_venVentasAcumuladas.n3 +\r\n\t\tsp_venVentasAcumuladas.n4 +\r\n\t\tsp_venVentasAcumuladas.n5 +\r\n\t\tsp_venVentasAcumuladas.n6 +\r\n\t\tsp_venVentasAcumuladas.n7 +\r\n\t\tsp_venVentasAcumuladas.n8 +\r\n\t\tsp_venVentasAcumuladas.n9 +\r\n\t\tsp_venVentasAcumuladas.n10 +\r\n\t\tsp_venVentasAcumuladas.n11 +\r\n\t\tsp_venVentasAcumuladas.n12\r\n\t)\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Unlike the column totals, this formats with "{0:N0}" instead of a TextFormat and appends
        /// a line break. For example, two rows whose twelve columns add up to 1500 and 2500 leave
        /// Text109_Sum at 4000, printed as "4,000" followed by a line break under an en-US culture.
        /// </summary>
        public string Text109_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, this.Format("{0:N0}", ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text109_Sum.GetValue(), typeof(decimal), true)))), true) + "\r\n";
        }

        /// <summary>
        /// Resets the min, max and sum aggregates and clears their cells before each pass of this
        /// band, so values from an earlier pass are not carried into the new one. Rendering then
        /// feeds these aggregates, and EndRender writes their results.
        /// </summary>
        public void Datasp_venVentasAcumuladas__BeginRender(object sender, System.EventArgs e)
        {
            Text82_Min.Init();
            Text82.TextValue = "";
            Text65_Max.Init();
            Text65.TextValue = "";
            Text30_Sum.Init();
            Text30.TextValue = "";
        }

        /// <summary>
        /// Applies the same reset to the thirteen totals of DataBand1: twelve column sums plus the
        /// grand total. Clearing TextValue ensures no stale text stays in a cell before SetText
        /// supplies the new result.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            Text97_Sum.Init();
            Text97.TextValue = "";
            Text98_Sum.Init();
            Text98.TextValue = "";
            Text99_Sum.Init();
            Text99.TextValue = "";
            Text100_Sum.Init();
            Text100.TextValue = "";
            Text101_Sum.Init();
            Text101.TextValue = "";
            Text102_Sum.Init();
            Text102.TextValue = "";
            Text103_Sum.Init();
            Text103.TextValue = "";
            Text104_Sum.Init();
            Text104.TextValue = "";
            Text105_Sum.Init();
            Text105.TextValue = "";
            Text106_Sum.Init();
            Text106.TextValue = "";
            Text107_Sum.Init();
            Text107.TextValue = "";
            Text108_Sum.Init();
            Text108.TextValue = "";
            Text109_Sum.Init();
            Text109.TextValue = "";
        }

        /// <summary>
        /// Hands each cell its end-of-render method. This runs after the band's rows have gone
        /// through Rendering, so the min, max and sum are complete at this point.
        /// </summary>
        public void Datasp_venVentasAcumuladas__EndRender(object sender, System.EventArgs e)
        {
            Text82.SetText(Text82_GetValue_End);
            Text30.SetText(Text30_GetValue_End);
            Text65.SetText(Text65_GetValue_End);
        }

        /// <summary>
        /// Each _GetValue_End method reads only its own aggregate, so the order of these thirteen
        /// calls does not change any result.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            Text97.SetText(Text97_GetValue_End);
            Text109.SetText(Text109_GetValue_End);
            Text108.SetText(Text108_GetValue_End);
            Text107.SetText(Text107_GetValue_End);
            Text106.SetText(Text106_GetValue_End);
            Text105.SetText(Text105_GetValue_End);
            Text104.SetText(Text104_GetValue_End);
            Text103.SetText(Text103_GetValue_End);
            Text102.SetText(Text102_GetValue_End);
            Text101.SetText(Text101_GetValue_End);
            Text100.SetText(Text100_GetValue_End);
            Text99.SetText(Text99_GetValue_End);
            Text98.SetText(Text98_GetValue_End);
        }

        /// <summary>
        /// Runs once per rendered record. periodo goes into both the minimum and the maximum
        /// aggregate, so the band ends with its smallest and largest period; for example, periods
        /// 3, 7 and 5 give 3 and 7.
        /// </summary>
        public void Datasp_venVentasAcumuladas__Rendering(object sender, System.EventArgs e)
        {
            Text82_Min.CalcItem(sp_venVentasAcumuladas.periodo);
            Text65_Max.CalcItem(sp_venVentasAcumuladas.periodo);
            // Text30_Sum receives the row total of all twelve columns, so it ends as the sum of
            // every column across every row of this band.
            Text30_Sum.CalcItem(sp_venVentasAcumuladas.n1 + sp_venVentasAcumuladas.n2 + sp_venVentasAcumuladas.n3 + sp_venVentasAcumuladas.n4 + sp_venVentasAcumuladas.n5 + sp_venVentasAcumuladas.n6 + sp_venVentasAcumuladas.n7 + sp_venVentasAcumuladas.n8 + sp_venVentasAcumuladas.n9 + sp_venVentasAcumuladas.n10 + sp_venVentasAcumuladas.n11 + sp_venVentasAcumuladas.n12);
        }

        /// <summary>
        /// Feeds each row of DataBand1 into its totals: each column sum receives only its own
        /// column, and Text109_Sum receives the row total. For example, rows with n1 = 10 and n1 =
        /// 15 leave Text97_Sum at 25. If those rows' twelve-column totals are 40 and 60,
        /// Text109_Sum ends at 100, which equals the sum of the twelve column totals.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            Text97_Sum.CalcItem(sp_venVentasAcumuladas.n1);
            Text98_Sum.CalcItem(sp_venVentasAcumuladas.n2);
            Text99_Sum.CalcItem(sp_venVentasAcumuladas.n3);
            Text100_Sum.CalcItem(sp_venVentasAcumuladas.n4);
            Text101_Sum.CalcItem(sp_venVentasAcumuladas.n5);
            Text102_Sum.CalcItem(sp_venVentasAcumuladas.n6);
            Text103_Sum.CalcItem(sp_venVentasAcumuladas.n7);
            Text104_Sum.CalcItem(sp_venVentasAcumuladas.n8);
            Text105_Sum.CalcItem(sp_venVentasAcumuladas.n9);
            Text106_Sum.CalcItem(sp_venVentasAcumuladas.n10);
            Text107_Sum.CalcItem(sp_venVentasAcumuladas.n11);
            Text108_Sum.CalcItem(sp_venVentasAcumuladas.n12);
            // The grand total is built from row totals rather than from the twelve column
            // aggregates. To stay equal to their sum, it must list the same twelve fields as the
            // lines above.
            Text109_Sum.CalcItem(sp_venVentasAcumuladas.n1 + sp_venVentasAcumuladas.n2 + sp_venVentasAcumuladas.n3 + sp_venVentasAcumuladas.n4 + sp_venVentasAcumuladas.n5 + sp_venVentasAcumuladas.n6 + sp_venVentasAcumuladas.n7 + sp_venVentasAcumuladas.n8 + sp_venVentasAcumuladas.n9 + sp_venVentasAcumuladas.n10 + sp_venVentasAcumuladas.n11 + sp_venVentasAcumuladas.n12);
        }
    }
}
