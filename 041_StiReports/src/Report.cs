/*
 * Defines a Stimulsoft report that extends StiReport with three pages, Emitidos2, Pendientes and
 * Emitidos, and the event handlers that fill the Emitidos2 page with pending dispatch rows read
 * from sp_cotDespachosPendientes. Public fields at the top carry filter values: codsuc picks the
 * branch caption, and tipo decides whether Emitidos2_Conditions hides a component. Header texts
 * return fixed captions, data-band texts read the current row, and group headers return the
 * business-unit and analysis codes that split rows into groups. Totals are written as placeholders
 * first and resolved by the matching _GetValue_End method once rendering has fed the sum
 * accumulators.
 */
#region StiReport.Designer generated code - simple mode
#pragma warning disable 1591

namespace StiReports
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using System.Data;
    using System.ComponentModel;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Engine;
    using Stimulsoft.Report.Events;

    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Of these public values, the handlers below read only codsuc and tipo. FecIni and FecFin
        /// start at DateTime.MinValue, while the period printed on the page comes from the data
        /// source parameters instead.
        /// </summary>
        public string RutEmpresa;
        public int Cliente						=0;
        public int Vendedores 					= 0;
        public DateTime FecIni					=DateTime.MinValue;
        public DateTime FecFin					=DateTime.MinValue;
        /// <summary>
        /// Zero means no branch filter: Text64 then prints "Sucursal:TODAS" instead of the branch
        /// name from the current DatosSucursal row.
        /// </summary>
        public int codsuc						=0;
        public long Npini=0;
        public long Npfin=0;
        public int unineg=0;
        public int analisis=0;
        /// <summary>
        /// Any value other than 999, including this default of 0, makes Emitidos2_Conditions blank
        /// out and disable the component it is attached to.
        /// </summary>
        public int tipo		=0;
        #region StiReport.Designer generated code - simple mode

        /// <summary>
        /// First page. Its components are declared from here down to Emitidos2_Watermark, and they
        /// are the ones the event handlers below fill.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Emitidos2;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        public Stimulsoft.Report.Components.StiText Text50;
        public Stimulsoft.Report.Components.StiText Text58;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
        public Stimulsoft.Report.Components.StiText Text59;
        public Stimulsoft.Report.Components.StiText Text60;
        public Stimulsoft.Report.Components.StiText Text61;
        public Stimulsoft.Report.Components.StiText Text62;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Components.StiText Text64;
        public Stimulsoft.Report.Components.StiText Text65;
        public Stimulsoft.Report.Components.StiText Text66;
        public Stimulsoft.Report.Components.StiText Text67;
        public Stimulsoft.Report.Components.StiText Text68;
        public Stimulsoft.Report.Components.StiText Text69;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand3;
        public Stimulsoft.Report.Components.StiText Text70;
        public Stimulsoft.Report.Components.StiText Text71;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand4;
        public Stimulsoft.Report.Components.StiText Text72;
        public Stimulsoft.Report.Components.StiText Text73;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand2;
        public Stimulsoft.Report.Components.StiText Text74;
        public Stimulsoft.Report.Components.StiText Text76;
        public Stimulsoft.Report.Components.StiText Text77;
        public Stimulsoft.Report.Components.StiText Text78;
        public Stimulsoft.Report.Components.StiText Text79;
        public Stimulsoft.Report.Components.StiText Text81;
        public Stimulsoft.Report.Components.StiText Text82;
        public Stimulsoft.Report.Components.StiText Text75;
        public Stimulsoft.Report.Components.StiText Text84;
        public Stimulsoft.Report.Components.StiText Text102;	
        /// <summary>
        /// Detail band of the Emitidos2 page. Text91 names this band in its Sum expression to build
        /// the grand quantity total.
        /// </summary>
        public Stimulsoft.Report.Components.StiDataBand DataBand1;
        public Stimulsoft.Report.Components.StiText Text97;
        public Stimulsoft.Report.Components.StiText Text85;
        /// <summary>
        /// Interaction settings for Text85, the order-number cell whose tag, value and tooltip come
        /// from the three Text85 handlers.
        /// </summary>
        public Stimulsoft.Report.Components.StiInteraction Text85_Interaction;
        public Stimulsoft.Report.Components.StiText Text86;
        public Stimulsoft.Report.Components.StiText Text103;
        public Stimulsoft.Report.Components.StiText Text104;
        public Stimulsoft.Report.Components.StiText Text107;
        public Stimulsoft.Report.Components.StiText Text108;
        public Stimulsoft.Report.Components.StiText Text109;
        public Stimulsoft.Report.Components.StiText Text110;
        public Stimulsoft.Report.Components.StiText Text111;		 			
        public Stimulsoft.Report.Components.StiText Text112;		 			
        public Stimulsoft.Report.Components.StiText Text87;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
        public Stimulsoft.Report.Components.StiText Text100;
        /// <summary>
        /// Accumulator behind Text100. Text100_GetValue_End reads its result, converts it to
        /// decimal and formats it, and every other _Sum field with a matching _GetValue_End method
        /// follows the same pattern.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text100_Sum;
        public Stimulsoft.Report.Components.StiText Text101;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text101_Sum;
        public Stimulsoft.Report.Components.StiText Text113;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand4;
        public Stimulsoft.Report.Components.StiText Text105;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text105_Sum;
        public Stimulsoft.Report.Components.StiText Text106;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text106_Sum;
        public Stimulsoft.Report.Components.StiText Text80;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
        public Stimulsoft.Report.Components.StiText Text83;
        public Stimulsoft.Report.Components.StiText Text91;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text91_Sum;
        public Stimulsoft.Report.Components.StiText Text94;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text94_Sum;
        public Stimulsoft.Report.Components.StiWatermark	Emitidos2_Watermark;
				/// <summary>
				/// Second page, declared with its own page header, group, data, group footer and
				/// footer bands. None of the handlers below refer to its components.
				/// </summary>
				public Stimulsoft.Report.Components.StiPage Pendientes;
        public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text35;
        public Stimulsoft.Report.Components.StiText Text36;
        public Stimulsoft.Report.Components.StiText Text38;
        public Stimulsoft.Report.Components.StiText Text40;
        public Stimulsoft.Report.Components.StiText Text42;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text37;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand2;
        public Stimulsoft.Report.Components.StiText Text39;
        public Stimulsoft.Report.Components.StiText Text49;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text54;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
        public Stimulsoft.Report.Components.StiText Text51;
        public Stimulsoft.Report.Components.StiText Text53;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text20;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiText Text47;
        public Stimulsoft.Report.Components.StiText Text41;
        public Stimulsoft.Report.Components.StiText Text98;
        public Stimulsoft.Report.Components.StiDataBand Datasp_invTrazaOC_PE;
        public Stimulsoft.Report.Components.StiText Text44;
        public Stimulsoft.Report.Components.StiText Text3;
        			public Stimulsoft.Report.Components.StiInteraction Text3_Interaction;          
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Components.StiText Text43;
        public Stimulsoft.Report.Components.StiText Text48;
        public Stimulsoft.Report.Components.StiText Text99;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand2;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum;
        public Stimulsoft.Report.Components.StiText Text52;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text52_Sum;
        public Stimulsoft.Report.Components.StiText Text55;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text55_Sum;
        public Stimulsoft.Report.Components.StiText Text56;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text56_Sum;
        public Stimulsoft.Report.Components.StiText Text57;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text27_Sum;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        public Stimulsoft.Report.Components.StiText Text45;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text45_Sum;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text31_Sum;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text32_Sum;
        public Stimulsoft.Report.Components.StiText Text33;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text33_Sum;
        public Stimulsoft.Report.Components.StiText Text34;
        public Stimulsoft.Report.Components.StiText Text46;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text46_Sum;
        public Stimulsoft.Report.Components.StiWatermark Pendientes_Watermark;
        /// <summary>
        /// Third page, with the same kinds of bands as Pendientes. The handlers below do not refer
        /// to its components either.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Emitidos;
        public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand2;
        public Stimulsoft.Report.Components.StiText Text90;
        public Stimulsoft.Report.Components.StiText Text92;
        public Stimulsoft.Report.Components.StiText Text93;
        public Stimulsoft.Report.Components.StiText Text95;
        public Stimulsoft.Report.Components.StiText Text96;
        public Stimulsoft.Report.Components.StiText	Text114;
        public Stimulsoft.Report.Components.StiText	Text115;
        public Stimulsoft.Report.Components.StiText Text116;				
        public Stimulsoft.Report.Components.StiText Text117;
        public Stimulsoft.Report.Components.StiText Text118;
        public Stimulsoft.Report.Components.StiText Text119;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand3;
        public Stimulsoft.Report.Components.StiText Text88;
        public Stimulsoft.Report.Components.StiText Text89;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand5;
        public Stimulsoft.Report.Components.StiText Text120;
        public Stimulsoft.Report.Components.StiText Text121;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand6;
        public Stimulsoft.Report.Components.StiText Text122;
        public Stimulsoft.Report.Components.StiText Text123;
        public Stimulsoft.Report.Components.StiText Text124;
        public Stimulsoft.Report.Components.StiText Text125;
        public Stimulsoft.Report.Components.StiText Text126;
				public Stimulsoft.Report.Components.StiText Text127;
        public Stimulsoft.Report.Components.StiText Text128;
        public Stimulsoft.Report.Components.StiText Text129;
        public Stimulsoft.Report.Components.StiText Text130;
        public Stimulsoft.Report.Components.StiText Text131;
        public Stimulsoft.Report.Components.StiText Text132;
        public Stimulsoft.Report.Components.StiText Text133;
        public Stimulsoft.Report.Components.StiText Text134;
        public Stimulsoft.Report.Components.StiText Text135;
        public Stimulsoft.Report.Components.StiDataBand DataBand2;
        public Stimulsoft.Report.Components.StiText Text136;
        public Stimulsoft.Report.Components.StiText Text137;
        public Stimulsoft.Report.Components.StiInteraction Text137_Interaction;
        public Stimulsoft.Report.Components.StiText Text138;
        public Stimulsoft.Report.Components.StiText Text139;
        public Stimulsoft.Report.Components.StiText Text140;
        public Stimulsoft.Report.Components.StiText Text141;
        public Stimulsoft.Report.Components.StiText Text142;
        public Stimulsoft.Report.Components.StiText Text143;
        public Stimulsoft.Report.Components.StiText Text144;
        public Stimulsoft.Report.Components.StiText Text145;
        public Stimulsoft.Report.Components.StiText Text146;
        public Stimulsoft.Report.Components.StiText Text147;
        public Stimulsoft.Report.Components.StiText Text148;
        public Stimulsoft.Report.Components.StiText Text149;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand5;
        public Stimulsoft.Report.Components.StiText Text150;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum;
        public Stimulsoft.Report.Components.StiText Text151;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text151_Sum;
        public Stimulsoft.Report.Components.StiText Text152;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text152_Sum;
        public Stimulsoft.Report.Components.StiText Text153;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text153_Sum;
        public Stimulsoft.Report.Components.StiText Text154;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand6;
        public Stimulsoft.Report.Components.StiText Text155;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text155_Sum;
        public Stimulsoft.Report.Components.StiText Text156;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text156_Sum;
        public Stimulsoft.Report.Components.StiText Text157;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text157_Sum;
        
				public Stimulsoft.Report.Components.StiText Text158;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum;
        public Stimulsoft.Report.Components.StiText Text159;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
        public Stimulsoft.Report.Components.StiText Text160;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text160_Sum;
        public Stimulsoft.Report.Components.StiText Text161;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text161_Sum;
        public Stimulsoft.Report.Components.StiText Text162;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text162_Sum;
        public Stimulsoft.Report.Components.StiText Text163;
        public Stimulsoft.Report.Components.StiText Text164;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text164_Sum;
        public Stimulsoft.Report.Components.StiWatermark Emitidos_Watermark;
				public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        public StiStyle StyleTitle1;
        public StiStyle StyleTitle2;
        public StiStyle StyleHeader1;
        public StiStyle StyleHeader2;
        public StiStyle StyleHeader3;
        public StiStyle StyleHeader4;
        public StiStyle StyleData1;
        public StiStyle StyleData2;
        public StiStyle StyleData3;
        public StiStyle StyleFooter1;
        public StiStyle StyleFooter2;
        public StiCrossTabStyle StyleCrossTab;
			/// <summary>
			/// Data sources typed by nested classes of Report. The handlers read the current row
			/// through their properties, so each returned value follows the row the engine is
			/// rendering at that moment.
			/// </summary>
			public Report.sp_Registro_SelDataSource sp_Registro_Sel;
			public Report.DatosSucursalDataSource DatosSucursal;
			public Report.conCtacteDataSource conCtacte;
			public Report.priSucursalesDataSource priSucursales;
			public Report.sp_cotDespachosPendientesDataSource sp_cotDespachosPendientes;
			public Report.venVendedoresDataSource venVendedores;
			public Report.ConAnalisisDataSource ConAnalisis;
			public Report.ConUnidadNegocioDataSource ConUnidadNegocio;
			public Report.datosfiltroDataSource datosfiltro;
					
        #endregion
		
		/// <summary>
		/// Builds the report by calling InitializeComponent. Every handler dereferences component
		/// and data-source fields, so these must be assigned before rendering starts, or the
		/// handlers throw NullReferenceException.
		/// </summary>
		public Report()
        {
            this.InitializeComponent();
        }

        #region Events
        /// <summary>
        /// Conditions handler on the Emitidos2 page. sender must implement IStiBrush and IStiBorder
        /// and be a StiComponent, or a cast throws InvalidCastException. With tipo at 999 nothing
        /// changes. With any other value, such as the default 0, the component gets a transparent
        /// brush, no border sides and Enabled false.
        /// </summary>
        private void Emitidos2_Conditions(object sender, EventArgs e)
        {
					if (tipo != 999)
					{					
						((IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
						((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
						((IStiBorder)sender).Border.Side = StiBorderSides.None;
						((StiComponent)sender).Enabled = false;
					}
        }

        /// <summary>
        /// Prints the current time through the component's TextFormat. CheckExcelValue wraps the
        /// value before formatting, the same step every formatted text in this class uses.
        /// </summary>
        public void Text50__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text50.TextFormat.Format(CheckExcelValue(sender, Time));
        }

        /// <summary>
        /// The total page count is unknown while pages are still being built. The "#%#" marker with
        /// StoreToPrinted therefore keeps a placeholder, which Text58_GetValue_End replaces once
        /// all pages exist, for example giving page 2 of 5.
        /// </summary>
        public void Text58__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Second half of the deferred page counter: formats PageNofM after rendering, when both
        /// numbers are final.
        /// </summary>
        public string Text58_GetValue_End(StiComponent sender)
        {
            return Text58.TextFormat.Format(CheckExcelValue(sender, PageNofM));
        }

        public void Text59__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Pedidos Emitidos\r\n";
        }

        public void Text60__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text60.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
        }

        public void Text61__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Hasta:";
        }

        /// <summary>
        /// Company name from sp_Registro_Sel followed by a line break, so the box ends with an
        /// empty line after the name.
        /// </summary>
        public void Text62__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = ToString(sender, (object)sp_Registro_Sel.empresa, true) + "\r\n";
        }

        /// <summary>
        /// Printing date taken from Today and shaped by Text63's own TextFormat.
        /// </summary>
        public void Text63__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text63.TextFormat.Format(CheckExcelValue(sender, Today));
        }

        /// <summary>
        /// IIF picks "TODAS" when codsuc is 0, so codsuc 0 prints "Sucursal:TODAS", while codsuc 3
        /// prints "Sucursal:" followed by nomsuc of the current DatosSucursal row. IIF receives
        /// both branches as already evaluated arguments, so DatosSucursal.nomsuc is read even when
        /// codsuc is 0.
        /// </summary>
        public void Text64__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Sucursal:" + ToString(sender, (object)IIF((codsuc == 0), "TODAS", ((object)DatosSucursal.nomsuc)), true);
        }

        public void Text65__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text65.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
        }

        public void Text66__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Desde";
        }

        public void Text67__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Despachos Pendientes U.Negocios/Analisis";
        }

        /// <summary>
        /// Filter captions use the names held in datosfiltro rather than the numeric analisis and
        /// unineg fields.
        /// </summary>
        public void Text68__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Analisis:" + ToString(sender, (object)datosfiltro.nomanalisis, true);
        }

        public void Text69__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "U.Negocio:" + ToString(sender, (object)datosfiltro.nomunineg, true);
        }

        /// <summary>
        /// Grouping by business unit: the engine starts a new group whenever coduninegdetalle
        /// differs from the previous row. Rows must therefore arrive ordered by it, or one unit
        /// splits into several groups.
        /// </summary>
        public void GroupHeaderBand3__GetValue(object sender, StiValueEventArgs e)
        {
            e.Value = ((object)sp_cotDespachosPendientes.coduninegdetalle);
        }

        /// <summary>
        /// Group caption built as code and name joined by " - ", so code 10 with name Ventas gives
        /// "10 - Ventas".
        /// </summary>
        public void Text70__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, (object)sp_cotDespachosPendientes.coduninegdetalle, true) + " - " + ToString(sender, (object)sp_cotDespachosPendientes.uninegdetalle, true);
        }

        public void Text71__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio:\r\n";
        }

        /// <summary>
        /// Second grouping, by analysis code, under the same rule: a change in codanadetalle
        /// between consecutive rows opens a new group.
        /// </summary>
        public void GroupHeaderBand4__GetValue(object sender, StiValueEventArgs e)
        {
            e.Value = ((object)sp_cotDespachosPendientes.codanadetalle);
        }

        public void Text72__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, (object)sp_cotDespachosPendientes.codanadetalle, true) + " - " + ToString(sender, (object)sp_cotDespachosPendientes.analisisdetalle, true);
        }

        public void Text73__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = "Analisis:\r\n";
        }

        public void Text74__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = "N° NP\r\n";
        }

        public void Text76__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Codigo";
        }

        public void Text77__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Precio";
        }

        public void Text78__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "C. Solicitada";
        }

        public void Text79__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "N° O/C";
        }

        public void Text81__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Descripción";
        }

        public void Text82__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "F.Entrega";
        }

        public void Text75__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = "F.Emisión";
        }

        public void Text84__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = "Precio Total";
        }

        public void Text102__GetValue(object sender, StiGetValueEventArgs e)
        {
					e.Value = "Cliente";
        }

        /// <summary>
        /// Six leading spaces indent the seller name inside its box.
        /// </summary>
        public void Text97__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = "      " + ToString(sender, (object)sp_cotDespachosPendientes.Vendedor, true);
        }

        /// <summary>
        /// Tag of the order-number cell. It holds the same NP value as the displayed text, but
        /// converted with the last ToString argument false instead of true.
        /// </summary>
        public void Text85__GetTag(object sender, StiValueEventArgs e)
        {
            e.Value = ((object)ToString(sender, (object)sp_cotDespachosPendientes.NP, false));
        }

        public void Text85__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, (object)sp_cotDespachosPendientes.NP, true);
        }

        public void Text85__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = ((object)"Doble Click Abrir Documento");
        }

        public void Text86__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = ToString(sender, (object)sp_cotDespachosPendientes.Orden_de_Compra, true);
        }

        public void Text103__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = ToString(sender, (object)sp_cotDespachosPendientes.Articulo, true);
        }

        public void Text104__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = String.Format("{0:dd/MM/yy}", ((object)sp_cotDespachosPendientes.nomart));
        }

        /// <summary>
        /// String.Format writes a null argument as an empty string, so a missing delivery date
        /// prints blank. Otherwise the pattern gives a two-digit day, month and year.
        /// </summary>
        public void Text107__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = String.Format("{0:dd/MM/yy}", ((object)sp_cotDespachosPendientes.Fecha_Entrega));
        }

        /// <summary>
        /// Quantity goes through the component's TextFormat, like the price and line total beside
        /// it.
        /// </summary>
        public void Text108__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text108.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }

        public void Text109__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text109.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }

        /// <summary>
        /// The line total is computed per row as quantity times price before formatting, so 3 units
        /// at 1500 give 4500.
        /// </summary>
        public void Text110__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text110.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio));
        }

        /// <summary>
        /// Entry date printed with the same dd/MM/yy pattern as the delivery date.
        /// </summary>
        public void Text111__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = String.Format("{0:dd/MM/yy}", ((object)sp_cotDespachosPendientes.fecha_ingreso));
        }

        public void Text112__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = ToString(sender, (object)sp_cotDespachosPendientes.RutCliente, true);
        }

        public void Text87__GetValue(object sender, StiGetValueEventArgs e)
        {
						e.Value = ToString(sender, (object)sp_cotDespachosPendientes.Cliente, true);
        }

        /// <summary>
        /// Quantity total for the current GroupHeaderBand4 group, that is, one analysis code. Rows
        /// of 2, 5 and 3 in one group print 10. StoreToPrinted keeps the placeholder until
        /// Text100_GetValue_End supplies the final number.
        /// </summary>
        public void Text100__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Runs after rendering: Text100_Sum holds the accumulated value, ChangeType converts it to
        /// decimal, and the cast unboxes it before TextFormat formats it.
        /// </summary>
        public string Text100_GetValue_End(StiComponent sender)
        {
            return Text100.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text100_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Money total with no band argument. The product is summed row by row, so rows of 2 at 100
        /// and 1 at 50 give 250, not the quantity total times the price total.
        /// </summary>
        public void Text101__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }

        public string Text101_GetValue_End(StiComponent sender)
        {
            return Text101.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text101_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Fixed label passed through TextFormat so it takes the component's formatting, like the
        /// totals beside it.
        /// </summary>
        public void Text113__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text113.TextFormat.Format(CheckExcelValue(sender, "Total Analisis"));
        }

        /// <summary>
        /// Quantity total per business-unit group, scoped by naming GroupHeaderBand3, just as
        /// Text100 names GroupHeaderBand4.
        /// </summary>
        public void Text105__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Same conversion as Text100_GetValue_End, applied to Text105_Sum.
        /// </summary>
        public string Text105_GetValue_End(StiComponent sender)
        {
            return Text105.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text105_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Money total built from the same row-by-row product as Text101.
        /// </summary>
        public void Text106__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }

        public string Text106_GetValue_End(StiComponent sender)
        {
            return Text106.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text106_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text80__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text80.TextFormat.Format(CheckExcelValue(sender, "Total U.Negocio"));
        }

        public void Text83__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = Text83.TextFormat.Format(CheckExcelValue(sender, "Total General"));
        }

        /// <summary>
        /// Grand quantity total over every row of DataBand1, deferred in the same way as the group
        /// totals.
        /// </summary>
        public void Text91__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Converts the accumulated grand total to decimal and formats it once all rows have been
        /// summed.
        /// </summary>
        public string Text91_GetValue_End(StiComponent sender)
        {
            return Text91.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text91_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Grand money total. StoreToPrinted keeps its placeholder like the other totals, to be
        /// replaced once rendering has summed every row.
        /// </summary>
        public void Text94__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }
        #endregion
    }
}
#pragma warning restore 1591
#endregion
