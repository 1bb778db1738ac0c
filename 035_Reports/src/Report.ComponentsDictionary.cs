/*
 * Finishes building a single-page Stimulsoft report in code. It places the remaining text
 * components on Page1 under their bands, wires render events on four data bands and on the report,
 * and fills every band's component list. It then orders the page as a title band followed by five
 * header, data and footer groups, declares the columns of seven SQL data sources, registers the
 * database they read through, and hooks a Connecting handler on each source. The Parent lines at
 * the top and the Components lists further down describe the same tree twice, so one cannot change
 * without the other. Subscriptions use += without removing anything first, so a second call would
 * attach every handler again.
 */
#region StiGenerator vS2017cs
using System;
using System.Collections.Generic;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Resources;
using System.Windows.Forms;
using Stimulsoft.Controls;
using Stimulsoft.Base;
using Stimulsoft.Base.Print;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.Design;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.Panels;
using Stimulsoft.Report.Dashboard;
using Stimulsoft.Report.BarCodes;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region InitializeComponent3
        /// <summary>
        /// Attaches the remaining components to their page and bands, hooks the band and report
        /// events, sets each band's component list, declares the data source columns and registers
        /// the SQL connection. The Parent set on a component and the band whose Components list
        /// names it must agree, or the component sits under one band but renders in another.
        /// </summary>
        public void InitializeComponent3()
        {
            // HeaderBand5 opens the first of the five header, data and footer groups on the page.
            // Its texts are given a Parent here, and the matching HeaderBand5.Components list
            // below names them again.
            Text21.Parent = HeaderBand5;
            // Every component in this method gets Page1 as its Page, because the report has only
            // that one page. The Parent varies: it is either a band or, for the bands themselves,
            // Page1.
            Text65.Page = this.Page1;
            Text65.Parent = HeaderBand5;
            Text73.Page = this.Page1;
            Text73.Parent = HeaderBand5;
            Text76.Page = this.Page1;
            Text76.Parent = HeaderBand5;
            Text78.Page = this.Page1;
            Text78.Parent = HeaderBand5;
            DataBand1.Page = this.Page1;
            // Data bands hang directly off the page rather than nesting in one another, so each
            // one walks its own data source independently of the others.
            DataBand1.Parent = Page1;
            // These five texts, Text19, Text74, Text75, Text77 and Text79, are the same five that
            // DataBand1.Components lists further down, in the same order.
            Text19.Page = this.Page1;
            Text19.Parent = DataBand1;
            Text74.Page = this.Page1;
            Text74.Parent = DataBand1;
            Text75.Page = this.Page1;
            Text75.Parent = DataBand1;
            Text77.Page = this.Page1;
            Text77.Parent = DataBand1;
            Text79.Page = this.Page1;
            Text79.Parent = DataBand1;
            // FooterBand5 closes the first group. Of its two texts, only Text82 has a running
            // total in AggregateFunctions below; Text83 has none.
            FooterBand5.Page = this.Page1;
            FooterBand5.Parent = Page1;
            Text82.Page = this.Page1;
            Text82.Parent = FooterBand5;
            Text83.Page = this.Page1;
            Text83.Parent = FooterBand5;
            // HeaderBand2 opens the second group, which DataBand5 and FooterBand2 complete. Its
            // four texts match the four in HeaderBand2.Components below.
            HeaderBand2.Page = this.Page1;
            HeaderBand2.Parent = Page1;
            Text31.Page = this.Page1;
            Text31.Parent = HeaderBand2;
            Text33.Page = this.Page1;
            Text33.Parent = HeaderBand2;
            Text35.Page = this.Page1;
            Text35.Parent = HeaderBand2;
            Text34.Page = this.Page1;
            Text34.Parent = HeaderBand2;
            // DataBand5 holds three texts, Text36, Text37 and Text38. It is not among the four
            // data bands that get BeginRender, EndRender and Rendering handlers below, so none of
            // this class's per-row handlers run for it.
            DataBand5.Page = this.Page1;
            DataBand5.Parent = Page1;
            Text36.Page = this.Page1;
            Text36.Parent = DataBand5;
            Text37.Page = this.Page1;
            Text37.Parent = DataBand5;
            Text38.Page = this.Page1;
            Text38.Parent = DataBand5;
            // FooterBand2 is placed on the page, but no text is parented to it here. Its
            // Components list is neither cleared nor filled below, so it keeps whatever it already
            // holds.
            FooterBand2.Page = this.Page1;
            FooterBand2.Parent = Page1;
            // HeaderBand1 opens the third group and carries nine texts, the most of any header
            // band here. The same nine appear in HeaderBand1.Components below.
            HeaderBand1.Page = this.Page1;
            HeaderBand1.Parent = Page1;
            Text153.Page = this.Page1;
            Text153.Parent = HeaderBand1;
            Text22.Page = this.Page1;
            Text22.Parent = HeaderBand1;
            Text24.Page = this.Page1;
            Text24.Parent = HeaderBand1;
            Text25.Page = this.Page1;
            Text25.Parent = HeaderBand1;
            Text28.Page = this.Page1;
            Text28.Parent = HeaderBand1;
            Text61.Page = this.Page1;
            Text61.Parent = HeaderBand1;
            Text63.Page = this.Page1;
            Text63.Parent = HeaderBand1;
            Text26.Page = this.Page1;
            Text26.Parent = HeaderBand1;
            Text44.Page = this.Page1;
            Text44.Parent = HeaderBand1;
            // The band for the planned items keeps its descriptive name while the others are
            // numbered. Handlers and expressions refer to it as Dataproduccion.
            Dataproduccion.Page = this.Page1;
            Dataproduccion.Parent = Page1;
            // These eight texts are the row cells of Dataproduccion. They are listed in the same
            // order in Dataproduccion.Components below.
            Text5.Page = this.Page1;
            Text5.Parent = Dataproduccion;
            Text10.Page = this.Page1;
            Text10.Parent = Dataproduccion;
            Text12.Page = this.Page1;
            Text12.Parent = Dataproduccion;
            Text13.Page = this.Page1;
            Text13.Parent = Dataproduccion;
            Text27.Page = this.Page1;
            Text27.Parent = Dataproduccion;
            Text30.Page = this.Page1;
            Text30.Parent = Dataproduccion;
            Text14.Page = this.Page1;
            Text14.Parent = Dataproduccion;
            Text23.Page = this.Page1;
            Text23.Parent = Dataproduccion;
            // FooterBand1 closes the third group. Three of its four texts, Text89, Text91 and
            // Text92, are backed by running totals in AggregateFunctions. Text90 is the one
            // without a total.
            FooterBand1.Page = this.Page1;
            FooterBand1.Parent = Page1;
            Text89.Page = this.Page1;
            Text89.Parent = FooterBand1;
            Text90.Page = this.Page1;
            Text90.Parent = FooterBand1;
            Text91.Page = this.Page1;
            Text91.Parent = FooterBand1;
            Text92.Page = this.Page1;
            Text92.Parent = FooterBand1;
            // HeaderBand3 opens the fourth group, with eight texts that match
            // HeaderBand3.Components below.
            HeaderBand3.Page = this.Page1;
            HeaderBand3.Parent = Page1;
            Text39.Page = this.Page1;
            Text39.Parent = HeaderBand3;
            Text42.Page = this.Page1;
            Text42.Parent = HeaderBand3;
            Text45.Page = this.Page1;
            Text45.Parent = HeaderBand3;
            Text46.Page = this.Page1;
            Text46.Parent = HeaderBand3;
            Text29.Page = this.Page1;
            Text29.Parent = HeaderBand3;
            Text15.Page = this.Page1;
            Text15.Parent = HeaderBand3;
            Text40.Page = this.Page1;
            Text40.Parent = HeaderBand3;
            Text52.Page = this.Page1;
            Text52.Parent = HeaderBand3;
            // DataBand2 carries seven row texts, from Text20 through Text81, which match
            // DataBand2.Components below.
            DataBand2.Page = this.Page1;
            DataBand2.Parent = Page1;
            Text20.Page = this.Page1;
            Text20.Parent = DataBand2;
            Text47.Page = this.Page1;
            Text47.Parent = DataBand2;
            Text48.Page = this.Page1;
            Text48.Parent = DataBand2;
            Text50.Page = this.Page1;
            Text50.Parent = DataBand2;
            Text51.Page = this.Page1;
            Text51.Parent = DataBand2;
            Text11.Page = this.Page1;
            Text11.Parent = DataBand2;
            Text81.Page = this.Page1;
            Text81.Parent = DataBand2;
            // FooterBand3 closes the fourth group. Text84 and Text41 are summed, and Text85 sits
            // between them without a total.
            FooterBand3.Page = this.Page1;
            FooterBand3.Parent = Page1;
            Text84.Page = this.Page1;
            Text84.Parent = FooterBand3;
            Text85.Page = this.Page1;
            Text85.Parent = FooterBand3;
            Text41.Page = this.Page1;
            Text41.Parent = FooterBand3;
            // HeaderBand4 opens the fifth and last group, again with eight texts.
            HeaderBand4.Page = this.Page1;
            HeaderBand4.Parent = Page1;
            Text54.Page = this.Page1;
            Text54.Parent = HeaderBand4;
            Text55.Page = this.Page1;
            Text55.Parent = HeaderBand4;
            Text57.Page = this.Page1;
            Text57.Parent = HeaderBand4;
            Text58.Page = this.Page1;
            Text58.Parent = HeaderBand4;
            Text59.Page = this.Page1;
            Text59.Parent = HeaderBand4;
            Text60.Page = this.Page1;
            Text60.Parent = HeaderBand4;
            Text62.Page = this.Page1;
            Text62.Parent = HeaderBand4;
            Text80.Page = this.Page1;
            Text80.Parent = HeaderBand4;
            // DataBand6 has the same layout as DataBand2: seven row texts under an eight-text
            // header and a three-text footer.
            DataBand6.Page = this.Page1;
            DataBand6.Parent = Page1;
            Text66.Page = this.Page1;
            Text66.Parent = DataBand6;
            Text67.Page = this.Page1;
            Text67.Parent = DataBand6;
            Text69.Page = this.Page1;
            Text69.Parent = DataBand6;
            Text70.Page = this.Page1;
            Text70.Parent = DataBand6;
            Text71.Page = this.Page1;
            Text71.Parent = DataBand6;
            Text1.Page = this.Page1;
            Text1.Parent = DataBand6;
            Text88.Page = this.Page1;
            Text88.Parent = DataBand6;
            // FooterBand4 closes the last group and mirrors FooterBand3. Text86 and Text43 are
            // summed, and Text87 has no total.
            FooterBand4.Page = this.Page1;
            FooterBand4.Parent = Page1;
            Text86.Page = this.Page1;
            Text86.Parent = FooterBand4;
            Text87.Page = this.Page1;
            Text87.Parent = FooterBand4;
            Text43.Page = this.Page1;
            Text43.Parent = FooterBand4;
            // Each data band gets BeginRender, EndRender and Rendering handlers. Rendering fires
            // once per data row, so any work done there repeats for every line printed in that
            // section.
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            // Each data band here gets exactly one handler per event, named after the band and the
            // event. Renaming a band means renaming its three handlers and these lines with it.
            this.Dataproduccion.BeginRender += new System.EventHandler(this.Dataproduccion__BeginRender);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            this.DataBand6.BeginRender += new System.EventHandler(this.DataBand6__BeginRender);
            // The EndRender handlers are attached in the same band order as the BeginRender
            // handlers. The order in which they are attached does not matter, because each band's
            // event has only the one handler added here.
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.Dataproduccion.EndRender += new System.EventHandler(this.Dataproduccion__EndRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            this.DataBand6.EndRender += new System.EventHandler(this.DataBand6__EndRender);
            // Because += adds a subscription rather than replacing one, running this method a
            // second time on the same report would make each Rendering handler fire twice per row.
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.Dataproduccion.Rendering += new System.EventHandler(this.Dataproduccion__Rendering);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            this.DataBand6.Rendering += new System.EventHandler(this.DataBand6__Rendering);
            // This runs once, after the whole report has rendered, not once per page or band.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // Each entry is the running total behind a footer text of the same number: Text82 in
            // FooterBand5, Text89, Text91 and Text92 in FooterBand1, Text84 and Text41 in
            // FooterBand3, and Text86 and Text43 in FooterBand4. Adding, removing or renaming a
            // summed footer text needs a matching change here.
            this.AggregateFunctions = new object[] {
                        this.Text82_Sum,
                        this.Text89_Sum,
                        this.Text91_Sum,
                        this.Text92_Sum,
                        this.Text84_Sum,
                        this.Text41_Sum,
                        this.Text86_Sum,
                        this.Text43_Sum};
            // Every band's list is cleared before it is filled, so the band holds exactly the
            // components named here, and running this method again does not add them twice.
            this.ReportTitleBand1.Components.Clear();
            // ReportTitleBand1 holds nine texts. As a report title band it prints once at the top
            // of the report, ahead of the five groups.
            this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text2,
                        this.Text32,
                        this.Text3,
                        this.Text6,
                        this.Text7,
                        this.Text8,
                        this.Text17,
                        this.Text18,
                        this.Text9});
            // HeaderBand5's list has six texts. Text16 comes first, ahead of the five whose Parent
            // is set at the top of this method.
            this.HeaderBand5.Components.Clear();
            this.HeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text16,
                        this.Text21,
                        this.Text65,
                        this.Text73,
                        this.Text76,
                        this.Text78});
            // DataBand1's list is cleared and refilled with the five texts parented to it above,
            // so adding a cell to this band means adding it both here and in the Parent lines.
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text19,
                        this.Text74,
                        this.Text75,
                        this.Text77,
                        this.Text79});
            // Both texts of FooterBand5 are listed here, including Text82, whose total is
            // Text82_Sum.
            this.FooterBand5.Components.Clear();
            this.FooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text82,
                        this.Text83});
            // HeaderBand2's four texts keep the order of the Parent lines above, with Text35 ahead
            // of Text34.
            this.HeaderBand2.Components.Clear();
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text31,
                        this.Text33,
                        this.Text35,
                        this.Text34});
            // DataBand5 gets its three texts here, even though no render handler is attached to
            // it.
            this.DataBand5.Components.Clear();
            this.DataBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text36,
                        this.Text37,
                        this.Text38});
            // HeaderBand1's list keeps Text153 first, matching the order of its Parent lines.
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text153,
                        this.Text22,
                        this.Text24,
                        this.Text25,
                        this.Text28,
                        this.Text61,
                        this.Text63,
                        this.Text26,
                        this.Text44});
            // Dataproduccion is filled with its eight row texts. Per-row work for these cells
            // belongs in Dataproduccion__Rendering.
            this.Dataproduccion.Components.Clear();
            this.Dataproduccion.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text5,
                        this.Text10,
                        this.Text12,
                        this.Text13,
                        this.Text27,
                        this.Text30,
                        this.Text14,
                        this.Text23});
            // FooterBand1's four texts are listed in order, Text89 to Text92. Three of them have
            // entries in AggregateFunctions.
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text89,
                        this.Text90,
                        this.Text91,
                        this.Text92});
            // HeaderBand3's list is in the same order as its Parent assignments: Text39, Text42,
            // Text45, Text46, then Text29, Text15, Text40 and Text52.
            this.HeaderBand3.Components.Clear();
            this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text39,
                        this.Text42,
                        this.Text45,
                        this.Text46,
                        this.Text29,
                        this.Text15,
                        this.Text40,
                        this.Text52});
            // DataBand2's seven texts follow its Parent lines exactly, ending with Text11 and
            // Text81.
            this.DataBand2.Components.Clear();
            this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text20,
                        this.Text47,
                        this.Text48,
                        this.Text50,
                        this.Text51,
                        this.Text11,
                        this.Text81});
            // FooterBand3 lists Text84, Text85 and Text41. The first and last of these have sums.
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text84,
                        this.Text85,
                        this.Text41});
            // HeaderBand4 lists its eight texts, ending with Text80, as in its Parent lines.
            this.HeaderBand4.Components.Clear();
            this.HeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text54,
                        this.Text55,
                        this.Text57,
                        this.Text58,
                        this.Text59,
                        this.Text60,
                        this.Text62,
                        this.Text80});
            // DataBand6's seven texts are listed in Parent-line order, with Text1 and Text88 last.
            this.DataBand6.Components.Clear();
            this.DataBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text66,
                        this.Text67,
                        this.Text69,
                        this.Text70,
                        this.Text71,
                        this.Text1,
                        this.Text88});
            // FooterBand4 is the last band filled here. Text86 and Text43 are its summed texts.
            this.FooterBand4.Components.Clear();
            this.FooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text86,
                        this.Text87,
                        this.Text43});
            // The page lists its bands in the order the engine lays them out: the page-level
            // texts, the title band, then five header, data and footer groups. Moving a band in
            // this list moves its section on the printed report, and a header or footer must stay
            // beside its data band.
            this.Page1.Components.Clear();
            // Text154, Text4 and Text155 sit directly on the page, outside any band, so they are
            // placed by page position and are not repeated per data row.
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                        this.Text154,
                        this.Text4,
                        this.Text155,
                        this.ReportTitleBand1,
                        this.HeaderBand5,
                        this.DataBand1,
                        this.FooterBand5,
                        this.HeaderBand2,
                        this.DataBand5,
                        this.FooterBand2,
                        this.HeaderBand1,
                        this.Dataproduccion,
                        this.FooterBand1,
                        this.HeaderBand3,
                        this.DataBand2,
                        this.FooterBand3,
                        this.HeaderBand4,
                        this.DataBand6,
                        this.FooterBand4});
            // The report has a single page, and all five sections flow down it.
            this.Pages.Clear();
            // Page1 is the only entry, so every band and text set up in this method belongs to it.
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
                        this.Page1});
            // Columns are matched to the result set by name, so each name here must be spelled as
            // the stored procedure returns it.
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
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codigo_postal", "codigo_postal", "codigo_postal", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codigo_actividad", "codigo_actividad", "codigo_actividad", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_rep", "nombre_rep", "nombre_rep", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("rut_rep", "rut_rep", "rut_rep", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("dv_rep", "dv_rep", "dv_rep", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("giro", "giro", "giro", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("oficina_sii", "oficina_sii", "oficina_sii", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol", "fecha_resol", "fecha_resol", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol", "numero_resol", "numero_resol", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("observaciones", "observaciones", "observaciones", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_fantasia", "nombre_fantasia", "nombre_fantasia", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("rut_firmante", "rut_firmante", "rut_firmante", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol_bol", "fecha_resol_bol", "fecha_resol_bol", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_Acepta", "nombre_Acepta", "nombre_Acepta", typeof(string))});
            // The stored procedure takes this one parameter, and the name must match the
            // procedure's own parameter name, including the @ sign.
            this.sp_Registro_Sel.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                        new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", 23, 0)});
            // The source is registered only after its columns and its parameter are set. Its Type
            // is then set to stored procedure on the same object that the dictionary now holds.
            this.DataSources.Add(this.sp_Registro_Sel);
            // A stored procedure source runs its command text as a procedure name, not as a SELECT
            // statement. The other sources keep the default type.
            this.sp_Registro_Sel.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // The planned items carry an order id, start and end dates and three quantities. The
            // unplanned items below carry only a code, a name and one quantity.
            this.conPlanificacion.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("idOP", "idOP", "idOP", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cod_articulo", "cod_articulo", "cod_articulo", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("inicio", "inicio", "inicio", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("termino", "termino", "termino", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantidadNp", "cantidadNp", "cantidadNp", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantTotal", "cantTotal", "cantTotal", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantProceso", "cantProceso", "cantProceso", typeof(decimal))});
            // conPlanificacion joins the dictionary with its eight columns. Three of them are
            // decimal quantities and two are DateTime values.
            this.DataSources.Add(this.conPlanificacion);
            // sinPlanificacion declares three columns, two of them with the same names and types
            // as in conPlanificacion: cod_articulo and nomart. Its single quantity is called
            // cantidad rather than any of conPlanificacion's three.
            this.sinPlanificacion.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cod_articulo", "cod_articulo", "cod_articulo", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal))});
            // The two item sources are registered one after the other, and each keeps the default
            // SQL source type because only sp_Registro_Sel has its Type changed.
            this.DataSources.Add(this.sinPlanificacion);
            // despachos declares four text or DateTime columns, then nomart, then four decimal
            // columns: npdCantidad, cantidad, saldo and neto.
            this.despachos.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Tip_ref", "Tip_ref", "Tip_ref", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Num_ref", "Num_ref", "Num_ref", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Cod_bus", "Cod_bus", "Cod_bus", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("npdCantidad", "npdCantidad", "npdCantidad", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("saldo", "saldo", "saldo", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("neto", "neto", "neto", typeof(decimal))});
            // despachos is registered before facturacion, and both are sources in their own right
            // even though they declare identical columns.
            this.DataSources.Add(this.despachos);
            // facturacion declares the same nine columns as despachos, so text expressions written
            // for one section can be reused on the other.
            this.facturacion.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Tip_ref", "Tip_ref", "Tip_ref", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Num_ref", "Num_ref", "Num_ref", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Cod_bus", "Cod_bus", "Cod_bus", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("npdCantidad", "npdCantidad", "npdCantidad", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("saldo", "saldo", "saldo", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("neto", "neto", "neto", typeof(decimal))});
            // facturacion is added with its nine columns. Changing a column type on one of the two
            // matching sources without the other would break expressions shared between them.
            this.DataSources.Add(this.facturacion);
            // The order header has one row per order: number, customer, quote and dates.
            this.npEncabezado.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("numdoc", "numdoc", "numdoc", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cliente", "cliente", "cliente", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cotizacion", "cotizacion", "cotizacion", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_ingreso", "fecha_ingreso", "fecha_ingreso", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_termino", "fecha_termino", "fecha_termino", typeof(System.DateTime))});
            // npEncabezado declares seven columns, with numdoc and cliente as int and two DateTime
            // columns at the end.
            this.DataSources.Add(this.npEncabezado);
            // The order detail rows are keyed by coddoc, numdoc and numlin. The column types here
            // must stay the ones the query returns, for example cant_pro as int while the other
            // quantities are decimal.
            this.npDetalle.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("coddoc", "coddoc", "coddoc", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("numdoc", "numdoc", "numdoc", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("numlin", "numlin", "numlin", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cod_articulo", "cod_articulo", "cod_articulo", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("precio", "precio", "precio", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("porcdescuento", "porcdescuento", "porcdescuento", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("prelis", "prelis", "prelis", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("glosa", "glosa", "glosa", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cant_pro", "cant_pro", "cant_pro", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("cant_des", "cant_des", "cant_des", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("canalt", "canalt", "canalt", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("porcadicional", "porcadicional", "porcadicional", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("adicional", "adicional", "adicional", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codcen", "codcen", "codcen", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codana", "codana", "codana", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("tip_impadi", "tip_impadi", "tip_impadi", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_entrega", "fecha_entrega", "fecha_entrega", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_termino", "fecha_termino", "fecha_termino", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("dirdes", "dirdes", "dirdes", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("comdes", "comdes", "comdes", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("ciudes", "ciudes", "ciudes", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("regdes", "regdes", "regdes", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("preunibruto", "preunibruto", "preunibruto", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("saldoGral", "saldoGral", "saldoGral", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("stockGral", "stockGral", "stockGral", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("idlinea", "idlinea", "idlinea", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("imp_base", "imp_base", "imp_base", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("imp_variable", "imp_variable", "imp_variable", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("listaprecio", "listaprecio", "listaprecio", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("preciovar", "preciovar", "preciovar", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("tipoexento", "tipoexento", "tipoexento", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("descuentoneto", "descuentoneto", "descuentoneto", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("descuentoglobal", "descuentoglobal", "descuentoglobal", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("promocion", "promocion", "promocion", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("pos_item", "pos_item", "pos_item", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("loging", "loging", "loging", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecing", "fecing", "fecing", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("logmod", "logmod", "logmod", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod", "fecmod", "fecmod", typeof(System.DateTime))});
            // npDetalle is the widest source, with forty-three columns. Its numdoc and
            // fecha_termino share names with columns in npEncabezado, but each source keeps its
            // own column of that name.
            this.DataSources.Add(this.npDetalle);
            // The SQL data sources added above fetch through a database registered in the
            // dictionary, and this adds the one named Conexión.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("Conexión", "Conexión", "User ID=sa;Integrated Security=False;Data Source=db.example,49172\r\n;Initial Ca" +
                        "talog=ErpDatabase;Persist Security Info=True", false));
            // Each source's Connecting event fires before that source fetches its rows, which lets
            // its handler prepare the command at that point. A source added to DataSources without
            // a handler here has no such step.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            // Seven sources are added to DataSources in this method, and each gets one Connecting
            // handler here, named Get followed by the source name and _SqlCommand. A new source
            // needs its own line to get the same preparation step.
            this.conPlanificacion.Connecting += new System.EventHandler(this.GetconPlanificacion_SqlCommand);
            this.sinPlanificacion.Connecting += new System.EventHandler(this.GetsinPlanificacion_SqlCommand);
            this.despachos.Connecting += new System.EventHandler(this.Getdespachos_SqlCommand);
            this.facturacion.Connecting += new System.EventHandler(this.Getfacturacion_SqlCommand);
            // The two order sources, npEncabezado and npDetalle, each have their own handler, so
            // each can prepare its command separately from the other.
            this.npEncabezado.Connecting += new System.EventHandler(this.GetnpEncabezado_SqlCommand);
            this.npDetalle.Connecting += new System.EventHandler(this.GetnpDetalle_SqlCommand);
        }
        #endregion
    }
}
#endregion
