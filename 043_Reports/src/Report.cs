/*
 * Builds a two-page sales matrix report on top of StiReport, where the integer variable tipo
 * decides which page stays enabled. Each StiText gets its content from its own GetValue handler. A
 * handler sets a fixed caption, a field of the current data-source row, or a filter name chosen by
 * the public variables, usually passing the value through CheckExcelValue and then the component's
 * TextFormat. Aggregate cells (lowest and highest period, grand total) first write expression text
 * with StoreToPrinted set. Their matching _GetValue_End method later formats the final number from
 * the Min, Max or Sum service field declared beside the component. The handlers read the public
 * variables while the report renders, so the variables must be assigned before rendering; left at
 * their default of 0, tipo keeps neither page.
 */
using Stimulsoft.Controls;
using Stimulsoft.Controls.Win.DotNetBar;
using Stimulsoft.Report;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.Main;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using Stimulsoft.Base.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Runtime.Serialization.Formatters.Binary;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Components;
using Stimulsoft.Base;
using Stimulsoft.Base.Localization;
using Stimulsoft.Report.Components.TextFormats;
using Stimulsoft.Report.Styles;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.CrossTab;
using Stimulsoft.Report.Gauge;
using Stimulsoft.Report.Map;
using Stimulsoft.Report.Components.Table;
using Stimulsoft.Report.Helpers;
using Stimulsoft.Report.Painters;
using System.Collections.Generic;
using Stimulsoft.Base.Design;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.BarCodes;
using Stimulsoft.Report.Components.Gauge;
using Stimulsoft.Report.Components.ShapeTypes;
using Stimulsoft.Report.Print;
using Stimulsoft.System.Windows.Forms;
namespace Reports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
		
		#region StiReport Designer generated code - do not modify
		#region Components
		public Stimulsoft.Report.Components.StiPage Por_Años;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
		public Stimulsoft.Report.Components.StiText Text1;
		public Stimulsoft.Report.Components.StiText Text27;
		public Stimulsoft.Report.Components.StiText Text83;
		public Stimulsoft.Report.Components.StiText Text84;
		public Stimulsoft.Report.Components.StiText Text85;
		public Stimulsoft.Report.Components.StiText Text86;
		public Stimulsoft.Report.Components.StiText Text87;
		public Stimulsoft.Report.Components.StiText Text88;
		public Stimulsoft.Report.Components.StiText Text89;
		public Stimulsoft.Report.Components.StiText Text90;
		public Stimulsoft.Report.Components.StiText Text91;
		public Stimulsoft.Report.Components.StiText Text92;
		public Stimulsoft.Report.Components.StiText Text93;
		public Stimulsoft.Report.Components.StiText Text94;
		public Stimulsoft.Report.Components.StiText Text81;
		public Stimulsoft.Report.Components.StiText Text82;
		/// <summary>
		/// Minimum accumulator read only by Text82_GetValue_End. Text82__GetValue writes expression
		/// text, so the lowest period shown on the page comes from this service's value in the
		/// end-of-report pass.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiMinDecimalFunctionService Text82_Min;
		public Stimulsoft.Report.Components.StiText Text95;
		public Stimulsoft.Report.Components.StiText Text32;
		public Stimulsoft.Report.Components.StiText Text63;
		public Stimulsoft.Report.Components.StiText Text65;
		/// <summary>
		/// Maximum accumulator behind Text65, used the same way as Text82_Min: the value printed
		/// comes from Text65_GetValue_End reading this service, not from Text65__GetValue.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiMaxDecimalFunctionService Text65_Max;
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
		public Stimulsoft.Report.Components.StiText Text5;
		public Stimulsoft.Report.Components.StiText Text6;
		public Stimulsoft.Report.Components.StiText Text7;
		public Stimulsoft.Report.Components.StiText Text8;
		public Stimulsoft.Report.Components.StiText Text9;
		public Stimulsoft.Report.Components.StiText Text10;
		public Stimulsoft.Report.Components.StiText Text11;
		public Stimulsoft.Report.Components.StiText Text12;
		public Stimulsoft.Report.Components.StiText Text13;
		public Stimulsoft.Report.Components.StiText Text14;
		public Stimulsoft.Report.Components.StiText Text15;
		public Stimulsoft.Report.Components.StiText Text16;
		public Stimulsoft.Report.Components.StiText Text17;
		public Stimulsoft.Report.Components.StiText Text28;
		public Stimulsoft.Report.Components.StiDataBand Datasp_venVentasAcumuladas;
		/// <summary>
		/// The only data cell here formatted through this.ToString(sender, value, true) rather than
		/// its TextFormat, so its output follows a different path than the n1 to n12 cells beside
		/// it.
		/// </summary>
		public Stimulsoft.Report.Components.StiText Datasp_venVentasAcumuladas_periodo;
		public Stimulsoft.Report.Components.StiText Text2;
		public Stimulsoft.Report.Components.StiText Text3;
		public Stimulsoft.Report.Components.StiText Text4;
		public Stimulsoft.Report.Components.StiText Text18;
		public Stimulsoft.Report.Components.StiText Text19;
		public Stimulsoft.Report.Components.StiText Text20;
		public Stimulsoft.Report.Components.StiText Text21;
		public Stimulsoft.Report.Components.StiText Text22;
		public Stimulsoft.Report.Components.StiText Text23;
		public Stimulsoft.Report.Components.StiText Text24;
		public Stimulsoft.Report.Components.StiText Text25;
		public Stimulsoft.Report.Components.StiText Text26;
		public Stimulsoft.Report.Components.StiText Text29;
		public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
		public Stimulsoft.Report.Components.StiText Text30;
		/// <summary>
		/// Sum accumulator read by Text30_GetValue_End to produce the grand total line under the
		/// first matrix.
		/// </summary>
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
		public Stimulsoft.Report.Components.StiText Text31;
		public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;
		public Stimulsoft.Report.Components.StiWatermark Por_Años_Watermark;
		public Stimulsoft.Report.Components.StiPage Por_Vendedor;
		public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
		public Stimulsoft.Report.Components.StiText Text33;
		public Stimulsoft.Report.Components.StiText Text34;
		public Stimulsoft.Report.Components.StiText Text66;
		public Stimulsoft.Report.Components.StiText Text68;
		public Stimulsoft.Report.Components.StiText Text69;
		public Stimulsoft.Report.Components.StiText Text70;
		public Stimulsoft.Report.Components.StiText Text71;
		public Stimulsoft.Report.Components.StiText Text72;
		public Stimulsoft.Report.Components.StiText Text73;
		public Stimulsoft.Report.Components.StiText Text74;
		public Stimulsoft.Report.Components.StiText Text75;
		public Stimulsoft.Report.Components.StiText Text76;
		public Stimulsoft.Report.Components.StiText Text77;
		public Stimulsoft.Report.Components.StiText Text78;
		public Stimulsoft.Report.Components.StiText Text79;
		public Stimulsoft.Report.Components.StiText Text80;
		public Stimulsoft.Report.Components.StiText Text35;
		public Stimulsoft.Report.Components.StiText Text67;
		public Stimulsoft.Report.Components.StiHeaderBand HeaderBand2;
		public Stimulsoft.Report.Components.StiText Text36;
		public Stimulsoft.Report.Components.StiText Text38;
		public Stimulsoft.Report.Components.StiText Text39;
		public Stimulsoft.Report.Components.StiText Text40;
		public Stimulsoft.Report.Components.StiText Text48;
		public Stimulsoft.Report.Components.StiText Text49;
		public Stimulsoft.Report.Components.StiText Text37;
		public Stimulsoft.Report.Components.StiText Text41;
		public Stimulsoft.Report.Components.StiText Text42;
		public Stimulsoft.Report.Components.StiText Text43;
		public Stimulsoft.Report.Components.StiText Text44;
		public Stimulsoft.Report.Components.StiText Text45;
		public Stimulsoft.Report.Components.StiText Text46;
		public Stimulsoft.Report.Components.StiText Text47;
		public Stimulsoft.Report.Components.StiDataBand DataBand1;
		public Stimulsoft.Report.Components.StiText Text50;
		public Stimulsoft.Report.Components.StiText Text51;
		public Stimulsoft.Report.Components.StiText Text52;
		public Stimulsoft.Report.Components.StiText Text53;
		public Stimulsoft.Report.Components.StiText Text54;
		public Stimulsoft.Report.Components.StiText Text55;
		public Stimulsoft.Report.Components.StiText Text56;
		public Stimulsoft.Report.Components.StiText Text57;
		public Stimulsoft.Report.Components.StiText Text58;
		public Stimulsoft.Report.Components.StiText Text59;
		public Stimulsoft.Report.Components.StiText Text60;
		public Stimulsoft.Report.Components.StiText Text61;
		public Stimulsoft.Report.Components.StiText Text62;
		public Stimulsoft.Report.Components.StiText Text64;
		public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
		public Stimulsoft.Report.Components.StiText Text96;
		public Stimulsoft.Report.Components.StiText Text97;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text97_Sum;
		public Stimulsoft.Report.Components.StiText Text98;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text98_Sum;
		public Stimulsoft.Report.Components.StiText Text99;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text99_Sum;
		public Stimulsoft.Report.Components.StiText Text100;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text100_Sum;
		public Stimulsoft.Report.Components.StiText Text101;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text101_Sum;
		public Stimulsoft.Report.Components.StiText Text102;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text102_Sum;
		public Stimulsoft.Report.Components.StiText Text103;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text103_Sum;
		public Stimulsoft.Report.Components.StiText Text104;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text104_Sum;
		public Stimulsoft.Report.Components.StiText Text105;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text105_Sum;
		public Stimulsoft.Report.Components.StiText Text106;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text106_Sum;
		public Stimulsoft.Report.Components.StiText Text107;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum;
		public Stimulsoft.Report.Components.StiText Text108;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text108_Sum;
		public Stimulsoft.Report.Components.StiText Text109;
		public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text109_Sum;
		public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive2;
		public Stimulsoft.Report.Components.StiWatermark Por_Vendedor_Watermark;
		public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
		#endregion Components

		#region DataSources
		/// <summary>
		/// Row source for the first matrix: its periodo and n1 to n12 fields feed the row cells,
		/// the row total in Text29, and the Min, Max and Sum aggregates.
		/// </summary>
		public Report.sp_venVentasAcumuladasDataSource sp_venVentasAcumuladas;
		/// <summary>
		/// Read only for the company heading in Text27 and Text34, which place nombre_fantasia on
		/// one line and rutemp and digemp, joined by " - ", on the next.
		/// </summary>
		public Report.sp_Registro_SelDataSource sp_Registro_Sel;
		public Report.mesesDataSource meses;
		/// <summary>
		/// UniNegocios, Sucursales, Analisis and clientes are read only to name the chosen filter
		/// in the title blocks. The handlers take their current row as it stands and never compare
		/// it with the filter id.
		/// </summary>
		public Report.UniNegociosDataSource UniNegocios;
		public Report.SucursalesDataSource Sucursales;
		public Report.AnalisisDataSource Analisis;
		public Report.clientesDataSource clientes;
		#endregion DataSources

		#region Variables
		/// <summary>
		/// Page selector checked by both Conditions handlers: 1 keeps the sender of
		/// Por_Años_Conditions, and 2 keeps the sender of Por_Vendedor_Conditions. Any other value,
		/// including the default 0, disables both.
		/// </summary>
		public int tipo;
		public int RutEmpresa;
		/// <summary>
		/// Printed as-is by Text67 on the second page. The first page instead shows the Min and Max
		/// of the data's periodo column, so the two pages can show different period values.
		/// </summary>
		public int periodo;
		public int mes;
		public int sucursal;
		public int unineg;
		public int analisis;
		public int cliente;
		public int vendedorIni;
		public int vendedorFin;
		#endregion Variables
	
		#region Constructor
		/// <summary>
		/// Calls InitializeComponent before the report can be used. The handlers below read
		/// component fields such as Text1.TextFormat, so they depend on that setup having run.
		/// </summary>
		public Report()
		{
			this.InitializeComponent();
		}
		#endregion Constructor

		/// <summary>
		/// Unless tipo is 1, clears the sender's fill to transparent, removes every border side and
		/// sets Enabled to false. The border is cloned before Side is changed, so the edit lands on
		/// a private copy instead of the object the sender held before. The sender must implement
		/// IStiBrush and IStiBorder and derive from StiComponent, otherwise a cast throws
		/// InvalidCastException.
		/// </summary>
		private void Por_Años_Conditions(object sender, System.EventArgs e)
		{
			// With tipo = 2 this branch runs and the sender is disabled, while
			// Por_Vendedor_Conditions leaves its own sender alone. With tipo = 3 both handlers
			// disable their senders.
			if (this.tipo != 1)
			{
				((IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
			}
		}

		/// <summary>
		/// Shows Today through CheckExcelValue and Text1's TextFormat, so the date's appearance is
		/// set by that format, not here.
		/// </summary>
		public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text1.TextFormat.Format(base.CheckExcelValue(sender, this.Today));
		}

		/// <summary>
		/// String concatenation builds two lines. For example, nombre_fantasia "Sur", rutemp
		/// 76123456 and digemp "K" give "Sur\r\n76123456 - K".
		/// </summary>
		public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text27.TextFormat.Format(base.CheckExcelValue(sender, (this.sp_Registro_Sel.nombre_fantasia + ("\r\n" + (this.sp_Registro_Sel.rutemp + (" - " + this.sp_Registro_Sel.digemp))))));
		}

		/// <summary>
		/// Text83 to Text86 are fixed row labels in the title block. Text91 to Text94 supply the
		/// ":" column beside them, and Text87 to Text90 supply the values.
		/// </summary>
		public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text83.TextFormat.Format(base.CheckExcelValue(sender, "Sucursal"));
		}

		public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text84.TextFormat.Format(base.CheckExcelValue(sender, "U. Negocio"));
		}

		public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text85.TextFormat.Format(base.CheckExcelValue(sender, "Analisis"));
		}

		public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text86.TextFormat.Format(base.CheckExcelValue(sender, "Cliente"));
		}

		/// <summary>
		/// IIF is an ordinary method call, so Sucursales.nomsuc is read even when sucursal is 0 and
		/// "TODAS" is chosen. The data source's current row is therefore touched in both cases.
		/// </summary>
		public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text87.TextFormat.Format(base.CheckExcelValue(sender, base.IIF(this.sucursal == 0, "TODAS", this.Sucursales.nomsuc)));
		}

		public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text88.TextFormat.Format(base.CheckExcelValue(sender, base.IIF(this.unineg == 0, "TODAS", this.UniNegocios.descripcion)));
		}

		/// <summary>
		/// The "\r\n" is appended after IIF picks a branch, so both outcomes end with a line break:
		/// "TODAS\r\n" or the description followed by "\r\n".
		/// </summary>
		public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text89.TextFormat.Format(base.CheckExcelValue(sender, (base.IIF(this.analisis == 0, "TODAS", this.Analisis.descripcion) + "\r\n")));
		}

		public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text90.TextFormat.Format(base.CheckExcelValue(sender, base.IIF(this.cliente == 0, "TODOS", this.clientes.nomcte)));
		}

		public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text91.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text92.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text93.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text94.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		/// <summary>
		/// Label for the period range. Text82 shows the lowest period, then Text63 and Text65 show
		/// "Hasta:" and the highest.
		/// </summary>
		public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text81.TextFormat.Format(base.CheckExcelValue(sender, "Periodo"));
		}

		/// <summary>
		/// Writes expression text as an interim value and sets StoreToPrinted, so the rendered
		/// component keeps a slot that is filled later. The final text comes from
		/// Text82_GetValue_End, once Text82_Min has seen every row.
		/// </summary>
		public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Format(\"{0:F0}\", Min(sp_venVentasAcumuladas.periodo))}";
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Converts the Min service's result to decimal through StiReport.ChangeType, then formats
		/// it with F0, so no decimal places are printed. For example, a minimum of 2019.0 becomes
		/// "2019". The cast to decimal assumes ChangeType returns a decimal.
		/// </summary>
		public string Text82_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return this.Text82.TextFormat.Format(base.CheckExcelValue(sender, base.Format("{0:F0}", ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text82_Min.GetValue(), typeof(decimal), true)))))).ToString();
		}

		public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text95.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		/// <summary>
		/// Sets the title literal directly, skipping CheckExcelValue and TextFormat, unlike the
		/// labels above.
		/// </summary>
		public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "MATRIZ DE VENTAS ANUALES";
		}

		public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text63.TextFormat.Format(base.CheckExcelValue(sender, "Hasta:"));
		}

		/// <summary>
		/// Counterpart to Text82 for the upper bound. It writes expression text over Max of periodo
		/// and defers the real value to Text65_GetValue_End.
		/// </summary>
		public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#{Format(\"{0:F0}\", Max(sp_venVentasAcumuladas.periodo))}";
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Same conversion as Text82_GetValue_End but from Text65_Max. For example, a highest
		/// period of 2023.0 prints as "2023".
		/// </summary>
		public string Text65_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return this.Text65.TextFormat.Format(base.CheckExcelValue(sender, base.Format("{0:F0}", ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text65_Max.GetValue(), typeof(decimal), true)))))).ToString();
		}

		/// <summary>
		/// Text5 to Text28 are the column captions of the first matrix, assigned as raw strings
		/// with no formatting.
		/// </summary>
		public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Periodo";
		}

		public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Enero";
		}

		public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Febrero";
		}

		public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Marzo";
		}

		public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Abril";
		}

		public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Mayo";
		}

		public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Junio";
		}

		public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Julio";
		}

		public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Agosto";
		}

		public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Septiembre";
		}

		public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Octubre";
		}

		public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Noviembre";
		}

		public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Diciembre";
		}

		public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Total";
		}

		public void Datasp_venVentasAcumuladas_periodo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.ToString(sender, this.sp_venVentasAcumuladas.periodo, true);
		}

		/// <summary>
		/// Text2 to Text26 each show one field of the current row, in order: Text2 shows n1, Text3
		/// n2 and Text4 n3, then numbering jumps so that Text18 shows n4 and so on through Text26
		/// showing n12.
		/// </summary>
		public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text2.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n1));
		}

		public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text3.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n2));
		}

		public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text4.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n3));
		}

		public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text18.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n4));
		}

		public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text19.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n5));
		}

		public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text20.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n6));
		}

		public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text21.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n7));
		}

		public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text22.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n8));
		}

		public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text23.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n9));
		}

		public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text24.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n10));
		}

		public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text25.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n11));
		}

		public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text26.TextFormat.Format(base.CheckExcelValue(sender, this.sp_venVentasAcumuladas.n12));
		}

		/// <summary>
		/// Row total computed in code by adding n1 through n12 and formatting with N0, so the
		/// result uses the current culture's group separators. For example, n1 = 100, n2 = 250 and
		/// the rest 0 give "350", and a total of 1234567 gives "1,234,567" under en-US.
		/// </summary>
		public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text29.TextFormat.Format(base.CheckExcelValue(sender, base.Format("{0:N0}", (this.sp_venVentasAcumuladas.n1 + this.sp_venVentasAcumuladas.n2 + this.sp_venVentasAcumuladas.n3 + this.sp_venVentasAcumuladas.n4 + this.sp_venVentasAcumuladas.n5 + this.sp_venVentasAcumuladas.n6 + this.sp_venVentasAcumuladas.n7 + this.sp_venVentasAcumuladas.n8 + this.sp_venVentasAcumuladas.n9 + this.sp_venVentasAcumuladas.n10 + this.sp_venVentasAcumuladas.n11 + this.sp_venVentasAcumuladas.n12))));
		}

		/// <summary>
		/// Expression text describing a Sum over all rows of the same twelve-field addition that
		/// Text29 does per row. The text is only an interim value, and Text30_GetValue_End supplies
		/// the printed grand total.
		/// </summary>
		public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "#%#$ {Format(\"{0:N0}\",\r\nSum( \r\n\tsp_venVentasAcumuladas.n1 +\r\n\tsp_venVentasAc" +
					"umuladas.n2 +\r\n\tsp_venVentasAcumuladas.n3 +\r\n\tsp_venVentasAcumuladas.n4 +\r\n\tsp_" +
					"venVentasAcumuladas.n5 +\r\n\tsp_venVentasAcumuladas.n6 +\r\n\tsp_venVentasAcumuladas.n" +
					"7 +\r\n\tsp_venVentasAcumuladas.n8 +\r\n\tsp_venVentasAcumuladas.n9 +\r\n\tsp_venVent" +
					"asAcumuladas.n10 +\r\n\tsp_venVentasAcumuladas.n11 +\r\n\tsp_venVentasAcumuladas.n12\r\n" +
					")\r\n\r\n)}\r\n";
			// Required for the deferred pass: it keeps the rendered component so its text can be
			// replaced after every row has fed Text30_Sum.
			e.StoreToPrinted = true;
		}

		/// <summary>
		/// Prefixes "$ ", formats the summed value with N0 and appends a line break. For example, a
		/// sum of 2500000 gives "$ 2,500,000\r\n" under en-US.
		/// </summary>
		public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
		{
			return this.Text30.TextFormat.Format(base.CheckExcelValue(sender, ("$ " + (base.Format("{0:N0}", ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)))) + "\r\n")))).ToString();
		}

		/// <summary>
		/// Caption placed beside the grand total that Text30 produces.
		/// </summary>
		public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text31.TextFormat.Format(base.CheckExcelValue(sender, "TOTAL :"));
		}

		/// <summary>
		/// Mirror of Por_Años_Conditions keyed on tipo == 2. It uses the same transparent fill,
		/// cloned border with no sides and Enabled = false, so exactly one of the two handlers
		/// keeps its sender when tipo is 1 or 2.
		/// </summary>
		private void Por_Vendedor_Conditions(object sender, System.EventArgs e)
		{
			if (this.tipo != 2)
			{
				((IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone();
				((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
				((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
			}
		}

		/// <summary>
		/// Same date output as Text1, repeated for the second page's title block.
		/// </summary>
		public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text33.TextFormat.Format(base.CheckExcelValue(sender, this.Today));
		}

		/// <summary>
		/// Same company heading as Text27, built from sp_Registro_Sel's current row.
		/// </summary>
		public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text34.TextFormat.Format(base.CheckExcelValue(sender, (this.sp_Registro_Sel.nombre_fantasia + ("\r\n" + (this.sp_Registro_Sel.rutemp + (" - " + this.sp_Registro_Sel.digemp))))));
		}

		/// <summary>
		/// Period label on the second page. Unlike Text81, its value comes from the periodo
		/// variable shown by Text67, not from the data.
		/// </summary>
		public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text66.TextFormat.Format(base.CheckExcelValue(sender, "Periodo"));
		}

		/// <summary>
		/// Text68 to Text71 repeat the filter labels of Text83 to Text86, and Text76 to Text80
		/// supply the colons.
		/// </summary>
		public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text68.TextFormat.Format(base.CheckExcelValue(sender, "Sucursal"));
		}

		public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text69.TextFormat.Format(base.CheckExcelValue(sender, "U. Negocio"));
		}

		public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text70.TextFormat.Format(base.CheckExcelValue(sender, "Analisis"));
		}

		public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text71.TextFormat.Format(base.CheckExcelValue(sender, "Cliente"));
		}

		/// <summary>
		/// Same IIF choice as Text87, with the same eager read of Sucursales.nomsuc even when
		/// sucursal is 0.
		/// </summary>
		public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text72.TextFormat.Format(base.CheckExcelValue(sender, base.IIF(this.sucursal == 0, "TODAS", this.Sucursales.nomsuc)));
		}

		public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text73.TextFormat.Format(base.CheckExcelValue(sender, base.IIF(this.unineg == 0, "TODAS", this.UniNegocios.descripcion)));
		}

		/// <summary>
		/// Like Text89, appends a line break after either branch of the IIF.
		/// </summary>
		public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text74.TextFormat.Format(base.CheckExcelValue(sender, (base.IIF(this.analisis == 0, "TODAS", this.Analisis.descripcion) + "\r\n")));
		}

		public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text75.TextFormat.Format(base.CheckExcelValue(sender, base.IIF(this.cliente == 0, "TODOS", this.clientes.nomcte)));
		}

		public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text76.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text77.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text78.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text79.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text80.TextFormat.Format(base.CheckExcelValue(sender, ":"));
		}

		/// <summary>
		/// Second page title, set as a raw literal like Text32.
		/// </summary>
		public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "MATRIZ DE VENTAS POR VENDEDOR";
		}

		/// <summary>
		/// Passes the int periodo variable through CheckExcelValue and TextFormat. No aggregate is
		/// involved, so the value is known when the handler runs and needs no end-of-report pass.
		/// </summary>
		public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = this.Text67.TextFormat.Format(base.CheckExcelValue(sender, this.periodo));
		}

		/// <summary>
		/// First caption of the second matrix header. The month captions are spread across the
		/// fields out of numeric order: Text37 Enero, Text38 Febrero, Text39 Marzo, Text40 Abril,
		/// Text41 to Text45 Mayo to Septiembre, Text48 Diciembre and Text49 Total.
		/// </summary>
		public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Vendedor";
		}

		public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Febrero";
		}

		public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Marzo";
		}

		public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Abril";
		}

		public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Diciembre";
		}

		public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Total";
		}

		/// <summary>
		/// Appears after Text48 and Text49 in the source, but source order has no effect: each
		/// handler fills only its own component, and where the caption lands depends on that
		/// component's place in the header band.
		/// </summary>
		public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Enero";
		}

		public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Mayo";
		}

		public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Junio";
		}

		public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Julio";
		}

		public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Agosto";
		}

		/// <summary>
		/// Last month caption set in this group. Like the others, it assigns the raw string with no
		/// TextFormat applied.
		/// </summary>
		public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
		{
			e.Value = "Septiembre";
		}
		#endregion StiReport Designer generated code - do not modify
	}
}
