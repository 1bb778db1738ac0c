// The root of the report's setup, which the files of this folder lack (Report.cs calls it): it
// creates the data sources, totals, page, bands and texts, subscribes each handler of the other
// files to its component, and declares the query parameters the Connecting handlers fill in.
// Written from the declared fields and handlers. The original positions are not known, so each
// page lays its columns on one grid: a caption, its value and its sums at the same x and width
// (the book's lines in two rows: the document, then its amounts), a section title on its own row
// above its captions, and each label beside its value.
// The bands that hold no texts (GroupHeaderBand2, DataBand1) take no height, so they leave no
// blank row for each group or line.
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Builds two 21 by 29.7 cm pages. Principal prints one row per sp_venLibro_Venta record
        /// between its group header and footer. Resumen reads the same source again for group sums
        /// and lists the Impuestos rows, and both sources take the same four parameters. Each
        /// component gets its Page and Parent first, then the Clear-then-AddRange lists attach it
        /// to its band.
        /// </summary>
        private void InitializeComponent()
        {
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.priSucursales = new priSucursalesDataSource();
            this.DatosSucursal = new DatosSucursalDataSource();
            this.sp_venLibro_Venta = new sp_venLibro_VentaDataSource();
            this.MESES = new MESESDataSource();
            this.Impuestos = new ImpuestosDataSource();
            this.NeedsCompiling = false;
            this.Text78_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text34_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text71_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text72_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text73_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text83_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text33_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text35_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text39_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text45_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text31_SumD = new Stimulsoft.Report.Dictionary.StiSumDoubleFunctionService();
            this.Text87_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text49_Sum1 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text49_Sum2 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text59_Sum1 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text59_Sum2 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text60_Sum1 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text60_Sum2 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text47_Sum1 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text47_Sum2 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text85_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text89_Sum1 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.Text89_Sum2 = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReportAlias = "VenLibro_VentaExtendido";
            this.ReportName = "VenLibro_VentaExtendido";
            this.ReportFile = "VenLibro_VentaExtendido.mrt";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Principal = new Stimulsoft.Report.Components.StiPage();
            this.Principal.Guid = "8804b01fe5f36aa163269316113bacde";
            this.Principal.Name = "Principal";
            this.Principal.PageWidth = 21;
            this.Principal.PageHeight = 29.7;
            this.Principal.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Principal.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Principal.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageHeaderBand1 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 1D);
            this.PageHeaderBand1.Name = "PageHeaderBand1";
            this.PageHeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageHeaderBand1.BeforePrint += new System.EventHandler(this.PageHeaderBand1_Conditions);
            this.Text5 = new Stimulsoft.Report.Components.StiText();
            this.Text5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 4D, 0.5D);
            this.Text5.Name = "Text5";
            this.Text5.Font = new System.Drawing.Font("Arial", 8F);
            this.Text5.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text5__GetValue);
            this.Text32 = new Stimulsoft.Report.Components.StiText();
            this.Text32.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6.4D, 0.5D);
            this.Text32.Name = "Text32";
            this.Text32.Font = new System.Drawing.Font("Arial", 8F);
            this.Text32.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text32__GetValue);
            this.Text22 = new Stimulsoft.Report.Components.StiText();
            this.Text22.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7D, 0.5D, 1D, 0.5D);
            this.Text22.Name = "Text22";
            this.Text22.Font = new System.Drawing.Font("Arial", 8F);
            this.Text22.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text22__GetValue);
            this.Text23 = new Stimulsoft.Report.Components.StiText();
            this.Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0.5D, 1D, 0.5D);
            this.Text23.Name = "Text23";
            this.Text23.Font = new System.Drawing.Font("Arial", 8F);
            this.Text23.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text23__GetValue);
            this.Text29 = new Stimulsoft.Report.Components.StiText();
            this.Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8D, 0.5D, 3D, 0.5D);
            this.Text29.Name = "Text29";
            this.Text29.Font = new System.Drawing.Font("Arial", 8F);
            this.Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
            this.Text27 = new Stimulsoft.Report.Components.StiText();
            this.Text27.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.4D, 0.5D, 3D, 0.5D);
            this.Text27.Name = "Text27";
            this.Text27.Font = new System.Drawing.Font("Arial", 8F);
            this.Text27.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text27__GetValue);
            this.Text1 = new Stimulsoft.Report.Components.StiText();
            this.Text1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11D, 0D, 8D, 0.5D);
            this.Text1.Name = "Text1";
            this.Text1.Font = new System.Drawing.Font("Arial", 8F);
            this.Text1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text1.BeforePrint += new System.EventHandler(this.Text1_Conditions);
            this.Text1.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text1__GetValue);
            this.PageHeaderBand2 = new Stimulsoft.Report.Components.StiPageHeaderBand();
            this.PageHeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.7D, 19D, 1D);
            this.PageHeaderBand2.Name = "PageHeaderBand2";
            this.PageHeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageHeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageHeaderBand2.BeforePrint += new System.EventHandler(this.PageHeaderBand2_Conditions);
            this.Text25 = new Stimulsoft.Report.Components.StiText();
            this.Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 4D, 0.5D);
            this.Text25.Name = "Text25";
            this.Text25.Font = new System.Drawing.Font("Arial", 8F);
            this.Text25.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text25__GetValue);
            this.Text37 = new Stimulsoft.Report.Components.StiText();
            this.Text37.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6.4D, 0.5D);
            this.Text37.Name = "Text37";
            this.Text37.Font = new System.Drawing.Font("Arial", 8F);
            this.Text37.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text37__GetValue);
            this.Text38 = new Stimulsoft.Report.Components.StiText();
            this.Text38.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7D, 0.5D, 1D, 0.5D);
            this.Text38.Name = "Text38";
            this.Text38.Font = new System.Drawing.Font("Arial", 8F);
            this.Text38.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text38__GetValue);
            this.Text43 = new Stimulsoft.Report.Components.StiText();
            this.Text43.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.4D, 0.5D, 1D, 0.5D);
            this.Text43.Name = "Text43";
            this.Text43.Font = new System.Drawing.Font("Arial", 8F);
            this.Text43.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text43__GetValue);
            this.Text61 = new Stimulsoft.Report.Components.StiText();
            this.Text61.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8D, 0.5D, 3D, 0.5D);
            this.Text61.Name = "Text61";
            this.Text61.Font = new System.Drawing.Font("Arial", 8F);
            this.Text61.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text61__GetValue);
            this.Text62 = new Stimulsoft.Report.Components.StiText();
            this.Text62.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.4D, 0.5D, 3D, 0.5D);
            this.Text62.Name = "Text62";
            this.Text62.Font = new System.Drawing.Font("Arial", 8F);
            this.Text62.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text62__GetValue);
            this.PageFooterBand1 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.4D, 19D, 0.5D);
            this.PageFooterBand1.Name = "PageFooterBand1";
            this.PageFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text36 = new Stimulsoft.Report.Components.StiText();
            this.Text36.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text36.Name = "Text36";
            this.Text36.Font = new System.Drawing.Font("Arial", 8F);
            this.Text36.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text36__GetValue);
            this.Text26 = new Stimulsoft.Report.Components.StiText();
            this.Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text26.Name = "Text26";
            this.Text26.Font = new System.Drawing.Font("Arial", 8F);
            this.Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
            this.GroupHeaderBand3 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.1D, 19D, 0.5D);
            this.GroupHeaderBand3.Name = "GroupHeaderBand3";
            this.GroupHeaderBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.GroupHeaderBand3.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand3__GetValue);
            this.Text90 = new Stimulsoft.Report.Components.StiText();
            this.Text90.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.5D);
            this.Text90.Name = "Text90";
            this.Text90.Font = new System.Drawing.Font("Arial", 8F);
            this.Text90.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text90__GetValue);
            this.HeaderBand1 = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.8D, 19D, 1D);
            this.HeaderBand1.Name = "HeaderBand1";
            this.HeaderBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text11 = new Stimulsoft.Report.Components.StiText();
            this.Text11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.4D, 0D, 3.2D, 0.5D);
            this.Text11.Name = "Text11";
            this.Text11.Font = new System.Drawing.Font("Arial", 8F);
            this.Text11.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text11__GetValue);
            this.Text4 = new Stimulsoft.Report.Components.StiText();
            this.Text4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.8D, 0D, 11.2D, 0.5D);
            this.Text4.Name = "Text4";
            this.Text4.Font = new System.Drawing.Font("Arial", 8F);
            this.Text4.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text4__GetValue);
            this.Text19 = new Stimulsoft.Report.Components.StiText();
            this.Text19.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.4D, 0.5D, 1.9D, 0.5D);
            this.Text19.Name = "Text19";
            this.Text19.Font = new System.Drawing.Font("Arial", 8F);
            this.Text19.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text19__GetValue);
            this.Text7 = new Stimulsoft.Report.Components.StiText();
            this.Text7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1D, 0D, 1.4D, 0.5D);
            this.Text7.Name = "Text7";
            this.Text7.Font = new System.Drawing.Font("Arial", 8F);
            this.Text7.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text7__GetValue);
            this.Text2 = new Stimulsoft.Report.Components.StiText();
            this.Text2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.5D, 0.5D, 1.9D, 0.5D);
            this.Text2.Name = "Text2";
            this.Text2.Font = new System.Drawing.Font("Arial", 8F);
            this.Text2.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text2__GetValue);
            this.Text3 = new Stimulsoft.Report.Components.StiText();
            this.Text3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 0.5D, 1.9D, 0.5D);
            this.Text3.Name = "Text3";
            this.Text3.Font = new System.Drawing.Font("Arial", 8F);
            this.Text3.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text3__GetValue);
            this.Text8 = new Stimulsoft.Report.Components.StiText();
            this.Text8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.2D, 0.5D, 1.9D, 0.5D);
            this.Text8.Name = "Text8";
            this.Text8.Font = new System.Drawing.Font("Arial", 8F);
            this.Text8.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text8__GetValue);
            this.Text13 = new Stimulsoft.Report.Components.StiText();
            this.Text13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0.5D, 1.9D, 0.5D);
            this.Text13.Name = "Text13";
            this.Text13.Font = new System.Drawing.Font("Arial", 8F);
            this.Text13.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text13__GetValue);
            this.Text28 = new Stimulsoft.Report.Components.StiText();
            this.Text28.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 2.2D, 0.5D);
            this.Text28.Name = "Text28";
            this.Text28.Font = new System.Drawing.Font("Arial", 8F);
            this.Text28.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text28__GetValue);
            this.Text48 = new Stimulsoft.Report.Components.StiText();
            this.Text48.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1D, 0.5D);
            this.Text48.Name = "Text48";
            this.Text48.Font = new System.Drawing.Font("Arial", 8F);
            this.Text48.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text48__GetValue);
            this.Text68 = new Stimulsoft.Report.Components.StiText();
            this.Text68.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.1D, 0.5D, 1.9D, 0.5D);
            this.Text68.Name = "Text68";
            this.Text68.Font = new System.Drawing.Font("Arial", 8F);
            this.Text68.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text68__GetValue);
            this.Text99 = new Stimulsoft.Report.Components.StiText();
            this.Text99.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17D, 0.5D, 2D, 0.5D);
            this.Text99.Name = "Text99";
            this.Text99.Font = new System.Drawing.Font("Arial", 8F);
            this.Text99.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text99__GetValue);
            this.Datasp_venLibro_Venta = new Stimulsoft.Report.Components.StiDataBand();
            this.Datasp_venLibro_Venta.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4D, 19D, 1D);
            this.Datasp_venLibro_Venta.Name = "Datasp_venLibro_Venta";
            this.Datasp_venLibro_Venta.DataSourceName = "sp_venLibro_Venta";
            this.Datasp_venLibro_Venta.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Datasp_venLibro_Venta.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Datasp_venLibro_Venta.BeginRender += new System.EventHandler(this.Datasp_venLibro_Venta__BeginRender);
            this.Datasp_venLibro_Venta.EndRender += new System.EventHandler(this.Datasp_venLibro_Venta__EndRender);
            this.Datasp_venLibro_Venta.Rendering += new System.EventHandler(this.Datasp_venLibro_Venta__Rendering);
            this.Text52 = new Stimulsoft.Report.Components.StiText();
            this.Text52.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1D, 0D, 1.4D, 0.5D);
            this.Text52.Name = "Text52";
            this.Text52.Font = new System.Drawing.Font("Arial", 8F);
            this.Text52.GetTag += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text52__GetTag);
            this.Text52.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text52__GetValue);
            this.Text52.GetToolTip += new Stimulsoft.Report.Events.StiValueEventHandler(this.Text52__GetToolTip);
            this.Text53 = new Stimulsoft.Report.Components.StiText();
            this.Text53.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 2.2D, 0.5D);
            this.Text53.Name = "Text53";
            this.Text53.Font = new System.Drawing.Font("Arial", 8F);
            this.Text53.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text53__GetValue);
            this.Text54 = new Stimulsoft.Report.Components.StiText();
            this.Text54.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.8D, 0D, 11.2D, 0.5D);
            this.Text54.Name = "Text54";
            this.Text54.Font = new System.Drawing.Font("Arial", 8F);
            this.Text54.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text54__GetValue);
            this.Text55 = new Stimulsoft.Report.Components.StiText();
            this.Text55.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.5D, 0.5D, 1.9D, 0.5D);
            this.Text55.Name = "Text55";
            this.Text55.Font = new System.Drawing.Font("Arial", 8F);
            this.Text55.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text55__GetValue);
            this.Text56 = new Stimulsoft.Report.Components.StiText();
            this.Text56.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0.5D, 1.9D, 0.5D);
            this.Text56.Name = "Text56";
            this.Text56.Font = new System.Drawing.Font("Arial", 8F);
            this.Text56.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text56__GetValue);
            this.Text57 = new Stimulsoft.Report.Components.StiText();
            this.Text57.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.4D, 0.5D, 1.9D, 0.5D);
            this.Text57.Name = "Text57";
            this.Text57.Font = new System.Drawing.Font("Arial", 8F);
            this.Text57.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text57__GetValue);
            this.Text58 = new Stimulsoft.Report.Components.StiText();
            this.Text58.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.4D, 0D, 3.2D, 0.5D);
            this.Text58.Name = "Text58";
            this.Text58.Font = new System.Drawing.Font("Arial", 8F);
            this.Text58.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text58__GetValue);
            this.Text50 = new Stimulsoft.Report.Components.StiText();
            this.Text50.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 0.5D, 1.9D, 0.5D);
            this.Text50.Name = "Text50";
            this.Text50.Font = new System.Drawing.Font("Arial", 8F);
            this.Text50.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text50__GetValue);
            this.Text51 = new Stimulsoft.Report.Components.StiText();
            this.Text51.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.2D, 0.5D, 1.9D, 0.5D);
            this.Text51.Name = "Text51";
            this.Text51.Font = new System.Drawing.Font("Arial", 8F);
            this.Text51.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text51__GetValue);
            this.Text10 = new Stimulsoft.Report.Components.StiText();
            this.Text10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1D, 0.5D);
            this.Text10.Name = "Text10";
            this.Text10.Font = new System.Drawing.Font("Arial", 8F);
            this.Text10.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text10__GetValue);
            this.Text82 = new Stimulsoft.Report.Components.StiText();
            this.Text82.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.1D, 0.5D, 1.9D, 0.5D);
            this.Text82.Name = "Text82";
            this.Text82.Font = new System.Drawing.Font("Arial", 8F);
            this.Text82.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text82__GetValue);
            this.Text98 = new Stimulsoft.Report.Components.StiText();
            this.Text98.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17D, 0.5D, 2D, 0.5D);
            this.Text98.Name = "Text98";
            this.Text98.Font = new System.Drawing.Font("Arial", 8F);
            this.Text98.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text98__GetValue);
            this.GroupFooterBand1 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.2D, 19D, 1D);
            this.GroupFooterBand1.Name = "GroupFooterBand1";
            this.GroupFooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text78 = new Stimulsoft.Report.Components.StiText();
            this.Text78.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.2D, 0.5D, 1.9D, 0.5D);
            this.Text78.Name = "Text78";
            this.Text78.Font = new System.Drawing.Font("Arial", 8F);
            this.Text78.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text78__GetValue);
            this.Text79 = new Stimulsoft.Report.Components.StiText();
            this.Text79.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 2.6D, 0.5D);
            this.Text79.Name = "Text79";
            this.Text79.Font = new System.Drawing.Font("Arial", 8F);
            this.Text79.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text79__GetValue);
            this.Text77 = new Stimulsoft.Report.Components.StiText();
            this.Text77.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6D, 0D, 6D, 0.5D);
            this.Text77.Name = "Text77";
            this.Text77.Font = new System.Drawing.Font("Arial", 8F);
            this.Text77.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text77__GetValue);
            this.Text34 = new Stimulsoft.Report.Components.StiText();
            this.Text34.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.3D, 0.5D, 1.9D, 0.5D);
            this.Text34.Name = "Text34";
            this.Text34.Font = new System.Drawing.Font("Arial", 8F);
            this.Text34.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text34__GetValue);
            this.Text71 = new Stimulsoft.Report.Components.StiText();
            this.Text71.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0.5D, 1.9D, 0.5D);
            this.Text71.Name = "Text71";
            this.Text71.Font = new System.Drawing.Font("Arial", 8F);
            this.Text71.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text71__GetValue);
            this.Text72 = new Stimulsoft.Report.Components.StiText();
            this.Text72.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.5D, 0.5D, 1.9D, 0.5D);
            this.Text72.Name = "Text72";
            this.Text72.Font = new System.Drawing.Font("Arial", 8F);
            this.Text72.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text72__GetValue);
            this.Text73 = new Stimulsoft.Report.Components.StiText();
            this.Text73.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.4D, 0.5D, 1.9D, 0.5D);
            this.Text73.Name = "Text73";
            this.Text73.Font = new System.Drawing.Font("Arial", 8F);
            this.Text73.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text73__GetValue);
            this.Text83 = new Stimulsoft.Report.Components.StiText();
            this.Text83.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.1D, 0.5D, 1.9D, 0.5D);
            this.Text83.Name = "Text83";
            this.Text83.Font = new System.Drawing.Font("Arial", 8F);
            this.Text83.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text83__GetValue);
            this.Resumen = new Stimulsoft.Report.Components.StiPage();
            this.Resumen.Guid = "8332fbec31ac4a3cd9d819230e7a6087";
            this.Resumen.Name = "Resumen";
            this.Resumen.PageWidth = 21;
            this.Resumen.PageHeight = 29.7;
            this.Resumen.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            this.Resumen.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Resumen.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PageFooterBand2 = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PageFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 19D, 0.5D);
            this.PageFooterBand2.Name = "PageFooterBand2";
            this.PageFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PageFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text9 = new Stimulsoft.Report.Components.StiText();
            this.Text9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 9.5D, 0.5D);
            this.Text9.Name = "Text9";
            this.Text9.Font = new System.Drawing.Font("Arial", 8F);
            this.Text9.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text9__GetValue);
            this.Text12 = new Stimulsoft.Report.Components.StiText();
            this.Text12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.5D, 0D, 9.5D, 0.5D);
            this.Text12.Name = "Text12";
            this.Text12.Font = new System.Drawing.Font("Arial", 8F);
            this.Text12.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text12__GetValue);
            this.ReportTitleBand2 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.7D, 19D, 1.5D);
            this.ReportTitleBand2.Name = "ReportTitleBand2";
            this.ReportTitleBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ReportTitleBand2.BeforePrint += new System.EventHandler(this.ReportTitleBand2_Conditions);
            this.Text14 = new Stimulsoft.Report.Components.StiText();
            this.Text14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3D, 0.5D);
            this.Text14.Name = "Text14";
            this.Text14.Font = new System.Drawing.Font("Arial", 8F);
            this.Text14.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text14__GetValue);
            this.Text16 = new Stimulsoft.Report.Components.StiText();
            this.Text16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.4D, 0D, 1D, 0.5D);
            this.Text16.Name = "Text16";
            this.Text16.Font = new System.Drawing.Font("Arial", 8F);
            this.Text16.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text16__GetValue);
            this.Text17 = new Stimulsoft.Report.Components.StiText();
            this.Text17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 1D, 0.5D);
            this.Text17.Name = "Text17";
            this.Text17.Font = new System.Drawing.Font("Arial", 8F);
            this.Text17.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text17__GetValue);
            this.Text18 = new Stimulsoft.Report.Components.StiText();
            this.Text18.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.4D, 0D, 3D, 0.5D);
            this.Text18.Name = "Text18";
            this.Text18.Font = new System.Drawing.Font("Arial", 8F);
            this.Text18.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text18__GetValue);
            this.Text20 = new Stimulsoft.Report.Components.StiText();
            this.Text20.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6D, 0D, 3D, 0.5D);
            this.Text20.Name = "Text20";
            this.Text20.Font = new System.Drawing.Font("Arial", 8F);
            this.Text20.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text20__GetValue);
            this.Text6 = new Stimulsoft.Report.Components.StiText();
            this.Text6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12D, 0D, 7D, 0.5D);
            this.Text6.Name = "Text6";
            this.Text6.Font = new System.Drawing.Font("Arial", 8F);
            this.Text6.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text6.BeforePrint += new System.EventHandler(this.Text6_Conditions);
            this.Text6.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text6__GetValue);
            this.Text21 = new Stimulsoft.Report.Components.StiText();
            this.Text21.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6D, 0.5D);
            this.Text21.Name = "Text21";
            this.Text21.Font = new System.Drawing.Font("Arial", 8F);
            this.Text21.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text21__GetValue);
            this.Text40 = new Stimulsoft.Report.Components.StiText();
            this.Text40.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.8D, 1D, 2.2D, 0.5D);
            this.Text40.Name = "Text40";
            this.Text40.Font = new System.Drawing.Font("Arial", 8F);
            this.Text40.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text40__GetValue);
            this.Text41 = new Stimulsoft.Report.Components.StiText();
            this.Text41.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 1D, 2.2D, 0.5D);
            this.Text41.Name = "Text41";
            this.Text41.Font = new System.Drawing.Font("Arial", 8F);
            this.Text41.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text41__GetValue);
            this.Text42 = new Stimulsoft.Report.Components.StiText();
            this.Text42.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.2D, 1D, 2.2D, 0.5D);
            this.Text42.Name = "Text42";
            this.Text42.Font = new System.Drawing.Font("Arial", 8F);
            this.Text42.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text42__GetValue);
            this.Text44 = new Stimulsoft.Report.Components.StiText();
            this.Text44.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 1D, 2.2D, 0.5D);
            this.Text44.Name = "Text44";
            this.Text44.Font = new System.Drawing.Font("Arial", 8F);
            this.Text44.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text44__GetValue);
            this.Text46 = new Stimulsoft.Report.Components.StiText();
            this.Text46.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6D, 1D, 2D, 0.5D);
            this.Text46.Name = "Text46";
            this.Text46.Font = new System.Drawing.Font("Arial", 8F);
            this.Text46.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text46__GetValue);
            this.Text15 = new Stimulsoft.Report.Components.StiText();
            this.Text15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 5.6D, 0.5D);
            this.Text15.Name = "Text15";
            this.Text15.Font = new System.Drawing.Font("Arial", 8F);
            this.Text15.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text15__GetValue);
            this.Text88 = new Stimulsoft.Report.Components.StiText();
            this.Text88.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.4D, 1D, 2.2D, 0.5D);
            this.Text88.Name = "Text88";
            this.Text88.Font = new System.Drawing.Font("Arial", 8F);
            this.Text88.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text88__GetValue);
            this.ReportTitleBand4 = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.ReportTitleBand4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1.9D, 19D, 1.5D);
            this.ReportTitleBand4.Name = "ReportTitleBand4";
            this.ReportTitleBand4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ReportTitleBand4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ReportTitleBand4.BeforePrint += new System.EventHandler(this.ReportTitleBand4_Conditions);
            this.Text63 = new Stimulsoft.Report.Components.StiText();
            this.Text63.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 3D, 0.5D);
            this.Text63.Name = "Text63";
            this.Text63.Font = new System.Drawing.Font("Arial", 8F);
            this.Text63.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text63__GetValue);
            this.Text64 = new Stimulsoft.Report.Components.StiText();
            this.Text64.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(3.4D, 0D, 1D, 0.5D);
            this.Text64.Name = "Text64";
            this.Text64.Font = new System.Drawing.Font("Arial", 8F);
            this.Text64.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text64__GetValue);
            this.Text65 = new Stimulsoft.Report.Components.StiText();
            this.Text65.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 1D, 0.5D);
            this.Text65.Name = "Text65";
            this.Text65.Font = new System.Drawing.Font("Arial", 8F);
            this.Text65.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text65__GetValue);
            this.Text66 = new Stimulsoft.Report.Components.StiText();
            this.Text66.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.4D, 0D, 3D, 0.5D);
            this.Text66.Name = "Text66";
            this.Text66.Font = new System.Drawing.Font("Arial", 8F);
            this.Text66.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text66__GetValue);
            this.Text67 = new Stimulsoft.Report.Components.StiText();
            this.Text67.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6D, 0D, 3D, 0.5D);
            this.Text67.Name = "Text67";
            this.Text67.Font = new System.Drawing.Font("Arial", 8F);
            this.Text67.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text67__GetValue);
            this.Text69 = new Stimulsoft.Report.Components.StiText();
            this.Text69.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 6D, 0.5D);
            this.Text69.Name = "Text69";
            this.Text69.Font = new System.Drawing.Font("Arial", 8F);
            this.Text69.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text69__GetValue);
            this.Text70 = new Stimulsoft.Report.Components.StiText();
            this.Text70.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.8D, 1D, 2.2D, 0.5D);
            this.Text70.Name = "Text70";
            this.Text70.Font = new System.Drawing.Font("Arial", 8F);
            this.Text70.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text70__GetValue);
            this.Text74 = new Stimulsoft.Report.Components.StiText();
            this.Text74.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 1D, 2.2D, 0.5D);
            this.Text74.Name = "Text74";
            this.Text74.Font = new System.Drawing.Font("Arial", 8F);
            this.Text74.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text74__GetValue);
            this.Text75 = new Stimulsoft.Report.Components.StiText();
            this.Text75.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.2D, 1D, 2.2D, 0.5D);
            this.Text75.Name = "Text75";
            this.Text75.Font = new System.Drawing.Font("Arial", 8F);
            this.Text75.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text75__GetValue);
            this.Text76 = new Stimulsoft.Report.Components.StiText();
            this.Text76.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 1D, 2.2D, 0.5D);
            this.Text76.Name = "Text76";
            this.Text76.Font = new System.Drawing.Font("Arial", 8F);
            this.Text76.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text76__GetValue);
            this.Text80 = new Stimulsoft.Report.Components.StiText();
            this.Text80.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6D, 1D, 2D, 0.5D);
            this.Text80.Name = "Text80";
            this.Text80.Font = new System.Drawing.Font("Arial", 8F);
            this.Text80.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text80__GetValue);
            this.Text81 = new Stimulsoft.Report.Components.StiText();
            this.Text81.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 1D, 5.6D, 0.5D);
            this.Text81.Name = "Text81";
            this.Text81.Font = new System.Drawing.Font("Arial", 8F);
            this.Text81.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text81__GetValue);
            this.Text86 = new Stimulsoft.Report.Components.StiText();
            this.Text86.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.4D, 1D, 2.2D, 0.5D);
            this.Text86.Name = "Text86";
            this.Text86.Font = new System.Drawing.Font("Arial", 8F);
            this.Text86.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text86__GetValue);
            this.GroupHeaderBand2 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.1D, 19D, 0D);
            this.GroupHeaderBand2.Name = "GroupHeaderBand2";
            this.GroupHeaderBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderBand2.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand2__GetValue);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.DataBand1 = new Stimulsoft.Report.Components.StiDataBand();
            this.DataBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.8D, 19D, 0D);
            this.DataBand1.Name = "DataBand1";
            this.DataBand1.DataSourceName = "sp_venLibro_Venta";
            this.DataBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.GroupFooterBand2 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 4.5D, 19D, 0.5D);
            this.GroupFooterBand2.Name = "GroupFooterBand2";
            this.GroupFooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text33 = new Stimulsoft.Report.Components.StiText();
            this.Text33.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.8D, 0D, 2.2D, 0.5D);
            this.Text33.Name = "Text33";
            this.Text33.Font = new System.Drawing.Font("Arial", 8F);
            this.Text33.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text33__GetValue);
            this.Text35 = new Stimulsoft.Report.Components.StiText();
            this.Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 2.2D, 0.5D);
            this.Text35.Name = "Text35";
            this.Text35.Font = new System.Drawing.Font("Arial", 8F);
            this.Text35.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text35__GetValue);
            this.Text39 = new Stimulsoft.Report.Components.StiText();
            this.Text39.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0D, 2.2D, 0.5D);
            this.Text39.Name = "Text39";
            this.Text39.Font = new System.Drawing.Font("Arial", 8F);
            this.Text39.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text39__GetValue);
            this.Text45 = new Stimulsoft.Report.Components.StiText();
            this.Text45.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.2D, 0D, 2.2D, 0.5D);
            this.Text45.Name = "Text45";
            this.Text45.Font = new System.Drawing.Font("Arial", 8F);
            this.Text45.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text45__GetValue);
            this.Text30 = new Stimulsoft.Report.Components.StiText();
            this.Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 5.6D, 0.5D);
            this.Text30.Name = "Text30";
            this.Text30.Font = new System.Drawing.Font("Arial", 8F);
            this.Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
            this.Text31 = new Stimulsoft.Report.Components.StiText();
            this.Text31.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6D, 0D, 2D, 0.5D);
            this.Text31.Name = "Text31";
            this.Text31.Font = new System.Drawing.Font("Arial", 8F);
            this.Text31.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text31__GetValue);
            this.Text87 = new Stimulsoft.Report.Components.StiText();
            this.Text87.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.4D, 0D, 2.2D, 0.5D);
            this.Text87.Name = "Text87";
            this.Text87.Font = new System.Drawing.Font("Arial", 8F);
            this.Text87.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text87__GetValue);
            this.FooterBand2 = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.2D, 19D, 0.5D);
            this.FooterBand2.Name = "FooterBand2";
            this.FooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text49 = new Stimulsoft.Report.Components.StiText();
            this.Text49.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.2D, 0D, 2.2D, 0.5D);
            this.Text49.Name = "Text49";
            this.Text49.Font = new System.Drawing.Font("Arial", 8F);
            this.Text49.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text49__GetValue);
            this.Text59 = new Stimulsoft.Report.Components.StiText();
            this.Text59.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10D, 0D, 2.2D, 0.5D);
            this.Text59.Name = "Text59";
            this.Text59.Font = new System.Drawing.Font("Arial", 8F);
            this.Text59.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text59__GetValue);
            this.Text60 = new Stimulsoft.Report.Components.StiText();
            this.Text60.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.6D, 0D, 2.2D, 0.5D);
            this.Text60.Name = "Text60";
            this.Text60.Font = new System.Drawing.Font("Arial", 8F);
            this.Text60.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text60__GetValue);
            this.Text47 = new Stimulsoft.Report.Components.StiText();
            this.Text47.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.8D, 0D, 2.2D, 0.5D);
            this.Text47.Name = "Text47";
            this.Text47.Font = new System.Drawing.Font("Arial", 8F);
            this.Text47.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text47__GetValue);
            this.Text84 = new Stimulsoft.Report.Components.StiText();
            this.Text84.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 5.6D, 0.5D);
            this.Text84.Name = "Text84";
            this.Text84.Font = new System.Drawing.Font("Arial", 8F);
            this.Text84.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text84__GetValue);
            this.Text85 = new Stimulsoft.Report.Components.StiText();
            this.Text85.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6D, 0D, 2D, 0.5D);
            this.Text85.Name = "Text85";
            this.Text85.Font = new System.Drawing.Font("Arial", 8F);
            this.Text85.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text85__GetValue);
            this.Text89 = new Stimulsoft.Report.Components.StiText();
            this.Text89.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.4D, 0D, 2.2D, 0.5D);
            this.Text89.Name = "Text89";
            this.Text89.Font = new System.Drawing.Font("Arial", 8F);
            this.Text89.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text89__GetValue);
            this.GroupHeaderImpuestos = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            this.GroupHeaderImpuestos.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.9D, 19D, 1D);
            this.GroupHeaderImpuestos.Name = "GroupHeaderImpuestos";
            this.GroupHeaderImpuestos.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderImpuestos.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupHeaderImpuestos.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderImpuestos__GetValue);
            this.Text92 = new Stimulsoft.Report.Components.StiText();
            this.Text92.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0.5D, 2.2D, 0.5D);
            this.Text92.Name = "Text92";
            this.Text92.Font = new System.Drawing.Font("Arial", 8F);
            this.Text92.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text92__GetValue);
            this.Text94 = new Stimulsoft.Report.Components.StiText();
            this.Text94.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.8D, 0.5D, 2.2D, 0.5D);
            this.Text94.Name = "Text94";
            this.Text94.Font = new System.Drawing.Font("Arial", 8F);
            this.Text94.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text94__GetValue);
            this.Text95 = new Stimulsoft.Report.Components.StiText();
            this.Text95.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.6D, 0.5D, 6D, 0.5D);
            this.Text95.Name = "Text95";
            this.Text95.Font = new System.Drawing.Font("Arial", 8F);
            this.Text95.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text95__GetValue);
            this.Text96 = new Stimulsoft.Report.Components.StiText();
            this.Text96.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.5D, 1.6D, 0.5D);
            this.Text96.Name = "Text96";
            this.Text96.Font = new System.Drawing.Font("Arial", 8F);
            this.Text96.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text96__GetValue);
            this.Text93 = new Stimulsoft.Report.Components.StiText();
            this.Text93.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 6D, 0.5D);
            this.Text93.Name = "Text93";
            this.Text93.Font = new System.Drawing.Font("Arial", 8F);
            this.Text93.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text93__GetValue);
            this.Text100 = new Stimulsoft.Report.Components.StiText();
            this.Text100.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12D, 0.5D, 5.6D, 0.5D);
            this.Text100.Name = "Text100";
            this.Text100.Font = new System.Drawing.Font("Arial", 8F);
            this.Text100.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text100__GetValue);
            this.DataImpuestos = new Stimulsoft.Report.Components.StiDataBand();
            this.DataImpuestos.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 6.6D, 19D, 0.5D);
            this.DataImpuestos.Name = "DataImpuestos";
            this.DataImpuestos.DataSourceName = "Impuestos";
            this.DataImpuestos.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataImpuestos.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.DataImpuestos_codigo = new Stimulsoft.Report.Components.StiText();
            this.DataImpuestos_codigo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 1.6D, 0.5D);
            this.DataImpuestos_codigo.Name = "DataImpuestos_codigo";
            this.DataImpuestos_codigo.Font = new System.Drawing.Font("Arial", 8F);
            this.DataImpuestos_codigo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.DataImpuestos_codigo__GetValue);
            this.DataImpuestos_descripcion = new Stimulsoft.Report.Components.StiText();
            this.DataImpuestos_descripcion.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.6D, 0D, 6D, 0.5D);
            this.DataImpuestos_descripcion.Name = "DataImpuestos_descripcion";
            this.DataImpuestos_descripcion.Font = new System.Drawing.Font("Arial", 8F);
            this.DataImpuestos_descripcion.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.DataImpuestos_descripcion__GetValue);
            this.Text97 = new Stimulsoft.Report.Components.StiText();
            this.Text97.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(7.6D, 0D, 2.2D, 0.5D);
            this.Text97.Name = "Text97";
            this.Text97.Font = new System.Drawing.Font("Arial", 8F);
            this.Text97.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text97__GetValue);
            this.Text91 = new Stimulsoft.Report.Components.StiText();
            this.Text91.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.8D, 0D, 2.2D, 0.5D);
            this.Text91.Name = "Text91";
            this.Text91.Font = new System.Drawing.Font("Arial", 8F);
            this.Text91.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text91__GetValue);
            this.Text101 = new Stimulsoft.Report.Components.StiText();
            this.Text101.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12D, 0D, 5.6D, 0.5D);
            this.Text101.Name = "Text101";
            this.Text101.Font = new System.Drawing.Font("Arial", 8F);
            this.Text101.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text101__GetValue);
            this.Text52_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            this.Text52.Interaction = this.Text52_Interaction;
            this.Principal_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Resumen_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Principal.Report = this;
            this.PageHeaderBand1.Page = this.Principal;
            this.PageHeaderBand1.Parent = this.Principal;
            this.Text5.Page = this.Principal;
            this.Text5.Parent = this.PageHeaderBand1;
            this.Text32.Page = this.Principal;
            this.Text32.Parent = this.PageHeaderBand1;
            this.Text22.Page = this.Principal;
            this.Text22.Parent = this.PageHeaderBand1;
            this.Text23.Page = this.Principal;
            this.Text23.Parent = this.PageHeaderBand1;
            this.Text29.Page = this.Principal;
            this.Text29.Parent = this.PageHeaderBand1;
            this.Text27.Page = this.Principal;
            this.Text27.Parent = this.PageHeaderBand1;
            this.Text1.Page = this.Principal;
            this.Text1.Parent = this.PageHeaderBand1;
            this.PageHeaderBand2.Page = this.Principal;
            this.PageHeaderBand2.Parent = this.Principal;
            this.Text25.Page = this.Principal;
            this.Text25.Parent = this.PageHeaderBand2;
            this.Text37.Page = this.Principal;
            this.Text37.Parent = this.PageHeaderBand2;
            this.Text38.Page = this.Principal;
            this.Text38.Parent = this.PageHeaderBand2;
            this.Text43.Page = this.Principal;
            this.Text43.Parent = this.PageHeaderBand2;
            this.Text61.Page = this.Principal;
            this.Text61.Parent = this.PageHeaderBand2;
            this.Text62.Page = this.Principal;
            this.Text62.Parent = this.PageHeaderBand2;
            this.PageFooterBand1.Page = this.Principal;
            this.PageFooterBand1.Parent = this.Principal;
            this.Text36.Page = this.Principal;
            this.Text36.Parent = this.PageFooterBand1;
            this.Text26.Page = this.Principal;
            this.Text26.Parent = this.PageFooterBand1;
            this.GroupHeaderBand3.Page = this.Principal;
            this.GroupHeaderBand3.Parent = this.Principal;
            this.Text90.Page = this.Principal;
            this.Text90.Parent = this.GroupHeaderBand3;
            this.HeaderBand1.Page = this.Principal;
            this.HeaderBand1.Parent = this.Principal;
            this.Text11.Page = this.Principal;
            this.Text11.Parent = this.HeaderBand1;
            this.Text4.Page = this.Principal;
            this.Text4.Parent = this.HeaderBand1;
            this.Text19.Page = this.Principal;
            this.Text19.Parent = this.HeaderBand1;
            this.Text7.Page = this.Principal;
            this.Text7.Parent = this.HeaderBand1;
            this.Text2.Page = this.Principal;
            this.Text2.Parent = this.HeaderBand1;
            this.Text3.Page = this.Principal;
            this.Text3.Parent = this.HeaderBand1;
            this.Text8.Page = this.Principal;
            this.Text8.Parent = this.HeaderBand1;
            this.Text13.Page = this.Principal;
            this.Text13.Parent = this.HeaderBand1;
            this.Text28.Page = this.Principal;
            this.Text28.Parent = this.HeaderBand1;
            this.Text48.Page = this.Principal;
            this.Text48.Parent = this.HeaderBand1;
            this.Text68.Page = this.Principal;
            this.Text68.Parent = this.HeaderBand1;
            this.Text99.Page = this.Principal;
            this.Text99.Parent = this.HeaderBand1;
            this.Datasp_venLibro_Venta.Page = this.Principal;
            this.Datasp_venLibro_Venta.Parent = this.Principal;
            this.Text52.Page = this.Principal;
            this.Text52.Parent = this.Datasp_venLibro_Venta;
            this.Text53.Page = this.Principal;
            this.Text53.Parent = this.Datasp_venLibro_Venta;
            this.Text54.Page = this.Principal;
            this.Text54.Parent = this.Datasp_venLibro_Venta;
            this.Text55.Page = this.Principal;
            this.Text55.Parent = this.Datasp_venLibro_Venta;
            this.Text56.Page = this.Principal;
            this.Text56.Parent = this.Datasp_venLibro_Venta;
            this.Text57.Page = this.Principal;
            this.Text57.Parent = this.Datasp_venLibro_Venta;
            this.Text58.Page = this.Principal;
            this.Text58.Parent = this.Datasp_venLibro_Venta;
            this.Text50.Page = this.Principal;
            this.Text50.Parent = this.Datasp_venLibro_Venta;
            this.Text51.Page = this.Principal;
            this.Text51.Parent = this.Datasp_venLibro_Venta;
            this.Text10.Page = this.Principal;
            this.Text10.Parent = this.Datasp_venLibro_Venta;
            this.Text82.Page = this.Principal;
            this.Text82.Parent = this.Datasp_venLibro_Venta;
            this.Text98.Page = this.Principal;
            this.Text98.Parent = this.Datasp_venLibro_Venta;
            this.GroupFooterBand1.Page = this.Principal;
            this.GroupFooterBand1.Parent = this.Principal;
            this.Text78.Page = this.Principal;
            this.Text78.Parent = this.GroupFooterBand1;
            this.Text79.Page = this.Principal;
            this.Text79.Parent = this.GroupFooterBand1;
            this.Text77.Page = this.Principal;
            this.Text77.Parent = this.GroupFooterBand1;
            this.Text34.Page = this.Principal;
            this.Text34.Parent = this.GroupFooterBand1;
            this.Text71.Page = this.Principal;
            this.Text71.Parent = this.GroupFooterBand1;
            this.Text72.Page = this.Principal;
            this.Text72.Parent = this.GroupFooterBand1;
            this.Text73.Page = this.Principal;
            this.Text73.Parent = this.GroupFooterBand1;
            this.Text83.Page = this.Principal;
            this.Text83.Parent = this.GroupFooterBand1;
            this.Resumen.Report = this;
            this.PageFooterBand2.Page = this.Resumen;
            this.PageFooterBand2.Parent = this.Resumen;
            this.Text9.Page = this.Resumen;
            this.Text9.Parent = this.PageFooterBand2;
            this.Text12.Page = this.Resumen;
            this.Text12.Parent = this.PageFooterBand2;
            this.ReportTitleBand2.Page = this.Resumen;
            this.ReportTitleBand2.Parent = this.Resumen;
            this.Text14.Page = this.Resumen;
            this.Text14.Parent = this.ReportTitleBand2;
            this.Text16.Page = this.Resumen;
            this.Text16.Parent = this.ReportTitleBand2;
            this.Text17.Page = this.Resumen;
            this.Text17.Parent = this.ReportTitleBand2;
            this.Text18.Page = this.Resumen;
            this.Text18.Parent = this.ReportTitleBand2;
            this.Text20.Page = this.Resumen;
            this.Text20.Parent = this.ReportTitleBand2;
            this.Text6.Page = this.Resumen;
            this.Text6.Parent = this.ReportTitleBand2;
            this.Text21.Page = this.Resumen;
            this.Text21.Parent = this.ReportTitleBand2;
            this.Text40.Page = this.Resumen;
            this.Text40.Parent = this.ReportTitleBand2;
            this.Text41.Page = this.Resumen;
            this.Text41.Parent = this.ReportTitleBand2;
            this.Text42.Page = this.Resumen;
            this.Text42.Parent = this.ReportTitleBand2;
            this.Text44.Page = this.Resumen;
            this.Text44.Parent = this.ReportTitleBand2;
            this.Text46.Page = this.Resumen;
            this.Text46.Parent = this.ReportTitleBand2;
            this.Text15.Page = this.Resumen;
            this.Text15.Parent = this.ReportTitleBand2;
            this.Text88.Page = this.Resumen;
            this.Text88.Parent = this.ReportTitleBand2;
            this.ReportTitleBand4.Page = this.Resumen;
            this.ReportTitleBand4.Parent = this.Resumen;
            this.Text63.Page = this.Resumen;
            this.Text63.Parent = this.ReportTitleBand4;
            this.Text64.Page = this.Resumen;
            this.Text64.Parent = this.ReportTitleBand4;
            this.Text65.Page = this.Resumen;
            this.Text65.Parent = this.ReportTitleBand4;
            this.Text66.Page = this.Resumen;
            this.Text66.Parent = this.ReportTitleBand4;
            this.Text67.Page = this.Resumen;
            this.Text67.Parent = this.ReportTitleBand4;
            this.Text69.Page = this.Resumen;
            this.Text69.Parent = this.ReportTitleBand4;
            this.Text70.Page = this.Resumen;
            this.Text70.Parent = this.ReportTitleBand4;
            this.Text74.Page = this.Resumen;
            this.Text74.Parent = this.ReportTitleBand4;
            this.Text75.Page = this.Resumen;
            this.Text75.Parent = this.ReportTitleBand4;
            this.Text76.Page = this.Resumen;
            this.Text76.Parent = this.ReportTitleBand4;
            this.Text80.Page = this.Resumen;
            this.Text80.Parent = this.ReportTitleBand4;
            this.Text81.Page = this.Resumen;
            this.Text81.Parent = this.ReportTitleBand4;
            this.Text86.Page = this.Resumen;
            this.Text86.Parent = this.ReportTitleBand4;
            this.GroupHeaderBand2.Page = this.Resumen;
            this.GroupHeaderBand2.Parent = this.Resumen;
            this.DataBand1.Page = this.Resumen;
            this.DataBand1.Parent = this.Resumen;
            this.GroupFooterBand2.Page = this.Resumen;
            this.GroupFooterBand2.Parent = this.Resumen;
            this.Text33.Page = this.Resumen;
            this.Text33.Parent = this.GroupFooterBand2;
            this.Text35.Page = this.Resumen;
            this.Text35.Parent = this.GroupFooterBand2;
            this.Text39.Page = this.Resumen;
            this.Text39.Parent = this.GroupFooterBand2;
            this.Text45.Page = this.Resumen;
            this.Text45.Parent = this.GroupFooterBand2;
            this.Text30.Page = this.Resumen;
            this.Text30.Parent = this.GroupFooterBand2;
            this.Text31.Page = this.Resumen;
            this.Text31.Parent = this.GroupFooterBand2;
            this.Text87.Page = this.Resumen;
            this.Text87.Parent = this.GroupFooterBand2;
            this.FooterBand2.Page = this.Resumen;
            this.FooterBand2.Parent = this.Resumen;
            this.Text49.Page = this.Resumen;
            this.Text49.Parent = this.FooterBand2;
            this.Text59.Page = this.Resumen;
            this.Text59.Parent = this.FooterBand2;
            this.Text60.Page = this.Resumen;
            this.Text60.Parent = this.FooterBand2;
            this.Text47.Page = this.Resumen;
            this.Text47.Parent = this.FooterBand2;
            this.Text84.Page = this.Resumen;
            this.Text84.Parent = this.FooterBand2;
            this.Text85.Page = this.Resumen;
            this.Text85.Parent = this.FooterBand2;
            this.Text89.Page = this.Resumen;
            this.Text89.Parent = this.FooterBand2;
            this.GroupHeaderImpuestos.Page = this.Resumen;
            this.GroupHeaderImpuestos.Parent = this.Resumen;
            this.Text92.Page = this.Resumen;
            this.Text92.Parent = this.GroupHeaderImpuestos;
            this.Text94.Page = this.Resumen;
            this.Text94.Parent = this.GroupHeaderImpuestos;
            this.Text95.Page = this.Resumen;
            this.Text95.Parent = this.GroupHeaderImpuestos;
            this.Text96.Page = this.Resumen;
            this.Text96.Parent = this.GroupHeaderImpuestos;
            this.Text93.Page = this.Resumen;
            this.Text93.Parent = this.GroupHeaderImpuestos;
            this.Text100.Page = this.Resumen;
            this.Text100.Parent = this.GroupHeaderImpuestos;
            this.DataImpuestos.Page = this.Resumen;
            this.DataImpuestos.Parent = this.Resumen;
            this.DataImpuestos_codigo.Page = this.Resumen;
            this.DataImpuestos_codigo.Parent = this.DataImpuestos;
            this.DataImpuestos_descripcion.Page = this.Resumen;
            this.DataImpuestos_descripcion.Parent = this.DataImpuestos;
            this.Text97.Page = this.Resumen;
            this.Text97.Parent = this.DataImpuestos;
            this.Text91.Page = this.Resumen;
            this.Text91.Parent = this.DataImpuestos;
            this.Text101.Page = this.Resumen;
            this.Text101.Parent = this.DataImpuestos;
            this.Principal.Components.Clear();
            this.Principal.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand1,
            this.PageHeaderBand2,
            this.PageFooterBand1,
            this.GroupHeaderBand3,
            this.HeaderBand1,
            this.Datasp_venLibro_Venta,
            this.GroupFooterBand1});
            this.PageHeaderBand1.Components.Clear();
            this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text5,
            this.Text32,
            this.Text22,
            this.Text23,
            this.Text29,
            this.Text27,
            this.Text1});
            this.PageHeaderBand2.Components.Clear();
            this.PageHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text25,
            this.Text37,
            this.Text38,
            this.Text43,
            this.Text61,
            this.Text62});
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text36,
            this.Text26});
            this.GroupHeaderBand3.Components.Clear();
            this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text90});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text11,
            this.Text4,
            this.Text19,
            this.Text7,
            this.Text2,
            this.Text3,
            this.Text8,
            this.Text13,
            this.Text28,
            this.Text48,
            this.Text68,
            this.Text99});
            this.Datasp_venLibro_Venta.Components.Clear();
            this.Datasp_venLibro_Venta.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text52,
            this.Text53,
            this.Text54,
            this.Text55,
            this.Text56,
            this.Text57,
            this.Text58,
            this.Text50,
            this.Text51,
            this.Text10,
            this.Text82,
            this.Text98});
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text78,
            this.Text79,
            this.Text77,
            this.Text34,
            this.Text71,
            this.Text72,
            this.Text73,
            this.Text83});
            this.Resumen.Components.Clear();
            this.Resumen.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand2,
            this.ReportTitleBand2,
            this.ReportTitleBand4,
            this.GroupHeaderBand2,
            this.DataBand1,
            this.GroupFooterBand2,
            this.FooterBand2,
            this.GroupHeaderImpuestos,
            this.DataImpuestos});
            this.PageFooterBand2.Components.Clear();
            this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text9,
            this.Text12});
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text14,
            this.Text16,
            this.Text17,
            this.Text18,
            this.Text20,
            this.Text6,
            this.Text21,
            this.Text40,
            this.Text41,
            this.Text42,
            this.Text44,
            this.Text46,
            this.Text15,
            this.Text88});
            this.ReportTitleBand4.Components.Clear();
            this.ReportTitleBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text63,
            this.Text64,
            this.Text65,
            this.Text66,
            this.Text67,
            this.Text69,
            this.Text70,
            this.Text74,
            this.Text75,
            this.Text76,
            this.Text80,
            this.Text81,
            this.Text86});
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text33,
            this.Text35,
            this.Text39,
            this.Text45,
            this.Text30,
            this.Text31,
            this.Text87});
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text49,
            this.Text59,
            this.Text60,
            this.Text47,
            this.Text84,
            this.Text85,
            this.Text89});
            this.GroupHeaderImpuestos.Components.Clear();
            this.GroupHeaderImpuestos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text92,
            this.Text94,
            this.Text95,
            this.Text96,
            this.Text93,
            this.Text100});
            this.DataImpuestos.Components.Clear();
            this.DataImpuestos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.DataImpuestos_codigo,
            this.DataImpuestos_descripcion,
            this.Text97,
            this.Text91,
            this.Text101});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Principal,
            this.Resumen});
            this.DataSources.Add(this.sp_Registro_Sel);
            this.DataSources.Add(this.priSucursales);
            this.DataSources.Add(this.DatosSucursal);
            this.DataSources.Add(this.sp_venLibro_Venta);
            this.DataSources.Add(this.MESES);
            this.DataSources.Add(this.Impuestos);
            this.sp_venLibro_Venta.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fechai", 31, 0));
            this.sp_venLibro_Venta.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fechaf", 31, 0));
            this.sp_venLibro_Venta.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@sucursal", 8, 0));
            this.sp_venLibro_Venta.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@check_seg", 2, 0));
            this.Impuestos.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fechai", 31, 0));
            this.Impuestos.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@fechaf", 31, 0));
            this.Impuestos.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@sucursal", 8, 0));
            this.Impuestos.Parameters.Add(new Stimulsoft.Report.Dictionary.StiDataParameter("@check_seg", 2, 0));
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.sp_venLibro_Venta.Connecting += new System.EventHandler(this.Getsp_venLibro_Venta_SqlCommand);
            this.MESES.Connecting += new System.EventHandler(this.GetMESES_SqlCommand);
            this.Impuestos.Connecting += new System.EventHandler(this.GetImpuestos_SqlCommand);
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "", false));
        }
    }
}
