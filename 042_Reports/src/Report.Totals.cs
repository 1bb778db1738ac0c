/*
 * Computes the footer totals for two data bands of a sales report. Aggregate objects collect
 * values row by row, and each band's total text boxes are filled in after the band finishes. For
 * each band, the BeginRender handler resets every aggregate and blanks its text, and the Rendering
 * handler feeds the current row of the matching data source into the aggregates. The EndRender
 * handler then attaches a delegate that reads each finished aggregate, converts it to decimal and
 * formats it. The GetValue handlers only write a marked expression and keep it with the printed
 * component, so the real number is put in after the band ends. The sp_venVentasAcumuladas2 band
 * has one total per field n1 to n12 plus a row-total sum, and the sp_venVentasAcumuladas band
 * tracks the lowest and highest periodo and the sum of its twelve fields.
 */
using System;
using System.Drawing.Printing;
using System.ComponentModel;
using Stimulsoft.Base;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region StiReport Designer generated code - do not modify
        #region Event handlers
        /// <summary>
        /// Supplies the provisional value for the text that shows the sum of n2, and
        /// Text140_GetValue_End produces its final text. Text141 through Text150 repeat this pair
        /// for n3 through n12.
        /// </summary>
        public void Text140__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The string is the designer expression in the "#%#{...}" form, not a computed number.
            // It holds the place until DataBand2__EndRender sets the delegate that yields the real
            // total.
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n2)}";
            // Keeping the value with the printed component is what allows its text to be set after
            // the band has rendered, through the delegate given to SetText.
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Runs as the delegate that DataBand2__EndRender passes to Text140.SetText. By then
        /// Text140_Sum has received every row passed to DataBand2__Rendering since the last Init.
        /// </summary>
        public string Text140_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ChangeType converts the aggregate's result to decimal, and CheckExcelValue adjusts
            // it for the sender component. Text140's own TextFormat then renders it, so the
            // display format is configured on the text box rather than here.
            return Text140.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text140_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text141__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n3)}";
            e.StoreToPrinted = true;
        }

        public string Text141_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text141.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text141_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text142__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n4)}";
            e.StoreToPrinted = true;
        }

        public string Text142_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text142.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text142_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text143__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n5)}";
            e.StoreToPrinted = true;
        }

        public string Text143_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text143.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text143_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text144__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n6)}";
            e.StoreToPrinted = true;
        }

        public string Text144_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text144.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text144_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text145__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n7)}";
            e.StoreToPrinted = true;
        }

        public string Text145_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text145.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text145_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text146__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n8)}";
            e.StoreToPrinted = true;
        }

        public string Text146_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text146.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text146_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text147__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n9)}";
            e.StoreToPrinted = true;
        }

        public string Text147_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text147.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text147_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text148__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n10)}";
            e.StoreToPrinted = true;
        }

        public string Text148_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text148.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text148_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text149__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n11)}";
            e.StoreToPrinted = true;
        }

        public string Text149_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text149.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text149_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text150__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The line breaks inside Sum(...) come from the expression as written. The total that
            // is actually accumulated uses n12 alone, as DataBand2__Rendering shows.
            e.Value = "#%#{Sum(\r\nsp_venVentasAcumuladas2.n12\r\n)}";
            e.StoreToPrinted = true;
        }

        public string Text150_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text150.TextFormat.Format(base.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text150_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text151__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The expression adds all twelve fields per row before summing and wraps the result in
            // Format with "{0:N0}", followed by a trailing line break.
            e.Value = "#%#{Format(\"{0:N0}\",\r\n\tSum( \r\n\t\tsp_venVentasAcumuladas2.n1 +\r\n\t\tsp_venVentasAcumuladas2.n2 +\r\n\t\tsp_venVentasAcumuladas2.n3 +\r\n\t\tsp_venVentasAcumuladas2.n4 +\r\n\t\tsp_venVentasAcumuladas2.n5 +\r\n\t\tsp_venVentasAcumuladas2.n6 +\r\n\t\tsp_venVentasAcumuladas2.n7 +\r\n\t\tsp_venVentasAcumuladas2.n8 +\r\n\t\tsp_venVentasAcumuladas2.n9 +\r\n\t\tsp_venVentasAcumuladas2.n10 +\r\n\t\tsp_venVentasAcumuladas2.n11 +\r\n\t\tsp_venVentasAcumuladas2.n12\r\n\t)\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        public string Text151_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Mirrors the expression: the decimal sum is formatted with the N0 pattern, which
            // rounds to no decimals and adds group separators. "\r\n" is then appended to match
            // the expression's trailing break. For example, if two rows have twelve-field totals
            // of 1000 and 2500.4, Text151_Sum holds 3500.4. In an English culture that formats as
            // "3,500" plus the line break, before TextFormat is applied.
            return Text151.TextFormat.Format(base.CheckExcelValue(sender, base.Format("{0:N0}", (decimal)StiReport.ChangeType(this.Text151_Sum.GetValue(), typeof(decimal), true)) + "\r\n"));
        }

        /// <summary>
        /// Resets the aggregates of the sp_venVentasAcumuladas band before its rows are processed,
        /// so its totals start from nothing each time the band begins.
        /// </summary>
        public void Datasp_venVentasAcumuladas__BeginRender(object sender, System.EventArgs e)
        {
            // Each aggregate's Init is paired with clearing its text box. This means no earlier
            // total or placeholder is shown before EndRender supplies the new text.
            this.Text82_Min.Init();
            this.Text82.TextValue = "";
            this.Text65_Max.Init();
            this.Text65.TextValue = "";
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
        }

        /// <summary>
        /// Applies the same reset to the thirteen totals of DataBand2: Text139 to Text150 for
        /// fields n1 to n12, and Text151 for the row total.
        /// </summary>
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text139_Sum.Init();
            this.Text139.TextValue = "";
            this.Text140_Sum.Init();
            this.Text140.TextValue = "";
            this.Text141_Sum.Init();
            this.Text141.TextValue = "";
            this.Text142_Sum.Init();
            this.Text142.TextValue = "";
            this.Text143_Sum.Init();
            this.Text143.TextValue = "";
            this.Text144_Sum.Init();
            this.Text144.TextValue = "";
            this.Text145_Sum.Init();
            this.Text145.TextValue = "";
            this.Text146_Sum.Init();
            this.Text146.TextValue = "";
            this.Text147_Sum.Init();
            this.Text147.TextValue = "";
            this.Text148_Sum.Init();
            this.Text148.TextValue = "";
            this.Text149_Sum.Init();
            this.Text149.TextValue = "";
            this.Text150_Sum.Init();
            this.Text150.TextValue = "";
            this.Text151_Sum.Init();
            this.Text151.TextValue = "";
        }

        /// <summary>
        /// Attaches the final-value delegates for the three totals of the sp_venVentasAcumuladas
        /// band, after its rows have passed through Datasp_venVentasAcumuladas__Rendering.
        /// </summary>
        public void Datasp_venVentasAcumuladas__EndRender(object sender, System.EventArgs e)
        {
            this.Text82.SetText(new StiGetValue(Text82_GetValue_End));
            this.Text30.SetText(new StiGetValue(Text30_GetValue_End));
            this.Text65.SetText(new StiGetValue(Text65_GetValue_End));
        }

        /// <summary>
        /// Each text here is produced by its *_GetValue_End method, which reads the aggregate built
        /// from the band's rows rather than a value fixed at this point.
        /// </summary>
        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
            this.Text139.SetText(new StiGetValue(Text139_GetValue_End));
            this.Text151.SetText(new StiGetValue(Text151_GetValue_End));
            this.Text150.SetText(new StiGetValue(Text150_GetValue_End));
            this.Text149.SetText(new StiGetValue(Text149_GetValue_End));
            this.Text148.SetText(new StiGetValue(Text148_GetValue_End));
            this.Text147.SetText(new StiGetValue(Text147_GetValue_End));
            this.Text146.SetText(new StiGetValue(Text146_GetValue_End));
            this.Text145.SetText(new StiGetValue(Text145_GetValue_End));
            this.Text144.SetText(new StiGetValue(Text144_GetValue_End));
            this.Text143.SetText(new StiGetValue(Text143_GetValue_End));
            this.Text142.SetText(new StiGetValue(Text142_GetValue_End));
            this.Text141.SetText(new StiGetValue(Text141_GetValue_End));
            this.Text140.SetText(new StiGetValue(Text140_GetValue_End));
        }

        /// <summary>
        /// Called for each row of sp_venVentasAcumuladas and adds the current row to the band's
        /// three aggregates.
        /// </summary>
        public void Datasp_venVentasAcumuladas__Rendering(object sender, System.EventArgs e)
        {
            // The minimum and the maximum both receive the same periodo value, so together they
            // give the range of periods the band covered.
            this.Text82_Min.CalcItem(this.sp_venVentasAcumuladas.periodo);
            this.Text65_Max.CalcItem(this.sp_venVentasAcumuladas.periodo);
            // The row total n1 + ... + n12 is computed before it reaches the aggregate, so
            // Text30_Sum takes one value per row. For a row with n1 = 10, n2 = 5 and the other
            // fields 0, it receives 15.
            this.Text30_Sum.CalcItem(this.sp_venVentasAcumuladas.n1 + this.sp_venVentasAcumuladas.n2 + this.sp_venVentasAcumuladas.n3 + this.sp_venVentasAcumuladas.n4 + this.sp_venVentasAcumuladas.n5 + this.sp_venVentasAcumuladas.n6 + this.sp_venVentasAcumuladas.n7 + this.sp_venVentasAcumuladas.n8 + this.sp_venVentasAcumuladas.n9 + this.sp_venVentasAcumuladas.n10 + this.sp_venVentasAcumuladas.n11 + this.sp_venVentasAcumuladas.n12);
        }

        /// <summary>
        /// Called for each row of sp_venVentasAcumuladas2. Each of the thirteen aggregates takes
        /// its part of the current row.
        /// </summary>
        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {
            // Each field goes to its own aggregate in order, from n1 to Text139_Sum through n12 to
            // Text150_Sum.
            this.Text139_Sum.CalcItem(this.sp_venVentasAcumuladas2.n1);
            this.Text140_Sum.CalcItem(this.sp_venVentasAcumuladas2.n2);
            this.Text141_Sum.CalcItem(this.sp_venVentasAcumuladas2.n3);
            this.Text142_Sum.CalcItem(this.sp_venVentasAcumuladas2.n4);
            this.Text143_Sum.CalcItem(this.sp_venVentasAcumuladas2.n5);
            this.Text144_Sum.CalcItem(this.sp_venVentasAcumuladas2.n6);
            this.Text145_Sum.CalcItem(this.sp_venVentasAcumuladas2.n7);
            this.Text146_Sum.CalcItem(this.sp_venVentasAcumuladas2.n8);
            this.Text147_Sum.CalcItem(this.sp_venVentasAcumuladas2.n9);
            this.Text148_Sum.CalcItem(this.sp_venVentasAcumuladas2.n10);
            this.Text149_Sum.CalcItem(this.sp_venVentasAcumuladas2.n11);
            this.Text150_Sum.CalcItem(this.sp_venVentasAcumuladas2.n12);
            // This is the same twelve-field row total as in the Text151 expression. Because it
            // adds the fields per row and then sums across rows, the result equals the sum of the
            // twelve column totals accumulated above.
            this.Text151_Sum.CalcItem(this.sp_venVentasAcumuladas2.n1 + this.sp_venVentasAcumuladas2.n2 + this.sp_venVentasAcumuladas2.n3 + this.sp_venVentasAcumuladas2.n4 + this.sp_venVentasAcumuladas2.n5 + this.sp_venVentasAcumuladas2.n6 + this.sp_venVentasAcumuladas2.n7 + this.sp_venVentasAcumuladas2.n8 + this.sp_venVentasAcumuladas2.n9 + this.sp_venVentasAcumuladas2.n10 + this.sp_venVentasAcumuladas2.n11 + this.sp_venVentasAcumuladas2.n12);
        }

        /// <summary>
        /// Gives Text154 its final text through Text154_GetValue_End when ReportWordsToEnd finishes
        /// rendering.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.Text154.SetText(new StiGetValue(Text154_GetValue_End));
        }
        #endregion
		#endregion
    }
}
