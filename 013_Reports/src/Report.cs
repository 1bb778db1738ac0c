/*
 * Assembles one report at run time: it links every band and text box to its page and container,
 * rebuilds each container's child list, attaches render and data-loading handlers, and defines the
 * data sources with their typed columns. Control runs through InitializeComponent3 in a fixed
 * order: Page and Parent links, band event handlers, the aggregate list, container rebuilds, the
 * page and style collections, then the dictionary's sources, database and Connecting handlers.
 * Every component, style and data source it touches is a field of this partial Report class. Each
 * field must already hold an object when the method runs, because every step only links existing
 * objects together.
 */
namespace Reports
{
	using System;
	using System.Drawing.Printing;
	using System.Windows.Forms;
	
	using System.Collections;
	
	using Stimulsoft.Base;
	using Stimulsoft.Base.Drawing;
	using Stimulsoft.Report;
	using Stimulsoft.Report.Dialogs;
	using Stimulsoft.Report.Components;

	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Sets no layout values such as positions or text. It only connects objects that already
		/// exist, so every referenced field must be non-null when this runs, or the first access to
		/// that field throws NullReferenceException. The Page and Parent pairs at the top must
		/// agree with the Components lists set further down. A child whose Parent names one band
		/// but which is added to another band's list would be drawn in one place and resolved in
		/// another. Each container is cleared before it is filled, so running the method a second
		/// time rebuilds the same tree rather than appending duplicates.
		/// </summary>
		public void InitializeComponent3()
		{
			((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand2)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand2)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text17)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text17)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand2));
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand4)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand4)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text15)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text15)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand4));
			((Stimulsoft.Report.Components.StiComponent)(this.Text16)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text16)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand4));
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand2)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand2)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text23)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text23)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand2));
			((Stimulsoft.Report.Components.StiComponent)(this.Text24)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text24)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand2));
			((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand3)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand3)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text12)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text12)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand3));
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand2)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand2)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text10)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text10)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand2));
			((Stimulsoft.Report.Components.StiComponent)(this.Text11)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text11)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand2));
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand3)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand3)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text27)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text27)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand3));
			((Stimulsoft.Report.Components.StiComponent)(this.Text28)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text28)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand3));
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand5)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand5)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text39)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text39)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text40)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text40)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Headersp_venDetalle)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Headersp_venDetalle)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Headersp_venDetalle_codbus)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Headersp_venDetalle_codbus)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Headersp_venDetalle));
			((Stimulsoft.Report.Components.StiComponent)(this.Headersp_venDetalle_nomart)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Headersp_venDetalle_nomart)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Headersp_venDetalle));
			((Stimulsoft.Report.Components.StiComponent)(this.Text2)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text2)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Headersp_venDetalle));
			((Stimulsoft.Report.Components.StiComponent)(this.Text3)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text3)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Headersp_venDetalle));
			((Stimulsoft.Report.Components.StiComponent)(this.Text21)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text21)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Headersp_venDetalle));
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand1)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand1)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text5)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text5)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text6)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text6)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text7)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text7)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text8)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text8)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand1));
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo_valor)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo_valor)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DatapvtDetalleEfectivo));
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo_cantidad)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo_cantidad)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DatapvtDetalleEfectivo));
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo_total)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DatapvtDetalleEfectivo_total)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DatapvtDetalleEfectivo));
			((Stimulsoft.Report.Components.StiComponent)(this.Text4)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text4)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DatapvtDetalleEfectivo));
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand4)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand4)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text29)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text29)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand4));
			((Stimulsoft.Report.Components.StiComponent)(this.Text30)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text30)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand4));
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand6)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand6)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text43)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text43)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand6));
			((Stimulsoft.Report.Components.StiComponent)(this.Text46)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text46)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand6));
			((Stimulsoft.Report.Components.StiComponent)(this.Text49)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text49)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand6));
			((Stimulsoft.Report.Components.StiComponent)(this.Text50)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text50)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand6));
			((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive1)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive1)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand6));
			((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand5)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand5)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text51)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text51)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text52)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text52)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text53)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text53)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text54)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text54)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text55)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text55)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text56)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text56)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive2)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive2)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand5)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.DataBand5)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text57)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text57)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text58)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text58)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text59)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text59)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text60)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text60)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.Text61)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text61)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.DataBand5));
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand8)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.FooterBand8)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.Page1));
			((Stimulsoft.Report.Components.StiComponent)(this.Text62)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text62)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand8));
			((Stimulsoft.Report.Components.StiComponent)(this.Text63)).Page = this.Page1;
			((Stimulsoft.Report.Components.StiComponent)(this.Text63)).Parent = ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand8));
			// Render handlers are attached to exactly five data bands: DataPagosDetalle,
			// DataBand3, DataBand4, DataBand2 and DataBand5. In the Page1 order below, each of
			// these five is directly followed by a footer that holds one of the _Sum totals listed
			// in AggregateFunctions: FooterBand7, FooterBand1, FooterBand2, FooterBand3 and
			// FooterBand8. DataBand1 and DatapvtDetalleEfectivo receive no BeginRender, EndRender
			// or Rendering handler in this method. Any totals on their footers therefore get no
			// per-row hook from here.
			this.DataPagosDetalle.BeginRender += new System.EventHandler(this.DataPagosDetalle__BeginRender);
			// The handler name is the band name followed by a double underscore and the event
			// name. This pattern is kept for all fifteen subscriptions, so a renamed band needs
			// its three handler names changed to match.
			this.DataBand3.BeginRender += new System.EventHandler(this.DataBand3__BeginRender);
			this.DataBand4.BeginRender += new System.EventHandler(this.DataBand4__BeginRender);
			// DataBand2 is attached after DataBand4 even though DataBand2 sits earlier on the
			// page. Subscription order only decides which band's handlers are wired first. It does
			// not change when the engine raises them, which follows the band order in Page1.
			this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
			this.DataBand5.BeginRender += new System.EventHandler(this.DataBand5__BeginRender);
			// EndRender handlers are wired for the same five bands as BeginRender, in the same
			// order. Each of these bands therefore has a matched pair of calls around its output.
			this.DataPagosDetalle.EndRender += new System.EventHandler(this.DataPagosDetalle__EndRender);
			this.DataBand3.EndRender += new System.EventHandler(this.DataBand3__EndRender);
			this.DataBand4.EndRender += new System.EventHandler(this.DataBand4__EndRender);
			this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
			this.DataBand5.EndRender += new System.EventHandler(this.DataBand5__EndRender);
			// Rendering is the third event on the same five bands. A band that gains a BeginRender
			// handler here without its Rendering and EndRender partners would break the uniform
			// three-handler pattern the other bands keep.
			this.DataPagosDetalle.Rendering += new System.EventHandler(this.DataPagosDetalle__Rendering);
			this.DataBand3.Rendering += new System.EventHandler(this.DataBand3__Rendering);
			this.DataBand4.Rendering += new System.EventHandler(this.DataBand4__Rendering);
			this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
			// This is the last event subscription. After it the method stops wiring behaviour and
			// only fills collections.
			this.DataBand5.Rendering += new System.EventHandler(this.DataBand5__Rendering);
			// Registers six aggregate objects: two for FooterBand7 (Text47, Text48) and one each
			// for FooterBand1 (Text26), FooterBand2 (Text24), FooterBand3 (Text28) and FooterBand8
			// (Text63). The array is assigned as a whole, so it replaces any earlier list rather
			// than adding to it. A new sum field has to be added to this array as well as to its
			// footer's Components list. Text29/Text30 in FooterBand4, Text39/Text40 in FooterBand5
			// and the Text fields in FooterBand6 have no entry here.
			this.AggregateFunctions = new object[] {
        this.Text47_Sum,
        this.Text48_Sum,
        this.Text26_Sum,
        this.Text24_Sum,
        this.Text28_Sum,
        this.Text63_Sum};
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.ReportTitleBand1)).Components)).Clear();
			// The title band holds seven text boxes. The line above clears the collection first,
			// through the CollectionBase cast, so this list becomes its complete contents. That
			// cast relies on Components deriving from CollectionBase, which is the only way this
			// code reaches Clear.
			this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text22,
            this.Text33,
            this.Text1,
            this.Text34,
            this.Text35,
            this.Text20,
            this.Text38});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand4)).Components)).Clear();
			// HeaderBand4 carries four texts. It is the header placed directly before
			// DataPagosDetalle in Page1, so its row of labels sits above the rows produced by that
			// band.
			this.HeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text18,
            this.Text41,
            this.Text42,
            this.Text44});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataPagosDetalle)).Components)).Clear();
			// DataPagosDetalle repeats these three text boxes once per row. Unlike the other bands
			// from HeaderBand2 onward, its children and those of the neighbouring
			// ReportTitleBand1, HeaderBand4, FooterBand7, HeaderBand1, DataBand3 and FooterBand1
			// get no Page and Parent assignment in this method. Their only link made here is this
			// collection.
			this.DataPagosDetalle.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text31,
            this.Text32,
            this.Text45});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand7)).Components)).Clear();
			// FooterBand7 holds Text47 and Text48, the two fields with aggregates in the first
			// AggregateFunctions entries, plus Text19. It is the only footer contributing two
			// sums.
			this.FooterBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text19,
            this.Text47,
            this.Text48});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand1)).Components)).Clear();
			// HeaderBand1 opens the section that DataBand3 and FooterBand1 continue, with three
			// header texts.
			this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text14,
            this.Text36,
            this.Text37});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataBand3)).Components)).Clear();
			// DataBand3 has two fields per row. Its footer FooterBand1 sums into Text26.
			this.DataBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text9,
            this.Text13});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand1)).Components)).Clear();
			// Text26 is the summed field, matching Text26_Sum in the aggregate list. Text25 sits
			// beside it in the same footer.
			this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text25,
            this.Text26});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand2)).Components)).Clear();
			// HeaderBand2 has a single child, Text17, matching the Parent set for Text17 at the
			// top of the method.
			this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text17});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataBand4)).Components)).Clear();
			// Text15 and Text16 were given DataBand4 as Parent above. This list must keep exactly
			// those two so that both links agree.
			this.DataBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text15,
            this.Text16});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand2)).Components)).Clear();
			// Text24 matches Text24_Sum. Its Parent was set to FooterBand2 above.
			this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text23,
            this.Text24});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand3)).Components)).Clear();
			// As with HeaderBand2, HeaderBand3 contains one text, Text12.
			this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text12});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataBand2)).Components)).Clear();
			// DataBand2 lists Text10 and Text11, the same pair given DataBand2 as Parent at the
			// top.
			this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text10,
            this.Text11});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand3)).Components)).Clear();
			// FooterBand3 holds Text28, which matches Text28_Sum.
			this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text27,
            this.Text28});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand5)).Components)).Clear();
			// FooterBand5 sits in Page1 directly after FooterBand3, with no data band between
			// them. Its two texts, Text39 and Text40, have no aggregate entry.
			this.FooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text39,
            this.Text40});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.Headersp_venDetalle)).Components)).Clear();
			// This header holds five labels: two named after columns (codbus, nomart) and three
			// generic texts. It is placed immediately before DataBand1.
			this.Headersp_venDetalle.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Headersp_venDetalle_codbus,
            this.Headersp_venDetalle_nomart,
            this.Text2,
            this.Text3,
            this.Text21});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataBand1)).Components)).Clear();
			// DataBand1 prints four texts per row and has no render handlers in this method.
			this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text5,
            this.Text6,
            this.Text7,
            this.Text8});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DatapvtDetalleEfectivo)).Components)).Clear();
			// DatapvtDetalleEfectivo shows three fields named after the valor, cantidad and total
			// columns of the pvtDetalleEfectivo source defined below, plus Text4. In that source
			// valor and cantidad are long while total is decimal, so an expression combining them
			// mixes integer and decimal values.
			this.DatapvtDetalleEfectivo.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.DatapvtDetalleEfectivo_valor,
            this.DatapvtDetalleEfectivo_cantidad,
            this.DatapvtDetalleEfectivo_total,
            this.Text4});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand4)).Components)).Clear();
			// FooterBand4 follows DatapvtDetalleEfectivo. Its Text29 and Text30 are not in
			// AggregateFunctions.
			this.FooterBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text29,
            this.Text30});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand6)).Components)).Clear();
			// FooterBand6 mixes four text boxes with a horizontal line primitive. The line is an
			// StiComponent like the texts, so it goes in the same Components list and received the
			// same Page/Parent pair above.
			this.FooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text43,
            this.Text46,
            this.Text49,
            this.Text50,
            this.HorizontalLinePrimitive1});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand5)).Components)).Clear();
			// HeaderBand5 lists six texts and a second horizontal line, all given HeaderBand5 as
			// Parent earlier. It is the header for DataBand5.
			this.HeaderBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text51,
            this.Text52,
            this.Text53,
            this.Text54,
            this.Text55,
            this.Text56,
            this.HorizontalLinePrimitive2});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataBand5)).Components)).Clear();
			// DataBand5 has five fields per row, the most of any data band here, and is one of the
			// five bands with render handlers.
			this.DataBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text57,
            this.Text58,
            this.Text59,
            this.Text60,
            this.Text61});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand8)).Components)).Clear();
			// FooterBand8 closes the DataBand5 section. Text63 carries the last aggregate in the
			// list.
			this.FooterBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text62,
            this.Text63});
			((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.Page1)).Components)).Clear();
			// Page1 receives all twenty-two bands as direct children, and this list's order is the
			// order in which they are laid out on the page. Moving an entry moves that whole
			// section and can separate a header or footer from its data band. For example,
			// swapping DataBand3 and FooterBand1 would place that total above its rows. The
			// eighteen bands from HeaderBand2 on received Page1 as Parent at the top of the
			// method.
			this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ReportTitleBand1,
            this.HeaderBand4,
            this.DataPagosDetalle,
            this.FooterBand7,
            this.HeaderBand1,
            this.DataBand3,
            this.FooterBand1,
            this.HeaderBand2,
            this.DataBand4,
            this.FooterBand2,
            this.HeaderBand3,
            this.DataBand2,
            this.FooterBand3,
            this.FooterBand5,
            this.Headersp_venDetalle,
            this.DataBand1,
            this.DatapvtDetalleEfectivo,
            this.FooterBand4,
            this.FooterBand6,
            this.HeaderBand5,
            this.DataBand5,
            this.FooterBand8});
			((System.Collections.CollectionBase)(this.Pages)).Clear();
			// The report has exactly one page. Clearing Pages first means a repeated call leaves
			// one Page1 rather than two.
			this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Page1});
			((System.Collections.CollectionBase)(this.Styles)).Clear();
			// Registers twelve styles: two title, four header, three data, two footer and one
			// cross-tab style. Components refer to styles by name, so a style dropped from this
			// list is no longer found when a component uses that name.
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
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_Registro_Sel)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutemp", "rutemp", "rutemp", typeof(string)),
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
			// sp_Registro_Sel is added with thirteen columns. The numeric ones, idcomuna and
			// regemp, are int. imagen1 is byte[], so any component bound to it receives raw bytes
			// rather than text. Each StiDataColumn passes the same string as its name, its name in
			// the source and its alias, so the report name and the source column name are
			// identical. Renaming one requires matching the source.
			this.Dictionary.DataSources.Add(this.sp_Registro_Sel);
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.pvtDetalleEfectivo)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("correlativo", "correlativo", "correlativo", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipo", "tipo", "tipo", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("valor", "valor", "valor", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("glosa", "glosa", "glosa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("loging", "loging", "loging", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecing", "fecing", "fecing", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("logmod", "logmod", "logmod", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod", "fecmod", "fecmod", typeof(System.DateTime))});
			// pvtDetalleEfectivo types its whole-number columns as long (correlativo, tipo, valor,
			// cantidad) and total as decimal. It carries two DateTime audit columns, fecing and
			// fecmod, paired with the login strings loging and logmod. Values read from the
			// database must fit these declared types.
			this.Dictionary.DataSources.Add(this.pvtDetalleEfectivo);
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.Pagos)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codpag", "codpag", "codpag", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipo", "tipo", "tipo", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nompag", "nompag", "nompag", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("monto", "monto", "monto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(int))});
			// Pagos has five columns with int keys and counts and a decimal monto. Its Type is set
			// to StoredProcedure on the next line, right after it is added to the dictionary.
			this.Dictionary.DataSources.Add(this.Pagos);
			// Pagos is one of three sources here marked StoredProcedure, along with PagosDetalle
			// and DetalleCierreNC. The other five keep whatever Type they already had.
			this.Pagos.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.Movimientos)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipodetalle", "tipodetalle", "tipodetalle", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipo", "tipo", "tipo", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigo", "codigo", "codigo", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("correlativo", "correlativo", "correlativo", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("monto", "monto", "monto", typeof(decimal))});
			// Movimientos declares six columns, all int except descripcion (string) and monto
			// (decimal). Its correlativo is int, whereas pvtDetalleEfectivo and pvtMovCajaEnc
			// declare correlativo as long. Comparing or joining across these sources mixes the two
			// widths.
			this.Dictionary.DataSources.Add(this.Movimientos);
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.pvtMovCajaEnc)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipo", "tipo", "tipo", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("correlativo", "correlativo", "correlativo", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipomovimiento", "tipomovimiento", "tipomovimiento", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("caja", "caja", "caja", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cajero", "cajero", "cajero", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fechainicio", "fechainicio", "fechainicio", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("montocaja", "montocaja", "montocaja", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("monto", "monto", "monto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cajerocierre", "cajerocierre", "cajerocierre", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fechacierre", "fechacierre", "fechacierre", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totalventas", "totalventas", "totalventas", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totalentradas", "totalentradas", "totalentradas", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totalsalidas", "totalsalidas", "totalsalidas", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totalefectivo", "totalefectivo", "totalefectivo", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("efectivocaja", "efectivocaja", "efectivocaja", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("diferencia", "diferencia", "diferencia", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("efectivo", "efectivo", "efectivo", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comentario", "comentario", "comentario", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("estado", "estado", "estado", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("logincierre", "logincierre", "logincierre", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("loging", "loging", "loging", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecing", "fecing", "fecing", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("logmod", "logmod", "logmod", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecmod", "fecmod", "fecmod", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("sucursal", "sucursal", "sucursal", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("correlativocierre", "correlativocierre", "correlativocierre", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("supervisor", "supervisor", "supervisor", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("hostid", "hostid", "hostid", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fechacomprobante", "fechacomprobante", "fechacomprobante", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipocomprobante", "tipocomprobante", "tipocomprobante", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numerocomprobante", "numerocomprobante", "numerocomprobante", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("unineg", "unineg", "unineg", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipdoc", "tipdoc", "tipdoc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numdoc", "numdoc", "numdoc", typeof(int))});
			// pvtMovCajaEnc is the widest source, with thirty-four columns. Most identifiers are
			// long, money fields such as montocaja, totalventas, efectivocaja and diferencia are
			// decimal, and six columns are DateTime. A few ids (sucursal, supervisor,
			// tipocomprobante, numerocomprobante, unineg, tipdoc, numdoc) are int instead of long,
			// so expressions that mix them with the long ids widen to long.
			this.Dictionary.DataSources.Add(this.pvtMovCajaEnc);
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.venVendedores)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("comision", "comision", "comision", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codloc", "codloc", "codloc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cargo", "cargo", "cargo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fono1", "fono1", "fono1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fono2", "fono2", "fono2", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("celu", "celu", "celu", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fax", "fax", "fax", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("email", "email", "email", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cajero", "cajero", "cajero", typeof(long))});
			// venVendedores declares eleven columns. codven, codloc and cajero are long, and
			// comision is declared as a string rather than a number. Arithmetic on comision in an
			// expression would need a conversion first.
			this.Dictionary.DataSources.Add(this.venVendedores);
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.PagosDetalle)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc", "nomdoc", "nomdoc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("monto", "monto", "monto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(int))});
			// PagosDetalle has just three columns, nomdoc, monto and cantidad. Its name suggests
			// it feeds the DataPagosDetalle band, but that band's binding is not set in this
			// method.
			this.Dictionary.DataSources.Add(this.PagosDetalle);
			// Marked StoredProcedure like Pagos. Its Connecting handler is attached further down
			// with the other seven.
			this.PagosDetalle.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
			((Stimulsoft.Report.Dictionary.StiDataSource)(this.DetalleCierreNC)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsii", "codsii", "codsii", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numinv", "numinv", "numinv", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomdoc", "nomdoc", "nomdoc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("monto", "monto", "monto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("tipDocUsadoPago", "tipDocUsadoPago", "tipDocUsadoPago", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numDocUsadoPago", "numDocUsadoPago", "numDocUsadoPago", typeof(long))});
			// DetalleCierreNC has six columns. numinv and numDocUsadoPago are long, while codsii
			// and tipDocUsadoPago are int. monto is decimal, as in Pagos, Movimientos and
			// PagosDetalle.
			this.Dictionary.DataSources.Add(this.DetalleCierreNC);
			// This is the third and last source marked StoredProcedure in this method.
			this.DetalleCierreNC.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
			// Registers one SQL database with the same string as both name and alias. Its
			// connection string is split with a plus across two lines, and the two pieces join
			// into one literal at compile time. The database is added after all eight data
			// sources, in the same dictionary.
			this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("Conexión", "Conexión", "Integrated Security=False;Data Source=dbserver.example,63143;Initial Cata" +
                    "log=SALESDB_99999999;Persist Security Info=True;User ID=sa", false));
			// Each of the eight data sources added above gets one Connecting handler named Get
			// followed by the source name and _SqlCommand. The engine raises Connecting as a
			// source begins to connect, so each handler runs before that source's rows are read. A
			// source added to the dictionary without a matching line here would connect without
			// its handler.
			this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
			// pvtDetalleEfectivo is wired in the same order it was added to the dictionary, second
			// after sp_Registro_Sel.
			this.pvtDetalleEfectivo.Connecting += new System.EventHandler(this.GetpvtDetalleEfectivo_SqlCommand);
			// Pagos is a stored-procedure source, and its handler runs on connect like those of
			// the plain sources.
			this.Pagos.Connecting += new System.EventHandler(this.GetPagos_SqlCommand);
			// Movimientos has a Connecting handler but no StoredProcedure Type set in this method.
			this.Movimientos.Connecting += new System.EventHandler(this.GetMovimientos_SqlCommand);
			// This attaches the handler for pvtMovCajaEnc, the thirty-four-column source.
			this.pvtMovCajaEnc.Connecting += new System.EventHandler(this.GetpvtMovCajaEnc_SqlCommand);
			// venVendedores is the sixth of the eight sources to receive a handler.
			this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
			// PagosDetalle's handler; this source was both marked StoredProcedure and added
			// earlier.
			this.PagosDetalle.Connecting += new System.EventHandler(this.GetPagosDetalle_SqlCommand);
			// DetalleCierreNC is the last subscription and completes the one-to-one mapping of
			// eight sources to eight Connecting handlers.
			this.DetalleCierreNC.Connecting += new System.EventHandler(this.GetDetalleCierreNC_SqlCommand);
		}
	}
}
