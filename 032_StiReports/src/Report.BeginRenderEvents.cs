/*
 * Resets and then fills in running totals for a Stimulsoft report, as render handlers on a partial
 * Report class derived from StiReport. The begin-render handlers each pair an aggregate service
 * with the text component that shows it. For each pair they call Init on the aggregate and blank
 * the text, so the band's new pass starts accumulating from nothing. The end-render handlers give
 * each text component a StiGetValue delegate built from a matching end-value method, so the value
 * shown is produced when the delegate runs rather than at the call. The handlers share only the
 * report's component and aggregate fields.
 */
#region StiGenerator Script
#pragma warning disable CS1591

namespace StiReports
{
    using System;
    using System.Windows.Forms;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Has the EventHandler shape but reads neither sender nor e. Each pair of lines restarts
        /// one aggregate and then empties the text that shows it, so a new group starts its sums
        /// fresh instead of carrying the last group's totals. For example, if one group summed to
        /// 40 and the next group's rows add up to 25, leaving out Init would show 65 rather than
        /// 25. Text275 has two aggregates (Sum1, Sum2), and Text177 and Text175 have three each
        /// (Sum1 to Sum3). Every one is restarted, and blanking the same text more than once leaves
        /// it empty.
        /// </summary>
        public void GroupHeaderBand11__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text269_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text269).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text270_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text270).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text272_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text272).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text273_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text273).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text274_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text274).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text275_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text275).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text275_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text275).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text177_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text177).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text177_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text177).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text177_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text177).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text175_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text175).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text175_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text175).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text175_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text175).TextValue = "";
		}
		
        /// <summary>
        /// Uses the same reset pattern as the band 11 handler, over its own set of texts. Every
        /// cast is a hard cast. A field whose object is not an StiAggregateFunctionService or
        /// StiSimpleText throws InvalidCastException. A null field passes the cast but throws
        /// NullReferenceException on Init or on the TextValue assignment, which skips every reset
        /// after it in this handler. Text283 has two aggregates, and Text35 and Text288 have three
        /// each. An aggregate added to any of these texts needs its own Init line here, or it keeps
        /// accumulating from one group into the next.
        /// </summary>
        public void GroupHeaderBand10__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text277_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text277).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text278_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text278).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text280_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text280).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text281_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text281).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text282_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text282).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text283_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text283).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text283_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text283).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text35_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text35).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text35_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text35).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text35_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text35).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text288_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text288).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text288_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text288).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text288_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text288).TextValue = "";
		}
		
        /// <summary>
        /// Restarts thirteen aggregates that feed eight texts: five with one sum each, Text299 with
        /// two, and Text295 and Text300 with three each. Each pair touches only its own aggregate
        /// and text, apart from the repeated blanking of a text that has several sums. So the mixed
        /// numbering order, with Text297 ahead of Text296 and Text298, has no effect on the result.
        /// The reset has to run before the group's rows are accumulated. An Init placed after them
        /// would throw away the values already gathered for this group.
        /// </summary>
        public void GroupHeaderBand13__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text293_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text293).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text294_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text294).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text297_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text297).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text299_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text299).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text299_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text299).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text296_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text296).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text298_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text298).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text295_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text295).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text295_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text295).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text295_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text295).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text300_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text300).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text300_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text300).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text300_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text300).TextValue = "";
		}
		
        /// <summary>
        /// Sits on a data band, unlike the group-header handlers around it, so the reset runs each
        /// time that data band begins rendering. Totals shown by these texts cover only what
        /// accumulates after that point. The handler restarts thirteen aggregates behind eight
        /// texts. Text304, Text305, Text307, Text308 and Text309 have one sum each, Text310 has
        /// two, and Text311 and Text313 have three. Blanking a text right after its Init keeps a
        /// stale value from the previous pass from showing if the text is drawn before a new value
        /// is set.
        /// </summary>
        public void DataBand5__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text304_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text304).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text305_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text305).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text307_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text307).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text308_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text308).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text309_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text309).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text310_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text310).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text310_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text310).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text311_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text311).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text311_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text311).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text311_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text311).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text313_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text313).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text313_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text313).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text313_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text313).TextValue = "";
		}
		
        /// <summary>
        /// This is the largest reset in the class. It covers sixteen aggregates across nine texts,
        /// Text335 to Text343. Text335 to Text338 and Text340 have one sum each, Text339 has two,
        /// and Text341, Text342 and Text343 have three each. Removing any single Init line lets
        /// that sum keep growing across groups, while its text is still blanked. The wrong figure
        /// would then show up only once the text is filled in again later.
        /// </summary>
        public void GroupHeaderBand17__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text335_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text335).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text336_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text336).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text337_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text337).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text338_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text338).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text339_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text339).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text339_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text339).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text340_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text340).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text341_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text341).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text341_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text341).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text341_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text341).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text342_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text342).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text342_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text342).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text342_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text342).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text343_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text343).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text343_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text343).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text343_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text343).TextValue = "";
		}
		
        /// <summary>
        /// Follows the same layout as the band 15 handler: five single-sum texts, Text363 to
        /// Text367, then Text368 with two sums and Text369 and Text370 with three each. That makes
        /// thirteen Init calls across eight texts. Each Init comes before the blanking of its own
        /// text, and the pairs are independent of each other. A new aggregate only needs its own
        /// Init and TextValue pair appended here, and needs no particular position in the list.
        /// </summary>
        public void GroupHeaderBand16__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text363_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text363).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text364_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text364).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text365_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text365).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text366_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text366).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text367_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text367).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text368_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text368).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text368_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text368).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text369_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text369).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text369_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text369).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text369_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text369).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text370_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text370).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text370_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text370).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text370_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text370).TextValue = "";
		}
		
        /// <summary>
        /// Restarts thirteen aggregates for eight texts. Text372 to Text376 have one sum each,
        /// Text377 has two, and Text378 and Text379 have three each. Because every text is set to
        /// an empty string rather than left as it was, a group that has no rows still starts with
        /// blank totals rather than the figures from the group before. The cast to StiSimpleText is
        /// what gives access to TextValue here, so each of these fields must hold a component of
        /// that type at runtime.
        /// </summary>
        public void GroupHeaderBand15__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text372_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text372).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text373_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text373).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text374_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text374).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text375_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text375).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text376_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text376).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text377_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text377).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text377_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text377).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text378_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text378).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text378_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text378).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text378_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text378).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text379_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text379).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text379_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text379).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text379_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text379).TextValue = "";
		}
		
        /// <summary>
        /// Resets thirteen aggregates behind eight texts, Text381 to Text388. Text381, Text382,
        /// Text383, Text385 and Text386 have one sum each, Text384 has two, and Text387 and Text388
        /// have three each. Unlike the other group-header handlers, the single-sum texts are split
        /// around the two-sum one. Since each pair touches only its own objects, that ordering has
        /// no effect. What matters is that every aggregate listed for these texts is restarted
        /// before this group's rows come through.
        /// </summary>
        public void GroupHeaderBand14__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text381_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text381).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text382_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text382).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text383_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text383).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text384_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text384).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text384_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text384).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text385_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text385).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text386_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text386).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text387_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text387).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text387_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text387).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text387_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text387).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text388_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text388).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text388_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text388).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text388_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text388).TextValue = "";
		}
		
        /// <summary>
        /// Runs each time this data band begins rendering and restarts thirteen aggregates feeding
        /// eight texts. Text390 to Text394 have one sum each, Text395 has two, and Text396 and
        /// Text397 have three each. As with the other data-band reset, the totals shown reflect
        /// only what accumulates after this handler runs. Whatever happened earlier in the report
        /// is dropped by the Init calls, and each affected text is emptied along with its sums.
        /// </summary>
        public void DataBand6__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text390_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text390).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text391_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text391).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text392_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text392).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text393_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text393).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text394_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text394).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text395_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text395).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text395_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text395).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text396_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text396).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text396_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text396).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text396_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text396).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text397_Sum1).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text397).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text397_Sum2).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text397).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text397_Sum3).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text397).TextValue = "";
		}
        
        /// <summary>
        /// Wraps each text's matching GetValue_End method in a StiGetValue delegate and passes it
        /// to SetText. The text is therefore not fixed here; it comes from the delegate when the
        /// delegate is invoked. This lets a text show a value that is only final once the band has
        /// rendered, rather than one read at the moment this call is made. Eight texts are set in a
        /// fixed list. Each delegate is bound to this report instance, so it reads whatever state
        /// that instance holds when it runs. Neither sender nor e is read.
        /// </summary>
        public void GroupHeaderBand6__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text137).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text137_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text146).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text146_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text25).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text25_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text24).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text24_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text23).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text23_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text22).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text22_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text21).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text21_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text19).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text19_GetValue_End));
		}
        
        /// <summary>
        /// Sets ten texts, the largest of the end-render lists, each through a delegate bound to
        /// its own GetValue_End method. A text left out of this list keeps whatever it had been
        /// given before. Each method named here must exist with a signature matching StiGetValue,
        /// or the method-group conversion in the delegate construction will not compile. The order
        /// of the calls does not matter, since each one only attaches a delegate and evaluates
        /// nothing itself.
        /// </summary>
        public void GroupHeaderBand5__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text69).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text69_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text57).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text57_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text301).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text301_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text107).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text107_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text286).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text286_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text111).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text111_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text110).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text110_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text109).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text109_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text108).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text108_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text70).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text70_GetValue_End));
		}
        
        /// <summary>
        /// Handles end-render for a data band and attaches end-value delegates to eight texts.
        /// Because SetText receives a delegate rather than a string, no value is computed inside
        /// this handler. A GetValue_End method that throws will fail later, where the delegate is
        /// invoked, not in this handler. Any component whose field is null throws
        /// NullReferenceException here on the SetText call, which skips the calls listed after it.
        /// </summary>
        public void DataBand4__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text114).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text114_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text119).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text119_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text287).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text287_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text144).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text144_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text136).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text136_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text121).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text121_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text120).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text120_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text117).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text117_GetValue_End));
		}
        
        /// <summary>
        /// Attaches end-value delegates to seven texts of this group header, from Text72 to Text78
        /// except Text71. Each StiGetValue wraps the GetValue_End method that carries the same text
        /// number. Swapping the methods between two lines would make each text show the other's
        /// value, because nothing here checks that the pairing is correct. Neither event parameter
        /// is read.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text72).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text72_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text74).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text74_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text78).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text78_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text77).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text77_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text76).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text76_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text75).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text75_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text73).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text73_GetValue_End));
		}
        
        /// <summary>
        /// Finishes the data band by attaching end-value delegates to seven texts, Text148 to
        /// Text154. Like the other end-render handlers, it only wires up delegates. The values
        /// those texts display come from their GetValue_End methods when the delegates are invoked,
        /// not from anything computed in this handler.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text148).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text148_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text154).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text154_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text153).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text153_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text152).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text152_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text151).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text151_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text150).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text150_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text149).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text149_GetValue_End));
		}
	}
}

#pragma warning restore CS1591
#endregion StiGenerator Script
