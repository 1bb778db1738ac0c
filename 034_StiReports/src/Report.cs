/*
 * Keeps running totals for the report's boxes as its bands render, and gives six text boxes value
 * methods once rendering ends. Each Rendering handler belongs to one band and passes the current
 * values of sp_venMargenVentas columns (precioventa, totalcosto, descuento, cantidad, pretot,
 * MARGEN) to CalcItem, one call per accumulator. Boxes with several parts (_Sum1 to _Sum4) have
 * one accumulator per part, each fed its own column, so one box can combine sale price and cost.
 * The handlers share only the data source's current values and the accumulator fields.
 * ReportWordsToEnd__EndRender then binds each of six text boxes to a method that supplies its
 * text.
 */
using System;
using Stimulsoft.Controls;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
	/// <summary>
	/// Класс, описывающий отчет 'Report'.
	/// </summary>
	public partial class Report : Stimulsoft.Report.StiReport
	{
		#region Events handlers
		/// <summary>
		/// Feeds six single-column totals plus the three-part Text271 and the four-part Text211. No
		/// accumulator named here is fed by any other handler in this class.
		/// </summary>
		public void GroupHeaderBand8__Rendering(object sender, EventArgs e)
		{
			// Text271's parts take precioventa, totalcosto, precioventa in that order. Sum1 and
			// Sum3 are separate objects, so each keeps its own total of the same column.
			this.Text271_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text271_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text271_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text201_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text202_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text204_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text205_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text206_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text207_Sum.CalcItem(this.sp_venMargenVentas.MARGEN);
			// The four-part layout is totalcosto, precioventa, MARGEN, precioventa. Text178,
			// Text232 and Text292 repeat it. Only the numeric suffix tells the parts apart, so
			// keep each suffix paired with its column when editing.
			this.Text211_Sum1.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text211_Sum2.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text211_Sum3.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text211_Sum4.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Feeds six single-column totals in a different order from GroupHeaderBand8, plus the
		/// four-part Text178. Text312_Sum, a precioventa total, is fed here even though its number
		/// sits among DataBand5's boxes.
		/// </summary>
		public void GroupHeaderBand9__Rendering(object sender, EventArgs e)
		{
			this.Text176_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text179_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text180_Sum.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text291_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text302_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text312_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text178_Sum1.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text178_Sum2.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text178_Sum3.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text178_Sum4.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Same shape as GroupHeaderBand8 without a three-part box: six single-column totals, then
		/// the four-part Text232.
		/// </summary>
		public void GroupHeaderBand4__Rendering(object sender, EventArgs e)
		{
			this.Text209_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text210_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text212_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text213_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text214_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text215_Sum.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text232_Sum1.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text232_Sum2.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text232_Sum3.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text232_Sum4.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Same shape as GroupHeaderBand4. It feeds Text218 to Text224 (Text220 is not among them)
		/// and the four-part Text292.
		/// </summary>
		public void DataBand3__Rendering(object sender, EventArgs e)
		{
			this.Text218_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text219_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text221_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text222_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text223_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text224_Sum.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text292_Sum1.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text292_Sum2.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text292_Sum3.CalcItem(this.sp_venMargenVentas.MARGEN);
			this.Text292_Sum4.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// The busiest handler: two single quantity totals, a two-part box, and four three-part
		/// boxes.
		/// </summary>
		public void GroupHeaderBand12__Rendering(object sender, EventArgs e)
		{
			// Text243 and Text216 both take cantidad. They are distinct accumulators, so the band
			// keeps two separate quantity totals.
			this.Text243_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text216_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text245_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text246_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text247_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text248_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text248_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text244_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			// Three-part boxes come in two orders: precioventa, totalcosto, then either totalcosto
			// (Text249, Text174, Text341) or precioventa (Text237). Only the third part's column
			// separates the two kinds.
			this.Text249_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text249_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text249_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text237_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text237_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text237_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text174_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text174_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text174_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text51_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text341_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text341_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text341_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
		}

		/// <summary>
		/// Five single-column totals and no MARGEN total here, unlike GroupHeaderBand8 and
		/// GroupHeaderBand4.
		/// </summary>
		public void GroupHeaderBand11__Rendering(object sender, EventArgs e)
		{
			this.Text269_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text270_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text272_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text273_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text274_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			// Text275 has two parts, sale then cost. Text177 adds a third precioventa part and
			// Text175 a third totalcosto part.
			this.Text275_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text275_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text177_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text177_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text177_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text175_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text175_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text175_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
		}

		/// <summary>
		/// Text379_Sum2 is fed here too, but GroupHeaderBand15__Rendering feeds all three parts of
		/// that box, and Text379 restarts with each GroupHeaderBand15 group, so only that band's rows
		/// reach it.
		/// </summary>
		public void GroupHeaderBand10__Rendering(object sender, EventArgs e)
		{
			// Follows GroupHeaderBand11's layout with Text277 to Text288. It also feeds the cost
			// part of Text379, whose other parts are fed only in GroupHeaderBand15.
			this.Text277_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text278_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text280_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text281_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text282_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text283_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text283_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			// Text35 ends on precioventa and Text288 on totalcosto, the same pairing as Text177
			// and Text175.
			this.Text35_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text35_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text35_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text288_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text288_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text288_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text379_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
		}

		/// <summary>
		/// Same columns as GroupHeaderBand11, but the calls run in a different order: cantidad
		/// comes before descuento and pretot, with the two-part Text299 in between.
		/// </summary>
		public void GroupHeaderBand13__Rendering(object sender, EventArgs e)
		{
			this.Text293_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text294_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text297_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text299_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text299_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text296_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text298_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			// Text295 ends on totalcosto and Text300 on precioventa, the reverse of the order in
			// which the neighbouring bands list their two kinds.
			this.Text295_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text295_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text295_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text300_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text300_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text300_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Feeds the totals numbered 304 to 313 except 306 and 312. The two-part Text310 takes sale
		/// then cost.
		/// </summary>
		public void DataBand5__Rendering(object sender, EventArgs e)
		{
			this.Text304_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text305_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text307_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text308_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text309_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text310_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text310_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			// Text311's third part is totalcosto and Text313's is precioventa.
			this.Text311_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text311_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text311_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text313_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text313_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text313_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Starts with cantidad and descuento, like GroupHeaderBand12, and has no MARGEN total.
		/// </summary>
		public void GroupHeaderBand17__Rendering(object sender, EventArgs e)
		{
			this.Text335_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text336_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text337_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text338_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text339_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text339_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text340_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			// Text342 ends on precioventa and Text343 on totalcosto.
			this.Text342_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text342_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text342_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text343_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text343_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text343_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
		}

		/// <summary>
		/// Single totals Text363 to Text367, then the two-part Text368 and the three-part Text369
		/// and Text370.
		/// </summary>
		public void GroupHeaderBand16__Rendering(object sender, EventArgs e)
		{
			this.Text363_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text364_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text365_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text366_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text367_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text368_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text368_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			// Text369's third part takes precioventa and Text370's takes totalcosto.
			this.Text369_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text369_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text369_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text370_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text370_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text370_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
		}

		/// <summary>
		/// Text379's three parts are all fed here, so its cost part takes the same rows as its sale
		/// part.
		/// </summary>
		public void GroupHeaderBand15__Rendering(object sender, EventArgs e)
		{
			// Single totals Text372 to Text376 follow the same column order as GroupHeaderBand16.
			this.Text372_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text373_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text374_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text375_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text376_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text377_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text377_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			// Text378's third part is precioventa. The three-part box after it ends on totalcosto
			// instead.
			this.Text378_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text378_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text378_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text379_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text379_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text379_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
		}

		/// <summary>
		/// Uses the same call order as GroupHeaderBand13, with cantidad before descuento and
		/// pretot.
		/// </summary>
		public void GroupHeaderBand14__Rendering(object sender, EventArgs e)
		{
			this.Text381_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text382_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text383_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text384_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text384_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text385_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text386_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			// Text387 ends on totalcosto and Text388 on precioventa.
			this.Text387_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text387_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text387_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text388_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text388_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text388_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Same layout as GroupHeaderBand16, on boxes Text390 to Text397.
		/// </summary>
		public void DataBand6__Rendering(object sender, EventArgs e)
		{
			this.Text390_Sum.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text391_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text392_Sum.CalcItem(this.sp_venMargenVentas.descuento);
			this.Text393_Sum.CalcItem(this.sp_venMargenVentas.cantidad);
			this.Text394_Sum.CalcItem(this.sp_venMargenVentas.pretot);
			this.Text395_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text395_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			// Text396's third part takes totalcosto and Text397's takes precioventa.
			this.Text396_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text396_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text396_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text397_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);
			this.Text397_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);
			this.Text397_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// Handles the end of rendering rather than a band, so every Rendering handler above has
		/// already run by the time it fires.
		/// </summary>
		public void ReportWordsToEnd__EndRender(object sender, EventArgs e)
		{
			// Each _End method is wrapped in a StiGetValue delegate, not called here. The text box
			// receives a method that produces its text rather than a fixed string.
			this.Text93.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text93_GetValue_End));
			this.Text27.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text27_GetValue_End));
			this.Text39.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text39_GetValue_End));
			this.Text226.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text226_GetValue_End));
			this.Text228.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text228_GetValue_End));
			this.Text55.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text55_GetValue_End));
		}
		#endregion
	}
}
