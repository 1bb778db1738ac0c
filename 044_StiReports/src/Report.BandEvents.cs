/*
 * Computes the running totals and label texts for the report's group and data bands through
 * Stimulsoft render events. For each band, BeginRender resets its aggregate counters and clears
 * the related text components. Rendering then feeds each row of sp_venEstadistica_Analisis into
 * those counters. EndRender attaches a *_GetValue_End delegate, so the text is formatted from the
 * finished totals rather than from the value when the band started. Most totals are net amounts:
 * pretot summed where libro is "+" minus pretot summed where libro is "-", with rows carrying any
 * other libro value left out.
 */
using System;
using System.Drawing.Printing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Export;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {

        /// <summary>
        /// Delegate installed by GroupHeaderBand4__EndRender; it formats the quantity total that
        /// GroupHeaderBand4__Rendering built in Text63_Sum.
        /// </summary>
        public string Text63_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // The raw aggregate value is converted to decimal through StiReport.ChangeType, passed
            // through CheckExcelValue with the sender, and then formatted with Text63's own
            // TextFormat.
            return Text63.TextFormat.Format(CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(Text63_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Builds the unit-of-business footer label by appending the current row's uninegdet value,
        /// converted through the report's ToString helper, to a fixed prefix.
        /// </summary>
        public void Text149__GetValue(System.Object sender, StiGetValueEventArgs e)
        {
            e.Value = "TOTAL U.NEGOCIOS " + ToString(sender, sp_venEstadistica_Analisis.uninegdet, true);
        }

        public void Text150__GetValue(System.Object sender, StiGetValueEventArgs e)
        {
            // Puts an expression string into the component: the SumIf of pretot over
            // GroupHeaderBand8 for libro "+" minus the same SumIf for libro "-". The code-side
            // counterpart is Text150_Sum1 and Text150_Sum2.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand8,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            // Marks the value so it is kept in the printed output.
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Net total for the GroupHeaderBand8 group, read after GroupHeaderBand8__EndRender
        /// installs this delegate.
        /// </summary>
        public string Text150_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Subtracts the "-" sum from the "+" sum after converting both to decimal. Example:
            // "+" rows with pretot 100 and 40 and one "-" row with 30 give Sum1 = 140 and Sum2 =
            // 30, so 110 is passed to CheckExcelValue and TextFormat.
            return Text150.TextFormat.Format(CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(Text150_Sum1.GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(Text150_Sum2.GetValue(), typeof(decimal), true)))));
        }

        public void Text86__GetValue(System.Object sender, StiGetValueEventArgs e)
        {
            // Same pattern as Text149, but the label uses the row's analisisdet value.
            e.Value = "TOTAL ANALISIS " + ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }

        public void Text88__GetValue(System.Object sender, StiGetValueEventArgs e)
        {
            // Same plus-minus expression as Text150, scoped to GroupHeaderBand3; it is paired with
            // Text88_Sum1 and Text88_Sum2.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text88_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Net of the GroupHeaderBand3 sums, computed the same way as in Text150_GetValue_End.
            return Text88.TextFormat.Format(CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(Text88_Sum1.GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(Text88_Sum2.GetValue(), typeof(decimal), true)))));
        }

        public void Text91__GetValue(System.Object sender, StiGetValueEventArgs e)
        {
            // Fixed label for the grand-total line; it has no data dependency.
            e.Value = "TOTAL GENERAL ";
        }

        public void Text92__GetValue(System.Object sender, StiGetValueEventArgs e)
        {
            // Plus-minus expression scoped to DataBand3 rather than a group header, so it covers
            // the whole run of that data band.
            e.Value = "#%#{\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text92_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Net of Text92_Sum1 and Text92_Sum2, which DataBand3__Rendering accumulates and
            // DataBand3__BeginRender resets.
            return Text92.TextFormat.Format(CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(Text92_Sum1.GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(Text92_Sum2.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Opens a new GroupHeaderBand2 group. It resets both pretot sums, the distinct-document
        /// count and the quantity sum, and blanks the texts that show them. Without this, totals
        /// from the previous group would carry into the next one.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, EventArgs e)
        {
            // Text39 is cleared twice because both of its accumulators feed the same text; each
            // clear sits next to the Init of one accumulator.
            Text39_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text39).TextValue = "";
            Text39_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text39).TextValue = "";
            // Resets the distinct counter that Text28 displays.
            Text28_CountDistinct.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text28).TextValue = "";
            // Resets the cantidad sum that Text106 displays.
            Text106_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text106).TextValue = "";
        }

        /// <summary>
        /// Resets the pair of pretot sums behind Text27 for each new GroupHeaderBand1 group.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, EventArgs e)
        {
            Text27_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text27).TextValue = "";
            Text27_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text27).TextValue = "";
        }

        public void DataBand2__BeginRender(object sender, EventArgs e)
        {
            Text69_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text69).TextValue = "";
            Text69_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text69).TextValue = "";
        }

        /// <summary>
        /// Resets Text104's sums. These are filled in GroupHeaderAnalisis__Rendering, not in a
        /// Documentos Rendering handler, so they collect Analisis rows across the span that starts
        /// at this Documentos header.
        /// </summary>
        public void GroupHeaderDocumentos__BeginRender(object sender, EventArgs e)
        {
            Text104_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text104).TextValue = "";
            Text104_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text104).TextValue = "";
        }

        /// <summary>
        /// Resets Text107's sums at each Analisis group start. Text107 is fed by the same rows as
        /// Text104 but restarts more locally, at the Analisis header.
        /// </summary>
        public void GroupHeaderAnalisis__BeginRender(object sender, EventArgs e)
        {
            Text107_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text107).TextValue = "";
            Text107_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text107).TextValue = "";
        }

        public void DataBand1__BeginRender(object sender, EventArgs e)
        {
            Text101_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text101).TextValue = "";
            Text101_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text101).TextValue = "";
        }

        public void GroupHeaderBand6__BeginRender(object sender, EventArgs e)
        {
            Text138_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text138).TextValue = "";
            Text138_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text138).TextValue = "";
        }

        public void GroupHeaderBand7__BeginRender(object sender, EventArgs e)
        {
            Text145_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text145).TextValue = "";
            Text145_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text145).TextValue = "";
        }

        public void GroupHeaderBand5__BeginRender(object sender, EventArgs e)
        {
            Text139_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text139).TextValue = "";
            Text139_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text139).TextValue = "";
        }

        public void DataBand4__BeginRender(object sender, EventArgs e)
        {
            Text142_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text142).TextValue = "";
            Text142_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text142).TextValue = "";
        }

        /// <summary>
        /// GroupHeaderBand4 is the second band with four aggregates, the same shape as
        /// GroupHeaderBand2. It has a pretot plus/minus pair, a distinct document count and a
        /// cantidad sum.
        /// </summary>
        public void GroupHeaderBand4__BeginRender(object sender, EventArgs e)
        {
            Text67_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text67).TextValue = "";
            Text67_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text67).TextValue = "";
            // Text70 counts distinct document keys, and Text63 sums cantidad.
            Text70_CountDistinct.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text70).TextValue = "";
            Text63_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text63).TextValue = "";
        }

        /// <summary>
        /// Per-group reset for the totals whose expression text is set in Text150__GetValue.
        /// </summary>
        public void GroupHeaderBand8__BeginRender(object sender, EventArgs e)
        {
            Text150_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text150).TextValue = "";
            Text150_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text150).TextValue = "";
        }

        public void GroupHeaderBand3__BeginRender(object sender, EventArgs e)
        {
            Text88_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text88).TextValue = "";
            Text88_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text88).TextValue = "";
        }

        /// <summary>
        /// Reset when DataBand3 begins, matching the DataBand3 scope of the Text92 expression.
        /// </summary>
        public void DataBand3__BeginRender(object sender, EventArgs e)
        {
            Text92_Sum1.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text92).TextValue = "";
            Text92_Sum2.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text92).TextValue = "";
        }

        /// <summary>
        /// Runs when the group ends. It swaps each text's value source to its *_GetValue_End
        /// delegate, so the shown value is computed from the completed aggregates, after every
        /// row's Rendering call has run.
        /// </summary>
        public void GroupHeaderBand2__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text39).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text39_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text106).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text106_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text28).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
        }

        /// <summary>
        /// Binds Text27 to its end-of-group formatter once GroupHeaderBand1 finishes.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text27).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text27_GetValue_End));
        }

        public void DataBand2__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text69).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text69_GetValue_End));
        }

        public void GroupHeaderDocumentos__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text104).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text104_GetValue_End));
        }

        public void GroupHeaderAnalisis__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text107).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text107_GetValue_End));
        }

        public void DataBand1__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text101).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text101_GetValue_End));
        }

        public void GroupHeaderBand6__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text138).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text138_GetValue_End));
        }

        public void GroupHeaderBand7__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text145).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text145_GetValue_End));
        }

        public void GroupHeaderBand5__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text139).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text139_GetValue_End));
        }

        public void DataBand4__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text142).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text142_GetValue_End));
        }

        /// <summary>
        /// Binds the three GroupHeaderBand4 totals, including Text63, whose formatter
        /// Text63_GetValue_End is defined above.
        /// </summary>
        public void GroupHeaderBand4__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text67).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text67_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text63).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text63_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text70).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text70_GetValue_End));
        }

        /// <summary>
        /// Installs Text150_GetValue_End, which subtracts the GroupHeaderBand8 "-" sum from the "+"
        /// sum.
        /// </summary>
        public void GroupHeaderBand8__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text150).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text150_GetValue_End));
        }

        public void GroupHeaderBand3__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text88).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text88_GetValue_End));
        }

        /// <summary>
        /// Installs Text92_GetValue_End at the end of DataBand3, after all its rows have been
        /// added.
        /// </summary>
        public void DataBand3__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text92).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text92_GetValue_End));
        }

        /// <summary>
        /// Called for each rendered row of the group. It sends pretot into one of two accumulators
        /// depending on libro, and it feeds the count and quantity aggregates for every row.
        /// </summary>
        public void GroupHeaderBand2__Rendering(object sender, EventArgs e)
        {
            // The "+" and "-" tests are separate ifs rather than an if/else. Because libro holds a
            // single value, a row still matches at most one of them, and a row with any other
            // libro is counted in neither sum.
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text39_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text39_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }

            // The distinct key joins coddoc and numinv with "-". Example: rows with coddoc "FA"
            // and numinv "12" both produce "FA-12" and count once, so multi-line documents are
            // counted as one.
            Text28_CountDistinct.CalcItem((sp_venEstadistica_Analisis.coddoc + "-" + sp_venEstadistica_Analisis.numinv));
            // Every row's cantidad is added whatever its libro value, unlike the pretot sums
            // above.
            Text106_Sum.CalcItem(sp_venEstadistica_Analisis.cantidad);
        }

        /// <summary>
        /// Same libro-based split as GroupHeaderBand2 but only for Text27's two sums.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text27_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text27_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        public void DataBand2__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text69_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text69_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        /// <summary>
        /// One row pass feeds two pairs of sums. Text104, reset per Documentos group, and Text107,
        /// reset per Analisis group, each get the same row's pretot under the same libro rule.
        /// </summary>
        public void GroupHeaderAnalisis__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text104_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text104_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // The checks are repeated for Text107, so each "+" row adds its pretot to both
            // Text104_Sum1 and Text107_Sum1.
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text107_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text107_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        public void DataBand1__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text101_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text101_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        /// <summary>
        /// Each of the single-pair Rendering handlers from here down applies the same rule to its
        /// own text's accumulators.
        /// </summary>
        public void GroupHeaderBand6__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text138_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text138_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        public void GroupHeaderBand7__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text145_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text145_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        public void GroupHeaderBand5__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text139_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text139_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        public void DataBand4__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text142_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text142_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        /// <summary>
        /// Mirrors GroupHeaderBand2__Rendering for the Text67, Text70 and Text63 aggregates.
        /// </summary>
        public void GroupHeaderBand4__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text67_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text67_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // Same coddoc-numinv distinct key as Text28, counted within the GroupHeaderBand4
            // group.
            Text70_CountDistinct.CalcItem((sp_venEstadistica_Analisis.coddoc + "-" + sp_venEstadistica_Analisis.numinv));
            // Feeds the cantidad total that Text63_GetValue_End later formats.
            Text63_Sum.CalcItem(sp_venEstadistica_Analisis.cantidad);
        }

        /// <summary>
        /// Accumulates the row data that Text150_GetValue_End subtracts at the end of the group.
        /// </summary>
        public void GroupHeaderBand8__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text150_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text150_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        /// <summary>
        /// Accumulates into Text88_Sum1 and Text88_Sum2 for the GroupHeaderBand3 total.
        /// </summary>
        public void GroupHeaderBand3__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text88_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text88_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        /// <summary>
        /// Accumulates for the DataBand3 grand total read by Text92_GetValue_End. Its BeginRender
        /// handler resets these sums once when DataBand3 starts.
        /// </summary>
        public void DataBand3__Rendering(object sender, EventArgs e)
        {
            if ((sp_venEstadistica_Analisis.libro == "+"))
            {
                Text92_Sum1.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-"))
            {
                Text92_Sum2.CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }

        /// <summary>
        /// At the end of the ReportWordsToEnd band, points Text2, Text51, Text94 and Text16 at
        /// their end delegates. This file has no BeginRender or Rendering handler for them.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text2).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text2_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text51).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text51_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text94).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text94_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)Text16).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text16_GetValue_End));
        }
    }
}
