// The root of the report's setup, which the files of this folder lack (Report.cs calls it): it
// creates the data sources, totals, page, bands and texts, subscribes each handler of the other
// files to its component, and declares the query parameters the Connecting handlers fill in.
// Written from the declared fields and handlers; the original positions are not known, so the
// columns stand on one grid in the data source's order: a column's caption, value and sums at the
// same x and width, in two rows on this portrait page (the amounts on the second, and N°O/C under
// the client, whose RUT and name take the first row up to F. Emisión), each total's label left of
// its sums.
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Creates every component before linking any, then sets each one's Page and Parent and
        /// fills each band's Components list. DataBand1 is bound to its data source only by the
        /// name string sp_venPedidosporArticulo. The report's EndRender handler and the SQL
        /// database entry are added last.
        /// </summary>
        private void InitializeComponent()
        {
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.sp_venPedidosporArticulo = new sp_venPedidosporArticuloDataSource();
            this.NeedsCompiling = false;
            this.Text41_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text42_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text43_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text44_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text46_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text47_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text48_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text49_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReportAlias = "VenPedidosporArticulo";
            this.ReportName = "VenPedidosporArticulo";
            this.ReportFile = "VenPedidosporArticulo.mrt";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Page1 = new Stimulsoft.Report.Components.StiPage();
            this.Page1.Guid = "b32e668d0557083f0756d7a66ab99aca";
            this.Page1.Name = "Page1";
            this.Page1.PageWidth = 21;
            this.Page1.PageHeight = 29.7;
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Page1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Page1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageHeaderBand1 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 1.5D);
            this.PageHeaderBand1.Name = "PageHeaderBand1";
            this.PageHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text1.Name = "Text1";
            this.Text1.Font = new System.Drawing.Font("Arial", 8F);
            this.Text1.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text1__GetValue);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 6.3D, 0.5D);
            this.Text4.Name = "Text4";
            this.Text4.Font = new System.Drawing.Font("Arial", 8F);
            this.Text4.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text4__GetValue);
            this.Text5 = new Stimulsoft.Report.Components.StiText();
            this.Text5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6.6D, 0.5D);
            this.Text5.Name = "Text5";
            this.Text5.Font = new System.Drawing.Font("Arial", 8F);
            this.Text5.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text5__GetValue);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 4.6D, 0.5D);
            this.Text6.Name = "Text6";
            this.Text6.Font = new System.Drawing.Font("Arial", 8F);
            this.Text6.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text6__GetValue);
            this.Text7 = new Stimulsoft.Report.Components.StiText();
            this.Text7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.8D, 1D, 4.6D, 0.5D);
            this.Text7.Name = "Text7";
            this.Text7.Font = new System.Drawing.Font("Arial", 8F);
            this.Text7.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text7__GetValue);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.6D, 1D, 4.6D, 0.5D);
            this.Text8.Name = "Text8";
            this.Text8.Font = new System.Drawing.Font("Arial", 8F);
            this.Text8.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text8__GetValue);
            this.Text9 = new Stimulsoft.Report.Components.StiText();
            this.Text9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.4D, 1D, 4.6D, 0.5D);
            this.Text9.Name = "Text9";
            this.Text9.Font = new System.Drawing.Font("Arial", 8F);
            this.Text9.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text9__GetValue);
            this.Text10 = new Stimulsoft.Report.Components.StiText();
            this.Text10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.8D, 0.5D, 3.2D, 0.5D);
            this.Text10.Name = "Text10";
            this.Text10.Font = new System.Drawing.Font("Arial", 8F);
            this.Text10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text10__GetValue);
            this.Text50 = new Stimulsoft.Report.Components.StiText();
            this.Text50.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.8D, 0D, 3.2D, 0.5D);
            this.Text50.Name = "Text50";
            this.Text50.Font = new System.Drawing.Font("Arial", 8F);
            this.Text50.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text50__GetValue);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.6D, 0.5D, 3.6D, 0.5D);
            this.Text2.Name = "Text2";
            this.Text2.Font = new System.Drawing.Font("Arial", 8F);
            this.Text2.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text2__GetValue);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.2D, 0.5D, 3.6D, 0.5D);
            this.Text3.Name = "Text3";
            this.Text3.Font = new System.Drawing.Font("Arial", 8F);
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            this.HorizontalLinePrimitive1 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            this.HorizontalLinePrimitive1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.0254D);
            this.HorizontalLinePrimitive1.Name = "HorizontalLinePrimitive1";
            this.HorizontalLinePrimitive1.Color = System.Drawing.Color.Black;
            this.HeaderBand1 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.7D, 19D, 1D);
            this.HeaderBand1.Name = "HeaderBand1";
            this.HeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text11 = new Stimulsoft.Report.Components.StiText();
            this.Text11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 0.9D, 0.5D);
            this.Text11.Name = "Text11";
            this.Text11.Font = new System.Drawing.Font("Arial", 8F);
            this.Text11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text11__GetValue);
            this.Text12 = new Stimulsoft.Report.Components.StiText();
            this.Text12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.9D, 0D, 7.1D, 0.5D);
            this.Text12.Name = "Text12";
            this.Text12.Font = new System.Drawing.Font("Arial", 8F);
            this.Text12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text12__GetValue);
            this.Text13 = new Stimulsoft.Report.Components.StiText();
            this.Text13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.9D, 0.5D, 2.4D, 0.5D);
            this.Text13.Name = "Text13";
            this.Text13.Font = new System.Drawing.Font("Arial", 8F);
            this.Text13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text13__GetValue);
            this.Text14 = new Stimulsoft.Report.Components.StiText();
            this.Text14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8D, 0D, 2.7D, 0.5D);
            this.Text14.Name = "Text14";
            this.Text14.Font = new System.Drawing.Font("Arial", 8F);
            this.Text14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text14__GetValue);
            this.Text15 = new Stimulsoft.Report.Components.StiText();
            this.Text15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.7D, 0D, 1.4D, 0.5D);
            this.Text15.Name = "Text15";
            this.Text15.Font = new System.Drawing.Font("Arial", 8F);
            this.Text15.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text15__GetValue);
            this.Text16 = new Stimulsoft.Report.Components.StiText();
            this.Text16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.1D, 0D, 4.8D, 0.5D);
            this.Text16.Name = "Text16";
            this.Text16.Font = new System.Drawing.Font("Arial", 8F);
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            this.Text17 = new Stimulsoft.Report.Components.StiText();
            this.Text17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.9D, 0D, 1.2D, 0.5D);
            this.Text17.Name = "Text17";
            this.Text17.Font = new System.Drawing.Font("Arial", 8F);
            this.Text17.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text17__GetValue);
            this.Text18 = new Stimulsoft.Report.Components.StiText();
            this.Text18.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.1D, 0D, 0.9D, 0.5D);
            this.Text18.Name = "Text18";
            this.Text18.Font = new System.Drawing.Font("Arial", 8F);
            this.Text18.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text18__GetValue);
            this.Text19 = new Stimulsoft.Report.Components.StiText();
            this.Text19.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5D, 0.5D, 3.2D, 0.5D);
            this.Text19.Name = "Text19";
            this.Text19.Font = new System.Drawing.Font("Arial", 8F);
            this.Text19.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text19__GetValue);
            this.Text20 = new Stimulsoft.Report.Components.StiText();
            this.Text20.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0.5D, 1.8D, 0.5D);
            this.Text20.Name = "Text20";
            this.Text20.Font = new System.Drawing.Font("Arial", 8F);
            this.Text20.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text20__GetValue);
            this.Text21 = new Stimulsoft.Report.Components.StiText();
            this.Text21.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0.5D, 2D, 0.5D);
            this.Text21.Name = "Text21";
            this.Text21.Font = new System.Drawing.Font("Arial", 8F);
            this.Text21.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text21__GetValue);
            this.Text22 = new Stimulsoft.Report.Components.StiText();
            this.Text22.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12D, 0.5D, 1.4D, 0.5D);
            this.Text22.Name = "Text22";
            this.Text22.Font = new System.Drawing.Font("Arial", 8F);
            this.Text22.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text22__GetValue);
            this.Text23 = new Stimulsoft.Report.Components.StiText();
            this.Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.5D, 2D, 0.5D);
            this.Text23.Name = "Text23";
            this.Text23.Font = new System.Drawing.Font("Arial", 8F);
            this.Text23.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text23__GetValue);
            this.Text24 = new Stimulsoft.Report.Components.StiText();
            this.Text24.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0.5D, 2D, 0.5D);
            this.Text24.Name = "Text24";
            this.Text24.Font = new System.Drawing.Font("Arial", 8F);
            this.Text24.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text24__GetValue);
            this.Text51 = new Stimulsoft.Report.Components.StiText();
            this.Text51.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.4D, 0.5D, 1.6D, 0.5D);
            this.Text51.Name = "Text51";
            this.Text51.Font = new System.Drawing.Font("Arial", 8F);
            this.Text51.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text51__GetValue);
            this.GroupHeaderBand1 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.9D, 19D, 0.5D);
            this.GroupHeaderBand1.Name = "GroupHeaderBand1";
            this.GroupHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand1.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand1__GetValue);
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            this.Text39 = new Stimulsoft.Report.Components.StiText();
            this.Text39.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.5D);
            this.Text39.Name = "Text39";
            this.Text39.Font = new System.Drawing.Font("Arial", 8F);
            this.Text39.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text39__GetValue);
            this.DataBand1 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.6D, 19D, 1D);
            this.DataBand1.Name = "DataBand1";
            this.DataBand1.DataSourceName = "sp_venPedidosporArticulo";
            this.DataBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.Text25 = new Stimulsoft.Report.Components.StiText();
            this.Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 0.9D, 0.5D);
            this.Text25.Name = "Text25";
            this.Text25.Font = new System.Drawing.Font("Arial", 8F);
            this.Text25.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text25__GetValue);
            this.Text26 = new Stimulsoft.Report.Components.StiText();
            this.Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.9D, 0D, 7.1D, 0.5D);
            this.Text26.Name = "Text26";
            this.Text26.Font = new System.Drawing.Font("Arial", 8F);
            this.Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
            this.Text27 = new Stimulsoft.Report.Components.StiText();
            this.Text27.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.9D, 0.5D, 2.4D, 0.5D);
            this.Text27.Name = "Text27";
            this.Text27.Font = new System.Drawing.Font("Arial", 8F);
            this.Text27.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text27__GetValue);
            this.Text28 = new Stimulsoft.Report.Components.StiText();
            this.Text28.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8D, 0D, 2.7D, 0.5D);
            this.Text28.Name = "Text28";
            this.Text28.Font = new System.Drawing.Font("Arial", 8F);
            this.Text28.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text28__GetValue);
            this.Text29 = new Stimulsoft.Report.Components.StiText();
            this.Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.7D, 0D, 1.4D, 0.5D);
            this.Text29.Name = "Text29";
            this.Text29.Font = new System.Drawing.Font("Arial", 8F);
            this.Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
            this.Text30 = new Stimulsoft.Report.Components.StiText();
            this.Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.1D, 0D, 4.8D, 0.5D);
            this.Text30.Name = "Text30";
            this.Text30.Font = new System.Drawing.Font("Arial", 8F);
            this.Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
            this.Text31 = new Stimulsoft.Report.Components.StiText();
            this.Text31.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.9D, 0D, 1.2D, 0.5D);
            this.Text31.Name = "Text31";
            this.Text31.Font = new System.Drawing.Font("Arial", 8F);
            this.Text31.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text31__GetValue);
            this.Text32 = new Stimulsoft.Report.Components.StiText();
            this.Text32.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.1D, 0D, 0.9D, 0.5D);
            this.Text32.Name = "Text32";
            this.Text32.Font = new System.Drawing.Font("Arial", 8F);
            this.Text32.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text32__GetValue);
            this.Text33 = new Stimulsoft.Report.Components.StiText();
            this.Text33.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5D, 0.5D, 3.2D, 0.5D);
            this.Text33.Name = "Text33";
            this.Text33.Font = new System.Drawing.Font("Arial", 8F);
            this.Text33.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text33__GetValue);
            this.Text34 = new Stimulsoft.Report.Components.StiText();
            this.Text34.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0.5D, 1.8D, 0.5D);
            this.Text34.Name = "Text34";
            this.Text34.Font = new System.Drawing.Font("Arial", 8F);
            this.Text34.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text34__GetValue);
            this.Text35 = new Stimulsoft.Report.Components.StiText();
            this.Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0.5D, 2D, 0.5D);
            this.Text35.Name = "Text35";
            this.Text35.Font = new System.Drawing.Font("Arial", 8F);
            this.Text35.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text35__GetValue);
            this.Text37 = new Stimulsoft.Report.Components.StiText();
            this.Text37.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.5D, 2D, 0.5D);
            this.Text37.Name = "Text37";
            this.Text37.Font = new System.Drawing.Font("Arial", 8F);
            this.Text37.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text37__GetValue);
            this.Text38 = new Stimulsoft.Report.Components.StiText();
            this.Text38.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0.5D, 2D, 0.5D);
            this.Text38.Name = "Text38";
            this.Text38.Font = new System.Drawing.Font("Arial", 8F);
            this.Text38.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text38__GetValue);
            this.Text36 = new Stimulsoft.Report.Components.StiText();
            this.Text36.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12D, 0.5D, 1.4D, 0.5D);
            this.Text36.Name = "Text36";
            this.Text36.Font = new System.Drawing.Font("Arial", 8F);
            this.Text36.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text36__GetValue);
            this.Text52 = new Stimulsoft.Report.Components.StiText();
            this.Text52.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.4D, 0.5D, 1.6D, 0.5D);
            this.Text52.Name = "Text52";
            this.Text52.Font = new System.Drawing.Font("Arial", 8F);
            this.Text52.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text52__GetValue);
            this.GroupFooterBand1 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.8D, 19D, 1D);
            this.GroupFooterBand1.Name = "GroupFooterBand1";
            this.GroupFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text40 = new Stimulsoft.Report.Components.StiText();
            this.Text40.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.2D, 0D, 2.8D, 0.5D);
            this.Text40.Name = "Text40";
            this.Text40.Font = new System.Drawing.Font("Arial", 8F);
            this.Text40.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text40__GetValue);
            this.Text41 = new Stimulsoft.Report.Components.StiText();
            this.Text41.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0.5D, 1.8D, 0.5D);
            this.Text41.Name = "Text41";
            this.Text41.Font = new System.Drawing.Font("Arial", 8F);
            this.Text41.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text41__GetValue);
            this.Text42 = new Stimulsoft.Report.Components.StiText();
            this.Text42.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0.5D, 2D, 0.5D);
            this.Text42.Name = "Text42";
            this.Text42.Font = new System.Drawing.Font("Arial", 8F);
            this.Text42.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text42__GetValue);
            this.Text43 = new Stimulsoft.Report.Components.StiText();
            this.Text43.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.5D, 2D, 0.5D);
            this.Text43.Name = "Text43";
            this.Text43.Font = new System.Drawing.Font("Arial", 8F);
            this.Text43.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text43__GetValue);
            this.Text44 = new Stimulsoft.Report.Components.StiText();
            this.Text44.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0.5D, 2D, 0.5D);
            this.Text44.Name = "Text44";
            this.Text44.Font = new System.Drawing.Font("Arial", 8F);
            this.Text44.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text44__GetValue);
            this.HorizontalLinePrimitive2 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            this.HorizontalLinePrimitive2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.0254D);
            this.HorizontalLinePrimitive2.Name = "HorizontalLinePrimitive2";
            this.HorizontalLinePrimitive2.Color = System.Drawing.Color.Black;
            this.ReportSummaryBand1 = new Stimulsoft.Report.Components.StiReportSummaryBand();
            this.ReportSummaryBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 6D, 19D, 1D);
            this.ReportSummaryBand1.Name = "ReportSummaryBand1";
            this.ReportSummaryBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportSummaryBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text45 = new Stimulsoft.Report.Components.StiText();
            this.Text45.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.2D, 0D, 2.8D, 0.5D);
            this.Text45.Name = "Text45";
            this.Text45.Font = new System.Drawing.Font("Arial", 8F);
            this.Text45.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text45__GetValue);
            this.Text46 = new Stimulsoft.Report.Components.StiText();
            this.Text46.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.2D, 0.5D, 1.8D, 0.5D);
            this.Text46.Name = "Text46";
            this.Text46.Font = new System.Drawing.Font("Arial", 8F);
            this.Text46.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text46__GetValue);
            this.Text47 = new Stimulsoft.Report.Components.StiText();
            this.Text47.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0.5D, 2D, 0.5D);
            this.Text47.Name = "Text47";
            this.Text47.Font = new System.Drawing.Font("Arial", 8F);
            this.Text47.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text47__GetValue);
            this.Text48 = new Stimulsoft.Report.Components.StiText();
            this.Text48.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.4D, 0.5D, 2D, 0.5D);
            this.Text48.Name = "Text48";
            this.Text48.Font = new System.Drawing.Font("Arial", 8F);
            this.Text48.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text48__GetValue);
            this.Text49 = new Stimulsoft.Report.Components.StiText();
            this.Text49.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0.5D, 2D, 0.5D);
            this.Text49.Name = "Text49";
            this.Text49.Font = new System.Drawing.Font("Arial", 8F);
            this.Text49.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text49__GetValue);
            this.HorizontalLinePrimitive3 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            this.HorizontalLinePrimitive3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.0254D);
            this.HorizontalLinePrimitive3.Name = "HorizontalLinePrimitive3";
            this.HorizontalLinePrimitive3.Color = System.Drawing.Color.Black;
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Page1.Report = this;
            this.PageHeaderBand1.Page = this.Page1;
            this.PageHeaderBand1.Parent = this.Page1;
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.PageHeaderBand1;
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.PageHeaderBand1;
            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.PageHeaderBand1;
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.PageHeaderBand1;
            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.PageHeaderBand1;
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.PageHeaderBand1;
            this.Text9.Page = this.Page1;
            this.Text9.Parent = this.PageHeaderBand1;
            this.Text10.Page = this.Page1;
            this.Text10.Parent = this.PageHeaderBand1;
            this.Text50.Page = this.Page1;
            this.Text50.Parent = this.PageHeaderBand1;
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.PageHeaderBand1;
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.PageHeaderBand1;
            this.HorizontalLinePrimitive1.Page = this.Page1;
            this.HorizontalLinePrimitive1.Parent = this.PageHeaderBand1;
            this.HeaderBand1.Page = this.Page1;
            this.HeaderBand1.Parent = this.Page1;
            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.HeaderBand1;
            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.HeaderBand1;
            this.Text13.Page = this.Page1;
            this.Text13.Parent = this.HeaderBand1;
            this.Text14.Page = this.Page1;
            this.Text14.Parent = this.HeaderBand1;
            this.Text15.Page = this.Page1;
            this.Text15.Parent = this.HeaderBand1;
            this.Text16.Page = this.Page1;
            this.Text16.Parent = this.HeaderBand1;
            this.Text17.Page = this.Page1;
            this.Text17.Parent = this.HeaderBand1;
            this.Text18.Page = this.Page1;
            this.Text18.Parent = this.HeaderBand1;
            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.HeaderBand1;
            this.Text20.Page = this.Page1;
            this.Text20.Parent = this.HeaderBand1;
            this.Text21.Page = this.Page1;
            this.Text21.Parent = this.HeaderBand1;
            this.Text22.Page = this.Page1;
            this.Text22.Parent = this.HeaderBand1;
            this.Text23.Page = this.Page1;
            this.Text23.Parent = this.HeaderBand1;
            this.Text24.Page = this.Page1;
            this.Text24.Parent = this.HeaderBand1;
            this.Text51.Page = this.Page1;
            this.Text51.Parent = this.HeaderBand1;
            this.GroupHeaderBand1.Page = this.Page1;
            this.GroupHeaderBand1.Parent = this.Page1;
            this.Text39.Page = this.Page1;
            this.Text39.Parent = this.GroupHeaderBand1;
            this.DataBand1.Page = this.Page1;
            this.DataBand1.Parent = this.Page1;
            this.Text25.Page = this.Page1;
            this.Text25.Parent = this.DataBand1;
            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.DataBand1;
            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.DataBand1;
            this.Text28.Page = this.Page1;
            this.Text28.Parent = this.DataBand1;
            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.DataBand1;
            this.Text30.Page = this.Page1;
            this.Text30.Parent = this.DataBand1;
            this.Text31.Page = this.Page1;
            this.Text31.Parent = this.DataBand1;
            this.Text32.Page = this.Page1;
            this.Text32.Parent = this.DataBand1;
            this.Text33.Page = this.Page1;
            this.Text33.Parent = this.DataBand1;
            this.Text34.Page = this.Page1;
            this.Text34.Parent = this.DataBand1;
            this.Text35.Page = this.Page1;
            this.Text35.Parent = this.DataBand1;
            this.Text37.Page = this.Page1;
            this.Text37.Parent = this.DataBand1;
            this.Text38.Page = this.Page1;
            this.Text38.Parent = this.DataBand1;
            this.Text36.Page = this.Page1;
            this.Text36.Parent = this.DataBand1;
            this.Text52.Page = this.Page1;
            this.Text52.Parent = this.DataBand1;
            this.GroupFooterBand1.Page = this.Page1;
            this.GroupFooterBand1.Parent = this.Page1;
            this.Text40.Page = this.Page1;
            this.Text40.Parent = this.GroupFooterBand1;
            this.Text41.Page = this.Page1;
            this.Text41.Parent = this.GroupFooterBand1;
            this.Text42.Page = this.Page1;
            this.Text42.Parent = this.GroupFooterBand1;
            this.Text43.Page = this.Page1;
            this.Text43.Parent = this.GroupFooterBand1;
            this.Text44.Page = this.Page1;
            this.Text44.Parent = this.GroupFooterBand1;
            this.HorizontalLinePrimitive2.Page = this.Page1;
            this.HorizontalLinePrimitive2.Parent = this.GroupFooterBand1;
            this.ReportSummaryBand1.Page = this.Page1;
            this.ReportSummaryBand1.Parent = this.Page1;
            this.Text45.Page = this.Page1;
            this.Text45.Parent = this.ReportSummaryBand1;
            this.Text46.Page = this.Page1;
            this.Text46.Parent = this.ReportSummaryBand1;
            this.Text47.Page = this.Page1;
            this.Text47.Parent = this.ReportSummaryBand1;
            this.Text48.Page = this.Page1;
            this.Text48.Parent = this.ReportSummaryBand1;
            this.Text49.Page = this.Page1;
            this.Text49.Parent = this.ReportSummaryBand1;
            this.HorizontalLinePrimitive3.Page = this.Page1;
            this.HorizontalLinePrimitive3.Parent = this.ReportSummaryBand1;
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand1,
            this.HeaderBand1,
            this.GroupHeaderBand1,
            this.DataBand1,
            this.GroupFooterBand1,
            this.ReportSummaryBand1});
            this.PageHeaderBand1.Components.Clear();
            this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text4,
            this.Text5,
            this.Text6,
            this.Text7,
            this.Text8,
            this.Text9,
            this.Text10,
            this.Text50,
            this.Text2,
            this.Text3,
            this.HorizontalLinePrimitive1});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text11,
            this.Text12,
            this.Text13,
            this.Text14,
            this.Text15,
            this.Text16,
            this.Text17,
            this.Text18,
            this.Text19,
            this.Text20,
            this.Text21,
            this.Text22,
            this.Text23,
            this.Text24,
            this.Text51});
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text39});
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text25,
            this.Text26,
            this.Text27,
            this.Text28,
            this.Text29,
            this.Text30,
            this.Text31,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text35,
            this.Text37,
            this.Text38,
            this.Text36,
            this.Text52});
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text40,
            this.Text41,
            this.Text42,
            this.Text43,
            this.Text44,
            this.HorizontalLinePrimitive2});
            this.ReportSummaryBand1.Components.Clear();
            this.ReportSummaryBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text45,
            this.Text46,
            this.Text47,
            this.Text48,
            this.Text49,
            this.HorizontalLinePrimitive3});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Page1});
            this.DataSources.Add(this.sp_Registro_Sel);
            this.DataSources.Add(this.sp_venPedidosporArticulo);
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@rutcte", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codfam", 22, 50));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codsub", 22, 50));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@artini", 22, 50));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@artfin", 22, 50));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codloc", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@coddoc", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@unineg", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codana", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@codven", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@totcodfam", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@Totcodsub", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@Totcodart", 8, 0));
            this.sp_venPedidosporArticulo.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@tipo", 8, 0));
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.sp_venPedidosporArticulo.Connecting += new System.EventHandler(this.Getsp_venPedidosporArticulo_SqlCommand);
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONPELVINEX", "CONECCIONPELVINEX", "", false));
        }
    }
}
