// The root of the report's setup, which the files of this folder lack (Report.cs calls it): it
// creates the data sources, totals, pages, bands and texts, subscribes each handler of the other
// files to its component, and declares the query parameters the Connecting handlers fill in.
// Written from the declared fields and handlers. The original positions are not known: each page
// sets its columns on one grid, a month's caption, its amounts and its sum at the same x and width,
// in two rows of eight as the fourteen do not fit the page's width in one, and the title's labels
// beside their values. Nothing in the folder or in the program names the report; its name follows
// its source and titles (accumulated sales by year and seller, the program's FrmVentasAcumuladasAños).
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Builds two A4 pages, each with title, header, data and footer bands whose data band
        /// reads sp_venVentasAcumuladas, wires each text to its GetValue handler, then registers
        /// seven data sources, declaring parameters on two. Bands span 21 − 2×1 cm margins = 19 cm,
        /// so eight 2.375 cm columns fill one row exactly.
        /// </summary>
        private void InitializeComponent()
        {
            this.sp_venVentasAcumuladas = new sp_venVentasAcumuladasDataSource();
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.meses = new mesesDataSource();
            this.UniNegocios = new UniNegociosDataSource();
            this.Sucursales = new SucursalesDataSource();
            this.Analisis = new AnalisisDataSource();
            this.clientes = new clientesDataSource();
            this.NeedsCompiling = false;
            this.Text82_Min = new Stimulsoft.Report.Dictionary.StiMinDecimalFunctionService();
            this.Text65_Max = new Stimulsoft.Report.Dictionary.StiMaxDecimalFunctionService();
            this.Text30_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text97_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text98_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text99_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text100_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text101_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text102_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text103_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text104_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text105_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text106_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text107_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text108_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text109_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReportAlias = "VenVentasAcumuladas";
            this.ReportName = "VenVentasAcumuladas";
            this.ReportFile = "VenVentasAcumuladas.mrt";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Por_Años = new Stimulsoft.Report.Components.StiPage();
            this.Por_Años.Guid = "7780813f56ec9e482ef3ddab19643b31";
            this.Por_Años.Name = "Por_Años";
            this.Por_Años.PageWidth = 21;
            this.Por_Años.PageHeight = 29.7;
            this.Por_Años.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Por_Años.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Por_Años.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Por_Años.BeforePrint += new System.EventHandler(this.Por_Años_Conditions);
            this.ReportTitleBand1 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 2.5D);
            this.ReportTitleBand1.Name = "ReportTitleBand1";
            this.ReportTitleBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.5D, 0D, 3.5D, 0.5D);
            this.Text1.Name = "Text1";
            this.Text1.Font = new System.Drawing.Font("Arial", 8F);
            this.Text1.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text1__GetValue);
            this.Text27 = new Stimulsoft.Report.Components.StiText();
            this.Text27.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 7D, 1D);
            this.Text27.Name = "Text27";
            this.Text27.Font = new System.Drawing.Font("Arial", 8F);
            this.Text27.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text27__GetValue);
            this.Text83 = new Stimulsoft.Report.Components.StiText();
            this.Text83.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 1.8D, 0.5D);
            this.Text83.Name = "Text83";
            this.Text83.Font = new System.Drawing.Font("Arial", 8F);
            this.Text83.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text83__GetValue);
            this.Text84 = new Stimulsoft.Report.Components.StiText();
            this.Text84.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1D, 1.8D, 0.5D);
            this.Text84.Name = "Text84";
            this.Text84.Font = new System.Drawing.Font("Arial", 8F);
            this.Text84.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text84__GetValue);
            this.Text85 = new Stimulsoft.Report.Components.StiText();
            this.Text85.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.5D, 1.8D, 0.5D);
            this.Text85.Name = "Text85";
            this.Text85.Font = new System.Drawing.Font("Arial", 8F);
            this.Text85.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text85__GetValue);
            this.Text86 = new Stimulsoft.Report.Components.StiText();
            this.Text86.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1.5D, 1.8D, 0.5D);
            this.Text86.Name = "Text86";
            this.Text86.Font = new System.Drawing.Font("Arial", 8F);
            this.Text86.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text86__GetValue);
            this.Text87 = new Stimulsoft.Report.Components.StiText();
            this.Text87.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 1D, 7.3D, 0.5D);
            this.Text87.Name = "Text87";
            this.Text87.Font = new System.Drawing.Font("Arial", 8F);
            this.Text87.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text87__GetValue);
            this.Text88 = new Stimulsoft.Report.Components.StiText();
            this.Text88.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 1D, 7.5D, 0.5D);
            this.Text88.Name = "Text88";
            this.Text88.Font = new System.Drawing.Font("Arial", 8F);
            this.Text88.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text88__GetValue);
            this.Text89 = new Stimulsoft.Report.Components.StiText();
            this.Text89.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 1.5D, 7.3D, 0.5D);
            this.Text89.Name = "Text89";
            this.Text89.Font = new System.Drawing.Font("Arial", 8F);
            this.Text89.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text89__GetValue);
            this.Text90 = new Stimulsoft.Report.Components.StiText();
            this.Text90.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 1.5D, 7.5D, 0.5D);
            this.Text90.Name = "Text90";
            this.Text90.Font = new System.Drawing.Font("Arial", 8F);
            this.Text90.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text90__GetValue);
            this.Text91 = new Stimulsoft.Report.Components.StiText();
            this.Text91.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 1D, 0.2D, 0.5D);
            this.Text91.Name = "Text91";
            this.Text91.Font = new System.Drawing.Font("Arial", 8F);
            this.Text91.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text91__GetValue);
            this.Text92 = new Stimulsoft.Report.Components.StiText();
            this.Text92.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 1D, 0.2D, 0.5D);
            this.Text92.Name = "Text92";
            this.Text92.Font = new System.Drawing.Font("Arial", 8F);
            this.Text92.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text92__GetValue);
            this.Text93 = new Stimulsoft.Report.Components.StiText();
            this.Text93.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 1.5D, 0.2D, 0.5D);
            this.Text93.Name = "Text93";
            this.Text93.Font = new System.Drawing.Font("Arial", 8F);
            this.Text93.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text93__GetValue);
            this.Text94 = new Stimulsoft.Report.Components.StiText();
            this.Text94.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 1.5D, 0.2D, 0.5D);
            this.Text94.Name = "Text94";
            this.Text94.Font = new System.Drawing.Font("Arial", 8F);
            this.Text94.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text94__GetValue);
            this.Text81 = new Stimulsoft.Report.Components.StiText();
            this.Text81.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2D, 1.8D, 0.5D);
            this.Text81.Name = "Text81";
            this.Text81.Font = new System.Drawing.Font("Arial", 8F);
            this.Text81.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text81__GetValue);
            this.Text82 = new Stimulsoft.Report.Components.StiText();
            this.Text82.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 2D, 1.2D, 0.5D);
            this.Text82.Name = "Text82";
            this.Text82.Font = new System.Drawing.Font("Arial", 8F);
            this.Text82.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text82__GetValue);
            this.Text95 = new Stimulsoft.Report.Components.StiText();
            this.Text95.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 2D, 0.2D, 0.5D);
            this.Text95.Name = "Text95";
            this.Text95.Font = new System.Drawing.Font("Arial", 8F);
            this.Text95.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text95__GetValue);
            this.Text32 = new Stimulsoft.Report.Components.StiText();
            this.Text32.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.5D, 0D, 7.5D, 0.5D);
            this.Text32.Name = "Text32";
            this.Text32.Font = new System.Drawing.Font("Arial", 8F);
            this.Text32.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text32__GetValue);
            this.Text63 = new Stimulsoft.Report.Components.StiText();
            this.Text63.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.4D, 2D, 1.2D, 0.5D);
            this.Text63.Name = "Text63";
            this.Text63.Font = new System.Drawing.Font("Arial", 8F);
            this.Text63.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text63__GetValue);
            this.Text65 = new Stimulsoft.Report.Components.StiText();
            this.Text65.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.6D, 2D, 1.2D, 0.5D);
            this.Text65.Name = "Text65";
            this.Text65.Font = new System.Drawing.Font("Arial", 8F);
            this.Text65.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text65__GetValue);
            this.HeaderBand1 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.7D, 19D, 1D);
            this.HeaderBand1.Name = "HeaderBand1";
            this.HeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text5 = new Stimulsoft.Report.Components.StiText();
            this.Text5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text5.Name = "Text5";
            this.Text5.Font = new System.Drawing.Font("Arial", 8F);
            this.Text5.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text5__GetValue);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text6.Name = "Text6";
            this.Text6.Font = new System.Drawing.Font("Arial", 8F);
            this.Text6.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text6__GetValue);
            this.Text7 = new Stimulsoft.Report.Components.StiText();
            this.Text7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text7.Name = "Text7";
            this.Text7.Font = new System.Drawing.Font("Arial", 8F);
            this.Text7.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text7__GetValue);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text8.Name = "Text8";
            this.Text8.Font = new System.Drawing.Font("Arial", 8F);
            this.Text8.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text8__GetValue);
            this.Text9 = new Stimulsoft.Report.Components.StiText();
            this.Text9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text9.Name = "Text9";
            this.Text9.Font = new System.Drawing.Font("Arial", 8F);
            this.Text9.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text9__GetValue);
            this.Text10 = new Stimulsoft.Report.Components.StiText();
            this.Text10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text10.Name = "Text10";
            this.Text10.Font = new System.Drawing.Font("Arial", 8F);
            this.Text10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text10__GetValue);
            this.Text11 = new Stimulsoft.Report.Components.StiText();
            this.Text11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text11.Name = "Text11";
            this.Text11.Font = new System.Drawing.Font("Arial", 8F);
            this.Text11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text11__GetValue);
            this.Text12 = new Stimulsoft.Report.Components.StiText();
            this.Text12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text12.Name = "Text12";
            this.Text12.Font = new System.Drawing.Font("Arial", 8F);
            this.Text12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text12__GetValue);
            this.Text13 = new Stimulsoft.Report.Components.StiText();
            this.Text13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text13.Name = "Text13";
            this.Text13.Font = new System.Drawing.Font("Arial", 8F);
            this.Text13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text13__GetValue);
            this.Text14 = new Stimulsoft.Report.Components.StiText();
            this.Text14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text14.Name = "Text14";
            this.Text14.Font = new System.Drawing.Font("Arial", 8F);
            this.Text14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text14__GetValue);
            this.Text15 = new Stimulsoft.Report.Components.StiText();
            this.Text15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text15.Name = "Text15";
            this.Text15.Font = new System.Drawing.Font("Arial", 8F);
            this.Text15.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text15__GetValue);
            this.Text16 = new Stimulsoft.Report.Components.StiText();
            this.Text16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text16.Name = "Text16";
            this.Text16.Font = new System.Drawing.Font("Arial", 8F);
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            this.Text17 = new Stimulsoft.Report.Components.StiText();
            this.Text17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text17.Name = "Text17";
            this.Text17.Font = new System.Drawing.Font("Arial", 8F);
            this.Text17.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text17__GetValue);
            this.Text28 = new Stimulsoft.Report.Components.StiText();
            this.Text28.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text28.Name = "Text28";
            this.Text28.Font = new System.Drawing.Font("Arial", 8F);
            this.Text28.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text28__GetValue);
            this.Datasp_venVentasAcumuladas = new Stimulsoft.Report.Components.StiDataBand();
            this.Datasp_venVentasAcumuladas.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.9D, 19D, 1D);
            this.Datasp_venVentasAcumuladas.Name = "Datasp_venVentasAcumuladas";
            this.Datasp_venVentasAcumuladas.DataSourceName = "sp_venVentasAcumuladas";
            this.Datasp_venVentasAcumuladas.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_venVentasAcumuladas.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Datasp_venVentasAcumuladas.BeginRender += new System.EventHandler(this.Datasp_venVentasAcumuladas__BeginRender);
            this.Datasp_venVentasAcumuladas.EndRender += new System.EventHandler(this.Datasp_venVentasAcumuladas__EndRender);
            this.Datasp_venVentasAcumuladas.Rendering += new System.EventHandler(this.Datasp_venVentasAcumuladas__Rendering);
            this.Datasp_venVentasAcumuladas_periodo = new Stimulsoft.Report.Components.StiText();
            this.Datasp_venVentasAcumuladas_periodo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Datasp_venVentasAcumuladas_periodo.Name = "Datasp_venVentasAcumuladas_periodo";
            this.Datasp_venVentasAcumuladas_periodo.Font = new System.Drawing.Font("Arial", 8F);
            this.Datasp_venVentasAcumuladas_periodo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Datasp_venVentasAcumuladas_periodo__GetValue);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text2.Name = "Text2";
            this.Text2.Font = new System.Drawing.Font("Arial", 8F);
            this.Text2.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text2__GetValue);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text3.Name = "Text3";
            this.Text3.Font = new System.Drawing.Font("Arial", 8F);
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text4.Name = "Text4";
            this.Text4.Font = new System.Drawing.Font("Arial", 8F);
            this.Text4.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text4__GetValue);
            this.Text18 = new Stimulsoft.Report.Components.StiText();
            this.Text18.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text18.Name = "Text18";
            this.Text18.Font = new System.Drawing.Font("Arial", 8F);
            this.Text18.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text18__GetValue);
            this.Text19 = new Stimulsoft.Report.Components.StiText();
            this.Text19.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text19.Name = "Text19";
            this.Text19.Font = new System.Drawing.Font("Arial", 8F);
            this.Text19.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text19__GetValue);
            this.Text20 = new Stimulsoft.Report.Components.StiText();
            this.Text20.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text20.Name = "Text20";
            this.Text20.Font = new System.Drawing.Font("Arial", 8F);
            this.Text20.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text20__GetValue);
            this.Text21 = new Stimulsoft.Report.Components.StiText();
            this.Text21.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text21.Name = "Text21";
            this.Text21.Font = new System.Drawing.Font("Arial", 8F);
            this.Text21.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text21__GetValue);
            this.Text22 = new Stimulsoft.Report.Components.StiText();
            this.Text22.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text22.Name = "Text22";
            this.Text22.Font = new System.Drawing.Font("Arial", 8F);
            this.Text22.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text22__GetValue);
            this.Text23 = new Stimulsoft.Report.Components.StiText();
            this.Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text23.Name = "Text23";
            this.Text23.Font = new System.Drawing.Font("Arial", 8F);
            this.Text23.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text23__GetValue);
            this.Text24 = new Stimulsoft.Report.Components.StiText();
            this.Text24.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text24.Name = "Text24";
            this.Text24.Font = new System.Drawing.Font("Arial", 8F);
            this.Text24.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text24__GetValue);
            this.Text25 = new Stimulsoft.Report.Components.StiText();
            this.Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text25.Name = "Text25";
            this.Text25.Font = new System.Drawing.Font("Arial", 8F);
            this.Text25.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text25__GetValue);
            this.Text26 = new Stimulsoft.Report.Components.StiText();
            this.Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text26.Name = "Text26";
            this.Text26.Font = new System.Drawing.Font("Arial", 8F);
            this.Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
            this.Text29 = new Stimulsoft.Report.Components.StiText();
            this.Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text29.Name = "Text29";
            this.Text29.Font = new System.Drawing.Font("Arial", 8F);
            this.Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
            this.FooterBand1 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.1D, 19D, 1D);
            this.FooterBand1.Name = "FooterBand1";
            this.FooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text30 = new Stimulsoft.Report.Components.StiText();
            this.Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text30.Name = "Text30";
            this.Text30.Font = new System.Drawing.Font("Arial", 8F);
            this.Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
            this.Text31 = new Stimulsoft.Report.Components.StiText();
            this.Text31.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text31.Name = "Text31";
            this.Text31.Font = new System.Drawing.Font("Arial", 8F);
            this.Text31.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text31__GetValue);
            this.HorizontalLinePrimitive1 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            this.HorizontalLinePrimitive1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.0254D);
            this.HorizontalLinePrimitive1.Name = "HorizontalLinePrimitive1";
            this.HorizontalLinePrimitive1.Color = System.Drawing.Color.Black;
            this.Por_Vendedor = new Stimulsoft.Report.Components.StiPage();
            this.Por_Vendedor.Guid = "7a6f5a2517c3292ae0a0fdbe45e98d10";
            this.Por_Vendedor.Name = "Por_Vendedor";
            this.Por_Vendedor.PageWidth = 21;
            this.Por_Vendedor.PageHeight = 29.7;
            this.Por_Vendedor.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Por_Vendedor.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Por_Vendedor.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Por_Vendedor.BeforePrint += new System.EventHandler(this.Por_Vendedor_Conditions);
            this.ReportTitleBand2 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 2.5D);
            this.ReportTitleBand2.Name = "ReportTitleBand2";
            this.ReportTitleBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text33 = new Stimulsoft.Report.Components.StiText();
            this.Text33.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.5D, 0D, 3.5D, 0.5D);
            this.Text33.Name = "Text33";
            this.Text33.Font = new System.Drawing.Font("Arial", 8F);
            this.Text33.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text33__GetValue);
            this.Text34 = new Stimulsoft.Report.Components.StiText();
            this.Text34.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 7D, 1D);
            this.Text34.Name = "Text34";
            this.Text34.Font = new System.Drawing.Font("Arial", 8F);
            this.Text34.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text34__GetValue);
            this.Text66 = new Stimulsoft.Report.Components.StiText();
            this.Text66.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2D, 1.8D, 0.5D);
            this.Text66.Name = "Text66";
            this.Text66.Font = new System.Drawing.Font("Arial", 8F);
            this.Text66.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text66__GetValue);
            this.Text68 = new Stimulsoft.Report.Components.StiText();
            this.Text68.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 1.8D, 0.5D);
            this.Text68.Name = "Text68";
            this.Text68.Font = new System.Drawing.Font("Arial", 8F);
            this.Text68.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text68__GetValue);
            this.Text69 = new Stimulsoft.Report.Components.StiText();
            this.Text69.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1D, 1.8D, 0.5D);
            this.Text69.Name = "Text69";
            this.Text69.Font = new System.Drawing.Font("Arial", 8F);
            this.Text69.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text69__GetValue);
            this.Text70 = new Stimulsoft.Report.Components.StiText();
            this.Text70.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.5D, 1.8D, 0.5D);
            this.Text70.Name = "Text70";
            this.Text70.Font = new System.Drawing.Font("Arial", 8F);
            this.Text70.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text70__GetValue);
            this.Text71 = new Stimulsoft.Report.Components.StiText();
            this.Text71.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 1.5D, 1.8D, 0.5D);
            this.Text71.Name = "Text71";
            this.Text71.Font = new System.Drawing.Font("Arial", 8F);
            this.Text71.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text71__GetValue);
            this.Text72 = new Stimulsoft.Report.Components.StiText();
            this.Text72.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 1D, 7.3D, 0.5D);
            this.Text72.Name = "Text72";
            this.Text72.Font = new System.Drawing.Font("Arial", 8F);
            this.Text72.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text72__GetValue);
            this.Text73 = new Stimulsoft.Report.Components.StiText();
            this.Text73.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 1D, 7.5D, 0.5D);
            this.Text73.Name = "Text73";
            this.Text73.Font = new System.Drawing.Font("Arial", 8F);
            this.Text73.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text73__GetValue);
            this.Text74 = new Stimulsoft.Report.Components.StiText();
            this.Text74.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 1.5D, 7.3D, 0.5D);
            this.Text74.Name = "Text74";
            this.Text74.Font = new System.Drawing.Font("Arial", 8F);
            this.Text74.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text74__GetValue);
            this.Text75 = new Stimulsoft.Report.Components.StiText();
            this.Text75.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.5D, 1.5D, 7.5D, 0.5D);
            this.Text75.Name = "Text75";
            this.Text75.Font = new System.Drawing.Font("Arial", 8F);
            this.Text75.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text75__GetValue);
            this.Text76 = new Stimulsoft.Report.Components.StiText();
            this.Text76.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 2D, 0.2D, 0.5D);
            this.Text76.Name = "Text76";
            this.Text76.Font = new System.Drawing.Font("Arial", 8F);
            this.Text76.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text76__GetValue);
            this.Text77 = new Stimulsoft.Report.Components.StiText();
            this.Text77.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 1D, 0.2D, 0.5D);
            this.Text77.Name = "Text77";
            this.Text77.Font = new System.Drawing.Font("Arial", 8F);
            this.Text77.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text77__GetValue);
            this.Text78 = new Stimulsoft.Report.Components.StiText();
            this.Text78.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 1D, 0.2D, 0.5D);
            this.Text78.Name = "Text78";
            this.Text78.Font = new System.Drawing.Font("Arial", 8F);
            this.Text78.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text78__GetValue);
            this.Text79 = new Stimulsoft.Report.Components.StiText();
            this.Text79.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8D, 1.5D, 0.2D, 0.5D);
            this.Text79.Name = "Text79";
            this.Text79.Font = new System.Drawing.Font("Arial", 8F);
            this.Text79.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text79__GetValue);
            this.Text80 = new Stimulsoft.Report.Components.StiText();
            this.Text80.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 1.5D, 0.2D, 0.5D);
            this.Text80.Name = "Text80";
            this.Text80.Font = new System.Drawing.Font("Arial", 8F);
            this.Text80.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text80__GetValue);
            this.Text35 = new Stimulsoft.Report.Components.StiText();
            this.Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.5D, 0D, 7.5D, 0.5D);
            this.Text35.Name = "Text35";
            this.Text35.Font = new System.Drawing.Font("Arial", 8F);
            this.Text35.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text35__GetValue);
            this.Text67 = new Stimulsoft.Report.Components.StiText();
            this.Text67.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2D, 2D, 1.2D, 0.5D);
            this.Text67.Name = "Text67";
            this.Text67.Font = new System.Drawing.Font("Arial", 8F);
            this.Text67.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text67__GetValue);
            this.HeaderBand2 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.7D, 19D, 1D);
            this.HeaderBand2.Name = "HeaderBand2";
            this.HeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text36 = new Stimulsoft.Report.Components.StiText();
            this.Text36.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text36.Name = "Text36";
            this.Text36.Font = new System.Drawing.Font("Arial", 8F);
            this.Text36.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text36__GetValue);
            this.Text38 = new Stimulsoft.Report.Components.StiText();
            this.Text38.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text38.Name = "Text38";
            this.Text38.Font = new System.Drawing.Font("Arial", 8F);
            this.Text38.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text38__GetValue);
            this.Text39 = new Stimulsoft.Report.Components.StiText();
            this.Text39.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text39.Name = "Text39";
            this.Text39.Font = new System.Drawing.Font("Arial", 8F);
            this.Text39.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text39__GetValue);
            this.Text40 = new Stimulsoft.Report.Components.StiText();
            this.Text40.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text40.Name = "Text40";
            this.Text40.Font = new System.Drawing.Font("Arial", 8F);
            this.Text40.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text40__GetValue);
            this.Text48 = new Stimulsoft.Report.Components.StiText();
            this.Text48.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text48.Name = "Text48";
            this.Text48.Font = new System.Drawing.Font("Arial", 8F);
            this.Text48.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text48__GetValue);
            this.Text49 = new Stimulsoft.Report.Components.StiText();
            this.Text49.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text49.Name = "Text49";
            this.Text49.Font = new System.Drawing.Font("Arial", 8F);
            this.Text49.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text49__GetValue);
            this.Text37 = new Stimulsoft.Report.Components.StiText();
            this.Text37.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text37.Name = "Text37";
            this.Text37.Font = new System.Drawing.Font("Arial", 8F);
            this.Text37.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text37__GetValue);
            this.Text41 = new Stimulsoft.Report.Components.StiText();
            this.Text41.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text41.Name = "Text41";
            this.Text41.Font = new System.Drawing.Font("Arial", 8F);
            this.Text41.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text41__GetValue);
            this.Text42 = new Stimulsoft.Report.Components.StiText();
            this.Text42.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text42.Name = "Text42";
            this.Text42.Font = new System.Drawing.Font("Arial", 8F);
            this.Text42.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text42__GetValue);
            this.Text43 = new Stimulsoft.Report.Components.StiText();
            this.Text43.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text43.Name = "Text43";
            this.Text43.Font = new System.Drawing.Font("Arial", 8F);
            this.Text43.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text43__GetValue);
            this.Text44 = new Stimulsoft.Report.Components.StiText();
            this.Text44.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text44.Name = "Text44";
            this.Text44.Font = new System.Drawing.Font("Arial", 8F);
            this.Text44.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text44__GetValue);
            this.Text45 = new Stimulsoft.Report.Components.StiText();
            this.Text45.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text45.Name = "Text45";
            this.Text45.Font = new System.Drawing.Font("Arial", 8F);
            this.Text45.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text45__GetValue);
            this.Text46 = new Stimulsoft.Report.Components.StiText();
            this.Text46.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text46.Name = "Text46";
            this.Text46.Font = new System.Drawing.Font("Arial", 8F);
            this.Text46.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text46__GetValue);
            this.Text47 = new Stimulsoft.Report.Components.StiText();
            this.Text47.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text47.Name = "Text47";
            this.Text47.Font = new System.Drawing.Font("Arial", 8F);
            this.Text47.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text47__GetValue);
            this.DataBand1 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.9D, 19D, 1D);
            this.DataBand1.Name = "DataBand1";
            this.DataBand1.DataSourceName = "sp_venVentasAcumuladas";
            this.DataBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.Text50 = new Stimulsoft.Report.Components.StiText();
            this.Text50.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text50.Name = "Text50";
            this.Text50.Font = new System.Drawing.Font("Arial", 8F);
            this.Text50.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text50__GetValue);
            this.Text51 = new Stimulsoft.Report.Components.StiText();
            this.Text51.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text51.Name = "Text51";
            this.Text51.Font = new System.Drawing.Font("Arial", 8F);
            this.Text51.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text51__GetValue);
            this.Text52 = new Stimulsoft.Report.Components.StiText();
            this.Text52.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text52.Name = "Text52";
            this.Text52.Font = new System.Drawing.Font("Arial", 8F);
            this.Text52.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text52__GetValue);
            this.Text53 = new Stimulsoft.Report.Components.StiText();
            this.Text53.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text53.Name = "Text53";
            this.Text53.Font = new System.Drawing.Font("Arial", 8F);
            this.Text53.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text53__GetValue);
            this.Text54 = new Stimulsoft.Report.Components.StiText();
            this.Text54.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text54.Name = "Text54";
            this.Text54.Font = new System.Drawing.Font("Arial", 8F);
            this.Text54.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text54__GetValue);
            this.Text55 = new Stimulsoft.Report.Components.StiText();
            this.Text55.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text55.Name = "Text55";
            this.Text55.Font = new System.Drawing.Font("Arial", 8F);
            this.Text55.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text55__GetValue);
            this.Text56 = new Stimulsoft.Report.Components.StiText();
            this.Text56.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text56.Name = "Text56";
            this.Text56.Font = new System.Drawing.Font("Arial", 8F);
            this.Text56.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text56__GetValue);
            this.Text57 = new Stimulsoft.Report.Components.StiText();
            this.Text57.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text57.Name = "Text57";
            this.Text57.Font = new System.Drawing.Font("Arial", 8F);
            this.Text57.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text57__GetValue);
            this.Text58 = new Stimulsoft.Report.Components.StiText();
            this.Text58.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text58.Name = "Text58";
            this.Text58.Font = new System.Drawing.Font("Arial", 8F);
            this.Text58.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text58__GetValue);
            this.Text59 = new Stimulsoft.Report.Components.StiText();
            this.Text59.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text59.Name = "Text59";
            this.Text59.Font = new System.Drawing.Font("Arial", 8F);
            this.Text59.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text59__GetValue);
            this.Text60 = new Stimulsoft.Report.Components.StiText();
            this.Text60.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text60.Name = "Text60";
            this.Text60.Font = new System.Drawing.Font("Arial", 8F);
            this.Text60.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text60__GetValue);
            this.Text61 = new Stimulsoft.Report.Components.StiText();
            this.Text61.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text61.Name = "Text61";
            this.Text61.Font = new System.Drawing.Font("Arial", 8F);
            this.Text61.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text61__GetValue);
            this.Text62 = new Stimulsoft.Report.Components.StiText();
            this.Text62.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text62.Name = "Text62";
            this.Text62.Font = new System.Drawing.Font("Arial", 8F);
            this.Text62.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text62__GetValue);
            this.Text64 = new Stimulsoft.Report.Components.StiText();
            this.Text64.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text64.Name = "Text64";
            this.Text64.Font = new System.Drawing.Font("Arial", 8F);
            this.Text64.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text64__GetValue);
            this.FooterBand2 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.1D, 19D, 1D);
            this.FooterBand2.Name = "FooterBand2";
            this.FooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text96 = new Stimulsoft.Report.Components.StiText();
            this.Text96.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.375D, 0.5D);
            this.Text96.Name = "Text96";
            this.Text96.Font = new System.Drawing.Font("Arial", 8F);
            this.Text96.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text96__GetValue);
            this.Text97 = new Stimulsoft.Report.Components.StiText();
            this.Text97.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0D, 2.375D, 0.5D);
            this.Text97.Name = "Text97";
            this.Text97.Font = new System.Drawing.Font("Arial", 8F);
            this.Text97.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text97__GetValue);
            this.Text98 = new Stimulsoft.Report.Components.StiText();
            this.Text98.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0D, 2.375D, 0.5D);
            this.Text98.Name = "Text98";
            this.Text98.Font = new System.Drawing.Font("Arial", 8F);
            this.Text98.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text98__GetValue);
            this.Text99 = new Stimulsoft.Report.Components.StiText();
            this.Text99.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0D, 2.375D, 0.5D);
            this.Text99.Name = "Text99";
            this.Text99.Font = new System.Drawing.Font("Arial", 8F);
            this.Text99.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text99__GetValue);
            this.Text100 = new Stimulsoft.Report.Components.StiText();
            this.Text100.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 2.375D, 0.5D);
            this.Text100.Name = "Text100";
            this.Text100.Font = new System.Drawing.Font("Arial", 8F);
            this.Text100.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text100__GetValue);
            this.Text101 = new Stimulsoft.Report.Components.StiText();
            this.Text101.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0D, 2.375D, 0.5D);
            this.Text101.Name = "Text101";
            this.Text101.Font = new System.Drawing.Font("Arial", 8F);
            this.Text101.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text101__GetValue);
            this.Text102 = new Stimulsoft.Report.Components.StiText();
            this.Text102.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.25D, 0D, 2.375D, 0.5D);
            this.Text102.Name = "Text102";
            this.Text102.Font = new System.Drawing.Font("Arial", 8F);
            this.Text102.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text102__GetValue);
            this.Text103 = new Stimulsoft.Report.Components.StiText();
            this.Text103.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.625D, 0D, 2.375D, 0.5D);
            this.Text103.Name = "Text103";
            this.Text103.Font = new System.Drawing.Font("Arial", 8F);
            this.Text103.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text103__GetValue);
            this.Text104 = new Stimulsoft.Report.Components.StiText();
            this.Text104.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 2.375D, 0.5D);
            this.Text104.Name = "Text104";
            this.Text104.Font = new System.Drawing.Font("Arial", 8F);
            this.Text104.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text104__GetValue);
            this.Text105 = new Stimulsoft.Report.Components.StiText();
            this.Text105.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.375D, 0.5D, 2.375D, 0.5D);
            this.Text105.Name = "Text105";
            this.Text105.Font = new System.Drawing.Font("Arial", 8F);
            this.Text105.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text105__GetValue);
            this.Text106 = new Stimulsoft.Report.Components.StiText();
            this.Text106.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.75D, 0.5D, 2.375D, 0.5D);
            this.Text106.Name = "Text106";
            this.Text106.Font = new System.Drawing.Font("Arial", 8F);
            this.Text106.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text106__GetValue);
            this.Text107 = new Stimulsoft.Report.Components.StiText();
            this.Text107.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.125D, 0.5D, 2.375D, 0.5D);
            this.Text107.Name = "Text107";
            this.Text107.Font = new System.Drawing.Font("Arial", 8F);
            this.Text107.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text107__GetValue);
            this.Text108 = new Stimulsoft.Report.Components.StiText();
            this.Text108.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0.5D, 2.375D, 0.5D);
            this.Text108.Name = "Text108";
            this.Text108.Font = new System.Drawing.Font("Arial", 8F);
            this.Text108.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text108__GetValue);
            this.Text109 = new Stimulsoft.Report.Components.StiText();
            this.Text109.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.875D, 0.5D, 2.375D, 0.5D);
            this.Text109.Name = "Text109";
            this.Text109.Font = new System.Drawing.Font("Arial", 8F);
            this.Text109.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text109__GetValue);
            this.HorizontalLinePrimitive2 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            this.HorizontalLinePrimitive2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.0254D);
            this.HorizontalLinePrimitive2.Name = "HorizontalLinePrimitive2";
            this.HorizontalLinePrimitive2.Color = System.Drawing.Color.Black;
            this.Por_Años_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Por_Vendedor_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Por_Años.Report = this;
            this.ReportTitleBand1.Page = this.Por_Años;
            this.ReportTitleBand1.Parent = this.Por_Años;
            this.Text1.Page = this.Por_Años;
            this.Text1.Parent = this.ReportTitleBand1;
            this.Text27.Page = this.Por_Años;
            this.Text27.Parent = this.ReportTitleBand1;
            this.Text83.Page = this.Por_Años;
            this.Text83.Parent = this.ReportTitleBand1;
            this.Text84.Page = this.Por_Años;
            this.Text84.Parent = this.ReportTitleBand1;
            this.Text85.Page = this.Por_Años;
            this.Text85.Parent = this.ReportTitleBand1;
            this.Text86.Page = this.Por_Años;
            this.Text86.Parent = this.ReportTitleBand1;
            this.Text87.Page = this.Por_Años;
            this.Text87.Parent = this.ReportTitleBand1;
            this.Text88.Page = this.Por_Años;
            this.Text88.Parent = this.ReportTitleBand1;
            this.Text89.Page = this.Por_Años;
            this.Text89.Parent = this.ReportTitleBand1;
            this.Text90.Page = this.Por_Años;
            this.Text90.Parent = this.ReportTitleBand1;
            this.Text91.Page = this.Por_Años;
            this.Text91.Parent = this.ReportTitleBand1;
            this.Text92.Page = this.Por_Años;
            this.Text92.Parent = this.ReportTitleBand1;
            this.Text93.Page = this.Por_Años;
            this.Text93.Parent = this.ReportTitleBand1;
            this.Text94.Page = this.Por_Años;
            this.Text94.Parent = this.ReportTitleBand1;
            this.Text81.Page = this.Por_Años;
            this.Text81.Parent = this.ReportTitleBand1;
            this.Text82.Page = this.Por_Años;
            this.Text82.Parent = this.ReportTitleBand1;
            this.Text95.Page = this.Por_Años;
            this.Text95.Parent = this.ReportTitleBand1;
            this.Text32.Page = this.Por_Años;
            this.Text32.Parent = this.ReportTitleBand1;
            this.Text63.Page = this.Por_Años;
            this.Text63.Parent = this.ReportTitleBand1;
            this.Text65.Page = this.Por_Años;
            this.Text65.Parent = this.ReportTitleBand1;
            this.HeaderBand1.Page = this.Por_Años;
            this.HeaderBand1.Parent = this.Por_Años;
            this.Text5.Page = this.Por_Años;
            this.Text5.Parent = this.HeaderBand1;
            this.Text6.Page = this.Por_Años;
            this.Text6.Parent = this.HeaderBand1;
            this.Text7.Page = this.Por_Años;
            this.Text7.Parent = this.HeaderBand1;
            this.Text8.Page = this.Por_Años;
            this.Text8.Parent = this.HeaderBand1;
            this.Text9.Page = this.Por_Años;
            this.Text9.Parent = this.HeaderBand1;
            this.Text10.Page = this.Por_Años;
            this.Text10.Parent = this.HeaderBand1;
            this.Text11.Page = this.Por_Años;
            this.Text11.Parent = this.HeaderBand1;
            this.Text12.Page = this.Por_Años;
            this.Text12.Parent = this.HeaderBand1;
            this.Text13.Page = this.Por_Años;
            this.Text13.Parent = this.HeaderBand1;
            this.Text14.Page = this.Por_Años;
            this.Text14.Parent = this.HeaderBand1;
            this.Text15.Page = this.Por_Años;
            this.Text15.Parent = this.HeaderBand1;
            this.Text16.Page = this.Por_Años;
            this.Text16.Parent = this.HeaderBand1;
            this.Text17.Page = this.Por_Años;
            this.Text17.Parent = this.HeaderBand1;
            this.Text28.Page = this.Por_Años;
            this.Text28.Parent = this.HeaderBand1;
            this.Datasp_venVentasAcumuladas.Page = this.Por_Años;
            this.Datasp_venVentasAcumuladas.Parent = this.Por_Años;
            this.Datasp_venVentasAcumuladas_periodo.Page = this.Por_Años;
            this.Datasp_venVentasAcumuladas_periodo.Parent = this.Datasp_venVentasAcumuladas;
            this.Text2.Page = this.Por_Años;
            this.Text2.Parent = this.Datasp_venVentasAcumuladas;
            this.Text3.Page = this.Por_Años;
            this.Text3.Parent = this.Datasp_venVentasAcumuladas;
            this.Text4.Page = this.Por_Años;
            this.Text4.Parent = this.Datasp_venVentasAcumuladas;
            this.Text18.Page = this.Por_Años;
            this.Text18.Parent = this.Datasp_venVentasAcumuladas;
            this.Text19.Page = this.Por_Años;
            this.Text19.Parent = this.Datasp_venVentasAcumuladas;
            this.Text20.Page = this.Por_Años;
            this.Text20.Parent = this.Datasp_venVentasAcumuladas;
            this.Text21.Page = this.Por_Años;
            this.Text21.Parent = this.Datasp_venVentasAcumuladas;
            this.Text22.Page = this.Por_Años;
            this.Text22.Parent = this.Datasp_venVentasAcumuladas;
            this.Text23.Page = this.Por_Años;
            this.Text23.Parent = this.Datasp_venVentasAcumuladas;
            this.Text24.Page = this.Por_Años;
            this.Text24.Parent = this.Datasp_venVentasAcumuladas;
            this.Text25.Page = this.Por_Años;
            this.Text25.Parent = this.Datasp_venVentasAcumuladas;
            this.Text26.Page = this.Por_Años;
            this.Text26.Parent = this.Datasp_venVentasAcumuladas;
            this.Text29.Page = this.Por_Años;
            this.Text29.Parent = this.Datasp_venVentasAcumuladas;
            this.FooterBand1.Page = this.Por_Años;
            this.FooterBand1.Parent = this.Por_Años;
            this.Text30.Page = this.Por_Años;
            this.Text30.Parent = this.FooterBand1;
            this.Text31.Page = this.Por_Años;
            this.Text31.Parent = this.FooterBand1;
            this.HorizontalLinePrimitive1.Page = this.Por_Años;
            this.HorizontalLinePrimitive1.Parent = this.FooterBand1;
            this.Por_Vendedor.Report = this;
            this.ReportTitleBand2.Page = this.Por_Vendedor;
            this.ReportTitleBand2.Parent = this.Por_Vendedor;
            this.Text33.Page = this.Por_Vendedor;
            this.Text33.Parent = this.ReportTitleBand2;
            this.Text34.Page = this.Por_Vendedor;
            this.Text34.Parent = this.ReportTitleBand2;
            this.Text66.Page = this.Por_Vendedor;
            this.Text66.Parent = this.ReportTitleBand2;
            this.Text68.Page = this.Por_Vendedor;
            this.Text68.Parent = this.ReportTitleBand2;
            this.Text69.Page = this.Por_Vendedor;
            this.Text69.Parent = this.ReportTitleBand2;
            this.Text70.Page = this.Por_Vendedor;
            this.Text70.Parent = this.ReportTitleBand2;
            this.Text71.Page = this.Por_Vendedor;
            this.Text71.Parent = this.ReportTitleBand2;
            this.Text72.Page = this.Por_Vendedor;
            this.Text72.Parent = this.ReportTitleBand2;
            this.Text73.Page = this.Por_Vendedor;
            this.Text73.Parent = this.ReportTitleBand2;
            this.Text74.Page = this.Por_Vendedor;
            this.Text74.Parent = this.ReportTitleBand2;
            this.Text75.Page = this.Por_Vendedor;
            this.Text75.Parent = this.ReportTitleBand2;
            this.Text76.Page = this.Por_Vendedor;
            this.Text76.Parent = this.ReportTitleBand2;
            this.Text77.Page = this.Por_Vendedor;
            this.Text77.Parent = this.ReportTitleBand2;
            this.Text78.Page = this.Por_Vendedor;
            this.Text78.Parent = this.ReportTitleBand2;
            this.Text79.Page = this.Por_Vendedor;
            this.Text79.Parent = this.ReportTitleBand2;
            this.Text80.Page = this.Por_Vendedor;
            this.Text80.Parent = this.ReportTitleBand2;
            this.Text35.Page = this.Por_Vendedor;
            this.Text35.Parent = this.ReportTitleBand2;
            this.Text67.Page = this.Por_Vendedor;
            this.Text67.Parent = this.ReportTitleBand2;
            this.HeaderBand2.Page = this.Por_Vendedor;
            this.HeaderBand2.Parent = this.Por_Vendedor;
            this.Text36.Page = this.Por_Vendedor;
            this.Text36.Parent = this.HeaderBand2;
            this.Text38.Page = this.Por_Vendedor;
            this.Text38.Parent = this.HeaderBand2;
            this.Text39.Page = this.Por_Vendedor;
            this.Text39.Parent = this.HeaderBand2;
            this.Text40.Page = this.Por_Vendedor;
            this.Text40.Parent = this.HeaderBand2;
            this.Text48.Page = this.Por_Vendedor;
            this.Text48.Parent = this.HeaderBand2;
            this.Text49.Page = this.Por_Vendedor;
            this.Text49.Parent = this.HeaderBand2;
            this.Text37.Page = this.Por_Vendedor;
            this.Text37.Parent = this.HeaderBand2;
            this.Text41.Page = this.Por_Vendedor;
            this.Text41.Parent = this.HeaderBand2;
            this.Text42.Page = this.Por_Vendedor;
            this.Text42.Parent = this.HeaderBand2;
            this.Text43.Page = this.Por_Vendedor;
            this.Text43.Parent = this.HeaderBand2;
            this.Text44.Page = this.Por_Vendedor;
            this.Text44.Parent = this.HeaderBand2;
            this.Text45.Page = this.Por_Vendedor;
            this.Text45.Parent = this.HeaderBand2;
            this.Text46.Page = this.Por_Vendedor;
            this.Text46.Parent = this.HeaderBand2;
            this.Text47.Page = this.Por_Vendedor;
            this.Text47.Parent = this.HeaderBand2;
            this.DataBand1.Page = this.Por_Vendedor;
            this.DataBand1.Parent = this.Por_Vendedor;
            this.Text50.Page = this.Por_Vendedor;
            this.Text50.Parent = this.DataBand1;
            this.Text51.Page = this.Por_Vendedor;
            this.Text51.Parent = this.DataBand1;
            this.Text52.Page = this.Por_Vendedor;
            this.Text52.Parent = this.DataBand1;
            this.Text53.Page = this.Por_Vendedor;
            this.Text53.Parent = this.DataBand1;
            this.Text54.Page = this.Por_Vendedor;
            this.Text54.Parent = this.DataBand1;
            this.Text55.Page = this.Por_Vendedor;
            this.Text55.Parent = this.DataBand1;
            this.Text56.Page = this.Por_Vendedor;
            this.Text56.Parent = this.DataBand1;
            this.Text57.Page = this.Por_Vendedor;
            this.Text57.Parent = this.DataBand1;
            this.Text58.Page = this.Por_Vendedor;
            this.Text58.Parent = this.DataBand1;
            this.Text59.Page = this.Por_Vendedor;
            this.Text59.Parent = this.DataBand1;
            this.Text60.Page = this.Por_Vendedor;
            this.Text60.Parent = this.DataBand1;
            this.Text61.Page = this.Por_Vendedor;
            this.Text61.Parent = this.DataBand1;
            this.Text62.Page = this.Por_Vendedor;
            this.Text62.Parent = this.DataBand1;
            this.Text64.Page = this.Por_Vendedor;
            this.Text64.Parent = this.DataBand1;
            this.FooterBand2.Page = this.Por_Vendedor;
            this.FooterBand2.Parent = this.Por_Vendedor;
            this.Text96.Page = this.Por_Vendedor;
            this.Text96.Parent = this.FooterBand2;
            this.Text97.Page = this.Por_Vendedor;
            this.Text97.Parent = this.FooterBand2;
            this.Text98.Page = this.Por_Vendedor;
            this.Text98.Parent = this.FooterBand2;
            this.Text99.Page = this.Por_Vendedor;
            this.Text99.Parent = this.FooterBand2;
            this.Text100.Page = this.Por_Vendedor;
            this.Text100.Parent = this.FooterBand2;
            this.Text101.Page = this.Por_Vendedor;
            this.Text101.Parent = this.FooterBand2;
            this.Text102.Page = this.Por_Vendedor;
            this.Text102.Parent = this.FooterBand2;
            this.Text103.Page = this.Por_Vendedor;
            this.Text103.Parent = this.FooterBand2;
            this.Text104.Page = this.Por_Vendedor;
            this.Text104.Parent = this.FooterBand2;
            this.Text105.Page = this.Por_Vendedor;
            this.Text105.Parent = this.FooterBand2;
            this.Text106.Page = this.Por_Vendedor;
            this.Text106.Parent = this.FooterBand2;
            this.Text107.Page = this.Por_Vendedor;
            this.Text107.Parent = this.FooterBand2;
            this.Text108.Page = this.Por_Vendedor;
            this.Text108.Parent = this.FooterBand2;
            this.Text109.Page = this.Por_Vendedor;
            this.Text109.Parent = this.FooterBand2;
            this.HorizontalLinePrimitive2.Page = this.Por_Vendedor;
            this.HorizontalLinePrimitive2.Parent = this.FooterBand2;
            this.Por_Años.Components.Clear();
            this.Por_Años.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ReportTitleBand1,
            this.HeaderBand1,
            this.Datasp_venVentasAcumuladas,
            this.FooterBand1});
            this.ReportTitleBand1.Components.Clear();
            this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text27,
            this.Text83,
            this.Text84,
            this.Text85,
            this.Text86,
            this.Text87,
            this.Text88,
            this.Text89,
            this.Text90,
            this.Text91,
            this.Text92,
            this.Text93,
            this.Text94,
            this.Text81,
            this.Text82,
            this.Text95,
            this.Text32,
            this.Text63,
            this.Text65});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text5,
            this.Text6,
            this.Text7,
            this.Text8,
            this.Text9,
            this.Text10,
            this.Text11,
            this.Text12,
            this.Text13,
            this.Text14,
            this.Text15,
            this.Text16,
            this.Text17,
            this.Text28});
            this.Datasp_venVentasAcumuladas.Components.Clear();
            this.Datasp_venVentasAcumuladas.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Datasp_venVentasAcumuladas_periodo,
            this.Text2,
            this.Text3,
            this.Text4,
            this.Text18,
            this.Text19,
            this.Text20,
            this.Text21,
            this.Text22,
            this.Text23,
            this.Text24,
            this.Text25,
            this.Text26,
            this.Text29});
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text30,
            this.Text31,
            this.HorizontalLinePrimitive1});
            this.Por_Vendedor.Components.Clear();
            this.Por_Vendedor.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ReportTitleBand2,
            this.HeaderBand2,
            this.DataBand1,
            this.FooterBand2});
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text33,
            this.Text34,
            this.Text66,
            this.Text68,
            this.Text69,
            this.Text70,
            this.Text71,
            this.Text72,
            this.Text73,
            this.Text74,
            this.Text75,
            this.Text76,
            this.Text77,
            this.Text78,
            this.Text79,
            this.Text80,
            this.Text35,
            this.Text67});
            this.HeaderBand2.Components.Clear();
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text36,
            this.Text38,
            this.Text39,
            this.Text40,
            this.Text48,
            this.Text49,
            this.Text37,
            this.Text41,
            this.Text42,
            this.Text43,
            this.Text44,
            this.Text45,
            this.Text46,
            this.Text47});
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text50,
            this.Text51,
            this.Text52,
            this.Text53,
            this.Text54,
            this.Text55,
            this.Text56,
            this.Text57,
            this.Text58,
            this.Text59,
            this.Text60,
            this.Text61,
            this.Text62,
            this.Text64});
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text96,
            this.Text97,
            this.Text98,
            this.Text99,
            this.Text100,
            this.Text101,
            this.Text102,
            this.Text103,
            this.Text104,
            this.Text105,
            this.Text106,
            this.Text107,
            this.Text108,
            this.Text109,
            this.HorizontalLinePrimitive2});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Por_Años,
            this.Por_Vendedor});
            this.DataSources.Add(this.sp_venVentasAcumuladas);
            this.DataSources.Add(this.sp_Registro_Sel);
            this.DataSources.Add(this.meses);
            this.DataSources.Add(this.UniNegocios);
            this.DataSources.Add(this.Sucursales);
            this.DataSources.Add(this.Analisis);
            this.DataSources.Add(this.clientes);
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@tipo", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@periodo", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@mes", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@sucursal", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@unineg", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorIni", 8, 0));
            this.sp_venVentasAcumuladas.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorFin", 8, 0));
            this.sp_Registro_Sel.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", 8, 0));
            this.sp_venVentasAcumuladas.Connecting += new System.EventHandler(this.Getsp_venVentasAcumuladas_SqlCommand);
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.meses.Connecting += new System.EventHandler(this.Getmeses_SqlCommand);
            this.UniNegocios.Connecting += new System.EventHandler(this.GetUniNegocios_SqlCommand);
            this.Sucursales.Connecting += new System.EventHandler(this.GetSucursales_SqlCommand);
            this.Analisis.Connecting += new System.EventHandler(this.GetAnalisis_SqlCommand);
            this.clientes.Connecting += new System.EventHandler(this.Getclientes_SqlCommand);
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("Conexión", "Conexión", "", false));
        }
    }
}
