// The root of the report's setup, which the files of this folder lack (Report.cs calls it): it
// creates the data sources, page, bands and texts, subscribes each handler of the other files to
// its component, and declares the database and the query parameters the Connecting handlers fill
// in. Written from the declared fields and handlers. The original positions are not known: the
// detail page sets each caption over its value and the footer's sums under theirs, in one row of
// the page's width, the page headers put each label beside its value, and the summary's two texts
// stand side by side. ReportFile carries the report file name that the viewer's drill-down
// (FrmVisorStimulsoft) looks for: its lines are tagged "10@codsii@numinv", the document form of the
// sales-by-payment-method report.
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Builds the report's object tree: two 21 by 29.7 cm pages, each with a page header, a
        /// page footer, a header and a data band over sp_venInformeVentasFPago, whose texts get
        /// their values from handlers. Parents are set before the band lists are filled. Then the
        /// pages, the data sources, the eight query parameters, the Connecting handlers and the
        /// database are registered.
        /// </summary>
        private void InitializeComponent()
        {
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.sp_venInformeVentasFPago = new sp_venInformeVentasFPagoDataSource();
            this.CondicionPago = new CondicionPagoDataSource();
            this.Vendedores = new VendedoresDataSource();
            this.TipoDocto = new TipoDoctoDataSource();
            this.Cliente = new ClienteDataSource();
            this.NeedsCompiling = false;
            this.Text107_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text169_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text14_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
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
            this.ReportAlias = "VenVentasPorFormaPago";
            this.ReportName = "VenVentasPorFormaPago";
            this.ReportFile = "VenVentasPorFormaPago.mrt";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.DetalleSaldoDocumento = new Stimulsoft.Report.Components.StiPage();
            this.DetalleSaldoDocumento.Guid = "9607f71eab2d089431f0ff974195419f";
            this.DetalleSaldoDocumento.Name = "DetalleSaldoDocumento";
            this.DetalleSaldoDocumento.PageWidth = 21;
            this.DetalleSaldoDocumento.PageHeight = 29.7;
            this.DetalleSaldoDocumento.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.DetalleSaldoDocumento.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DetalleSaldoDocumento.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageHeaderBand4 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 2.5D);
            this.PageHeaderBand4.Name = "PageHeaderBand4";
            this.PageHeaderBand4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text40 = new Stimulsoft.Report.Components.StiText();
            this.Text40.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6D, 0.5D);
            this.Text40.Name = "Text40";
            this.Text40.Font = new System.Drawing.Font("Arial", 8F);
            this.Text40.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text40__GetValue);
            this.Text97 = new Stimulsoft.Report.Components.StiText();
            this.Text97.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0.5D, 2.8D, 0.5D);
            this.Text97.Name = "Text97";
            this.Text97.Font = new System.Drawing.Font("Arial", 8F);
            this.Text97.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text97__GetValue);
            this.Text98 = new Stimulsoft.Report.Components.StiText();
            this.Text98.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2D, 0.5D, 1.2D, 0.5D);
            this.Text98.Name = "Text98";
            this.Text98.Font = new System.Drawing.Font("Arial", 8F);
            this.Text98.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text98__GetValue);
            this.Text100 = new Stimulsoft.Report.Components.StiText();
            this.Text100.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15D, 0D, 4D, 0.5D);
            this.Text100.Name = "Text100";
            this.Text100.Font = new System.Drawing.Font("Arial", 8F);
            this.Text100.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text100__GetValue);
            this.Text101 = new Stimulsoft.Report.Components.StiText();
            this.Text101.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.4D, 0.5D, 2.8D, 0.5D);
            this.Text101.Name = "Text101";
            this.Text101.Font = new System.Drawing.Font("Arial", 8F);
            this.Text101.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text101__GetValue);
            this.Text102 = new Stimulsoft.Report.Components.StiText();
            this.Text102.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7D, 0.5D, 1.2D, 0.5D);
            this.Text102.Name = "Text102";
            this.Text102.Font = new System.Drawing.Font("Arial", 8F);
            this.Text102.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text102__GetValue);
            this.Text17 = new Stimulsoft.Report.Components.StiText();
            this.Text17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 2.6D, 0.5D);
            this.Text17.Name = "Text17";
            this.Text17.Font = new System.Drawing.Font("Arial", 8F);
            this.Text17.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text17__GetValue);
            this.Text18 = new Stimulsoft.Report.Components.StiText();
            this.Text18.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1D, 2.6D, 0.5D);
            this.Text18.Name = "Text18";
            this.Text18.Font = new System.Drawing.Font("Arial", 8F);
            this.Text18.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text18__GetValue);
            this.Text19 = new Stimulsoft.Report.Components.StiText();
            this.Text19.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 1D, 6.9D, 0.5D);
            this.Text19.Name = "Text19";
            this.Text19.Font = new System.Drawing.Font("Arial", 8F);
            this.Text19.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text19__GetValue);
            this.Text20 = new Stimulsoft.Report.Components.StiText();
            this.Text20.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.1D, 1D, 6.9D, 0.5D);
            this.Text20.Name = "Text20";
            this.Text20.Font = new System.Drawing.Font("Arial", 8F);
            this.Text20.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text20__GetValue);
            this.Text99 = new Stimulsoft.Report.Components.StiText();
            this.Text99.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9D, 0.5D);
            this.Text99.Name = "Text99";
            this.Text99.Font = new System.Drawing.Font("Arial", 8F);
            this.Text99.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text99__GetValue);
            this.Text22 = new Stimulsoft.Report.Components.StiText();
            this.Text22.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.5D, 2.6D, 0.5D);
            this.Text22.Name = "Text22";
            this.Text22.Font = new System.Drawing.Font("Arial", 8F);
            this.Text22.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text22__GetValue);
            this.Text23 = new Stimulsoft.Report.Components.StiText();
            this.Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 1.5D, 6.9D, 0.5D);
            this.Text23.Name = "Text23";
            this.Text23.Font = new System.Drawing.Font("Arial", 8F);
            this.Text23.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text23__GetValue);
            this.Text24 = new Stimulsoft.Report.Components.StiText();
            this.Text24.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1.5D, 2.6D, 0.5D);
            this.Text24.Name = "Text24";
            this.Text24.Font = new System.Drawing.Font("Arial", 8F);
            this.Text24.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text24__GetValue);
            this.Text25 = new Stimulsoft.Report.Components.StiText();
            this.Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.1D, 1.5D, 6.9D, 0.5D);
            this.Text25.Name = "Text25";
            this.Text25.Font = new System.Drawing.Font("Arial", 8F);
            this.Text25.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text25__GetValue);
            this.Text42 = new Stimulsoft.Report.Components.StiText();
            this.Text42.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2D, 2.6D, 0.5D);
            this.Text42.Name = "Text42";
            this.Text42.Font = new System.Drawing.Font("Arial", 8F);
            this.Text42.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text42__GetValue);
            this.Text43 = new Stimulsoft.Report.Components.StiText();
            this.Text43.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 2D, 6.9D, 0.5D);
            this.Text43.Name = "Text43";
            this.Text43.Font = new System.Drawing.Font("Arial", 8F);
            this.Text43.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text43__GetValue);
            this.PageFooterBand2 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.7D, 19D, 0.5D);
            this.PageFooterBand2.Name = "PageFooterBand2";
            this.PageFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text31 = new Stimulsoft.Report.Components.StiText();
            this.Text31.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text31.Name = "Text31";
            this.Text31.Font = new System.Drawing.Font("Arial", 8F);
            this.Text31.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text31__GetValue);
            this.Text39 = new Stimulsoft.Report.Components.StiText();
            this.Text39.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text39.Name = "Text39";
            this.Text39.Font = new System.Drawing.Font("Arial", 8F);
            this.Text39.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text39__GetValue);
            this.HeaderBand2 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.4D, 19D, 0.8D);
            this.HeaderBand2.Name = "HeaderBand2";
            this.HeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text71 = new Stimulsoft.Report.Components.StiText();
            this.Text71.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1.4D, 0.8D);
            this.Text71.Name = "Text71";
            this.Text71.Font = new System.Drawing.Font("Arial", 8F);
            this.Text71.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text71__GetValue);
            this.Text72 = new Stimulsoft.Report.Components.StiText();
            this.Text72.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 1.6D, 0.8D);
            this.Text72.Name = "Text72";
            this.Text72.Font = new System.Drawing.Font("Arial", 8F);
            this.Text72.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text72__GetValue);
            this.Text73 = new Stimulsoft.Report.Components.StiText();
            this.Text73.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.9D, 0D, 2.6D, 0.8D);
            this.Text73.Name = "Text73";
            this.Text73.Font = new System.Drawing.Font("Arial", 8F);
            this.Text73.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text73__GetValue);
            this.Text74 = new Stimulsoft.Report.Components.StiText();
            this.Text74.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3D, 0D, 2.6D, 0.8D);
            this.Text74.Name = "Text74";
            this.Text74.Font = new System.Drawing.Font("Arial", 8F);
            this.Text74.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text74__GetValue);
            this.Text75 = new Stimulsoft.Report.Components.StiText();
            this.Text75.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.4D, 0D, 1.6D, 0.8D);
            this.Text75.Name = "Text75";
            this.Text75.Font = new System.Drawing.Font("Arial", 8F);
            this.Text75.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text75__GetValue);
            this.Text58 = new Stimulsoft.Report.Components.StiText();
            this.Text58.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.2D, 0D, 1.7D, 0.8D);
            this.Text58.Name = "Text58";
            this.Text58.Font = new System.Drawing.Font("Arial", 8F);
            this.Text58.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text58__GetValue);
            this.Text162 = new Stimulsoft.Report.Components.StiText();
            this.Text162.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0D, 2.6D, 0.8D);
            this.Text162.Name = "Text162";
            this.Text162.Font = new System.Drawing.Font("Arial", 8F);
            this.Text162.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text162__GetValue);
            this.Text165 = new Stimulsoft.Report.Components.StiText();
            this.Text165.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 0D, 1.9D, 0.8D);
            this.Text165.Name = "Text165";
            this.Text165.Font = new System.Drawing.Font("Arial", 8F);
            this.Text165.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text165__GetValue);
            this.Text12 = new Stimulsoft.Report.Components.StiText();
            this.Text12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16D, 0D, 1.4D, 0.8D);
            this.Text12.Name = "Text12";
            this.Text12.Font = new System.Drawing.Font("Arial", 8F);
            this.Text12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text12__GetValue);
            this.Text15 = new Stimulsoft.Report.Components.StiText();
            this.Text15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.4D, 0D, 1.6D, 0.8D);
            this.Text15.Name = "Text15";
            this.Text15.Font = new System.Drawing.Font("Arial", 8F);
            this.Text15.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text15__GetValue);
            this.DataBand2 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.6D, 19D, 1D);
            this.DataBand2.Name = "DataBand2";
            this.DataBand2.DataSourceName = "sp_venInformeVentasFPago";
            this.DataBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand2.BeforePrint += new System.EventHandler(this.DataBand2_Conditions);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1.4D, 0.5D);
            this.Text1.Name = "Text1";
            this.Text1.Font = new System.Drawing.Font("Arial", 8F);
            this.Text1.GetTag += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text1__GetTag);
            this.Text1.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text1__GetValue);
            this.Text1.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text1__GetToolTip);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.4D, 0D, 1.6D, 1D);
            this.Text2.Name = "Text2";
            this.Text2.Font = new System.Drawing.Font("Arial", 8F);
            this.Text2.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text2__GetValue);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3D, 0D, 2.6D, 1D);
            this.Text3.Name = "Text3";
            this.Text3.Font = new System.Drawing.Font("Arial", 8F);
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            this.Text3.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text3__GetToolTip);
            this.Text5 = new Stimulsoft.Report.Components.StiText();
            this.Text5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.2D, 0D, 1.7D, 0.5D);
            this.Text5.Name = "Text5";
            this.Text5.Font = new System.Drawing.Font("Arial", 8F);
            this.Text5.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text5__GetValue);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.9D, 0D, 2.6D, 0.5D);
            this.Text6.Name = "Text6";
            this.Text6.Font = new System.Drawing.Font("Arial", 8F);
            this.Text6.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text6__GetValue);
            this.Text6.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text6__GetToolTip);
            this.Text7 = new Stimulsoft.Report.Components.StiText();
            this.Text7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 0D, 1.9D, 0.5D);
            this.Text7.Name = "Text7";
            this.Text7.Font = new System.Drawing.Font("Arial", 8F);
            this.Text7.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text7__GetValue);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0D, 2.6D, 0.5D);
            this.Text8.Name = "Text8";
            this.Text8.Font = new System.Drawing.Font("Arial", 8F);
            this.Text8.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text8__GetValue);
            this.Text8.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text8__GetToolTip);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 1.6D, 0.5D);
            this.Text4.Name = "Text4";
            this.Text4.Font = new System.Drawing.Font("Arial", 8F);
            this.Text4.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text4__GetValue);
            this.Text13 = new Stimulsoft.Report.Components.StiText();
            this.Text13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16D, 0D, 1.4D, 0.5D);
            this.Text13.Name = "Text13";
            this.Text13.Font = new System.Drawing.Font("Arial", 8F);
            this.Text13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text13__GetValue);
            this.Text16 = new Stimulsoft.Report.Components.StiText();
            this.Text16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.4D, 0D, 1.6D, 1D);
            this.Text16.Name = "Text16";
            this.Text16.Font = new System.Drawing.Font("Arial", 8F);
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            this.FooterBand1 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.8D, 19D, 0.5D);
            this.FooterBand1.Name = "FooterBand1";
            this.FooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text87 = new Stimulsoft.Report.Components.StiText();
            this.Text87.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3D, 0D, 2.6D, 0.5D);
            this.Text87.Name = "Text87";
            this.Text87.Font = new System.Drawing.Font("Arial", 8F);
            this.Text87.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text87__GetValue);
            this.Text107 = new Stimulsoft.Report.Components.StiText();
            this.Text107.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 1.6D, 0.5D);
            this.Text107.Name = "Text107";
            this.Text107.Font = new System.Drawing.Font("Arial", 8F);
            this.Text107.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text107__GetValue);
            this.Text169 = new Stimulsoft.Report.Components.StiText();
            this.Text169.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 0D, 1.9D, 0.5D);
            this.Text169.Name = "Text169";
            this.Text169.Font = new System.Drawing.Font("Arial", 8F);
            this.Text169.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text169__GetValue);
            this.Text14 = new Stimulsoft.Report.Components.StiText();
            this.Text14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16D, 0D, 1.4D, 0.5D);
            this.Text14.Name = "Text14";
            this.Text14.Font = new System.Drawing.Font("Arial", 8F);
            this.Text14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text14__GetValue);
            this.DetalleSaldoDoctoFinal = new Stimulsoft.Report.Components.StiPage();
            this.DetalleSaldoDoctoFinal.Guid = "3ecc2344255919da9a0569a37b4f03f4";
            this.DetalleSaldoDoctoFinal.Name = "DetalleSaldoDoctoFinal";
            this.DetalleSaldoDoctoFinal.PageWidth = 21;
            this.DetalleSaldoDoctoFinal.PageHeight = 29.7;
            this.DetalleSaldoDoctoFinal.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.DetalleSaldoDoctoFinal.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DetalleSaldoDoctoFinal.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageHeaderBand1 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 2.5D);
            this.PageHeaderBand1.Name = "PageHeaderBand1";
            this.PageHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text11 = new Stimulsoft.Report.Components.StiText();
            this.Text11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6D, 0.5D);
            this.Text11.Name = "Text11";
            this.Text11.Font = new System.Drawing.Font("Arial", 8F);
            this.Text11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text11__GetValue);
            this.Text21 = new Stimulsoft.Report.Components.StiText();
            this.Text21.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0.5D, 2.8D, 0.5D);
            this.Text21.Name = "Text21";
            this.Text21.Font = new System.Drawing.Font("Arial", 8F);
            this.Text21.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text21__GetValue);
            this.Text26 = new Stimulsoft.Report.Components.StiText();
            this.Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2D, 0.5D, 1.2D, 0.5D);
            this.Text26.Name = "Text26";
            this.Text26.Font = new System.Drawing.Font("Arial", 8F);
            this.Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
            this.Text27 = new Stimulsoft.Report.Components.StiText();
            this.Text27.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15D, 0D, 4D, 0.5D);
            this.Text27.Name = "Text27";
            this.Text27.Font = new System.Drawing.Font("Arial", 8F);
            this.Text27.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text27__GetValue);
            this.Text28 = new Stimulsoft.Report.Components.StiText();
            this.Text28.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.4D, 0.5D, 2.8D, 0.5D);
            this.Text28.Name = "Text28";
            this.Text28.Font = new System.Drawing.Font("Arial", 8F);
            this.Text28.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text28__GetValue);
            this.Text29 = new Stimulsoft.Report.Components.StiText();
            this.Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7D, 0.5D, 1.2D, 0.5D);
            this.Text29.Name = "Text29";
            this.Text29.Font = new System.Drawing.Font("Arial", 8F);
            this.Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
            this.Text35 = new Stimulsoft.Report.Components.StiText();
            this.Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9D, 0.5D);
            this.Text35.Name = "Text35";
            this.Text35.Font = new System.Drawing.Font("Arial", 8F);
            this.Text35.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text35__GetValue);
            this.Text30 = new Stimulsoft.Report.Components.StiText();
            this.Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 2.6D, 0.5D);
            this.Text30.Name = "Text30";
            this.Text30.Font = new System.Drawing.Font("Arial", 8F);
            this.Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
            this.Text32 = new Stimulsoft.Report.Components.StiText();
            this.Text32.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1D, 2.6D, 0.5D);
            this.Text32.Name = "Text32";
            this.Text32.Font = new System.Drawing.Font("Arial", 8F);
            this.Text32.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text32__GetValue);
            this.Text33 = new Stimulsoft.Report.Components.StiText();
            this.Text33.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 1D, 6.9D, 0.5D);
            this.Text33.Name = "Text33";
            this.Text33.Font = new System.Drawing.Font("Arial", 8F);
            this.Text33.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text33__GetValue);
            this.Text34 = new Stimulsoft.Report.Components.StiText();
            this.Text34.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.1D, 1D, 6.9D, 0.5D);
            this.Text34.Name = "Text34";
            this.Text34.Font = new System.Drawing.Font("Arial", 8F);
            this.Text34.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text34__GetValue);
            this.Text36 = new Stimulsoft.Report.Components.StiText();
            this.Text36.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.5D, 2.6D, 0.5D);
            this.Text36.Name = "Text36";
            this.Text36.Font = new System.Drawing.Font("Arial", 8F);
            this.Text36.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text36__GetValue);
            this.Text37 = new Stimulsoft.Report.Components.StiText();
            this.Text37.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 1.5D, 6.9D, 0.5D);
            this.Text37.Name = "Text37";
            this.Text37.Font = new System.Drawing.Font("Arial", 8F);
            this.Text37.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text37__GetValue);
            this.Text38 = new Stimulsoft.Report.Components.StiText();
            this.Text38.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1.5D, 2.6D, 0.5D);
            this.Text38.Name = "Text38";
            this.Text38.Font = new System.Drawing.Font("Arial", 8F);
            this.Text38.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text38__GetValue);
            this.Text41 = new Stimulsoft.Report.Components.StiText();
            this.Text41.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.1D, 1.5D, 6.9D, 0.5D);
            this.Text41.Name = "Text41";
            this.Text41.Font = new System.Drawing.Font("Arial", 8F);
            this.Text41.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text41__GetValue);
            this.Text47 = new Stimulsoft.Report.Components.StiText();
            this.Text47.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2D, 2.6D, 0.5D);
            this.Text47.Name = "Text47";
            this.Text47.Font = new System.Drawing.Font("Arial", 8F);
            this.Text47.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text47__GetValue);
            this.Text48 = new Stimulsoft.Report.Components.StiText();
            this.Text48.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 2D, 6.9D, 0.5D);
            this.Text48.Name = "Text48";
            this.Text48.Font = new System.Drawing.Font("Arial", 8F);
            this.Text48.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text48__GetValue);
            this.PageFooterBand1 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.7D, 19D, 0.5D);
            this.PageFooterBand1.Name = "PageFooterBand1";
            this.PageFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text9 = new Stimulsoft.Report.Components.StiText();
            this.Text9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text9.Name = "Text9";
            this.Text9.Font = new System.Drawing.Font("Arial", 8F);
            this.Text9.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text9__GetValue);
            this.Text10 = new Stimulsoft.Report.Components.StiText();
            this.Text10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text10.Name = "Text10";
            this.Text10.Font = new System.Drawing.Font("Arial", 8F);
            this.Text10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text10__GetValue);
            this.HeaderBand1 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.4D, 19D, 0.5D);
            this.HeaderBand1.Name = "HeaderBand1";
            this.HeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text44 = new Stimulsoft.Report.Components.StiText();
            this.Text44.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.5D);
            this.Text44.Name = "Text44";
            this.Text44.Font = new System.Drawing.Font("Arial", 8F);
            this.Text44.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text44__GetValue);
            this.DataBand3 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.1D, 19D, 0.5D);
            this.DataBand3.Name = "DataBand3";
            this.DataBand3.DataSourceName = "sp_venInformeVentasFPago";
            this.DataBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand3.BeforePrint += new System.EventHandler(this.DataBand3_Conditions);
            this.Text45 = new Stimulsoft.Report.Components.StiText();
            this.Text45.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text45.Name = "Text45";
            this.Text45.Font = new System.Drawing.Font("Arial", 8F);
            this.Text45.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text45__GetValue);
            this.Text46 = new Stimulsoft.Report.Components.StiText();
            this.Text46.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text46.Name = "Text46";
            this.Text46.Font = new System.Drawing.Font("Arial", 8F);
            this.Text46.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text46__GetValue);
            this.Text1_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text1.Interaction = this.Text1_Interaction;
            this.DetalleSaldoDocumento_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.DetalleSaldoDoctoFinal_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.DetalleSaldoDocumento.Report = this;
            this.PageHeaderBand4.Page = this.DetalleSaldoDocumento;
            this.PageHeaderBand4.Parent = this.DetalleSaldoDocumento;
            this.Text40.Page = this.DetalleSaldoDocumento;
            this.Text40.Parent = this.PageHeaderBand4;
            this.Text97.Page = this.DetalleSaldoDocumento;
            this.Text97.Parent = this.PageHeaderBand4;
            this.Text98.Page = this.DetalleSaldoDocumento;
            this.Text98.Parent = this.PageHeaderBand4;
            this.Text100.Page = this.DetalleSaldoDocumento;
            this.Text100.Parent = this.PageHeaderBand4;
            this.Text101.Page = this.DetalleSaldoDocumento;
            this.Text101.Parent = this.PageHeaderBand4;
            this.Text102.Page = this.DetalleSaldoDocumento;
            this.Text102.Parent = this.PageHeaderBand4;
            this.Text17.Page = this.DetalleSaldoDocumento;
            this.Text17.Parent = this.PageHeaderBand4;
            this.Text18.Page = this.DetalleSaldoDocumento;
            this.Text18.Parent = this.PageHeaderBand4;
            this.Text19.Page = this.DetalleSaldoDocumento;
            this.Text19.Parent = this.PageHeaderBand4;
            this.Text20.Page = this.DetalleSaldoDocumento;
            this.Text20.Parent = this.PageHeaderBand4;
            this.Text99.Page = this.DetalleSaldoDocumento;
            this.Text99.Parent = this.PageHeaderBand4;
            this.Text22.Page = this.DetalleSaldoDocumento;
            this.Text22.Parent = this.PageHeaderBand4;
            this.Text23.Page = this.DetalleSaldoDocumento;
            this.Text23.Parent = this.PageHeaderBand4;
            this.Text24.Page = this.DetalleSaldoDocumento;
            this.Text24.Parent = this.PageHeaderBand4;
            this.Text25.Page = this.DetalleSaldoDocumento;
            this.Text25.Parent = this.PageHeaderBand4;
            this.Text42.Page = this.DetalleSaldoDocumento;
            this.Text42.Parent = this.PageHeaderBand4;
            this.Text43.Page = this.DetalleSaldoDocumento;
            this.Text43.Parent = this.PageHeaderBand4;
            this.PageFooterBand2.Page = this.DetalleSaldoDocumento;
            this.PageFooterBand2.Parent = this.DetalleSaldoDocumento;
            this.Text31.Page = this.DetalleSaldoDocumento;
            this.Text31.Parent = this.PageFooterBand2;
            this.Text39.Page = this.DetalleSaldoDocumento;
            this.Text39.Parent = this.PageFooterBand2;
            this.HeaderBand2.Page = this.DetalleSaldoDocumento;
            this.HeaderBand2.Parent = this.DetalleSaldoDocumento;
            this.Text71.Page = this.DetalleSaldoDocumento;
            this.Text71.Parent = this.HeaderBand2;
            this.Text72.Page = this.DetalleSaldoDocumento;
            this.Text72.Parent = this.HeaderBand2;
            this.Text73.Page = this.DetalleSaldoDocumento;
            this.Text73.Parent = this.HeaderBand2;
            this.Text74.Page = this.DetalleSaldoDocumento;
            this.Text74.Parent = this.HeaderBand2;
            this.Text75.Page = this.DetalleSaldoDocumento;
            this.Text75.Parent = this.HeaderBand2;
            this.Text58.Page = this.DetalleSaldoDocumento;
            this.Text58.Parent = this.HeaderBand2;
            this.Text162.Page = this.DetalleSaldoDocumento;
            this.Text162.Parent = this.HeaderBand2;
            this.Text165.Page = this.DetalleSaldoDocumento;
            this.Text165.Parent = this.HeaderBand2;
            this.Text12.Page = this.DetalleSaldoDocumento;
            this.Text12.Parent = this.HeaderBand2;
            this.Text15.Page = this.DetalleSaldoDocumento;
            this.Text15.Parent = this.HeaderBand2;
            this.DataBand2.Page = this.DetalleSaldoDocumento;
            this.DataBand2.Parent = this.DetalleSaldoDocumento;
            this.Text1.Page = this.DetalleSaldoDocumento;
            this.Text1.Parent = this.DataBand2;
            this.Text2.Page = this.DetalleSaldoDocumento;
            this.Text2.Parent = this.DataBand2;
            this.Text3.Page = this.DetalleSaldoDocumento;
            this.Text3.Parent = this.DataBand2;
            this.Text5.Page = this.DetalleSaldoDocumento;
            this.Text5.Parent = this.DataBand2;
            this.Text6.Page = this.DetalleSaldoDocumento;
            this.Text6.Parent = this.DataBand2;
            this.Text7.Page = this.DetalleSaldoDocumento;
            this.Text7.Parent = this.DataBand2;
            this.Text8.Page = this.DetalleSaldoDocumento;
            this.Text8.Parent = this.DataBand2;
            this.Text4.Page = this.DetalleSaldoDocumento;
            this.Text4.Parent = this.DataBand2;
            this.Text13.Page = this.DetalleSaldoDocumento;
            this.Text13.Parent = this.DataBand2;
            this.Text16.Page = this.DetalleSaldoDocumento;
            this.Text16.Parent = this.DataBand2;
            this.FooterBand1.Page = this.DetalleSaldoDocumento;
            this.FooterBand1.Parent = this.DetalleSaldoDocumento;
            this.Text87.Page = this.DetalleSaldoDocumento;
            this.Text87.Parent = this.FooterBand1;
            this.Text107.Page = this.DetalleSaldoDocumento;
            this.Text107.Parent = this.FooterBand1;
            this.Text169.Page = this.DetalleSaldoDocumento;
            this.Text169.Parent = this.FooterBand1;
            this.Text14.Page = this.DetalleSaldoDocumento;
            this.Text14.Parent = this.FooterBand1;
            this.DetalleSaldoDoctoFinal.Report = this;
            this.PageHeaderBand1.Page = this.DetalleSaldoDoctoFinal;
            this.PageHeaderBand1.Parent = this.DetalleSaldoDoctoFinal;
            this.Text11.Page = this.DetalleSaldoDoctoFinal;
            this.Text11.Parent = this.PageHeaderBand1;
            this.Text21.Page = this.DetalleSaldoDoctoFinal;
            this.Text21.Parent = this.PageHeaderBand1;
            this.Text26.Page = this.DetalleSaldoDoctoFinal;
            this.Text26.Parent = this.PageHeaderBand1;
            this.Text27.Page = this.DetalleSaldoDoctoFinal;
            this.Text27.Parent = this.PageHeaderBand1;
            this.Text28.Page = this.DetalleSaldoDoctoFinal;
            this.Text28.Parent = this.PageHeaderBand1;
            this.Text29.Page = this.DetalleSaldoDoctoFinal;
            this.Text29.Parent = this.PageHeaderBand1;
            this.Text35.Page = this.DetalleSaldoDoctoFinal;
            this.Text35.Parent = this.PageHeaderBand1;
            this.Text30.Page = this.DetalleSaldoDoctoFinal;
            this.Text30.Parent = this.PageHeaderBand1;
            this.Text32.Page = this.DetalleSaldoDoctoFinal;
            this.Text32.Parent = this.PageHeaderBand1;
            this.Text33.Page = this.DetalleSaldoDoctoFinal;
            this.Text33.Parent = this.PageHeaderBand1;
            this.Text34.Page = this.DetalleSaldoDoctoFinal;
            this.Text34.Parent = this.PageHeaderBand1;
            this.Text36.Page = this.DetalleSaldoDoctoFinal;
            this.Text36.Parent = this.PageHeaderBand1;
            this.Text37.Page = this.DetalleSaldoDoctoFinal;
            this.Text37.Parent = this.PageHeaderBand1;
            this.Text38.Page = this.DetalleSaldoDoctoFinal;
            this.Text38.Parent = this.PageHeaderBand1;
            this.Text41.Page = this.DetalleSaldoDoctoFinal;
            this.Text41.Parent = this.PageHeaderBand1;
            this.Text47.Page = this.DetalleSaldoDoctoFinal;
            this.Text47.Parent = this.PageHeaderBand1;
            this.Text48.Page = this.DetalleSaldoDoctoFinal;
            this.Text48.Parent = this.PageHeaderBand1;
            this.PageFooterBand1.Page = this.DetalleSaldoDoctoFinal;
            this.PageFooterBand1.Parent = this.DetalleSaldoDoctoFinal;
            this.Text9.Page = this.DetalleSaldoDoctoFinal;
            this.Text9.Parent = this.PageFooterBand1;
            this.Text10.Page = this.DetalleSaldoDoctoFinal;
            this.Text10.Parent = this.PageFooterBand1;
            this.HeaderBand1.Page = this.DetalleSaldoDoctoFinal;
            this.HeaderBand1.Parent = this.DetalleSaldoDoctoFinal;
            this.Text44.Page = this.DetalleSaldoDoctoFinal;
            this.Text44.Parent = this.HeaderBand1;
            this.DataBand3.Page = this.DetalleSaldoDoctoFinal;
            this.DataBand3.Parent = this.DetalleSaldoDoctoFinal;
            this.Text45.Page = this.DetalleSaldoDoctoFinal;
            this.Text45.Parent = this.DataBand3;
            this.Text46.Page = this.DetalleSaldoDoctoFinal;
            this.Text46.Parent = this.DataBand3;
            this.DetalleSaldoDocumento.Components.Clear();
            this.DetalleSaldoDocumento.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand4,
            this.PageFooterBand2,
            this.HeaderBand2,
            this.DataBand2,
            this.FooterBand1});
            this.PageHeaderBand4.Components.Clear();
            this.PageHeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text40,
            this.Text97,
            this.Text98,
            this.Text100,
            this.Text101,
            this.Text102,
            this.Text17,
            this.Text18,
            this.Text19,
            this.Text20,
            this.Text99,
            this.Text22,
            this.Text23,
            this.Text24,
            this.Text25,
            this.Text42,
            this.Text43});
            this.PageFooterBand2.Components.Clear();
            this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text31,
            this.Text39});
            this.HeaderBand2.Components.Clear();
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text71,
            this.Text72,
            this.Text73,
            this.Text74,
            this.Text75,
            this.Text58,
            this.Text162,
            this.Text165,
            this.Text12,
            this.Text15});
            this.DataBand2.Components.Clear();
            this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text2,
            this.Text3,
            this.Text5,
            this.Text6,
            this.Text7,
            this.Text8,
            this.Text4,
            this.Text13,
            this.Text16});
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text87,
            this.Text107,
            this.Text169,
            this.Text14});
            this.DetalleSaldoDoctoFinal.Components.Clear();
            this.DetalleSaldoDoctoFinal.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand1,
            this.PageFooterBand1,
            this.HeaderBand1,
            this.DataBand3});
            this.PageHeaderBand1.Components.Clear();
            this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text11,
            this.Text21,
            this.Text26,
            this.Text27,
            this.Text28,
            this.Text29,
            this.Text35,
            this.Text30,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text36,
            this.Text37,
            this.Text38,
            this.Text41,
            this.Text47,
            this.Text48});
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text9,
            this.Text10});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text44});
            this.DataBand3.Components.Clear();
            this.DataBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text45,
            this.Text46});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.DetalleSaldoDocumento,
            this.DetalleSaldoDoctoFinal});
            this.DataSources.Add(this.sp_Registro_Sel);
            this.DataSources.Add(this.sp_venInformeVentasFPago);
            this.DataSources.Add(this.CondicionPago);
            this.DataSources.Add(this.Vendedores);
            this.DataSources.Add(this.TipoDocto);
            this.DataSources.Add(this.Cliente);
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@rut", 8, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@tipodoc", 8, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@formaPagDoc", 8, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedor", 8, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@condicion", 8, 0));
            this.sp_venInformeVentasFPago.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@condPag", 8, 0));
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.sp_venInformeVentasFPago.Connecting += new System.EventHandler(this.Getsp_venInformeVentasFPago_SqlCommand);
            this.CondicionPago.Connecting += new System.EventHandler(this.GetCondicionPago_SqlCommand);
            this.Vendedores.Connecting += new System.EventHandler(this.GetVendedores_SqlCommand);
            this.TipoDocto.Connecting += new System.EventHandler(this.GetTipoDocto_SqlCommand);
            this.Cliente.Connecting += new System.EventHandler(this.GetCliente_SqlCommand);
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONPELVINEX", "CONECCIONPELVINEX", "", false));
        }
    }
}
