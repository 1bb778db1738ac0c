/*
 * Builds the layout and data dictionary of a Stimulsoft report in one pass. It creates the page
 * watermark, the printer settings and two styles, then links each band and text component to Page1
 * and to the band that contains it. It hooks render and connection events to handler methods on
 * this report and declares three data sources with their columns and parameters. Page1, the bands
 * and the text components are dereferenced but never created here, so they must already exist
 * before InitializeComponent2 runs. Component, page and style collections are cleared before they
 * are filled, while event subscriptions, columns, parameters and data sources are appended.
 */
namespace Reports
{
    using System;
    using System.Drawing;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Print;
    
    #region StiReport.cs
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region InitializeComponent
        /// <summary>
        /// Runs in a fixed sequence: build the objects, link Page and Parent, attach the event
        /// handlers, rebuild the Components, Pages and Styles lists, then define the data sources.
        /// Calling it a second time replaces the layout lists, but it adds another copy of each
        /// handler, column, parameter, data source and database, because those are added with += or
        /// AddRange without a Clear.
        /// </summary>
        public void InitializeComponent2()
        {
            // Sets the page's Excel sheet value and interaction settings to null, so Page1 keeps
            // neither from any earlier setup.
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            this.Page1.Margins = new StiMargins(1, 1, 1, 1);
            // A new watermark object is built on each call and takes effect only when it is
            // assigned to Page1.Watermark further down. Its Image is null, so it carries no
            // picture, only the Arial 100 font and text brush set here.
            this.Page1_Watermark = new StiWatermark();
            this.Page1_Watermark.Font = new Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            // An alpha of 50 out of 255 draws the watermark text in black that is mostly
            // transparent.
            this.Page1_Watermark.TextBrush = new StiSolidBrush(Color.FromArgb(50, 0, 0, 0));
            this.Report_PrinterSettings = new StiPrinterSettings();

            // Estilo1 is a plain style: a transparent brush, Arial 8 and black text. Because it
            // uses StiBorderSides.None, the border color and width have no edge to apply to.
            this.StyleEstilo1 = new StiStyle();
            this.StyleEstilo1.Description = "";
            this.StyleEstilo1.Name = "Estilo1";
            this.StyleEstilo1.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.StyleEstilo1.Brush = new StiSolidBrush(Color.Transparent);
            this.StyleEstilo1.Font = new Font("Arial", 8F);
            this.StyleEstilo1.Image = null;
            this.StyleEstilo1.TextBrush = new StiSolidBrush(Color.Black);

            // Text11Style centers text horizontally and vertically and draws a border on all four
            // sides. The border and the text share the RGB color 193, 152, 89, set against a
            // lighter 242, 234, 221 fill and a bold Arial 9 font.
            this.StyleText11Style = new StiStyle();
            this.StyleText11Style.Description = "Style based on formating of 'Text11' component";
            this.StyleText11Style.HorAlignment = StiTextHorAlignment.Center;
            this.StyleText11Style.Name = "Text11Style";
            this.StyleText11Style.VertAlignment = StiVertAlignment.Center;
            this.StyleText11Style.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
            this.StyleText11Style.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
            this.StyleText11Style.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.StyleText11Style.Image = null;
            this.StyleText11Style.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));

            // Gives the report the printer settings built above. Page1 is then linked back to this
            // report and receives the watermark built above.
            this.PrinterSettings = this.Report_PrinterSettings;
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;

            // Each component gets two links. Page always points at Page1, while Parent names the
            // container: a band for each text or line component, and Page1 for each band. These
            // links match the Components lists rebuilt below, where every component is placed in
            // the same container its Parent names.
            this.PageHeaderBand1.Page = this.Page1;
            this.PageHeaderBand1.Parent = this.Page1;
            this.Text1.Page = this.Page1;
            this.Text1.Parent = this.PageHeaderBand1;
            this.Text9.Page = this.Page1;
            this.Text9.Parent = this.PageHeaderBand1;
            this.Text10.Page = this.Page1;
            this.Text10.Parent = this.PageHeaderBand1;
            this.Text11.Page = this.Page1;
            this.Text11.Parent = this.PageHeaderBand1;
            this.Text12.Page = this.Page1;
            this.Text12.Parent = this.PageHeaderBand1;
            this.Text95.Page = this.Page1;
            this.Text95.Parent = this.PageHeaderBand1;
            this.Text16.Page = this.Page1;
            this.Text16.Parent = this.PageHeaderBand1;
            this.Text63.Page = this.Page1;
            this.Text63.Parent = this.PageHeaderBand1;

            this.PageFooterBand1.Page = this.Page1;
            this.PageFooterBand1.Parent = this.Page1;
            this.Text17.Page = this.Page1;
            this.Text17.Parent = this.PageFooterBand1;
            this.Text18.Page = this.Page1;
            this.Text18.Parent = this.PageFooterBand1;

            this.GroupHeaderBand1.Page = this.Page1;
            this.GroupHeaderBand1.Parent = this.Page1;
            this.Text2.Page = this.Page1;
            this.Text2.Parent = this.GroupHeaderBand1;
            this.Text65.Page = this.Page1;
            this.Text65.Parent = this.GroupHeaderBand1;
            this.Text3.Page = this.Page1;
            this.Text3.Parent = this.GroupHeaderBand1;
            this.Text4.Page = this.Page1;
            this.Text4.Parent = this.GroupHeaderBand1;
            this.Text5.Page = this.Page1;
            this.Text5.Parent = this.GroupHeaderBand1;
            this.Text6.Page = this.Page1;
            this.Text6.Parent = this.GroupHeaderBand1;
            this.Text20.Page = this.Page1;
            this.Text20.Parent = this.GroupHeaderBand1;
            this.Text22.Page = this.Page1;
            this.Text22.Parent = this.GroupHeaderBand1;
            this.Text29.Page = this.Page1;
            this.Text29.Parent = this.GroupHeaderBand1;
            this.Text31.Page = this.Page1;
            this.Text31.Parent = this.GroupHeaderBand1;
            this.Text7.Page = this.Page1;
            this.Text7.Parent = this.GroupHeaderBand1;
            this.HorizontalLinePrimitive1.Page = this.Page1;
            this.HorizontalLinePrimitive1.Parent = this.GroupHeaderBand1;

            // Datasp_venComisionesVendedor is parented directly to Page1 like the other bands. Its
            // children are the six components named after its data columns, plus Text21, Text23,
            // Text30, Text14, Text33 and Text8.
            this.Datasp_venComisionesVendedor.Page = this.Page1;
            this.Datasp_venComisionesVendedor.Parent = this.Page1;
            this.Datasp_venComisionesVendedor_cantventas.Page = this.Page1;
            this.Datasp_venComisionesVendedor_cantventas.Parent = this.Datasp_venComisionesVendedor;
            this.Datasp_venComisionesVendedor_totneto.Page = this.Page1;
            this.Datasp_venComisionesVendedor_totneto.Parent = this.Datasp_venComisionesVendedor;
            this.Datasp_venComisionesVendedor_tramo.Page = this.Page1;
            this.Datasp_venComisionesVendedor_tramo.Parent = this.Datasp_venComisionesVendedor;
            this.Datasp_venComisionesVendedor_descto.Page = this.Page1;
            this.Datasp_venComisionesVendedor_descto.Parent = this.Datasp_venComisionesVendedor;
            this.Datasp_venComisionesVendedor_factcom.Page = this.Page1;
            this.Datasp_venComisionesVendedor_factcom.Parent = this.Datasp_venComisionesVendedor;
            this.Datasp_venComisionesVendedor_totcom.Page = this.Page1;
            this.Datasp_venComisionesVendedor_totcom.Parent = this.Datasp_venComisionesVendedor;
            this.Text21.Page = this.Page1;
            this.Text21.Parent = this.Datasp_venComisionesVendedor;
            this.Text23.Page = this.Page1;
            this.Text23.Parent = this.Datasp_venComisionesVendedor;
            this.Text30.Page = this.Page1;
            this.Text30.Parent = this.Datasp_venComisionesVendedor;
            this.Text14.Page = this.Page1;
            this.Text14.Parent = this.Datasp_venComisionesVendedor;
            this.Text33.Page = this.Page1;
            this.Text33.Parent = this.Datasp_venComisionesVendedor;
            this.Text8.Page = this.Page1;
            this.Text8.Parent = this.Datasp_venComisionesVendedor;

            this.GroupFooterBand1.Page = this.Page1;
            this.GroupFooterBand1.Parent = this.Page1;
            this.Text19.Page = this.Page1;
            this.Text19.Parent = this.GroupFooterBand1;
            this.Text28.Page = this.Page1;
            this.Text28.Parent = this.GroupFooterBand1;
            this.Text24.Page = this.Page1;
            this.Text24.Parent = this.GroupFooterBand1;
            this.Text32.Page = this.Page1;
            this.Text32.Parent = this.GroupFooterBand1;
            this.Text34.Page = this.Page1;
            this.Text34.Parent = this.GroupFooterBand1;
            this.Text36.Page = this.Page1;
            this.Text36.Parent = this.GroupFooterBand1;

            this.FooterBand1.Page = this.Page1;
            this.FooterBand1.Parent = this.Page1;
            this.Text25.Page = this.Page1;
            this.Text25.Parent = this.FooterBand1;
            this.Text27.Page = this.Page1;
            this.Text27.Parent = this.FooterBand1;
            this.Text26.Page = this.Page1;
            this.Text26.Parent = this.FooterBand1;
            this.Text35.Page = this.Page1;
            this.Text35.Parent = this.FooterBand1;
            this.Text37.Page = this.Page1;
            this.Text37.Parent = this.FooterBand1;
            this.HorizontalLinePrimitive2.Page = this.Page1;
            this.HorizontalLinePrimitive2.Parent = this.FooterBand1;

            // The BeginRender, EndRender and Rendering handlers are attached with +=. Each call to
            // this method therefore adds another subscription, and a handler then runs once for
            // every subscription it has.
            this.GroupHeaderBand1.BeginRender += new EventHandler(this.GroupHeaderBand1__BeginRender);
            this.Datasp_venComisionesVendedor.BeginRender += new EventHandler(this.Datasp_venComisionesVendedor__BeginRender);
            this.GroupHeaderBand1.EndRender += new EventHandler(this.GroupHeaderBand1__EndRender);
            this.Datasp_venComisionesVendedor.EndRender += new EventHandler(this.Datasp_venComisionesVendedor__EndRender);
            this.Datasp_venComisionesVendedor.Rendering += new EventHandler(this.Datasp_venComisionesVendedor__Rendering);
            // This EndRender handler is attached to the report itself rather than to one of its
            // bands.
            this.EndRender += new EventHandler(this.ReportWordsToEnd__EndRender);

            // Registers four Sum objects as the report's aggregate functions. They are named after
            // Text24 and Text34, which sit in the group footer, and Text26 and Text35, which sit
            // in the footer band.
            this.AggregateFunctions = new object[] {
                this.Text24_Sum,
                this.Text34_Sum,
                this.Text26_Sum,
                this.Text35_Sum};

            // Add to PageHeaderBand1.Components
            this.PageHeaderBand1.Components.Clear();
            // Calling Clear before AddRange leaves each band's child list exactly as listed here,
            // even if the band already held components. The order of each array becomes the order
            // of the collection.
            this.PageHeaderBand1.Components.AddRange(new StiComponent[] {
                this.Text1,
                this.Text9,
                this.Text10,
                this.Text11,
                this.Text12,
                this.Text95,
                this.Text16,
                this.Text63});
            // Add to PageFooterBand1.Components
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new StiComponent[] {
                this.Text17,
                this.Text18});
            // Add to GroupHeaderBand1.Components
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new StiComponent[] {
                this.Text2,
                this.Text65,
                this.Text3,
                this.Text4,
                this.Text5,
                this.Text6,
                this.Text20,
                this.Text22,
                this.Text29,
                this.Text31,
                this.Text7,
                this.HorizontalLinePrimitive1});
            // Add to Datasp_venComisionesVendedor.Components
            this.Datasp_venComisionesVendedor.Components.Clear();
            this.Datasp_venComisionesVendedor.Components.AddRange(new StiComponent[] {
                this.Datasp_venComisionesVendedor_cantventas,
                this.Datasp_venComisionesVendedor_totneto,
                this.Datasp_venComisionesVendedor_tramo,
                this.Datasp_venComisionesVendedor_descto,
                this.Datasp_venComisionesVendedor_factcom,
                this.Datasp_venComisionesVendedor_totcom,
                this.Text21,
                this.Text23,
                this.Text30,
                this.Text14,
                this.Text33,
                this.Text8});
            // Add to GroupFooterBand1.Components
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new StiComponent[] {
                this.Text19,
                this.Text28,
                this.Text24,
                this.Text32,
                this.Text34,
                this.Text36});
            // Add to FooterBand1.Components
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new StiComponent[] {
                this.Text25,
                this.Text27,
                this.Text26,
                this.Text35,
                this.Text37,
                this.HorizontalLinePrimitive2});
            // Add to Page1.Components
            this.Page1.Components.Clear();
            // Page1's direct children are exactly the six bands whose Parent was set to Page1
            // above. The text and line components reach the page only through these bands.
            this.Page1.Components.AddRange(new StiComponent[] {
                this.PageHeaderBand1,
                this.PageFooterBand1,
                this.GroupHeaderBand1,
                this.Datasp_venComisionesVendedor,
                this.GroupFooterBand1,
                this.FooterBand1});
            // Add to Pages
            this.Pages.Clear();
            // Page1 becomes the report's only page, replacing any pages the collection already
            // held.
            this.Pages.AddRange(new StiPage[] {
                this.Page1});
            // Add to Styles
            this.Styles.Clear();
            // These two styles replace any styles already registered with the report.
            this.Styles.AddRange(new StiBaseStyle[] {
                this.StyleEstilo1,
                this.StyleText11Style});

            // Each column repeats its name in all three string arguments of StiDataColumn and
            // declares the type its values are expected to have. For example, cantventas is int,
            // totneto and totcom are decimal, and fecha_ingreso is DateTime.
            this.sp_venComisionesVendedor.Columns.AddRange(new StiDataColumn[] {
                new StiDataColumn("id", "id", "id", typeof(int)),
                new StiDataColumn("idpc", "idpc", "idpc", typeof(string)),
                new StiDataColumn("vendedor", "vendedor", "vendedor", typeof(int)),
                new StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
                new StiDataColumn("numdoc", "numdoc", "numdoc", typeof(int)),
                new StiDataColumn("fecha_ingreso", "fecha_ingreso", "fecha_ingreso", typeof(DateTime)),
                new StiDataColumn("cod_articulo", "cod_articulo", "cod_articulo", typeof(string)),
                new StiDataColumn("cantventas", "cantventas", "cantventas", typeof(int)),
                new StiDataColumn("totneto", "totneto", "totneto", typeof(decimal)),
                new StiDataColumn("totdescto", "totdescto", "totdescto", typeof(decimal)),
                new StiDataColumn("tramo", "tramo", "tramo", typeof(string)),
                new StiDataColumn("comision", "comision", "comision", typeof(decimal)),
                new StiDataColumn("descto", "descto", "descto", typeof(decimal)),
                new StiDataColumn("factcom", "factcom", "factcom", typeof(decimal)),
                new StiDataColumn("totcom", "totcom", "totcom", typeof(decimal)),
                new StiDataColumn("codvennombre", "codvennombre", "codvennombre", typeof(string)),
                new StiDataColumn("descto1", "descto1", "descto1", typeof(decimal)),
                new StiDataColumn("nomart", "nomart", "nomart", typeof(string))});
            // The five parameters are declared by name, each with a numeric type code and a size.
            // Only @hostname has a nonzero size, 50.
            this.sp_venComisionesVendedor.Parameters.AddRange(new StiDataParameter[] {
                new StiDataParameter("@vendedor", 8, 0),
                new StiDataParameter("@fechaini", 31, 0),
                new StiDataParameter("@fechafin", 31, 0),
                new StiDataParameter("@hostname", 22, 50),
                new StiDataParameter("@documento", 8, 0)});
            // The source is added to DataSources first and marked as a stored procedure
            // afterwards. sp_Registro_Sel below follows the same order.
            this.DataSources.Add(this.sp_venComisionesVendedor);
            this.sp_venComisionesVendedor.Type = StiSqlSourceType.StoredProcedure;

            this.sp_Registro_Sel.Columns.AddRange(new StiDataColumn[] {
                new StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
                new StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
                new StiDataColumn("rutemp", "rutemp", "rutemp", typeof(int)),
                new StiDataColumn("digemp", "digemp", "digemp", typeof(string)),
                new StiDataColumn("diremp", "diremp", "diremp", typeof(string)),
                new StiDataColumn("regemp", "regemp", "regemp", typeof(int)),
                new StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
                new StiDataColumn("fonemp1", "fonemp1", "fonemp1", typeof(string)),
                new StiDataColumn("faxemp1", "faxemp1", "faxemp1", typeof(string)),
                new StiDataColumn("emaemp", "emaemp", "emaemp", typeof(string)),
                new StiDataColumn("giremp", "giremp", "giremp", typeof(string)),
                new StiDataColumn("codigo_postal", "codigo_postal", "codigo_postal", typeof(string)),
                new StiDataColumn("codigo_actividad", "codigo_actividad", "codigo_actividad", typeof(int)),
                new StiDataColumn("nombre_rep", "nombre_rep", "nombre_rep", typeof(string)),
                new StiDataColumn("rut_rep", "rut_rep", "rut_rep", typeof(int)),
                new StiDataColumn("dv_rep", "dv_rep", "dv_rep", typeof(string)),
                new StiDataColumn("giro", "giro", "giro", typeof(string)),
                new StiDataColumn("oficina_sii", "oficina_sii", "oficina_sii", typeof(string)),
                new StiDataColumn("fecha_resol", "fecha_resol", "fecha_resol", typeof(DateTime)),
                new StiDataColumn("numero_resol", "numero_resol", "numero_resol", typeof(int)),
                new StiDataColumn("observaciones", "observaciones", "observaciones", typeof(string)),
                new StiDataColumn("nombre_fantasia", "nombre_fantasia", "nombre_fantasia", typeof(string)),
                new StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
                new StiDataColumn("rut_firmante", "rut_firmante", "rut_firmante", typeof(string)),
                new StiDataColumn("fecha_resol_bol", "fecha_resol_bol", "fecha_resol_bol", typeof(DateTime)),
                new StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int)),
                new StiDataColumn("nombre_Acepta", "nombre_Acepta", "nombre_Acepta", typeof(string))});
            // sp_Registro_Sel takes a single parameter, @RutEmpresa, declared with the same type
            // code, 8, and the same size, 0, as @vendedor and @documento.
            this.sp_Registro_Sel.Parameters.AddRange(new StiDataParameter[] {
                new StiDataParameter("@RutEmpresa", 8, 0)});
            this.DataSources.Add(this.sp_Registro_Sel);
            this.sp_Registro_Sel.Type = StiSqlSourceType.StoredProcedure;

            // vendedores has only two columns, no parameters and no Type assignment, unlike the
            // two stored procedure sources, so it keeps whatever type it already had.
            this.vendedores.Columns.AddRange(new StiDataColumn[] {
                new StiDataColumn("codven", "codven", "codven", typeof(int)),
                new StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.DataSources.Add(this.vendedores);

            // Adds one SQL database entry, with Conexión as both its name and its alias, to
            // Dictionary.Databases. That collection is appended to, not cleared, so every call
            // adds another entry.
            this.Dictionary.Databases.Add(new StiSqlDatabase("Conexión", "Conexión", "User ID=sa;Integrated Security=False;Data Source=db.example,49449;Initial Catalog=SALES_DATABASE;Persist Security Info=True", false));
            // Each of the three sources gets its own Connecting handler, which runs when that
            // source connects. Like the render events, these are += subscriptions that accumulate
            // across repeated calls.
            this.sp_venComisionesVendedor.Connecting += new EventHandler(this.Getsp_venComisionesVendedor_SqlCommand);
            this.sp_Registro_Sel.Connecting += new EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.vendedores.Connecting += new EventHandler(this.Getvendedores_SqlCommand);
        }
        #endregion
    }
    #endregion
}
