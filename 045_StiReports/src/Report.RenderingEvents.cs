/*
 * Accumulates running totals for a Stimulsoft report as its bands render, then rebinds four text
 * boxes when rendering ends. Each band handler reads the current row of the
 * sp_venEstadistica_Analisis data source and passes column values to aggregate services held in
 * fields. Most of these services come in _Sum1/_Sum2 pairs split by the row's libro flag: _Sum1
 * receives only rows marked "+" and _Sum2 only rows marked "-". A few count-distinct and
 * max-string services take every row whatever its flag. All handlers share the data source field
 * and the aggregate fields, so those fields must hold instances before any band renders, or the
 * casts in the handlers yield null and the calls throw.
 */
using System;
using System.Collections.Generic;
using System.Drawing.Drawing2D;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Base.Drawing;

namespace StiReports
{
    /// <summary>
    /// Отчет.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        #region Fields
        /// <summary>
        /// Text components whose content ReportWordsToEnd__EndRender replaces at the end of
        /// rendering. The others are Text3, Text119 and Text17. That handler casts each one with
        /// as, so the field must hold a StiSimpleText or the call throws.
        /// </summary>
        public Stimulsoft.Report.Components.StiText Text39;
        public Stimulsoft.Report.Components.StiText Text3;
        /// <summary>
        /// Each numbered text has a _Sum1/_Sum2 pair of decimal sums kept apart by libro. For rows
        /// with pretot 100 (+), 30 (-) and 50 (+), Text50_Sum1 ends at 150 and Text50_Sum2 ends at
        /// 30. Nothing here nets the two against each other.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text50_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text50_Sum2;
        /// <summary>
        /// Count-distinct service fed numinv on every call of GroupHeaderBand2__Rendering, with no
        /// libro filter. A numinv value seen before does not raise its count.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiCountDistinctFunctionService Text20_CountDistinct;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text19_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text19_Sum2;
        /// <summary>
        /// Max-string service fed abruni on every call of GroupHeaderBand7__Rendering. It keeps the
        /// greatest string it has seen under the service's own comparison.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiMaxStrFunctionService Text68_MaxStr;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text151_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text151_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text52_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text52_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text61_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text61_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text152_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text152_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text153_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text153_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text54_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text54_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text66_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text66_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text154_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text154_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text161_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text161_Sum2;
        /// <summary>
        /// Another of the four texts rebound at end of render. It has no aggregate pair declared
        /// beside it.
        /// </summary>
        public Stimulsoft.Report.Components.StiText Text119;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text156_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text156_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text144_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text144_Sum2;
        /// <summary>
        /// Count-distinct service fed in GroupHeaderBand10__Rendering with the result of numinv
        /// &amp; coddoc, not with numinv alone. Its distinctness is therefore judged on that
        /// combined value.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiCountDistinctFunctionService Text145_CountDistinct;
        /// <summary>
        /// Max-string service over abruni, fed in GroupHeaderBand10__Rendering on every row next to
        /// that band's libro-split sums.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiMaxStrFunctionService Text90_MaxStr;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text139_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text139_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text146_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text146_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text170_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text170_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text173_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text173_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text176_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text176_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text160_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text160_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text171_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text171_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text174_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text174_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text177_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text177_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text164_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text164_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text172_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text172_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text175_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text175_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text178_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text178_Sum2;
        /// <summary>
        /// Last of the four text components set by ReportWordsToEnd__EndRender.
        /// </summary>
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text115_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text115_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text48_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text48_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text55_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text55_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text111_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text111_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text112_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text112_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text117_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text117_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text56_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text56_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text57_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text57_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text113_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text113_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text125_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text125_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text105_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text105_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text59_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text59_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text60_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text60_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text129_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text129_Sum2;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text130_Sum1;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text130_Sum2;

        /// <summary>
        /// Data source every handler reads from. The columns libro, pretot, preuni, cantidad,
        /// descuentoglobal, pretotDescGlobal, numinv, coddoc and abruni of its current row supply
        /// every value passed to the aggregates. Whatever row it holds when a band fires is the row
        /// that gets counted.
        /// </summary>
        public sp_venEstadistica_AnalisisDataSource sp_venEstadistica_Analisis;
        #endregion

        #region  Events

        /// <summary>
        /// Feeds this group header's aggregates: pretot, cantidad, descuentoglobal and
        /// pretotDescGlobal each go into the "+" or "-" member of their pair, and numinv goes
        /// unfiltered into a count-distinct. The four pairs are Text50, Text19, Text150 and
        /// Text151.
        /// </summary>
        public  void GroupHeaderBand2__Rendering(object sender, EventArgs e)
        {
            // The == test is an ordinal, case-sensitive string match. A libro that is null, empty,
            // " +" or any other value fails both tests, so that row adds to no sum, though it
            // still reaches the count-distinct below.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text50_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // These are separate ifs rather than else-if. That does no harm, since one string
            // cannot equal both "+" and "-", so at most one member of each pair is fed per call.
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text50_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            (Text20_CountDistinct as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.numinv);
            // cantidad is split the same way into Text19's pair. A "-" row with cantidad 4 raises
            // only Text19_Sum2, by 4.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text19_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text19_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // descuentoglobal goes to Text150's pair. Each block feeds its own service, so
            // reordering the blocks changes no total.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text150_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text150_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretotDescGlobal goes to Text151's pair, the last of the four sums this header
            // keeps.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text151_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text151_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
        }
        
        /// <summary>
        /// The only aggregate for this band is the max-string over abruni, taken from every row
        /// whatever its libro.
        /// </summary>
        public  void GroupHeaderBand7__Rendering(object sender, EventArgs e)
        {
            (Text68_MaxStr as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.abruni);
        }
        
        /// <summary>
        /// Uses the same four columns as GroupHeaderBand2__Rendering, but fills Text52, Text61,
        /// Text152 and Text153 in a different column order. It has no count-distinct.
        /// </summary>
        public  void GroupHeaderBand1__Rendering(object sender, EventArgs e)
        {
            // pretotDescGlobal is fed first here. A "+" row with pretotDescGlobal 80 adds 80 to
            // Text52_Sum1 and leaves Text52_Sum2 unchanged.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text52_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text52_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            // cantidad goes to Text61's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text61_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text61_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // descuentoglobal goes to Text152's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text152_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text152_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretot comes last in this handler. Text153_Sum1 and Text153_Sum2 keep separate
            // running totals.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text153_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text153_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }
        
        /// <summary>
        /// Fires each time this data band renders. It splits pretotDescGlobal, cantidad,
        /// descuentoglobal and pretot by libro into the Text54, Text66, Text154 and Text161 pairs.
        /// It follows the same column order as GroupHeaderBand1__Rendering.
        /// </summary>
        public  void DataBand1__Rendering(object sender, EventArgs e)
        {
            // A "+" row feeds Text54_Sum1 with pretotDescGlobal.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text54_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text54_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            // cantidad feeds Text66's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text66_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text66_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // descuentoglobal feeds Text154's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text154_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text154_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretot feeds Text161's pair. A "-" row with pretot 25 raises only Text161_Sum2, by
            // 25.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text161_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text161_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
        }
        
        /// <summary>
        /// Does the most work of any handler. Besides the libro-split sums of pretot (Text156),
        /// cantidad (Text144), descuentoglobal (Text139) and pretotDescGlobal (Text146), it feeds
        /// every row to two services. Text145_CountDistinct takes numinv &amp; coddoc and
        /// Text90_MaxStr takes abruni, with no flag check.
        /// </summary>
        public  void GroupHeaderBand10__Rendering(object sender, EventArgs e)
        {
            // pretot goes to Text156's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text156_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text156_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // cantidad goes to Text144's pair. The unfiltered count-distinct and max-string calls
            // follow this block.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text144_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text144_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            (Text145_CountDistinct as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem((sp_venEstadistica_Analisis.numinv 
                        & sp_venEstadistica_Analisis.coddoc));
            (Text90_MaxStr as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.abruni);
            // descuentoglobal goes to Text139's pair. A row whose libro is neither flag still
            // reached the two unfiltered services above.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text139_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text139_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretotDescGlobal goes to Text146's pair, closing this handler.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text146_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text146_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
        }
        
        /// <summary>
        /// Fills the Text158, Text170, Text173 and Text176 pairs from pretotDescGlobal, cantidad,
        /// pretot and descuentoglobal in that order. The next two handlers repeat this column order
        /// with their own texts; for example pretot goes to Text173 here, Text174 in
        /// GroupHeaderBand8 and Text175 in DataBand4.
        /// </summary>
        public  void GroupHeaderBand9__Rendering(object sender, EventArgs e)
        {
            // pretotDescGlobal goes to Text158's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text158_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text158_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            // cantidad goes to Text170's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text170_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text170_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // pretot goes to Text173's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text173_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text173_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // descuentoglobal goes to Text176's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text176_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text176_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
        }
        
        /// <summary>
        /// Same column order as GroupHeaderBand9__Rendering, into the Text160, Text171, Text174 and
        /// Text177 pairs.
        /// </summary>
        public  void GroupHeaderBand8__Rendering(object sender, EventArgs e)
        {
            // pretotDescGlobal goes to Text160's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text160_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text160_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            // cantidad goes to Text171's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text171_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text171_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // pretot goes to Text174's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text174_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text174_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // descuentoglobal goes to Text177's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text177_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text177_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
        }
        
        /// <summary>
        /// Data band counterpart of the two group headers above. It fills the Text164, Text172,
        /// Text175 and Text178 pairs from pretotDescGlobal, cantidad, pretot and descuentoglobal.
        /// </summary>
        public  void DataBand4__Rendering(object sender, EventArgs e)
        {
            // pretotDescGlobal goes to Text164's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text164_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text164_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            // cantidad goes to Text172's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text172_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text172_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // pretot goes to Text175's pair. For rows with pretot 10 (+), 10 (+) and 5 (-),
            // Text175_Sum1 reaches 20 and Text175_Sum2 reaches 5.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text175_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text175_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // descuentoglobal goes to Text178's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text178_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text178_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
        }
        
        /// <summary>
        /// Unlike the handlers above, this one and the next two also split preuni by libro, giving
        /// five pairs. The pairs are pretot to Text115, preuni to Text48, cantidad to Text55,
        /// descuentoglobal to Text111 and pretotDescGlobal to Text112.
        /// </summary>
        public  void GroupHeaderBand4__Rendering(object sender, EventArgs e)
        {
            // pretot goes to Text115's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text115_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text115_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // preuni is summed like the other columns, so two "+" rows with preuni 3 and 7 put 10
            // into Text48_Sum1.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text48_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.preuni);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text48_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.preuni);
            }
            // cantidad goes to Text55's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text55_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text55_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // descuentoglobal goes to Text111's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text111_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text111_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretotDescGlobal goes to Text112's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text112_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text112_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
        }
        
        /// <summary>
        /// Same five columns and order as GroupHeaderBand4__Rendering, into the Text117, Text56,
        /// Text57, Text113 and Text125 pairs.
        /// </summary>
        public  void GroupHeaderBand3__Rendering(object sender, EventArgs e)
        {
            // pretot goes to Text117's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text117_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text117_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // preuni goes to Text56's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text56_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.preuni);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text56_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.preuni);
            }
            // cantidad goes to Text57's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text57_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text57_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // descuentoglobal goes to Text113's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text113_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text113_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretotDescGlobal goes to Text125's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text125_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text125_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
        }
        
        /// <summary>
        /// Data band form of the five-column split. It fills the Text105, Text59, Text60, Text129
        /// and Text130 pairs in the same order as the two group headers above.
        /// </summary>
        public  void DataBand3__Rendering(object sender, EventArgs e)
        {
            // pretot goes to Text105's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text105_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text105_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretot);
            }
            // preuni goes to Text59's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text59_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.preuni);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text59_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.preuni);
            }
            // cantidad goes to Text60's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text60_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text60_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.cantidad);
            }
            // descuentoglobal goes to Text129's pair.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text129_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text129_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.descuentoglobal);
            }
            // pretotDescGlobal goes to Text130's pair. As everywhere in this file, a libro other
            // than "+" or "-" leaves both members unchanged.
            if ((sp_venEstadistica_Analisis.libro == "+")) {
                (Text130_Sum1 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
            if ((sp_venEstadistica_Analisis.libro == "-")) {
                (Text130_Sum2 as Stimulsoft.Report.Dictionary.StiAggregateFunctionService).CalcItem(sp_venEstadistica_Analisis.pretotDescGlobal);
            }
        }
        
        /// <summary>
        /// Runs when report rendering ends, after the band handlers above have fed their
        /// aggregates. For each of the four texts it wraps the matching _GetValue_End method in a
        /// StiGetValue delegate and passes it to SetText. Each as cast yields null if the field is
        /// not a StiSimpleText, and the call on it then throws.
        /// </summary>
        public  void ReportWordsToEnd__EndRender(object sender, EventArgs e)
        {
            (Text39 as Stimulsoft.Report.Components.StiSimpleText).SetText(new Stimulsoft.Report.Components.StiGetValue(Text39_GetValue_End));
            (Text3 as Stimulsoft.Report.Components.StiSimpleText).SetText(new Stimulsoft.Report.Components.StiGetValue(Text3_GetValue_End));
            (Text119 as Stimulsoft.Report.Components.StiSimpleText).SetText(new Stimulsoft.Report.Components.StiGetValue(Text119_GetValue_End));
            (Text17 as Stimulsoft.Report.Components.StiSimpleText).SetText(new Stimulsoft.Report.Components.StiGetValue(Text17_GetValue_End));
        }
        #endregion
    }
}
