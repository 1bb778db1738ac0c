// Handlers that the other files of this folder subscribe or call and that none of them holds: the
// BeginRender handlers that reset the totals of twelve bands (the sums their Rendering handlers
// feed), and, for the totals, percentages and page numbers resolved at the end of the render, the
// GetValue handler that defers the text and the GetValue_End method that gives its final value.
// Each is written after the same total of another band or page of this report (same columns in
// the same order), with its own band and sums.
namespace StiReports
{
    using System;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;

    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Resets and finishes the running totals of one report's bands over the precioventa,
        /// totalcosto, descuento, cantidad, pretot, costo and MARGEN columns. A BeginRender handler
        /// calls Init on every aggregate its band owns and blanks the matching text, so sums
        /// gathered afterwards start from zero for that pass of the band. Each total then has two
        /// halves: the __GetValue handler puts an expression string into e.Value and sets
        /// StoreToPrinted, and the _GetValue_End method reads the aggregate fields named after the
        /// text (TextN_Sum, or TextN_Sum1 to Sum4), converts them to decimal, combines them and
        /// formats the result. The end methods never read the expression string, so the string and
        /// the arithmetic have to be kept in step by hand. Renaming a text means renaming its
        /// handlers and aggregate fields together.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text148_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text148).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text149_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text149).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text150_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text150).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text150_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text150_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text150_Sum4).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text151_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text151).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text152_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text152).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text153_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text153).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text154_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text154).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text154_Sum2).Init();
        }

        /// <summary>
        /// Same reset for DataBand2. Text158 owns four aggregates but only one text, so its text is
        /// blanked once while all four sums get Init; an aggregate left out here would carry its
        /// sum from the previous pass of the band into the next.
        /// </summary>
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text156_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text156).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text157_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text157).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text158).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text158_Sum4).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text159_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text159).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text160_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text160).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text161_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text161).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text162_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text162).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text162_Sum2).Init();
        }

        /// <summary>
        /// Prepares the aggregates read by Text218_GetValue_End through Text224_GetValue_End and by
        /// Text292_GetValue_End. All four Text292 sums must be reset, because its end method reads
        /// all four whatever Calculo is.
        /// </summary>
        public void DataBand3__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text218_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text218).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text219_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text219).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text221_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text221).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text222_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text222).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text223_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text223).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text224_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text224).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text292_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text292).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text292_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text292_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text292_Sum4).Init();
        }

        /// <summary>
        /// Reset for DataBand4, whose end methods are Text114, Text117, Text120, Text121, Text136,
        /// Text144 and Text287 below. Text144 keeps two aggregates because its value is one sum
        /// minus another; Text119 keeps four under one text.
        /// </summary>
        public void DataBand4__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text114_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text114).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text117_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text117).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text120_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text120).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text121_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text121).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text136_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text136).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text144_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text144).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text144_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text287_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text287).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text119_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text119).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text119_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text119_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text119_Sum4).Init();
        }

        /// <summary>
        /// Because this runs when GroupHeaderBand1 begins rendering, its totals restart whenever
        /// that header is rendered again, so they cover one pass of the band's rows rather than the
        /// whole report.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text72_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text72).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text73_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text73).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text75_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text75).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text76_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text76).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text77_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text77).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text78_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text78).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text74_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text74).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text74_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text74_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text74_Sum4).Init();
        }

        /// <summary>
        /// Widest reset in this group of handlers. Text216 and Text243 carry the same cantidad
        /// expression over GroupHeaderBand12, yet each reads its own aggregate, so both fields need
        /// Init here; Text237, Text174 and Text341 own three aggregates each.
        /// </summary>
        public void GroupHeaderBand12__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text243_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text243).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text216_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text216).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text245_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text245).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text246_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text246).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text247_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text247).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text248_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text248).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text248_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text244_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text244).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text249_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text249).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text249_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text249_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text237_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text237).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text237_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text237_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text174_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text174).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text174_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text174_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text51_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text51).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text341_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text341).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text341_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text341_Sum3).Init();
        }

        /// <summary>
        /// Reset for GroupHeaderBand2: six single-sum texts and Text412 with four aggregates, each
        /// text blanked once after its first Init.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text405_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text405).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text406_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text406).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text407_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text407).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text408_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text408).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text409_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text409).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text410_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text410).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text412).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text412_Sum4).Init();
        }

        /// <summary>
        /// Reset for GroupHeaderBand3. Text138 owns four aggregates and Text142 two; the extra
        /// aggregates have no text of their own, so they appear as Init calls with no TextValue
        /// line after them.
        /// </summary>
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text122_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text122).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text124_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text124).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text138).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum4).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text139_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text139).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text140_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text140).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text141_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text141).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text142).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum2).Init();
        }

        /// <summary>
        /// Pairs with the end methods of Text209, Text210, Text212 to Text215 and Text232 further
        /// down. Text215 reads two sums (a difference) and Text232 reads four (two ratios),
        /// matching the Init calls here.
        /// </summary>
        public void GroupHeaderBand4__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text209_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text209).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text210_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text210).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text212_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text212).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text213_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text213).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text214_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text214).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text215_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text215).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text215_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text232_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text232).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text232_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text232_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text232_Sum4).Init();
        }

        /// <summary>
        /// Reset for GroupHeaderBand5. Text107 needs four aggregates for its two Calculo ratios,
        /// and Text301 needs three: precioventa minus totalcosto, divided by precioventa again.
        /// </summary>
        public void GroupHeaderBand5__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text69_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text69).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text70_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text70).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text108_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text108).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text109_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text109).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text110_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text110).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text111_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text111).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text111_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text286_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text286).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text107_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text107).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text107_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text107_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text107_Sum4).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text301_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text301).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text301_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text301_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text57_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text57).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text57_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text57_Sum3).Init();
        }

        /// <summary>
        /// Reset for GroupHeaderBand8. The aggregates of Text211, whose percentage is computed over
        /// this band, are reset here, so its ratio restarts with each new pass of GroupHeaderBand8.
        /// </summary>
        public void GroupHeaderBand8__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text271_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text271).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text271_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text271_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text201_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text201).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text202_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text202).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text204_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text204).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text205_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text205).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text206_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text206).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text207_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text207).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text211_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text211).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text211_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text211_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text211_Sum4).Init();
        }

        /// <summary>
        /// Reset for GroupHeaderBand9, whose end methods shown below are Text291, Text302 and
        /// Text312. Text181 owns four aggregates under one text.
        /// </summary>
        public void GroupHeaderBand9__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text176_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text176).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text179_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text179).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text180_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text180).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum1).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text181).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum2).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum3).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text181_Sum4).Init();
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text291_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text291).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text302_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text302).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text312_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text312).TextValue = "";
        }

        /// <summary>
        /// Deferred totalcosto total over GroupHeaderBand6; the printed number comes from
        /// Text19_GetValue_End.
        /// </summary>
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text19_GetValue_End does not read this string; it recomputes the value from
            // Text19_Sum, so editing the expression alone would not change what is printed.
            e.Value = "#%#{Sum(GroupHeaderBand6,sp_venMargenVentas.totalcosto)}";
            // Setting StoreToPrinted keeps the deferred value with the printed component, where
            // the end-of-render pass can replace it.
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Runs once the band's rows have been summed. It reads Text19_Sum, converts it to Decimal
        /// and passes it through CheckExcelValue before Text19's TextFormat turns it into the final
        /// text.
        /// </summary>
        public string Text19_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ChangeType returns object, so the explicit (Decimal) cast unboxes it; the value is
            // boxed back to object for CheckExcelValue.
            return this.Text19.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text19_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Percentage cell for GroupHeaderBand6 whose formula is chosen by Calculo.
        /// </summary>
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Two alternatives, each formatted as a percent with two decimals: with Calculo 0,
            // totalcosto over precioventa; with Calculo 1, MARGEN over precioventa. The trailing
            // line break inside the string is matched by the "\r\n" the end method appends.
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand6, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand6, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand6, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand6, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Sum1 and Sum2 form the Calculo 0 ratio and Sum3 and Sum4 the Calculo 1 ratio, in the
        /// order the sums appear in the expression. Example: totalcosto 750, precioventa 1000,
        /// Calculo 0 gives 0.75, which "{0:0.00%}" shows as 75.00%; the decimal separator follows
        /// the current culture.
        /// </summary>
        public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // C# evaluates every argument before Switch is called, so both ratios are computed
            // whatever Calculo is. An empty group leaves the precioventa sums at 0, and decimal
            // division by 0 throws DivideByZeroException before Switch runs.
            return this.Text21.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text21_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text21_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text21_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text21_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Deferred descuento total over GroupHeaderBand6.
        /// </summary>
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand6,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Unlike the other single sums, the descuento total goes through the report's
        /// ToString(sender, value, true) overload instead of Text22.TextFormat.Format with
        /// CheckExcelValue. Text108, Text120, Text204, Text212, Text221, Text245 and Text302 follow
        /// the same path.
        /// </summary>
        public string Text22_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text22_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred cantidad total over GroupHeaderBand6.
        /// </summary>
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand6,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text23_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // The quantity is converted to Decimal like the money sums, so a count of 12 reaches
            // TextFormat as 12m and its display depends on Text23's format.
            return this.Text23.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text23_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred pretot total over GroupHeaderBand6.
        /// </summary>
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand6,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text24.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text24_Sum.GetValue(), typeof(Decimal), true)));
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The line breaks inside the braces belong only to the expression text; the end method
            // computes the same precioventa minus totalcosto without them.
            e.Value = "#%#{\r\nSum(GroupHeaderBand6,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand6,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Each aggregate is converted separately and then subtracted. Example: Sum1 (precioventa)
        /// 1000 and Sum2 (totalcosto) 750 give 250; if cost exceeds price the result is negative,
        /// for instance 900 − 1000 = −100.
        /// </summary>
        public string Text25_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text25.TextFormat.Format(this.CheckExcelValue((object)sender, (object)((Decimal)StiReport.ChangeType(this.Text25_Sum1.GetValue(), typeof(Decimal), true) - (Decimal)StiReport.ChangeType(this.Text25_Sum2.GetValue(), typeof(Decimal), true))));
        }

        /// <summary>
        /// Deferred precioventa total over GroupHeaderBand5; Text69_Sum is reset by
        /// GroupHeaderBand5__BeginRender, so the value covers one pass of that band.
        /// </summary>
        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand5,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text69_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text69.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text69_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred totalcosto total over GroupHeaderBand5, reset with the band's other sums.
        /// </summary>
        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand5,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text70_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text70.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text70_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Page indicator, deferred like the totals.
        /// </summary>
        public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // PageNofM needs the total page count, which is known only once the whole report is
            // laid out; this is why the text is resolved at the end of the render rather than when
            // the component is first rendered.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// There is no aggregate here: the end method reads the PageNofM property itself, so no
        /// Text93_Sum appears in any BeginRender handler.
        /// </summary>
        public string Text93_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text93.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)this.PageNofM));
        }

        /// <summary>
        /// Calculo-dependent percentage over GroupHeaderBand5, built like Text21 but over a
        /// different band.
        /// </summary>
        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand5, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand5, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand5, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand5, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Example with Calculo 1: Sum3 (MARGEN) 250 and Sum4 (precioventa) 1000 give 0.25, shown
        /// as 25.00% followed by "\r\n". With Calculo 0 the cost ratio from Sum1 and Sum2 is used
        /// instead.
        /// </summary>
        public string Text107_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Both ratios are evaluated before Switch runs, as in Text21_GetValue_End, so all four
            // Text107 aggregates must hold sums.
            return this.Text107.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text107_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text107_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text107_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text107_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Deferred descuento total over GroupHeaderBand5.
        /// </summary>
        public void Text108__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand5,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text108_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Takes the ToString path of the descuento totals, not the TextFormat path.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text108_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred cantidad total over GroupHeaderBand5.
        /// </summary>
        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand5,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text109_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text109.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text109_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred pretot total over GroupHeaderBand5.
        /// </summary>
        public void Text110__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand5,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text110_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text110.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text110_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Margin shown as precioventa minus totalcosto over GroupHeaderBand5.
        /// </summary>
        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand5,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand5,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text111_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text111_Sum1 and Text111_Sum2; both are reset together in
            // GroupHeaderBand5__BeginRender, so the two halves always come from the same pass of
            // the band.
            return this.Text111.TextFormat.Format(this.CheckExcelValue((object)sender, (object)((Decimal)StiReport.ChangeType(this.Text111_Sum1.GetValue(), typeof(Decimal), true) - (Decimal)StiReport.ChangeType(this.Text111_Sum2.GetValue(), typeof(Decimal), true))));
        }

        /// <summary>
        /// Deferred precioventa total over DataBand4, reset by DataBand4__BeginRender.
        /// </summary>
        public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand4,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text114_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text114.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text114_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred totalcosto total over DataBand4.
        /// </summary>
        public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand4,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text117_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text117.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text117_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred descuento total over DataBand4.
        /// </summary>
        public void Text120__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand4,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text120_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Descuento goes through the ToString overload like the other discount totals.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text120_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred cantidad total over DataBand4.
        /// </summary>
        public void Text121__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand4,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text121_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text121.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text121_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred pretot total over DataBand4.
        /// </summary>
        public void Text136__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand4,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text136_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text136.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text136_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred precioventa total over GroupHeaderBand6, the same band as Text19 to Text25.
        /// </summary>
        public void Text137__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand6,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text137_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text137.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text137_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Margin as precioventa minus totalcosto over DataBand4, matching Text144's two Init calls
        /// in DataBand4__BeginRender.
        /// </summary>
        public void Text144__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(DataBand4,sp_venMargenVentas.precioventa)\r\n-\r\nSum(DataBand4,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text144_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Example: Sum1 1200 minus Sum2 900 gives 300, then formatted by Text144's TextFormat.
            return this.Text144.TextFormat.Format(this.CheckExcelValue((object)sender, (object)((Decimal)StiReport.ChangeType(this.Text144_Sum1.GetValue(), typeof(Decimal), true) - (Decimal)StiReport.ChangeType(this.Text144_Sum2.GetValue(), typeof(Decimal), true))));
        }

        /// <summary>
        /// Deferred costo total over GroupHeaderBand6. This column is distinct from totalcosto,
        /// which the other cost totals use.
        /// </summary>
        public void Text146__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand6,sp_venMargenVentas.costo)}";
            e.StoreToPrinted = true;
        }

        public string Text146_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Same conversion as the other single sums, written with fully qualified names and an
            // explicit cast of Text146_Sum to StiAggregateFunctionService before GetValue.
            return this.Text146.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text146_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Deferred precioventa total over GroupHeaderBand8, reset by
        /// GroupHeaderBand8__BeginRender.
        /// </summary>
        public void Text201__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text201_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text201.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text201_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred totalcosto total over GroupHeaderBand8.
        /// </summary>
        public void Text202__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text202_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text202.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text202_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred descuento total over GroupHeaderBand8.
        /// </summary>
        public void Text204__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text204_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ToString path, as for the other descuento totals.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text204_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred cantidad total over GroupHeaderBand8.
        /// </summary>
        public void Text205__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text205_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text205.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text205_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred pretot total over GroupHeaderBand8.
        /// </summary>
        public void Text206__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text206_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text206.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text206_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Margin here is the sum of the MARGEN column, not precioventa minus totalcosto as in
        /// Text25 or Text111. The two agree only where MARGEN equals that difference row by row.
        /// </summary>
        public void Text207__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand8,sp_venMargenVentas.MARGEN)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// A single aggregate, Text207_Sum, so only one Init for it appears in
        /// GroupHeaderBand8__BeginRender.
        /// </summary>
        public string Text207_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text207.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text207_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred precioventa total over GroupHeaderBand4, reset by
        /// GroupHeaderBand4__BeginRender.
        /// </summary>
        public void Text209__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text209_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text209.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text209_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred totalcosto total over GroupHeaderBand4.
        /// </summary>
        public void Text210__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text210_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text210.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text210_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Calculo-dependent percentage computed over GroupHeaderBand8; its four aggregates are
        /// reset in GroupHeaderBand8__BeginRender.
        /// </summary>
        public void Text211__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand8, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand8, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand8, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand8, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        public string Text211_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Same two-ratio Switch as Text21_GetValue_End, over GroupHeaderBand8. For example, a
            // cost sum of 480 over a price sum of 600 gives 80.00% with Calculo 0.
            return this.Text211.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text211_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text211_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text211_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text211_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Deferred descuento total over GroupHeaderBand4.
        /// </summary>
        public void Text212__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text212_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ToString path for the discount, as for Text22.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text212_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred cantidad total over GroupHeaderBand4.
        /// </summary>
        public void Text213__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text213_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text213.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text213_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred pretot total over GroupHeaderBand4.
        /// </summary>
        public void Text214__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text214_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text214.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text214_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Margin as precioventa minus totalcosto over GroupHeaderBand4.
        /// </summary>
        public void Text215__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand4,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand4,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text215_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Text215_Sum1 minus Text215_Sum2, the two aggregates reset together with Text215 in
            // GroupHeaderBand4__BeginRender.
            return this.Text215.TextFormat.Format(this.CheckExcelValue((object)sender, (object)((Decimal)StiReport.ChangeType(this.Text215_Sum1.GetValue(), typeof(Decimal), true) - (Decimal)StiReport.ChangeType(this.Text215_Sum2.GetValue(), typeof(Decimal), true))));
        }

        /// <summary>
        /// Cantidad total over GroupHeaderBand12; Text243 carries the same expression with an
        /// aggregate of its own.
        /// </summary>
        public void Text216__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand12,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text216_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads Text216_Sum only, so its value is independent of Text243_Sum even though the
            // expressions match.
            return this.Text216.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text216_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred precioventa total over DataBand3, reset by DataBand3__BeginRender.
        /// </summary>
        public void Text218__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text218_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text218.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text218_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred totalcosto total over DataBand3.
        /// </summary>
        public void Text219__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public string Text219_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text219.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text219_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred descuento total over DataBand3.
        /// </summary>
        public void Text221__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text221_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ToString path, like the other discount totals.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text221_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred cantidad total over DataBand3.
        /// </summary>
        public void Text222__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text222_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text222.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text222_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred pretot total over DataBand3.
        /// </summary>
        public void Text223__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand3,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text223_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text223.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text223_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Margin over DataBand3 as the sum of MARGEN, as in Text207, rather than a
        /// price-minus-cost difference.
        /// </summary>
        public void Text224__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(DataBand3,sp_venMargenVentas.MARGEN)\r\n}";
            e.StoreToPrinted = true;
        }

        public string Text224_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text224.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text224_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Second page indicator, resolved at end of render like Text93 and for the same reason.
        /// </summary>
        public void Text228__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text228_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads PageNofM directly; there is no aggregate to reset.
            return this.Text228.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)this.PageNofM));
        }

        /// <summary>
        /// Calculo-dependent percentage over GroupHeaderBand4.
        /// </summary>
        public void Text232__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand4, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand4, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand4, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand4, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        public string Text232_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Four aggregates, Sum1/Sum2 for the cost ratio and Sum3/Sum4 for the MARGEN ratio,
            // all reset in GroupHeaderBand4__BeginRender; as with the other Switch cells, both
            // ratios are computed before one is chosen.
            return this.Text232.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text232_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text232_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text232_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text232_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Cantidad total over GroupHeaderBand12 with the same expression as Text216.
        /// </summary>
        public void Text243__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand12,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text243_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text243.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text243_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred descuento total over GroupHeaderBand12.
        /// </summary>
        public void Text245__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand12,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text245_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ToString path, as for the other descuento totals.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text245_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred precioventa total over GroupHeaderBand12.
        /// </summary>
        public void Text246__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand12,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text246_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text246.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text246_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Deferred costo total over GroupHeaderBand5.
        /// </summary>
        public void Text286__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand5,sp_venMargenVentas.costo)}";
            e.StoreToPrinted = true;
        }

        public string Text286_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Fully qualified form of the single-sum conversion, as in Text146_GetValue_End.
            return this.Text286.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text286_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Deferred costo total over DataBand4.
        /// </summary>
        public void Text287__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand4,sp_venMargenVentas.costo)}";
            e.StoreToPrinted = true;
        }

        public string Text287_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Same fully qualified conversion as Text146 and Text286.
            return this.Text287.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text287_Sum).GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Deferred cantidad total over GroupHeaderBand9, reset by GroupHeaderBand9__BeginRender.
        /// </summary>
        public void Text291__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text291_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text291.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text291_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Calculo-dependent percentage over DataBand3, built like Text21.
        /// </summary>
        public void Text292__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(DataBand3, sp_venMargenVentas.totalcosto) / Sum(DataBand3, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(DataBand3, sp_venMargenVentas.MARGEN) / Sum(DataBand3, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        public string Text292_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Example with Calculo 1: MARGEN sum 90 over precioventa sum 360 gives 0.25, shown as
            // 25.00%. All four Text292 sums are read whichever branch wins.
            return this.Text292.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text292_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text292_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text292_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text292_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Percentage shown only when Calculo is 1; with any other value the text is empty.
        /// </summary>
        public void Text301__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The margin here is precioventa minus totalcosto, divided by precioventa; Text107's
            // Calculo 1 branch uses the MARGEN column over the same band instead.
            e.Value = "#%#{\r\nIIF(\r\n(Calculo==1)\r\n,Format(\"{0:0.00%}\", \r\n((Sum(GroupHeaderBand5,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand5,sp_venMargenVentas.totalcosto))\r\n / \r\nSum(GroupHeaderBand5,sp_venMargenVentas.precioventa)))\r\n,\r\n\"\"\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Example: Sum1 (precioventa) 1000, Sum2 (totalcosto) 750, Sum3 (precioventa) 1000 give
        /// (1000 − 750) / 1000 = 0.25, shown as 25.00%. With Calculo 0 the result is "" followed by
        /// "\r\n".
        /// </summary>
        public string Text301_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // IIF receives already evaluated arguments, so the division runs even when Calculo is
            // not 1; a zero Text301_Sum3 throws DivideByZeroException just as in
            // Text21_GetValue_End.
            return this.Text301.TextFormat.Format((object)this.CheckExcelValue((object)sender, (object)(this.IIF(Calculo == 1, (object)this.Format("{0:0.00%}", (object)(((decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text301_Sum1).GetValue(), typeof(decimal), true) - (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text301_Sum2).GetValue(), typeof(decimal), true)) / (decimal)Stimulsoft.Report.StiReport.ChangeType((object)((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text301_Sum3).GetValue(), typeof(decimal), true))), (object)"") + "\r\n")));
        }

        /// <summary>
        /// Deferred descuento total over GroupHeaderBand9.
        /// </summary>
        public void Text302__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        public string Text302_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ToString path, as for the other descuento totals.
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text302_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Deferred precioventa total over GroupHeaderBand9.
        /// </summary>
        public void Text312__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand9,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public string Text312_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Single-sum conversion and formatting, the same as Text69_GetValue_End but reading
            // Text312_Sum.
            return this.Text312.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text312_Sum.GetValue(), typeof(Decimal), true)));
        }
    }
}
