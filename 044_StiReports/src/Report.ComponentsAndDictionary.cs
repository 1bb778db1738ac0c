/*
 * Builds the report's object tree from fields the class already holds. Text components go into
 * bands, bands go into four pages, and the pages and twelve styles go into the report. Nine data
 * sources get their column schemas and then join the dictionary. Only the data columns, the stored
 * procedure's parameters and the SQL database are created here; every other object is only linked,
 * so those fields must already be instantiated when this method runs. The last steps give the main
 * source its parameters and command type, register one database connection and hook each source's
 * Connecting event to its own handler.
 */
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Only fills collections, so it must run after the bands, text boxes, pages, styles and
        /// data sources it names have been constructed. It needs no arguments and returns nothing;
        /// all its effects land on the report's own fields and on the Pages, Styles and Dictionary
        /// collections inherited from StiReport.
        /// </summary>
        public void InitializeComponent5()
        {
            // HeaderBand2 receives four text components. Unlike the bands that follow, its
            // collection is not cleared first, so anything already in it stays ahead of these
            // four.
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text18,
            this.Text20,
            this.Text21,
            this.Text109});
            // Clear followed by AddRange replaces the band's children as a whole. Any component
            // left out of the list is no longer part of this band and will not print with it.
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text34,
            this.Text39,
            this.Text28,
            this.Text106,
            this.Text111});
            // Each group footer prints when its group's value changes, so these two components
            // close each group of GroupFooterBand2's level, as the GroupFooterBand1 components do
            // for theirs.
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text40,
            this.Text27});
            // A footer band prints once after the last row of its data band, so FooterBand1's two
            // components show up once at the end of the listing rather than once per row.
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text48,
            this.Text69});
            // The first page, AnalisisCliente_Resumen, receives its nine bands. The page footer is
            // first in the list, yet bands are placed by their kind, so it still prints at the
            // bottom of each page. Among bands of the same kind, such as GroupHeaderBand1 and
            // GroupHeaderBand2, the order in this list sets which group encloses which.
            this.AnalisisCliente_Resumen.Components.Clear();
            this.AnalisisCliente_Resumen.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand2,
            this.ReportTitleBand2,
            this.GroupHeaderBand1,
            this.GroupHeaderBand2,
            this.HeaderBand2,
            this.DataBand2,
            this.GroupFooterBand1,
            this.GroupFooterBand2,
            this.FooterBand1});
            // The second page, AnalisisCliente_Detalle, is filled next with the same band pattern
            // as the first: page footer, report title, two group headers, header, data band, two
            // group footers and footer.
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text50,
            this.Text51});
            // A report title band prints once at the start of its page's output, not on every
            // page. The ten components here therefore appear only at the top of the first printed
            // sheet.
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
            // GroupHeaderAnalisis and GroupHeaderDocumentos each get two components. Their nesting
            // comes from the order of the page's band list further down, not from this assignment.
            this.GroupHeaderAnalisis.Components.Clear();
            this.GroupHeaderAnalisis.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text62,
            this.Text72});
            this.GroupHeaderDocumentos.Components.Clear();
            this.GroupHeaderDocumentos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text85,
            this.Text90});
            // HeaderBand1 prints above the rows of DataBand1. Its nine components sit above the
            // ten in DataBand1, so there is no one-to-one pairing by count.
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text19,
            this.Text29,
            this.Text65,
            this.Text66,
            this.Text68,
            this.Text75,
            this.Text73,
            this.Text89,
            this.Text30});
            // Components in a data band are printed once for every row of the band's data source.
            // Adding or removing an entry here changes every printed row of this listing.
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text77,
            this.Text79,
            this.Text81,
            this.Text83,
            this.Text84,
            this.Text87,
            this.Text74,
            this.Text82,
            this.Text31,
            this.Text32});
            // GroupFooterAnalisis and GroupFooterDocumentos close the two groups opened by the
            // matching headers. Each holds two components.
            this.GroupFooterAnalisis.Components.Clear();
            this.GroupFooterAnalisis.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text98,
            this.Text104});
            this.GroupFooterDocumentos.Components.Clear();
            this.GroupFooterDocumentos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text107,
            this.Text15});
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text71,
            this.Text101});
            // The page list keeps the header, data band and footer of the same group level in the
            // same sequence as on the first page. A new band added only to a band's Components,
            // and not to this list, would never be laid out on the page.
            this.AnalisisCliente_Detalle.Components.Clear();
            this.AnalisisCliente_Detalle.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand1,
            this.GroupHeaderAnalisis,
            this.GroupHeaderDocumentos,
            this.HeaderBand1,
            this.DataBand1,
            this.GroupFooterAnalisis,
            this.GroupFooterDocumentos,
            this.FooterBand2});
            // The third page, AnalisisUniNeg_Detalle, is assembled next and uses three group
            // levels instead of two.
            this.PageFooterBand4.Components.Clear();
            this.PageFooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text93,
            this.Text94});
            this.ReportTitleBand4.Components.Clear();
            this.ReportTitleBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text95,
            this.Text96,
            this.Text97,
            this.Text99,
            this.Text100,
            this.Text103,
            this.Text105,
            this.Text112,
            this.Text78});
            // The numbers in the group band names do not follow their nesting. The page list below
            // orders the headers 5, 7, 6, and it is that order, not the digit in the name, that
            // counts.
            this.GroupHeaderBand5.Components.Clear();
            this.GroupHeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text114,
            this.Text115});
            this.GroupHeaderBand7.Components.Clear();
            this.GroupHeaderBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text143,
            this.Text144});
            this.GroupHeaderBand6.Components.Clear();
            this.GroupHeaderBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text116,
            this.Text117});
            // HeaderBand4 and DataBand4 hold nine and ten components, the same counts as
            // HeaderBand1 and DataBand1 on the second page.
            this.HeaderBand4.Components.Clear();
            this.HeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text118,
            this.Text119,
            this.Text120,
            this.Text121,
            this.Text122,
            this.Text123,
            this.Text124,
            this.Text125,
            this.Text126});
            this.DataBand4.Components.Clear();
            this.DataBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            // Group footers 5, 7 and 6 each receive two components. In the page list they follow
            // the data band in the same 5, 7, 6 sequence as their headers.
            this.GroupFooterBand5.Components.Clear();
            this.GroupFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text137,
            this.Text138});
            this.GroupFooterBand7.Components.Clear();
            this.GroupFooterBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text145,
            this.Text146});
            this.GroupFooterBand6.Components.Clear();
            this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text139,
            this.Text140});
            this.FooterBand4.Components.Clear();
            this.FooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text141,
            this.Text142});
            // The third page receives its eleven bands. Both the three group headers and the three
            // group footers are listed in the 5, 7, 6 order.
            this.AnalisisUniNeg_Detalle.Components.Clear();
            this.AnalisisUniNeg_Detalle.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand4,
            this.ReportTitleBand4,
            this.GroupHeaderBand5,
            this.GroupHeaderBand7,
            this.GroupHeaderBand6,
            this.HeaderBand4,
            this.DataBand4,
            this.GroupFooterBand5,
            this.GroupFooterBand7,
            this.GroupFooterBand6,
            this.FooterBand4});
            // The fourth page, AnalisisUniNeg_Resumen, is filled in the same way, with its own
            // page footer, title, header and three group footers.
            this.PageFooterBand3.Components.Clear();
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text12,
            this.Text16});
            // ReportTitleBand3 receives eleven components, one more than any other title band in
            // this method.
            this.ReportTitleBand3.Components.Clear();
            this.ReportTitleBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text17,
            this.Text24,
            this.Text25,
            this.Text26,
            this.Text33,
            this.Text35,
            this.Text36,
            this.Text37,
            this.Text38,
            this.Text41,
            this.Text42});
            this.GroupHeaderBand3.Components.Clear();
            this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text43,
            this.Text44});
            this.GroupHeaderBand8.Components.Clear();
            this.GroupHeaderBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text147,
            this.Text148});
            this.HeaderBand3.Components.Clear();
            this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text46,
            this.Text47,
            this.Text49,
            this.Text45});
            // GroupFooterBand3 holds five components, more than the two held by each of the other
            // group footers on this page.
            this.GroupFooterBand3.Components.Clear();
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text64,
            this.Text67,
            this.Text70,
            this.Text80,
            this.Text63});
            this.GroupFooterBand8.Components.Clear();
            this.GroupFooterBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text149,
            this.Text150});
            this.GroupFooterBand4.Components.Clear();
            this.GroupFooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text86,
            this.Text88});
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text91,
            this.Text92});
            // The fourth page lists GroupHeaderBand3, 8 and 4 followed by HeaderBand3 and
            // DataBand3, then footers 3, 8 and 4. Its three-level layout matches the third page's.
            this.AnalisisUniNeg_Resumen.Components.Clear();
            this.AnalisisUniNeg_Resumen.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand3,
            this.ReportTitleBand3,
            this.GroupHeaderBand3,
            this.GroupHeaderBand8,
            this.GroupHeaderBand4,
            this.HeaderBand3,
            this.DataBand3,
            this.GroupFooterBand3,
            this.GroupFooterBand8,
            this.GroupFooterBand4,
            this.FooterBand3});
            // The Pages order is the order of the rendered output: AnalisisCliente_Resumen,
            // AnalisisCliente_Detalle, AnalisisUniNeg_Detalle, then AnalisisUniNeg_Resumen. In the
            // Cliente pair the summary comes first, while in the UniNeg pair the detail comes
            // first.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.AnalisisCliente_Resumen,
            this.AnalisisCliente_Detalle,
            this.AnalisisUniNeg_Detalle,
            this.AnalisisUniNeg_Resumen});
            // Components refer to a style by its name, which is looked up in this collection. A
            // style dropped from this list leaves any component naming it without that formatting.
            this.Styles.Clear();
            this.Styles.AddRange(new Stimulsoft.Report.StiBaseStyle[] {
            this.StyleTitle1,
            this.StyleTitle2,
            this.StyleHeader1,
            this.StyleHeader2,
            this.StyleHeader3,
            this.StyleHeader4,
            this.StyleData1,
            this.StyleData2,
            this.StyleData3,
            this.StyleFooter1,
            this.StyleFooter2,
            this.StyleCrossTab});
            // Each column passes the same string as name, source name and alias, so report
            // expressions and the query result use identical spelling. The declared .NET type
            // decides how values are read; imagen1, for example, is byte[] so it can hold binary
            // image data.
            this.sp_Registro_Sel.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutemp", "rutemp", "rutemp", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digemp", "digemp", "digemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("diremp", "diremp", "diremp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("regemp", "regemp", "regemp", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fonemp1", "fonemp1", "fonemp1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("faxemp1", "faxemp1", "faxemp1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("emaemp", "emaemp", "emaemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("giremp", "giremp", "giremp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("imagen1", "imagen1", "imagen1", typeof(byte[]))});
            // Registering the source in the dictionary after its columns are defined makes it and
            // its columns available to expressions under the source's name.
            this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
            // DatosSucursal and priSucursales declare the same two columns in opposite order.
            // Columns are reached by name, so the order does not affect expressions, and codsuc is
            // long in both.
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long))});
            this.Dictionary.DataSources.Add(this.DatosSucursal);
            // conCtacte declares rutcte as string, while sp_venEstadistica_Analisis declares a
            // column of the same name as int. An expression comparing the two therefore needs an
            // explicit conversion.
            this.conCtacte.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
            this.Dictionary.DataSources.Add(this.conCtacte);
            this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.Dictionary.DataSources.Add(this.priSucursales);
            this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.Dictionary.DataSources.Add(this.venVendedores);
            // ConAnalisis and ConUnidadNegocio both have a descripcion column. Columns are scoped
            // to their source, so references must carry the source prefix, as in
            // ConAnalisis.descripcion.
            this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConAnalisis);
            this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConUnidadNegocio);
            this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
            this.Dictionary.DataSources.Add(this.datosfiltro);
            // The amount columns mix types: subtotal, neto, iva and total are long; exento,
            // descuentos and recargos are int; cantidad, preuni and pretot are decimal. C#
            // arithmetic widens to the larger type, so exento 500 plus neto 10000 yields the long
            // 10500, and adding pretot would make the result decimal.
            this.sp_venEstadistica_Analisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc", "coddoc", "coddoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc", "nomdoc", "nomdoc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numinv", "numinv", "numinv", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("subtotal", "subtotal", "subtotal", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("exento", "exento", "exento", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuentos", "descuentos", "descuentos", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("neto", "neto", "neto", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("iva", "iva", "iva", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("recargos", "recargos", "recargos", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("libro", "libro", "libro", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codana", "codana", "codana", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("analisisdet", "analisisdet", "analisisdet", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codcen", "codcen", "codcen", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("uninegdet", "uninegdet", "uninegdet", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codfam", "codfam", "codfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsub", "codsub", "codsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsub", "nomsub", "nomsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomfam", "nomfam", "nomfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("preuni", "preuni", "preuni", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretot", "pretot", "pretot", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("alias_doc", "alias_doc", "alias_doc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rut", "rut", "rut", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codanalisisdet", "codanalisisdet", "codanalisisdet", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("coduninegdet", "coduninegdet", "coduninegdet", typeof(string))});
            // Each StiDataParameter takes a name, a type code and a size. The last three carry
            // sizes 50, 50 and 100, and the first four pass 0. The names keep the @ prefix of SQL
            // Server parameters, and stored procedure parameters bind by name, so each must match
            // the procedure's own parameter name.
            this.sp_venEstadistica_Analisis.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codloc", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codfam", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codsub", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbus", 22, 100)});
            this.Dictionary.DataSources.Add(this.sp_venEstadistica_Analisis);
            // StoredProcedure makes the source's command text run as a procedure name with the
            // parameters above attached. It is the only source in this method given a command type
            // or parameters.
            this.sp_venEstadistica_Analisis.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // Registers one SQL Server connection whose name and alias are both CONECCIONAPRIXUS.
            // SQL data sources link to a database by that name, so renaming it here breaks the
            // link unless the sources change too. Integrated Security=False makes the login come
            // from the User ID in the string rather than the Windows account. Persist Security
            // Info=False keeps the password out of the connection string once it has been opened.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=<database>;Integrated Security=False;User " +
                        "ID=<user>;Data Source=dbserver.example\\SQLEXPRESS;Persist Security Info=False", false));
            // Connecting is raised on a source as it connects during rendering, ahead of reading
            // its rows, so these hooks must be in place before the report renders. Each of the
            // nine sources gets its own handler, named after the source.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.conCtacte.Connecting += new System.EventHandler(this.GetconCtacte_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
            this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
            // The stored procedure source is hooked last, after its parameters and type are set.
            // Because the event fires only at render time, the wiring order among these nine lines
            // does not change behaviour.
            this.sp_venEstadistica_Analisis.Connecting += new System.EventHandler(this.Getsp_venEstadistica_Analisis_SqlCommand);
        }
    }
}
