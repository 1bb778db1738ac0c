/*
 * Supplies the text of a Stimulsoft report's components: fixed captions, header values such as
 * dates, branch and filter names, field values from sp_venEstadistica_Analisis, and group and
 * grand totals. Aggregate handlers put a "#%#{...}" expression into e.Value and set
 * StoreToPrinted, and a matching *_GetValue_End method builds the final text from the report's
 * aggregate members, such as Text85_Sum1 and Text85_Sum2. Most sums are nets: rows whose libro is
 * "+" add, rows whose libro is "-" subtract, and rows with any other libro count toward neither.
 * Group headers key on codfam, codsub and codbus. ResumenporSubFamilia_Conditions hides its
 * component unless tipo is 3.
 */
namespace StiReports
{
	using System;
	using System.Data;
	using System.Drawing;
	using System.Resources;
	using System.Data.SqlClient;

	using Stimulsoft.Base;
	using Stimulsoft.Base.Drawing;
	using Stimulsoft.Report;
	using Stimulsoft.Report.Dialogs;
	using Stimulsoft.Report.Components;

	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Fixed caption: the string assigned to e.Value becomes the component's text, with no data
		/// lookup.
		/// </summary>
		public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U. Med.";
		}

		public void Text162__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Precio Total";
		}

		public void Text165__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desc. Global";
		}

		public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretot for the current GroupHeaderBand11 group, as SumIf over "+" rows minus
			// SumIf over "-" rows. For example, "+" rows of 100 and 50 and a "-" row of 40 give
			// 150 - 40 = 110.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand11,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand11,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			// StoreToPrinted keeps the expression text on the printed component so that the value
			// from Text85_GetValue_End can take its place once the group's sums are known.
			e.StoreToPrinted = true;
		}
		public string Text85_GetValue_End(StiComponent sender)
		{
			// Mirrors the expression in C#: Text85_Sum1 holds the "+" sum and Text85_Sum2 the "-"
			// sum. Each is converted to decimal and subtracted, then the result is formatted with
			// Text85's TextFormat after CheckExcelValue.
			return this.Text85.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text85_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text85_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family name from the current data row, converted to text by the report's ToString
			// helper.
			e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomfam, true);
		}

		public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, sp_venEstadistica_Analisis.codfam, true);
		}

		public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net cantidad across DataBand2 rather than a single group. The result is built the
			// same way as Text85: "+" quantities minus "-" quantities.
			e.Value = "#%#{\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text83_GetValue_End(StiComponent sender)
		{
			// The difference is formatted with Text83's own TextFormat, so units and money totals
			// can show different number formats.
			return this.Text83.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text83_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text83_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Counts distinct numinv values over DataBand2, so several rows from the same document
			// count once. For example, rows with numinv 7, 7 and 9 give 2.
			e.Value = "#%#{CountDistinct(DataBand2,sp_venEstadistica_Analisis.numinv)}";
			e.StoreToPrinted = true;
		}
		public string Text82_GetValue_End(StiComponent sender)
		{
			// The count is converted to long, not decimal, before it is formatted.
			return this.Text82.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text82_CountDistinct.GetValue(), typeof(long), true)));
		}

		public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// MaxStr returns the largest abruni string in the GroupHeaderBand11 group, so a single
			// unit label is shown even when the group's rows use different units.
			e.Value = "#%#{MaxStr(GroupHeaderBand11,sp_venEstadistica_Analisis.abruni)}";
			e.StoreToPrinted = true;
		}
		public string Text62_GetValue_End(StiComponent sender)
		{
			// Passes the string through ToString without TextFormat, because a unit label has no
			// number format.
			return ToString(sender, StiReport.ChangeType(Text62_MaxStr.GetValue(), typeof(string), true), true);
		}

		public void Text166__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net global discount (descuentoglobal) for the GroupHeaderBand11 group, "+" rows
			// minus "-" rows.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand11,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand11,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text166_GetValue_End(StiComponent sender)
		{
			// Subtracts the "-" aggregate Text166_Sum2 from the "+" aggregate Text166_Sum1 and
			// formats the result with Text166's TextFormat.
			return this.Text166.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text166_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text166_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text167__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretotDescGlobal for the GroupHeaderBand11 group, following the same "+" minus
			// "-" rule as the other columns.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand11,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand11,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text167_GetValue_End(StiComponent sender)
		{
			return this.Text167.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text167_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text167_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL GENERAL ";
		}

		public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Grand-total amount over DataBand2, using pretotDescGlobal rather than pretot.
			e.Value = "#%#{\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text89_GetValue_End(StiComponent sender)
		{
			// The final value is computed only from the two stored aggregates, so the subtraction
			// order decides the sign: Sum1 is the "+" side.
			return this.Text89.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text89_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text89_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Uses the same expression as Text83: net cantidad over DataBand2.
			e.Value = "#%#{\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text107_GetValue_End(StiComponent sender)
		{
			return this.Text107.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text107_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text107_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text168__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretot over DataBand2, the grand-total counterpart of Text85.
			e.Value = "#%#{\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text168_GetValue_End(StiComponent sender)
		{
			return this.Text168.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text168_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text168_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text169__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net descuentoglobal over DataBand2, the grand-total counterpart of Text166.
			e.Value = "#%#{\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand2,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text169_GetValue_End(StiComponent sender)
		{
			return this.Text169.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text169_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text169_Sum2.GetValue(), typeof(decimal), true)));
		}
		/// <summary>
		/// Runs as a condition handler whose sender must implement IStiBrush and IStiBorder and be
		/// a StiComponent; otherwise the casts throw InvalidCastException.
		/// </summary>
		private void ResumenporSubFamilia_Conditions(object sender, System.EventArgs e)
		{
			// For any tipo other than 3, the component becomes transparent, loses its borders and
			// is disabled. The border is cloned before Side is changed, so the change applies only
			// to this component's own copy and not to a border object it may share with others.
			if (tipo!=3)
			{
				((IStiBrush)sender).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
				((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
				((IStiBorder)sender).Border.Side = StiBorderSides.None;
				((StiComponent) sender).Enabled = false;
			}
		}

		public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Analisis de Venta por Articulo";
		}

		public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Start date of the period. FecIni goes through CheckExcelValue and then through
			// Text5's TextFormat.
			e.Value = this.Text5.TextFormat.Format(this.CheckExcelValue(sender, this.FecIni));
		}

		public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Hasta:";
		}

		public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Company name from sp_Registro_Sel, followed by a line break.
			e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
		}

		public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Current date, formatted with Text8's TextFormat.
			e.Value = this.Text8.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
		}

		public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// End date of the period, shown after the "Hasta:" caption.
			e.Value = this.Text10.TextFormat.Format(this.CheckExcelValue(sender, this.FecFin));
		}

		public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Resumen por SubFamilia";
		}

		public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Analysis name from datosfiltro, added after the "Analisis:" prefix.
			e.Value = "Analisis:" + this.ToString(sender, datosfiltro.nomanalisis, true);
		}

		public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desde:";
		}

		public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// A codsuc of 0 shows "TODAS"; any other value shows DatosSucursal.nomsuc. IIF is a
			// method call, so DatosSucursal.nomsuc is read even when codsuc is 0.
			e.Value = "Sucursal:" + this.ToString(sender, this.IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
		}

		public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U.Negocio:" + this.ToString(sender, datosfiltro.nomunineg, true);
		}

		public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Current time, formatted with Text2's TextFormat.
			e.Value = this.Text2.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
		}

		public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Page "N of M" is deferred with StoreToPrinted because the total page count is known
			// only after rendering.
			e.Value = "#%#{PageNofM}";
			e.StoreToPrinted = true;
		}
		public string Text3_GetValue_End(StiComponent sender)
		{
			// Formats the PageNofM value with Text3's TextFormat.
			return this.Text3.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
		}

		/// <summary>
		/// Grouping key for GroupHeaderBand1: a new family group starts whenever codfam changes
		/// between consecutive rows.
		/// </summary>
		public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_venEstadistica_Analisis.codfam;
		}

		public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, sp_venEstadistica_Analisis.codfam, true) + " - " + this.ToString(sender, sp_venEstadistica_Analisis.nomfam, true);
		}

		public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Familia:\r\n";
		}

		/// <summary>
		/// Grouping key for GroupHeaderBand2: codsub starts a new subfamily group.
		/// </summary>
		public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_venEstadistica_Analisis.codsub;
		}

		/// <summary>
		/// Grouping key for GroupHeaderBand7, taken from codbus.
		/// </summary>
		public void GroupHeaderBand7__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_venEstadistica_Analisis.codbus;
		}

		public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "SubFamilia";
		}

		public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Unidades";
		}

		public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Sub Total";
		}

		public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Descripción";
		}

		public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Doc.";
		}

		public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U. Med.";
		}

		public void Text147__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desc. Global";
		}

		public void Text149__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Total";
		}

		public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretot for the current GroupHeaderBand2 subfamily group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text50_GetValue_End(StiComponent sender)
		{
			// Sum1 ("+") minus Sum2 ("-"), formatted with Text50's TextFormat.
			return this.Text50.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text50_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text50_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, sp_venEstadistica_Analisis.codsub, true);
		}

		public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomsub, true);
		}

		public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Distinct numinv count within the GroupHeaderBand2 group.
			e.Value = "#%#{CountDistinct(GroupHeaderBand2,sp_venEstadistica_Analisis.numinv)}";
			e.StoreToPrinted = true;
		}
		public string Text20_GetValue_End(StiComponent sender)
		{
			// Converts the count to long and formats it with Text20's TextFormat.
			return this.Text20.TextFormat.Format(this.CheckExcelValue(sender, StiReport.ChangeType(Text20_CountDistinct.GetValue(), typeof(long), true)));
		}

		public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net cantidad within the GroupHeaderBand2 group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text19_GetValue_End(StiComponent sender)
		{
			// Unlike the other totals, the difference goes through ToString instead of
			// Text19.TextFormat, so the component's number format is not applied here.
			return this.ToString(sender, (decimal)StiReport.ChangeType(Text19_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text19_Sum2.GetValue(), typeof(decimal), true), true);
		}

		public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Largest abruni string within the GroupHeaderBand7 group.
			e.Value = "#%#{MaxStr(GroupHeaderBand7,sp_venEstadistica_Analisis.abruni)}";
			e.StoreToPrinted = true;
		}
		public string Text68_GetValue_End(StiComponent sender)
		{
			// Returns the unit text unformatted, as Text62 does.
			return this.ToString(sender, StiReport.ChangeType(Text68_MaxStr.GetValue(), typeof(string), true), true);
		}

		public void Text150__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net descuentoglobal within the GroupHeaderBand2 group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text150_GetValue_End(StiComponent sender)
		{
			// Formats the net subfamily discount with Text150's TextFormat.
			return this.Text150.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text150_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text150_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text151__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretotDescGlobal within the GroupHeaderBand2 group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand2,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text151_GetValue_End(StiComponent sender)
		{
			// Formats the difference of Text151_Sum1 and Text151_Sum2 with Text151's TextFormat.
			return this.Text151.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text151_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text151_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family total label built from the current row's codfam. For example, codfam 12 gives
			// "TOTAL FAMILIA 12".
			e.Value = "TOTAL FAMILIA " + this.ToString(sender, sp_venEstadistica_Analisis.codfam, true);
		}

		public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretotDescGlobal for the whole GroupHeaderBand1 family group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text52_GetValue_End(StiComponent sender)
		{
			// Formats the family net amount with Text52's TextFormat.
			return this.Text52.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text52_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text52_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net cantidad for the GroupHeaderBand1 family group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text61_GetValue_End(StiComponent sender)
		{
			// Formats the family net quantity with Text61's TextFormat.
			return this.Text61.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text61_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text61_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text152__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net descuentoglobal for the GroupHeaderBand1 family group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text152_GetValue_End(StiComponent sender)
		{
			// Formats the family net discount with Text152's TextFormat.
			return this.Text152.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text152_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text152_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text153__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Net pretot for the GroupHeaderBand1 family group.
			e.Value = "#%#{\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text153_GetValue_End(StiComponent sender)
		{
			// Formats the family net price total with Text153's TextFormat.
			return this.Text153.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text153_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text153_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "TOTAL GENERAL ";
		}

		public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Grand-total pretotDescGlobal over DataBand1, the band that holds the family and
			// subfamily detail.
			e.Value = "#%#{\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text54_GetValue_End(StiComponent sender)
		{
			// Formats the DataBand1 grand total with Text54's TextFormat.
			return this.Text54.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text54_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text54_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Grand-total net cantidad over DataBand1.
			e.Value = "#%#{\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
		public string Text66_GetValue_End(StiComponent sender)
		{
			// Formats the DataBand1 quantity total with Text66's TextFormat.
			return this.Text66.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(Text66_Sum1.GetValue(), typeof(decimal), true) - (decimal)StiReport.ChangeType(Text66_Sum2.GetValue(), typeof(decimal), true)));
		}

		public void Text154__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Grand-total net descuentoglobal over DataBand1.
			e.Value = "#%#{\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
			e.StoreToPrinted = true;
		}
	}
}
