/*
 * Feeds values from the sp_venMargenVentas data source into the report's aggregate objects and
 * then binds display components to methods that produce their text. As each data row or group
 * header renders, a Rendering handler passes fields such as precioventa, totalcosto, descuento,
 * cantidad, pretot and MARGEN to CalcItem on the matching aggregates. The EndRender handlers then
 * give each display a delegate to its _GetValue_End method. For DataBand3 the sequence runs from a
 * BeginRender reset, through Rendering, which feeds the aggregates, to EndRender, which attaches
 * the text. Text232 has aggregates fed from two bands, GroupHeaderBand8 and GroupHeaderBand4.
 */
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Engine;
using System;
namespace Reports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
		#region Methods
		/// <summary>
		/// Runs before DataBand3 renders and resets every aggregate that DataBand3__Rendering
		/// feeds, so the two lists must be kept in step when an aggregate is added or removed. A
		/// display with several aggregates, such as Text279 with three, has its text blanked after
		/// each of them.
		/// </summary>
		public void DataBand3__BeginRender(object sender, System.EventArgs e)
		{
			this.Text218_Sum1.Init();
			// Blanking the text leaves the display empty until DataBand3__EndRender attaches its
			// delegate.
			this.Text218.TextValue = "";
			this.Text218_Sum2.Init();
			this.Text218.TextValue = "";
			this.Text219_Sum.Init();
			this.Text219.TextValue = "";
			this.Text221_Sum.Init();
			this.Text221.TextValue = "";
			this.Text222_Sum.Init();
			this.Text222.TextValue = "";
			this.Text223_Sum.Init();
			this.Text223.TextValue = "";
			this.Text224_Sum1.Init();
			this.Text224.TextValue = "";
			this.Text224_Sum2.Init();
			this.Text224.TextValue = "";
			this.Text279_Sum1.Init();
			this.Text279.TextValue = "";
			this.Text279_Sum2.Init();
			this.Text279.TextValue = "";
			this.Text279_Sum3.Init();
			this.Text279.TextValue = "";
			this.Text292_Sum1.Init();
			this.Text292.TextValue = "";
			this.Text292_Sum2.Init();
			this.Text292.TextValue = "";
			this.Text292_Sum3.Init();
			this.Text292.TextValue = "";
		}

		/// <summary>
		/// Runs once GroupHeaderBand8 has rendered and binds its nine displays to their
		/// end-of-render value methods, after GroupHeaderBand8__Rendering has fed their aggregates.
		/// </summary>
		public void GroupHeaderBand8__EndRender(object sender, System.EventArgs e)
		{
			// SetText receives an StiGetValue delegate rather than a string, so the text comes
			// from Text271_GetValue_End when that delegate is invoked, not from a value fixed at
			// this call.
			this.Text271.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text271_GetValue_End));
			this.Text211.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text211_GetValue_End));
			this.Text203.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text203_GetValue_End));
			this.Text207.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text207_GetValue_End));
			this.Text206.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text206_GetValue_End));
			this.Text205.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text205_GetValue_End));
			this.Text204.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text204_GetValue_End));
			this.Text202.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text202_GetValue_End));
			this.Text201.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text201_GetValue_End));
		}

		/// <summary>
		/// Applies the same binding to GroupHeaderBand9, whose eight displays get delegates for
		/// aggregates that GroupHeaderBand9__Rendering filled.
		/// </summary>
		public void GroupHeaderBand9__EndRender(object sender, System.EventArgs e)
		{
			this.Text176.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text176_GetValue_End));
			this.Text178.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text178_GetValue_End));
			this.Text312.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text312_GetValue_End));
			this.Text302.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text302_GetValue_End));
			this.Text291.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text291_GetValue_End));
			this.Text181.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text181_GetValue_End));
			this.Text180.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text180_GetValue_End));
			this.Text179.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text179_GetValue_End));
		}

		/// <summary>
		/// Applies the same binding to GroupHeaderBand4. Text232's aggregates come from two places:
		/// Text232_Sum1 and Text232_Sum2 are fed in GroupHeaderBand8__Rendering, and Text232_Sum3
		/// in GroupHeaderBand4__Rendering.
		/// </summary>
		public void GroupHeaderBand4__EndRender(object sender, System.EventArgs e)
		{
			this.Text209.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text209_GetValue_End));
			this.Text232.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text232_GetValue_End));
			this.Text220.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text220_GetValue_End));
			this.Text215.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text215_GetValue_End));
			this.Text214.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text214_GetValue_End));
			this.Text213.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text213_GetValue_End));
			this.Text212.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text212_GetValue_End));
			this.Text210.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text210_GetValue_End));
		}

		/// <summary>
		/// Binds DataBand3's eight displays after the band has rendered, completing the sequence
		/// that DataBand3__BeginRender starts with its reset.
		/// </summary>
		public void DataBand3__EndRender(object sender, System.EventArgs e)
		{
			this.Text218.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text218_GetValue_End));
			this.Text292.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text292_GetValue_End));
			this.Text279.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text279_GetValue_End));
			this.Text224.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text224_GetValue_End));
			this.Text223.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text223_GetValue_End));
			this.Text222.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text222_GetValue_End));
			this.Text221.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text221_GetValue_End));
			this.Text219.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text219_GetValue_End));
		}

		/// <summary>
		/// Called as GroupHeaderBand8 renders, with each call passing the current field value to
		/// one aggregate. A display that needs several aggregates gets one call for each. Some
		/// receive the same field more than once; for example, Text271_Sum1 and Text271_Sum3 both
		/// take precioventa.
		/// </summary>
		public void GroupHeaderBand8__Rendering(object sender, System.EventArgs e)
		{
			this.Text271_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text271_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text271_Sum3.CalcItem(sp_venMargenVentas.precioventa);
			this.Text201_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text201_Sum2.CalcItem(sp_venMargenVentas.descuento);
			this.Text202_Sum.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text204_Sum.CalcItem(sp_venMargenVentas.descuento);
			this.Text205_Sum.CalcItem(sp_venMargenVentas.cantidad);
			this.Text206_Sum.CalcItem(sp_venMargenVentas.pretot);
			this.Text207_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text207_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text203_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text203_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text203_Sum3.CalcItem(sp_venMargenVentas.precioventa);
			// Within this band, MARGEN reaches only the Text211 and Text232 aggregates.
			this.Text211_Sum1.CalcItem(sp_venMargenVentas.MARGEN);
			this.Text211_Sum2.CalcItem(sp_venMargenVentas.precioventa);
			this.Text211_Sum3.CalcItem(sp_venMargenVentas.descuento);
			this.Text232_Sum1.CalcItem(sp_venMargenVentas.MARGEN);
			this.Text232_Sum2.CalcItem(sp_venMargenVentas.precioventa);
		}

		/// <summary>
		/// The GroupHeaderBand9 counterpart, in which Text181 takes totalcosto into two of its
		/// three aggregates and Text178 combines MARGEN, precioventa and descuento.
		/// </summary>
		public void GroupHeaderBand9__Rendering(object sender, System.EventArgs e)
		{
			this.Text176_Sum.CalcItem(sp_venMargenVentas.pretot);
			this.Text179_Sum.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text180_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text180_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text181_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text181_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text181_Sum3.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text291_Sum.CalcItem(sp_venMargenVentas.cantidad);
			this.Text302_Sum.CalcItem(sp_venMargenVentas.descuento);
			this.Text312_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text312_Sum2.CalcItem(sp_venMargenVentas.descuento);
			this.Text178_Sum1.CalcItem(sp_venMargenVentas.MARGEN);
			this.Text178_Sum2.CalcItem(sp_venMargenVentas.precioventa);
			this.Text178_Sum3.CalcItem(sp_venMargenVentas.descuento);
		}

		/// <summary>
		/// The GroupHeaderBand4 counterpart, which matches DataBand3's feeds field for field:
		/// Text209 through Text220 stand in for Text218 through Text279. Only descuento goes to
		/// Text232_Sum3, while Text232's MARGEN and precioventa aggregates are fed in
		/// GroupHeaderBand8.
		/// </summary>
		public void GroupHeaderBand4__Rendering(object sender, System.EventArgs e)
		{
			this.Text209_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text209_Sum2.CalcItem(sp_venMargenVentas.descuento);
			this.Text210_Sum.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text212_Sum.CalcItem(sp_venMargenVentas.descuento);
			this.Text213_Sum.CalcItem(sp_venMargenVentas.cantidad);
			this.Text214_Sum.CalcItem(sp_venMargenVentas.pretot);
			this.Text215_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text215_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text220_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text220_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text220_Sum3.CalcItem(sp_venMargenVentas.precioventa);
			this.Text232_Sum3.CalcItem(sp_venMargenVentas.descuento);
		}

		/// <summary>
		/// Feeds DataBand3's aggregates for each row it renders. These are the same objects that
		/// DataBand3__BeginRender resets, and DataBand3__EndRender later binds their displays.
		/// </summary>
		public void DataBand3__Rendering(object sender, System.EventArgs e)
		{
			this.Text218_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text218_Sum2.CalcItem(sp_venMargenVentas.descuento);
			this.Text219_Sum.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text221_Sum.CalcItem(sp_venMargenVentas.descuento);
			this.Text222_Sum.CalcItem(sp_venMargenVentas.cantidad);
			this.Text223_Sum.CalcItem(sp_venMargenVentas.pretot);
			this.Text224_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text224_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text279_Sum1.CalcItem(sp_venMargenVentas.precioventa);
			this.Text279_Sum2.CalcItem(sp_venMargenVentas.totalcosto);
			this.Text279_Sum3.CalcItem(sp_venMargenVentas.precioventa);
			// Text292 is the only DataBand3 display that takes MARGEN, and it pairs it with
			// precioventa and descuento.
			this.Text292_Sum1.CalcItem(sp_venMargenVentas.MARGEN);
			this.Text292_Sum2.CalcItem(sp_venMargenVentas.precioventa);
			this.Text292_Sum3.CalcItem(sp_venMargenVentas.descuento);
		}

		/// <summary>
		/// Binds Text226 to its end-of-render value method once ReportWordsToEnd has rendered; none
		/// of the Rendering handlers here feed an aggregate for it.
		/// </summary>
		public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
		{
			this.Text226.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text226_GetValue_End));
		}

		#endregion Methods
	}
}
