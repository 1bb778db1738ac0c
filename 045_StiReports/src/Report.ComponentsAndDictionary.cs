/*
 * Builds the report's object tree and data dictionary in code. Text boxes and bands are linked to
 * their page and parent, each band and page gets its Components collection, and the four pages go
 * into the Pages collection. Band and report render events are hooked to handler methods, and the
 * aggregate objects are listed. Twelve styles, nine typed data sources, the stored procedure's
 * parameters, one SQL database and each source's Connecting handler are then registered. Every
 * statement dereferences a field of the partial Report class, so all of them must already hold
 * objects when InitializeComponent6 runs.
 */
namespace StiReports
{
    using System;
    using System.Drawing.Printing;
    using System.Windows.Forms;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;

    public partial class Report : StiReport
    {
        #region InitializeComponent
        /// <summary>
        /// Only assigns and links existing fields; it creates no components. Any field still null
        /// at this point makes the first statement touching it throw NullReferenceException. The
        /// steps run in order: Page and Parent links, event subscriptions, aggregates, component
        /// collections, pages, styles, then the dictionary. Because events are attached with += and
        /// never removed, each extra call to this method attaches every handler once more.
        /// </summary>
        public void InitializeComponent6()
        {
            /// <summary>
            /// Text43
            /// </summary>
            this.Text43.Page = this.DetallePorArticulo;
            // Page and Parent are set as a pair. Page is the StiPage the component is drawn on,
            // here DetallePorArticulo. Parent is its direct container, here GroupHeaderBand4. When
            // a text box moves to another band, both links and the band's Components list further
            // down must be changed together.
            this.Text43.Parent = this.GroupHeaderBand4;
            /// <summary>
            /// Text44 
            /// </summary>
            this.Text44.Page = this.DetallePorArticulo;
            // Text43 and Text44 are the only children linked to GroupHeaderBand4 here, which
            // matches the two-item collection given to that band later. Adding a third box means
            // adding it in both places.
            this.Text44.Parent = this.GroupHeaderBand4;
            /// <summary>
            /// HeaderBand3 
            /// </summary>
            this.HeaderBand3.Page = this.DetallePorArticulo;
            // HeaderBand3 is a band, so its Page and its Parent are both DetallePorArticulo. Bands
            // sit directly on the page, while the text boxes that follow take the band as their
            // parent.
            this.HeaderBand3.Parent = this.DetallePorArticulo;
            /// <summary>
            /// Text45 
            /// </summary>
            this.Text45.Page = this.DetallePorArticulo;
            // From Text45 through Text183, fourteen text boxes are linked to HeaderBand3. The same
            // fourteen, in the same order, are placed in HeaderBand3.Components further down.
            this.Text45.Parent = this.HeaderBand3;
            /// <summary>
            /// Text46 
            /// </summary>
            this.Text46.Page = this.DetallePorArticulo;
            this.Text46.Parent = this.HeaderBand3;
            /// <summary>
            /// Text47 
            /// </summary>
            this.Text47.Page = this.DetallePorArticulo;
            this.Text47.Parent = this.HeaderBand3;
            /// <summary>
            /// Text49 
            /// </summary>
            this.Text49.Page = this.DetallePorArticulo;
            this.Text49.Parent = this.HeaderBand3;
            /// <summary>
            /// Text63 
            /// </summary>
            this.Text63.Page = this.DetallePorArticulo;
            this.Text63.Parent = this.HeaderBand3;
            /// <summary>
            /// Text64 
            /// </summary>
            this.Text64.Page = this.DetallePorArticulo;
            this.Text64.Parent = this.HeaderBand3;
            /// <summary>
            /// Text67 
            /// </summary>
            this.Text67.Page = this.DetallePorArticulo;
            this.Text67.Parent = this.HeaderBand3;
            /// <summary>
            /// Text70 
            /// </summary>
            this.Text70.Page = this.DetallePorArticulo;
            this.Text70.Parent = this.HeaderBand3;
            /// <summary>
            /// Text76 
            /// </summary>
            this.Text76.Page = this.DetallePorArticulo;
            this.Text76.Parent = this.HeaderBand3;
            /// <summary>
            /// Text108
            /// </summary>
            this.Text108.Page = this.DetallePorArticulo;
            this.Text108.Parent = this.HeaderBand3;
            /// <summary>
            /// Text109 
            /// </summary>
            this.Text109.Page = this.DetallePorArticulo;
            this.Text109.Parent = this.HeaderBand3;
            // 
            // Text179
            // 
            this.Text179.Page = this.DetallePorArticulo;
            // Text179, Text180 and Text183 close the HeaderBand3 group. Text183 is the last entry
            // of that band's Components list, so a box inserted here would also need a place in
            // that list.
            this.Text179.Parent = this.HeaderBand3;
            // 
            // Text180
            // 
            this.Text180.Page = this.DetallePorArticulo;
            this.Text180.Parent = this.HeaderBand3;
            // 
            // Text183
            // 
            this.Text183.Page = this.DetallePorArticulo;
            this.Text183.Parent = this.HeaderBand3;
            // 
            // DataBand3
            // 
            this.DataBand3.Page = this.DetallePorArticulo;
            // DataBand3 hangs directly on DetallePorArticulo, like HeaderBand3. Its own text boxes
            // follow and take DataBand3 as parent.
            this.DataBand3.Parent = this.DetallePorArticulo;
            /// <summary>
            /// Text78 
            /// </summary>
            this.Text78.Page = this.DetallePorArticulo;
            // Fifteen text boxes, Text78 through Text184, are linked to DataBand3. That is one
            // more than HeaderBand3 has, and DataBand3.Components below lists the same fifteen in
            // the same order.
            this.Text78.Parent = this.DataBand3;
            /// <summary>
            /// Text80 
            /// </summary>
            this.Text80.Page = this.DetallePorArticulo;
            this.Text80.Parent = this.DataBand3;
            /// <summary>
            /// Text86 
            /// </summary>
            this.Text86.Page = this.DetallePorArticulo;
            this.Text86.Parent = this.DataBand3;
            /// <summary>
            /// Text88 
            /// </summary>
            this.Text88.Page = this.DetallePorArticulo;
            this.Text88.Parent = this.DataBand3;
            /// <summary>
            /// Text91 
            /// </summary>
            this.Text91.Page = this.DetallePorArticulo;
            this.Text91.Parent = this.DataBand3;
            /// <summary>
            /// Text92 
            /// </summary>
            this.Text92.Page = this.DetallePorArticulo;
            this.Text92.Parent = this.DataBand3;
            /// <summary>
            /// Text93 
            /// </summary>
            this.Text93.Page = this.DetallePorArticulo;
            this.Text93.Parent = this.DataBand3;
            /// <summary>
            /// Text94 
            /// </summary>
            this.Text94.Page = this.DetallePorArticulo;
            this.Text94.Parent = this.DataBand3;
            /// <summary>
            /// Text95 
            /// </summary>
            this.Text95.Page = this.DetallePorArticulo;
            this.Text95.Parent = this.DataBand3;
            /// <summary>
            /// Text96 
            /// </summary>
            this.Text96.Page = this.DetallePorArticulo;
            this.Text96.Parent = this.DataBand3;
            /// <summary>
            /// Text110 
            /// </summary>
            this.Text110.Page = this.DetallePorArticulo;
            this.Text110.Parent = this.DataBand3;
            /// <summary>
            /// Text148 
            /// </summary>
            this.Text148.Page = this.DetallePorArticulo;
            this.Text148.Parent = this.DataBand3;
            // 
            // Text181
            // 
            this.Text181.Page = this.DetallePorArticulo;
            // Text181, Text182 and Text184 are the last DataBand3 children. They line up with
            // Text179, Text180 and Text183 at the end of the HeaderBand3 group.
            this.Text181.Parent = this.DataBand3;
            // 
            // Text182
            // 
            this.Text182.Page = this.DetallePorArticulo;
            this.Text182.Parent = this.DataBand3;
            // 
            // Text184
            // 
            this.Text184.Page = this.DetallePorArticulo;
            this.Text184.Parent = this.DataBand3;
            /// <summary>
            /// GroupFooterBand5 
            /// </summary>
            this.GroupFooterBand5.Page = this.DetallePorArticulo;
            // GroupFooterBand5 is placed on the page. Six text boxes follow with it as parent:
            // Text114, Text115, Text48, Text55, Text111 and Text112.
            this.GroupFooterBand5.Parent = this.DetallePorArticulo;
            /// <summary>
            /// Text114 
            /// </summary>
            this.Text114.Page = this.DetallePorArticulo;
            // Text114 is the only child of GroupFooterBand5 with no entry in AggregateFunctions.
            // Each of the other five has a _Sum1 and a _Sum2 entry, for example Text115_Sum1 and
            // Text115_Sum2.
            this.Text114.Parent = this.GroupFooterBand5;
            /// <summary>
            /// Text115 
            /// </summary>
            this.Text115.Page = this.DetallePorArticulo;
            this.Text115.Parent = this.GroupFooterBand5;
            /// <summary>
            /// Text48 
            /// </summary>
            this.Text48.Page = this.DetallePorArticulo;
            this.Text48.Parent = this.GroupFooterBand5;
            /// <summary>
            /// Text55 
            /// </summary>
            this.Text55.Page = this.DetallePorArticulo;
            this.Text55.Parent = this.GroupFooterBand5;
            /// <summary>
            /// Text111 
            /// </summary>
            this.Text111.Page = this.DetallePorArticulo;
            this.Text111.Parent = this.GroupFooterBand5;
            /// <summary>
            /// Text112 
            /// </summary>
            this.Text112.Page = this.DetallePorArticulo;
            this.Text112.Parent = this.GroupFooterBand5;
            /// <summary>
            /// GroupFooterBand6 
            /// </summary>
            this.GroupFooterBand6.Page = this.DetallePorArticulo;
            // GroupFooterBand6 repeats the layout of GroupFooterBand5 with six children. Text116
            // has no aggregate, while Text117, Text56, Text57, Text113 and Text125 each contribute
            // two sums.
            this.GroupFooterBand6.Parent = this.DetallePorArticulo;
            /// <summary>
            /// Text116 
            /// </summary>
            this.Text116.Page = this.DetallePorArticulo;
            this.Text116.Parent = this.GroupFooterBand6;
            /// <summary>
            /// Text117 
            /// </summary>
            this.Text117.Page = this.DetallePorArticulo;
            this.Text117.Parent = this.GroupFooterBand6;
            /// <summary>
            /// Text56 
            /// </summary>
            this.Text56.Page = this.DetallePorArticulo;
            this.Text56.Parent = this.GroupFooterBand6;
            /// <summary>
            /// Text57 
            /// </summary>
            this.Text57.Page = this.DetallePorArticulo;
            this.Text57.Parent = this.GroupFooterBand6;
            /// <summary>
            /// Text113 
            /// </summary>
            this.Text113.Page = this.DetallePorArticulo;
            this.Text113.Parent = this.GroupFooterBand6;
            /// <summary>
            /// Text125 
            /// </summary>
            this.Text125.Page = this.DetallePorArticulo;
            this.Text125.Parent = this.GroupFooterBand6;
            /// <summary>
            /// FooterBand3 
            /// </summary>
            this.FooterBand3.Page = this.DetallePorArticulo;
            // FooterBand3 is the last band linked to DetallePorArticulo here. Its six children are
            // Text103, Text105, Text59, Text60, Text129 and Text130. Every one of them except
            // Text103 owns a _Sum1/_Sum2 pair in AggregateFunctions.
            this.FooterBand3.Parent = this.DetallePorArticulo;
            /// <summary>
            /// Text103 
            /// </summary>
            this.Text103.Page = this.DetallePorArticulo;
            this.Text103.Parent = this.FooterBand3;
            /// <summary>
            /// Text105 
            /// </summary>
            this.Text105.Page = this.DetallePorArticulo;
            this.Text105.Parent = this.FooterBand3;
            /// <summary>
            /// Text59 
            /// </summary>
            this.Text59.Page = this.DetallePorArticulo;
            this.Text59.Parent = this.FooterBand3;
            /// <summary>
            /// Text60 
            /// </summary>
            this.Text60.Page = this.DetallePorArticulo;
            this.Text60.Parent = this.FooterBand3;
            /// <summary>
            /// Text129 
            /// </summary>
            this.Text129.Page = this.DetallePorArticulo;
            this.Text129.Parent = this.FooterBand3;
            /// <summary>
            /// Text130 
            /// </summary>
            this.Text130.Page = this.DetallePorArticulo;
            this.Text130.Parent = this.FooterBand3;
            // BeginRender is subscribed for twelve bands: four data bands (DataBand1 to DataBand4)
            // and eight group headers. The handler methods named here must exist in the class with
            // the EventHandler signature (object, EventArgs), or the file does not compile.
            this.GroupHeaderBand11.BeginRender += new System.EventHandler(this.GroupHeaderBand11__BeginRender);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            this.GroupHeaderBand10.BeginRender += new System.EventHandler(this.GroupHeaderBand10__BeginRender);
            this.GroupHeaderBand9.BeginRender += new System.EventHandler(this.GroupHeaderBand9__BeginRender);
            this.GroupHeaderBand8.BeginRender += new System.EventHandler(this.GroupHeaderBand8__BeginRender);
            this.DataBand4.BeginRender += new System.EventHandler(this.DataBand4__BeginRender);
            this.GroupHeaderBand4.BeginRender += new System.EventHandler(this.GroupHeaderBand4__BeginRender);
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.DataBand3.BeginRender += new System.EventHandler(this.DataBand3__BeginRender);
            // EndRender is hooked for the same twelve bands that got BeginRender, each to its own
            // __EndRender method. Removing a band's BeginRender hook while keeping its EndRender
            // hook leaves the two handlers unpaired.
            this.GroupHeaderBand11.EndRender += new System.EventHandler(this.GroupHeaderBand11__EndRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.GroupHeaderBand10.EndRender += new System.EventHandler(this.GroupHeaderBand10__EndRender);
            this.GroupHeaderBand9.EndRender += new System.EventHandler(this.GroupHeaderBand9__EndRender);
            this.GroupHeaderBand8.EndRender += new System.EventHandler(this.GroupHeaderBand8__EndRender);
            this.DataBand4.EndRender += new System.EventHandler(this.DataBand4__EndRender);
            this.GroupHeaderBand4.EndRender += new System.EventHandler(this.GroupHeaderBand4__EndRender);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.DataBand3.EndRender += new System.EventHandler(this.DataBand3__EndRender);
            // Rendering has thirteen subscriptions: the twelve bands above plus GroupHeaderBand7.
            this.GroupHeaderBand11.Rendering += new System.EventHandler(this.GroupHeaderBand11__Rendering);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            // GroupHeaderBand7 is hooked only to Rendering. It gets no BeginRender or EndRender
            // handler in this method.
            this.GroupHeaderBand7.Rendering += new System.EventHandler(this.GroupHeaderBand7__Rendering);
            this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            this.GroupHeaderBand10.Rendering += new System.EventHandler(this.GroupHeaderBand10__Rendering);
            this.GroupHeaderBand9.Rendering += new System.EventHandler(this.GroupHeaderBand9__Rendering);
            this.GroupHeaderBand8.Rendering += new System.EventHandler(this.GroupHeaderBand8__Rendering);
            this.DataBand4.Rendering += new System.EventHandler(this.DataBand4__Rendering);
            this.GroupHeaderBand4.Rendering += new System.EventHandler(this.GroupHeaderBand4__Rendering);
            this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
            this.DataBand3.Rendering += new System.EventHandler(this.DataBand3__Rendering);
            // This EndRender handler is attached to the report object itself rather than to a
            // band. It is separate from the band-level EndRender hooks above.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // The array is declared with length 108. C# requires the initializer to hold exactly
            // that many items, so adding or removing an aggregate means changing 108 too, or the
            // code does not compile. Most entries come in _Sum1/_Sum2 pairs for one text box. Six
            // stand alone: three _MaxStr (Text62, Text68, Text90) and three _CountDistinct
            // (Text82, Text20, Text145). That gives 51 pairs plus 6 singles, which is 108.
            this.AggregateFunctions = new object[108] {
                    this.Text85_Sum1,
                    this.Text85_Sum2,
                    this.Text62_MaxStr,
                    this.Text166_Sum1,
                    this.Text166_Sum2,
                    this.Text167_Sum1,
                    this.Text167_Sum2,
                    this.Text83_Sum1,
                    this.Text83_Sum2,
                    this.Text82_CountDistinct,
                    this.Text89_Sum1,
                    this.Text89_Sum2,
                    this.Text107_Sum1,
                    this.Text107_Sum2,
                    this.Text168_Sum1,
                    this.Text168_Sum2,
                    this.Text169_Sum1,
                    this.Text169_Sum2,
                    this.Text50_Sum1,
                    this.Text50_Sum2,
                    this.Text20_CountDistinct,
                    this.Text19_Sum1,
                    this.Text19_Sum2,
                    this.Text150_Sum1,
                    this.Text150_Sum2,
                    this.Text151_Sum1,
                    this.Text151_Sum2,
                    this.Text68_MaxStr,
                    this.Text52_Sum1,
                    this.Text52_Sum2,
                    this.Text61_Sum1,
                    this.Text61_Sum2,
                    this.Text152_Sum1,
                    this.Text152_Sum2,
                    this.Text153_Sum1,
                    this.Text153_Sum2,
                    this.Text54_Sum1,
                    this.Text54_Sum2,
                    this.Text66_Sum1,
                    this.Text66_Sum2,
                    this.Text154_Sum1,
                    this.Text154_Sum2,
                    this.Text161_Sum1,
                    this.Text161_Sum2,
                    this.Text156_Sum1,
                    this.Text156_Sum2,
                    this.Text144_Sum1,
                    this.Text144_Sum2,
                    this.Text145_CountDistinct,
                    this.Text90_MaxStr,
                    this.Text139_Sum1,
                    this.Text139_Sum2,
                    this.Text146_Sum1,
                    this.Text146_Sum2,
                    this.Text158_Sum1,
                    this.Text158_Sum2,
                    this.Text170_Sum1,
                    this.Text170_Sum2,
                    this.Text173_Sum1,
                    this.Text173_Sum2,
                    this.Text176_Sum1,
                    this.Text176_Sum2,
                    this.Text160_Sum1,
                    this.Text160_Sum2,
                    this.Text171_Sum1,
                    this.Text171_Sum2,
                    this.Text174_Sum1,
                    this.Text174_Sum2,
                    this.Text177_Sum1,
                    this.Text177_Sum2,
                    this.Text164_Sum1,
                    this.Text164_Sum2,
                    this.Text172_Sum1,
                    this.Text172_Sum2,
                    this.Text175_Sum1,
                    this.Text175_Sum2,
                    this.Text178_Sum1,
                    this.Text178_Sum2,
                    this.Text115_Sum1,
                    this.Text115_Sum2,
                    this.Text48_Sum1,
                    this.Text48_Sum2,
                    this.Text55_Sum1,
                    this.Text55_Sum2,
                    this.Text111_Sum1,
                    this.Text111_Sum2,
                    this.Text112_Sum1,
                    this.Text112_Sum2,
                    this.Text117_Sum1,
                    this.Text117_Sum2,
                    this.Text56_Sum1,
                    this.Text56_Sum2,
                    this.Text57_Sum1,
                    this.Text57_Sum2,
                    this.Text113_Sum1,
                    this.Text113_Sum2,
                    this.Text125_Sum1,
                    this.Text125_Sum2,
                    this.Text105_Sum1,
                    this.Text105_Sum2,
                    this.Text59_Sum1,
                    this.Text59_Sum2,
                    this.Text60_Sum1,
                    this.Text60_Sum2,
                    this.Text129_Sum1,
                    this.Text129_Sum2,
                    this.Text130_Sum1,
                    this.Text130_Sum2};
            // Each Components collection is cleared before AddRange. The band therefore ends up
            // holding exactly the listed items, and none twice, even if the collection already had
            // entries. PageHeaderBand4 receives nine text boxes.
            this.PageHeaderBand4.Components.Clear();
            this.PageHeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text97,
                    this.Text98,
                    this.Text99,
                    this.Text100,
                    this.Text101,
                    this.Text102,
                    this.Text104,
                    this.Text106,
                    this.Text40});
            // PageFooterBand2 holds two text boxes, Text31 and Text39. Neither has an aggregate
            // entry.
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
                    this.Text165});
            // In GroupFooterBand12, six of the eight boxes own aggregate objects: Text85, Text83,
            // Text166 and Text167 with two sums each, Text82 with a count-distinct and Text62 with
            // a max. Text81 and Text79 have none.
            this.GroupFooterBand12.Components.Clear();
            this.GroupFooterBand12.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text85,
                    this.Text81,
                    this.Text79,
                    this.Text83,
                    this.Text82,
                    this.Text62,
                    this.Text166,
                    this.Text167});
            // FooterBand2 has five boxes. Text87 has no aggregate, and Text89, Text107, Text168
            // and Text169 each own a _Sum1/_Sum2 pair.
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text87,
                    this.Text89,
                    this.Text107,
                    this.Text168,
                    this.Text169});
            // The bands are filled before they are added to their page, and the pages are filled
            // before Pages is rebuilt, so every container is complete when its owner takes it.
            // ResumenporFamilia gets seven bands: one group header, one group footer, a header, a
            // data band, a footer and the page header and footer.
            this.ResumenporFamilia.Components.Clear();
            this.ResumenporFamilia.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.PageHeaderBand4,
                    this.PageFooterBand2,
                    this.GroupHeaderBand11,
                    this.HeaderBand2,
                    this.DataBand2,
                    this.GroupFooterBand12,
                    this.FooterBand2});
            // PageHeaderBand3 holds eleven text boxes, Text4 through Text14, listed out of numeric
            // order.
            this.PageHeaderBand3.Components.Clear();
            this.PageHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text4,
                    this.Text5,
                    this.Text6,
                    this.Text7,
                    this.Text8,
                    this.Text10,
                    this.Text12,
                    this.Text13,
                    this.Text11,
                    this.Text9,
                    this.Text14});
            this.PageFooterBand1.Components.Clear();
            this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text2,
                    this.Text3});
            // GroupHeaderBand1 holds two boxes, Text15 and Text18. It is one of the bands hooked
            // to all three render events above.
            this.GroupHeaderBand1.Components.Clear();
            this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text15,
                    this.Text18});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text27,
                    this.Text28,
                    this.Text29,
                    this.Text30,
                    this.Text21,
                    this.Text65,
                    this.Text147,
                    this.Text149});
            // GroupFooterBand2 has eight boxes. Text50, Text19, Text150 and Text151 own sum pairs,
            // Text20 owns a count-distinct and Text68 a max, while Text32 and Text34 own no
            // aggregate.
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text50,
                    this.Text32,
                    this.Text34,
                    this.Text20,
                    this.Text19,
                    this.Text68,
                    this.Text150,
                    this.Text151});
            // GroupFooterBand3 holds five boxes. Text51 has no aggregate, and Text52, Text61,
            // Text152 and Text153 each have two sums.
            this.GroupFooterBand3.Components.Clear();
            this.GroupFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text51,
                    this.Text52,
                    this.Text61,
                    this.Text152,
                    this.Text153});
            // FooterBand1 follows the same shape as GroupFooterBand3: Text53 without an aggregate,
            // then four boxes with sum pairs.
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text53,
                    this.Text54,
                    this.Text66,
                    this.Text154,
                    this.Text161});
            // ResumenporSubFamilia holds eleven bands, including three group headers (1, 2 and 7)
            // and three group footers (1, 2 and 3). GroupFooterBand1 is added to the page here
            // although this method fills no Components list for it.
            this.ResumenporSubFamilia.Components.Clear();
            this.ResumenporSubFamilia.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.PageHeaderBand3,
                    this.PageFooterBand1,
                    this.GroupHeaderBand1,
                    this.GroupHeaderBand2,
                    this.GroupHeaderBand7,
                    this.HeaderBand1,
                    this.DataBand1,
                    this.GroupFooterBand1,
                    this.GroupFooterBand2,
                    this.GroupFooterBand3,
                    this.FooterBand1});
            // PageHeaderBand2 holds ten text boxes for the ResumenporArticulo page.
            this.PageHeaderBand2.Components.Clear();
            this.PageHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text120,
                    this.Text128,
                    this.Text69,
                    this.Text127,
                    this.Text121,
                    this.Text122,
                    this.Text126,
                    this.Text123,
                    this.Text77,
                    this.Text124});
            this.PageFooterBand4.Components.Clear();
            this.PageFooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text118,
                    this.Text119});
            // GroupHeaderBand8 and GroupHeaderBand9 each get two boxes. Both bands are also hooked
            // to BeginRender, EndRender and Rendering.
            this.GroupHeaderBand8.Components.Clear();
            this.GroupHeaderBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text132,
                    this.Text133});
            this.GroupHeaderBand9.Components.Clear();
            this.GroupHeaderBand9.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text134,
                    this.Text135});
            this.HeaderBand4.Components.Clear();
            this.HeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text137,
                    this.Text140,
                    this.Text141,
                    this.Text142,
                    this.Text143,
                    this.Text84,
                    this.Text131,
                    this.Text138});
            // GroupFooterBand7 holds eight boxes. Text145 owns a count-distinct and Text90 a max,
            // Text156, Text144, Text139 and Text146 own sum pairs, and Text136 and Text155 have
            // none.
            this.GroupFooterBand7.Components.Clear();
            this.GroupFooterBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text156,
                    this.Text136,
                    this.Text155,
                    this.Text144,
                    this.Text145,
                    this.Text90,
                    this.Text139,
                    this.Text146});
            // GroupFooterBand8 and GroupFooterBand9 each hold five boxes. The first box (Text157
            // or Text159) has no aggregate, and the other four each own two sums.
            this.GroupFooterBand8.Components.Clear();
            this.GroupFooterBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text157,
                    this.Text158,
                    this.Text170,
                    this.Text173,
                    this.Text176});
            this.GroupFooterBand9.Components.Clear();
            this.GroupFooterBand9.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text159,
                    this.Text160,
                    this.Text171,
                    this.Text174,
                    this.Text177});
            // FooterBand4 has the same five-box shape. Text163 has no aggregate, and Text164,
            // Text172, Text175 and Text178 each own a sum pair.
            this.FooterBand4.Components.Clear();
            this.FooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text163,
                    this.Text164,
                    this.Text172,
                    this.Text175,
                    this.Text178});
            // ResumenporArticulo mirrors ResumenporSubFamilia with eleven bands. Its group headers
            // are 8, 9 and 10, and its group footers are 7, 8 and 9, around HeaderBand4 and
            // DataBand4.
            this.ResumenporArticulo.Components.Clear();
            this.ResumenporArticulo.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.PageHeaderBand2,
                    this.PageFooterBand4,
                    this.GroupHeaderBand8,
                    this.GroupHeaderBand9,
                    this.GroupHeaderBand10,
                    this.HeaderBand4,
                    this.DataBand4,
                    this.GroupFooterBand7,
                    this.GroupFooterBand8,
                    this.GroupFooterBand9,
                    this.FooterBand4});
            // PageHeaderBand1 and PageFooterBand3 belong to DetallePorArticulo. Their text boxes
            // get no Page or Parent link in this method, unlike the boxes of the other
            // DetallePorArticulo bands.
            this.PageHeaderBand1.Components.Clear();
            this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text22,
                    this.Text23,
                    this.Text24,
                    this.Text25,
                    this.Text26,
                    this.Text33,
                    this.Text35,
                    this.Text36,
                    this.Text37,
                    this.Text38,
                    this.Text1});
            this.PageFooterBand3.Components.Clear();
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text16,
                    this.Text17});
            // GroupHeaderBand3 holds Text41 and Text42. GroupHeaderBand4 just below holds Text43
            // and Text44, the two boxes whose Parent was set to it at the top.
            this.GroupHeaderBand3.Components.Clear();
            this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text41,
                    this.Text42});
            this.GroupHeaderBand4.Components.Clear();
            this.GroupHeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text43,
                    this.Text44});
            // This list and the Parent links at the top both name these fourteen boxes for
            // HeaderBand3. Changing one without the other leaves a box whose Parent points at
            // HeaderBand3 while it sits in a different collection.
            this.HeaderBand3.Components.Clear();
            this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text45,
                    this.Text46,
                    this.Text47,
                    this.Text49,
                    this.Text63,
                    this.Text64,
                    this.Text67,
                    this.Text70,
                    this.Text76,
                    this.Text108,
                    this.Text109,
                    this.Text179,
                    this.Text180,
                    this.Text183});
            // DataBand3 receives the fifteen boxes whose Parent was set to it above, in the same
            // order.
            this.DataBand3.Components.Clear();
            this.DataBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text78,
                    this.Text80,
                    this.Text86,
                    this.Text88,
                    this.Text91,
                    this.Text92,
                    this.Text93,
                    this.Text94,
                    this.Text95,
                    this.Text96,
                    this.Text110,
                    this.Text148,
                    this.Text181,
                    this.Text182,
                    this.Text184});
            // GroupFooterBand5, GroupFooterBand6 and FooterBand3 each take the six boxes linked to
            // them earlier. Their sums account for 30 of the 108 aggregate entries: five boxes per
            // band, each with two sums.
            this.GroupFooterBand5.Components.Clear();
            this.GroupFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text114,
                    this.Text115,
                    this.Text48,
                    this.Text55,
                    this.Text111,
                    this.Text112});
            this.GroupFooterBand6.Components.Clear();
            this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text116,
                    this.Text117,
                    this.Text56,
                    this.Text57,
                    this.Text113,
                    this.Text125});
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.Text103,
                    this.Text105,
                    this.Text59,
                    this.Text60,
                    this.Text129,
                    this.Text130});
            // DetallePorArticulo gets nine bands: page header and footer, two group headers,
            // HeaderBand3, DataBand3, two group footers and FooterBand3. It has one group level
            // fewer than the two pages before it.
            this.DetallePorArticulo.Components.Clear();
            this.DetallePorArticulo.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.PageHeaderBand1,
                    this.PageFooterBand3,
                    this.GroupHeaderBand3,
                    this.GroupHeaderBand4,
                    this.HeaderBand3,
                    this.DataBand3,
                    this.GroupFooterBand5,
                    this.GroupFooterBand6,
                    this.FooterBand3});
            // The report's pages are replaced by these four, and the report renders pages in
            // collection order. ResumenporFamilia therefore comes first and DetallePorArticulo
            // last.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
                    this.ResumenporFamilia,
                    this.ResumenporSubFamilia,
                    this.ResumenporArticulo,
                    this.DetallePorArticulo});
            // Twelve styles are registered with the report, after Clear removes any earlier ones.
            // Components that name a style expect to find it in this collection.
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
            // For every column, the three name arguments are the same string, and the typed column
            // tells expressions what .NET type to expect. sp_Registro_Sel declares thirteen
            // columns. imagen1 is typed byte[], and idcomuna, rutemp and regemp are int.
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
            // A source is added to Dictionary.DataSources only after its columns are filled. The
            // same order, columns first and then Add, repeats for the other sources.
            this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
            // DatosSucursal and priSucursales declare the same two columns, codsuc as long and
            // nomsuc as string, in opposite order.
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long))});
            this.Dictionary.DataSources.Add(this.DatosSucursal);
            // conCtacte types rutcte and digcte as string. In sp_venEstadistica_Analisis, rutcte
            // is typed int and digcte string.
            this.conCtacte.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
            this.Dictionary.DataSources.Add(this.conCtacte);
            this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.Dictionary.DataSources.Add(this.priSucursales);
            // venVendedores, ConAnalisis and ConUnidadNegocio are each a code column plus a name
            // column. codven is long, while codigoAnalisis and idUniNeg are int.
            this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.Dictionary.DataSources.Add(this.venVendedores);
            this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConAnalisis);
            this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.Dictionary.DataSources.Add(this.ConUnidadNegocio);
            // datosfiltro has three string columns, nomanalisis, nomunineg and nomcliente. None of
            // them is numeric.
            this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomcliente", "nomcliente", "nomcliente", typeof(string))});
            this.Dictionary.DataSources.Add(this.datosfiltro);
            // sp_venEstadistica_Analisis declares 43 columns with mixed numeric types. subtotal,
            // neto, iva and total are long. exento, descuentos and recargos are int. cantidad,
            // preuni, pretot, descuentoglobal and pretotDescGlobal are decimal. fecdoc is
            // DateTime. Expressions over these columns work with those .NET types.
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
                    new Stimulsoft.Report.Dictionary.StiDataColumn("coduninegdet", "coduninegdet", "coduninegdet", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("analisisdetalle", "analisisdetalle", "analisisdetalle", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nuninegdetalle", "nuninegdetalle", "nuninegdetalle", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("coduni", "coduni", "coduni", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomuni", "nomuni", "nomuni", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("abruni", "abruni", "abruni", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descuentoglobal", "descuentoglobal", "descuentoglobal", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("pretotDescGlobal", "pretotDescGlobal", "pretotDescGlobal", typeof(decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("talla", "talla", "talla", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("color", "color", "color", typeof(string)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codalt", "codalt", "codalt", typeof(string))});
            // Ten parameters are declared, each with a type code and a length argument. After
            // @analisis and @codloc come range bounds in pairs: @fecini/@fecfin and then ini/fin
            // pairs for codfam, codsub and codbus. A value has to be supplied for each pair's
            // start and end.
            this.sp_venEstadistica_Analisis.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", 8, 0),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codloc", 8, 0),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codfamini", 22, 50),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codfamfin", 22, 50),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codsubini", 22, 50),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codsubfin", 22, 50),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusini", 22, 100),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusfin", 22, 100)});
            // The source is added to the dictionary first, and then its Type is set.
            // StoredProcedure makes its command run as a procedure name, not as query text, with
            // the parameters above passed to it.
            this.Dictionary.DataSources.Add(this.sp_venEstadistica_Analisis);
            this.sp_venEstadistica_Analisis.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // One SQL database is registered, with identical name and alias strings. Its
            // connection string sets a connect timeout of 300 seconds and uses SQL Server login,
            // with Integrated Security=False and a user ID given in the string.
            this.Dictionary.Databases.Add(
                new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS",
                    "CONECCIONAPRIXUS",
                    "Connect Timeout=300;Initial Catalog=SalesDb;Integrated Security=False;" +
                        "User ID=sa;Data Source=db-server.example;Persist Securit" +
                        "y Info=False", false));
            // Each of the nine data sources gets one Connecting handler, named
            // Get<source>_SqlCommand. The handler runs when that source connects, so it has to be
            // attached before the report fetches data.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.conCtacte.Connecting += new System.EventHandler(this.GetconCtacte_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
            this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
            this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
            // The stored-procedure source gets its Connecting handler last. This is the final step
            // of the method, after the source's columns, parameters and Type are all set.
            this.sp_venEstadistica_Analisis.Connecting += new System.EventHandler(this.Getsp_venEstadistica_Analisis_SqlCommand);
        }
        #endregion
    }
}
