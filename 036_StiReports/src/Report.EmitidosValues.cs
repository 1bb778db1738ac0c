/*
 * Supplies the value, tag, tooltip and condition handlers for a Stimulsoft report that lists rows
 * of the sp_cotDespachosPendientes data source, grouped by analysis code and then by business-unit
 * code. Label cells return fixed strings. Detail cells format fields of the current row. Header
 * cells show the @fecini and @fecfin query parameters, the current date and time, the branch and
 * the filter names. Totals take two steps: a __GetValue handler stores a "#%#{Sum(...)}"
 * placeholder with StoreToPrinted set, and the matching _GetValue_End method later formats the
 * accumulated TextN_Sum value as a decimal. Two condition handlers read the shared tipo field to
 * blank out whole groups of components, and two near-identical handler sets serve the "Emitidos"
 * and "Pendientes" layouts.
 */
using System;
using System.Drawing;
using System.Drawing.Printing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Builds Text21's final text from the Text21_Sum aggregate. ChangeType is called with the
		/// target decimal and the flag true, and the result is then unboxed with a (decimal) cast,
		/// so it must come back as a boxed decimal. CheckExcelValue sees the number before
		/// TextFormat turns it into the displayed string.
		/// </summary>
		public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text21.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text21_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// The Sum is scoped to GroupHeaderBand2, so it totals only the rows of the current group
		/// of that band. The string is a placeholder kept with the printed component, and
		/// Text52_GetValue_End replaces it once Text52_Sum holds the total.
		/// </summary>
		public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Cantidad_Despachada)}";
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Final step for Text52, following the same pattern as Text21_GetValue_End but reading
		/// Text52_Sum.
		/// </summary>
		public string Text52_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text52.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text52_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Group total of Cantidad_Solicitada for GroupHeaderBand2. Its deferred text is produced
		/// by Text55_GetValue_End.
		/// </summary>
		public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
			e.StoreToPrinted = true;
		}

		public string Text55_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text55.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text55_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Group total of the Total column for GroupHeaderBand2. The space after the comma inside
		/// the expression does not change the band or the field it names.
		/// </summary>
		public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand2, sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}

		public string Text56_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text56.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text56_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// A fixed caption that still passes through CheckExcelValue and the component's
		/// TextFormat, the same way the numeric cells do.
		/// </summary>
		public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text57.TextFormat.Format(CheckExcelValue(sender, "Total Analisis"));
		}

		/// <summary>
		/// This total is scoped to the Datasp_invTrazaOC_PE band, not to a group header, so it runs
		/// over every row that band prints even though the field belongs to
		/// sp_cotDespachosPendientes.
		/// </summary>
		public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Saldo)}";
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Formats the Datasp_invTrazaOC_PE-wide Saldo total held in Text31_Sum.
		/// </summary>
		public string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text31.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text31_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Band-wide total of Cantidad_Despachada. Text32_GetValue_End finishes it.
		/// </summary>
		public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Despachada)}";
			e.StoreToPrinted = true;
		}

		public string Text32_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text32.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text32_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Band-wide total of Cantidad_Solicitada. Text33_GetValue_End finishes it.
		/// </summary>
		public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
			e.StoreToPrinted = true;
		}

		public string Text33_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text33.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text33_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Caption for the band-wide totals row, formatted like Text57.
		/// </summary>
		public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text34.TextFormat.Format(CheckExcelValue(sender, "Total General"));
		}

		/// <summary>
		/// This Sum names no band, so it accumulates the Total field over the whole data source
		/// rather than over one group or band.
		/// </summary>
		public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Formats the report-wide Total held in Text46_Sum.
		/// </summary>
		public string Text46_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text46.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text46_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Condition handler: components wired to it stay as designed only when tipo equals 1. For
		/// any other value, for example 999, it gives them a transparent brush, removes all border
		/// sides and disables them, so they are not rendered.
		/// </summary>
		private void Emitidos_Conditions(object sender, System.EventArgs e)
		{
			// The border is first replaced by a clone of itself, so setting Side to None changes
			// that new object rather than the instance the component held before.
			if(tipo != 1)
			{
				((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;

			}
		}

		/// <summary>
		/// The trailing CR LF adds a line break after the title.
		/// </summary>
		public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Pedidos Emitidos\r\n";
		}

		public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text93.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
		}

		public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Hasta:";
		}

		/// <summary>
		/// Takes nombre_fantasia from sp_Registro_Sel, a data source separate from the order rows.
		/// </summary>
		public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_Registro_Sel.nombre_fantasia, true);
		}

		/// <summary>
		/// Today is formatted by Text114's own TextFormat, which sets how the date appears.
		/// </summary>
		public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text114.TextFormat.Format(CheckExcelValue(sender, Today));
		}

		/// <summary>
		/// When codsuc is 0, IIF selects "TODAS" and the cell reads "Sucursal:TODAS"; any other
		/// code shows DatosSucursal.nomsuc. No space is added after the colon.
		/// </summary>
		public void Text115__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Sucursal:" + ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
		}

		public void Text116__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text116.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
		}

		public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desde";
		}

		public void Text118__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Pedidos Emitidos Analisis/U.Negocios";
		}

		/// <summary>
		/// Name of the analysis filter, taken from datosfiltro rather than from the current row.
		/// </summary>
		public void Text119__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Analisis:" + ToString(sender, datosfiltro.nomanalisis, true);
		}

		public void Text120__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U.Negocio:" + ToString(sender, datosfiltro.nomunineg, true);
		}

		/// <summary>
		/// Prints the current time through Text88's TextFormat.
		/// </summary>
		public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text88.TextFormat.Format(CheckExcelValue(sender, Time));
		}

		/// <summary>
		/// The page-count placeholder is deferred because the total number of pages is only known
		/// after the whole report is rendered. Text90_GetValue_End supplies the final text.
		/// </summary>
		public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{PageNofM}";
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Formats PageNofM once rendering has finished.
		/// </summary>
		public string Text90_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text90.TextFormat.Format(CheckExcelValue(sender, PageNofM));
		}

		/// <summary>
		/// Group key for GroupHeaderBand5: the analysis code of the current row. The Sum totals
		/// scoped to this band (Text157 to Text160) cover the rows under each analysis code.
		/// </summary>
		public void GroupHeaderBand5__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_cotDespachosPendientes.codanadetalle;
		}

		/// <summary>
		/// Joins the code and its description with " - ", so code 10 with description "X" prints
		/// "10 - X".
		/// </summary>
		public void Text121__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.codanadetalle, true) + " - " + ToString(sender, sp_cotDespachosPendientes.analisisdetalle, true);
		}

		public void Text122__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Analisis:\r\n";
		}

		/// <summary>
		/// Group key for GroupHeaderBand6: the business-unit code. Text152 to Text155 total the
		/// rows under each value of this key.
		/// </summary>
		public void GroupHeaderBand6__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_cotDespachosPendientes.coduninegdetalle;
		}

		/// <summary>
		/// Same "code - description" layout as Text121, applied to the business unit.
		/// </summary>
		public void Text123__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.coduninegdetalle, true) + " - " + ToString(sender, sp_cotDespachosPendientes.uninegdetalle, true);
		}

		public void Text124__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U.Negocio:\r\n";
		}

		/// <summary>
		/// Column captions for the detail rows follow. Some carry a trailing CR LF that adds a
		/// second line.
		/// </summary>
		public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "N° NP\r\n";
		}

		public void Text126__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Codigo";
		}

		public void Text127__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Precio";
		}

		public void Text128__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "C.Solicitada";
		}

		public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "N° O/C";
		}

		public void Text130__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Descripción";
		}

		public void Text131__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Saldo";
		}

		public void Text132__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "F.Entrega";
		}

		public void Text133__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "C. Despachada";
		}

		public void Text134__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "F.Emisión";
		}

		public void Text135__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Precio Total";
		}

		public void Text136__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Cliente";
		}

		/// <summary>
		/// The six leading spaces indent the seller name. Text150 produces the identical string.
		/// </summary>
		public void Text137__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
		}

		/// <summary>
		/// The tag holds the same NP field as the displayed text but is converted with the flag
		/// false, where GetValue uses true.
		/// </summary>
		public void Text138__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.NP, false);
		}

		public void Text138__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.NP, true);
		}

		/// <summary>
		/// The tooltip is a fixed string and is the same for every row.
		/// </summary>
		public void Text138__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = "Doble Click Abrir Documento";
		}

		public void Text139__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);
		}

		public void Text140__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.Articulo, true);
		}

		public void Text141__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = String.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
		}

		/// <summary>
		/// The dd/MM/yy pattern prints the delivery date as two-digit day, month and year separated
		/// by slashes. A null value formats as an empty string.
		/// </summary>
		public void Text142__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = String.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
		}

		/// <summary>
		/// Numeric detail cells pass the raw field through CheckExcelValue and leave the number
		/// format to the component's TextFormat.
		/// </summary>
		public void Text143__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text143.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
		}

		public void Text144__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text144.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Despachada));
		}

		public void Text145__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text145.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
		}

		public void Text146__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text146.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Total));
		}

		public void Text147__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text147.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo));
		}

		/// <summary>
		/// The cell shows RutCliente, and the matching tooltip handler shows the client's name.
		/// </summary>
		public void Text148__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
		}

		/// <summary>
		/// Converted with the flag false, as the Text138 tag is.
		/// </summary>
		public void Text148__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.Cliente, false);
		}

		/// <summary>
		/// Emission date, formatted with the same dd/MM/yy pattern as Fecha_Entrega.
		/// </summary>
		public void Text149__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = String.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
		}

		public void Text150__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
		}

		public void Text151__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Cliente, true);
		}

		/// <summary>
		/// Business-unit subtotal of Saldo, scoped to GroupHeaderBand6. Text152_GetValue_End
		/// finishes it.
		/// </summary>
		public void Text152__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand6,sp_cotDespachosPendientes.Saldo)}";
			e.StoreToPrinted = true;
		}

		public string Text152_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text152.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text152_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text153__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand6,sp_cotDespachosPendientes.Cantidad_Despachada)}";
			e.StoreToPrinted = true;
		}

		public string Text153_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text153.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text153_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text154__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand6,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
			e.StoreToPrinted = true;
		}

		public string Text154_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text154.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text154_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Business-unit subtotal of Total. As with Text56, the space inside the expression has no
		/// effect.
		/// </summary>
		public void Text155__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand6, sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}

		public string Text155_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text155.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text155_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Caption for the business-unit subtotal row.
		/// </summary>
		public void Text156__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text156.TextFormat.Format(CheckExcelValue(sender, "Total U.Negocio"));
		}

		/// <summary>
		/// Analysis-level subtotal of Saldo, scoped to GroupHeaderBand5, the outer grouping by
		/// codanadetalle.
		/// </summary>
		public void Text157__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand5,sp_cotDespachosPendientes.Saldo)}";
			e.StoreToPrinted = true;
		}

		public string Text157_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text157.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text157_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text158__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand5,sp_cotDespachosPendientes.Cantidad_Despachada)}";
			e.StoreToPrinted = true;
		}

		public string Text158_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text158.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text158_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text159__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand5,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
			e.StoreToPrinted = true;
		}

		public string Text159_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text159.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text159_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Analysis-level subtotal of Total. Text160_GetValue_End finishes it.
		/// </summary>
		public void Text160__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(GroupHeaderBand5, sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}

		public string Text160_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text160.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text160_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text161__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text161.TextFormat.Format(CheckExcelValue(sender, "Total Analisis"));
		}

		/// <summary>
		/// Grand totals for this layout are scoped to DataBand2, so they cover every detail row
		/// that band prints.
		/// </summary>
		public void Text162__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(DataBand2,sp_cotDespachosPendientes.Saldo)}";
			e.StoreToPrinted = true;
		}

		public string Text162_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text162.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text162_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text163__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(DataBand2,sp_cotDespachosPendientes.Cantidad_Despachada)}";
			e.StoreToPrinted = true;
		}

		public string Text163_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text163.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text163_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text164__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(DataBand2,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
			e.StoreToPrinted = true;
		}

		public string Text164_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text164.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text164_Sum.GetValue(), typeof(decimal), true))));
		}

		public void Text165__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text165.TextFormat.Format(CheckExcelValue(sender, "Total General"));
		}

		/// <summary>
		/// Like Text46, this total names no band and so sums Total over the whole data source.
		/// </summary>
		public void Text166__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}

		public string Text166_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text166.TextFormat.Format(CheckExcelValue(sender, ((decimal)ChangeType(Text166_Sum.GetValue(), typeof(decimal), true))));
		}

		/// <summary>
		/// Mirrors Emitidos_Conditions but keeps its components only when tipo equals 999. With
		/// tipo 1 these components are disabled and those under Emitidos_Conditions stay; with 999
		/// the reverse happens. Any third value disables both sets.
		/// </summary>
		private void Emitidos2_Conditions(object sender, System.EventArgs e)
		{
			if (tipo != 999)
			{
				((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;

			}
		}

		/// <summary>
		/// Start of the second layout, which repeats the header, grouping and caption handlers for
		/// the "Pendientes" pages.
		/// </summary>
		public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text50.TextFormat.Format(CheckExcelValue(sender, Time));
		}

		/// <summary>
		/// Deferred page counter for the second layout, finished by Text58_GetValue_End.
		/// </summary>
		public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{PageNofM}";
			e.StoreToPrinted = true;
		}

		public string Text58_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text58.TextFormat.Format(CheckExcelValue(sender, PageNofM));
		}

		public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Pedidos Pendientes\r\n";
		}

		public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text60.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
		}

		public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Hasta:";
		}

		/// <summary>
		/// Shows the empresa field of sp_Registro_Sel where the first layout shows nombre_fantasia,
		/// followed by a line break.
		/// </summary>
		public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
		}

		public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text63.TextFormat.Format(CheckExcelValue(sender, Today));
		}

		/// <summary>
		/// Same branch rule as Text115: a codsuc of 0 prints "Sucursal:TODAS".
		/// </summary>
		public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Sucursal:" + ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
		}

		public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text65.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
		}

		public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Desde";
		}

		public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Despachos Pendientes Analisis/U.Negocios";
		}

		public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Analisis:" + ToString(sender, datosfiltro.nomanalisis, true);
		}

		public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U.Negocio:" + ToString(sender, datosfiltro.nomunineg, true);
		}

		/// <summary>
		/// Group key for GroupHeaderBand3: the analysis code, the counterpart of GroupHeaderBand5
		/// in the first layout.
		/// </summary>
		public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_cotDespachosPendientes.codanadetalle;
		}

		public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.codanadetalle, true) + " - " + ToString(sender, sp_cotDespachosPendientes.analisisdetalle, true);
		}

		public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Analisis:\r\n";
		}

		/// <summary>
		/// Group key for GroupHeaderBand4: the business-unit code, the counterpart of
		/// GroupHeaderBand6.
		/// </summary>
		public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = sp_cotDespachosPendientes.coduninegdetalle;
		}

		public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_cotDespachosPendientes.coduninegdetalle, true) + " - " + ToString(sender, sp_cotDespachosPendientes.uninegdetalle, true);
		}

		public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "U.Negocio:\r\n";
		}

		/// <summary>
		/// Column captions for the second layout's detail rows.
		/// </summary>
		public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "N° NP\r\n";
		}

		public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Codigo";
		}

		public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Precio";
		}

		public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "C. Solicitada";
		}

		public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "N° O/C";
		}
	}
}
