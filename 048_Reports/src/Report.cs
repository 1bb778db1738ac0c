/*
 * Builds a Stimulsoft report of sales per vendor and article. Report variables such as the
 * FECINI–FECFIN date range hold the run's inputs, component fields hold the bands and text boxes,
 * and each __GetValue handler fills one text box as the engine renders it. Rows come from the
 * sp_venVentasPorVendedorArticulos data source and are nested in four groups, keyed by codven,
 * DetallesCodFam, DetallesCodSub and DetallesCodbus. Each footer total is filled in two steps: its
 * __GetValue handler stores a "#%#" placeholder with StoreToPrinted, and the matching
 * _GetValue_End method later reads that box's *_Sum accumulator and formats it with N0. The
 * company name in the header comes from sp_Registro_Sel.
 */
using System;
using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Controls;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
	/// <summary>
	/// Summary description for Report.
	/// </summary>
	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Start and end of the date range printed in the page header by Text29 and Text27. Both
		/// are turned into text through those boxes' TextFormat, so the date style is set on the
		/// components, not in the handlers.
		/// </summary>
		public System.DateTime FECINI;
		public System.DateTime FECFIN;
		/// <summary>
		/// Vendedores through INCLUIRCOMISIONESCERO are report variables. None of them is read by
		/// the handlers below, which take the vendor range from data source parameters instead.
		/// </summary>
		public System.Int32 Vendedores;
		public System.Int32 Sucursales;
		public System.String RutEmpresa;
		public System.String CODFAM;
		public System.String CODSUB;
		public System.String CODART;
		public System.SByte INCLUIRCOMISIONESCERO;
		/// <summary>
		/// Component fields read by the handlers below. A handler such as Text29__GetValue
		/// dereferences Text29.TextFormat, so these fields must be assigned before rendering calls
		/// any handler.
		/// </summary>
		public Stimulsoft.Report.Components.StiPage Page1;
		public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand1;
		public Stimulsoft.Report.Components.StiText Text22;
		public Stimulsoft.Report.Components.StiText Text23;
		public Stimulsoft.Report.Components.StiText Text29;
		public Stimulsoft.Report.Components.StiText Text27;
		public Stimulsoft.Report.Components.StiText Text35;
		public Stimulsoft.Report.Components.StiText Text34;
		public Stimulsoft.Report.Components.StiText Text1;
		public Stimulsoft.Report.Components.StiText Text32;
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
		public Stimulsoft.Report.Components.StiText Text36;
		public Stimulsoft.Report.Components.StiText Text26;
		/// <summary>
		/// Four nested group headers, outermost first. The GroupHeaderBandN__GetValue handlers
		/// supply their keys, and each group footer's totals name the header with the same number
		/// as their Sum scope.
		/// </summary>
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
		public Stimulsoft.Report.Components.StiText Text15;
		public Stimulsoft.Report.Components.StiText Text31;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
		public Stimulsoft.Report.Components.StiText Text33;
		public Stimulsoft.Report.Components.StiText Text37;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand3;
		public Stimulsoft.Report.Components.StiText Text38;
		public Stimulsoft.Report.Components.StiText Text39;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand4;
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
		public Stimulsoft.Report.Components.StiText Text11;
		public Stimulsoft.Report.Components.StiText Text7;
		public Stimulsoft.Report.Components.StiText Text8;
		public Stimulsoft.Report.Components.StiText Text13;
		public Stimulsoft.Report.Components.StiText Text2;
		public Stimulsoft.Report.Components.StiText Text4;
		public Stimulsoft.Report.Components.StiText Text3;
		public Stimulsoft.Report.Components.StiText Text12;
		public Stimulsoft.Report.Components.StiText Text48;
		public Stimulsoft.Report.Components.StiText Text59;
		public Stimulsoft.Report.Components.StiText Text60;
		public Stimulsoft.Report.Components.StiText Text63;
		/// <summary>
		/// Detail band whose text boxes read the current record of
		/// sp_venVentasPorVendedorArticulos. The final-total expressions name this band as their
		/// Sum scope inside a string, so renaming it also means editing those strings.
		/// </summary>
		public Stimulsoft.Report.Components.StiDataBand Datasp_cotInformeporVendedor;
		public Stimulsoft.Report.Components.StiText Datasp_cotInformeporVendedor_numdoc;
		public Stimulsoft.Report.Components.StiText Text5;
		public Stimulsoft.Report.Components.StiText Text6;
		public Stimulsoft.Report.Components.StiText Text9;
		public Stimulsoft.Report.Components.StiText Text10;
		public Stimulsoft.Report.Components.StiText Text14;
		public Stimulsoft.Report.Components.StiText Text16;
		public Stimulsoft.Report.Components.StiText Text17;
		public Stimulsoft.Report.Components.StiText Text49;
		public Stimulsoft.Report.Components.StiText Text61;
		public Stimulsoft.Report.Components.StiText Text62;
		public Stimulsoft.Report.Components.StiText Text64;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand4;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
		public Stimulsoft.Report.Components.StiText Text78;
		public Stimulsoft.Report.Components.StiText Text79;
		/// <summary>
		/// Each *_Sum service is the accumulator behind one total box. The box's _GetValue_End
		/// method reads it through GetValue, and the "#%#{Sum(...)}" string in its __GetValue
		/// handler names the scope and column being summed.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text79_Sum;
		public Stimulsoft.Report.Components.StiText Text80;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text80_Sum;
		public Stimulsoft.Report.Components.StiText Text81;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text81_Sum;
		public Stimulsoft.Report.Components.StiText Text82;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text82_Sum;
		public Stimulsoft.Report.Components.StiText Text83;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text83_Sum;
		public Stimulsoft.Report.Components.StiText Text84;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text84_Sum;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand2;
		public Stimulsoft.Report.Components.StiText Text71;
		public Stimulsoft.Report.Components.StiText Text72;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text72_Sum;
		public Stimulsoft.Report.Components.StiText Text73;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text73_Sum;
		public Stimulsoft.Report.Components.StiText Text74;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum;
		public Stimulsoft.Report.Components.StiText Text75;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text75_Sum;
		public Stimulsoft.Report.Components.StiText Text76;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text76_Sum;
		public Stimulsoft.Report.Components.StiText Text77;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text77_Sum;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
		public Stimulsoft.Report.Components.StiText Text18;
		public Stimulsoft.Report.Components.StiText Text20;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text20_Sum;
		public Stimulsoft.Report.Components.StiText Text21;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum;
		public Stimulsoft.Report.Components.StiText Text24;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
		public Stimulsoft.Report.Components.StiText Text66;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text66_Sum;
		public Stimulsoft.Report.Components.StiText Text65;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text65_Sum;
		public Stimulsoft.Report.Components.StiText Text67;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text67_Sum;
		public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
		public Stimulsoft.Report.Components.StiText Text19;
		public Stimulsoft.Report.Components.StiText Text25;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text25_Sum;
		public Stimulsoft.Report.Components.StiText Text28;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
		public Stimulsoft.Report.Components.StiText Text30;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
		public Stimulsoft.Report.Components.StiText Text68;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text68_Sum;
		public Stimulsoft.Report.Components.StiText Text69;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text69_Sum;
		public Stimulsoft.Report.Components.StiText Text70;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text70_Sum;
		public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
		public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
		public sp_Registro_SelDataSource sp_Registro_Sel;
		public sp_venVentasPorVendedorArticulosDataSource sp_venVentasPorVendedorArticulos;

		/// <summary>
		/// The handlers read the component and data source fields, so InitializeComponent has to
		/// run before the report is rendered.
		/// </summary>
		public Report()
		{
			this.InitializeComponent();
		}

		/// <summary>
		/// Static captions are returned as literals with no formatting. Only handlers that format
		/// data go through the sender, CheckExcelValue or a component's TextFormat.
		/// </summary>
		public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Desde ";

		}

		public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Hasta";

		}

		public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// CheckExcelValue wraps FECINI before Text29's TextFormat turns the DateTime into
			// text. Text27 below does the same for FECFIN.
			e.Value = Text29.TextFormat.Format(CheckExcelValue(sender, FECINI));
		}

		public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text27.TextFormat.Format(CheckExcelValue(sender, FECFIN));
		}

		public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Company name taken from the current row of sp_Registro_Sel and converted with the
			// report's ToString helper.
			e.Value = ToString(sender, sp_Registro_Sel.empresa, true);

		}

		public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Prints the report's Today value in the header through Text34's own format.
			e.Value = Text34.TextFormat.Format(CheckExcelValue(sender, Today));
		}

		public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Ventas por Vendedor - Articulos";

		}

		public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Builds the vendor range caption from the two stored-procedure parameters. For
			// example, with values 5 and 12 it reads "Vendedor : 5 Al 12". A null ParameterValue
			// concatenates as an empty string rather than throwing.
			e.Value = Text32.TextFormat.Format(CheckExcelValue(sender, "Vendedor : " + sp_venVentasPorVendedorArticulos.Parameters["@codvenini"].ParameterValue + " Al " + sp_venVentasPorVendedorArticulos.Parameters["@codvenfin"].ParameterValue));
		}

		public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Prints the report's Time value in the footer through Text36's format.
			e.Value = Text36.TextFormat.Format(CheckExcelValue(sender, Time));
		}

		public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The "#%#" placeholder together with StoreToPrinted defers this box, because the
			// total page count is not known while a page is being rendered. Text26_GetValue_End
			// then supplies the actual PageNofM text.
			e.Value = "#%#{PageNofM}";
			e.StoreToPrinted = true;
		}
		public string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			// Returns the final "page N of M" text that replaces the stored placeholder.
			return ToString(sender, PageNofM, true);
		}

		public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			// Outer group key: a new vendor group begins when codven changes. The vendor, family,
			// sub-family and article keys below nest in that order.
			e.Value = sp_venVentasPorVendedorArticulos.codven;
		}

		public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor heading in the form "code - name", both parts converted with ToString.
			e.Value = ToString(sender, sp_venVentasPorVendedorArticulos.codven, true) + " - " + ToString(sender, sp_venVentasPorVendedorArticulos.nomven, true);

		}

		public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Vendedor: ";

		}

		public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			// Family key, evaluated inside the current vendor group. The same family code under
			// two vendors therefore forms two separate groups.
			e.Value = sp_venVentasPorVendedorArticulos.DetallesCodFam;
		}

		public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family heading in the form "code - name", built the same way as the vendor heading.
			e.Value = ToString(sender, sp_venVentasPorVendedorArticulos.DetallesCodFam, true) + " - " + ToString(sender, sp_venVentasPorVendedorArticulos.DetallesNombFam, true);

		}

		public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Familia: ";

		}

		public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			// Sub-family key, nested inside the family group. GroupFooterBand3 totals are scoped
			// to this level.
			e.Value = sp_venVentasPorVendedorArticulos.DetallesCodSub;
		}

		public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venVentasPorVendedorArticulos.DetallesCodSub, true) + " - " + ToString(sender, sp_venVentasPorVendedorArticulos.DetallesNombSub, true);

		}

		public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Sub-Familia: ";

		}

		public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			// Innermost key, grouping by article code. The same code is also printed in each
			// detail row by Text49.
			e.Value = sp_venVentasPorVendedorArticulos.DetallesCodbus;
		}

		public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Ingreso";

		}

		public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// This is not a verbatim literal, so the trailing \r\n is a real line break after
			// "N°", unlike the @ captions elsewhere.
			e.Value = "N°\r\n";

		}

		public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Sub-Total";

		}

		public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Neto";

		}

		public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"RUT";

		}

		public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Razon Social";

		}

		public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"T.Doc";

		}

		public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Desc.";

		}

		public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Articulo";

		}

		public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Comisión";

		}

		public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"T.Comisión";

		}

		public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Cant.";

		}

		public void Datasp_cotInformeporVendedor_numdoc__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Prints numinv in the box named for numdoc.
			e.Value = ToString(sender, sp_venVentasPorVendedorArticulos.numinv, true);
		}

		public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venVentasPorVendedorArticulos.alias_doc, true);

		}

		public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Document date, formatted through Text6's TextFormat like the header dates.
			e.Value = Text6.TextFormat.Format(CheckExcelValue(sender, sp_venVentasPorVendedorArticulos.fecdoc));
		}

		public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venVentasPorVendedorArticulos.rutcliente, true);

		}

		public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Prepends one space to the customer name; Text49 does the same for the article.
			e.Value = @" " + ToString(sender, sp_venVentasPorVendedorArticulos.nomcte, true);

		}

		public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// N0 uses the current culture's group separator and shows no decimals. For example,
			// 1234567.4 prints as 1,234,567 with a comma separator or as 1.234.567 with a dot.
			e.Value = String.Format("{0:N0}", sp_venVentasPorVendedorArticulos.DetallesSubTotal);
		}

		public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Global discount for the row, in the same N0 format.
			e.Value = String.Format("{0:N0}", sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
		}

		public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = String.Format("{0:N0}", sp_venVentasPorVendedorArticulos.DetallesNeto);
		}

		public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Joins article code and name with "-". For example, code X1 and name Pieza give "
			// X1-Pieza".
			e.Value = @" " + ToString(sender, sp_venVentasPorVendedorArticulos.DetallesCodbus, true) + "-" + ToString(sender, sp_venVentasPorVendedorArticulos.DetallesNombArt, true);

		}

		public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Per-article commission for the row, shown with N0, so any decimals are rounded away
			// on display.
			e.Value = String.Format("{0:N0}", sp_venVentasPorVendedorArticulos.DetallesComisionArticulo);
		}

		public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Total commission for the row, formatted like the other amounts.
			e.Value = String.Format("{0:N0}", sp_venVentasPorVendedorArticulos.DetallesTotalComision);
		}

		public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Quantity, also formatted with N0, so a fractional quantity shows as a whole number.
			e.Value = String.Format("{0:N0}", sp_venVentasPorVendedorArticulos.DetallesCantidad);
		}

		public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Sub-family footer caption. The six boxes after it total the detail columns over the
			// GroupHeaderBand3 scope.
			e.Value = @"TOTAL SUB-FAMILIA";

		}

		public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The sum is scoped to GroupHeaderBand3, so it restarts for each sub-family. For
			// example, rows with DetallesSubTotal 1000 and 2500 in one sub-family give 3500 here,
			// and the next sub-family starts again from zero.
			e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
			e.StoreToPrinted = true;
		}
		public string Text79_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			// ChangeType converts the object returned by the accumulator to decimal, so the
			// (decimal) cast unboxes a decimal. N0 then formats it without decimals.
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text79_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Sub-family sum of the global discount, the footer counterpart of Text16.
			e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
			e.StoreToPrinted = true;
		}
		public string Text80_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text80_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Sub-family sum of the net amount, the footer counterpart of Text17.
			e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
			e.StoreToPrinted = true;
		}
		public string Text81_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text81_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Sub-family sum of DetallesTotalComision, the column shown per row by Text62.
			e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
			e.StoreToPrinted = true;
		}
		public string Text82_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text82_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Sub-family sum of DetallesComisionArticulo, the column shown per row by Text61.
			e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesComisionArticulo)}";
			e.StoreToPrinted = true;
		}
		public string Text83_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text83_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Sums the quantity column. It goes through the same decimal conversion and N0 format
			// as the money columns, so a fractional total is rounded in the footer.
			e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
			e.StoreToPrinted = true;
		}
		public string Text84_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text84_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family footer caption. The boxes after it repeat the six sub-family totals with
			// GroupHeaderBand2 as their scope.
			e.Value = @"TOTAL FAMILIA";

		}

		public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The GroupHeaderBand2 scope spans every sub-family of one family, so this value
			// equals the sum of that family's Text79 totals. For example, sub-family totals of
			// 3500 and 800 give 4,300.
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
			e.StoreToPrinted = true;
		}
		public string Text72_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text72_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family-level discount total, restarting for each family.
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
			e.StoreToPrinted = true;
		}
		public string Text73_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text73_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family-level net total.
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
			e.StoreToPrinted = true;
		}
		public string Text74_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text74_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family-level sum of DetallesTotalComision.
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
			e.StoreToPrinted = true;
		}
		public string Text75_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text75_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family-level sum of DetallesComisionArticulo.
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesComisionArticulo)}";
			e.StoreToPrinted = true;
		}
		public string Text76_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text76_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Family-level quantity total, rounded by N0 like the sub-family one.
			e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
			e.StoreToPrinted = true;
		}
		public string Text77_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text77_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor footer caption. The totals after it use GroupHeaderBand1 as their scope.
			e.Value = @"TOTAL VENDEDOR";

		}

		public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The vendor scope includes every family of the current codven and resets when the
			// vendor changes.
			e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
			e.StoreToPrinted = true;
		}
		public string Text20_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text20_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor-level discount total.
			e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
			e.StoreToPrinted = true;
		}
		public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text21_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor-level net total.
			e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
			e.StoreToPrinted = true;
		}
		public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text24_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor-level sum of DetallesTotalComision.
			e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
			e.StoreToPrinted = true;
		}
		public string Text66_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text66_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor-level sum of DetallesComisionArticulo.
			e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesComisionArticulo)}";
			e.StoreToPrinted = true;
		}
		public string Text65_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text65_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Vendor-level quantity total.
			e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
			e.StoreToPrinted = true;
		}
		public string Text67_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text67_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Caption of the report footer, which is printed once after all groups.
			e.Value = @"TOTAL FINAL";

		}

		public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Scoped to the detail band itself rather than to a group, so it accumulates over
			// every row of the report. For example, vendor subtotals of 3500 and 1200 give 4,700
			// here.
			e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
			e.StoreToPrinted = true;
		}
		public string Text25_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			// Reads the report-wide subtotal sum and formats it with N0, like the group totals.
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text25_Sum.GetValue(), typeof(decimal), true));
		}

		public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Report-wide sum of the global discount over the same detail-band scope.
			e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
			e.StoreToPrinted = true;
		}
		public string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			// Formats the report-wide discount total the same way as the other footer totals.
			return String.Format("{0:N0}", (decimal)StiReport.ChangeType(Text28_Sum.GetValue(), typeof(decimal), true));
		}

	}
}
