/*
 * Defines a Stimulsoft report class whose public fields hold both the filter values the report is
 * run with and the components of four pages: summaries by family, sub-family and article, and a
 * per-article detail page. The constructor calls InitializeComponent, which must assign these
 * component fields before any handler runs, because handlers such as Text97__GetValue dereference
 * them directly. During rendering the engine calls the GetValue handlers to fill each text box.
 * They read the shared filter fields (FecIni, FecFin, codsuc, tipo) and the current rows of the
 * data-source fields. ResumenporFamilia_Conditions uses tipo to switch components off.
 */
namespace StiReports
{
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Base.Json.Linq;
    using Stimulsoft.Controls;
    using Stimulsoft.Controls.Win;
    using Stimulsoft.Controls.Win.DotNetBar;
    using Stimulsoft.Database;
    using Stimulsoft.Database.Drivers;
    using Stimulsoft.Database.Drivers.Json;
    using Stimulsoft.Base.Licenses;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.CrossTab;
    using Stimulsoft.Report.Design;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Context;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Export;
    using Stimulsoft.Report.Viewer;
    using Stimulsoft.Report.Units;
    using Stimulsoft.Report.Print;
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using System.Drawing.Drawing2D;
    using System.Drawing.Printing;
    using System.Data.SqlClient;
    using System.Resources;
    using Stimulsoft.Report.Components.TextFormats;
    
    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region cvars
        
        /// <summary>
        /// Filter parameters are plain public fields with no validation here, so the caller must
        /// set them before rendering; the handlers below read FecIni, FecFin, codsuc and tipo at
        /// render time.
        /// </summary>
        public string RutEmpresa;
        public long Cliente;
        public long Npfin;
        public long Npini;
        public DateTime FecIni;
        public DateTime FecFin;
        public int Vendedores;
        public int codsuc;
        public int analisis;
        public int unineg;
        public int tipo;
        public int talla;
        public int color;

        /// <summary>
        /// Each page has a page header, a page footer, group headers, a column header, a data band,
        /// group footers and a report footer. The text components are declared in that order per
        /// page, followed by the page watermark.
        /// </summary>
        public StiPage ResumenporFamilia;
        public StiPageHeaderBand PageHeaderBand4;
        public StiText Text97;
        public StiText Text98;
        public StiText Text99;
        public StiText Text100;
        public StiText Text101;
        public StiText Text102;
        public StiText Text104;
        public StiText Text106;
        public StiText Text40;
        public StiPageFooterBand PageFooterBand2;
        public StiText Text31;
        public StiGroupHeaderBand GroupHeaderBand11;
        public StiHeaderBand HeaderBand2;
        public StiText Text71;
        public StiText Text72;
        public StiText Text73;
        public StiText Text74;
        public StiText Text75;
        public StiText Text58;
        public StiText Text162;
        public StiText Text165;
        public StiDataBand DataBand2;
        public StiGroupFooterBand GroupFooterBand12;
        public StiText Text85;
        /// <summary>
        /// Each of these totals text boxes gets its own pair of decimal sum services, declared
        /// right after it, so every footer text keeps separate accumulators.
        /// </summary>
        public StiSumDecimalFunctionService Text85_Sum1;
        public StiSumDecimalFunctionService Text85_Sum2;
        public StiText Text81;
        public StiText Text79;
        public StiText Text83;
        public StiSumDecimalFunctionService Text83_Sum1;
        public StiSumDecimalFunctionService Text83_Sum2;
        public StiText Text82;
        /// <summary>
        /// Text82 counts distinct values and Text62 takes a maximum string, not sums. Changing what
        /// they show means changing both the service type and the expression that feeds it.
        /// </summary>
        public StiCountDistinctFunctionService Text82_CountDistinct;
        public StiText Text62;
        public StiMaxStrFunctionService Text62_MaxStr;
        public StiText Text166;
        public StiSumDecimalFunctionService Text166_Sum1;
        public StiSumDecimalFunctionService Text166_Sum2;
        public StiText Text167;
        public StiSumDecimalFunctionService Text167_Sum1;
        public StiSumDecimalFunctionService Text167_Sum2;
        public StiFooterBand FooterBand2;
        public StiText Text87;
        public StiText Text89;
        public StiSumDecimalFunctionService Text89_Sum1;
        public StiSumDecimalFunctionService Text89_Sum2;
        public StiText Text107;
        public StiSumDecimalFunctionService Text107_Sum1;
        public StiSumDecimalFunctionService Text107_Sum2;
        public StiText Text168;
        public StiSumDecimalFunctionService Text168_Sum1;
        public StiSumDecimalFunctionService Text168_Sum2;
        public StiText Text169;
        public StiSumDecimalFunctionService Text169_Sum1;
        public StiSumDecimalFunctionService Text169_Sum2;
        public StiWatermark ResumenporFamilia_Watermark;
        public StiPage ResumenporSubFamilia;
        public StiPageHeaderBand PageHeaderBand3;
        public StiText Text4;
        public StiText Text5;
        public StiText Text6;
        public StiText Text7;
        public StiText Text8;
        public StiText Text10;
        public StiText Text12;
        public StiText Text13;
        public StiText Text11;
        public StiText Text9;
        public StiText Text14;
        public StiPageFooterBand PageFooterBand1;
        public StiText Text2;
        public StiGroupHeaderBand GroupHeaderBand1;
        public StiText Text15;
        public StiText Text18;
        public StiGroupHeaderBand GroupHeaderBand2;
        public StiGroupHeaderBand GroupHeaderBand7;
        public StiHeaderBand HeaderBand1;
        public StiText Text27;
        public StiText Text28;
        public StiText Text29;
        public StiText Text30;
        public StiText Text21;
        public StiText Text65;
        public StiText Text147;
        public StiText Text149;
        public StiDataBand DataBand1;
        public StiGroupFooterBand GroupFooterBand1;
        public StiGroupFooterBand GroupFooterBand2;
        public StiText Text50;
        public StiText Text32;
        public StiText Text34;
        public StiText Text20;
        public StiText Text19;
        public StiText Text68;
        public StiText Text150;
        public StiText Text151;
        public StiGroupFooterBand GroupFooterBand3;
        public StiText Text51;
        public StiText Text52;
        public StiText Text61;
        public StiText Text152;
        public StiText Text153;
        public StiFooterBand FooterBand1;
        public StiText Text53;
        public StiText Text54;
        public StiText Text66;
        public StiText Text154;
        public StiText Text161;
        public StiWatermark ResumenporSubFamilia_Watermark;
        public StiPage ResumenporArticulo;
        public StiPageHeaderBand PageHeaderBand2;
        public StiText Text120;
        public StiText Text128;
        public StiText Text69;
        public StiText Text127;
        public StiText Text121;
        public StiText Text122;
        public StiText Text126;
        public StiText Text123;
        public StiText Text77;
        public StiText Text124;
        public StiPageFooterBand PageFooterBand4;
        public StiText Text118;
        public StiGroupHeaderBand GroupHeaderBand8;
        public StiText Text132;
        public StiText Text133;
        public StiGroupHeaderBand GroupHeaderBand9;
        public StiText Text134;
        public StiText Text135;
        public StiGroupHeaderBand GroupHeaderBand10;
        public StiHeaderBand HeaderBand4;
        public StiText Text137;
        public StiText Text140;
        public StiText Text141;
        public StiText Text142;
        public StiText Text143;
        public StiText Text84;
        public StiText Text131;
        public StiText Text138;
        public StiDataBand DataBand4;
        public StiGroupFooterBand GroupFooterBand7;
        public StiText Text156;
        public StiText Text136;
        public StiText Text155;
        public StiText Text144;
        public StiText Text145;
        public StiText Text90;
        public StiText Text139;
        public StiText Text146;
        public StiGroupFooterBand GroupFooterBand8;
        public StiText Text157;
        public StiText Text158;
        public StiText Text170;
        public StiText Text173;
        public StiText Text176;
        public StiGroupFooterBand GroupFooterBand9;
        public StiText Text159;
        public StiText Text160;
        public StiText Text171;
        public StiText Text174;
        public StiText Text177;
        public StiFooterBand FooterBand4;
        public StiText Text163;
        public StiText Text164;
        public StiText Text172;
        public StiText Text175;
        public StiText Text178;
        public StiWatermark ResumenporArticulo_Watermark;
        public StiPage DetallePorArticulo;
        public StiPageHeaderBand PageHeaderBand1;
        public StiText Text22;
        public StiText Text23;
        public StiText Text24;
        public StiText Text25;
        public StiText Text26;
        public StiText Text33;
        public StiText Text35;
        public StiText Text36;
        public StiText Text37;
        public StiText Text38;
        public StiText Text1;
        public StiPageFooterBand PageFooterBand3;
        public StiText Text16;
        public StiGroupHeaderBand GroupHeaderBand3;
        public StiText Text41;
        public StiText Text42;
        public StiGroupHeaderBand GroupHeaderBand4;
        public StiText Text43;
        public StiText Text44;
        public StiHeaderBand HeaderBand3;
        public StiText Text45;
        public StiText Text46;
        public StiText Text47;
        public StiText Text49;
        public StiText Text63;
        public StiText Text64;
        public StiText Text67;
        public StiText Text70;
        public StiText Text76;
        public StiText Text108;
        public StiText Text109;
        public StiText Text179;
        public StiText Text180;
        public StiText Text183;
        public StiDataBand DataBand3;
        public StiText Text78;
        public StiText Text80;
        public StiText Text86;
        public StiText Text88;
        public StiText Text91;
        public StiText Text92;
        public StiText Text93;
        public StiText Text94;
        public StiText Text95;
        public StiText Text96;
        public StiText Text110;
        public StiText Text148;
        public StiText Text181;
        public StiText Text182;
        public StiText Text184;
        public StiGroupFooterBand GroupFooterBand5;
        public StiText Text114;
        public StiText Text115;
        public StiText Text48;
        public StiText Text55;
        public StiText Text111;
        public StiText Text112;
        public StiGroupFooterBand GroupFooterBand6;
        public StiText Text116;
        public StiText Text117;
        public StiText Text56;
        public StiText Text57;
        public StiText Text113;
        public StiText Text125;
        public StiFooterBand FooterBand3;
        public StiText Text103;
        public StiText Text105;
        public StiText Text59;
        public StiText Text60;
        public StiText Text129;
        public StiText Text130;
        public StiWatermark DetallePorArticulo_Watermark;
        /// <summary>
        /// The data-source fields use nested types of this class, so each exposes typed column
        /// properties such as empresa, nomsuc, nomunineg and nomanalisis, which the handlers read
        /// from the current row.
        /// </summary>
        public StiPrinterSettings Report_PrinterSettings;
        public StiReports.Report.sp_Registro_SelDataSource sp_Registro_Sel;
        public StiReports.Report.DatosSucursalDataSource DatosSucursal;
        public StiReports.Report.conCtacteDataSource conCtacte;
        public StiReports.Report.priSucursalesDataSource priSucursales;
        public StiReports.Report.venVendedoresDataSource venVendedores;
        public StiReports.Report.ConAnalisisDataSource ConAnalisis;
        public StiReports.Report.ConUnidadNegocioDataSource ConUnidadNegocio;
        public StiReports.Report.datosfiltroDataSource datosfiltro;
        /// <summary>
        /// These are named styles for titles, headers, data rows and footers that components refer
        /// to. Renaming one breaks any component still pointing at the old name.
        /// </summary>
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

        /// <summary>
        /// This is the only cross-tab style declared, although the component fields list no
        /// cross-tab component.
        /// </summary>
        public StiCrossTabStyle StyleCrossTab;

        #endregion cvars

        
        /// <summary>
        /// Report Constructor
        /// </summary>
        public Report()
        {this.InitializeComponent();}

		#region Events
		
        /// <summary>
        /// Runs as a conditional-formatting handler. For any tipo other than 4 it blanks the
        /// sender's background, removes its border and disables it, so with tipo 1, for example,
        /// the component is not rendered. With tipo 4 the designed look is kept. The sender must
        /// implement IStiBrush and IStiBorder and derive from StiComponent, or the casts throw
        /// InvalidCastException.
        /// </summary>
        private void ResumenporFamilia_Conditions(object sender, System.EventArgs e)
        {
            // The border is cloned before its Side is changed so the edit lands on this
            // component's own copy, not on the Border instance it held before, which other
            // components may share.
            if (tipo != 4)
            {
                ((IStiBrush)sender).Brush = new StiSolidBrush(Color.Transparent);
                ((IStiBorder)sender).Border = (StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }

        /// <summary>
        /// The start date goes through CheckExcelValue and then through this text box's own
        /// TextFormat. The displayed date pattern therefore comes from the component's format
        /// settings, not from this code.
        /// </summary>
        public void Text97__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = this.Text97.TextFormat.Format(this.CheckExcelValue(sender, FecIni));}
        
        public void Text98__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Hasta:";}
        
        /// <summary>
        /// The company name comes from the current sp_Registro_Sel row. The trailing CRLF adds an
        /// empty line below it in the text box.
        /// </summary>
        public void Text99__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";}
        
        /// <summary>
        /// Today is the date at render time, not a filter value, so reprinting the same data on
        /// another day changes this field.
        /// </summary>
        public void Text100__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = this.Text100.TextFormat.Format(this.CheckExcelValue(sender, this.Today));}
        
        public void Text101__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = this.Text101.TextFormat.Format(this.CheckExcelValue(sender, FecFin));}
        
        public void Text102__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Desde:";}
        
        public void Text104__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Resumen por Familia\r\n";}
        
        /// <summary>
        /// Builds one filter line. For example, codsuc 0 gives "Sucursal:TODAS
        /// U.Negocio:&lt;nomunineg&gt;    Analisis:&lt;nomanalisis&gt;", and any other codsuc shows
        /// DatosSucursal.nomsuc instead. IIF is an ordinary method call, so DatosSucursal.nomsuc is
        /// still read when codsuc is 0.
        /// </summary>
        public void Text106__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Sucursal:" + this.ToString(sender, this.IIF(codsuc == 0,"TODAS",DatosSucursal.nomsuc), true) + "   U.Negocio:" + this.ToString(sender, datosfiltro.nomunineg, true) + "    Analisis:" + this.ToString(sender, datosfiltro.nomanalisis, true) + "\r\n";}
        
        public void Text40__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Analisis de Venta por Articulo";}
        
        /// <summary>
        /// Time is the render-time clock, formatted by Text31's TextFormat, like the date fields
        /// above.
        /// </summary>
        public void Text31__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = this.Text31.TextFormat.Format(this.CheckExcelValue(sender, this.Time));}
        
        /// <summary>
        /// The page count is not known while pages are still being built, so this stores a
        /// placeholder. StoreToPrinted asks the engine to keep it on the printed component and
        /// resolve it later through Text39_GetValue_End.
        /// </summary>
        public void Text39__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Called once rendering is finished, when PageNofM can give both the current page and the
        /// total. The result passes through the same CheckExcelValue and TextFormat path as the
        /// other fields.
        /// </summary>
        public string Text39_GetValue_End(StiComponent sender)
        {return this.Text39.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));}
        
        /// <summary>
        /// The group condition is the family code of the current row. A new family group starts
        /// each time this value changes from one row to the next, so rows must reach the band
        /// ordered by codfam or a family will split into several groups. Each group's footer totals
        /// then cover only that run.
        /// </summary>
        public void GroupHeaderBand11__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {e.Value = sp_venEstadistica_Analisis.codfam;}
        
        /// <summary>
        /// Column captions are fixed strings returned on each render. Changing the wording only
        /// means editing these literals. The data fields under them are filled by their own
        /// handlers.
        /// </summary>
        public void Text71__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Familia";}

        public void Text72__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Unidades";}
        
        public void Text73__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Sub Total";}
        
        public void Text74__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Descripción";}
        
        /// <summary>
        /// The Events region holds only handlers for the first page's header area, so the other
        /// pages' components depend on handlers defined elsewhere in this partial class.
        /// </summary>
        public void Text75__GetValue(object sender, StiGetValueEventArgs e)
        {e.Value = "Doc.";}
        #endregion Events
    }
}
