/*
 * Supplies the text, group keys, row filter and totals for a Stimulsoft report of pending orders,
 * as event handlers on a class derived from StiReport. Public fields carry filter values such as
 * codsuc and tipo. The handlers read the current row through data-source fields, mainly
 * sp_cotDespachosPendientes, and pass cell values through CheckExcelValue and each component's
 * TextFormat. Header captions are fixed strings. Totals and page numbering work in two steps: a
 * GetValue handler stores a placeholder expression with StoreToPrinted set, and a method such as
 * Text27_GetValue_End later returns the formatted aggregate.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Data;
using Stimulsoft.Controls;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// The handlers dereference component fields such as Text22.TextFormat and
        /// Text49.TextFormat, so those fields must hold components before the report renders. None
        /// of the handlers checks them for null.
        /// </summary>
        public Report()
        {
            InitializeComponent();
        }

        #region Fields
        /// <summary>
        /// Of these public filter fields, the handlers here read only codsuc (in Text38__GetValue)
        /// and tipo (in Pendientes_Conditions).
        /// </summary>
        public string RutEmpresa;
        public int Cliente;
        public int Vendedores;
        public DateTime FecIni;
        public DateTime FecFin;
        /// <summary>
        /// A value of 0 makes the header read "Sucursal:TODAS" instead of the branch name from
        /// DatosSucursal.
        /// </summary>
        public Int32 codsuc;
        public Int64 Npini;
        public Int64 Npfin;
        public Int32 analisis;
        public Int32 unineg;
        /// <summary>
        /// Any value other than 2 makes Pendientes_Conditions blank and disable the component it
        /// receives. A value of 2 leaves that component untouched.
        /// </summary>
        public int tipo;

        /// <summary>
        /// The Pendientes page and its bands: a page header, a page footer, two nested group
        /// headers, a data band, two group footers and a footer, with each band's text components
        /// listed after it.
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
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
        public Stimulsoft.Report.Components.StiText Text51;
        public Stimulsoft.Report.Components.StiText Text53;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text54;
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
        public Stimulsoft.Report.Components.StiText Text85;
        /// <summary>
        /// Data band for the pending rows. Its filter, Datasp_invTrazaOC_PE__GetFilter, keeps only
        /// rows whose Saldo is greater than zero.
        /// </summary>
        public Stimulsoft.Report.Components.StiDataBand Datasp_invTrazaOC_PE;
        public Stimulsoft.Report.Components.StiText Text44;
        public Stimulsoft.Report.Components.StiText Text3;
        /// <summary>
        /// Interaction object for Text3, the order-number cell whose tooltip invites a double click
        /// and whose tag carries the raw order number.
        /// </summary>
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
        public Stimulsoft.Report.Components.StiText Text86;
        public Stimulsoft.Report.Components.StiText Text87;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
        public Stimulsoft.Report.Components.StiText Text27;
        /// <summary>
        /// Aggregate service paired with Text27. Text27_GetValue_End reads its accumulated value,
        /// converts it to decimal and formats it. The other *_Sum fields pair with their Text
        /// components in the same way.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text27_Sum;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        public Stimulsoft.Report.Components.StiText Text45;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text45_Sum;
        public Stimulsoft.Report.Components.StiText Text8;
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
        /// The Emitidos page repeats the Pendientes band structure, with its own group footers,
        /// footer sums, interaction and watermark.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Emitidos;
        public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand2;
        public Stimulsoft.Report.Components.StiText Text92;
        public Stimulsoft.Report.Components.StiText Text93;
        public Stimulsoft.Report.Components.StiText Text95;
        public Stimulsoft.Report.Components.StiText Text96;
        public Stimulsoft.Report.Components.StiText Text114;
        public Stimulsoft.Report.Components.StiText Text115;
        public Stimulsoft.Report.Components.StiText Text116;
        public Stimulsoft.Report.Components.StiText Text117;
        public Stimulsoft.Report.Components.StiText Text118;
        public Stimulsoft.Report.Components.StiText Text119;
        public Stimulsoft.Report.Components.StiText Text120;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand3;
        public Stimulsoft.Report.Components.StiText Text88;
        public Stimulsoft.Report.Components.StiText Text90;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand5;
        public Stimulsoft.Report.Components.StiText Text121;
        public Stimulsoft.Report.Components.StiText Text122;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand6;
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
        public Stimulsoft.Report.Components.StiText Text136;
        public Stimulsoft.Report.Components.StiDataBand DataBand2;
        public Stimulsoft.Report.Components.StiText Text137;
        public Stimulsoft.Report.Components.StiText Text138;
        public Stimulsoft.Report.Components.StiInteraction Text138_Interaction;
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
        public Stimulsoft.Report.Components.StiText Text150;
        public Stimulsoft.Report.Components.StiText Text151;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand5;
        public Stimulsoft.Report.Components.StiText Text152;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text152_Sum;
        public Stimulsoft.Report.Components.StiText Text153;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text153_Sum;
        public Stimulsoft.Report.Components.StiText Text154;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text154_Sum;
        public Stimulsoft.Report.Components.StiText Text155;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text155_Sum;
        public Stimulsoft.Report.Components.StiText Text156;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand6;
        public Stimulsoft.Report.Components.StiText Text157;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text157_Sum;
        public Stimulsoft.Report.Components.StiText Text158;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text158_Sum;
        public Stimulsoft.Report.Components.StiText Text159;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text159_Sum;
        public Stimulsoft.Report.Components.StiText Text160;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text160_Sum;
        public Stimulsoft.Report.Components.StiText Text161;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
        public Stimulsoft.Report.Components.StiText Text162;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text162_Sum;
        public Stimulsoft.Report.Components.StiText Text163;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text163_Sum;
        public Stimulsoft.Report.Components.StiText Text164;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text164_Sum;
        public Stimulsoft.Report.Components.StiText Text165;
        public Stimulsoft.Report.Components.StiText Text166;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text166_Sum;
        public Stimulsoft.Report.Components.StiWatermark Emitidos_Watermark;
        /// <summary>
        /// The Emitidos2 page opens with a report title band instead of a page header, followed by
        /// a column header band, two group headers, a data band and footers with their own sum
        /// services.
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
        public Stimulsoft.Report.Components.StiText Text89;
        public Stimulsoft.Report.Components.StiDataBand DataBand1;
        public Stimulsoft.Report.Components.StiText Text97;
        public Stimulsoft.Report.Components.StiText Text94;
        public Stimulsoft.Report.Components.StiInteraction Text94_Interaction;
        public Stimulsoft.Report.Components.StiText Text102;
        public Stimulsoft.Report.Components.StiText Text103;
        public Stimulsoft.Report.Components.StiText Text104;
        public Stimulsoft.Report.Components.StiText Text107;
        public Stimulsoft.Report.Components.StiText Text108;
        public Stimulsoft.Report.Components.StiText Text109;
        public Stimulsoft.Report.Components.StiText Text110;
        public Stimulsoft.Report.Components.StiText Text111;
        public Stimulsoft.Report.Components.StiText Text112;
        public Stimulsoft.Report.Components.StiText Text113;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
        public Stimulsoft.Report.Components.StiText Text100;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text100_Sum;
        public Stimulsoft.Report.Components.StiText Text101;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text101_Sum;
        public Stimulsoft.Report.Components.StiText Text80;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand4;
        public Stimulsoft.Report.Components.StiText Text105;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text105_Sum;
        public Stimulsoft.Report.Components.StiText Text106;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text106_Sum;
        public Stimulsoft.Report.Components.StiText Text83;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
        public Stimulsoft.Report.Components.StiText Text91;
        public Stimulsoft.Report.Components.StiText Text98;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text98_Sum;
        public Stimulsoft.Report.Components.StiText Text99;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text99_Sum;
        public Stimulsoft.Report.Components.StiWatermark Emitidos2_Watermark;
        /// <summary>
        /// Printer settings, then the named styles and cross-tab style available to the report's
        /// components.
        /// </summary>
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
        /// Data-source fields. The handlers read current-row columns through these, for example
        /// sp_cotDespachosPendientes.Saldo, DatosSucursal.nomsuc and datosfiltro.nomanalisis.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public DatosSucursalDataSource DatosSucursal;
        public conCtacteDataSource conCtacte;
        public priSucursalesDataSource priSucursales;
        public sp_cotDespachosPendientesDataSource sp_cotDespachosPendientes;
        public venVendedoresDataSource venVendedores;
        public ConAnalisisDataSource ConAnalisis;
        public ConUnidadNegocioDataSource ConUnidadNegocio;
        public datosfiltroDataSource datosfiltro;
        #endregion

        #region StiReport Event Handlers

        /// <summary>
        /// Condition handler for the Pendientes page. The sender is cast to IStiBrush, IStiBorder
        /// and StiComponent in turn, so whatever component it is attached to must implement all
        /// three, or a cast fails at run time.
        /// </summary>
        private void Pendientes_Conditions(object sender, EventArgs e)
        {
            // With tipo 1, the sender gets a transparent brush, a border with no sides and Enabled
            // false, so it is hidden. With tipo 2, nothing is changed. The border is cloned before
            // Side is set, so only the sender's own copy loses its sides and the object it
            // referenced before is not altered.
            if (tipo != 2)
            {
                ((IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }
    
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The trailing carriage return and line feed add an empty line below the title text.
            e.Value = "Pedidos Pendientes\r\n";

        }
            
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Shows the start date that was passed to the sp_cotDespachosPendientes query through
            // its @fecini parameter, not the FecIni field. The cast to StiDataSource is what gives
            // access to the Parameters collection.
            e.Value = Text22.TextFormat.Format(CheckExcelValue(sender, ((Stimulsoft.Report.Dictionary.StiDataSource)sp_cotDespachosPendientes).Parameters["@fecini"].ParameterValue));
        }
            
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";

        }
            
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company trade name taken from the current row of sp_Registro_Sel.
            e.Value = ToString(sender, sp_Registro_Sel.nombre_fantasia, true);
        }
            
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Current date, shown with Text36's own format.
            e.Value = Text36.TextFormat.Format(CheckExcelValue(sender, Today));
        }
            
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF is an ordinary method call, so DatosSucursal.nomsuc is read even when codsuc is
            // 0. With codsuc 0 the caption is "Sucursal:TODAS"; with any other value it is
            // "Sucursal:" followed by the branch name.
            e.Value = "Sucursal:" + ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
        }
            
        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // End date of the query, read from the @fecfin parameter of sp_cotDespachosPendientes
            // in the same way as Text22 reads @fecini.
            e.Value = Text40.TextFormat.Format(CheckExcelValue(sender, ((Stimulsoft.Report.Dictionary.StiDataSource)sp_cotDespachosPendientes).Parameters["@fecfin"].ParameterValue));
        }
            
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";

        }
             
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Subtitle naming the two grouping levels the page uses: analysis and business unit.
            e.Value = "Pedidos Pendientes Analisis/U.Negocios";

        }
            
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption for the active analysis filter, taken from datosfiltro. The value follows
            // the label directly, with no space.
            e.Value = "Analisis:" + ToString(sender, datosfiltro.nomanalisis, true);
        }
            
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption for the active business-unit filter, built the same way as the analysis
            // caption.
            e.Value = "U.Negocio:" + ToString(sender, datosfiltro.nomunineg, true);
        }
            
        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Time of printing, formatted by Text39's TextFormat.
            e.Value = Text39.TextFormat.Format(CheckExcelValue(sender, Time));
        }
            
        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Stores a placeholder instead of a page number. The total page count M is only known
            // once all pages exist, so Text49_GetValue_End supplies the real "page N of M" text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text49_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Resolves the placeholder stored by Text49__GetValue, formatting PageNofM with
            // Text49's TextFormat.
            return Text49.TextFormat.Format(CheckExcelValue(sender, PageNofM));
        }
            
        public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand2: rows are grouped by the analysis detail code. Text21
            // sums Saldo within this group.
            e.Value = sp_cotDespachosPendientes.codanadetalle;
        }

            
        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Group caption written as code, then " - ", then name. For example, code 12 with name
            // Ventas gives "12 - Ventas".
            e.Value = ToString(sender, sp_cotDespachosPendientes.codanadetalle, true) + " - " + ToString(sender, sp_cotDespachosPendientes.analisisdetalle, true);
        }
            
        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Analisis:\r\n";

        }

            
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand1: rows are grouped by the business-unit detail code.
            // The sums in Text27, Text28, Text30 and Text45 are taken over this band.
            e.Value = sp_cotDespachosPendientes.coduninegdetalle;
        }
            
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Business-unit caption, built the same way as Text51: code, then " - ", then name.
            e.Value = ToString(sender, sp_cotDespachosPendientes.coduninegdetalle, true) + " - " + ToString(sender, sp_cotDespachosPendientes.uninegdetalle, true);
        }
            
        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio:\r\n";

        }
            
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Column captions run from here through Text85. Each returns a fixed string, and this
            // one ends with a line break like the title.
            e.Value = "N° NP\r\n";

        }
            
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";

        }
            
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";

        }
            
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C.Solicitada";

        }
            
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";

        }
            
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";

        }
            
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo";

        }
            
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";

        }
            
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C. Despachada";

        }
            
        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";

        }
            
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";

        }
            
        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";

        }
            
        public void Datasp_invTrazaOC_PE__GetFilter(object sender, Stimulsoft.Report.Events.StiFilterEventArgs e)
        {
            // Row filter: a row with Saldo 3 is printed, while rows with Saldo 0 or below are
            // skipped. They then also stay out of every Sum that runs over this data band.
            e.Value = sp_cotDespachosPendientes.Saldo > 0;
        }
            
        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Six leading spaces indent the seller name inside its cell. Text86 and Text87 use the
            // same padding.
            e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
            
        public void Text3__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The tag holds the same order number as the displayed value, but is built with false
            // as the third ToString argument instead of true. This gives the interaction on Text3
            // a value separate from the rendered text.
            e.Value = ToString(sender, sp_cotDespachosPendientes.NP, false);
        }
            
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Displayed order number for the current row.
            e.Value = ToString(sender, sp_cotDespachosPendientes.NP, true);
        }
            
        public void Text3__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Fixed tooltip for the order-number cell, shown next to Text3_Interaction.
            e.Value = "Doble Click Abrir Documento";
        }
            
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Purchase-order number of the current row.
            e.Value = ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);
        }
            
        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_cotDespachosPendientes.Articulo, true);
        }
            
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
        }
            
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The {0:dd/MM/yy} format gives two-digit day, month and year separated by slashes. If
            // the value is not a date or another IFormattable, the format string has no effect.
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
        }
            
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Requested quantity, formatted by Text15's own TextFormat. The despatched quantity,
            // price, total and Saldo cells that follow work the same way with their own
            // components' formats.
            e.Value = Text15.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }
            
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text16.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Despachada));
        }
            
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text14.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }
            
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text24.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Total));
        }
            
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text26.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo));
        }
            
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The cell shows the client's RUT, while the tooltip in Text43__GetToolTip shows the
            // client name from the same row.
            e.Value = ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
        }
            
        public void Text43__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = ToString(sender, sp_cotDespachosPendientes.Cliente, false);
        }
            
        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Entry date of the row, with the same two-digit slash format as the delivery date.
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
        }
            
        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
            
        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Cliente, true);
        }
            
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder for the Saldo total of the current business-unit group. With
            // StoreToPrinted set, the printed text is produced later by Text27_GetValue_End from
            // Text27_Sum.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }

        public string Text27_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts the aggregate's value to decimal with StiReport.ChangeType, casts it,
            // passes it through CheckExcelValue and formats it with Text27's TextFormat. For a
            // group whose rows have Saldo 2.5 and 4, the result is 6.5, formatted.
            return Text27.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)Text27_Sum).GetValue(), typeof(decimal), true)));
        }
                
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same deferred scheme as Text27, totalling despatched quantity per business-unit
            // group. Text28_GetValue_End resolves it.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }

        public string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text28.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)Text28_Sum).GetValue(), typeof(decimal), true)));
        }
                
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same deferred scheme, totalling requested quantity per business-unit group.
            // Text30_GetValue_End resolves it.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text30.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)Text30_Sum).GetValue(), typeof(decimal), true)));
        }
                
        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same deferred scheme, totalling the Total column per business-unit group. The space
            // after the comma inside the expression does not change the band or field it refers
            // to.
            e.Value = "#%#{Sum(GroupHeaderBand1, sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }

        public string Text45_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text45.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)Text45_Sum).GetValue(), typeof(decimal), true)));
        }
            
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // A fixed label is still passed through CheckExcelValue and Text8's TextFormat, like
            // the data cells.
            e.Value = Text8.TextFormat.Format(CheckExcelValue(sender, "Total U.Negocio"));
        }
            
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Totals Saldo per analysis group by naming GroupHeaderBand2 as the Sum scope, rather
            // than per business unit as in Text27.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
		#endregion
    }
}
