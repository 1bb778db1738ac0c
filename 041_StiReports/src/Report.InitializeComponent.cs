// The root of the report's setup, which the file of this folder lacks (Report.cs calls it): it
// creates the data sources, totals, pages, bands and texts, subscribes each handler of the report
// to its component, and declares the query parameters the Connecting handlers fill in. Written
// from the declared fields and handlers. The original positions are not known: the Emitidos2 page
// sets the columns of the sibling report 040's issued page in their order, narrowed to this page's
// width, each caption over its value and each sum under its column, the seller (no caption names
// it) on its own line under each order's fields, and the title's labels beside their values; the
// pending and issued pages keep a plain layout (each band's texts side by side).
// The data bands of the pending and issued pages read the orders source, as in the sibling report
// 040; the report's file gives their texts no values and them no print condition, so both pages
// are off and the Emitidos2 page (tipo 999) is the one that prints. ReportFile carries the report
// file name that the viewer's drill-down (FrmVisorStimulsoft) looks for to open the order of a line.
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Builds the object graph in a fixed order: sources and sum services first, then each
        /// page, band and text with its handlers, then parent links and component lists, then
        /// pages, sources, parameters and handlers. Pendientes and Emitidos are disabled, so only
        /// Emitidos2 renders, with Emitidos2_Conditions run on its BeforePrint.
        /// </summary>
        private void InitializeComponent()
        {
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.DatosSucursal = new DatosSucursalDataSource();
            this.conCtacte = new conCtacteDataSource();
            this.priSucursales = new priSucursalesDataSource();
            this.sp_cotDespachosPendientes = new sp_cotDespachosPendientesDataSource();
            this.venVendedores = new venVendedoresDataSource();
            this.ConAnalisis = new ConAnalisisDataSource();
            this.ConUnidadNegocio = new ConUnidadNegocioDataSource();
            this.datosfiltro = new datosfiltroDataSource();
            this.NeedsCompiling = false;
            this.Text100_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text101_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text105_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text106_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text91_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text94_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text21_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text52_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text55_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text56_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text27_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text28_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text30_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text45_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text31_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text32_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text33_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text46_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text150_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text151_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text152_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text153_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text155_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text156_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text157_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text158_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text160_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text161_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text162_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text164_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.StyleTitle1 = new Stimulsoft.Report.StiStyle();
            this.StyleTitle1.Name = "StyleTitle1";
            this.StyleTitle2 = new Stimulsoft.Report.StiStyle();
            this.StyleTitle2.Name = "StyleTitle2";
            this.StyleHeader1 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader1.Name = "StyleHeader1";
            this.StyleHeader2 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader2.Name = "StyleHeader2";
            this.StyleHeader3 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader3.Name = "StyleHeader3";
            this.StyleHeader4 = new Stimulsoft.Report.StiStyle();
            this.StyleHeader4.Name = "StyleHeader4";
            this.StyleData1 = new Stimulsoft.Report.StiStyle();
            this.StyleData1.Name = "StyleData1";
            this.StyleData2 = new Stimulsoft.Report.StiStyle();
            this.StyleData2.Name = "StyleData2";
            this.StyleData3 = new Stimulsoft.Report.StiStyle();
            this.StyleData3.Name = "StyleData3";
            this.StyleFooter1 = new Stimulsoft.Report.StiStyle();
            this.StyleFooter1.Name = "StyleFooter1";
            this.StyleFooter2 = new Stimulsoft.Report.StiStyle();
            this.StyleFooter2.Name = "StyleFooter2";
            this.StyleCrossTab = new Stimulsoft.Report.StiCrossTabStyle();
            this.StyleCrossTab.Name = "StyleCrossTab";
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReportAlias = "VenPedidosUnineg-Analisis";
            this.ReportName = "VenPedidosUnineg-Analisis";
            this.ReportFile = "VenPedidosUnineg-Analisis.mrt";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Emitidos2 = new Stimulsoft.Report.Components.StiPage();
            this.Emitidos2.Guid = "9f8cbdcad15f58a294594234729244dc";
            this.Emitidos2.Name = "Emitidos2";
            this.Emitidos2.PageWidth = 21;
            this.Emitidos2.PageHeight = 29.7;
            this.Emitidos2.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Emitidos2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Emitidos2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Emitidos2.BeforePrint += new System.EventHandler(this.Emitidos2_Conditions);
            this.PageFooterBand1 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.5D);
            this.PageFooterBand1.Name = "PageFooterBand1";
            this.PageFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text50 = new Stimulsoft.Report.Components.StiText();
            this.Text50.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text50.Name = "Text50";
            this.Text50.Font = new System.Drawing.Font("Arial", 8F);
            this.Text50.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text50__GetValue);
            this.Text58 = new Stimulsoft.Report.Components.StiText();
            this.Text58.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text58.Name = "Text58";
            this.Text58.Font = new System.Drawing.Font("Arial", 8F);
            this.Text58.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text58__GetValue);
            this.ReportTitleBand1 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.7D, 19D, 1.8D);
            this.ReportTitleBand1.Name = "ReportTitleBand1";
            this.ReportTitleBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text59 = new Stimulsoft.Report.Components.StiText();
            this.Text59.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 7D, 0.8D);
            this.Text59.Name = "Text59";
            this.Text59.Font = new System.Drawing.Font("Arial", 8F);
            this.Text59.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text59__GetValue);
            this.Text60 = new Stimulsoft.Report.Components.StiText();
            this.Text60.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.2D, 0.8D, 2.8D, 0.5D);
            this.Text60.Name = "Text60";
            this.Text60.Font = new System.Drawing.Font("Arial", 8F);
            this.Text60.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text60__GetValue);
            this.Text61 = new Stimulsoft.Report.Components.StiText();
            this.Text61.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0.8D, 1D, 0.5D);
            this.Text61.Name = "Text61";
            this.Text61.Font = new System.Drawing.Font("Arial", 8F);
            this.Text61.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text61__GetValue);
            this.Text62 = new Stimulsoft.Report.Components.StiText();
            this.Text62.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6D, 0D, 6.4D, 0.72D);
            this.Text62.Name = "Text62";
            this.Text62.Font = new System.Drawing.Font("Arial", 8F);
            this.Text62.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text62__GetValue);
            this.Text63 = new Stimulsoft.Report.Components.StiText();
            this.Text63.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.8D, 0.8D, 5.2D, 0.5D);
            this.Text63.Name = "Text63";
            this.Text63.Font = new System.Drawing.Font("Arial", 8F);
            this.Text63.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text63__GetValue);
            this.Text64 = new Stimulsoft.Report.Components.StiText();
            this.Text64.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8D, 1.3D, 6.2D, 0.5D);
            this.Text64.Name = "Text64";
            this.Text64.Font = new System.Drawing.Font("Arial", 8F);
            this.Text64.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text64__GetValue);
            this.Text65 = new Stimulsoft.Report.Components.StiText();
            this.Text65.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11D, 0.8D, 2.8D, 0.5D);
            this.Text65.Name = "Text65";
            this.Text65.Font = new System.Drawing.Font("Arial", 8F);
            this.Text65.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text65__GetValue);
            this.Text66 = new Stimulsoft.Report.Components.StiText();
            this.Text66.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.2D, 0.8D, 1D, 0.5D);
            this.Text66.Name = "Text66";
            this.Text66.Font = new System.Drawing.Font("Arial", 8F);
            this.Text66.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text66__GetValue);
            this.Text67 = new Stimulsoft.Report.Components.StiText();
            this.Text67.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.8D, 6.2D, 0.5D);
            this.Text67.Name = "Text67";
            this.Text67.Font = new System.Drawing.Font("Arial", 8F);
            this.Text67.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text67__GetValue);
            this.Text68 = new Stimulsoft.Report.Components.StiText();
            this.Text68.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.4D, 1.3D, 6.2D, 0.5D);
            this.Text68.Name = "Text68";
            this.Text68.Font = new System.Drawing.Font("Arial", 8F);
            this.Text68.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text68__GetValue);
            this.Text69 = new Stimulsoft.Report.Components.StiText();
            this.Text69.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.3D, 6.2D, 0.5D);
            this.Text69.Name = "Text69";
            this.Text69.Font = new System.Drawing.Font("Arial", 8F);
            this.Text69.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text69__GetValue);
            this.GroupHeaderBand3 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.9D, 19D, 0.5D);
            this.GroupHeaderBand3.Name = "GroupHeaderBand3";
            this.GroupHeaderBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.GroupHeaderBand3.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand3__GetValue);
            this.Text70 = new Stimulsoft.Report.Components.StiText();
            this.Text70.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 0D, 17.2D, 0.5D);
            this.Text70.Name = "Text70";
            this.Text70.Font = new System.Drawing.Font("Arial", 8F);
            this.Text70.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text70__GetValue);
            this.Text71 = new Stimulsoft.Report.Components.StiText();
            this.Text71.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1.8D, 0.5D);
            this.Text71.Name = "Text71";
            this.Text71.Font = new System.Drawing.Font("Arial", 8F);
            this.Text71.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text71__GetValue);
            this.GroupHeaderBand4 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.6D, 19D, 0.5D);
            this.GroupHeaderBand4.Name = "GroupHeaderBand4";
            this.GroupHeaderBand4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand4.BeginRender += new System.EventHandler(this.GroupHeaderBand4__BeginRender);
            this.GroupHeaderBand4.Rendering += new System.EventHandler(this.GroupHeaderBand4__Rendering);
            this.GroupHeaderBand4.EndRender += new System.EventHandler(this.GroupHeaderBand4__EndRender);
            this.GroupHeaderBand4.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand4__GetValue);
            this.Text72 = new Stimulsoft.Report.Components.StiText();
            this.Text72.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 0D, 17.2D, 0.5D);
            this.Text72.Name = "Text72";
            this.Text72.Font = new System.Drawing.Font("Arial", 8F);
            this.Text72.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text72__GetValue);
            this.Text73 = new Stimulsoft.Report.Components.StiText();
            this.Text73.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1.8D, 0.5D);
            this.Text73.Name = "Text73";
            this.Text73.Font = new System.Drawing.Font("Arial", 8F);
            this.Text73.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text73__GetValue);
            this.HeaderBand2 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.3D, 19D, 0.8D);
            this.HeaderBand2.Name = "HeaderBand2";
            this.HeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text74 = new Stimulsoft.Report.Components.StiText();
            this.Text74.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1D, 0.8D);
            this.Text74.Name = "Text74";
            this.Text74.Font = new System.Drawing.Font("Arial", 8F);
            this.Text74.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text74__GetValue);
            this.Text76 = new Stimulsoft.Report.Components.StiText();
            this.Text76.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0D, 1.2D, 0.8D);
            this.Text76.Name = "Text76";
            this.Text76.Font = new System.Drawing.Font("Arial", 8F);
            this.Text76.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text76__GetValue);
            this.Text77 = new Stimulsoft.Report.Components.StiText();
            this.Text77.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 1.6D, 0.8D);
            this.Text77.Name = "Text77";
            this.Text77.Font = new System.Drawing.Font("Arial", 8F);
            this.Text77.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text77__GetValue);
            this.Text78 = new Stimulsoft.Report.Components.StiText();
            this.Text78.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.6D, 0D, 1.4D, 0.8D);
            this.Text78.Name = "Text78";
            this.Text78.Font = new System.Drawing.Font("Arial", 8F);
            this.Text78.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text78__GetValue);
            this.Text79 = new Stimulsoft.Report.Components.StiText();
            this.Text79.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.1D, 0D, 1.8D, 0.8D);
            this.Text79.Name = "Text79";
            this.Text79.Font = new System.Drawing.Font("Arial", 8F);
            this.Text79.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text79__GetValue);
            this.Text81 = new Stimulsoft.Report.Components.StiText();
            this.Text81.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.4D, 0D, 2.9D, 0.8D);
            this.Text81.Name = "Text81";
            this.Text81.Font = new System.Drawing.Font("Arial", 8F);
            this.Text81.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text81__GetValue);
            this.Text82 = new Stimulsoft.Report.Components.StiText();
            this.Text82.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.3D, 0D, 1.3D, 0.8D);
            this.Text82.Name = "Text82";
            this.Text82.Font = new System.Drawing.Font("Arial", 8F);
            this.Text82.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text82__GetValue);
            this.Text75 = new Stimulsoft.Report.Components.StiText();
            this.Text75.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.9D, 0D, 1.3D, 0.8D);
            this.Text75.Name = "Text75";
            this.Text75.Font = new System.Drawing.Font("Arial", 8F);
            this.Text75.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text75__GetValue);
            this.Text84 = new Stimulsoft.Report.Components.StiText();
            this.Text84.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2D, 0.8D);
            this.Text84.Name = "Text84";
            this.Text84.Font = new System.Drawing.Font("Arial", 8F);
            this.Text84.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text84__GetValue);
            this.Text102 = new Stimulsoft.Report.Components.StiText();
            this.Text102.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1D, 0D, 3.6D, 0.8D);
            this.Text102.Name = "Text102";
            this.Text102.Font = new System.Drawing.Font("Arial", 8F);
            this.Text102.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text102__GetValue);
            this.DataBand1 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.5D, 19D, 1D);
            this.DataBand1.Name = "DataBand1";
            this.DataBand1.DataSourceName = "sp_cotDespachosPendientes";
            this.DataBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.Text97 = new Stimulsoft.Report.Components.StiText();
            this.Text97.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 8.9D, 0.5D);
            this.Text97.Name = "Text97";
            this.Text97.Font = new System.Drawing.Font("Arial", 8F);
            this.Text97.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text97__GetValue);
            this.Text85 = new Stimulsoft.Report.Components.StiText();
            this.Text85.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1D, 0.5D);
            this.Text85.Name = "Text85";
            this.Text85.Font = new System.Drawing.Font("Arial", 8F);
            this.Text85.GetTag += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text85__GetTag);
            this.Text85.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text85__GetValue);
            this.Text85.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text85__GetToolTip);
            this.Text86 = new Stimulsoft.Report.Components.StiText();
            this.Text86.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.1D, 0D, 1.8D, 0.5D);
            this.Text86.Name = "Text86";
            this.Text86.Font = new System.Drawing.Font("Arial", 8F);
            this.Text86.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text86__GetValue);
            this.Text103 = new Stimulsoft.Report.Components.StiText();
            this.Text103.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0D, 1.2D, 0.5D);
            this.Text103.Name = "Text103";
            this.Text103.Font = new System.Drawing.Font("Arial", 8F);
            this.Text103.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text103__GetValue);
            this.Text104 = new Stimulsoft.Report.Components.StiText();
            this.Text104.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.4D, 0D, 2.9D, 1D);
            this.Text104.Name = "Text104";
            this.Text104.Font = new System.Drawing.Font("Arial", 8F);
            this.Text104.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text104__GetValue);
            this.Text107 = new Stimulsoft.Report.Components.StiText();
            this.Text107.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.3D, 0D, 1.3D, 0.5D);
            this.Text107.Name = "Text107";
            this.Text107.Font = new System.Drawing.Font("Arial", 8F);
            this.Text107.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text107__GetValue);
            this.Text108 = new Stimulsoft.Report.Components.StiText();
            this.Text108.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.6D, 0D, 1.6D, 0.5D);
            this.Text108.Name = "Text108";
            this.Text108.Font = new System.Drawing.Font("Arial", 8F);
            this.Text108.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text108__GetValue);
            this.Text109 = new Stimulsoft.Report.Components.StiText();
            this.Text109.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 1.6D, 0.5D);
            this.Text109.Name = "Text109";
            this.Text109.Font = new System.Drawing.Font("Arial", 8F);
            this.Text109.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text109__GetValue);
            this.Text110 = new Stimulsoft.Report.Components.StiText();
            this.Text110.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2.2D, 0.5D);
            this.Text110.Name = "Text110";
            this.Text110.Font = new System.Drawing.Font("Arial", 8F);
            this.Text110.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text110__GetValue);
            this.Text111 = new Stimulsoft.Report.Components.StiText();
            this.Text111.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.9D, 0D, 1.3D, 0.5D);
            this.Text111.Name = "Text111";
            this.Text111.Font = new System.Drawing.Font("Arial", 8F);
            this.Text111.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text111__GetValue);
            this.Text112 = new Stimulsoft.Report.Components.StiText();
            this.Text112.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1D, 0D, 1.5D, 0.5D);
            this.Text112.Name = "Text112";
            this.Text112.Font = new System.Drawing.Font("Arial", 8F);
            this.Text112.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text112__GetValue);
            this.Text87 = new Stimulsoft.Report.Components.StiText();
            this.Text87.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.5D, 0D, 2.6D, 1D);
            this.Text87.Name = "Text87";
            this.Text87.Font = new System.Drawing.Font("Arial", 8F);
            this.Text87.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text87__GetValue);
            this.GroupFooterBand3 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.7D, 19D, 0.5D);
            this.GroupFooterBand3.Name = "GroupFooterBand3";
            this.GroupFooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text100 = new Stimulsoft.Report.Components.StiText();
            this.Text100.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.6D, 0D, 1.6D, 0.5D);
            this.Text100.Name = "Text100";
            this.Text100.Font = new System.Drawing.Font("Arial", 8F);
            this.Text100.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text100__GetValue);
            this.Text101 = new Stimulsoft.Report.Components.StiText();
            this.Text101.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2.2D, 0.5D);
            this.Text101.Name = "Text101";
            this.Text101.Font = new System.Drawing.Font("Arial", 8F);
            this.Text101.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text101__GetValue);
            this.Text113 = new Stimulsoft.Report.Components.StiText();
            this.Text113.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11D, 0D, 2.6D, 0.5D);
            this.Text113.Name = "Text113";
            this.Text113.Font = new System.Drawing.Font("Arial", 8F);
            this.Text113.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text113__GetValue);
            this.GroupFooterBand4 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 6.4D, 19D, 0.5D);
            this.GroupFooterBand4.Name = "GroupFooterBand4";
            this.GroupFooterBand4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text105 = new Stimulsoft.Report.Components.StiText();
            this.Text105.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.6D, 0D, 1.6D, 0.5D);
            this.Text105.Name = "Text105";
            this.Text105.Font = new System.Drawing.Font("Arial", 8F);
            this.Text105.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text105__GetValue);
            this.Text106 = new Stimulsoft.Report.Components.StiText();
            this.Text106.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2.2D, 0.5D);
            this.Text106.Name = "Text106";
            this.Text106.Font = new System.Drawing.Font("Arial", 8F);
            this.Text106.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text106__GetValue);
            this.Text80 = new Stimulsoft.Report.Components.StiText();
            this.Text80.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11D, 0D, 2.6D, 0.5D);
            this.Text80.Name = "Text80";
            this.Text80.Font = new System.Drawing.Font("Arial", 8F);
            this.Text80.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text80__GetValue);
            this.FooterBand2 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 7.1D, 19D, 0.5D);
            this.FooterBand2.Name = "FooterBand2";
            this.FooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text83 = new Stimulsoft.Report.Components.StiText();
            this.Text83.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11D, 0D, 2.6D, 0.5D);
            this.Text83.Name = "Text83";
            this.Text83.Font = new System.Drawing.Font("Arial", 8F);
            this.Text83.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text83__GetValue);
            this.Text91 = new Stimulsoft.Report.Components.StiText();
            this.Text91.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.6D, 0D, 1.6D, 0.5D);
            this.Text91.Name = "Text91";
            this.Text91.Font = new System.Drawing.Font("Arial", 8F);
            this.Text91.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text91__GetValue);
            this.Text94 = new Stimulsoft.Report.Components.StiText();
            this.Text94.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2.2D, 0.5D);
            this.Text94.Name = "Text94";
            this.Text94.Font = new System.Drawing.Font("Arial", 8F);
            this.Text94.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text94__GetValue);
            this.Pendientes = new Stimulsoft.Report.Components.StiPage();
            this.Pendientes.Guid = "b4188c1005d6392044c1cccb2229b164";
            this.Pendientes.Name = "Pendientes";
            this.Pendientes.PageWidth = 21;
            this.Pendientes.PageHeight = 29.7;
            this.Pendientes.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Pendientes.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Pendientes.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Pendientes.Enabled = false;
            this.PageHeaderBand1 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 1D);
            this.PageHeaderBand1.Name = "PageHeaderBand1";
            this.PageHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text1.Name = "Text1";
            this.Text1.Font = new System.Drawing.Font("Arial", 8F);
            this.Text22 = new Stimulsoft.Report.Components.StiText();
            this.Text22.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text22.Name = "Text22";
            this.Text22.Font = new System.Drawing.Font("Arial", 8F);
            this.Text23 = new Stimulsoft.Report.Components.StiText();
            this.Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text23.Name = "Text23";
            this.Text23.Font = new System.Drawing.Font("Arial", 8F);
            this.Text35 = new Stimulsoft.Report.Components.StiText();
            this.Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text35.Name = "Text35";
            this.Text35.Font = new System.Drawing.Font("Arial", 8F);
            this.Text36 = new Stimulsoft.Report.Components.StiText();
            this.Text36.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text36.Name = "Text36";
            this.Text36.Font = new System.Drawing.Font("Arial", 8F);
            this.Text38 = new Stimulsoft.Report.Components.StiText();
            this.Text38.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text38.Name = "Text38";
            this.Text38.Font = new System.Drawing.Font("Arial", 8F);
            this.Text40 = new Stimulsoft.Report.Components.StiText();
            this.Text40.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text40.Name = "Text40";
            this.Text40.Font = new System.Drawing.Font("Arial", 8F);
            this.Text42 = new Stimulsoft.Report.Components.StiText();
            this.Text42.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text42.Name = "Text42";
            this.Text42.Font = new System.Drawing.Font("Arial", 8F);
            this.Text18 = new Stimulsoft.Report.Components.StiText();
            this.Text18.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text18.Name = "Text18";
            this.Text18.Font = new System.Drawing.Font("Arial", 8F);
            this.Text37 = new Stimulsoft.Report.Components.StiText();
            this.Text37.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text37.Name = "Text37";
            this.Text37.Font = new System.Drawing.Font("Arial", 8F);
            this.Text5 = new Stimulsoft.Report.Components.StiText();
            this.Text5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text5.Name = "Text5";
            this.Text5.Font = new System.Drawing.Font("Arial", 8F);
            this.PageFooterBand2 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.2D, 19D, 0.5D);
            this.PageFooterBand2.Name = "PageFooterBand2";
            this.PageFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text39 = new Stimulsoft.Report.Components.StiText();
            this.Text39.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text39.Name = "Text39";
            this.Text39.Font = new System.Drawing.Font("Arial", 8F);
            this.Text49 = new Stimulsoft.Report.Components.StiText();
            this.Text49.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text49.Name = "Text49";
            this.Text49.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupHeaderBand1 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.9D, 19D, 0.5D);
            this.GroupHeaderBand1.Name = "GroupHeaderBand1";
            this.GroupHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text17 = new Stimulsoft.Report.Components.StiText();
            this.Text17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text17.Name = "Text17";
            this.Text17.Font = new System.Drawing.Font("Arial", 8F);
            this.Text54 = new Stimulsoft.Report.Components.StiText();
            this.Text54.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text54.Name = "Text54";
            this.Text54.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupHeaderBand2 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.6D, 19D, 1D);
            this.GroupHeaderBand2.Name = "GroupHeaderBand2";
            this.GroupHeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text51 = new Stimulsoft.Report.Components.StiText();
            this.Text51.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text51.Name = "Text51";
            this.Text51.Font = new System.Drawing.Font("Arial", 8F);
            this.Text53 = new Stimulsoft.Report.Components.StiText();
            this.Text53.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text53.Name = "Text53";
            this.Text53.Font = new System.Drawing.Font("Arial", 8F);
            this.Text10 = new Stimulsoft.Report.Components.StiText();
            this.Text10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text10.Name = "Text10";
            this.Text10.Font = new System.Drawing.Font("Arial", 8F);
            this.Text12 = new Stimulsoft.Report.Components.StiText();
            this.Text12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text12.Name = "Text12";
            this.Text12.Font = new System.Drawing.Font("Arial", 8F);
            this.Text7 = new Stimulsoft.Report.Components.StiText();
            this.Text7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text7.Name = "Text7";
            this.Text7.Font = new System.Drawing.Font("Arial", 8F);
            this.Text13 = new Stimulsoft.Report.Components.StiText();
            this.Text13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text13.Name = "Text13";
            this.Text13.Font = new System.Drawing.Font("Arial", 8F);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text4.Name = "Text4";
            this.Text4.Font = new System.Drawing.Font("Arial", 8F);
            this.Text9 = new Stimulsoft.Report.Components.StiText();
            this.Text9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text9.Name = "Text9";
            this.Text9.Font = new System.Drawing.Font("Arial", 8F);
            this.Text19 = new Stimulsoft.Report.Components.StiText();
            this.Text19.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text19.Name = "Text19";
            this.Text19.Font = new System.Drawing.Font("Arial", 8F);
            this.Text20 = new Stimulsoft.Report.Components.StiText();
            this.Text20.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text20.Name = "Text20";
            this.Text20.Font = new System.Drawing.Font("Arial", 8F);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text2.Name = "Text2";
            this.Text2.Font = new System.Drawing.Font("Arial", 8F);
            this.Text47 = new Stimulsoft.Report.Components.StiText();
            this.Text47.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text47.Name = "Text47";
            this.Text47.Font = new System.Drawing.Font("Arial", 8F);
            this.Text41 = new Stimulsoft.Report.Components.StiText();
            this.Text41.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text41.Name = "Text41";
            this.Text41.Font = new System.Drawing.Font("Arial", 8F);
            this.Text98 = new Stimulsoft.Report.Components.StiText();
            this.Text98.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text98.Name = "Text98";
            this.Text98.Font = new System.Drawing.Font("Arial", 8F);
            this.Datasp_invTrazaOC_PE = new Stimulsoft.Report.Components.StiDataBand();
            this.Datasp_invTrazaOC_PE.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.8D, 19D, 1D);
            this.Datasp_invTrazaOC_PE.Name = "Datasp_invTrazaOC_PE";
            this.Datasp_invTrazaOC_PE.DataSourceName = "sp_cotDespachosPendientes";
            this.Datasp_invTrazaOC_PE.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_invTrazaOC_PE.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text44 = new Stimulsoft.Report.Components.StiText();
            this.Text44.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text44.Name = "Text44";
            this.Text44.Font = new System.Drawing.Font("Arial", 8F);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text3.Name = "Text3";
            this.Text3.Font = new System.Drawing.Font("Arial", 8F);
            this.Text29 = new Stimulsoft.Report.Components.StiText();
            this.Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text29.Name = "Text29";
            this.Text29.Font = new System.Drawing.Font("Arial", 8F);
            this.Text25 = new Stimulsoft.Report.Components.StiText();
            this.Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text25.Name = "Text25";
            this.Text25.Font = new System.Drawing.Font("Arial", 8F);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text6.Name = "Text6";
            this.Text6.Font = new System.Drawing.Font("Arial", 8F);
            this.Text11 = new Stimulsoft.Report.Components.StiText();
            this.Text11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text11.Name = "Text11";
            this.Text11.Font = new System.Drawing.Font("Arial", 8F);
            this.Text15 = new Stimulsoft.Report.Components.StiText();
            this.Text15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text15.Name = "Text15";
            this.Text15.Font = new System.Drawing.Font("Arial", 8F);
            this.Text16 = new Stimulsoft.Report.Components.StiText();
            this.Text16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text16.Name = "Text16";
            this.Text16.Font = new System.Drawing.Font("Arial", 8F);
            this.Text14 = new Stimulsoft.Report.Components.StiText();
            this.Text14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text14.Name = "Text14";
            this.Text14.Font = new System.Drawing.Font("Arial", 8F);
            this.Text24 = new Stimulsoft.Report.Components.StiText();
            this.Text24.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text24.Name = "Text24";
            this.Text24.Font = new System.Drawing.Font("Arial", 8F);
            this.Text26 = new Stimulsoft.Report.Components.StiText();
            this.Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text26.Name = "Text26";
            this.Text26.Font = new System.Drawing.Font("Arial", 8F);
            this.Text43 = new Stimulsoft.Report.Components.StiText();
            this.Text43.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text43.Name = "Text43";
            this.Text43.Font = new System.Drawing.Font("Arial", 8F);
            this.Text48 = new Stimulsoft.Report.Components.StiText();
            this.Text48.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text48.Name = "Text48";
            this.Text48.Font = new System.Drawing.Font("Arial", 8F);
            this.Text99 = new Stimulsoft.Report.Components.StiText();
            this.Text99.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text99.Name = "Text99";
            this.Text99.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupFooterBand2 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5D, 19D, 0.5D);
            this.GroupFooterBand2.Name = "GroupFooterBand2";
            this.GroupFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text21 = new Stimulsoft.Report.Components.StiText();
            this.Text21.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3.8D, 0.5D);
            this.Text21.Name = "Text21";
            this.Text21.Font = new System.Drawing.Font("Arial", 8F);
            this.Text52 = new Stimulsoft.Report.Components.StiText();
            this.Text52.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.8D, 0D, 3.8D, 0.5D);
            this.Text52.Name = "Text52";
            this.Text52.Font = new System.Drawing.Font("Arial", 8F);
            this.Text55 = new Stimulsoft.Report.Components.StiText();
            this.Text55.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 3.8D, 0.5D);
            this.Text55.Name = "Text55";
            this.Text55.Font = new System.Drawing.Font("Arial", 8F);
            this.Text56 = new Stimulsoft.Report.Components.StiText();
            this.Text56.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0D, 3.8D, 0.5D);
            this.Text56.Name = "Text56";
            this.Text56.Font = new System.Drawing.Font("Arial", 8F);
            this.Text57 = new Stimulsoft.Report.Components.StiText();
            this.Text57.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 3.8D, 0.5D);
            this.Text57.Name = "Text57";
            this.Text57.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupFooterBand1 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.7D, 19D, 0.5D);
            this.GroupFooterBand1.Name = "GroupFooterBand1";
            this.GroupFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text27 = new Stimulsoft.Report.Components.StiText();
            this.Text27.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3.8D, 0.5D);
            this.Text27.Name = "Text27";
            this.Text27.Font = new System.Drawing.Font("Arial", 8F);
            this.Text28 = new Stimulsoft.Report.Components.StiText();
            this.Text28.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.8D, 0D, 3.8D, 0.5D);
            this.Text28.Name = "Text28";
            this.Text28.Font = new System.Drawing.Font("Arial", 8F);
            this.Text30 = new Stimulsoft.Report.Components.StiText();
            this.Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 3.8D, 0.5D);
            this.Text30.Name = "Text30";
            this.Text30.Font = new System.Drawing.Font("Arial", 8F);
            this.Text45 = new Stimulsoft.Report.Components.StiText();
            this.Text45.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0D, 3.8D, 0.5D);
            this.Text45.Name = "Text45";
            this.Text45.Font = new System.Drawing.Font("Arial", 8F);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 3.8D, 0.5D);
            this.Text8.Name = "Text8";
            this.Text8.Font = new System.Drawing.Font("Arial", 8F);
            this.FooterBand1 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 6.4D, 19D, 0.5D);
            this.FooterBand1.Name = "FooterBand1";
            this.FooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text31 = new Stimulsoft.Report.Components.StiText();
            this.Text31.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3.8D, 0.5D);
            this.Text31.Name = "Text31";
            this.Text31.Font = new System.Drawing.Font("Arial", 8F);
            this.Text32 = new Stimulsoft.Report.Components.StiText();
            this.Text32.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.8D, 0D, 3.8D, 0.5D);
            this.Text32.Name = "Text32";
            this.Text32.Font = new System.Drawing.Font("Arial", 8F);
            this.Text33 = new Stimulsoft.Report.Components.StiText();
            this.Text33.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 3.8D, 0.5D);
            this.Text33.Name = "Text33";
            this.Text33.Font = new System.Drawing.Font("Arial", 8F);
            this.Text34 = new Stimulsoft.Report.Components.StiText();
            this.Text34.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0D, 3.8D, 0.5D);
            this.Text34.Name = "Text34";
            this.Text34.Font = new System.Drawing.Font("Arial", 8F);
            this.Text46 = new Stimulsoft.Report.Components.StiText();
            this.Text46.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 3.8D, 0.5D);
            this.Text46.Name = "Text46";
            this.Text46.Font = new System.Drawing.Font("Arial", 8F);
            this.Emitidos = new Stimulsoft.Report.Components.StiPage();
            this.Emitidos.Guid = "91698a64e32842566496e71a892aa9d3";
            this.Emitidos.Name = "Emitidos";
            this.Emitidos.PageWidth = 21;
            this.Emitidos.PageHeight = 29.7;
            this.Emitidos.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Emitidos.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Emitidos.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Emitidos.Enabled = false;
            this.PageHeaderBand2 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 1D);
            this.PageHeaderBand2.Name = "PageHeaderBand2";
            this.PageHeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text90 = new Stimulsoft.Report.Components.StiText();
            this.Text90.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text90.Name = "Text90";
            this.Text90.Font = new System.Drawing.Font("Arial", 8F);
            this.Text92 = new Stimulsoft.Report.Components.StiText();
            this.Text92.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text92.Name = "Text92";
            this.Text92.Font = new System.Drawing.Font("Arial", 8F);
            this.Text93 = new Stimulsoft.Report.Components.StiText();
            this.Text93.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text93.Name = "Text93";
            this.Text93.Font = new System.Drawing.Font("Arial", 8F);
            this.Text95 = new Stimulsoft.Report.Components.StiText();
            this.Text95.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text95.Name = "Text95";
            this.Text95.Font = new System.Drawing.Font("Arial", 8F);
            this.Text96 = new Stimulsoft.Report.Components.StiText();
            this.Text96.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text96.Name = "Text96";
            this.Text96.Font = new System.Drawing.Font("Arial", 8F);
            this.Text116 = new Stimulsoft.Report.Components.StiText();
            this.Text116.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text116.Name = "Text116";
            this.Text116.Font = new System.Drawing.Font("Arial", 8F);
            this.Text117 = new Stimulsoft.Report.Components.StiText();
            this.Text117.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text117.Name = "Text117";
            this.Text117.Font = new System.Drawing.Font("Arial", 8F);
            this.Text118 = new Stimulsoft.Report.Components.StiText();
            this.Text118.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text118.Name = "Text118";
            this.Text118.Font = new System.Drawing.Font("Arial", 8F);
            this.Text119 = new Stimulsoft.Report.Components.StiText();
            this.Text119.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text119.Name = "Text119";
            this.Text119.Font = new System.Drawing.Font("Arial", 8F);
            this.PageFooterBand3 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.2D, 19D, 0.5D);
            this.PageFooterBand3.Name = "PageFooterBand3";
            this.PageFooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text88 = new Stimulsoft.Report.Components.StiText();
            this.Text88.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text88.Name = "Text88";
            this.Text88.Font = new System.Drawing.Font("Arial", 8F);
            this.Text89 = new Stimulsoft.Report.Components.StiText();
            this.Text89.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text89.Name = "Text89";
            this.Text89.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupHeaderBand5 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.9D, 19D, 0.5D);
            this.GroupHeaderBand5.Name = "GroupHeaderBand5";
            this.GroupHeaderBand5.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand5.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text120 = new Stimulsoft.Report.Components.StiText();
            this.Text120.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text120.Name = "Text120";
            this.Text120.Font = new System.Drawing.Font("Arial", 8F);
            this.Text121 = new Stimulsoft.Report.Components.StiText();
            this.Text121.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text121.Name = "Text121";
            this.Text121.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupHeaderBand6 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.6D, 19D, 1D);
            this.GroupHeaderBand6.Name = "GroupHeaderBand6";
            this.GroupHeaderBand6.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text122 = new Stimulsoft.Report.Components.StiText();
            this.Text122.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text122.Name = "Text122";
            this.Text122.Font = new System.Drawing.Font("Arial", 8F);
            this.Text123 = new Stimulsoft.Report.Components.StiText();
            this.Text123.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text123.Name = "Text123";
            this.Text123.Font = new System.Drawing.Font("Arial", 8F);
            this.Text124 = new Stimulsoft.Report.Components.StiText();
            this.Text124.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text124.Name = "Text124";
            this.Text124.Font = new System.Drawing.Font("Arial", 8F);
            this.Text125 = new Stimulsoft.Report.Components.StiText();
            this.Text125.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text125.Name = "Text125";
            this.Text125.Font = new System.Drawing.Font("Arial", 8F);
            this.Text126 = new Stimulsoft.Report.Components.StiText();
            this.Text126.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text126.Name = "Text126";
            this.Text126.Font = new System.Drawing.Font("Arial", 8F);
            this.Text127 = new Stimulsoft.Report.Components.StiText();
            this.Text127.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text127.Name = "Text127";
            this.Text127.Font = new System.Drawing.Font("Arial", 8F);
            this.Text128 = new Stimulsoft.Report.Components.StiText();
            this.Text128.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text128.Name = "Text128";
            this.Text128.Font = new System.Drawing.Font("Arial", 8F);
            this.Text129 = new Stimulsoft.Report.Components.StiText();
            this.Text129.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text129.Name = "Text129";
            this.Text129.Font = new System.Drawing.Font("Arial", 8F);
            this.Text130 = new Stimulsoft.Report.Components.StiText();
            this.Text130.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text130.Name = "Text130";
            this.Text130.Font = new System.Drawing.Font("Arial", 8F);
            this.Text131 = new Stimulsoft.Report.Components.StiText();
            this.Text131.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text131.Name = "Text131";
            this.Text131.Font = new System.Drawing.Font("Arial", 8F);
            this.Text132 = new Stimulsoft.Report.Components.StiText();
            this.Text132.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text132.Name = "Text132";
            this.Text132.Font = new System.Drawing.Font("Arial", 8F);
            this.Text133 = new Stimulsoft.Report.Components.StiText();
            this.Text133.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text133.Name = "Text133";
            this.Text133.Font = new System.Drawing.Font("Arial", 8F);
            this.Text134 = new Stimulsoft.Report.Components.StiText();
            this.Text134.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text134.Name = "Text134";
            this.Text134.Font = new System.Drawing.Font("Arial", 8F);
            this.Text135 = new Stimulsoft.Report.Components.StiText();
            this.Text135.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text135.Name = "Text135";
            this.Text135.Font = new System.Drawing.Font("Arial", 8F);
            this.DataBand2 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.8D, 19D, 1D);
            this.DataBand2.Name = "DataBand2";
            this.DataBand2.DataSourceName = "sp_cotDespachosPendientes";
            this.DataBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text136 = new Stimulsoft.Report.Components.StiText();
            this.Text136.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text136.Name = "Text136";
            this.Text136.Font = new System.Drawing.Font("Arial", 8F);
            this.Text137 = new Stimulsoft.Report.Components.StiText();
            this.Text137.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text137.Name = "Text137";
            this.Text137.Font = new System.Drawing.Font("Arial", 8F);
            this.Text138 = new Stimulsoft.Report.Components.StiText();
            this.Text138.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text138.Name = "Text138";
            this.Text138.Font = new System.Drawing.Font("Arial", 8F);
            this.Text139 = new Stimulsoft.Report.Components.StiText();
            this.Text139.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text139.Name = "Text139";
            this.Text139.Font = new System.Drawing.Font("Arial", 8F);
            this.Text140 = new Stimulsoft.Report.Components.StiText();
            this.Text140.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text140.Name = "Text140";
            this.Text140.Font = new System.Drawing.Font("Arial", 8F);
            this.Text141 = new Stimulsoft.Report.Components.StiText();
            this.Text141.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text141.Name = "Text141";
            this.Text141.Font = new System.Drawing.Font("Arial", 8F);
            this.Text142 = new Stimulsoft.Report.Components.StiText();
            this.Text142.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text142.Name = "Text142";
            this.Text142.Font = new System.Drawing.Font("Arial", 8F);
            this.Text143 = new Stimulsoft.Report.Components.StiText();
            this.Text143.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text143.Name = "Text143";
            this.Text143.Font = new System.Drawing.Font("Arial", 8F);
            this.Text144 = new Stimulsoft.Report.Components.StiText();
            this.Text144.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text144.Name = "Text144";
            this.Text144.Font = new System.Drawing.Font("Arial", 8F);
            this.Text145 = new Stimulsoft.Report.Components.StiText();
            this.Text145.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text145.Name = "Text145";
            this.Text145.Font = new System.Drawing.Font("Arial", 8F);
            this.Text146 = new Stimulsoft.Report.Components.StiText();
            this.Text146.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text146.Name = "Text146";
            this.Text146.Font = new System.Drawing.Font("Arial", 8F);
            this.Text147 = new Stimulsoft.Report.Components.StiText();
            this.Text147.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text147.Name = "Text147";
            this.Text147.Font = new System.Drawing.Font("Arial", 8F);
            this.Text148 = new Stimulsoft.Report.Components.StiText();
            this.Text148.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text148.Name = "Text148";
            this.Text148.Font = new System.Drawing.Font("Arial", 8F);
            this.Text149 = new Stimulsoft.Report.Components.StiText();
            this.Text149.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text149.Name = "Text149";
            this.Text149.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupFooterBand5 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5D, 19D, 0.5D);
            this.GroupFooterBand5.Name = "GroupFooterBand5";
            this.GroupFooterBand5.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand5.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text150 = new Stimulsoft.Report.Components.StiText();
            this.Text150.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3.8D, 0.5D);
            this.Text150.Name = "Text150";
            this.Text150.Font = new System.Drawing.Font("Arial", 8F);
            this.Text151 = new Stimulsoft.Report.Components.StiText();
            this.Text151.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.8D, 0D, 3.8D, 0.5D);
            this.Text151.Name = "Text151";
            this.Text151.Font = new System.Drawing.Font("Arial", 8F);
            this.Text152 = new Stimulsoft.Report.Components.StiText();
            this.Text152.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 3.8D, 0.5D);
            this.Text152.Name = "Text152";
            this.Text152.Font = new System.Drawing.Font("Arial", 8F);
            this.Text153 = new Stimulsoft.Report.Components.StiText();
            this.Text153.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0D, 3.8D, 0.5D);
            this.Text153.Name = "Text153";
            this.Text153.Font = new System.Drawing.Font("Arial", 8F);
            this.Text154 = new Stimulsoft.Report.Components.StiText();
            this.Text154.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 3.8D, 0.5D);
            this.Text154.Name = "Text154";
            this.Text154.Font = new System.Drawing.Font("Arial", 8F);
            this.GroupFooterBand6 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.7D, 19D, 0.5D);
            this.GroupFooterBand6.Name = "GroupFooterBand6";
            this.GroupFooterBand6.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text155 = new Stimulsoft.Report.Components.StiText();
            this.Text155.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3.8D, 0.5D);
            this.Text155.Name = "Text155";
            this.Text155.Font = new System.Drawing.Font("Arial", 8F);
            this.Text156 = new Stimulsoft.Report.Components.StiText();
            this.Text156.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.8D, 0D, 3.8D, 0.5D);
            this.Text156.Name = "Text156";
            this.Text156.Font = new System.Drawing.Font("Arial", 8F);
            this.Text157 = new Stimulsoft.Report.Components.StiText();
            this.Text157.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 3.8D, 0.5D);
            this.Text157.Name = "Text157";
            this.Text157.Font = new System.Drawing.Font("Arial", 8F);
            this.Text158 = new Stimulsoft.Report.Components.StiText();
            this.Text158.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0D, 3.8D, 0.5D);
            this.Text158.Name = "Text158";
            this.Text158.Font = new System.Drawing.Font("Arial", 8F);
            this.Text159 = new Stimulsoft.Report.Components.StiText();
            this.Text159.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 3.8D, 0.5D);
            this.Text159.Name = "Text159";
            this.Text159.Font = new System.Drawing.Font("Arial", 8F);
            this.FooterBand3 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 6.4D, 19D, 0.5D);
            this.FooterBand3.Name = "FooterBand3";
            this.FooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text160 = new Stimulsoft.Report.Components.StiText();
            this.Text160.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3.8D, 0.5D);
            this.Text160.Name = "Text160";
            this.Text160.Font = new System.Drawing.Font("Arial", 8F);
            this.Text161 = new Stimulsoft.Report.Components.StiText();
            this.Text161.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.8D, 0D, 3.8D, 0.5D);
            this.Text161.Name = "Text161";
            this.Text161.Font = new System.Drawing.Font("Arial", 8F);
            this.Text162 = new Stimulsoft.Report.Components.StiText();
            this.Text162.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 3.8D, 0.5D);
            this.Text162.Name = "Text162";
            this.Text162.Font = new System.Drawing.Font("Arial", 8F);
            this.Text163 = new Stimulsoft.Report.Components.StiText();
            this.Text163.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0D, 3.8D, 0.5D);
            this.Text163.Name = "Text163";
            this.Text163.Font = new System.Drawing.Font("Arial", 8F);
            this.Text164 = new Stimulsoft.Report.Components.StiText();
            this.Text164.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 3.8D, 0.5D);
            this.Text164.Name = "Text164";
            this.Text164.Font = new System.Drawing.Font("Arial", 8F);
            this.Text85_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text85.Interaction = this.Text85_Interaction;
            this.Text3_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text3.Interaction = this.Text3_Interaction;
            this.Pendientes_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Text137_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text137.Interaction = this.Text137_Interaction;
            this.Emitidos_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Emitidos2.Report = this;
            this.PageFooterBand1.Page = this.Emitidos2;
            this.PageFooterBand1.Parent = this.Emitidos2;
            this.Text50.Page = this.Emitidos2;
            this.Text50.Parent = this.PageFooterBand1;
            this.Text58.Page = this.Emitidos2;
            this.Text58.Parent = this.PageFooterBand1;
            this.ReportTitleBand1.Page = this.Emitidos2;
            this.ReportTitleBand1.Parent = this.Emitidos2;
            this.Text59.Page = this.Emitidos2;
            this.Text59.Parent = this.ReportTitleBand1;
            this.Text60.Page = this.Emitidos2;
            this.Text60.Parent = this.ReportTitleBand1;
            this.Text61.Page = this.Emitidos2;
            this.Text61.Parent = this.ReportTitleBand1;
            this.Text62.Page = this.Emitidos2;
            this.Text62.Parent = this.ReportTitleBand1;
            this.Text63.Page = this.Emitidos2;
            this.Text63.Parent = this.ReportTitleBand1;
            this.Text64.Page = this.Emitidos2;
            this.Text64.Parent = this.ReportTitleBand1;
            this.Text65.Page = this.Emitidos2;
            this.Text65.Parent = this.ReportTitleBand1;
            this.Text66.Page = this.Emitidos2;
            this.Text66.Parent = this.ReportTitleBand1;
            this.Text67.Page = this.Emitidos2;
            this.Text67.Parent = this.ReportTitleBand1;
            this.Text68.Page = this.Emitidos2;
            this.Text68.Parent = this.ReportTitleBand1;
            this.Text69.Page = this.Emitidos2;
            this.Text69.Parent = this.ReportTitleBand1;
            this.GroupHeaderBand3.Page = this.Emitidos2;
            this.GroupHeaderBand3.Parent = this.Emitidos2;
            this.Text70.Page = this.Emitidos2;
            this.Text70.Parent = this.GroupHeaderBand3;
            this.Text71.Page = this.Emitidos2;
            this.Text71.Parent = this.GroupHeaderBand3;
            this.GroupHeaderBand4.Page = this.Emitidos2;
            this.GroupHeaderBand4.Parent = this.Emitidos2;
            this.Text72.Page = this.Emitidos2;
            this.Text72.Parent = this.GroupHeaderBand4;
            this.Text73.Page = this.Emitidos2;
            this.Text73.Parent = this.GroupHeaderBand4;
            this.HeaderBand2.Page = this.Emitidos2;
            this.HeaderBand2.Parent = this.Emitidos2;
            this.Text74.Page = this.Emitidos2;
            this.Text74.Parent = this.HeaderBand2;
            this.Text76.Page = this.Emitidos2;
            this.Text76.Parent = this.HeaderBand2;
            this.Text77.Page = this.Emitidos2;
            this.Text77.Parent = this.HeaderBand2;
            this.Text78.Page = this.Emitidos2;
            this.Text78.Parent = this.HeaderBand2;
            this.Text79.Page = this.Emitidos2;
            this.Text79.Parent = this.HeaderBand2;
            this.Text81.Page = this.Emitidos2;
            this.Text81.Parent = this.HeaderBand2;
            this.Text82.Page = this.Emitidos2;
            this.Text82.Parent = this.HeaderBand2;
            this.Text75.Page = this.Emitidos2;
            this.Text75.Parent = this.HeaderBand2;
            this.Text84.Page = this.Emitidos2;
            this.Text84.Parent = this.HeaderBand2;
            this.Text102.Page = this.Emitidos2;
            this.Text102.Parent = this.HeaderBand2;
            this.DataBand1.Page = this.Emitidos2;
            this.DataBand1.Parent = this.Emitidos2;
            this.Text97.Page = this.Emitidos2;
            this.Text97.Parent = this.DataBand1;
            this.Text85.Page = this.Emitidos2;
            this.Text85.Parent = this.DataBand1;
            this.Text86.Page = this.Emitidos2;
            this.Text86.Parent = this.DataBand1;
            this.Text103.Page = this.Emitidos2;
            this.Text103.Parent = this.DataBand1;
            this.Text104.Page = this.Emitidos2;
            this.Text104.Parent = this.DataBand1;
            this.Text107.Page = this.Emitidos2;
            this.Text107.Parent = this.DataBand1;
            this.Text108.Page = this.Emitidos2;
            this.Text108.Parent = this.DataBand1;
            this.Text109.Page = this.Emitidos2;
            this.Text109.Parent = this.DataBand1;
            this.Text110.Page = this.Emitidos2;
            this.Text110.Parent = this.DataBand1;
            this.Text111.Page = this.Emitidos2;
            this.Text111.Parent = this.DataBand1;
            this.Text112.Page = this.Emitidos2;
            this.Text112.Parent = this.DataBand1;
            this.Text87.Page = this.Emitidos2;
            this.Text87.Parent = this.DataBand1;
            this.GroupFooterBand3.Page = this.Emitidos2;
            this.GroupFooterBand3.Parent = this.Emitidos2;
            this.Text100.Page = this.Emitidos2;
            this.Text100.Parent = this.GroupFooterBand3;
            this.Text101.Page = this.Emitidos2;
            this.Text101.Parent = this.GroupFooterBand3;
            this.Text113.Page = this.Emitidos2;
            this.Text113.Parent = this.GroupFooterBand3;
            this.GroupFooterBand4.Page = this.Emitidos2;
            this.GroupFooterBand4.Parent = this.Emitidos2;
            this.Text105.Page = this.Emitidos2;
            this.Text105.Parent = this.GroupFooterBand4;
            this.Text106.Page = this.Emitidos2;
            this.Text106.Parent = this.GroupFooterBand4;
            this.Text80.Page = this.Emitidos2;
            this.Text80.Parent = this.GroupFooterBand4;
            this.FooterBand2.Page = this.Emitidos2;
            this.FooterBand2.Parent = this.Emitidos2;
            this.Text83.Page = this.Emitidos2;
            this.Text83.Parent = this.FooterBand2;
            this.Text91.Page = this.Emitidos2;
            this.Text91.Parent = this.FooterBand2;
            this.Text94.Page = this.Emitidos2;
            this.Text94.Parent = this.FooterBand2;
            this.Pendientes.Report = this;
            this.PageHeaderBand1.Page = this.Pendientes;
            this.PageHeaderBand1.Parent = this.Pendientes;
            this.Text1.Page = this.Pendientes;
            this.Text1.Parent = this.PageHeaderBand1;
            this.Text22.Page = this.Pendientes;
            this.Text22.Parent = this.PageHeaderBand1;
            this.Text23.Page = this.Pendientes;
            this.Text23.Parent = this.PageHeaderBand1;
            this.Text35.Page = this.Pendientes;
            this.Text35.Parent = this.PageHeaderBand1;
            this.Text36.Page = this.Pendientes;
            this.Text36.Parent = this.PageHeaderBand1;
            this.Text38.Page = this.Pendientes;
            this.Text38.Parent = this.PageHeaderBand1;
            this.Text40.Page = this.Pendientes;
            this.Text40.Parent = this.PageHeaderBand1;
            this.Text42.Page = this.Pendientes;
            this.Text42.Parent = this.PageHeaderBand1;
            this.Text18.Page = this.Pendientes;
            this.Text18.Parent = this.PageHeaderBand1;
            this.Text37.Page = this.Pendientes;
            this.Text37.Parent = this.PageHeaderBand1;
            this.Text5.Page = this.Pendientes;
            this.Text5.Parent = this.PageHeaderBand1;
            this.PageFooterBand2.Page = this.Pendientes;
            this.PageFooterBand2.Parent = this.Pendientes;
            this.Text39.Page = this.Pendientes;
            this.Text39.Parent = this.PageFooterBand2;
            this.Text49.Page = this.Pendientes;
            this.Text49.Parent = this.PageFooterBand2;
            this.GroupHeaderBand1.Page = this.Pendientes;
            this.GroupHeaderBand1.Parent = this.Pendientes;
            this.Text17.Page = this.Pendientes;
            this.Text17.Parent = this.GroupHeaderBand1;
            this.Text54.Page = this.Pendientes;
            this.Text54.Parent = this.GroupHeaderBand1;
            this.GroupHeaderBand2.Page = this.Pendientes;
            this.GroupHeaderBand2.Parent = this.Pendientes;
            this.Text51.Page = this.Pendientes;
            this.Text51.Parent = this.GroupHeaderBand2;
            this.Text53.Page = this.Pendientes;
            this.Text53.Parent = this.GroupHeaderBand2;
            this.Text10.Page = this.Pendientes;
            this.Text10.Parent = this.GroupHeaderBand2;
            this.Text12.Page = this.Pendientes;
            this.Text12.Parent = this.GroupHeaderBand2;
            this.Text7.Page = this.Pendientes;
            this.Text7.Parent = this.GroupHeaderBand2;
            this.Text13.Page = this.Pendientes;
            this.Text13.Parent = this.GroupHeaderBand2;
            this.Text4.Page = this.Pendientes;
            this.Text4.Parent = this.GroupHeaderBand2;
            this.Text9.Page = this.Pendientes;
            this.Text9.Parent = this.GroupHeaderBand2;
            this.Text19.Page = this.Pendientes;
            this.Text19.Parent = this.GroupHeaderBand2;
            this.Text20.Page = this.Pendientes;
            this.Text20.Parent = this.GroupHeaderBand2;
            this.Text2.Page = this.Pendientes;
            this.Text2.Parent = this.GroupHeaderBand2;
            this.Text47.Page = this.Pendientes;
            this.Text47.Parent = this.GroupHeaderBand2;
            this.Text41.Page = this.Pendientes;
            this.Text41.Parent = this.GroupHeaderBand2;
            this.Text98.Page = this.Pendientes;
            this.Text98.Parent = this.GroupHeaderBand2;
            this.Datasp_invTrazaOC_PE.Page = this.Pendientes;
            this.Datasp_invTrazaOC_PE.Parent = this.Pendientes;
            this.Text44.Page = this.Pendientes;
            this.Text44.Parent = this.Datasp_invTrazaOC_PE;
            this.Text3.Page = this.Pendientes;
            this.Text3.Parent = this.Datasp_invTrazaOC_PE;
            this.Text29.Page = this.Pendientes;
            this.Text29.Parent = this.Datasp_invTrazaOC_PE;
            this.Text25.Page = this.Pendientes;
            this.Text25.Parent = this.Datasp_invTrazaOC_PE;
            this.Text6.Page = this.Pendientes;
            this.Text6.Parent = this.Datasp_invTrazaOC_PE;
            this.Text11.Page = this.Pendientes;
            this.Text11.Parent = this.Datasp_invTrazaOC_PE;
            this.Text15.Page = this.Pendientes;
            this.Text15.Parent = this.Datasp_invTrazaOC_PE;
            this.Text16.Page = this.Pendientes;
            this.Text16.Parent = this.Datasp_invTrazaOC_PE;
            this.Text14.Page = this.Pendientes;
            this.Text14.Parent = this.Datasp_invTrazaOC_PE;
            this.Text24.Page = this.Pendientes;
            this.Text24.Parent = this.Datasp_invTrazaOC_PE;
            this.Text26.Page = this.Pendientes;
            this.Text26.Parent = this.Datasp_invTrazaOC_PE;
            this.Text43.Page = this.Pendientes;
            this.Text43.Parent = this.Datasp_invTrazaOC_PE;
            this.Text48.Page = this.Pendientes;
            this.Text48.Parent = this.Datasp_invTrazaOC_PE;
            this.Text99.Page = this.Pendientes;
            this.Text99.Parent = this.Datasp_invTrazaOC_PE;
            this.GroupFooterBand2.Page = this.Pendientes;
            this.GroupFooterBand2.Parent = this.Pendientes;
            this.Text21.Page = this.Pendientes;
            this.Text21.Parent = this.GroupFooterBand2;
            this.Text52.Page = this.Pendientes;
            this.Text52.Parent = this.GroupFooterBand2;
            this.Text55.Page = this.Pendientes;
            this.Text55.Parent = this.GroupFooterBand2;
            this.Text56.Page = this.Pendientes;
            this.Text56.Parent = this.GroupFooterBand2;
            this.Text57.Page = this.Pendientes;
            this.Text57.Parent = this.GroupFooterBand2;
            this.GroupFooterBand1.Page = this.Pendientes;
            this.GroupFooterBand1.Parent = this.Pendientes;
            this.Text27.Page = this.Pendientes;
            this.Text27.Parent = this.GroupFooterBand1;
            this.Text28.Page = this.Pendientes;
            this.Text28.Parent = this.GroupFooterBand1;
            this.Text30.Page = this.Pendientes;
            this.Text30.Parent = this.GroupFooterBand1;
            this.Text45.Page = this.Pendientes;
            this.Text45.Parent = this.GroupFooterBand1;
            this.Text8.Page = this.Pendientes;
            this.Text8.Parent = this.GroupFooterBand1;
            this.FooterBand1.Page = this.Pendientes;
            this.FooterBand1.Parent = this.Pendientes;
            this.Text31.Page = this.Pendientes;
            this.Text31.Parent = this.FooterBand1;
            this.Text32.Page = this.Pendientes;
            this.Text32.Parent = this.FooterBand1;
            this.Text33.Page = this.Pendientes;
            this.Text33.Parent = this.FooterBand1;
            this.Text34.Page = this.Pendientes;
            this.Text34.Parent = this.FooterBand1;
            this.Text46.Page = this.Pendientes;
            this.Text46.Parent = this.FooterBand1;
            this.Emitidos.Report = this;
            this.PageHeaderBand2.Page = this.Emitidos;
            this.PageHeaderBand2.Parent = this.Emitidos;
            this.Text90.Page = this.Emitidos;
            this.Text90.Parent = this.PageHeaderBand2;
            this.Text92.Page = this.Emitidos;
            this.Text92.Parent = this.PageHeaderBand2;
            this.Text93.Page = this.Emitidos;
            this.Text93.Parent = this.PageHeaderBand2;
            this.Text95.Page = this.Emitidos;
            this.Text95.Parent = this.PageHeaderBand2;
            this.Text96.Page = this.Emitidos;
            this.Text96.Parent = this.PageHeaderBand2;
            this.Text116.Page = this.Emitidos;
            this.Text116.Parent = this.PageHeaderBand2;
            this.Text117.Page = this.Emitidos;
            this.Text117.Parent = this.PageHeaderBand2;
            this.Text118.Page = this.Emitidos;
            this.Text118.Parent = this.PageHeaderBand2;
            this.Text119.Page = this.Emitidos;
            this.Text119.Parent = this.PageHeaderBand2;
            this.PageFooterBand3.Page = this.Emitidos;
            this.PageFooterBand3.Parent = this.Emitidos;
            this.Text88.Page = this.Emitidos;
            this.Text88.Parent = this.PageFooterBand3;
            this.Text89.Page = this.Emitidos;
            this.Text89.Parent = this.PageFooterBand3;
            this.GroupHeaderBand5.Page = this.Emitidos;
            this.GroupHeaderBand5.Parent = this.Emitidos;
            this.Text120.Page = this.Emitidos;
            this.Text120.Parent = this.GroupHeaderBand5;
            this.Text121.Page = this.Emitidos;
            this.Text121.Parent = this.GroupHeaderBand5;
            this.GroupHeaderBand6.Page = this.Emitidos;
            this.GroupHeaderBand6.Parent = this.Emitidos;
            this.Text122.Page = this.Emitidos;
            this.Text122.Parent = this.GroupHeaderBand6;
            this.Text123.Page = this.Emitidos;
            this.Text123.Parent = this.GroupHeaderBand6;
            this.Text124.Page = this.Emitidos;
            this.Text124.Parent = this.GroupHeaderBand6;
            this.Text125.Page = this.Emitidos;
            this.Text125.Parent = this.GroupHeaderBand6;
            this.Text126.Page = this.Emitidos;
            this.Text126.Parent = this.GroupHeaderBand6;
            this.Text127.Page = this.Emitidos;
            this.Text127.Parent = this.GroupHeaderBand6;
            this.Text128.Page = this.Emitidos;
            this.Text128.Parent = this.GroupHeaderBand6;
            this.Text129.Page = this.Emitidos;
            this.Text129.Parent = this.GroupHeaderBand6;
            this.Text130.Page = this.Emitidos;
            this.Text130.Parent = this.GroupHeaderBand6;
            this.Text131.Page = this.Emitidos;
            this.Text131.Parent = this.GroupHeaderBand6;
            this.Text132.Page = this.Emitidos;
            this.Text132.Parent = this.GroupHeaderBand6;
            this.Text133.Page = this.Emitidos;
            this.Text133.Parent = this.GroupHeaderBand6;
            this.Text134.Page = this.Emitidos;
            this.Text134.Parent = this.GroupHeaderBand6;
            this.Text135.Page = this.Emitidos;
            this.Text135.Parent = this.GroupHeaderBand6;
            this.DataBand2.Page = this.Emitidos;
            this.DataBand2.Parent = this.Emitidos;
            this.Text136.Page = this.Emitidos;
            this.Text136.Parent = this.DataBand2;
            this.Text137.Page = this.Emitidos;
            this.Text137.Parent = this.DataBand2;
            this.Text138.Page = this.Emitidos;
            this.Text138.Parent = this.DataBand2;
            this.Text139.Page = this.Emitidos;
            this.Text139.Parent = this.DataBand2;
            this.Text140.Page = this.Emitidos;
            this.Text140.Parent = this.DataBand2;
            this.Text141.Page = this.Emitidos;
            this.Text141.Parent = this.DataBand2;
            this.Text142.Page = this.Emitidos;
            this.Text142.Parent = this.DataBand2;
            this.Text143.Page = this.Emitidos;
            this.Text143.Parent = this.DataBand2;
            this.Text144.Page = this.Emitidos;
            this.Text144.Parent = this.DataBand2;
            this.Text145.Page = this.Emitidos;
            this.Text145.Parent = this.DataBand2;
            this.Text146.Page = this.Emitidos;
            this.Text146.Parent = this.DataBand2;
            this.Text147.Page = this.Emitidos;
            this.Text147.Parent = this.DataBand2;
            this.Text148.Page = this.Emitidos;
            this.Text148.Parent = this.DataBand2;
            this.Text149.Page = this.Emitidos;
            this.Text149.Parent = this.DataBand2;
            this.GroupFooterBand5.Page = this.Emitidos;
            this.GroupFooterBand5.Parent = this.Emitidos;
            this.Text150.Page = this.Emitidos;
            this.Text150.Parent = this.GroupFooterBand5;
            this.Text151.Page = this.Emitidos;
            this.Text151.Parent = this.GroupFooterBand5;
            this.Text152.Page = this.Emitidos;
            this.Text152.Parent = this.GroupFooterBand5;
            this.Text153.Page = this.Emitidos;
            this.Text153.Parent = this.GroupFooterBand5;
            this.Text154.Page = this.Emitidos;
            this.Text154.Parent = this.GroupFooterBand5;
            this.GroupFooterBand6.Page = this.Emitidos;
            this.GroupFooterBand6.Parent = this.Emitidos;
            this.Text155.Page = this.Emitidos;
            this.Text155.Parent = this.GroupFooterBand6;
            this.Text156.Page = this.Emitidos;
            this.Text156.Parent = this.GroupFooterBand6;
            this.Text157.Page = this.Emitidos;
            this.Text157.Parent = this.GroupFooterBand6;
            this.Text158.Page = this.Emitidos;
            this.Text158.Parent = this.GroupFooterBand6;
            this.Text159.Page = this.Emitidos;
            this.Text159.Parent = this.GroupFooterBand6;
            this.FooterBand3.Page = this.Emitidos;
            this.FooterBand3.Parent = this.Emitidos;
            this.Text160.Page = this.Emitidos;
            this.Text160.Parent = this.FooterBand3;
            this.Text161.Page = this.Emitidos;
            this.Text161.Parent = this.FooterBand3;
            this.Text162.Page = this.Emitidos;
            this.Text162.Parent = this.FooterBand3;
            this.Text163.Page = this.Emitidos;
            this.Text163.Parent = this.FooterBand3;
            this.Text164.Page = this.Emitidos;
            this.Text164.Parent = this.FooterBand3;
            this.Emitidos2.Components.Clear();
            this.Emitidos2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand1,
            this.GroupHeaderBand3,
            this.GroupHeaderBand4,
            this.HeaderBand2,
            this.DataBand1,
            this.GroupFooterBand3,
            this.GroupFooterBand4,
            this.FooterBand2});
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text50,
            this.Text58});
            this.ReportTitleBand1.Components.Clear();
            this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text59,
            this.Text60,
            this.Text61,
            this.Text62,
            this.Text63,
            this.Text64,
            this.Text65,
            this.Text66,
            this.Text67,
            this.Text68,
            this.Text69});
            this.GroupHeaderBand3.Components.Clear();
            this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text70,
            this.Text71});
            this.GroupHeaderBand4.Components.Clear();
            this.GroupHeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text72,
            this.Text73});
            this.HeaderBand2.Components.Clear();
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text74,
            this.Text76,
            this.Text77,
            this.Text78,
            this.Text79,
            this.Text81,
            this.Text82,
            this.Text75,
            this.Text84,
            this.Text102});
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text97,
            this.Text85,
            this.Text86,
            this.Text103,
            this.Text104,
            this.Text107,
            this.Text108,
            this.Text109,
            this.Text110,
            this.Text111,
            this.Text112,
            this.Text87});
            this.GroupFooterBand3.Components.Clear();
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text100,
            this.Text101,
            this.Text113});
            this.GroupFooterBand4.Components.Clear();
            this.GroupFooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text105,
            this.Text106,
            this.Text80});
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text83,
            this.Text91,
            this.Text94});
            this.Pendientes.Components.Clear();
            this.Pendientes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand1,
            this.PageFooterBand2,
            this.GroupHeaderBand1,
            this.GroupHeaderBand2,
            this.Datasp_invTrazaOC_PE,
            this.GroupFooterBand2,
            this.GroupFooterBand1,
            this.FooterBand1});
            this.PageHeaderBand1.Components.Clear();
            this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text22,
            this.Text23,
            this.Text35,
            this.Text36,
            this.Text38,
            this.Text40,
            this.Text42,
            this.Text18,
            this.Text37,
            this.Text5});
            this.PageFooterBand2.Components.Clear();
            this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text39,
            this.Text49});
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text17,
            this.Text54});
            this.GroupHeaderBand2.Components.Clear();
            this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text51,
            this.Text53,
            this.Text10,
            this.Text12,
            this.Text7,
            this.Text13,
            this.Text4,
            this.Text9,
            this.Text19,
            this.Text20,
            this.Text2,
            this.Text47,
            this.Text41,
            this.Text98});
            this.Datasp_invTrazaOC_PE.Components.Clear();
            this.Datasp_invTrazaOC_PE.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text44,
            this.Text3,
            this.Text29,
            this.Text25,
            this.Text6,
            this.Text11,
            this.Text15,
            this.Text16,
            this.Text14,
            this.Text24,
            this.Text26,
            this.Text43,
            this.Text48,
            this.Text99});
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text21,
            this.Text52,
            this.Text55,
            this.Text56,
            this.Text57});
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text27,
            this.Text28,
            this.Text30,
            this.Text45,
            this.Text8});
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text31,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text46});
            this.Emitidos.Components.Clear();
            this.Emitidos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand2,
            this.PageFooterBand3,
            this.GroupHeaderBand5,
            this.GroupHeaderBand6,
            this.DataBand2,
            this.GroupFooterBand5,
            this.GroupFooterBand6,
            this.FooterBand3});
            this.PageHeaderBand2.Components.Clear();
            this.PageHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text90,
            this.Text92,
            this.Text93,
            this.Text95,
            this.Text96,
            this.Text116,
            this.Text117,
            this.Text118,
            this.Text119});
            this.PageFooterBand3.Components.Clear();
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text88,
            this.Text89});
            this.GroupHeaderBand5.Components.Clear();
            this.GroupHeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text120,
            this.Text121});
            this.GroupHeaderBand6.Components.Clear();
            this.GroupHeaderBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text122,
            this.Text123,
            this.Text124,
            this.Text125,
            this.Text126,
            this.Text127,
            this.Text128,
            this.Text129,
            this.Text130,
            this.Text131,
            this.Text132,
            this.Text133,
            this.Text134,
            this.Text135});
            this.DataBand2.Components.Clear();
            this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text136,
            this.Text137,
            this.Text138,
            this.Text139,
            this.Text140,
            this.Text141,
            this.Text142,
            this.Text143,
            this.Text144,
            this.Text145,
            this.Text146,
            this.Text147,
            this.Text148,
            this.Text149});
            this.GroupFooterBand5.Components.Clear();
            this.GroupFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text150,
            this.Text151,
            this.Text152,
            this.Text153,
            this.Text154});
            this.GroupFooterBand6.Components.Clear();
            this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text155,
            this.Text156,
            this.Text157,
            this.Text158,
            this.Text159});
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text160,
            this.Text161,
            this.Text162,
            this.Text163,
            this.Text164});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Pendientes,
            this.Emitidos,
            this.Emitidos2});
            this.DataSources.Add(this.sp_Registro_Sel);
            this.DataSources.Add(this.DatosSucursal);
            this.DataSources.Add(this.conCtacte);
            this.DataSources.Add(this.priSucursales);
            this.DataSources.Add(this.sp_cotDespachosPendientes);
            this.DataSources.Add(this.venVendedores);
            this.DataSources.Add(this.ConAnalisis);
            this.DataSources.Add(this.ConUnidadNegocio);
            this.DataSources.Add(this.datosfiltro);
            this.sp_cotDespachosPendientes.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0));
            this.sp_cotDespachosPendientes.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0));
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.sp_cotDespachosPendientes.Connecting += new System.EventHandler(this.Getsp_cotDespachosPendientes_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "", false));
        }
    }
}
