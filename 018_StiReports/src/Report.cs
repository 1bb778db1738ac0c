/*
 * Builds a pending-order report in Stimulsoft. Event handlers fill each text box from the current
 * row of sp_cotDespachosPendientes, the company name from sp_Registro_Sel and the branch and
 * analysis caption from datosfiltro. Data rows are grouped by RutCliente and filtered to a
 * positive Saldo. Totals follow a fixed order: a band's BeginRender resets its sum services and
 * blanks their text boxes, then Rendering feeds row values into them, then EndRender rebinds the
 * text boxes to GetValue_End delegates that format the finished sums. Values known only later,
 * such as the totals and the page count, first emit a #%# placeholder with StoreToPrinted set.
 */
#region Using directives

using System;
using System.Data;
using Stimulsoft.Base;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using StiReports;

#endregion


namespace StiReports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{

		public string RutEmpresa;

		public int Cliente;
		public int Vendedores;
		public DateTime FecIni;
		public DateTime FecFin;
		public int codsuc;
		public int analisis;
		public long Npini;
		public long Npfin;

		public Stimulsoft.Report.Components.StiPage Page1;
		public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand2;
		public Stimulsoft.Report.Components.StiText Text39;
		public Stimulsoft.Report.Components.StiText Text49;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
		public Stimulsoft.Report.Components.StiText Text1;
		public Stimulsoft.Report.Components.StiText Text18;
		public Stimulsoft.Report.Components.StiText Text22;
		public Stimulsoft.Report.Components.StiText Text23;
		public Stimulsoft.Report.Components.StiText Text35;
		public Stimulsoft.Report.Components.StiText Text36;
		public Stimulsoft.Report.Components.StiText Text38;
		public Stimulsoft.Report.Components.StiText Text40;
		public Stimulsoft.Report.Components.StiText Text42;
		public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
		public Stimulsoft.Report.Components.StiText Text17;
		public Stimulsoft.Report.Components.StiText Text10;
		public Stimulsoft.Report.Components.StiText Text12;
		public Stimulsoft.Report.Components.StiText Text7;
		public Stimulsoft.Report.Components.StiText Text4;
		public Stimulsoft.Report.Components.StiText Text9;
		public Stimulsoft.Report.Components.StiText Text19;
		public Stimulsoft.Report.Components.StiText Text20;
		public Stimulsoft.Report.Components.StiText Text21;
		public Stimulsoft.Report.Components.StiText Text8;
		public Stimulsoft.Report.Components.StiText Text41;
		public Stimulsoft.Report.Components.StiText Text47;
		public Stimulsoft.Report.Components.StiDataBand Datasp_invTrazaOC_PE;
		public Stimulsoft.Report.Components.StiText Text3;
		public Stimulsoft.Report.Components.StiInteraction Text3_Interaction;
		public Stimulsoft.Report.Components.StiText Text29;
		public Stimulsoft.Report.Components.StiText Text25;
		public Stimulsoft.Report.Components.StiText Text6;
		public Stimulsoft.Report.Components.StiText Text11;
		public Stimulsoft.Report.Components.StiText Text14;
		public Stimulsoft.Report.Components.StiText Text24;
		public Stimulsoft.Report.Components.StiText Text26;
		public Stimulsoft.Report.Components.StiText Text48;
		public Stimulsoft.Report.Components.StiText Text44;
		public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
		public Stimulsoft.Report.Components.StiText Text27;
		public Stimulsoft.Report.Components.StiText Text45;
		public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
		public Stimulsoft.Report.Components.StiText Text31;
		public Stimulsoft.Report.Components.StiText Text34;
		public Stimulsoft.Report.Components.StiText Text46;
		public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
		public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
		public Stimulsoft.Report.StiStyle StyleTitle1;
		public Stimulsoft.Report.StiStyle StyleTitle2;
		public Stimulsoft.Report.StiStyle StyleHeader1;
		public Stimulsoft.Report.StiStyle StyleHeader2;
		public Stimulsoft.Report.StiStyle StyleHeader3;
		public Stimulsoft.Report.StiStyle StyleHeader4;
		public Stimulsoft.Report.StiStyle StyleData1;
		public Stimulsoft.Report.StiStyle StyleData2;
		public Stimulsoft.Report.StiStyle StyleData3;
		public Stimulsoft.Report.StiStyle StyleFooter1;
		public Stimulsoft.Report.StiStyle StyleFooter2;
		public Stimulsoft.Report.StiCrossTabStyle StyleCrossTab;
		public Report.sp_Registro_SelDataSource sp_Registro_Sel;
		public Report.datosfiltroDataSource datosfiltro;
		public Report.conCtacteDataSource conCtacte;
		public Report.priSucursalesDataSource priSucursales;
		/// <summary>
		/// Main data source: the group key, the row filter, every row cell and all four sums read
		/// its current row.
		/// </summary>
		public Report.sp_cotDespachosPendientesDataSource sp_cotDespachosPendientes;
		public Report.venVendedoresDataSource venVendedores;
		public Report.conAnalisisDataSource conAnalisis;

		/// <summary>
		/// The component, style, data source and sum fields are reference fields and stay null
		/// until InitializeComponent assigns them, so it must run before any handler.
		/// </summary>
		public Report()
		{
			InitializeComponent();
		}
		public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Time is passed through Text39's own TextFormat, so its display format is set on the
			// component rather than here.
			e.Value = Text39.TextFormat.Format((object) this.CheckExcelValue(sender,this.Time));;
		}

		public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The page count is final only once every page exists, so this emits a placeholder and
			// sets StoreToPrinted. ReportWordsToEnd__EndRender later binds Text49 to
			// Text49_GetValue_End, which formats the real value.
			e.Value = @"#%#{PageNofM}";
			e.StoreToPrinted = true;
		}
		public string Text49_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text49.TextFormat.Format((object) this.CheckExcelValue(sender,this.PageNofM));;
		}

		public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Pedidos Pendientes";
		}

		public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Informe de Notas de Pedido pendientes de Facturación";
		}

		public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Reads the value held by the stored procedure's @fecini parameter, so the header
			// shows the start date actually passed to the query rather than the FecIni field.
			e.Value = Text22.TextFormat.Format((object) this.CheckExcelValue(sender,this.sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));;
		}

		public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Hasta:";
		}

		public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender,this.sp_Registro_Sel.nombre_fantasia,true);
		}

		public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text36.TextFormat.Format((object) this.CheckExcelValue(sender,this.Today));;
		}

		public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Both names come from the current datosfiltro row. The run of spaces before
			// "Analisis" is the only separator between the two parts of the caption.
			e.Value = @"Sucursal: "+this.ToString(sender,this.datosfiltro.nomsuc,true)+@"    Analisis: "+this.ToString(sender,this.datosfiltro.nomanalisis,true);
		}

		public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Same approach as Text22, using the @fecfin parameter for the end of the range.
			e.Value = Text40.TextFormat.Format((object) this.CheckExcelValue(sender,this.sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));;
		}

		public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Desde";
		}

		public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			// Grouping key: GroupHeaderBand1 opens a new group when RutCliente changes, and each
			// new group resets the Text27 and Text45 totals in GroupHeaderBand1__BeginRender.
			e.Value = this.sp_cotDespachosPendientes.RutCliente;
		}

		public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender,this.sp_cotDespachosPendientes.Cliente,true);
		}

		public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Unlike the other captions, this is a regular string literal, so \r\n is a real line
			// break that adds an empty second line to the heading.
			e.Value = "N° NP\r\n";
		}

		public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Codigo";
		}

		public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Precio";
		}

		public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"N° O/C";
		}

		public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Descripción";
		}

		public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Saldo";
		}

		public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"F.Entrega";
		}

		public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Vendedor: "+this.ToString(sender,this.sp_cotDespachosPendientes.Vendedor,true);
		}
		/// <summary>
		/// These accumulators sit behind the four totals. Text27_Sum (Saldo) and Text45_Sum (Total)
		/// reset for each customer group. Text31_Sum (Saldo) and Text46_Sum (Total) reset once per
		/// data band. Each is reset with Init, fed with CalcItem and read with GetValue by the
		/// handlers below.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text27_Sum;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text45_Sum;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text31_Sum;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text46_Sum;

		public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender,this.sp_cotDespachosPendientes.RutCliente,true);
		}

		public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"Total";
		}

		public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"F.Emisión";
		}

		public void Datasp_invTrazaOC_PE__GetFilter(object sender, Stimulsoft.Report.Events.StiFilterEventArgs e)
		{
			// Rows whose Saldo is zero or negative are filtered out of the band. They never print
			// and never reach Datasp_invTrazaOC_PE__Rendering, so they add nothing to any total.
			e.Value = this.sp_cotDespachosPendientes.Saldo > 0;
		}

		public void Text3__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			// The tag is built from the same NP field as the visible text, but it passes false as
			// the final ToString argument where Text3__GetValue passes true.
			e.Value = this.ToString(sender,this.sp_cotDespachosPendientes.NP,false);
		}

		public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender,this.sp_cotDespachosPendientes.NP,true);
		}

		public void Text3__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
		{
			e.Value = @"Doble Click Abrir Documento";
		}

		public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender,this.sp_cotDespachosPendientes.Orden_de_Compra,true);
		}

		public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender,this.sp_cotDespachosPendientes.Articulo,true);
		}

		public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.nomart);
		}

		public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// With a null Fecha_Entrega, string.Format substitutes an empty string, so the cell is
			// blank rather than failing.
			e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.Fecha_Entrega);
		}

		public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Price, total and balance cells all format through their own component's TextFormat,
			// so number formats are changed on Text14, Text24 and Text26.
			e.Value = Text14.TextFormat.Format((object) this.CheckExcelValue(sender,this.sp_cotDespachosPendientes.Precio));;
		}

		public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text24.TextFormat.Format((object) this.CheckExcelValue(sender,this.sp_cotDespachosPendientes.Total));;
		}

		public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = Text26.TextFormat.Format((object) this.CheckExcelValue(sender,this.sp_cotDespachosPendientes.Saldo));;
		}

		public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = string.Format("{0:dd/MM/yy}", this.sp_cotDespachosPendientes.fecha_ingreso);
		}

		public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = @"      "+this.ToString(sender,this.sp_cotDespachosPendientes.Vendedor,true);
		}

		public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Placeholder for the customer group's Saldo total. Its final text comes from
			// Text27_GetValue_End once GroupHeaderBand1__EndRender binds it.
			e.Value = @"#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Saldo)}";
			e.StoreToPrinted = true;
		}
		public string Text27_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			// The accumulator's value is converted to decimal before formatting. For example, a
			// group whose rows have Saldo 120 and 30 leaves Text27_Sum at 150, and TextFormat then
			// renders 150.
			return Text27.TextFormat.Format((object) this.CheckExcelValue(sender,(decimal)StiReport.ChangeType(this.Text27_Sum.GetValue(),typeof(decimal), true)));;
		}

		public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Values enter Text45_Sum in GroupHeaderBand1__Rendering, not in the data band's
			// Rendering event, so the sum depends on how often the group header renders.
			e.Value = @"#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}
		public string Text45_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text45.TextFormat.Format((object) this.CheckExcelValue(sender,(decimal)StiReport.ChangeType(this.Text45_Sum.GetValue(),typeof(decimal), true)));;
		}

		public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Uses the same expression as Text27 but has its own accumulator, Text31_Sum, which
			// resets only when the data band begins. It therefore totals Saldo across every
			// filtered row rather than per customer.
			e.Value = @"#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Saldo)}";
			e.StoreToPrinted = true;
		}
		public string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text31.TextFormat.Format((object) this.CheckExcelValue(sender,(decimal)StiReport.ChangeType(this.Text31_Sum.GetValue(),typeof(decimal), true)));;
		}

		public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// The constant caption still goes through CheckExcelValue and TextFormat, in the same
			// way as the computed cells.
			e.Value = Text34.TextFormat.Format((object) this.CheckExcelValue(sender,"Total General"));;
		}

		public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			// Band-wide counterpart of Text45, totalling Total over every filtered row through
			// Text46_Sum.
			e.Value = @"#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Total)}";
			e.StoreToPrinted = true;
		}
		public string Text46_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return Text46.TextFormat.Format((object) this.CheckExcelValue(sender,(decimal)StiReport.ChangeType(this.Text46_Sum.GetValue(),typeof(decimal), true)));;
		}

		public void GroupHeaderBand1__BeginRender(object sender, EventArgs e)
		{
			// Init zeroes each accumulator so every customer group starts from 0. Without it, a
			// group with Saldo totalling 40 that follows a group totalling 150 would show 190.
			this.Text27_Sum.Init();
			this.Text27.TextValue = "";
			this.Text45_Sum.Init();
			this.Text45.TextValue = "";
		}

		public void Datasp_invTrazaOC_PE__BeginRender(object sender, EventArgs e)
		{
			// These reset once when the data band starts, not once per group, so Text31 and Text46
			// accumulate across all groups of the band.
			this.Text31_Sum.Init();
			this.Text31.TextValue = "";
			this.Text46_Sum.Init();
			this.Text46.TextValue = "";
		}

		public void GroupHeaderBand1__EndRender(object sender, EventArgs e)
		{
			// All of the group's rows have been summed only at this point, so the text boxes
			// switch here from their placeholders to the delegates that read the finished
			// accumulators.
			this.Text27.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text27_GetValue_End));
			this.Text45.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text45_GetValue_End));
		}

		public void Datasp_invTrazaOC_PE__EndRender(object sender, EventArgs e)
		{
			// Same switch for the band-wide totals. It runs after the last data row has been
			// summed.
			this.Text31.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text31_GetValue_End));
			this.Text46.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text46_GetValue_End));
		}

		public void Datasp_invTrazaOC_PE__Rendering(object sender, EventArgs e)
		{
			// Runs once for each data row that passes the filter. Saldo feeds both the group total
			// and the band total, while Total feeds only the band total.
			this.Text27_Sum.CalcItem(this.sp_cotDespachosPendientes.Saldo);
			this.Text31_Sum.CalcItem(this.sp_cotDespachosPendientes.Saldo);
			this.Text46_Sum.CalcItem(this.sp_cotDespachosPendientes.Total);
		}

		public void GroupHeaderBand1__Rendering(object sender, EventArgs e)
		{
			// Adds the Total of whichever row is current while the group header renders.
			// Text45_GetValue_End formats whatever has accumulated here since the last Init.
			this.Text45_Sum.CalcItem(this.sp_cotDespachosPendientes.Total);
		}

		public void ReportWordsToEnd__EndRender(object sender, EventArgs e)
		{
			// Runs after rendering has finished, when the page count is known, and binds Text49 so
			// its placeholder is replaced by the formatted PageNofM.
			this.Text49.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text49_GetValue_End));
		}
	}
}
