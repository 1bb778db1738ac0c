/*
 * Adds values from the current sp_venMargenVentas row to text-component aggregates each time a
 * group header or data band renders. When rendering ends, it binds value getters to six text
 * components. The three band handlers follow one pattern: each accumulator takes a single field
 * (price, cost, discount, quantity or total) per render. So its result depends on how many times
 * its band renders. The end handler supplies text after that accumulation is over.
 */
namespace StiReports
{
    using System;
	using System.Drawing.Printing;
	using Stimulsoft.Base;
	using Stimulsoft.Report;
	using Stimulsoft.Report.Components;
	using Stimulsoft.Report.Dialogs;
	using Stimulsoft.Report.Gui;
	using Stimulsoft.Report.Chart;
	using Stimulsoft.Report.Dictionary;
	using Stimulsoft.Report.Engine;   
	
	public partial class Report : StiReport
	{
		/// <summary>
		/// Runs each time this group header renders, adding the row current at that moment; with
		/// three groups, each accumulator here receives three values.
		/// </summary>
		public void GroupHeaderBand15__Rendering(object sender, EventArgs e)
		{
			this.Text372_Sum.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text373_Sum.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text374_Sum.CalcItem(this.sp_venMargenVentas.descuento);

			this.Text375_Sum.CalcItem(this.sp_venMargenVentas.cantidad);

			this.Text376_Sum.CalcItem(this.sp_venMargenVentas.pretot);

			// Sum1 and Sum2 of one text component take price and cost from the same row, so both
			// stay aligned render by render.
			this.Text377_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text377_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text378_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text378_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			// Sum3 here receives price, while Text379_Sum3 below receives cost; each accumulator
			// is independent, so changing its field alters only that total.
			this.Text378_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text379_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text379_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text379_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);

		}
		
		/// <summary>
		/// Uses the same pattern as the other group header but for its own components, and the
		/// fields come in a different order, with quantity in the third call.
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

			this.Text387_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text387_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text387_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text388_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text388_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text388_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);

		}
		
		/// <summary>
		/// Runs per data row render, so these accumulators see every row the band prints.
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

			this.Text396_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text396_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text396_Sum3.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text397_Sum1.CalcItem(this.sp_venMargenVentas.precioventa);

			this.Text397_Sum2.CalcItem(this.sp_venMargenVentas.totalcosto);

			this.Text397_Sum3.CalcItem(this.sp_venMargenVentas.precioventa);

		}
		
		/// <summary>
		/// Runs at the report's end render; each SetText binds a getter rather than a fixed string,
		/// so these six components get text computed once all band accumulation is done.
		/// </summary>
		public void ReportWordsToEnd__EndRender(object sender, EventArgs e)
		{
			this.Text93.SetText(new StiGetValue(Text93_GetValue_End));

			this.Text27.SetText(new StiGetValue(Text27_GetValue_End));

			this.Text39.SetText(new StiGetValue(Text39_GetValue_End));

			this.Text226.SetText(new StiGetValue(Text226_GetValue_End));

			this.Text228.SetText(new StiGetValue(Text228_GetValue_End));

			this.Text55.SetText(new StiGetValue(Text55_GetValue_End));

		}
	}
}
