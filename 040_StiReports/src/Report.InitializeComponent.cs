// The root of the report's setup, which the files of this folder lack (Report.cs calls it), and
// InitializeComponent3, which InitializeComponent2 calls at its end. The root creates the data
// sources, totals, pages, bands and texts, subscribes each handler of the other files to its
// component and runs InitializeComponent2; InitializeComponent3 then finishes what
// InitializeComponent2 created and joins the components to their bands and pages. Written from the
// declared fields and handlers. The original positions of the components that InitializeComponent2
// does not place are not known, so they follow the columns it sets on the Emitidos page: the
// Pendientes page, of the same texts, stands as that page, save that its columns up to Saldo give
// the client name, the order number and the title's dates a line wide enough to print them whole;
// the Emitidos2 page sets the columns it has in that order and width; each sum stands under its
// column, its label to the left; the indented texts that no caption names (the seller, Emitidos2's
// second RUT) take a narrow cell past the last column, as the Emitidos page's seller does.
// ReportFile carries the report file name that the viewer's drill-down (FrmVisorStimulsoft) looks
// for to open the order of a line.
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Builds the report's whole object model: Pendientes and Emitidos2 are 29.7 by 21 cm
        /// pages, and the three pages print in the order Pendientes, Emitidos, Emitidos2.
        /// InitializeComponent creates the nine data sources, the decimal sum services, the styles,
        /// and most bands and texts with their rectangles in centimetres. It also subscribes each
        /// text's GetValue and each band's render handlers, then calls InitializeComponent2.
        /// InitializeComponent3 then gives every component its page, its parent and its place in
        /// its container's child list. Last, it registers the pages, sources, query parameters,
        /// Connecting handlers and the database. The methods share state only through the report's
        /// fields.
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
            this.Text27_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text28_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text30_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text45_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text31_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text32_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text33_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text46_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text137_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text138_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text139_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text140_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text142_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text143_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text144_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text146_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text91_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text92_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text82_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text85_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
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
            this.ReportAlias = "VenPedidosUniNeg";
            this.ReportName = "VenPedidosUniNeg";
            this.ReportFile = "VenPedidosUniNeg.mrt";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Pendientes = new Stimulsoft.Report.Components.StiPage();
            this.Pendientes.Guid = "b4188c1005d6392044c1cccb2229b164";
            this.Pendientes.Name = "Pendientes";
            this.Pendientes.PageWidth = 29.7;
            this.Pendientes.PageHeight = 21;
            this.Pendientes.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Pendientes.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Pendientes.BeforePrint += new System.EventHandler(this.Pendientes_Conditions);
            this.PageHeaderBand1 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 27.7D, 1.8D);
            this.PageHeaderBand1.Name = "PageHeaderBand1";
            this.PageHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 26.91D, 0.8D);
            this.Text1.Name = "Text1";
            this.Text1.Font = new System.Drawing.Font("Arial", 8F);
            this.Text1.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text1__GetValue);
            this.Text22 = new Stimulsoft.Report.Components.StiText();
            this.Text22.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.2D, 0.2D, 2.8D, 0.4D);
            this.Text22.Name = "Text22";
            this.Text22.Font = new System.Drawing.Font("Arial", 8F);
            this.Text22.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text22__GetValue);
            this.Text23 = new Stimulsoft.Report.Components.StiText();
            this.Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.2D, 1.2D, 0.4D);
            this.Text23.Name = "Text23";
            this.Text23.Font = new System.Drawing.Font("Arial", 8F);
            this.Text23.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text23__GetValue);
            this.Text35 = new Stimulsoft.Report.Components.StiText();
            this.Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.6D, 0D, 8.11D, 0.72D);
            this.Text35.Name = "Text35";
            this.Text35.Font = new System.Drawing.Font("Arial", 8F);
            this.Text35.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text35__GetValue);
            this.Text36 = new Stimulsoft.Report.Components.StiText();
            this.Text36.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.2D, 0.8D, 5.4D, 0.6D);
            this.Text36.Name = "Text36";
            this.Text36.Font = new System.Drawing.Font("Arial", 8F);
            this.Text36.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text36__GetValue);
            this.Text38 = new Stimulsoft.Report.Components.StiText();
            this.Text38.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.8D, 3.8D, 0.4D);
            this.Text38.Name = "Text38";
            this.Text38.Font = new System.Drawing.Font("Arial", 8F);
            this.Text38.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text38__GetValue);
            this.Text40 = new Stimulsoft.Report.Components.StiText();
            this.Text40.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.6D, 0.2D, 2.8D, 0.4D);
            this.Text40.Name = "Text40";
            this.Text40.Font = new System.Drawing.Font("Arial", 8F);
            this.Text40.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text40__GetValue);
            this.Text42 = new Stimulsoft.Report.Components.StiText();
            this.Text42.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9D, 0.2D, 1.2D, 0.4D);
            this.Text42.Name = "Text42";
            this.Text42.Font = new System.Drawing.Font("Arial", 8F);
            this.Text42.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text42__GetValue);
            this.Text18 = new Stimulsoft.Report.Components.StiText();
            this.Text18.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.78D, 7.4D, 0.51D);
            this.Text18.Name = "Text18";
            this.Text18.Font = new System.Drawing.Font("Arial", 8F);
            this.Text18.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text18__GetValue);
            this.Text37 = new Stimulsoft.Report.Components.StiText();
            this.Text37.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9D, 0.8D, 3.6D, 0.4D);
            this.Text37.Name = "Text37";
            this.Text37.Font = new System.Drawing.Font("Arial", 8F);
            this.Text37.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text37__GetValue);
            this.PageFooterBand2 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.2D, 27.7D, 0.5D);
            this.PageFooterBand2.Name = "PageFooterBand2";
            this.PageFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text39 = new Stimulsoft.Report.Components.StiText();
            this.Text39.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 13.85D, 0.5D);
            this.Text39.Name = "Text39";
            this.Text39.Font = new System.Drawing.Font("Arial", 8F);
            this.Text39.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text39__GetValue);
            this.Text49 = new Stimulsoft.Report.Components.StiText();
            this.Text49.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.85D, 0D, 13.85D, 0.5D);
            this.Text49.Name = "Text49";
            this.Text49.Font = new System.Drawing.Font("Arial", 8F);
            this.Text49.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text49__GetValue);
            this.GroupHeaderBand1 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.9D, 27.7D, 1.6D);
            this.GroupHeaderBand1.Name = "GroupHeaderBand1";
            this.GroupHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
            this.GroupHeaderBand1.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand1__GetValue);
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            this.Text17 = new Stimulsoft.Report.Components.StiText();
            this.Text17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 0.2D, 12.4D, 0.6D);
            this.Text17.Name = "Text17";
            this.Text17.Font = new System.Drawing.Font("Arial", 8F);
            this.Text17.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text17__GetValue);
            this.Text21 = new Stimulsoft.Report.Components.StiText();
            this.Text21.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.2D, 0.09D, 10.4D, 0.6D);
            this.Text21.Name = "Text21";
            this.Text21.Font = new System.Drawing.Font("Arial", 8F);
            this.Text21.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text21__GetValue);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.2D, 2D, 0.6D);
            this.Text8.Name = "Text8";
            this.Text8.Font = new System.Drawing.Font("Arial", 8F);
            this.Text8.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text8__GetValue);
            this.Text10 = new Stimulsoft.Report.Components.StiText();
            this.Text10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.09D, 1D, 0.6D);
            this.Text10.Name = "Text10";
            this.Text10.Font = new System.Drawing.Font("Arial", 8F);
            this.Text10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text10__GetValue);
            this.Text12 = new Stimulsoft.Report.Components.StiText();
            this.Text12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.2D, 1.09D, 1.4D, 0.6D);
            this.Text12.Name = "Text12";
            this.Text12.Font = new System.Drawing.Font("Arial", 8F);
            this.Text12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text12__GetValue);
            this.Text7 = new Stimulsoft.Report.Components.StiText();
            this.Text7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.8D, 1.09D, 2D, 0.6D);
            this.Text7.Name = "Text7";
            this.Text7.Font = new System.Drawing.Font("Arial", 8F);
            this.Text7.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text7__GetValue);
            this.Text13 = new Stimulsoft.Report.Components.StiText();
            this.Text13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.6D, 1.09D, 2D, 0.6D);
            this.Text13.Name = "Text13";
            this.Text13.Font = new System.Drawing.Font("Arial", 8F);
            this.Text13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text13__GetValue);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.9D, 1.09D, 1.9D, 0.6D);
            this.Text4.Name = "Text4";
            this.Text4.Font = new System.Drawing.Font("Arial", 8F);
            this.Text4.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text4__GetValue);
            this.Text9 = new Stimulsoft.Report.Components.StiText();
            this.Text9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.6D, 1.09D, 4.6D, 0.6D);
            this.Text9.Name = "Text9";
            this.Text9.Font = new System.Drawing.Font("Arial", 8F);
            this.Text9.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text9__GetValue);
            this.Text19 = new Stimulsoft.Report.Components.StiText();
            this.Text19.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.6D, 1.09D, 1.2D, 0.6D);
            this.Text19.Name = "Text19";
            this.Text19.Font = new System.Drawing.Font("Arial", 8F);
            this.Text19.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text19__GetValue);
            this.Text20 = new Stimulsoft.Report.Components.StiText();
            this.Text20.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.2D, 1.09D, 1.4D, 0.6D);
            this.Text20.Name = "Text20";
            this.Text20.Font = new System.Drawing.Font("Arial", 8F);
            this.Text20.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text20__GetValue);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.6D, 1.09D, 2D, 0.6D);
            this.Text2.Name = "Text2";
            this.Text2.Font = new System.Drawing.Font("Arial", 8F);
            this.Text2.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text2__GetValue);
            this.Text47 = new Stimulsoft.Report.Components.StiText();
            this.Text47.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.8D, 1.09D, 1.4D, 0.6D);
            this.Text47.Name = "Text47";
            this.Text47.Font = new System.Drawing.Font("Arial", 8F);
            this.Text47.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text47__GetValue);
            this.Text41 = new Stimulsoft.Report.Components.StiText();
            this.Text41.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.8D, 1.09D, 2D, 0.6D);
            this.Text41.Name = "Text41";
            this.Text41.Font = new System.Drawing.Font("Arial", 8F);
            this.Text41.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text41__GetValue);
            this.Text94 = new Stimulsoft.Report.Components.StiText();
            this.Text94.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1D, 1.09D, 5.9D, 0.6D);
            this.Text94.Name = "Text94";
            this.Text94.Font = new System.Drawing.Font("Arial", 8F);
            this.Text94.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text94__GetValue);
            this.Datasp_invTrazaOC_PE = new Stimulsoft.Report.Components.StiDataBand();
            this.Datasp_invTrazaOC_PE.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.1D, 27.7D, 0.6D);
            this.Datasp_invTrazaOC_PE.Name = "Datasp_invTrazaOC_PE";
            this.Datasp_invTrazaOC_PE.DataSourceName = "sp_cotDespachosPendientes";
            this.Datasp_invTrazaOC_PE.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_invTrazaOC_PE.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Datasp_invTrazaOC_PE.EndRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__EndRender);
            this.Datasp_invTrazaOC_PE.Rendering += new System.EventHandler(this.Datasp_invTrazaOC_PE__Rendering);
            this.Datasp_invTrazaOC_PE.FilterMethodHandler += new Stimulsoft.Report.Events.StiFilterEventHandler(this.Datasp_invTrazaOC_PE__GetFilter);
            this.Datasp_invTrazaOC_PE.BeginRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__BeginRender);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.09D, 1D, 0.4D);
            this.Text3.Name = "Text3";
            this.Text3.Font = new System.Drawing.Font("Arial", 8F);
            this.Text3.GetTag += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text3__GetTag);
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            this.Text3.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text3__GetToolTip);
            this.Text29 = new Stimulsoft.Report.Components.StiText();
            this.Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.9D, 0.09D, 1.9D, 0.4D);
            this.Text29.Name = "Text29";
            this.Text29.Font = new System.Drawing.Font("Arial", 8F);
            this.Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
            this.Text25 = new Stimulsoft.Report.Components.StiText();
            this.Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.2D, 0.09D, 1.4D, 0.4D);
            this.Text25.Name = "Text25";
            this.Text25.Font = new System.Drawing.Font("Arial", 8F);
            this.Text25.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text25__GetValue);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.6D, 0.09D, 4.6D, 0.4D);
            this.Text6.Name = "Text6";
            this.Text6.Font = new System.Drawing.Font("Arial", 8F);
            this.Text6.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text6__GetValue);
            this.Text11 = new Stimulsoft.Report.Components.StiText();
            this.Text11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.2D, 0.09D, 1.4D, 0.4D);
            this.Text11.Name = "Text11";
            this.Text11.Font = new System.Drawing.Font("Arial", 8F);
            this.Text11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text11__GetValue);
            this.Text15 = new Stimulsoft.Report.Components.StiText();
            this.Text15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.6D, 0.09D, 2D, 0.4D);
            this.Text15.Name = "Text15";
            this.Text15.Font = new System.Drawing.Font("Arial", 8F);
            this.Text15.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text15__GetValue);
            this.Text16 = new Stimulsoft.Report.Components.StiText();
            this.Text16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.6D, 0.09D, 2D, 0.4D);
            this.Text16.Name = "Text16";
            this.Text16.Font = new System.Drawing.Font("Arial", 8F);
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            this.Text14 = new Stimulsoft.Report.Components.StiText();
            this.Text14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.8D, 0.09D, 2D, 0.4D);
            this.Text14.Name = "Text14";
            this.Text14.Font = new System.Drawing.Font("Arial", 8F);
            this.Text14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text14__GetValue);
            this.Text24 = new Stimulsoft.Report.Components.StiText();
            this.Text24.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.8D, 0.09D, 2D, 0.4D);
            this.Text24.Name = "Text24";
            this.Text24.Font = new System.Drawing.Font("Arial", 8F);
            this.Text24.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text24__GetValue);
            this.Text26 = new Stimulsoft.Report.Components.StiText();
            this.Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.6D, 0.09D, 1.2D, 0.4D);
            this.Text26.Name = "Text26";
            this.Text26.Font = new System.Drawing.Font("Arial", 8F);
            this.Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
            this.Text44 = new Stimulsoft.Report.Components.StiText();
            this.Text44.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(26.7D, 0.09D, 0.2D, 0.4D);
            this.Text44.Name = "Text44";
            this.Text44.Font = new System.Drawing.Font("Arial", 8F);
            this.Text44.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text44__GetValue);
            this.Text95 = new Stimulsoft.Report.Components.StiText();
            this.Text95.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1D, 0.09D, 1.6D, 0.4D);
            this.Text95.Name = "Text95";
            this.Text95.Font = new System.Drawing.Font("Arial", 8F);
            this.Text95.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text95__GetValue);
            this.Text95.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text95__GetToolTip);
            this.Text96 = new Stimulsoft.Report.Components.StiText();
            this.Text96.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 0.09D, 4.9D, 0.4D);
            this.Text96.Name = "Text96";
            this.Text96.Font = new System.Drawing.Font("Arial", 8F);
            this.Text96.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text96__GetValue);
            this.Text48 = new Stimulsoft.Report.Components.StiText();
            this.Text48.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.8D, 0.09D, 1.4D, 0.4D);
            this.Text48.Name = "Text48";
            this.Text48.Font = new System.Drawing.Font("Arial", 8F);
            this.Text48.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text48__GetValue);
            this.GroupFooterBand1 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.3D, 27.7D, 0.69D);
            this.GroupFooterBand1.Name = "GroupFooterBand1";
            this.GroupFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text27 = new Stimulsoft.Report.Components.StiText();
            this.Text27.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.6D, 0.29D, 1.2D, 0.4D);
            this.Text27.Name = "Text27";
            this.Text27.Font = new System.Drawing.Font("Arial", 8F);
            this.Text27.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text27__GetValue);
            this.Text28 = new Stimulsoft.Report.Components.StiText();
            this.Text28.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.6D, 0.29D, 2D, 0.4D);
            this.Text28.Name = "Text28";
            this.Text28.Font = new System.Drawing.Font("Arial", 8F);
            this.Text28.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text28__GetValue);
            this.Text30 = new Stimulsoft.Report.Components.StiText();
            this.Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.6D, 0.29D, 2D, 0.4D);
            this.Text30.Name = "Text30";
            this.Text30.Font = new System.Drawing.Font("Arial", 8F);
            this.Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
            this.Text45 = new Stimulsoft.Report.Components.StiText();
            this.Text45.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.8D, 0.29D, 2D, 0.4D);
            this.Text45.Name = "Text45";
            this.Text45.Font = new System.Drawing.Font("Arial", 8F);
            this.Text45.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text45__GetValue);
            this.Text138 = new Stimulsoft.Report.Components.StiText();
            this.Text138.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.8D, 0.29D, 2D, 0.4D);
            this.Text138.Name = "Text138";
            this.Text138.Font = new System.Drawing.Font("Arial", 8F);
            this.Text138.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text138__GetValue);
            this.Text139 = new Stimulsoft.Report.Components.StiText();
            this.Text139.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0.29D, 2D, 0.4D);
            this.Text139.Name = "Text139";
            this.Text139.Font = new System.Drawing.Font("Arial", 8F);
            this.Text139.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text139__GetValue);
            this.Text140 = new Stimulsoft.Report.Components.StiText();
            this.Text140.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.8D, 0.29D, 2D, 0.4D);
            this.Text140.Name = "Text140";
            this.Text140.Font = new System.Drawing.Font("Arial", 8F);
            this.Text140.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text140__GetValue);
            this.Text141 = new Stimulsoft.Report.Components.StiText();
            this.Text141.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6D, 0.29D, 2.8D, 0.4D);
            this.Text141.Name = "Text141";
            this.Text141.Font = new System.Drawing.Font("Arial", 8F);
            this.Text141.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text141__GetValue);
            this.FooterBand3 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.78D, 27.7D, 0.5D);
            this.FooterBand3.Name = "FooterBand3";
            this.FooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text142 = new Stimulsoft.Report.Components.StiText();
            this.Text142.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.8D, 0D, 2D, 0.5D);
            this.Text142.Name = "Text142";
            this.Text142.Font = new System.Drawing.Font("Arial", 8F);
            this.Text142.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text142__GetValue);
            this.Text143 = new Stimulsoft.Report.Components.StiText();
            this.Text143.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.8D, 0D, 2D, 0.5D);
            this.Text143.Name = "Text143";
            this.Text143.Font = new System.Drawing.Font("Arial", 8F);
            this.Text143.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text143__GetValue);
            this.Text144 = new Stimulsoft.Report.Components.StiText();
            this.Text144.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2D, 0.5D);
            this.Text144.Name = "Text144";
            this.Text144.Font = new System.Drawing.Font("Arial", 8F);
            this.Text144.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text144__GetValue);
            this.Text145 = new Stimulsoft.Report.Components.StiText();
            this.Text145.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6D, 0D, 2.8D, 0.5D);
            this.Text145.Name = "Text145";
            this.Text145.Font = new System.Drawing.Font("Arial", 8F);
            this.Text145.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text145__GetValue);
            this.Text146 = new Stimulsoft.Report.Components.StiText();
            this.Text146.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.8D, 0D, 2D, 0.5D);
            this.Text146.Name = "Text146";
            this.Text146.Font = new System.Drawing.Font("Arial", 8F);
            this.Text146.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text146__GetValue);
            this.Emitidos2 = new Stimulsoft.Report.Components.StiPage();
            this.Emitidos2.Guid = "9f8cbdcad15f58a294594234729244dc";
            this.Emitidos2.Name = "Emitidos2";
            this.Emitidos2.PageWidth = 29.7;
            this.Emitidos2.PageHeight = 21;
            this.Emitidos2.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Emitidos2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Emitidos2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Emitidos2.BeforePrint += new System.EventHandler(this.Emitidos2_Conditions);
            this.PageFooterBand1 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 27.7D, 0.5D);
            this.PageFooterBand1.Name = "PageFooterBand1";
            this.PageFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text5 = new Stimulsoft.Report.Components.StiText();
            this.Text5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 13.85D, 0.5D);
            this.Text5.Name = "Text5";
            this.Text5.Font = new System.Drawing.Font("Arial", 8F);
            this.Text5.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text5__GetValue);
            this.Text50 = new Stimulsoft.Report.Components.StiText();
            this.Text50.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.85D, 0D, 13.85D, 0.5D);
            this.Text50.Name = "Text50";
            this.Text50.Font = new System.Drawing.Font("Arial", 8F);
            this.Text50.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text50__GetValue);
            this.ReportTitleBand1 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.7D, 27.7D, 1.8D);
            this.ReportTitleBand1.Name = "ReportTitleBand1";
            this.ReportTitleBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text52 = new Stimulsoft.Report.Components.StiText();
            this.Text52.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 26.91D, 0.8D);
            this.Text52.Name = "Text52";
            this.Text52.Font = new System.Drawing.Font("Arial", 8F);
            this.Text52.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text52__GetValue);
            this.Text53 = new Stimulsoft.Report.Components.StiText();
            this.Text53.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.2D, 0.2D, 1.8D, 0.4D);
            this.Text53.Name = "Text53";
            this.Text53.Font = new System.Drawing.Font("Arial", 8F);
            this.Text53.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text53__GetValue);
            this.Text54 = new Stimulsoft.Report.Components.StiText();
            this.Text54.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.2D, 1.2D, 0.4D);
            this.Text54.Name = "Text54";
            this.Text54.Font = new System.Drawing.Font("Arial", 8F);
            this.Text54.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text54__GetValue);
            this.Text55 = new Stimulsoft.Report.Components.StiText();
            this.Text55.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.6D, 0D, 8.11D, 0.72D);
            this.Text55.Name = "Text55";
            this.Text55.Font = new System.Drawing.Font("Arial", 8F);
            this.Text55.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text55__GetValue);
            this.Text56 = new Stimulsoft.Report.Components.StiText();
            this.Text56.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.2D, 0.8D, 5.4D, 0.6D);
            this.Text56.Name = "Text56";
            this.Text56.Font = new System.Drawing.Font("Arial", 8F);
            this.Text56.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text56__GetValue);
            this.Text57 = new Stimulsoft.Report.Components.StiText();
            this.Text57.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.8D, 3.8D, 0.4D);
            this.Text57.Name = "Text57";
            this.Text57.Font = new System.Drawing.Font("Arial", 8F);
            this.Text57.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text57__GetValue);
            this.Text58 = new Stimulsoft.Report.Components.StiText();
            this.Text58.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.6D, 0.2D, 2D, 0.4D);
            this.Text58.Name = "Text58";
            this.Text58.Font = new System.Drawing.Font("Arial", 8F);
            this.Text58.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text58__GetValue);
            this.Text59 = new Stimulsoft.Report.Components.StiText();
            this.Text59.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9D, 0.2D, 1.2D, 0.4D);
            this.Text59.Name = "Text59";
            this.Text59.Font = new System.Drawing.Font("Arial", 8F);
            this.Text59.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text59__GetValue);
            this.Text60 = new Stimulsoft.Report.Components.StiText();
            this.Text60.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.78D, 7.4D, 0.51D);
            this.Text60.Name = "Text60";
            this.Text60.Font = new System.Drawing.Font("Arial", 8F);
            this.Text60.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text60__GetValue);
            this.Text61 = new Stimulsoft.Report.Components.StiText();
            this.Text61.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9D, 0.8D, 3.6D, 0.4D);
            this.Text61.Name = "Text61";
            this.Text61.Font = new System.Drawing.Font("Arial", 8F);
            this.Text61.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text61__GetValue);
            this.GroupHeaderBand2 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.9D, 27.7D, 0.5D);
            this.GroupHeaderBand2.Name = "GroupHeaderBand2";
            this.GroupHeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.GroupHeaderBand2.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand2__GetValue);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.Text62 = new Stimulsoft.Report.Components.StiText();
            this.Text62.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 0D, 12.4D, 0.5D);
            this.Text62.Name = "Text62";
            this.Text62.Font = new System.Drawing.Font("Arial", 8F);
            this.Text62.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text62__GetValue);
            this.Text63 = new Stimulsoft.Report.Components.StiText();
            this.Text63.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.2D, 0D, 10.4D, 0.5D);
            this.Text63.Name = "Text63";
            this.Text63.Font = new System.Drawing.Font("Arial", 8F);
            this.Text63.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text63__GetValue);
            this.Text64 = new Stimulsoft.Report.Components.StiText();
            this.Text64.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2D, 0.5D);
            this.Text64.Name = "Text64";
            this.Text64.Font = new System.Drawing.Font("Arial", 8F);
            this.Text64.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text64__GetValue);
            this.HeaderBand2 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.6D, 27.7D, 0.6D);
            this.HeaderBand2.Name = "HeaderBand2";
            this.HeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text65 = new Stimulsoft.Report.Components.StiText();
            this.Text65.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1.4D, 0.6D);
            this.Text65.Name = "Text65";
            this.Text65.Font = new System.Drawing.Font("Arial", 8F);
            this.Text65.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text65__GetValue);
            this.Text66 = new Stimulsoft.Report.Components.StiText();
            this.Text66.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.4D, 0D, 2.4D, 0.6D);
            this.Text66.Name = "Text66";
            this.Text66.Font = new System.Drawing.Font("Arial", 8F);
            this.Text66.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text66__GetValue);
            this.Text67 = new Stimulsoft.Report.Components.StiText();
            this.Text67.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.8D, 0D, 2D, 0.6D);
            this.Text67.Name = "Text67";
            this.Text67.Font = new System.Drawing.Font("Arial", 8F);
            this.Text67.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text67__GetValue);
            this.Text68 = new Stimulsoft.Report.Components.StiText();
            this.Text68.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2D, 0.6D);
            this.Text68.Name = "Text68";
            this.Text68.Font = new System.Drawing.Font("Arial", 8F);
            this.Text68.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text68__GetValue);
            this.Text69 = new Stimulsoft.Report.Components.StiText();
            this.Text69.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.2D, 0D, 1.8D, 0.6D);
            this.Text69.Name = "Text69";
            this.Text69.Font = new System.Drawing.Font("Arial", 8F);
            this.Text69.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text69__GetValue);
            this.Text70 = new Stimulsoft.Report.Components.StiText();
            this.Text70.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.8D, 0D, 4.6D, 0.6D);
            this.Text70.Name = "Text70";
            this.Text70.Font = new System.Drawing.Font("Arial", 8F);
            this.Text70.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text70__GetValue);
            this.Text72 = new Stimulsoft.Report.Components.StiText();
            this.Text72.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0D, 1.4D, 0.6D);
            this.Text72.Name = "Text72";
            this.Text72.Font = new System.Drawing.Font("Arial", 8F);
            this.Text72.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text72__GetValue);
            this.Text74 = new Stimulsoft.Report.Components.StiText();
            this.Text74.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7D, 0D, 1.4D, 0.6D);
            this.Text74.Name = "Text74";
            this.Text74.Font = new System.Drawing.Font("Arial", 8F);
            this.Text74.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text74__GetValue);
            this.Text75 = new Stimulsoft.Report.Components.StiText();
            this.Text75.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.8D, 0D, 2D, 0.6D);
            this.Text75.Name = "Text75";
            this.Text75.Font = new System.Drawing.Font("Arial", 8F);
            this.Text75.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text75__GetValue);
            this.Text89 = new Stimulsoft.Report.Components.StiText();
            this.Text89.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.4D, 0D, 3.8D, 0.6D);
            this.Text89.Name = "Text89";
            this.Text89.Font = new System.Drawing.Font("Arial", 8F);
            this.Text89.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text89__GetValue);
            this.DataBand1 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.8D, 27.7D, 0.6D);
            this.DataBand1.Name = "DataBand1";
            this.DataBand1.DataSourceName = "sp_cotDespachosPendientes";
            this.DataBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.Text76 = new Stimulsoft.Report.Components.StiText();
            this.Text76.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.09D, 1.4D, 0.4D);
            this.Text76.Name = "Text76";
            this.Text76.Font = new System.Drawing.Font("Arial", 8F);
            this.Text76.GetTag += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text76__GetTag);
            this.Text76.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text76__GetValue);
            this.Text76.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text76__GetToolTip);
            this.Text77 = new Stimulsoft.Report.Components.StiText();
            this.Text77.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.4D, 0.09D, 1.6D, 0.4D);
            this.Text77.Name = "Text77";
            this.Text77.Font = new System.Drawing.Font("Arial", 8F);
            this.Text77.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text77__GetValue);
            this.Text78 = new Stimulsoft.Report.Components.StiText();
            this.Text78.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.4D, 0.09D, 2.4D, 0.4D);
            this.Text78.Name = "Text78";
            this.Text78.Font = new System.Drawing.Font("Arial", 8F);
            this.Text78.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text78__GetValue);
            this.Text79 = new Stimulsoft.Report.Components.StiText();
            this.Text79.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.8D, 0.09D, 4.6D, 0.4D);
            this.Text79.Name = "Text79";
            this.Text79.Font = new System.Drawing.Font("Arial", 8F);
            this.Text79.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text79__GetValue);
            this.Text80 = new Stimulsoft.Report.Components.StiText();
            this.Text80.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0.09D, 1.4D, 0.4D);
            this.Text80.Name = "Text80";
            this.Text80.Font = new System.Drawing.Font("Arial", 8F);
            this.Text80.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text80__GetValue);
            this.Text81 = new Stimulsoft.Report.Components.StiText();
            this.Text81.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0.09D, 2D, 0.4D);
            this.Text81.Name = "Text81";
            this.Text81.Font = new System.Drawing.Font("Arial", 8F);
            this.Text81.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text81__GetValue);
            this.Text83 = new Stimulsoft.Report.Components.StiText();
            this.Text83.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.8D, 0.09D, 2D, 0.4D);
            this.Text83.Name = "Text83";
            this.Text83.Font = new System.Drawing.Font("Arial", 8F);
            this.Text83.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text83__GetValue);
            this.Text84 = new Stimulsoft.Report.Components.StiText();
            this.Text84.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.8D, 0.09D, 2D, 0.4D);
            this.Text84.Name = "Text84";
            this.Text84.Font = new System.Drawing.Font("Arial", 8F);
            this.Text84.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text84__GetValue);
            this.Text86 = new Stimulsoft.Report.Components.StiText();
            this.Text86.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(25.4D, 0.09D, 0.2D, 0.4D);
            this.Text86.Name = "Text86";
            this.Text86.Font = new System.Drawing.Font("Arial", 8F);
            this.Text86.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text86__GetValue);
            this.Text87 = new Stimulsoft.Report.Components.StiText();
            this.Text87.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7D, 0.09D, 1.4D, 0.4D);
            this.Text87.Name = "Text87";
            this.Text87.Font = new System.Drawing.Font("Arial", 8F);
            this.Text87.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text87__GetValue);
            this.Text88 = new Stimulsoft.Report.Components.StiText();
            this.Text88.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.8D, 0.09D, 0.2D, 0.4D);
            this.Text88.Name = "Text88";
            this.Text88.Font = new System.Drawing.Font("Arial", 8F);
            this.Text88.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text88__GetValue);
            this.Text90 = new Stimulsoft.Report.Components.StiText();
            this.Text90.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.4D, 0.09D, 1.6D, 0.4D);
            this.Text90.Name = "Text90";
            this.Text90.Font = new System.Drawing.Font("Arial", 8F);
            this.Text90.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text90__GetValue);
            this.Text93 = new Stimulsoft.Report.Components.StiText();
            this.Text93.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3D, 0.09D, 2.2D, 0.4D);
            this.Text93.Name = "Text93";
            this.Text93.Font = new System.Drawing.Font("Arial", 8F);
            this.Text93.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text93__GetValue);
            this.GroupFooterBand2 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5D, 27.7D, 0.5D);
            this.GroupFooterBand2.Name = "GroupFooterBand2";
            this.GroupFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text91 = new Stimulsoft.Report.Components.StiText();
            this.Text91.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2D, 0.5D);
            this.Text91.Name = "Text91";
            this.Text91.Font = new System.Drawing.Font("Arial", 8F);
            this.Text91.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text91__GetValue);
            this.Text92 = new Stimulsoft.Report.Components.StiText();
            this.Text92.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.8D, 0D, 2D, 0.5D);
            this.Text92.Name = "Text92";
            this.Text92.Font = new System.Drawing.Font("Arial", 8F);
            this.Text92.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text92__GetValue);
            this.Text71 = new Stimulsoft.Report.Components.StiText();
            this.Text71.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6D, 0D, 2.8D, 0.5D);
            this.Text71.Name = "Text71";
            this.Text71.Font = new System.Drawing.Font("Arial", 8F);
            this.Text71.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text71__GetValue);
            this.FooterBand2 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.7D, 27.7D, 0.5D);
            this.FooterBand2.Name = "FooterBand2";
            this.FooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text73 = new Stimulsoft.Report.Components.StiText();
            this.Text73.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6D, 0D, 2.8D, 0.5D);
            this.Text73.Name = "Text73";
            this.Text73.Font = new System.Drawing.Font("Arial", 8F);
            this.Text73.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text73__GetValue);
            this.Text82 = new Stimulsoft.Report.Components.StiText();
            this.Text82.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.8D, 0D, 2D, 0.5D);
            this.Text82.Name = "Text82";
            this.Text82.Font = new System.Drawing.Font("Arial", 8F);
            this.Text82.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text82__GetValue);
            this.Text85 = new Stimulsoft.Report.Components.StiText();
            this.Text85.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.8D, 0D, 2D, 0.5D);
            this.Text85.Name = "Text85";
            this.Text85.Font = new System.Drawing.Font("Arial", 8F);
            this.Text85.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text85__GetValue);
            this.Text3_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text3.Interaction = this.Text3_Interaction;
            this.Emitidos_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Text76_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text76.Interaction = this.Text76_Interaction;
            this.Emitidos2_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.InitializeComponent2();
        }

        /// <summary>
        /// Works in a fixed order: a few settings on components built before it, then Page and
        /// Parent for every band and text, then each container's child list, and last the pages,
        /// sources, parameters, handlers and database. It dereferences fields that
        /// InitializeComponent does not create, such as Emitidos, FooterBand1, DataBand2, Text31 or
        /// Text51. All of these must already be set, or a NullReferenceException stops the setup
        /// part way.
        /// </summary>
        public void InitializeComponent3()
        {
            // Emitidos2 has 1 cm margins on a 29.7 cm page, which leaves 29.7 − 1 − 1 = 27.7 cm,
            // the width InitializeComponent gives every band of Pendientes and Emitidos2. A margin
            // change on a page therefore needs its band widths to follow.
            this.Emitidos.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 0.5, 0.5);
            // Each += adds one more subscriber, so running this method twice would call each
            // handler twice per event. The same holds for the sources, parameters and database
            // added at the end, which, unlike the child lists, are not cleared first.
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            // Arial 8 is the font of every text built in InitializeComponent, so Text137 matches
            // its neighbours Text138 to Text141.
            this.Text137.Font = new System.Drawing.Font("Arial", 8F);
            // Each band and text gets two links: Page, the page it renders on, and Parent, its
            // direct container, which is the page for a band and the band for a text. Both must
            // agree with the Components lists filled below, so moving a text to another band means
            // changing its Parent, its Page and its list entry together.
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
            // The page footer splits into two equal halves, Text39 from 0 to 13.85 cm and Text49
            // from 13.85 to 27.7 cm, since 13.85 × 2 = 27.7. Text5 and Text50 divide
            // PageFooterBand1 on Emitidos2 the same way.
            this.PageFooterBand2.Page = this.Pendientes;
            this.PageFooterBand2.Parent = this.Pendientes;
            this.Text39.Page = this.Pendientes;
            this.Text39.Parent = this.PageFooterBand2;
            this.Text49.Page = this.Pendientes;
            this.Text49.Parent = this.PageFooterBand2;
            // GroupHeaderBand1 holds the group's own line at 0.2 cm: Text8 (0 to 2), Text17 (2 to
            // 14.4) and Text21 (16.2 to 26.6). At 1.09 cm it holds the twelve column captions,
            // from Text10 at 0 to Text41 ending at 26.8. Because the captions are in the group
            // header, they print again for each group.
            this.GroupHeaderBand1.Page = this.Pendientes;
            this.GroupHeaderBand1.Parent = this.Pendientes;
            this.Text17.Page = this.Pendientes;
            this.Text17.Parent = this.GroupHeaderBand1;
            this.Text21.Page = this.Pendientes;
            this.Text21.Parent = this.GroupHeaderBand1;
            this.Text8.Page = this.Pendientes;
            this.Text8.Parent = this.GroupHeaderBand1;
            this.Text10.Page = this.Pendientes;
            this.Text10.Parent = this.GroupHeaderBand1;
            this.Text12.Page = this.Pendientes;
            this.Text12.Parent = this.GroupHeaderBand1;
            this.Text7.Page = this.Pendientes;
            this.Text7.Parent = this.GroupHeaderBand1;
            this.Text13.Page = this.Pendientes;
            this.Text13.Parent = this.GroupHeaderBand1;
            this.Text4.Page = this.Pendientes;
            this.Text4.Parent = this.GroupHeaderBand1;
            this.Text9.Page = this.Pendientes;
            this.Text9.Parent = this.GroupHeaderBand1;
            this.Text19.Page = this.Pendientes;
            this.Text19.Parent = this.GroupHeaderBand1;
            this.Text20.Page = this.Pendientes;
            this.Text20.Parent = this.GroupHeaderBand1;
            this.Text2.Page = this.Pendientes;
            this.Text2.Parent = this.GroupHeaderBand1;
            this.Text47.Page = this.Pendientes;
            this.Text47.Parent = this.GroupHeaderBand1;
            this.Text41.Page = this.Pendientes;
            this.Text41.Parent = this.GroupHeaderBand1;
            this.Text94.Page = this.Pendientes;
            this.Text94.Parent = this.GroupHeaderBand1;
            // Datasp_invTrazaOC_PE reads the rows of sp_cotDespachosPendientes, found through the
            // DataSourceName string, and runs its filter handler on each row. Its cells share x
            // and width with the captions above them; for example, Text15 sits at 17.6 cm, 2 cm
            // wide, under Text13. Moving a column means moving the caption, the cell and any sum
            // together.
            this.Datasp_invTrazaOC_PE.Page = this.Pendientes;
            this.Datasp_invTrazaOC_PE.Parent = this.Pendientes;
            // Text3, the first cell (0 to 1 cm), is the only text of this band with a GetTag
            // handler and an Interaction, both set in InitializeComponent. It also has a tooltip
            // handler, as does Text95.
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
            this.Text44.Page = this.Pendientes;
            this.Text44.Parent = this.Datasp_invTrazaOC_PE;
            this.Text95.Page = this.Pendientes;
            this.Text95.Parent = this.Datasp_invTrazaOC_PE;
            this.Text96.Page = this.Pendientes;
            this.Text96.Parent = this.Datasp_invTrazaOC_PE;
            this.Text48.Page = this.Pendientes;
            this.Text48.Parent = this.Datasp_invTrazaOC_PE;
            this.GroupFooterBand1.Page = this.Pendientes;
            this.GroupFooterBand1.Parent = this.Pendientes;
            // The group sums sit under the columns they total: Text30 at 17.6, Text28 at 19.6,
            // Text27 at 21.6 and Text45 at 24.8 cm match the x and width of Text15, Text16, Text26
            // and Text24. Each of the four has a field of its name plus _Sum; Text51 has none.
            this.Text27.Page = this.Pendientes;
            this.Text27.Parent = this.GroupFooterBand1;
            this.Text28.Page = this.Pendientes;
            this.Text28.Parent = this.GroupFooterBand1;
            this.Text30.Page = this.Pendientes;
            this.Text30.Parent = this.GroupFooterBand1;
            this.Text45.Page = this.Pendientes;
            this.Text45.Parent = this.GroupFooterBand1;
            this.Text51.Page = this.Pendientes;
            this.Text51.Parent = this.GroupFooterBand1;
            // InitializeComponent does not create FooterBand1 or its texts. It creates _Sum
            // services for Text31, Text32, Text33 and Text46, but not for Text34. As the data
            // band's footer, FooterBand1 prints once after all rows rather than once per group.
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
            // Emitidos repeats Pendientes band for band: a page header with 10 texts, a page
            // footer with 2, a group header with 15, a data band with 14, and a group footer and a
            // footer with 5 each. Comparing the two pages finds the matching cell of any text.
            this.Emitidos.Report = this;
            this.PageHeaderBand2.Page = this.Emitidos;
            this.PageHeaderBand2.Parent = this.Emitidos;
            this.Text98.Page = this.Emitidos;
            this.Text98.Parent = this.PageHeaderBand2;
            this.Text99.Page = this.Emitidos;
            this.Text99.Parent = this.PageHeaderBand2;
            this.Text100.Page = this.Emitidos;
            this.Text100.Parent = this.PageHeaderBand2;
            this.Text101.Page = this.Emitidos;
            this.Text101.Parent = this.PageHeaderBand2;
            this.Text102.Page = this.Emitidos;
            this.Text102.Parent = this.PageHeaderBand2;
            this.Text103.Page = this.Emitidos;
            this.Text103.Parent = this.PageHeaderBand2;
            this.Text104.Page = this.Emitidos;
            this.Text104.Parent = this.PageHeaderBand2;
            this.Text105.Page = this.Emitidos;
            this.Text105.Parent = this.PageHeaderBand2;
            this.Text106.Page = this.Emitidos;
            this.Text106.Parent = this.PageHeaderBand2;
            this.Text107.Page = this.Emitidos;
            this.Text107.Parent = this.PageHeaderBand2;
            this.PageFooterBand3.Page = this.Emitidos;
            this.PageFooterBand3.Parent = this.Emitidos;
            this.Text43.Page = this.Emitidos;
            this.Text43.Parent = this.PageFooterBand3;
            this.Text97.Page = this.Emitidos;
            this.Text97.Parent = this.PageFooterBand3;
            this.GroupHeaderBand3.Page = this.Emitidos;
            this.GroupHeaderBand3.Parent = this.Emitidos;
            this.Text108.Page = this.Emitidos;
            this.Text108.Parent = this.GroupHeaderBand3;
            this.Text109.Page = this.Emitidos;
            this.Text109.Parent = this.GroupHeaderBand3;
            this.Text110.Page = this.Emitidos;
            this.Text110.Parent = this.GroupHeaderBand3;
            this.Text111.Page = this.Emitidos;
            this.Text111.Parent = this.GroupHeaderBand3;
            this.Text112.Page = this.Emitidos;
            this.Text112.Parent = this.GroupHeaderBand3;
            this.Text113.Page = this.Emitidos;
            this.Text113.Parent = this.GroupHeaderBand3;
            this.Text114.Page = this.Emitidos;
            this.Text114.Parent = this.GroupHeaderBand3;
            this.Text115.Page = this.Emitidos;
            this.Text115.Parent = this.GroupHeaderBand3;
            this.Text116.Page = this.Emitidos;
            this.Text116.Parent = this.GroupHeaderBand3;
            this.Text117.Page = this.Emitidos;
            this.Text117.Parent = this.GroupHeaderBand3;
            this.Text118.Page = this.Emitidos;
            this.Text118.Parent = this.GroupHeaderBand3;
            this.Text119.Page = this.Emitidos;
            this.Text119.Parent = this.GroupHeaderBand3;
            this.Text120.Page = this.Emitidos;
            this.Text120.Parent = this.GroupHeaderBand3;
            this.Text121.Page = this.Emitidos;
            this.Text121.Parent = this.GroupHeaderBand3;
            this.Text122.Page = this.Emitidos;
            this.Text122.Parent = this.GroupHeaderBand3;
            this.DataBand2.Page = this.Emitidos;
            this.DataBand2.Parent = this.Emitidos;
            this.Text123.Page = this.Emitidos;
            this.Text123.Parent = this.DataBand2;
            this.Text124.Page = this.Emitidos;
            this.Text124.Parent = this.DataBand2;
            this.Text125.Page = this.Emitidos;
            this.Text125.Parent = this.DataBand2;
            this.Text126.Page = this.Emitidos;
            this.Text126.Parent = this.DataBand2;
            this.Text127.Page = this.Emitidos;
            this.Text127.Parent = this.DataBand2;
            this.Text128.Page = this.Emitidos;
            this.Text128.Parent = this.DataBand2;
            this.Text129.Page = this.Emitidos;
            this.Text129.Parent = this.DataBand2;
            this.Text130.Page = this.Emitidos;
            this.Text130.Parent = this.DataBand2;
            this.Text131.Page = this.Emitidos;
            this.Text131.Parent = this.DataBand2;
            this.Text132.Page = this.Emitidos;
            this.Text132.Parent = this.DataBand2;
            this.Text133.Page = this.Emitidos;
            this.Text133.Parent = this.DataBand2;
            this.Text134.Page = this.Emitidos;
            this.Text134.Parent = this.DataBand2;
            this.Text135.Page = this.Emitidos;
            this.Text135.Parent = this.DataBand2;
            this.Text136.Page = this.Emitidos;
            this.Text136.Parent = this.DataBand2;
            // In the group footer, Text138 (18.8), Text139 (16.8) and Text140 (24.8) share x and
            // width with Text143, Text144 and Text146 in the footer, so each of these group sums
            // has its total straight below. Text141 and Text145 start at 12.6 cm and are 2.8 cm
            // wide, ending at 15.4.
            this.GroupFooterBand3.Page = this.Emitidos;
            this.GroupFooterBand3.Parent = this.Emitidos;
            this.Text137.Page = this.Emitidos;
            this.Text137.Parent = this.GroupFooterBand3;
            this.Text138.Page = this.Emitidos;
            this.Text138.Parent = this.GroupFooterBand3;
            this.Text139.Page = this.Emitidos;
            this.Text139.Parent = this.GroupFooterBand3;
            this.Text140.Page = this.Emitidos;
            this.Text140.Parent = this.GroupFooterBand3;
            this.Text141.Page = this.Emitidos;
            this.Text141.Parent = this.GroupFooterBand3;
            this.FooterBand3.Page = this.Emitidos;
            this.FooterBand3.Parent = this.Emitidos;
            this.Text142.Page = this.Emitidos;
            this.Text142.Parent = this.FooterBand3;
            this.Text143.Page = this.Emitidos;
            this.Text143.Parent = this.FooterBand3;
            this.Text144.Page = this.Emitidos;
            this.Text144.Parent = this.FooterBand3;
            this.Text145.Page = this.Emitidos;
            this.Text145.Parent = this.FooterBand3;
            this.Text146.Page = this.Emitidos;
            this.Text146.Parent = this.FooterBand3;
            // Emitidos2 keeps its title texts in ReportTitleBand1, which prints once at the start
            // of the report instead of on every page. Its captions sit in their own HeaderBand2,
            // so GroupHeaderBand2 holds only Text64 (0 to 2), Text62 (2 to 14.4) and Text63 (16.2
            // to 26.6), at the x of Text8, Text17 and Text21.
            this.Emitidos2.Report = this;
            this.PageFooterBand1.Page = this.Emitidos2;
            this.PageFooterBand1.Parent = this.Emitidos2;
            this.Text5.Page = this.Emitidos2;
            this.Text5.Parent = this.PageFooterBand1;
            this.Text50.Page = this.Emitidos2;
            this.Text50.Parent = this.PageFooterBand1;
            // Text52 to Text61 take the rectangles of Text1, Text22, Text23, Text35, Text36,
            // Text38, Text40, Text42, Text18 and Text37, in that order. The exceptions are Text53
            // and Text58, which are 1.8 and 2 cm wide where Text22 and Text40 are 2.8.
            this.ReportTitleBand1.Page = this.Emitidos2;
            this.ReportTitleBand1.Parent = this.Emitidos2;
            this.Text52.Page = this.Emitidos2;
            this.Text52.Parent = this.ReportTitleBand1;
            this.Text53.Page = this.Emitidos2;
            this.Text53.Parent = this.ReportTitleBand1;
            this.Text54.Page = this.Emitidos2;
            this.Text54.Parent = this.ReportTitleBand1;
            this.Text55.Page = this.Emitidos2;
            this.Text55.Parent = this.ReportTitleBand1;
            this.Text56.Page = this.Emitidos2;
            this.Text56.Parent = this.ReportTitleBand1;
            this.Text57.Page = this.Emitidos2;
            this.Text57.Parent = this.ReportTitleBand1;
            this.Text58.Page = this.Emitidos2;
            this.Text58.Parent = this.ReportTitleBand1;
            this.Text59.Page = this.Emitidos2;
            this.Text59.Parent = this.ReportTitleBand1;
            this.Text60.Page = this.Emitidos2;
            this.Text60.Parent = this.ReportTitleBand1;
            this.Text61.Page = this.Emitidos2;
            this.Text61.Parent = this.ReportTitleBand1;
            this.GroupHeaderBand2.Page = this.Emitidos2;
            this.GroupHeaderBand2.Parent = this.Emitidos2;
            this.Text62.Page = this.Emitidos2;
            this.Text62.Parent = this.GroupHeaderBand2;
            this.Text63.Page = this.Emitidos2;
            this.Text63.Parent = this.GroupHeaderBand2;
            this.Text64.Page = this.Emitidos2;
            this.Text64.Parent = this.GroupHeaderBand2;
            // Text89 spans 1.4 to 5.2 cm and so heads two cells: Text90, whose 1.4 + 1.6 ends at
            // 3.0, and Text93, whose 3.0 + 2.2 ends at 5.2, where the caption Text69 begins.
            this.HeaderBand2.Page = this.Emitidos2;
            this.HeaderBand2.Parent = this.Emitidos2;
            this.Text65.Page = this.Emitidos2;
            this.Text65.Parent = this.HeaderBand2;
            this.Text66.Page = this.Emitidos2;
            this.Text66.Parent = this.HeaderBand2;
            this.Text67.Page = this.Emitidos2;
            this.Text67.Parent = this.HeaderBand2;
            this.Text68.Page = this.Emitidos2;
            this.Text68.Parent = this.HeaderBand2;
            this.Text69.Page = this.Emitidos2;
            this.Text69.Parent = this.HeaderBand2;
            this.Text70.Page = this.Emitidos2;
            this.Text70.Parent = this.HeaderBand2;
            this.Text72.Page = this.Emitidos2;
            this.Text72.Parent = this.HeaderBand2;
            this.Text74.Page = this.Emitidos2;
            this.Text74.Parent = this.HeaderBand2;
            this.Text75.Page = this.Emitidos2;
            this.Text75.Parent = this.HeaderBand2;
            this.Text89.Page = this.Emitidos2;
            this.Text89.Parent = this.HeaderBand2;
            this.DataBand1.Page = this.Emitidos2;
            this.DataBand1.Parent = this.Emitidos2;
            // Most cells match their captions in x and width: Text76 (Text65), Text87 (Text74),
            // Text78 (Text66), Text79 (Text70), Text80 (Text72), Text81 (Text68), Text83 (Text67)
            // and Text84 (Text75). Text77 starts 0.2 cm right of Text69 and ends with it at 7.0.
            // Text76 carries the tag, the tooltip and the Interaction, as Text3 does on
            // Pendientes.
            this.Text76.Page = this.Emitidos2;
            this.Text76.Parent = this.DataBand1;
            this.Text77.Page = this.Emitidos2;
            this.Text77.Parent = this.DataBand1;
            this.Text78.Page = this.Emitidos2;
            this.Text78.Parent = this.DataBand1;
            this.Text79.Page = this.Emitidos2;
            this.Text79.Parent = this.DataBand1;
            this.Text80.Page = this.Emitidos2;
            this.Text80.Parent = this.DataBand1;
            this.Text81.Page = this.Emitidos2;
            this.Text81.Parent = this.DataBand1;
            this.Text83.Page = this.Emitidos2;
            this.Text83.Parent = this.DataBand1;
            this.Text84.Page = this.Emitidos2;
            this.Text84.Parent = this.DataBand1;
            this.Text86.Page = this.Emitidos2;
            this.Text86.Parent = this.DataBand1;
            this.Text87.Page = this.Emitidos2;
            this.Text87.Parent = this.DataBand1;
            this.Text88.Page = this.Emitidos2;
            this.Text88.Parent = this.DataBand1;
            this.Text90.Page = this.Emitidos2;
            this.Text90.Parent = this.DataBand1;
            this.Text93.Page = this.Emitidos2;
            this.Text93.Parent = this.DataBand1;
            // Emitidos2 totals two columns, per group and at the end: Text91 and Text82 at 16.8 cm
            // under Text81, and Text92 and Text85 at 20.8 cm under Text84. Text71 and Text73 are
            // 2.8 cm wide from 12.6 cm and end at 15.4, where Text80's column begins.
            this.GroupFooterBand2.Page = this.Emitidos2;
            this.GroupFooterBand2.Parent = this.Emitidos2;
            this.Text91.Page = this.Emitidos2;
            this.Text91.Parent = this.GroupFooterBand2;
            this.Text92.Page = this.Emitidos2;
            this.Text92.Parent = this.GroupFooterBand2;
            this.Text71.Page = this.Emitidos2;
            this.Text71.Parent = this.GroupFooterBand2;
            this.FooterBand2.Page = this.Emitidos2;
            this.FooterBand2.Parent = this.Emitidos2;
            this.Text73.Page = this.Emitidos2;
            this.Text73.Parent = this.FooterBand2;
            this.Text82.Page = this.Emitidos2;
            this.Text82.Parent = this.FooterBand2;
            this.Text85.Page = this.Emitidos2;
            this.Text85.Parent = this.FooterBand2;
            // Each child list is cleared before it is filled, so it holds exactly what is named
            // here. On a page, the group header stands before its data band, and the group footer
            // and footer stand after it. The engine relates these bands to a data band by their
            // place in this list.
            this.Pendientes.Components.Clear();
            this.Pendientes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand1,
            this.PageFooterBand2,
            this.GroupHeaderBand1,
            this.Datasp_invTrazaOC_PE,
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
            this.Text37});
            this.PageFooterBand2.Components.Clear();
            this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text39,
            this.Text49});
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text17,
            this.Text21,
            this.Text8,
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
            this.Text94});
            // Eleven of the fourteen cells match a caption of GroupHeaderBand1. Text95 (1 to 2.6
            // cm) and Text96 (2 to 6.9 cm) fall under the single caption Text94 (1 to 6.9 cm), and
            // Text44 is a 0.2 cm cell at 26.7 cm.
            this.Datasp_invTrazaOC_PE.Components.Clear();
            this.Datasp_invTrazaOC_PE.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            this.Text44,
            this.Text95,
            this.Text96,
            this.Text48});
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text27,
            this.Text28,
            this.Text30,
            this.Text45,
            this.Text51});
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
            this.GroupHeaderBand3,
            this.DataBand2,
            this.GroupFooterBand3,
            this.FooterBand3});
            this.PageHeaderBand2.Components.Clear();
            this.PageHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text98,
            this.Text99,
            this.Text100,
            this.Text101,
            this.Text102,
            this.Text103,
            this.Text104,
            this.Text105,
            this.Text106,
            this.Text107});
            this.PageFooterBand3.Components.Clear();
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text43,
            this.Text97});
            this.GroupHeaderBand3.Components.Clear();
            this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text108,
            this.Text109,
            this.Text110,
            this.Text111,
            this.Text112,
            this.Text113,
            this.Text114,
            this.Text115,
            this.Text116,
            this.Text117,
            this.Text118,
            this.Text119,
            this.Text120,
            this.Text121,
            this.Text122});
            this.DataBand2.Components.Clear();
            this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            this.Text135,
            this.Text136});
            this.GroupFooterBand3.Components.Clear();
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text137,
            this.Text138,
            this.Text139,
            this.Text140,
            this.Text141});
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text142,
            this.Text143,
            this.Text144,
            this.Text145,
            this.Text146});
            // ReportTitleBand1 and HeaderBand2 are the band kinds only Emitidos2 has. HeaderBand2
            // stands right before DataBand1, the band whose columns it names.
            this.Emitidos2.Components.Clear();
            this.Emitidos2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand1,
            this.GroupHeaderBand2,
            this.HeaderBand2,
            this.DataBand1,
            this.GroupFooterBand2,
            this.FooterBand2});
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text5,
            this.Text50});
            this.ReportTitleBand1.Components.Clear();
            this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text52,
            this.Text53,
            this.Text54,
            this.Text55,
            this.Text56,
            this.Text57,
            this.Text58,
            this.Text59,
            this.Text60,
            this.Text61});
            this.GroupHeaderBand2.Components.Clear();
            this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text62,
            this.Text63,
            this.Text64});
            this.HeaderBand2.Components.Clear();
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text65,
            this.Text66,
            this.Text67,
            this.Text68,
            this.Text69,
            this.Text70,
            this.Text72,
            this.Text74,
            this.Text75,
            this.Text89});
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text76,
            this.Text77,
            this.Text78,
            this.Text79,
            this.Text80,
            this.Text81,
            this.Text83,
            this.Text84,
            this.Text86,
            this.Text87,
            this.Text88,
            this.Text90,
            this.Text93});
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text91,
            this.Text92,
            this.Text71});
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text73,
            this.Text82,
            this.Text85});
            // The pages print in this order, each in full before the next. Pendientes and
            // Emitidos2 run Pendientes_Conditions and Emitidos2_Conditions on BeforePrint, as
            // wired in InitializeComponent.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Pendientes,
            this.Emitidos,
            this.Emitidos2});
            // The data bands find their source by name only, through DataSourceName. The string
            // sp_cotDespachosPendientes, used by Datasp_invTrazaOC_PE and DataBand1, must
            // therefore be the name this source is registered under.
            this.DataSources.Add(this.sp_Registro_Sel);
            this.DataSources.Add(this.DatosSucursal);
            this.DataSources.Add(this.conCtacte);
            this.DataSources.Add(this.priSucursales);
            this.DataSources.Add(this.sp_cotDespachosPendientes);
            this.DataSources.Add(this.venVendedores);
            this.DataSources.Add(this.ConAnalisis);
            this.DataSources.Add(this.ConUnidadNegocio);
            this.DataSources.Add(this.datosfiltro);
            // @fecini and @fecfin are added in that order with the same two numeric arguments, 31
            // and 0. Nothing clears them first, so each run of this method adds another pair.
            this.sp_cotDespachosPendientes.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0));
            this.sp_cotDespachosPendientes.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0));
            // ReportWordsToEnd__EndRender runs when rendering of the whole report ends; it is the
            // only handler this method sets on the report itself.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // All nine sources get their own Connecting handler, named Get plus the source name
            // plus _SqlCommand. The engine raises Connecting as it opens a source, before any of
            // its rows are read.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.conCtacte.Connecting += new System.EventHandler(this.GetconCtacte_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.sp_cotDespachosPendientes.Connecting += new System.EventHandler(this.Getsp_cotDespachosPendientes_SqlCommand);
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
            this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
            // The database is registered last, after the sources, their parameters and their
            // Connecting handlers, under the same name and alias. This method makes no reference
            // link from any source to it.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "", false));
        }
    }
}
