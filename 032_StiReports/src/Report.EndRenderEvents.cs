/*
 * Collects per-row values into aggregate accumulators and hooks deferred text onto report text
 * components, through two kinds of band event handlers on a report class derived from StiReport.
 * The Rendering handlers read the current row of sp_venMargenVentas and pass selected columns
 * (precioventa, totalcosto, MARGEN, descuento, cantidad, pretot, costo) to aggregate services
 * through CalcItem. They must therefore run while that data source is positioned on the row being
 * counted. The EndRender handlers give each of their text components a StiGetValue delegate, so
 * the component's text comes from the matching _GetValue_End method when the delegate is invoked,
 * not from a value computed here. None of the handlers reads sender or e; all state they touch
 * lives in fields of this report.
 */
using System;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Controls.Win.DotNetBar;
using Stimulsoft.Report;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.BarCodes;
using Stimulsoft.Report.Components.Design;
using Stimulsoft.Report.Styles;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Engine;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Runs when this band finishes rendering and gives seven text components, Text122 through
        /// Text124, their end-of-render text sources. Each SetText call passes a delegate, not a
        /// string, so nothing is evaluated yet; the text is produced later, whenever the report
        /// engine invokes the delegate. The cast to StiSimpleText throws InvalidCastException if a
        /// field holds a component of another kind.
        /// </summary>
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text122)).SetText(new StiGetValue(this.Text122_GetValue_End));
            ((StiSimpleText)(this.Text142)).SetText(new StiGetValue(this.Text142_GetValue_End));
            ((StiSimpleText)(this.Text141)).SetText(new StiGetValue(this.Text141_GetValue_End));
            ((StiSimpleText)(this.Text140)).SetText(new StiGetValue(this.Text140_GetValue_End));
            ((StiSimpleText)(this.Text139)).SetText(new StiGetValue(this.Text139_GetValue_End));
            ((StiSimpleText)(this.Text138)).SetText(new StiGetValue(this.Text138_GetValue_End));
            ((StiSimpleText)(this.Text124)).SetText(new StiGetValue(this.Text124_GetValue_End));

        }
        /// <summary>
        /// Attaches end-of-render delegates to seven text components, Text405 to Text406. Each
        /// component is paired with the _GetValue_End method carrying its own number. A rename or a
        /// mismatched pair here would make a component show another component's value, and the
        /// compiler would not catch it.
        /// </summary>
        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text405)).SetText(new StiGetValue(this.Text405_GetValue_End));
            ((StiSimpleText)(this.Text412)).SetText(new StiGetValue(this.Text412_GetValue_End));
            ((StiSimpleText)(this.Text410)).SetText(new StiGetValue(this.Text410_GetValue_End));
            ((StiSimpleText)(this.Text409)).SetText(new StiGetValue(this.Text409_GetValue_End));
            ((StiSimpleText)(this.Text408)).SetText(new StiGetValue(this.Text408_GetValue_End));
            ((StiSimpleText)(this.Text407)).SetText(new StiGetValue(this.Text407_GetValue_End));
            ((StiSimpleText)(this.Text406)).SetText(new StiGetValue(this.Text406_GetValue_End));

        }
        /// <summary>
        /// Handles the end of rendering for DataBand2 in the same way as the group header handlers:
        /// seven text components get delegates in place of literal text. Because a delegate is
        /// stored, any state those GetValue methods read is taken when they are invoked, not when
        /// this handler runs.
        /// </summary>
        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text156)).SetText(new StiGetValue(this.Text156_GetValue_End));
            ((StiSimpleText)(this.Text162)).SetText(new StiGetValue(this.Text162_GetValue_End));
            ((StiSimpleText)(this.Text161)).SetText(new StiGetValue(this.Text161_GetValue_End));
            ((StiSimpleText)(this.Text160)).SetText(new StiGetValue(this.Text160_GetValue_End));
            ((StiSimpleText)(this.Text159)).SetText(new StiGetValue(this.Text159_GetValue_End));
            ((StiSimpleText)(this.Text158)).SetText(new StiGetValue(this.Text158_GetValue_End));
            ((StiSimpleText)(this.Text157)).SetText(new StiGetValue(this.Text157_GetValue_End));

        }
        /// <summary>
        /// Binds eight text components to their _GetValue_End delegates. Each call replaces
        /// whatever text source the component held before. If this handler runs more than once, the
        /// same delegate methods are simply re-attached.
        /// </summary>
        public void GroupHeaderBand8__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text271)).SetText(new StiGetValue(this.Text271_GetValue_End));
            ((StiSimpleText)(this.Text211)).SetText(new StiGetValue(this.Text211_GetValue_End));
            ((StiSimpleText)(this.Text207)).SetText(new StiGetValue(this.Text207_GetValue_End));
            ((StiSimpleText)(this.Text206)).SetText(new StiGetValue(this.Text206_GetValue_End));
            ((StiSimpleText)(this.Text205)).SetText(new StiGetValue(this.Text205_GetValue_End));
            ((StiSimpleText)(this.Text204)).SetText(new StiGetValue(this.Text204_GetValue_End));
            ((StiSimpleText)(this.Text202)).SetText(new StiGetValue(this.Text202_GetValue_End));
            ((StiSimpleText)(this.Text201)).SetText(new StiGetValue(this.Text201_GetValue_End));

        }
        /// <summary>
        /// Sets end-of-render text sources for seven components, Text176 to Text179. The component
        /// numbers are not in sequence, but each line pairs a field with its same-numbered method.
        /// Adding a component to this band means adding both a field and a matching _GetValue_End
        /// method.
        /// </summary>
        public void GroupHeaderBand9__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text176)).SetText(new StiGetValue(this.Text176_GetValue_End));
            ((StiSimpleText)(this.Text312)).SetText(new StiGetValue(this.Text312_GetValue_End));
            ((StiSimpleText)(this.Text302)).SetText(new StiGetValue(this.Text302_GetValue_End));
            ((StiSimpleText)(this.Text291)).SetText(new StiGetValue(this.Text291_GetValue_End));
            ((StiSimpleText)(this.Text181)).SetText(new StiGetValue(this.Text181_GetValue_End));
            ((StiSimpleText)(this.Text180)).SetText(new StiGetValue(this.Text180_GetValue_End));
            ((StiSimpleText)(this.Text179)).SetText(new StiGetValue(this.Text179_GetValue_End));

        }
        /// <summary>
        /// Ends the rendering of GroupHeaderBand4 by attaching delegates to seven text components.
        /// The order of the calls does not matter for the attachment itself, since each call
        /// touches only its own component.
        /// </summary>
        public void GroupHeaderBand4__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text209)).SetText(new StiGetValue(this.Text209_GetValue_End));
            ((StiSimpleText)(this.Text232)).SetText(new StiGetValue(this.Text232_GetValue_End));
            ((StiSimpleText)(this.Text215)).SetText(new StiGetValue(this.Text215_GetValue_End));
            ((StiSimpleText)(this.Text214)).SetText(new StiGetValue(this.Text214_GetValue_End));
            ((StiSimpleText)(this.Text213)).SetText(new StiGetValue(this.Text213_GetValue_End));
            ((StiSimpleText)(this.Text212)).SetText(new StiGetValue(this.Text212_GetValue_End));
            ((StiSimpleText)(this.Text210)).SetText(new StiGetValue(this.Text210_GetValue_End));

        }
        /// <summary>
        /// Handles DataBand3's end of rendering. Seven text components, including Text292, get the
        /// delegates that will supply their text later. Like the other EndRender handlers, it
        /// performs no calculation itself.
        /// </summary>
        public void DataBand3__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text218)).SetText(new StiGetValue(this.Text218_GetValue_End));
            ((StiSimpleText)(this.Text292)).SetText(new StiGetValue(this.Text292_GetValue_End));
            ((StiSimpleText)(this.Text224)).SetText(new StiGetValue(this.Text224_GetValue_End));
            ((StiSimpleText)(this.Text223)).SetText(new StiGetValue(this.Text223_GetValue_End));
            ((StiSimpleText)(this.Text222)).SetText(new StiGetValue(this.Text222_GetValue_End));
            ((StiSimpleText)(this.Text221)).SetText(new StiGetValue(this.Text221_GetValue_End));
            ((StiSimpleText)(this.Text219)).SetText(new StiGetValue(this.Text219_GetValue_End));

        }
        /// <summary>
        /// This is the widest EndRender handler here: eleven text components, from Text243 to
        /// Text216, each get a deferred text source. Components with low numbers such as Text51 sit
        /// beside higher ones, so the list follows this band's layout, not numeric order.
        /// </summary>
        public void GroupHeaderBand12__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text243)).SetText(new StiGetValue(this.Text243_GetValue_End));
            ((StiSimpleText)(this.Text51)).SetText(new StiGetValue(this.Text51_GetValue_End));
            ((StiSimpleText)(this.Text174)).SetText(new StiGetValue(this.Text174_GetValue_End));
            ((StiSimpleText)(this.Text237)).SetText(new StiGetValue(this.Text237_GetValue_End));
            ((StiSimpleText)(this.Text249)).SetText(new StiGetValue(this.Text249_GetValue_End));
            ((StiSimpleText)(this.Text244)).SetText(new StiGetValue(this.Text244_GetValue_End));
            ((StiSimpleText)(this.Text248)).SetText(new StiGetValue(this.Text248_GetValue_End));
            ((StiSimpleText)(this.Text247)).SetText(new StiGetValue(this.Text247_GetValue_End));
            ((StiSimpleText)(this.Text246)).SetText(new StiGetValue(this.Text246_GetValue_End));
            ((StiSimpleText)(this.Text245)).SetText(new StiGetValue(this.Text245_GetValue_End));
            ((StiSimpleText)(this.Text216)).SetText(new StiGetValue(this.Text216_GetValue_End));

        }
        /// <summary>
        /// Attaches _GetValue_End delegates to eight text components of GroupHeaderBand11, among
        /// them Text175 and Text177. Each field is cast to StiSimpleText before SetText, so each
        /// field must hold a simple-text component.
        /// </summary>
        public void GroupHeaderBand11__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text269)).SetText(new StiGetValue(this.Text269_GetValue_End));
            ((StiSimpleText)(this.Text175)).SetText(new StiGetValue(this.Text175_GetValue_End));
            ((StiSimpleText)(this.Text177)).SetText(new StiGetValue(this.Text177_GetValue_End));
            ((StiSimpleText)(this.Text275)).SetText(new StiGetValue(this.Text275_GetValue_End));
            ((StiSimpleText)(this.Text274)).SetText(new StiGetValue(this.Text274_GetValue_End));
            ((StiSimpleText)(this.Text273)).SetText(new StiGetValue(this.Text273_GetValue_End));
            ((StiSimpleText)(this.Text272)).SetText(new StiGetValue(this.Text272_GetValue_End));
            ((StiSimpleText)(this.Text270)).SetText(new StiGetValue(this.Text270_GetValue_End));

        }
        /// <summary>
        /// Gives eight components of GroupHeaderBand10, Text277 through Text278 including Text35,
        /// their end-of-render text delegates. Nothing in this handler depends on the sender band
        /// or the event arguments.
        /// </summary>
        public void GroupHeaderBand10__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text277)).SetText(new StiGetValue(this.Text277_GetValue_End));
            ((StiSimpleText)(this.Text288)).SetText(new StiGetValue(this.Text288_GetValue_End));
            ((StiSimpleText)(this.Text35)).SetText(new StiGetValue(this.Text35_GetValue_End));
            ((StiSimpleText)(this.Text283)).SetText(new StiGetValue(this.Text283_GetValue_End));
            ((StiSimpleText)(this.Text282)).SetText(new StiGetValue(this.Text282_GetValue_End));
            ((StiSimpleText)(this.Text281)).SetText(new StiGetValue(this.Text281_GetValue_End));
            ((StiSimpleText)(this.Text280)).SetText(new StiGetValue(this.Text280_GetValue_End));
            ((StiSimpleText)(this.Text278)).SetText(new StiGetValue(this.Text278_GetValue_End));

        }
        /// <summary>
        /// Binds eight text components, Text293 to Text294, to delegates. The calls interleave the
        /// numbers (300, 295, 298, 296 and so on) but still pair each field with its same-numbered
        /// method.
        /// </summary>
        public void GroupHeaderBand13__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text293)).SetText(new StiGetValue(this.Text293_GetValue_End));
            ((StiSimpleText)(this.Text300)).SetText(new StiGetValue(this.Text300_GetValue_End));
            ((StiSimpleText)(this.Text295)).SetText(new StiGetValue(this.Text295_GetValue_End));
            ((StiSimpleText)(this.Text298)).SetText(new StiGetValue(this.Text298_GetValue_End));
            ((StiSimpleText)(this.Text296)).SetText(new StiGetValue(this.Text296_GetValue_End));
            ((StiSimpleText)(this.Text299)).SetText(new StiGetValue(this.Text299_GetValue_End));
            ((StiSimpleText)(this.Text297)).SetText(new StiGetValue(this.Text297_GetValue_End));
            ((StiSimpleText)(this.Text294)).SetText(new StiGetValue(this.Text294_GetValue_End));

        }
        /// <summary>
        /// Handles the end of rendering for DataBand5 by setting deferred text on eight components,
        /// Text304 to Text305. As with DataBand2 and DataBand3, the handler only stores delegates;
        /// the values appear once the engine invokes them.
        /// </summary>
        public void DataBand5__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text304)).SetText(new StiGetValue(this.Text304_GetValue_End));
            ((StiSimpleText)(this.Text313)).SetText(new StiGetValue(this.Text313_GetValue_End));
            ((StiSimpleText)(this.Text311)).SetText(new StiGetValue(this.Text311_GetValue_End));
            ((StiSimpleText)(this.Text310)).SetText(new StiGetValue(this.Text310_GetValue_End));
            ((StiSimpleText)(this.Text309)).SetText(new StiGetValue(this.Text309_GetValue_End));
            ((StiSimpleText)(this.Text308)).SetText(new StiGetValue(this.Text308_GetValue_End));
            ((StiSimpleText)(this.Text307)).SetText(new StiGetValue(this.Text307_GetValue_End));
            ((StiSimpleText)(this.Text305)).SetText(new StiGetValue(this.Text305_GetValue_End));

        }
        /// <summary>
        /// Attaches delegates to nine text components of GroupHeaderBand17, Text335 and Text343
        /// down to Text336. This is one more component than most of the group header handlers here,
        /// so this band carries an extra deferred field.
        /// </summary>
        public void GroupHeaderBand17__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text335)).SetText(new StiGetValue(this.Text335_GetValue_End));
            ((StiSimpleText)(this.Text343)).SetText(new StiGetValue(this.Text343_GetValue_End));
            ((StiSimpleText)(this.Text342)).SetText(new StiGetValue(this.Text342_GetValue_End));
            ((StiSimpleText)(this.Text341)).SetText(new StiGetValue(this.Text341_GetValue_End));
            ((StiSimpleText)(this.Text340)).SetText(new StiGetValue(this.Text340_GetValue_End));
            ((StiSimpleText)(this.Text339)).SetText(new StiGetValue(this.Text339_GetValue_End));
            ((StiSimpleText)(this.Text338)).SetText(new StiGetValue(this.Text338_GetValue_End));
            ((StiSimpleText)(this.Text337)).SetText(new StiGetValue(this.Text337_GetValue_End));
            ((StiSimpleText)(this.Text336)).SetText(new StiGetValue(this.Text336_GetValue_End));

        }
        /// <summary>
        /// Sets end-of-render text sources for eight components, Text363 and then Text370 down to
        /// Text364. The calls follow a descending run after the first line.
        /// </summary>
        public void GroupHeaderBand16__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text363)).SetText(new StiGetValue(this.Text363_GetValue_End));
            ((StiSimpleText)(this.Text370)).SetText(new StiGetValue(this.Text370_GetValue_End));
            ((StiSimpleText)(this.Text369)).SetText(new StiGetValue(this.Text369_GetValue_End));
            ((StiSimpleText)(this.Text368)).SetText(new StiGetValue(this.Text368_GetValue_End));
            ((StiSimpleText)(this.Text367)).SetText(new StiGetValue(this.Text367_GetValue_End));
            ((StiSimpleText)(this.Text366)).SetText(new StiGetValue(this.Text366_GetValue_End));
            ((StiSimpleText)(this.Text365)).SetText(new StiGetValue(this.Text365_GetValue_End));
            ((StiSimpleText)(this.Text364)).SetText(new StiGetValue(this.Text364_GetValue_End));

        }
        /// <summary>
        /// Attaches delegates to eight text components of GroupHeaderBand15, Text372 and then
        /// Text379 down to Text373. Only the delegate target changes per line; the cast and SetText
        /// pattern is identical.
        /// </summary>
        public void GroupHeaderBand15__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text372)).SetText(new StiGetValue(this.Text372_GetValue_End));
            ((StiSimpleText)(this.Text379)).SetText(new StiGetValue(this.Text379_GetValue_End));
            ((StiSimpleText)(this.Text378)).SetText(new StiGetValue(this.Text378_GetValue_End));
            ((StiSimpleText)(this.Text377)).SetText(new StiGetValue(this.Text377_GetValue_End));
            ((StiSimpleText)(this.Text376)).SetText(new StiGetValue(this.Text376_GetValue_End));
            ((StiSimpleText)(this.Text375)).SetText(new StiGetValue(this.Text375_GetValue_End));
            ((StiSimpleText)(this.Text374)).SetText(new StiGetValue(this.Text374_GetValue_End));
            ((StiSimpleText)(this.Text373)).SetText(new StiGetValue(this.Text373_GetValue_End));

        }
        /// <summary>
        /// Gives eight components of GroupHeaderBand14, Text381 and then Text388 down to Text382,
        /// their deferred text. A missing or renamed _GetValue_End method would stop compilation
        /// here, not fail at render time.
        /// </summary>
        public void GroupHeaderBand14__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text381)).SetText(new StiGetValue(this.Text381_GetValue_End));
            ((StiSimpleText)(this.Text388)).SetText(new StiGetValue(this.Text388_GetValue_End));
            ((StiSimpleText)(this.Text387)).SetText(new StiGetValue(this.Text387_GetValue_End));
            ((StiSimpleText)(this.Text386)).SetText(new StiGetValue(this.Text386_GetValue_End));
            ((StiSimpleText)(this.Text385)).SetText(new StiGetValue(this.Text385_GetValue_End));
            ((StiSimpleText)(this.Text384)).SetText(new StiGetValue(this.Text384_GetValue_End));
            ((StiSimpleText)(this.Text383)).SetText(new StiGetValue(this.Text383_GetValue_End));
            ((StiSimpleText)(this.Text382)).SetText(new StiGetValue(this.Text382_GetValue_End));

        }
        /// <summary>
        /// Handles DataBand6's end of rendering by binding eight components, Text390 and then
        /// Text397 down to Text391, to their _GetValue_End delegates. This is the last EndRender
        /// handler here; the methods after it accumulate values instead.
        /// </summary>
        public void DataBand6__EndRender(object sender, System.EventArgs e)
        {
            ((StiSimpleText)(this.Text390)).SetText(new StiGetValue(this.Text390_GetValue_End));
            ((StiSimpleText)(this.Text397)).SetText(new StiGetValue(this.Text397_GetValue_End));
            ((StiSimpleText)(this.Text396)).SetText(new StiGetValue(this.Text396_GetValue_End));
            ((StiSimpleText)(this.Text395)).SetText(new StiGetValue(this.Text395_GetValue_End));
            ((StiSimpleText)(this.Text394)).SetText(new StiGetValue(this.Text394_GetValue_End));
            ((StiSimpleText)(this.Text393)).SetText(new StiGetValue(this.Text393_GetValue_End));
            ((StiSimpleText)(this.Text392)).SetText(new StiGetValue(this.Text392_GetValue_End));
            ((StiSimpleText)(this.Text391)).SetText(new StiGetValue(this.Text391_GetValue_End));

        }
        /// <summary>
        /// Runs on each Rendering event of this band and passes the current sp_venMargenVentas row
        /// into twelve accumulators, one CalcItem call per accumulator per event. For example,
        /// three renderings with precioventa 10, 15 and 5 pass 10, 15 and 5 into Text137_Sum and
        /// into each of the other accumulators fed precioventa. Text21_Sum1 to Text21_Sum4 receive
        /// totalcosto, precioventa, MARGEN and precioventa again. The two precioventa feeds go into
        /// separate services, so each keeps its own accumulated state.
        /// </summary>
        public void GroupHeaderBand6__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)(this.Text137_Sum)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text19_Sum)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text21_Sum1)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text21_Sum2)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text21_Sum3)).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)(this.Text21_Sum4)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text22_Sum)).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)(this.Text23_Sum)).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)(this.Text24_Sum)).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)(this.Text25_Sum1)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text25_Sum2)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text146_Sum)).CalcItem(this.sp_venMargenVentas.costo);
        }
        /// <summary>
        /// Feeds eighteen accumulators from the current sp_venMargenVentas row, the most of any
        /// handler here. Groups of numbered services share a component prefix (Text111, Text107,
        /// Text301, Text57), and within each group the columns differ by position. Text301 and
        /// Text57 both take precioventa, totalcosto, precioventa, in that order. Changing which
        /// column goes to which numbered service changes what each one accumulates.
        /// </summary>
        public void GroupHeaderBand5__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)(this.Text69_Sum)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text70_Sum)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text108_Sum)).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)(this.Text109_Sum)).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)(this.Text110_Sum)).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)(this.Text111_Sum1)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text111_Sum2)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text286_Sum)).CalcItem(this.sp_venMargenVentas.costo);
            ((StiAggregateFunctionService)(this.Text107_Sum1)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text107_Sum2)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text107_Sum3)).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)(this.Text107_Sum4)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text301_Sum1)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text301_Sum2)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text301_Sum3)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text57_Sum1)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text57_Sum2)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text57_Sum3)).CalcItem(this.sp_venMargenVentas.precioventa);
        }
        /// <summary>
        /// Accumulates twelve values each time DataBand4 renders. The values are read from
        /// sp_venMargenVentas at call time, so a row the data source is not positioned on is never
        /// counted. Text119_Sum1 to Text119_Sum4 follow the same column order as the Text21 and
        /// Text107 groups: totalcosto, precioventa, MARGEN, precioventa.
        /// </summary>
        public void DataBand4__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)(this.Text114_Sum)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text117_Sum)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text120_Sum)).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)(this.Text121_Sum)).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)(this.Text136_Sum)).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)(this.Text144_Sum1)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text144_Sum2)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text287_Sum)).CalcItem(this.sp_venMargenVentas.costo);
            ((StiAggregateFunctionService)(this.Text119_Sum1)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text119_Sum2)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text119_Sum3)).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)(this.Text119_Sum4)).CalcItem(this.sp_venMargenVentas.precioventa);
        }
        /// <summary>
        /// Passes ten values from the current row into accumulators on each rendering of
        /// GroupHeaderBand1. Unlike the other Rendering handlers, it has a single-service MARGEN
        /// feed, Text78_Sum, and no costo feed. MARGEN also reaches Text74_Sum3, so two separate
        /// services each receive every MARGEN value.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
            ((StiAggregateFunctionService)(this.Text72_Sum)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text73_Sum)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text75_Sum)).CalcItem(this.sp_venMargenVentas.descuento);
            ((StiAggregateFunctionService)(this.Text76_Sum)).CalcItem(this.sp_venMargenVentas.cantidad);
            ((StiAggregateFunctionService)(this.Text77_Sum)).CalcItem(this.sp_venMargenVentas.pretot);
            ((StiAggregateFunctionService)(this.Text78_Sum)).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)(this.Text74_Sum1)).CalcItem(this.sp_venMargenVentas.totalcosto);
            ((StiAggregateFunctionService)(this.Text74_Sum2)).CalcItem(this.sp_venMargenVentas.precioventa);
            ((StiAggregateFunctionService)(this.Text74_Sum3)).CalcItem(this.sp_venMargenVentas.MARGEN);
            ((StiAggregateFunctionService)(this.Text74_Sum4)).CalcItem(this.sp_venMargenVentas.precioventa);
        }
    }
}
