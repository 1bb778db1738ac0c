/*
 * Supplies the event handlers of a Stimulsoft report that prints fixed captions, fields of the
 * current row, totals and a difference from the data sources pvtDetalleEfectivo, pvtMovCajaEnc,
 * DetalleCierreNC, PagosDetalle, Pagos and Movimientos. Text handlers either return a literal
 * caption or format one field through the component's own TextFormat. Filter handlers split
 * pvtDetalleEfectivo rows between two bands by tipo. Condition handlers disable several bands when
 * CierreCiego equals 1, and disable three text components on every line after the first. Each band
 * total runs in a fixed cycle: BeginRender resets the sum and clears the text, Rendering adds each
 * row, and EndRender hands the text a method that formats the finished sum.
 */
using System;
using System.Data;
using System.Drawing;
using Stimulsoft.Base;
using Stimulsoft.Base.Picker;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.BarCodes;
using Stimulsoft.Report.Table;
using Stimulsoft.Report.CrossTable;
using Stimulsoft.Report.CrossTab.Design;
using Stimulsoft.Report.CrossTab;
using Stimulsoft.Report.Export;
using Stimulsoft.Base.Localization;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.StiCodeTypeNameSpace;


namespace Reports
{
	/// <summary>
	/// Summary description for Report.
	/// </summary>
	public partial class Report : Stimulsoft.Report.StiReport
	{

		private void Text21_Conditions(System.Object sender, System.EventArgs e)
		{
			// Line is the report's current line number, starting at 1, so this branch covers every
			// line from the second one on.
			if (this.Line > 1) 
			{
				((Stimulsoft.Report.Components.IStiTextBrush)sender).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				// The font is applied with all permissions. The border is cloned before Side is
				// cleared, so the change lands on a copy rather than on the object the Border
				// property returned.
				Stimulsoft.Report.Components.StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8), Stimulsoft.Report.Components.StiConditionPermissions.All);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		public void Text21__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "DETALLE EFECTIVO";
		}

		/// <summary>
		/// When CierreCiego equals 1, the band is made transparent and borderless and is then
		/// disabled, which stops it and its components from printing. Any other value, 0 included,
		/// leaves the band as designed. The same block guards DatapvtDetalleEfectivo, FooterBand4,
		/// FooterBand6, HeaderBand5, DataBand5 and FooterBand8.
		/// </summary>
		private void DataBand1_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		/// <summary>
		/// Filter for DataBand1. It keeps a pvtDetalleEfectivo row only when tipo, as lowercase
		/// text, equals "2".
		/// </summary>
		public void DataBand1__GetFilter(System.Object sender, Stimulsoft.Report.Events.StiFilterEventArgs e)
		{
			// Both sides are lowercased, so the match ignores letter case. A tipo of 2 gives "2"
			// == "2" and passes. Rows with tipo 1 pass the filter of the DatapvtDetalleEfectivo
			// band instead, and rows with any other tipo pass neither filter.
			e.Value = pvtDetalleEfectivo.tipo.ToString().ToLower() == this.ToString("2").ToLower();
		}

		/// <summary>
		/// Text5, Text6 and Text7 print valor, cantidad and total of the current tipo-2 row.
		/// </summary>
		public void Text5__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, pvtDetalleEfectivo.valor, true);
		}

		public void Text6__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, pvtDetalleEfectivo.cantidad, true);
		}

		public void Text7__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// total goes through CheckExcelValue with the sender and is then formatted by Text7's
			// own TextFormat, so changing that format in the designer changes this output.
			e.Value = this.Text7.TextFormat.Format(this.CheckExcelValue(sender, pvtDetalleEfectivo.total));
		}

		private void Text8_Conditions(System.Object sender, System.EventArgs e)
		{
			if (this.Line > 1) 
			{
				((Stimulsoft.Report.Components.IStiTextBrush)sender).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				Stimulsoft.Report.Components.StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8), Stimulsoft.Report.Components.StiConditionPermissions.All);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		public void Text8__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "BILLETES";
		}

		/// <summary>
		/// Same CierreCiego rule as DataBand1, applied to the band that lists tipo-1 rows.
		/// </summary>
		private void DatapvtDetalleEfectivo_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		/// <summary>
		/// Filter for the DatapvtDetalleEfectivo band. It keeps rows whose tipo, lowercased, equals
		/// "1".
		/// </summary>
		public void DatapvtDetalleEfectivo__GetFilter(System.Object sender, Stimulsoft.Report.Events.StiFilterEventArgs e)
		{
			e.Value = pvtDetalleEfectivo.tipo.ToString().ToLower() == this.ToString("1").ToLower();
		}

		/// <summary>
		/// These three handlers mirror Text5 to Text7 for the tipo-1 band. The total again uses the
		/// target component's own TextFormat.
		/// </summary>
		public void DatapvtDetalleEfectivo_valor__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, pvtDetalleEfectivo.valor, true);
		}

		public void DatapvtDetalleEfectivo_cantidad__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, pvtDetalleEfectivo.cantidad, true);
		}

		public void DatapvtDetalleEfectivo_total__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.DatapvtDetalleEfectivo_total.TextFormat.Format(this.CheckExcelValue(sender, pvtDetalleEfectivo.total));
		}

		/// <summary>
		/// Same line rule as Text21 and Text8, applied to Text4.
		/// </summary>
		private void Text4_Conditions(System.Object sender, System.EventArgs e)
		{
			if (this.Line > 1) 
			{
				((Stimulsoft.Report.Components.IStiTextBrush)sender).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				Stimulsoft.Report.Components.StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8), Stimulsoft.Report.Components.StiConditionPermissions.All);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		public void Text4__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "MONEDAS";
		}

		/// <summary>
		/// Same CierreCiego rule, applied to FooterBand4.
		/// </summary>
		private void FooterBand4_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		public void Text29__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL EFECTIVO SISTEMA";
		}

		/// <summary>
		/// Prints efectivo from pvtMovCajaEnc, formatted by Text30's TextFormat.
		/// </summary>
		public void Text30__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text30.TextFormat.Format(this.CheckExcelValue(sender, pvtMovCajaEnc.efectivo));
		}

		/// <summary>
		/// Same CierreCiego rule, applied to FooterBand6.
		/// </summary>
		private void FooterBand6_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		/// <summary>
		/// Prints efectivocaja minus efectivo from pvtMovCajaEnc.
		/// </summary>
		public void Text43__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The subtraction runs before formatting. For example, efectivocaja 1200 and efectivo
			// 1250 give -50. A negative result therefore means efectivocaja is the smaller figure,
			// and equal values print as zero in Text43's format.
			e.Value = this.Text43.TextFormat.Format(this.CheckExcelValue(sender, pvtMovCajaEnc.efectivocaja - pvtMovCajaEnc.efectivo));
		}

		public void Text46__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "DIFERENCIA";
		}

		public void Text49__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Observación:";
		}

		/// <summary>
		/// Prints comentario from pvtMovCajaEnc as text.
		/// </summary>
		public void Text50__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, pvtMovCajaEnc.comentario, true);
		}

		/// <summary>
		/// Same CierreCiego rule, applied to HeaderBand5.
		/// </summary>
		private void HeaderBand5_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		/// <summary>
		/// Text51 to Text56 return fixed header captions. Two of them are the same literal.
		/// </summary>
		public void Text51__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "DETALLE NOTAS DE CREDITO";
		}

		public void Text52__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TIPO";
		}

		public void Text53__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "NUMERO";
		}

		public void Text54__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "MONTO";
		}

		public void Text55__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TIPDOC REF";
		}

		public void Text56__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "NUMERO";
		}

		/// <summary>
		/// Same CierreCiego rule, applied to DataBand5. When that band is disabled, its Rendering
		/// handler adds nothing to Text63_Sum.
		/// </summary>
		private void DataBand5_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		/// <summary>
		/// Text57 to Text61 format fields of the current DetalleCierreNC row. Numeric fields use
		/// each component's TextFormat, and nomdoc is converted as text.
		/// </summary>
		public void Text57__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text57.TextFormat.Format(this.CheckExcelValue(sender, DetalleCierreNC.monto));
		}

		public void Text58__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, DetalleCierreNC.nomdoc, true);
		}

		public void Text59__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text59.TextFormat.Format(this.CheckExcelValue(sender, DetalleCierreNC.numinv));
		}

		public void Text60__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text60.TextFormat.Format(this.CheckExcelValue(sender, DetalleCierreNC.tipDocUsadoPago));
		}

		public void Text61__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text61.TextFormat.Format(this.CheckExcelValue(sender, DetalleCierreNC.numDocUsadoPago));
		}

		/// <summary>
		/// Same CierreCiego rule, applied to FooterBand8.
		/// </summary>
		private void FooterBand8_Conditions(System.Object sender, System.EventArgs e)
		{
			if (CierreCiego == 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
			}
		}

		public void Text62__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL NOTAS DE CREDITO";
		}

		/// <summary>
		/// Text63 first receives a marker expression naming DataBand5 and DetalleCierreNC.monto,
		/// kept as literal text rather than a computed value.
		/// </summary>
		public void Text63__GetValue(System.Object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{SumRunning(DataBand5,DetalleCierreNC.monto)}";
			// Storing the value on the printed copy lets DataBand5__EndRender replace it later,
			// through SetText, with the finished sum.
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Resets both PagosDetalle sums and blanks their texts before the band renders. Without
		/// this, totals from an earlier run of the band would carry into this one.
		/// </summary>
		public void DataPagosDetalle__BeginRender(System.Object sender, System.EventArgs e)
		{
			this.Text47_Sum.Init();
			this.Text47.TextValue = "";
			this.Text48_Sum.Init();
			this.Text48.TextValue = "";
		}

		/// <summary>
		/// Each BeginRender handler below resets one band's sum and clears its text. It must fire
		/// before that band's Rendering calls.
		/// </summary>
		public void DataBand3__BeginRender(System.Object sender, System.EventArgs e)
		{
			this.Text26_Sum.Init();
			this.Text26.TextValue = "";
		}

		public void DataBand4__BeginRender(System.Object sender, System.EventArgs e)
		{
			this.Text24_Sum.Init();
			this.Text24.TextValue = "";
		}

		public void DataBand2__BeginRender(System.Object sender, System.EventArgs e)
		{
			this.Text28_Sum.Init();
			this.Text28.TextValue = "";
		}

		/// <summary>
		/// Starts the DetalleCierreNC total at zero so that Text63 reflects only DataBand5 rows.
		/// </summary>
		public void DataBand5__BeginRender(System.Object sender, System.EventArgs e)
		{
			this.Text63_Sum.Init();
			this.Text63.TextValue = "";
		}

		/// <summary>
		/// Formats the accumulated DataBand5 total for Text63. For rows with monto 100 and 250.50,
		/// the sum is 350.50, which is converted to decimal and then formatted.
		/// </summary>
		public System.String Text63_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			// The aggregate's value is converted to decimal with ChangeType before CheckExcelValue
			// and Text63's TextFormat produce the string.
			return this.Text63.TextFormat.Format(this.CheckExcelValue(sender, (System.Decimal)StiReport.ChangeType(this.Text63_Sum.GetValue(), typeof(System.Decimal), true)));
		}

		/// <summary>
		/// After the last row, each text gets a method that computes its final string. The
		/// GetValue_End methods read the sums built during Rendering, so this must run after them.
		/// </summary>
		public void DataPagosDetalle__EndRender(System.Object sender, System.EventArgs e)
		{
			this.Text47.SetText(this.Text47_GetValue_End);
			this.Text48.SetText(this.Text48_GetValue_End);
		}

		public void DataBand3__EndRender(System.Object sender, System.EventArgs e)
		{
			this.Text26.SetText(this.Text26_GetValue_End);
		}

		public void DataBand4__EndRender(System.Object sender, System.EventArgs e)
		{
			this.Text24.SetText(this.Text24_GetValue_End);
		}

		public void DataBand2__EndRender(System.Object sender, System.EventArgs e)
		{
			this.Text28.SetText(this.Text28_GetValue_End);
		}

		public void DataBand5__EndRender(System.Object sender, System.EventArgs e)
		{
			this.Text63.SetText(this.Text63_GetValue_End);
		}

		/// <summary>
		/// Per rendered row, monto and cantidad go into separate sums. For example, rows (100, 2)
		/// and (50, 1) give totals of 150 and 3.
		/// </summary>
		public void DataPagosDetalle__Rendering(System.Object sender, System.EventArgs e)
		{
			this.Text47_Sum.CalcItem(PagosDetalle.monto);
			this.Text48_Sum.CalcItem(PagosDetalle.cantidad);
		}

		/// <summary>
		/// Adds each Pagos.monto rendered by DataBand3 to Text26's sum.
		/// </summary>
		public void DataBand3__Rendering(System.Object sender, System.EventArgs e)
		{
			this.Text26_Sum.CalcItem(Pagos.monto);
		}

		/// <summary>
		/// DataBand4 and DataBand2 both sum Movimientos.monto, but into different totals. Each
		/// total covers only the rows that its own band renders.
		/// </summary>
		public void DataBand4__Rendering(System.Object sender, System.EventArgs e)
		{
			this.Text24_Sum.CalcItem(Movimientos.monto);
		}

		public void DataBand2__Rendering(System.Object sender, System.EventArgs e)
		{
			this.Text28_Sum.CalcItem(Movimientos.monto);
		}

		/// <summary>
		/// Adds each rendered DetalleCierreNC.monto to Text63_Sum, the value read by
		/// Text63_GetValue_End.
		/// </summary>
		public void DataBand5__Rendering(System.Object sender, System.EventArgs e)
		{
			this.Text63_Sum.CalcItem(DetalleCierreNC.monto);
		}
	}
}
