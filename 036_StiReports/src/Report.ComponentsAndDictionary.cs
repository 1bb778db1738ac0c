/*
 * Assembles the report's runtime object tree from objects that already exist as fields of this
 * partial class. It links components to their band and page, attaches two interaction objects, and
 * subscribes band and report event handlers. It then registers thirty running-sum objects, fills
 * every band's and page's Components list, puts the three pages in print order, registers twelve
 * styles, and defines the dictionary's data sources, columns, parameters, database entry and
 * Connecting handlers. Containers are filled from the inside out, so each band already holds its
 * texts when it joins its page, and each page is complete when it joins Pages. No data is read
 * here; the SQL sources open later, and the Connecting handlers hooked at the end run at that
 * point.
 */
namespace StiReports
{
    using System;
    using System.Drawing.Printing;
    using Stimulsoft.Controls;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Engine;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Final part of the designer set-up. It assumes every component, band, page, style and
        /// data source was already constructed in earlier parts. Here it only links them into a
        /// tree, hooks events and registers data. Running it before those fields exist fails with a
        /// null reference on the first assignment.
        /// </summary>
        public void InitializeComponent5()
        {
            // Each component gets both Page and Parent. Page is the sheet it renders on, and
            // Parent is the band that positions it. Both must agree with the Components lists
            // filled further down, or the component renders on the wrong sheet or in the wrong
            // band.
            this.Text119.Parent = this.PageHeaderBand2;
            // Text119 and Text120 are the last two of the eleven texts that PageHeaderBand2's
            // array lists further down, from Text92 to Text120. Placing them last here keeps the
            // link order and that array's order the same.
            this.Text120.Page = this.Emitidos;
            this.Text120.Parent = this.PageHeaderBand2;
            // A band's Parent is the page itself, one level above the texts, whose Parent is a
            // band. PageFooterBand3 is linked this way, like every other band on Emitidos, so the
            // tree is always page, then band, then text.
            this.PageFooterBand3.Page = this.Emitidos;
            this.PageFooterBand3.Parent = this.Emitidos;
            this.Text88.Page = this.Emitidos;
            this.Text88.Parent = this.PageFooterBand3;
            this.Text90.Page = this.Emitidos;
            this.Text90.Parent = this.PageFooterBand3;
            // GroupHeaderBand5 is the outer group on Emitidos because the page array below places
            // it before GroupHeaderBand6. It carries only two texts, Text121 and Text122, which is
            // the same count as GroupHeaderBand2 on Pendientes.
            this.GroupHeaderBand5.Page = this.Emitidos;
            this.GroupHeaderBand5.Parent = this.Emitidos;
            this.Text121.Page = this.Emitidos;
            this.Text121.Parent = this.GroupHeaderBand5;
            this.Text122.Page = this.Emitidos;
            this.Text122.Parent = this.GroupHeaderBand5;
            // GroupHeaderBand6 carries fourteen texts, Text123 to Text136, matching the fourteen
            // of GroupHeaderBand1 on Pendientes. It is one of the nine bands that get BeginRender,
            // EndRender and Rendering handlers further down.
            this.GroupHeaderBand6.Page = this.Emitidos;
            this.GroupHeaderBand6.Parent = this.Emitidos;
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
            this.Text136.Page = this.Emitidos;
            this.Text136.Parent = this.GroupHeaderBand6;
            // DataBand2 is the row band of Emitidos and holds fifteen texts, Text137 to Text151.
            // That is the same count as Datasp_invTrazaOC_PE, the row band of Pendientes, so the
            // two pages lay out rows with matching cell counts.
            this.DataBand2.Page = this.Emitidos;
            this.DataBand2.Parent = this.Emitidos;
            this.Text137.Page = this.Emitidos;
            this.Text137.Parent = this.DataBand2;
            // The interaction object on this data-band cell is what makes the cell clickable in
            // the viewer. Removing it leaves the text but drops the click behaviour.
            this.Text138.Interaction = this.Text138_Interaction;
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
            this.Text150.Page = this.Emitidos;
            this.Text150.Parent = this.DataBand2;
            this.Text151.Page = this.Emitidos;
            this.Text151.Parent = this.DataBand2;
            // GroupFooterBand5 closes the outer group. Text152 to Text155 have Sum objects in
            // AggregateFunctions, so those four are running totals that reset per group. Text156
            // has no Sum object listed and is not among them.
            this.GroupFooterBand5.Page = this.Emitidos;
            this.GroupFooterBand5.Parent = this.Emitidos;
            this.Text152.Page = this.Emitidos;
            this.Text152.Parent = this.GroupFooterBand5;
            this.Text153.Page = this.Emitidos;
            this.Text153.Parent = this.GroupFooterBand5;
            this.Text154.Page = this.Emitidos;
            this.Text154.Parent = this.GroupFooterBand5;
            this.Text155.Page = this.Emitidos;
            this.Text155.Parent = this.GroupFooterBand5;
            this.Text156.Page = this.Emitidos;
            this.Text156.Parent = this.GroupFooterBand5;
            // GroupFooterBand6 follows the same split for the inner group. Text157 to Text160 are
            // listed as running sums, while Text161, the fifth text, is not.
            this.GroupFooterBand6.Page = this.Emitidos;
            this.GroupFooterBand6.Parent = this.Emitidos;
            this.Text157.Page = this.Emitidos;
            this.Text157.Parent = this.GroupFooterBand6;
            this.Text158.Page = this.Emitidos;
            this.Text158.Parent = this.GroupFooterBand6;
            this.Text159.Page = this.Emitidos;
            this.Text159.Parent = this.GroupFooterBand6;
            this.Text160.Page = this.Emitidos;
            this.Text160.Parent = this.GroupFooterBand6;
            this.Text161.Page = this.Emitidos;
            this.Text161.Parent = this.GroupFooterBand6;
            // FooterBand3 holds the grand totals of Emitidos. Its running sums are Text162,
            // Text163, Text164 and Text166. Text165 sits between them in the band but has no Sum
            // object in AggregateFunctions.
            this.FooterBand3.Page = this.Emitidos;
            this.FooterBand3.Parent = this.Emitidos;
            this.Text162.Page = this.Emitidos;
            this.Text162.Parent = this.FooterBand3;
            this.Text163.Page = this.Emitidos;
            this.Text163.Parent = this.FooterBand3;
            this.Text164.Page = this.Emitidos;
            this.Text164.Parent = this.FooterBand3;
            this.Text165.Page = this.Emitidos;
            this.Text165.Parent = this.FooterBand3;
            this.Text166.Page = this.Emitidos;
            this.Text166.Parent = this.FooterBand3;
            // The Emitidos2 page joins the report here. Its watermark is assigned as an object
            // built elsewhere, and is not derived from any page setting.
            this.Emitidos2.Report = this;
            this.Emitidos2.Watermark = this.Emitidos2_Watermark;
            // Emitidos2 has one page-level band, PageFooterBand1, with two texts. Every band on
            // this page, like those on Emitidos, gets Emitidos2 as both Page and, for bands,
            // Parent.
            this.PageFooterBand1.Page = this.Emitidos2;
            this.PageFooterBand1.Parent = this.Emitidos2;
            this.Text50.Page = this.Emitidos2;
            this.Text50.Parent = this.PageFooterBand1;
            this.Text58.Page = this.Emitidos2;
            this.Text58.Parent = this.PageFooterBand1;
            // ReportTitleBand1 carries eleven texts, Text59 to Text69. That is the same count as
            // each of the page headers on the other two pages.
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
            // GroupHeaderBand3 is the outer group of Emitidos2 because the page array below places
            // it before GroupHeaderBand4. Each of the two group headers carries two texts.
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
            // HeaderBand2 carries ten texts. Text75 is linked after Text82 here and also sits
            // after Text82 in the band's array below, so the link order and the order inside the
            // band agree.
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
            this.Text89.Page = this.Emitidos2;
            this.Text89.Parent = this.HeaderBand2;
            // DataBand1 is the row band of Emitidos2. It has twelve texts, three fewer than the
            // row bands of the other two pages, which each have fifteen.
            this.DataBand1.Page = this.Emitidos2;
            this.DataBand1.Parent = this.Emitidos2;
            this.Text97.Page = this.Emitidos2;
            this.Text97.Parent = this.DataBand1;
            // Text94 plays the same role on Emitidos2 that Text138 plays on Emitidos. The two data
            // bands keep their interactive cell in a matching position.
            this.Text94.Interaction = this.Text94_Interaction;
            this.Text94.Page = this.Emitidos2;
            this.Text94.Parent = this.DataBand1;
            this.Text102.Page = this.Emitidos2;
            this.Text102.Parent = this.DataBand1;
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
            this.Text113.Page = this.Emitidos2;
            this.Text113.Parent = this.DataBand1;
            // GroupFooterBand3 and GroupFooterBand4 each hold three texts. Text100 and Text101
            // here, and Text105 and Text106 below, are running sums. Text80 and Text83 are not
            // listed in AggregateFunctions.
            this.GroupFooterBand3.Page = this.Emitidos2;
            this.GroupFooterBand3.Parent = this.Emitidos2;
            this.Text100.Page = this.Emitidos2;
            this.Text100.Parent = this.GroupFooterBand3;
            this.Text101.Page = this.Emitidos2;
            this.Text101.Parent = this.GroupFooterBand3;
            this.Text80.Page = this.Emitidos2;
            this.Text80.Parent = this.GroupFooterBand3;
            this.GroupFooterBand4.Page = this.Emitidos2;
            this.GroupFooterBand4.Parent = this.Emitidos2;
            this.Text105.Page = this.Emitidos2;
            this.Text105.Parent = this.GroupFooterBand4;
            this.Text106.Page = this.Emitidos2;
            this.Text106.Parent = this.GroupFooterBand4;
            this.Text83.Page = this.Emitidos2;
            this.Text83.Parent = this.GroupFooterBand4;
            // FooterBand2 closes Emitidos2. Text98 and Text99 are the two running sums that end
            // AggregateFunctions, while Text91, the first text in this band, is not listed there.
            this.FooterBand2.Page = this.Emitidos2;
            this.FooterBand2.Parent = this.Emitidos2;
            this.Text91.Page = this.Emitidos2;
            this.Text91.Parent = this.FooterBand2;
            this.Text98.Page = this.Emitidos2;
            this.Text98.Parent = this.FooterBand2;
            this.Text99.Page = this.Emitidos2;
            this.Text99.Parent = this.FooterBand2;
            // Every band with event code gets BeginRender, EndRender and Rendering handlers.
            // Adding a new grouped band without hooking all three leaves any per-group state those
            // handlers keep unset for that band.
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            // Datasp_invTrazaOC_PE is the row band of Pendientes. The Pendientes page array places
            // it between the two group headers and the group footers.
            this.Datasp_invTrazaOC_PE.BeginRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__BeginRender);
            // Only group headers and data bands are hooked: nine bands in all, three per page.
            // Group footers, footers, page headers, page footers and the title band get no
            // handlers in this method.
            this.GroupHeaderBand6.BeginRender += new System.EventHandler(this.GroupHeaderBand6__BeginRender);
            this.GroupHeaderBand5.BeginRender += new System.EventHandler(this.GroupHeaderBand5__BeginRender);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            this.GroupHeaderBand4.BeginRender += new System.EventHandler(this.GroupHeaderBand4__BeginRender);
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            // The EndRender lines repeat the same nine bands in the same order as the BeginRender
            // lines above. The order of += lines only matters when several handlers share one
            // event, and each event here gets one handler from this method.
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.Datasp_invTrazaOC_PE.EndRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__EndRender);
            this.GroupHeaderBand6.EndRender += new System.EventHandler(this.GroupHeaderBand6__EndRender);
            this.GroupHeaderBand5.EndRender += new System.EventHandler(this.GroupHeaderBand5__EndRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            this.GroupHeaderBand4.EndRender += new System.EventHandler(this.GroupHeaderBand4__EndRender);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            // Rendering completes the three-part set. Every band that has a BeginRender handler
            // also has EndRender and Rendering, and no band has just one or two of them.
            this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.Datasp_invTrazaOC_PE.Rendering += new System.EventHandler(this.Datasp_invTrazaOC_PE__Rendering);
            this.GroupHeaderBand6.Rendering += new System.EventHandler(this.GroupHeaderBand6__Rendering);
            this.GroupHeaderBand5.Rendering += new System.EventHandler(this.GroupHeaderBand5__Rendering);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            this.GroupHeaderBand4.Rendering += new System.EventHandler(this.GroupHeaderBand4__Rendering);
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            // The report-level EndRender fires once, after all three pages have been built, not
            // once per page.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // The engine walks this array to reset and accumulate each running sum. A total
            // component whose *_Sum object is left out here keeps printing a value that never
            // resets between groups. The entries follow page order: Pendientes totals first, then
            // Emitidos (Text152 to Text166), then Emitidos2 (Text98 to Text106).
            this.AggregateFunctions = new object[] {
        Text27_Sum,
        Text28_Sum,
        Text30_Sum,
        Text45_Sum,
        Text21_Sum,
        Text52_Sum,
        Text55_Sum,
        Text56_Sum,
        Text31_Sum,
        Text32_Sum,
        Text33_Sum,
        Text46_Sum,
        Text152_Sum,
        Text153_Sum,
        Text154_Sum,
        Text155_Sum,
        Text157_Sum,
        Text158_Sum,
        Text159_Sum,
        Text160_Sum,
        Text162_Sum,
        Text163_Sum,
        Text164_Sum,
        Text166_Sum,
        Text100_Sum,
        Text101_Sum,
        Text105_Sum,
        Text106_Sum,
        Text98_Sum,
        Text99_Sum};
            // Each Components list is cleared before it is filled, so running set-up a second time
            // does not add every child twice. The order inside AddRange is the z-order and tab
            // order within the band.
            this.PageHeaderBand1.Components.Clear();
            // PageHeaderBand1 is the Pendientes page header. Its eleven texts are passed as one
            // array, and AddRange keeps the array order, so Text1 comes first and Text5 last.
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
            // PageFooterBand2 holds two texts, the same count as PageFooterBand3 on Emitidos and
            // PageFooterBand1 on Emitidos2.
            this.PageFooterBand2.Components.Clear();
            this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text39,
            this.Text49});
            // Separate bands can be filled in any order, because each Clear and AddRange pair
            // touches only that band's own list. GroupHeaderBand2 is filled before
            // GroupHeaderBand1 here with no effect on nesting.
            this.GroupHeaderBand2.Components.Clear();
            this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text51,
            this.Text53});
            // GroupHeaderBand1 takes fourteen texts, ending with Text85. None of them appear in
            // AggregateFunctions, so the group header shows no running totals of its own.
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text17,
            this.Text54,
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
            this.Text85});
            // The Pendientes row band takes fifteen texts, ending with Text86 and Text87. None of
            // them is a running sum; the totals live only in the footers below.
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
            this.Text86,
            this.Text87});
            // GroupFooterBand1 closes the inner Pendientes group. Text27, Text28, Text30 and
            // Text45 are running sums, and they are the first four entries of AggregateFunctions.
            // Text8 is not listed there.
            this.GroupFooterBand1.Components.Clear();
            this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text27,
            this.Text28,
            this.Text30,
            this.Text45,
            this.Text8});
            // GroupFooterBand2 closes the outer Pendientes group. Text21, Text52, Text55 and
            // Text56 are running sums, and Text57 is not.
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text21,
            this.Text52,
            this.Text55,
            this.Text56,
            this.Text57});
            // FooterBand1 holds the Pendientes grand totals. Text31, Text32, Text33 and Text46 are
            // listed as running sums, and Text34 is not. With the two group footers, this makes
            // twelve sums for this page.
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text31,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text46});
            // Band order on a page sets the render sequence. That sequence is page header and
            // footer, then the outer group header (GroupHeaderBand2), then the inner one
            // (GroupHeaderBand1), the data band, the inner and outer group footers, and finally
            // the grand-total footer. Swapping the two group headers inverts the nesting of the
            // groups.
            this.Pendientes.Components.Clear();
            // Every band passed here was filled just above, so Pendientes receives complete bands.
            // It has eight bands, the same count as Emitidos, while Emitidos2 has nine.
            this.Pendientes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand1,
            this.PageFooterBand2,
            this.GroupHeaderBand2,
            this.GroupHeaderBand1,
            this.Datasp_invTrazaOC_PE,
            this.GroupFooterBand1,
            this.GroupFooterBand2,
            this.FooterBand1});
            // PageHeaderBand2 is the Emitidos page header, with eleven texts from Text92 to
            // Text120, the same count as PageHeaderBand1.
            this.PageHeaderBand2.Components.Clear();
            this.PageHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text92,
            this.Text93,
            this.Text95,
            this.Text96,
            this.Text114,
            this.Text115,
            this.Text116,
            this.Text117,
            this.Text118,
            this.Text119,
            this.Text120});
            this.PageFooterBand3.Components.Clear();
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text88,
            this.Text90});
            // GroupHeaderBand5 and GroupHeaderBand6 are filled here in outer-then-inner order,
            // which matches their order in the Emitidos page array below.
            this.GroupHeaderBand5.Components.Clear();
            this.GroupHeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text121,
            this.Text122});
            this.GroupHeaderBand6.Components.Clear();
            this.GroupHeaderBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            // The texts are listed in the same order as their links at the top, Text137 to
            // Text151. Text138, the cell with the interaction object, comes second.
            this.DataBand2.Components.Clear();
            this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            this.Text149,
            this.Text150,
            this.Text151});
            // Text152 to Text155 are running sums and Text156 is not. A text moved out of this
            // band while its Sum object stays in AggregateFunctions would accumulate in a
            // different band from the one that prints it.
            this.GroupFooterBand5.Components.Clear();
            this.GroupFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text152,
            this.Text153,
            this.Text154,
            this.Text155,
            this.Text156});
            // GroupFooterBand6 lists Text157 to Text161. The first four are the running sums, in
            // the same order they appear in AggregateFunctions.
            this.GroupFooterBand6.Components.Clear();
            this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text157,
            this.Text158,
            this.Text159,
            this.Text160,
            this.Text161});
            // FooterBand3 lists Text162 to Text166. Four of them are running sums, which brings
            // Emitidos to twelve sums, the same number as Pendientes.
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text162,
            this.Text163,
            this.Text164,
            this.Text165,
            this.Text166});
            // Emitidos repeats the Pendientes layout: an outer group (GroupHeaderBand5), an inner
            // group (GroupHeaderBand6), the data band, the matching footers and the grand total.
            this.Emitidos.Components.Clear();
            // Emitidos receives eight bands, each already holding its texts. The footers come
            // after DataBand2 in the same inner-then-outer order used on Pendientes.
            this.Emitidos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageHeaderBand2,
            this.PageFooterBand3,
            this.GroupHeaderBand5,
            this.GroupHeaderBand6,
            this.DataBand2,
            this.GroupFooterBand5,
            this.GroupFooterBand6,
            this.FooterBand3});
            // PageFooterBand1 is the only page-level band of Emitidos2 and holds Text50 and
            // Text58.
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text50,
            this.Text58});
            // ReportTitleBand1 lists Text59 to Text69 in numeric order, the same order as their
            // links above.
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
            // The array order matches the link order at the top, including Text75 after Text82, so
            // z-order inside HeaderBand2 follows that sequence.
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
            this.Text89});
            // Text97 comes first and Text94, the cell with the interaction object, comes second.
            // This is the same slot Text138 takes in DataBand2.
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text97,
            this.Text94,
            this.Text102,
            this.Text103,
            this.Text104,
            this.Text107,
            this.Text108,
            this.Text109,
            this.Text110,
            this.Text111,
            this.Text112,
            this.Text113});
            // GroupFooterBand3 and GroupFooterBand4 each end with a text that is not a running
            // sum: Text80 and Text83.
            this.GroupFooterBand3.Components.Clear();
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text100,
            this.Text101,
            this.Text80});
            this.GroupFooterBand4.Components.Clear();
            this.GroupFooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text105,
            this.Text106,
            this.Text83});
            // FooterBand2 lists Text91 first, followed by the two running sums Text98 and Text99.
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text91,
            this.Text98,
            this.Text99});
            // Emitidos2 has no page header. A report title band prints once at the top, and a
            // separate column header band (HeaderBand2) sits above DataBand1 inside the groups.
            this.Emitidos2.Components.Clear();
            // Emitidos2 receives nine bands: one page footer, the title band, two group headers,
            // the column header band, the row band, two group footers and the grand-total footer.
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
            // Page order here is print order: pending orders first, then the two issued layouts.
            this.Pages.Clear();
            // Pages is cleared and refilled like the Components lists, so each page's index in the
            // collection follows this array: Pendientes at 0, Emitidos at 1, Emitidos2 at 2.
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Pendientes,
            this.Emitidos,
            this.Emitidos2});
            // Components find styles by name. A style removed from this list leaves its components
            // with default formatting instead of raising an error.
            this.Styles.Clear();
            // Twelve styles are registered. Styles are looked up by name, so their order in this
            // array does not affect which style a component gets.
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
            // Column names and types must match what the source query returns. A type mismatch,
            // such as an int column arriving as decimal, fails when data is loaded, not here.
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
                        new Stimulsoft.Report.Dictionary.StiDataColumn("imagen1", "imagen1", "imagen1", typeof(byte[])),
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
                        new Stimulsoft.Report.Dictionary.StiDataColumn("rut_firmante", "rut_firmante", "rut_firmante", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol_bol", "fecha_resol_bol", "fecha_resol_bol", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_Acepta", "nombre_Acepta", "nombre_Acepta", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("pais", "pais", "pais", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("num_legal", "num_legal", "num_legal", typeof(string))});
            // Each data source is registered right after its columns are defined. Bands and
            // expressions resolve a source by name from this collection.
            this.DataSources.Add(this.sp_Registro_Sel);
            // Each column is built with the same string three times, so its name in the source,
            // its name in expressions and its display alias are identical. An expression such as
            // DatosSucursal.codsuc therefore uses the source's own column name.
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long))});
            // DatosSucursal and priSucursales hold the same two columns in opposite order, and
            // both type codsuc as long. Values taken from either source therefore compare as long.
            this.DataSources.Add(this.DatosSucursal);
            // Every conCtacte column is a string, including rutcte. RutCliente in the
            // pending-orders source is also a string, while rutemp in sp_Registro_Sel is an int.
            this.conCtacte.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
            this.DataSources.Add(this.conCtacte);
            this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            // Sources are added one by one in the order they are defined, and each is registered
            // only after its columns are set.
            this.DataSources.Add(this.priSucursales);
            // This stored procedure feeds the pending-orders data. Its detail columns for analysis
            // and business unit hold both code and text, so a band can group by the code and print
            // the name.
            this.sp_cotDespachosPendientes.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("NP", "NP", "NP", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Orden_de_Compra", "Orden_de_Compra", "Orden_de_Compra", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Vendedor", "Vendedor", "Vendedor", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("RutCliente", "RutCliente", "RutCliente", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Cliente", "Cliente", "Cliente", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Articulo", "Articulo", "Articulo", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Analisis", "Analisis", "Analisis", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Fecha_Entrega", "Fecha_Entrega", "Fecha_Entrega", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_ingreso", "fecha_ingreso", "fecha_ingreso", typeof(System.DateTime)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Cantidad_Solicitada", "Cantidad_Solicitada", "Cantidad_Solicitada", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Cantidad_Despachada", "Cantidad_Despachada", "Cantidad_Despachada", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Saldo", "Saldo", "Saldo", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Precio", "Precio", "Precio", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("Total", "Total", "Total", typeof(decimal)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codanadetalle", "codanadetalle", "codanadetalle", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("analisisdetalle", "analisisdetalle", "analisisdetalle", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("coduninegdetalle", "coduninegdetalle", "coduninegdetalle", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("uninegdetalle", "uninegdetalle", "uninegdetalle", typeof(string))});
            // @fecini and @fecfin bound the date range of the query. Both are passed as parameters
            // rather than spliced into text. They start with no value, so they have to be filled
            // before the procedure runs. The numeric arguments are the parameter's type code and
            // size exactly as the designer stores them.
            this.sp_cotDespachosPendientes.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                        new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
                        new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0)});
            // The source is registered with its nineteen columns and two parameters already in
            // place. Its source type is set on the next statement.
            this.DataSources.Add(this.sp_cotDespachosPendientes);
            // Marks the source as a stored procedure, so its command text is run as a procedure
            // name with the parameters above, not as a plain query.
            this.sp_cotDespachosPendientes.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // venVendedores types codven as long. The pending-orders source carries Vendedor as a
            // string, not as a codven value.
            this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.DataSources.Add(this.venVendedores);
            // ConAnalisis types codigoAnalisis as int, the same type as codanadetalle in the
            // pending-orders source. Matching a row's analysis code against this list therefore
            // compares int to int.
            this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.DataSources.Add(this.ConAnalisis);
            // ConUnidadNegocio types idUniNeg as int, like coduninegdetalle. Both this source and
            // ConAnalisis name their text column descripcion, so expressions must prefix it with
            // the source name to tell them apart.
            this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.DataSources.Add(this.ConUnidadNegocio);
            // Holds the chosen analysis and business-unit names, so headers can show which filter
            // the report was run with.
            this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
                        new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
            // datosfiltro is the last of the nine data sources added in this method, and it holds
            // only two string columns.
            this.DataSources.Add(this.datosfiltro);
            // Every SQL source below connects through this database entry, matched by name.
            // Renaming the entry breaks them all at connect time.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", @"Initial Catalog=ErpDatabase;Integrated Security=False;User ID=<user>;Data Source=erp.example,49740;Persist Security Info=False", false));
            // The Connecting handlers set each source's SQL command text right before it opens.
            // Any parameter or filter values are built there, at run time, not at design time.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            // Each of the nine data sources registered above gets exactly one Connecting handler.
            // Each handler is named Get, then the source name, then _SqlCommand, and is subscribed
            // in the same order the sources were added.
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.conCtacte.Connecting += new System.EventHandler(this.GetconCtacte_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            // This handler serves the only source in this method that declares parameters, @fecini
            // and @fecfin, and the only one whose source type is set to stored procedure.
            this.sp_cotDespachosPendientes.Connecting += new System.EventHandler(this.Getsp_cotDespachosPendientes_SqlCommand);
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
            this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
            // datosfiltro's handler is the last subscription and ends the method. All wiring is
            // done once this line runs, but no source has opened yet.
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
        }
    }
}
