// The total handlers that the report's file lacks: each group band (and the data band, for the
// report totals) clears its sums when it opens (BeginRender), adds every row to them (Rendering)
// and gives the footer texts their final value through the _GetValue_End methods of Report.cs when
// it closes (EndRender); ReportWordsToEnd__EndRender fills the page count. Written from the Sum
// expressions of the texts' GetValue handlers, in the form of report 050's handlers. The report
// footer's Neto (Text30) and second-row texts (Text69, Text68, Text70), whose handlers are missing
// too, sum the column each stands under, as the group footers' texts at its x do.
namespace Reports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Opens a GroupHeaderBand3 group. Each of its six sums goes back to zero and its footer
		/// text is blanked, so the previous group's totals never carry into this one. A text added
		/// here also needs a CalcItem in GroupHeaderBand3__Rendering and a SetText in
		/// GroupHeaderBand3__EndRender.
		/// </summary>
		public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
		{
			// Each Init is paired with the reset of the text it feeds: Text79_Sum backs Text79,
			// Text80_Sum backs Text80, and so on.
			this.Text79_Sum.Init();
			this.Text79.TextValue = "";
			this.Text80_Sum.Init();
			this.Text80.TextValue = "";
			this.Text81_Sum.Init();
			this.Text81.TextValue = "";
			this.Text82_Sum.Init();
			this.Text82.TextValue = "";
			this.Text83_Sum.Init();
			this.Text83.TextValue = "";
			this.Text84_Sum.Init();
			this.Text84.TextValue = "";
		}

		/// <summary>
		/// Adds the current row to the six group sums. The column order is the same in every
		/// Rendering handler of this file: SubTotal, DescuentoGlobal, Neto, TotalComision,
		/// ComisionArticulo, Cantidad.
		/// </summary>
		public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
		{
			// Example: rows of 100.50 and 200.25 in DetallesSubTotal leave Text79_Sum at 300.75
			// when the group closes.
			this.Text79_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
			this.Text80_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
			this.Text81_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
			this.Text82_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
			this.Text83_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesComisionArticulo);
			this.Text84_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
		}

		/// <summary>
		/// Closes the group. No number is written here: each text gets a getter delegate, the
		/// _GetValue_End method of the same number, which reads its _Sum when the engine resolves
		/// the text.
		/// </summary>
		public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
		{
			this.Text79.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text79_GetValue_End));
			this.Text80.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text80_GetValue_End));
			this.Text81.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text81_GetValue_End));
			this.Text82.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text82_GetValue_End));
			this.Text83.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text83_GetValue_End));
			this.Text84.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text84_GetValue_End));
		}

		/// <summary>
		/// Same reset as GroupHeaderBand3__BeginRender, for the sums behind Text72 to Text77.
		/// </summary>
		public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
		{
			this.Text72_Sum.Init();
			this.Text72.TextValue = "";
			this.Text73_Sum.Init();
			this.Text73.TextValue = "";
			this.Text74_Sum.Init();
			this.Text74.TextValue = "";
			this.Text75_Sum.Init();
			this.Text75.TextValue = "";
			this.Text76_Sum.Init();
			this.Text76.TextValue = "";
			this.Text77_Sum.Init();
			this.Text77.TextValue = "";
		}

		/// <summary>
		/// Each level keeps its own sum fields, so an inner group's Init never touches the sums of
		/// the levels around it.
		/// </summary>
		public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
		{
			this.Text72_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
			this.Text73_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
			this.Text74_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
			this.Text75_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
			this.Text76_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesComisionArticulo);
			this.Text77_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
		}

		public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
		{
			this.Text72.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text72_GetValue_End));
			this.Text73.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text73_GetValue_End));
			this.Text74.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text74_GetValue_End));
			this.Text75.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text75_GetValue_End));
			this.Text76.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text76_GetValue_End));
			this.Text77.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text77_GetValue_End));
		}

		/// <summary>
		/// Reset for the sums of Text20, Text21, Text24, Text66, Text65 and Text67, which are
		/// cleared only when GroupHeaderBand1 begins.
		/// </summary>
		public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
		{
			this.Text20_Sum.Init();
			this.Text20.TextValue = "";
			this.Text21_Sum.Init();
			this.Text21.TextValue = "";
			this.Text24_Sum.Init();
			this.Text24.TextValue = "";
			this.Text66_Sum.Init();
			this.Text66.TextValue = "";
			this.Text65_Sum.Init();
			this.Text65.TextValue = "";
			this.Text67_Sum.Init();
			this.Text67.TextValue = "";
		}

		/// <summary>
		/// Text66_Sum takes DetallesTotalComision and Text65_Sum takes DetallesComisionArticulo.
		/// The text numbers run against the column order, so match texts by column, not by number.
		/// </summary>
		public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
		{
			this.Text20_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
			this.Text21_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
			this.Text24_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
			this.Text66_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
			this.Text65_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesComisionArticulo);
			this.Text67_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
		}

		public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
		{
			this.Text20.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text20_GetValue_End));
			this.Text21.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text21_GetValue_End));
			this.Text24.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text24_GetValue_End));
			this.Text66.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text66_GetValue_End));
			this.Text65.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text65_GetValue_End));
			this.Text67.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text67_GetValue_End));
		}

		/// <summary>
		/// Resets the report totals behind Text25, Text28, Text30, Text68, Text69 and Text70 when
		/// the data band begins.
		/// </summary>
		public void Datasp_cotInformeporVendedor__BeginRender(object sender, System.EventArgs e)
		{
			this.Text25_Sum.Init();
			this.Text25.TextValue = "";
			this.Text28_Sum.Init();
			this.Text28.TextValue = "";
			this.Text30_Sum.Init();
			this.Text30.TextValue = "";
			this.Text68_Sum.Init();
			this.Text68.TextValue = "";
			this.Text69_Sum.Init();
			this.Text69.TextValue = "";
			this.Text70_Sum.Init();
			this.Text70.TextValue = "";
		}

		/// <summary>
		/// The data band's DataSourceName is sp_venVentasPorVendedorArticulos, so these sums
		/// receive the same row values as the group sums.
		/// </summary>
		public void Datasp_cotInformeporVendedor__Rendering(object sender, System.EventArgs e)
		{
			this.Text25_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
			this.Text28_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
			this.Text30_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
			this.Text68_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
			this.Text69_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesComisionArticulo);
			this.Text70_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
		}

		/// <summary>
		/// For Text30, Text68, Text69 and Text70, the getter is defined further down in this file.
		/// </summary>
		public void Datasp_cotInformeporVendedor__EndRender(object sender, System.EventArgs e)
		{
			this.Text25.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text25_GetValue_End));
			this.Text28.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
			this.Text30.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text30_GetValue_End));
			this.Text68.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text68_GetValue_End));
			this.Text69.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text69_GetValue_End));
			this.Text70.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text70_GetValue_End));
		}

		/// <summary>
		/// Computes nothing itself: the string only carries the Sum expression over the data band
		/// and DetallesNeto. StoreToPrinted keeps the rendered text, so the getter set by
		/// Datasp_cotInformeporVendedor__EndRender can fill it in later.
		/// </summary>
		public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
			e.StoreToPrinted = true;
		}
		/// <summary>
		/// ChangeType turns the running sum into a decimal, and {0:N0} rounds it to a whole number
		/// with the current culture's group separator. Example: 3500.6 prints as 3,501 under an
		/// English culture.
		/// </summary>
		public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return string.Format("{0:N0}", (decimal)ChangeType(Text30_Sum.GetValue(), typeof(decimal), true));
		}

		/// <summary>
		/// Same pattern as Text30, for DetallesTotalComision and Text68_Sum.
		/// </summary>
		public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
			e.StoreToPrinted = true;
		}
		public string Text68_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return string.Format("{0:N0}", (decimal)ChangeType(Text68_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesComisionArticulo)}";
			e.StoreToPrinted = true;
		}
		public string Text69_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return string.Format("{0:N0}", (decimal)ChangeType(Text69_Sum.GetValue(), typeof(decimal), true));
		}

		/// <summary>
		/// Same pattern, for DetallesCantidad and Text70_Sum. Because of N0, fractional quantities
		/// lose their decimals: 12.4 prints as 12.
		/// </summary>
		public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
			e.StoreToPrinted = true;
		}
		public string Text70_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return string.Format("{0:N0}", (decimal)ChangeType(Text70_Sum.GetValue(), typeof(decimal), true));
		}

		/// <summary>
		/// Subscribed to the report's own EndRender, not a band's, so it runs once the whole report
		/// has rendered. Only then does Text26's getter read a final value.
		/// </summary>
		public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
		{
			this.Text26.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text26_GetValue_End));
		}
	}
}
