/*
 * Links the bands and text components of six report pages to their page and their container, then
 * subscribes band render events, as one step in a chain of initialisation methods on the report.
 * It first finishes a footer style and a cross-tab style and attaches printer settings. For each
 * page it points the page's Report back at this report and gives it a watermark. Each band then
 * gets Page and Parent equal to that page, and each text gets Page equal to the page and Parent
 * equal to its band. After that, 22 BeginRender and nine EndRender handlers are attached, and
 * control passes to InitializeComponent12.
 */
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Only StyleCrossTab is created with new here. Every other style, printer-settings,
        /// watermark, page, band and text object this method touches must already hold an instance.
        /// If any of them is still null, the first member access on it throws
        /// NullReferenceException, and the later sections and the call to InitializeComponent12
        /// never run. The method reads no data and returns nothing; it only sets references and
        /// subscribes events.
        /// </summary>
        public void InitializeComponent11()
        {
            #region StiStyle
            //
            // StyleFooter2
            //
            this.StyleFooter2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // StyleFooter2 is configured here, not constructed. The Border assigned just above
            // lists StiBorderSides.None, so no border line is drawn even though a colour, a width
            // of 1 and a solid pen are supplied. Drop shadow is also off, so the black shadow
            // brush and the shadow size of 4 have no visible effect. The transparent fill set on
            // this line lets whatever lies behind a component using this style show through.
            this.StyleFooter2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // System.Drawing.Font takes the size in points by default, so 12F means 12 points, not
            // pixels, and the style is bold. If Arial is not installed where the report renders,
            // GDI+ substitutes a default family rather than throwing.
            this.StyleFooter2.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            // The style carries no picture.
            this.StyleFooter2.Image = null;
            // The text brush reuses the exact ARGB value given to the border colour above. Because
            // the border draws no sides, this text colour is the only place that value becomes
            // visible. Alpha is 255, so the colour is fully opaque. Each channel is cast to
            // System.Byte in a constant expression, so a literal outside 0 to 255 would be a
            // compile error rather than a silent wrap.
            this.StyleFooter2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            // 
            // StyleCrossTab
            // 
            this.StyleCrossTab = new Stimulsoft.Report.StiCrossTabStyle();
            // Unlike StyleFooter2, StyleCrossTab gets a fresh instance on the previous line, so
            // anything set on an earlier instance held in this field is discarded along with that
            // instance. The colour follows the same rules as the footer style: alpha 255 (opaque)
            // and channel literals limited to 0 to 255 by the byte casts.
            this.StyleCrossTab.Color = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221)));
            this.StyleCrossTab.Description = "";
            // The string given to Name is separate from the field name StyleCrossTab. Renaming the
            // field in code does not change this Name, and changing this string does not rename
            // the field.
            this.StyleCrossTab.Name = "CrossTab";

            #endregion StiStyle
            #region Report initialization
            // No new settings object is built here; the report's PrinterSettings is taken from the
            // Report_PrinterSettings field, so that field has to be prepared before this line
            // runs.
            this.PrinterSettings = this.Report_PrinterSettings;
            #endregion Report initialization

            #region PageMargenDetallado
            // This is the first of six page sections, and all six open with the same two steps:
            // set the page's Report to this report, then assign its watermark. Report is set only
            // on the pages. Bands and texts in this method receive Page and Parent but never
            // Report.
            this.MargenDetallado.Report = this;
            // Each page reads its watermark from its own field named after that page. Six
            // different fields are used across the six sections.
            this.MargenDetallado.Watermark = this.MargenDetallado_Watermark;
            // 
            // PageFooterBand4
            // 
            this.PageFooterBand4.Page = this.MargenDetallado;
            // Bands are placed straight on the page, so for a band Page and Parent both point at
            // the same page object. The same pair of assignments opens every band below, and both
            // lines are needed. Leaving out Parent would leave the band with no container set by
            // this method, even if its Page were correct.
            this.PageFooterBand4.Parent = this.MargenDetallado;
            // 
            // Text285
            // 
            this.Text285.Page = this.MargenDetallado;
            // A text lives inside a band but still gets the page, not the band, as its Page. Page
            // always names the top-level page two levels up, while Parent names the direct
            // container. Worked through: Text285 gets Page = MargenDetallado and Parent =
            // PageFooterBand4, and PageFooterBand4 itself has Parent = MargenDetallado.
            this.Text285.Parent = this.PageFooterBand4;
            // 
            // Text93
            // 
            this.Text93.Page = this.MargenDetallado;
            // Text93 is the second and last text under PageFooterBand4. The page footer bands of
            // the first four pages each get two texts in this method; PageFooterBand5 and
            // PageFooterBand6 get three.
            this.Text93.Parent = this.PageFooterBand4;
            // 
            // ReportTitleBand4
            // 
            this.ReportTitleBand4.Page = this.MargenDetallado;
            // Every page section keeps one statement order: page footer band, report title band,
            // group headers, header band, data band, group footers, footer band. Each text is
            // wired right after the band that holds it. Keeping that grouping makes it easy to
            // check that a text's Parent names the band it sits under.
            this.ReportTitleBand4.Parent = this.MargenDetallado;
            // 
            // Text94
            // 
            this.Text94.Page = this.MargenDetallado;
            // ReportTitleBand4 receives ten texts. The title bands of the first four pages each
            // get ten, while those of the two Vendedor pages get seven.
            this.Text94.Parent = this.ReportTitleBand4;
            // 
            // Text95
            // 
            this.Text95.Page = this.MargenDetallado;
            this.Text95.Parent = this.ReportTitleBand4;
            // 
            // Text96
            // 
            this.Text96.Page = this.MargenDetallado;
            this.Text96.Parent = this.ReportTitleBand4;
            // 
            // Text97
            // 
            this.Text97.Page = this.MargenDetallado;
            this.Text97.Parent = this.ReportTitleBand4;
            // 
            // Text99
            // 
            this.Text99.Page = this.MargenDetallado;
            // Text numbers are not contiguous within a band: Text98 does not belong here but to
            // HeaderBand2 on MargenSubFamilia, so Text99 follows Text97. To find where a text
            // lives, search for its name, not for its numeric neighbours.
            this.Text99.Parent = this.ReportTitleBand4;
            // 
            // Text100
            // 
            this.Text100.Page = this.MargenDetallado;
            this.Text100.Parent = this.ReportTitleBand4;
            // 
            // Text103
            // 
            this.Text103.Page = this.MargenDetallado;
            this.Text103.Parent = this.ReportTitleBand4;
            // 
            // Text105
            // 
            this.Text105.Page = this.MargenDetallado;
            this.Text105.Parent = this.ReportTitleBand4;
            // 
            // Text178
            // 
            this.Text178.Page = this.MargenDetallado;
            this.Text178.Parent = this.ReportTitleBand4;
            // 
            // Text316
            // 
            this.Text316.Page = this.MargenDetallado;
            // Text316 closes the title band. Each Page/Parent pair is independent of the others,
            // so reordering pairs within a band changes no value set here, as long as each text
            // keeps the Parent of the band it belongs to.
            this.Text316.Parent = this.ReportTitleBand4;
            // 
            // GroupHeaderBand5
            // 
            this.GroupHeaderBand5.Page = this.MargenDetallado;
            // GroupHeaderBand5 is the first of three group headers linked on this page and holds
            // two texts. Both its BeginRender and its EndRender are subscribed at the end of the
            // method.
            this.GroupHeaderBand5.Parent = this.MargenDetallado;
            // 
            // Text112
            // 
            this.Text112.Page = this.MargenDetallado;
            this.Text112.Parent = this.GroupHeaderBand5;
            // 
            // Text49
            // 
            this.Text49.Page = this.MargenDetallado;
            // Text49 sits in this group header even though its neighbours Text48 and Text50 belong
            // to HeaderBand1 on MargenFamilia. This is another case where the number says nothing
            // about placement.
            this.Text49.Parent = this.GroupHeaderBand5;
            // 
            // GroupHeaderBand7
            // 
            this.GroupHeaderBand7.Page = this.MargenDetallado;
            // GroupHeaderBand7 receives only its own Page and Parent; no text is given it as
            // Parent here. Of all the group headers linked in this method, it is the only one
            // without a BeginRender subscription in the event section.
            this.GroupHeaderBand7.Parent = this.MargenDetallado;
            // 
            // GroupHeaderBand6
            // 
            this.GroupHeaderBand6.Page = this.MargenDetallado;
            // GroupHeaderBand6 holds two texts. Its BeginRender and EndRender handlers are the
            // first two of their kind subscribed at the end of the method.
            this.GroupHeaderBand6.Parent = this.MargenDetallado;
            // 
            // Text115
            // 
            this.Text115.Page = this.MargenDetallado;
            this.Text115.Parent = this.GroupHeaderBand6;
            // 
            // Text116
            // 
            this.Text116.Page = this.MargenDetallado;
            this.Text116.Parent = this.GroupHeaderBand6;
            // 
            // HeaderBand4
            // 
            this.HeaderBand4.Page = this.MargenDetallado;
            // With 20 texts, HeaderBand4 is the largest band on this page: Text17, Text118,
            // Text123, Text125 and Text126, followed by Text1 through Text15 in order. Only
            // HeaderBand2 on MargenSubFamilia also reaches 20.
            this.HeaderBand4.Parent = this.MargenDetallado;
            // 
            // Text17
            // 
            this.Text17.Page = this.MargenDetallado;
            this.Text17.Parent = this.HeaderBand4;
            // 
            // Text118
            // 
            this.Text118.Page = this.MargenDetallado;
            this.Text118.Parent = this.HeaderBand4;
            // 
            // Text123
            // 
            this.Text123.Page = this.MargenDetallado;
            this.Text123.Parent = this.HeaderBand4;
            // 
            // Text125
            // 
            this.Text125.Page = this.MargenDetallado;
            this.Text125.Parent = this.HeaderBand4;
            // 
            // Text126
            // 
            this.Text126.Page = this.MargenDetallado;
            this.Text126.Parent = this.HeaderBand4;
            // 
            // Text1
            // 
            this.Text1.Page = this.MargenDetallado;
            // Text1 to Text15 follow one after another with identical pairs. Adding another text
            // to this band takes both lines, Page = MargenDetallado and Parent = HeaderBand4.
            // Writing only one of them leaves the other property unassigned by this method.
            this.Text1.Parent = this.HeaderBand4;
            // 
            // Text2
            // 
            this.Text2.Page = this.MargenDetallado;
            this.Text2.Parent = this.HeaderBand4;
            // 
            // Text3
            // 
            this.Text3.Page = this.MargenDetallado;
            this.Text3.Parent = this.HeaderBand4;
            // 
            // Text4
            // 
            this.Text4.Page = this.MargenDetallado;
            this.Text4.Parent = this.HeaderBand4;
            // 
            // Text5
            // 
            this.Text5.Page = this.MargenDetallado;
            this.Text5.Parent = this.HeaderBand4;
            // 
            // Text6
            // 
            this.Text6.Page = this.MargenDetallado;
            this.Text6.Parent = this.HeaderBand4;
            // 
            // Text7
            // 
            this.Text7.Page = this.MargenDetallado;
            this.Text7.Parent = this.HeaderBand4;
            // 
            // Text8
            // 
            this.Text8.Page = this.MargenDetallado;
            this.Text8.Parent = this.HeaderBand4;
            // 
            // Text9
            // 
            this.Text9.Page = this.MargenDetallado;
            this.Text9.Parent = this.HeaderBand4;
            // 
            // Text10
            // 
            this.Text10.Page = this.MargenDetallado;
            this.Text10.Parent = this.HeaderBand4;
            // 
            // Text11
            // 
            this.Text11.Page = this.MargenDetallado;
            this.Text11.Parent = this.HeaderBand4;
            // 
            // Text12
            // 
            this.Text12.Page = this.MargenDetallado;
            this.Text12.Parent = this.HeaderBand4;
            // 
            // Text13
            // 
            this.Text13.Page = this.MargenDetallado;
            this.Text13.Parent = this.HeaderBand4;
            // 
            // Text14
            // 
            this.Text14.Page = this.MargenDetallado;
            this.Text14.Parent = this.HeaderBand4;
            // 
            // Text15
            // 
            this.Text15.Page = this.MargenDetallado;
            this.Text15.Parent = this.HeaderBand4;
            // 
            // DataBand4
            // 
            this.DataBand4.Page = this.MargenDetallado;
            // DataBand4 is the only data band on any of the six pages that receives texts here:
            // eleven in all, Text16, Text127 to Text135, and Text18. DataBand1, 2, 3, 5 and 6 get
            // just their own Page and Parent, yet all six data bands get a BeginRender handler
            // below.
            this.DataBand4.Parent = this.MargenDetallado;
            // 
            // Text16
            // 
            this.Text16.Page = this.MargenDetallado;
            this.Text16.Parent = this.DataBand4;
            // 
            // Text127
            // 
            this.Text127.Page = this.MargenDetallado;
            this.Text127.Parent = this.DataBand4;
            // 
            // Text128
            // 
            this.Text128.Page = this.MargenDetallado;
            this.Text128.Parent = this.DataBand4;
            // 
            // Text129
            // 
            this.Text129.Page = this.MargenDetallado;
            this.Text129.Parent = this.DataBand4;
            // 
            // Text130
            // 
            this.Text130.Page = this.MargenDetallado;
            this.Text130.Parent = this.DataBand4;
            // 
            // Text131
            // 
            this.Text131.Page = this.MargenDetallado;
            this.Text131.Parent = this.DataBand4;
            // 
            // Text132
            // 
            this.Text132.Page = this.MargenDetallado;
            this.Text132.Parent = this.DataBand4;
            // 
            // Text133
            // 
            this.Text133.Page = this.MargenDetallado;
            this.Text133.Parent = this.DataBand4;
            // 
            // Text134
            // 
            this.Text134.Page = this.MargenDetallado;
            this.Text134.Parent = this.DataBand4;
            // 
            // Text135
            // 
            this.Text135.Page = this.MargenDetallado;
            this.Text135.Parent = this.DataBand4;
            // 
            // Text18
            // 
            this.Text18.Page = this.MargenDetallado;
            // Text18 is wired after Text135 although its number is lower. Within this method each
            // pair touches only its own text, so this order changes no resulting value.
            this.Text18.Parent = this.DataBand4;
            // 
            // GroupFooterBand5
            // 
            this.GroupFooterBand5.Page = this.MargenDetallado;
            // Group footers on this page are wired in the order 5, 4, 3, so a band's number is no
            // guide to its place in the sequence. GroupFooterBand5 holds nine texts.
            this.GroupFooterBand5.Parent = this.MargenDetallado;
            // 
            // Text68
            // 
            this.Text68.Page = this.MargenDetallado;
            this.Text68.Parent = this.GroupFooterBand5;
            // 
            // Text137
            // 
            this.Text137.Page = this.MargenDetallado;
            this.Text137.Parent = this.GroupFooterBand5;
            // 
            // Text19
            // 
            this.Text19.Page = this.MargenDetallado;
            this.Text19.Parent = this.GroupFooterBand5;
            // 
            // Text21
            // 
            this.Text21.Page = this.MargenDetallado;
            this.Text21.Parent = this.GroupFooterBand5;
            // 
            // Text22
            // 
            this.Text22.Page = this.MargenDetallado;
            this.Text22.Parent = this.GroupFooterBand5;
            // 
            // Text23
            // 
            this.Text23.Page = this.MargenDetallado;
            this.Text23.Parent = this.GroupFooterBand5;
            // 
            // Text24
            // 
            this.Text24.Page = this.MargenDetallado;
            this.Text24.Parent = this.GroupFooterBand5;
            // 
            // Text25
            // 
            this.Text25.Page = this.MargenDetallado;
            this.Text25.Parent = this.GroupFooterBand5;
            // 
            // Text146
            // 
            this.Text146.Page = this.MargenDetallado;
            this.Text146.Parent = this.GroupFooterBand5;
            // 
            // GroupFooterBand4
            // 
            this.GroupFooterBand4.Page = this.MargenDetallado;
            // GroupFooterBand4, the middle of the three group footers here, gets no texts.
            // GroupFooterBand9 and GroupFooterBand13 are the other two group footers in this
            // method with no texts, and each of those is the first group footer wired on its page.
            this.GroupFooterBand4.Parent = this.MargenDetallado;
            // 
            // GroupFooterBand3
            // 
            this.GroupFooterBand3.Page = this.MargenDetallado;
            // GroupFooterBand3 holds nine texts, from Text26 to Text107, with Text286 and Text107
            // placed last.
            this.GroupFooterBand3.Parent = this.MargenDetallado;
            // 
            // Text26
            // 
            this.Text26.Page = this.MargenDetallado;
            this.Text26.Parent = this.GroupFooterBand3;
            // 
            // Text69
            // 
            this.Text69.Page = this.MargenDetallado;
            this.Text69.Parent = this.GroupFooterBand3;
            // 
            // Text70
            // 
            this.Text70.Page = this.MargenDetallado;
            this.Text70.Parent = this.GroupFooterBand3;
            // 
            // Text108
            // 
            this.Text108.Page = this.MargenDetallado;
            this.Text108.Parent = this.GroupFooterBand3;
            // 
            // Text109
            // 
            this.Text109.Page = this.MargenDetallado;
            this.Text109.Parent = this.GroupFooterBand3;
            // 
            // Text110
            // 
            this.Text110.Page = this.MargenDetallado;
            this.Text110.Parent = this.GroupFooterBand3;
            // 
            // Text111
            // 
            this.Text111.Page = this.MargenDetallado;
            this.Text111.Parent = this.GroupFooterBand3;
            // 
            // Text286
            // 
            this.Text286.Page = this.MargenDetallado;
            this.Text286.Parent = this.GroupFooterBand3;
            // 
            // Text107
            // 
            this.Text107.Page = this.MargenDetallado;
            this.Text107.Parent = this.GroupFooterBand3;
            // 
            // FooterBand4
            // 
            this.FooterBand4.Page = this.MargenDetallado;
            // FooterBand4 is the last band of the page and holds nine texts, ending with Text119.
            this.FooterBand4.Parent = this.MargenDetallado;
            // 
            // Text113
            // 
            this.Text113.Page = this.MargenDetallado;
            this.Text113.Parent = this.FooterBand4;
            // 
            // Text114
            // 
            this.Text114.Page = this.MargenDetallado;
            this.Text114.Parent = this.FooterBand4;
            // 
            // Text117
            // 
            this.Text117.Page = this.MargenDetallado;
            this.Text117.Parent = this.FooterBand4;
            // 
            // Text120
            // 
            this.Text120.Page = this.MargenDetallado;
            this.Text120.Parent = this.FooterBand4;
            // 
            // Text121
            // 
            this.Text121.Page = this.MargenDetallado;
            this.Text121.Parent = this.FooterBand4;
            // 
            // Text136
            // 
            this.Text136.Page = this.MargenDetallado;
            this.Text136.Parent = this.FooterBand4;
            // 
            // Text144
            // 
            this.Text144.Page = this.MargenDetallado;
            this.Text144.Parent = this.FooterBand4;
            // 
            // Text287
            // 
            this.Text287.Page = this.MargenDetallado;
            this.Text287.Parent = this.FooterBand4;
            // 
            // Text119
            // 
            this.Text119.Page = this.MargenDetallado;
            // After this pair, MargenDetallado has 11 bands linked (one page footer, one title,
            // three group headers, one header, one data band, three group footers and one footer)
            // and 74 texts.
            this.Text119.Parent = this.FooterBand4;
            #endregion End MargenDetallado

            #region PageMargenFamilia
            // Second page section. It has fewer bands than the first: one group header and one
            // group footer.
            this.MargenFamilia.Report = this;
            // The watermark comes from MargenFamilia_Watermark, a different field from the first
            // page's.
            this.MargenFamilia.Watermark = this.MargenFamilia_Watermark;
            // 
            // PageFooterBand1
            // 
            this.PageFooterBand1.Page = this.MargenFamilia;
            // PageFooterBand1 holds two texts, Text20 and Text27.
            this.PageFooterBand1.Parent = this.MargenFamilia;
            // 
            // Text20
            // 
            this.Text20.Page = this.MargenFamilia;
            this.Text20.Parent = this.PageFooterBand1;
            // 
            // Text27
            // 
            this.Text27.Page = this.MargenFamilia;
            this.Text27.Parent = this.PageFooterBand1;
            // 
            // ReportTitleBand1
            // 
            this.ReportTitleBand1.Page = this.MargenFamilia;
            // ReportTitleBand1 takes ten texts: Text28 to Text34, then Text399 to Text401.
            this.ReportTitleBand1.Parent = this.MargenFamilia;
            // 
            // Text28
            // 
            this.Text28.Page = this.MargenFamilia;
            this.Text28.Parent = this.ReportTitleBand1;
            // 
            // Text29
            // 
            this.Text29.Page = this.MargenFamilia;
            this.Text29.Parent = this.ReportTitleBand1;
            // 
            // Text30
            // 
            this.Text30.Page = this.MargenFamilia;
            this.Text30.Parent = this.ReportTitleBand1;
            // 
            // Text31
            // 
            this.Text31.Page = this.MargenFamilia;
            this.Text31.Parent = this.ReportTitleBand1;
            // 
            // Text32
            // 
            this.Text32.Page = this.MargenFamilia;
            this.Text32.Parent = this.ReportTitleBand1;
            // 
            // Text33
            // 
            this.Text33.Page = this.MargenFamilia;
            this.Text33.Parent = this.ReportTitleBand1;
            // 
            // Text34
            // 
            this.Text34.Page = this.MargenFamilia;
            this.Text34.Parent = this.ReportTitleBand1;
            // 
            // Text399
            // 
            this.Text399.Page = this.MargenFamilia;
            this.Text399.Parent = this.ReportTitleBand1;
            // 
            // Text400
            // 
            this.Text400.Page = this.MargenFamilia;
            this.Text400.Parent = this.ReportTitleBand1;
            // 
            // Text401
            // 
            this.Text401.Page = this.MargenFamilia;
            this.Text401.Parent = this.ReportTitleBand1;
            // 
            // GroupHeaderBand1
            // 
            this.GroupHeaderBand1.Page = this.MargenFamilia;
            // GroupHeaderBand1 is the only group header on this page and receives no texts here.
            // It still gets both a BeginRender and an EndRender handler below.
            this.GroupHeaderBand1.Parent = this.MargenFamilia;
            // 
            // HeaderBand1
            // 
            this.HeaderBand1.Page = this.MargenFamilia;
            // HeaderBand1 holds 19 texts: first Text41 to Text58 with gaps, then Text43 out of
            // order, then Text319 to Text324.
            this.HeaderBand1.Parent = this.MargenFamilia;
            // 
            // Text41
            // 
            this.Text41.Page = this.MargenFamilia;
            this.Text41.Parent = this.HeaderBand1;
            // 
            // Text42
            // 
            this.Text42.Page = this.MargenFamilia;
            this.Text42.Parent = this.HeaderBand1;
            // 
            // Text44
            // 
            this.Text44.Page = this.MargenFamilia;
            this.Text44.Parent = this.HeaderBand1;
            // 
            // Text45
            // 
            this.Text45.Page = this.MargenFamilia;
            this.Text45.Parent = this.HeaderBand1;
            // 
            // Text46
            // 
            this.Text46.Page = this.MargenFamilia;
            this.Text46.Parent = this.HeaderBand1;
            // 
            // Text47
            // 
            this.Text47.Page = this.MargenFamilia;
            this.Text47.Parent = this.HeaderBand1;
            // 
            // Text48
            // 
            this.Text48.Page = this.MargenFamilia;
            this.Text48.Parent = this.HeaderBand1;
            // 
            // Text50
            // 
            this.Text50.Page = this.MargenFamilia;
            this.Text50.Parent = this.HeaderBand1;
            // 
            // Text52
            // 
            this.Text52.Page = this.MargenFamilia;
            this.Text52.Parent = this.HeaderBand1;
            // 
            // Text54
            // 
            this.Text54.Page = this.MargenFamilia;
            this.Text54.Parent = this.HeaderBand1;
            // 
            // Text56
            // 
            this.Text56.Page = this.MargenFamilia;
            this.Text56.Parent = this.HeaderBand1;
            // 
            // Text58
            // 
            this.Text58.Page = this.MargenFamilia;
            this.Text58.Parent = this.HeaderBand1;
            // 
            // Text43
            // 
            this.Text43.Page = this.MargenFamilia;
            // Text43 is wired after Text58 rather than between Text42 and Text44, which belong to
            // the same band; either position gives the same Page and Parent.
            this.Text43.Parent = this.HeaderBand1;
            // 
            // Text319
            // 
            this.Text319.Page = this.MargenFamilia;
            this.Text319.Parent = this.HeaderBand1;
            // 
            // Text320
            // 
            this.Text320.Page = this.MargenFamilia;
            this.Text320.Parent = this.HeaderBand1;
            // 
            // Text321
            // 
            this.Text321.Page = this.MargenFamilia;
            this.Text321.Parent = this.HeaderBand1;
            // 
            // Text322
            // 
            this.Text322.Page = this.MargenFamilia;
            this.Text322.Parent = this.HeaderBand1;
            // 
            // Text323
            // 
            this.Text323.Page = this.MargenFamilia;
            this.Text323.Parent = this.HeaderBand1;
            // 
            // Text324
            // 
            this.Text324.Page = this.MargenFamilia;
            this.Text324.Parent = this.HeaderBand1;
            // 
            // DataBand1
            // 
            this.DataBand1.Page = this.MargenFamilia;
            // DataBand1 receives no texts in this method, but it gets both render handlers below,
            // like DataBand2 and DataBand4.
            this.DataBand1.Parent = this.MargenFamilia;
            // 
            // GroupFooterBand1
            // 
            this.GroupFooterBand1.Page = this.MargenFamilia;
            // GroupFooterBand1, the only group footer on this page, holds nine texts; Text37,
            // Text74 and Text38 come last.
            this.GroupFooterBand1.Parent = this.MargenFamilia;
            // 
            // Text72
            // 
            this.Text72.Page = this.MargenFamilia;
            this.Text72.Parent = this.GroupFooterBand1;
            // 
            // Text73
            // 
            this.Text73.Page = this.MargenFamilia;
            this.Text73.Parent = this.GroupFooterBand1;
            // 
            // Text75
            // 
            this.Text75.Page = this.MargenFamilia;
            this.Text75.Parent = this.GroupFooterBand1;
            // 
            // Text76
            // 
            this.Text76.Page = this.MargenFamilia;
            this.Text76.Parent = this.GroupFooterBand1;
            // 
            // Text77
            // 
            this.Text77.Page = this.MargenFamilia;
            this.Text77.Parent = this.GroupFooterBand1;
            // 
            // Text78
            // 
            this.Text78.Page = this.MargenFamilia;
            this.Text78.Parent = this.GroupFooterBand1;
            // 
            // Text37
            // 
            this.Text37.Page = this.MargenFamilia;
            this.Text37.Parent = this.GroupFooterBand1;
            // 
            // Text74
            // 
            this.Text74.Page = this.MargenFamilia;
            this.Text74.Parent = this.GroupFooterBand1;
            // 
            // Text38
            // 
            this.Text38.Page = this.MargenFamilia;
            this.Text38.Parent = this.GroupFooterBand1;
            // 
            // FooterBand1
            // 
            this.FooterBand1.Page = this.MargenFamilia;
            // FooterBand1 holds eight texts: Text148 to Text154, then Text147.
            this.FooterBand1.Parent = this.MargenFamilia;
            // 
            // Text148
            // 
            this.Text148.Page = this.MargenFamilia;
            this.Text148.Parent = this.FooterBand1;
            // 
            // Text149
            // 
            this.Text149.Page = this.MargenFamilia;
            this.Text149.Parent = this.FooterBand1;
            // 
            // Text150
            // 
            this.Text150.Page = this.MargenFamilia;
            this.Text150.Parent = this.FooterBand1;
            // 
            // Text151
            // 
            this.Text151.Page = this.MargenFamilia;
            this.Text151.Parent = this.FooterBand1;
            // 
            // Text152
            // 
            this.Text152.Page = this.MargenFamilia;
            this.Text152.Parent = this.FooterBand1;
            // 
            // Text153
            // 
            this.Text153.Page = this.MargenFamilia;
            this.Text153.Parent = this.FooterBand1;
            // 
            // Text154
            // 
            this.Text154.Page = this.MargenFamilia;
            this.Text154.Parent = this.FooterBand1;
            // 
            // Text147
            // 
            this.Text147.Page = this.MargenFamilia;
            // MargenFamilia ends with 7 bands and 48 texts linked.
            this.Text147.Parent = this.FooterBand1;
            #endregion End MargenFamilia

            #region PageMargenSubFamilia
            // Third page section, with two group headers and two group footers.
            this.MargenSubFamilia.Report = this;
            this.MargenSubFamilia.Watermark = this.MargenSubFamilia_Watermark;
            // 
            // PageFooterBand2
            // 
            this.PageFooterBand2.Page = this.MargenSubFamilia;
            // PageFooterBand2 holds Text36 and Text39.
            this.PageFooterBand2.Parent = this.MargenSubFamilia;
            // 
            // Text36
            // 
            this.Text36.Page = this.MargenSubFamilia;
            this.Text36.Parent = this.PageFooterBand2;
            // 
            // Text39
            // 
            this.Text39.Page = this.MargenSubFamilia;
            this.Text39.Parent = this.PageFooterBand2;
            // 
            // ReportTitleBand2
            // 
            this.ReportTitleBand2.Page = this.MargenSubFamilia;
            // ReportTitleBand2 takes ten texts: Text40, Text60 to Text66, Text402 and Text403.
            this.ReportTitleBand2.Parent = this.MargenSubFamilia;
            // 
            // Text40
            // 
            this.Text40.Page = this.MargenSubFamilia;
            this.Text40.Parent = this.ReportTitleBand2;
            // 
            // Text60
            // 
            this.Text60.Page = this.MargenSubFamilia;
            this.Text60.Parent = this.ReportTitleBand2;
            // 
            // Text61
            // 
            this.Text61.Page = this.MargenSubFamilia;
            this.Text61.Parent = this.ReportTitleBand2;
            // 
            // Text62
            // 
            this.Text62.Page = this.MargenSubFamilia;
            this.Text62.Parent = this.ReportTitleBand2;
            // 
            // Text63
            // 
            this.Text63.Page = this.MargenSubFamilia;
            this.Text63.Parent = this.ReportTitleBand2;
            // 
            // Text64
            // 
            this.Text64.Page = this.MargenSubFamilia;
            this.Text64.Parent = this.ReportTitleBand2;
            // 
            // Text65
            // 
            this.Text65.Page = this.MargenSubFamilia;
            this.Text65.Parent = this.ReportTitleBand2;
            // 
            // Text66
            // 
            this.Text66.Page = this.MargenSubFamilia;
            this.Text66.Parent = this.ReportTitleBand2;
            // 
            // Text402
            // 
            this.Text402.Page = this.MargenSubFamilia;
            this.Text402.Parent = this.ReportTitleBand2;
            // 
            // Text403
            // 
            this.Text403.Page = this.MargenSubFamilia;
            this.Text403.Parent = this.ReportTitleBand2;
            // 
            // GroupHeaderBand2
            // 
            this.GroupHeaderBand2.Page = this.MargenSubFamilia;
            // GroupHeaderBand2 holds two texts, Text67 and Text315. It gets both render handlers
            // below.
            this.GroupHeaderBand2.Parent = this.MargenSubFamilia;
            // 
            // Text67
            // 
            this.Text67.Page = this.MargenSubFamilia;
            this.Text67.Parent = this.GroupHeaderBand2;
            // 
            // Text315
            // 
            this.Text315.Page = this.MargenSubFamilia;
            this.Text315.Parent = this.GroupHeaderBand2;
            // 
            // GroupHeaderBand3
            // 
            this.GroupHeaderBand3.Page = this.MargenSubFamilia;
            // GroupHeaderBand3 gets no texts here, yet it is subscribed to both BeginRender and
            // EndRender below.
            this.GroupHeaderBand3.Parent = this.MargenSubFamilia;
            // 
            // HeaderBand2
            // 
            this.HeaderBand2.Page = this.MargenSubFamilia;
            // HeaderBand2 holds 20 texts: Text71, Text79 to Text92, then Text98, Text101, Text102,
            // Text104 and Text106.
            this.HeaderBand2.Parent = this.MargenSubFamilia;
            // 
            // Text71
            // 
            this.Text71.Page = this.MargenSubFamilia;
            this.Text71.Parent = this.HeaderBand2;
            // 
            // Text79
            // 
            this.Text79.Page = this.MargenSubFamilia;
            this.Text79.Parent = this.HeaderBand2;
            // 
            // Text80
            // 
            this.Text80.Page = this.MargenSubFamilia;
            this.Text80.Parent = this.HeaderBand2;
            // 
            // Text81
            // 
            this.Text81.Page = this.MargenSubFamilia;
            this.Text81.Parent = this.HeaderBand2;
            // 
            // Text82
            // 
            this.Text82.Page = this.MargenSubFamilia;
            this.Text82.Parent = this.HeaderBand2;
            // 
            // Text83
            // 
            this.Text83.Page = this.MargenSubFamilia;
            this.Text83.Parent = this.HeaderBand2;
            // 
            // Text84
            // 
            this.Text84.Page = this.MargenSubFamilia;
            this.Text84.Parent = this.HeaderBand2;
            // 
            // Text85
            // 
            this.Text85.Page = this.MargenSubFamilia;
            this.Text85.Parent = this.HeaderBand2;
            // 
            // Text86
            // 
            this.Text86.Page = this.MargenSubFamilia;
            this.Text86.Parent = this.HeaderBand2;
            // 
            // Text87
            // 
            this.Text87.Page = this.MargenSubFamilia;
            this.Text87.Parent = this.HeaderBand2;
            // 
            // Text88
            // 
            this.Text88.Page = this.MargenSubFamilia;
            this.Text88.Parent = this.HeaderBand2;
            // 
            // Text89
            // 
            this.Text89.Page = this.MargenSubFamilia;
            this.Text89.Parent = this.HeaderBand2;
            // 
            // Text90
            // 
            this.Text90.Page = this.MargenSubFamilia;
            this.Text90.Parent = this.HeaderBand2;
            // 
            // Text91
            // 
            this.Text91.Page = this.MargenSubFamilia;
            this.Text91.Parent = this.HeaderBand2;
            // 
            // Text92
            // 
            this.Text92.Page = this.MargenSubFamilia;
            this.Text92.Parent = this.HeaderBand2;
            // 
            // Text98
            // 
            this.Text98.Page = this.MargenSubFamilia;
            this.Text98.Parent = this.HeaderBand2;
            // 
            // Text101
            // 
            this.Text101.Page = this.MargenSubFamilia;
            this.Text101.Parent = this.HeaderBand2;
            // 
            // Text102
            // 
            this.Text102.Page = this.MargenSubFamilia;
            this.Text102.Parent = this.HeaderBand2;
            // 
            // Text104
            // 
            this.Text104.Page = this.MargenSubFamilia;
            this.Text104.Parent = this.HeaderBand2;
            // 
            // Text106
            // 
            this.Text106.Page = this.MargenSubFamilia;
            this.Text106.Parent = this.HeaderBand2;
            // 
            // DataBand2
            // 
            this.DataBand2.Page = this.MargenSubFamilia;
            // DataBand2 receives no texts in this method.
            this.DataBand2.Parent = this.MargenSubFamilia;
            // 
            // GroupFooterBand2
            // 
            this.GroupFooterBand2.Page = this.MargenSubFamilia;
            // GroupFooterBand2 holds nine texts, ending with Text145.
            this.GroupFooterBand2.Parent = this.MargenSubFamilia;
            // 
            // Text122
            // 
            this.Text122.Page = this.MargenSubFamilia;
            this.Text122.Parent = this.GroupFooterBand2;
            // 
            // Text124
            // 
            this.Text124.Page = this.MargenSubFamilia;
            this.Text124.Parent = this.GroupFooterBand2;
            // 
            // Text138
            // 
            this.Text138.Page = this.MargenSubFamilia;
            this.Text138.Parent = this.GroupFooterBand2;
            // 
            // Text139
            // 
            this.Text139.Page = this.MargenSubFamilia;
            this.Text139.Parent = this.GroupFooterBand2;
            // 
            // Text140
            // 
            this.Text140.Page = this.MargenSubFamilia;
            this.Text140.Parent = this.GroupFooterBand2;
            // 
            // Text141
            // 
            this.Text141.Page = this.MargenSubFamilia;
            this.Text141.Parent = this.GroupFooterBand2;
            // 
            // Text142
            // 
            this.Text142.Page = this.MargenSubFamilia;
            this.Text142.Parent = this.GroupFooterBand2;
            // 
            // Text143
            // 
            this.Text143.Page = this.MargenSubFamilia;
            this.Text143.Parent = this.GroupFooterBand2;
            // 
            // Text145
            // 
            this.Text145.Page = this.MargenSubFamilia;
            this.Text145.Parent = this.GroupFooterBand2;
            // 
            // GroupFooterBand17
            // 
            this.GroupFooterBand17.Page = this.MargenSubFamilia;
            // GroupFooterBand17 is numbered far from its neighbours but is the second group footer
            // on this page. It holds eight texts: Text404 to Text410, then Text412.
            this.GroupFooterBand17.Parent = this.MargenSubFamilia;
            // 
            // Text404
            // 
            this.Text404.Page = this.MargenSubFamilia;
            this.Text404.Parent = this.GroupFooterBand17;
            // 
            // Text405
            // 
            this.Text405.Page = this.MargenSubFamilia;
            this.Text405.Parent = this.GroupFooterBand17;
            // 
            // Text406
            // 
            this.Text406.Page = this.MargenSubFamilia;
            this.Text406.Parent = this.GroupFooterBand17;
            // 
            // Text407
            // 
            this.Text407.Page = this.MargenSubFamilia;
            this.Text407.Parent = this.GroupFooterBand17;
            // 
            // Text408
            // 
            this.Text408.Page = this.MargenSubFamilia;
            this.Text408.Parent = this.GroupFooterBand17;
            // 
            // Text409
            // 
            this.Text409.Page = this.MargenSubFamilia;
            this.Text409.Parent = this.GroupFooterBand17;
            // 
            // Text410
            // 
            this.Text410.Page = this.MargenSubFamilia;
            this.Text410.Parent = this.GroupFooterBand17;
            // 
            // Text412
            // 
            this.Text412.Page = this.MargenSubFamilia;
            this.Text412.Parent = this.GroupFooterBand17;
            // 
            // FooterBand2
            // 
            this.FooterBand2.Page = this.MargenSubFamilia;
            // FooterBand2 holds eight texts: Text156 to Text162, then Text155.
            this.FooterBand2.Parent = this.MargenSubFamilia;
            // 
            // Text156
            // 
            this.Text156.Page = this.MargenSubFamilia;
            this.Text156.Parent = this.FooterBand2;
            // 
            // Text157
            // 
            this.Text157.Page = this.MargenSubFamilia;
            this.Text157.Parent = this.FooterBand2;
            // 
            // Text158
            // 
            this.Text158.Page = this.MargenSubFamilia;
            this.Text158.Parent = this.FooterBand2;
            // 
            // Text159
            // 
            this.Text159.Page = this.MargenSubFamilia;
            this.Text159.Parent = this.FooterBand2;
            // 
            // Text160
            // 
            this.Text160.Page = this.MargenSubFamilia;
            this.Text160.Parent = this.FooterBand2;
            // 
            // Text161
            // 
            this.Text161.Page = this.MargenSubFamilia;
            this.Text161.Parent = this.FooterBand2;
            // 
            // Text162
            // 
            this.Text162.Page = this.MargenSubFamilia;
            this.Text162.Parent = this.FooterBand2;
            // 
            // Text155
            // 
            this.Text155.Page = this.MargenSubFamilia;
            // MargenSubFamilia ends with 9 bands and 59 texts linked.
            this.Text155.Parent = this.FooterBand2;
            #endregion End MargenSubFamilia

            #region PageMargenArticulos
            // Fourth page section, with three group headers and three group footers.
            this.MargenArticulos.Report = this;
            this.MargenArticulos.Watermark = this.MargenArticulos_Watermark;
            // 
            // PageFooterBand3
            // 
            this.PageFooterBand3.Page = this.MargenArticulos;
            // PageFooterBand3 holds Text225 and Text226.
            this.PageFooterBand3.Parent = this.MargenArticulos;
            // 
            // Text225
            // 
            this.Text225.Page = this.MargenArticulos;
            this.Text225.Parent = this.PageFooterBand3;
            // 
            // Text226
            // 
            this.Text226.Page = this.MargenArticulos;
            this.Text226.Parent = this.PageFooterBand3;
            // 
            // ReportTitleBand3
            // 
            this.ReportTitleBand3.Page = this.MargenArticulos;
            // ReportTitleBand3 takes ten texts: Text163 to Text170, Text398 and Text314.
            this.ReportTitleBand3.Parent = this.MargenArticulos;
            // 
            // Text163
            // 
            this.Text163.Page = this.MargenArticulos;
            this.Text163.Parent = this.ReportTitleBand3;
            // 
            // Text164
            // 
            this.Text164.Page = this.MargenArticulos;
            this.Text164.Parent = this.ReportTitleBand3;
            // 
            // Text165
            // 
            this.Text165.Page = this.MargenArticulos;
            this.Text165.Parent = this.ReportTitleBand3;
            // 
            // Text166
            // 
            this.Text166.Page = this.MargenArticulos;
            this.Text166.Parent = this.ReportTitleBand3;
            // 
            // Text167
            // 
            this.Text167.Page = this.MargenArticulos;
            this.Text167.Parent = this.ReportTitleBand3;
            // 
            // Text168
            // 
            this.Text168.Page = this.MargenArticulos;
            this.Text168.Parent = this.ReportTitleBand3;
            // 
            // Text169
            // 
            this.Text169.Page = this.MargenArticulos;
            this.Text169.Parent = this.ReportTitleBand3;
            // 
            // Text170
            // 
            this.Text170.Page = this.MargenArticulos;
            this.Text170.Parent = this.ReportTitleBand3;
            // 
            // Text398
            // 
            this.Text398.Page = this.MargenArticulos;
            this.Text398.Parent = this.ReportTitleBand3;
            // 
            // Text314
            // 
            this.Text314.Page = this.MargenArticulos;
            this.Text314.Parent = this.ReportTitleBand3;
            // 
            // GroupHeaderBand4
            // 
            this.GroupHeaderBand4.Page = this.MargenArticulos;
            // GroupHeaderBand4 is wired first on this page and holds one text. It gets a
            // BeginRender handler but no EndRender handler below.
            this.GroupHeaderBand4.Parent = this.MargenArticulos;
            // 
            // Text171
            // 
            this.Text171.Page = this.MargenArticulos;
            this.Text171.Parent = this.GroupHeaderBand4;
            // 
            // GroupHeaderBand8
            // 
            this.GroupHeaderBand8.Page = this.MargenArticulos;
            // GroupHeaderBand8 holds one text and is the only band on MargenArticulos subscribed
            // to EndRender as well as BeginRender.
            this.GroupHeaderBand8.Parent = this.MargenArticulos;
            // 
            // Text172
            // 
            this.Text172.Page = this.MargenArticulos;
            this.Text172.Parent = this.GroupHeaderBand8;
            // 
            // GroupHeaderBand9
            // 
            this.GroupHeaderBand9.Page = this.MargenArticulos;
            // GroupHeaderBand9 receives no texts here, but it still gets a BeginRender handler
            // below.
            this.GroupHeaderBand9.Parent = this.MargenArticulos;
            // 
            // HeaderBand3
            // 
            this.HeaderBand3.Page = this.MargenArticulos;
            // HeaderBand3 holds 19 texts: Text182 to Text199 in order, then Text271.
            this.HeaderBand3.Parent = this.MargenArticulos;
            // 
            // Text182
            // 
            this.Text182.Page = this.MargenArticulos;
            this.Text182.Parent = this.HeaderBand3;
            // 
            // Text183
            // 
            this.Text183.Page = this.MargenArticulos;
            this.Text183.Parent = this.HeaderBand3;
            // 
            // Text184
            // 
            this.Text184.Page = this.MargenArticulos;
            this.Text184.Parent = this.HeaderBand3;
            // 
            // Text185
            // 
            this.Text185.Page = this.MargenArticulos;
            this.Text185.Parent = this.HeaderBand3;
            // 
            // Text186
            // 
            this.Text186.Page = this.MargenArticulos;
            this.Text186.Parent = this.HeaderBand3;
            // 
            // Text187
            // 
            this.Text187.Page = this.MargenArticulos;
            this.Text187.Parent = this.HeaderBand3;
            // 
            // Text188
            // 
            this.Text188.Page = this.MargenArticulos;
            this.Text188.Parent = this.HeaderBand3;
            // 
            // Text189
            // 
            this.Text189.Page = this.MargenArticulos;
            this.Text189.Parent = this.HeaderBand3;
            // 
            // Text190
            // 
            this.Text190.Page = this.MargenArticulos;
            this.Text190.Parent = this.HeaderBand3;
            // 
            // Text191
            // 
            this.Text191.Page = this.MargenArticulos;
            this.Text191.Parent = this.HeaderBand3;
            // 
            // Text192
            // 
            this.Text192.Page = this.MargenArticulos;
            this.Text192.Parent = this.HeaderBand3;
            // 
            // Text193
            // 
            this.Text193.Page = this.MargenArticulos;
            this.Text193.Parent = this.HeaderBand3;
            // 
            // Text194
            // 
            this.Text194.Page = this.MargenArticulos;
            this.Text194.Parent = this.HeaderBand3;
            // 
            // Text195
            // 
            this.Text195.Page = this.MargenArticulos;
            this.Text195.Parent = this.HeaderBand3;
            // 
            // Text196
            // 
            this.Text196.Page = this.MargenArticulos;
            this.Text196.Parent = this.HeaderBand3;
            // 
            // Text197
            // 
            this.Text197.Page = this.MargenArticulos;
            this.Text197.Parent = this.HeaderBand3;
            // 
            // Text198
            // 
            this.Text198.Page = this.MargenArticulos;
            this.Text198.Parent = this.HeaderBand3;
            // 
            // Text199
            // 
            this.Text199.Page = this.MargenArticulos;
            this.Text199.Parent = this.HeaderBand3;
            // 
            // Text271
            // 
            this.Text271.Page = this.MargenArticulos;
            this.Text271.Parent = this.HeaderBand3;
            // 
            // DataBand3
            // 
            this.DataBand3.Page = this.MargenArticulos;
            // DataBand3 receives no texts; below it gets BeginRender only.
            this.DataBand3.Parent = this.MargenArticulos;
            // 
            // GroupFooterBand6
            // 
            this.GroupFooterBand6.Page = this.MargenArticulos;
            // GroupFooterBand6 holds ten texts, the most of any group footer in this method.
            // Text173 is wired last.
            this.GroupFooterBand6.Parent = this.MargenArticulos;
            // 
            // Text176
            // 
            this.Text176.Page = this.MargenArticulos;
            this.Text176.Parent = this.GroupFooterBand6;
            // 
            // Text179
            // 
            this.Text179.Page = this.MargenArticulos;
            this.Text179.Parent = this.GroupFooterBand6;
            // 
            // Text180
            // 
            this.Text180.Page = this.MargenArticulos;
            this.Text180.Parent = this.GroupFooterBand6;
            // 
            // Text181
            // 
            this.Text181.Page = this.MargenArticulos;
            this.Text181.Parent = this.GroupFooterBand6;
            // 
            // Text289
            // 
            this.Text289.Page = this.MargenArticulos;
            this.Text289.Parent = this.GroupFooterBand6;
            // 
            // Text290
            // 
            this.Text290.Page = this.MargenArticulos;
            this.Text290.Parent = this.GroupFooterBand6;
            // 
            // Text291
            // 
            this.Text291.Page = this.MargenArticulos;
            this.Text291.Parent = this.GroupFooterBand6;
            // 
            // Text302
            // 
            this.Text302.Page = this.MargenArticulos;
            this.Text302.Parent = this.GroupFooterBand6;
            // 
            // Text312
            // 
            this.Text312.Page = this.MargenArticulos;
            this.Text312.Parent = this.GroupFooterBand6;
            // 
            // Text173
            // 
            this.Text173.Page = this.MargenArticulos;
            this.Text173.Parent = this.GroupFooterBand6;
            // 
            // GroupFooterBand7
            // 
            this.GroupFooterBand7.Page = this.MargenArticulos;
            // GroupFooterBand7 holds eight texts, with Text203 absent from the run and Text211
            // last.
            this.GroupFooterBand7.Parent = this.MargenArticulos;
            // 
            // Text200
            // 
            this.Text200.Page = this.MargenArticulos;
            this.Text200.Parent = this.GroupFooterBand7;
            // 
            // Text201
            // 
            this.Text201.Page = this.MargenArticulos;
            this.Text201.Parent = this.GroupFooterBand7;
            // 
            // Text202
            // 
            this.Text202.Page = this.MargenArticulos;
            this.Text202.Parent = this.GroupFooterBand7;
            // 
            // Text204
            // 
            this.Text204.Page = this.MargenArticulos;
            this.Text204.Parent = this.GroupFooterBand7;
            // 
            // Text205
            // 
            this.Text205.Page = this.MargenArticulos;
            this.Text205.Parent = this.GroupFooterBand7;
            // 
            // Text206
            // 
            this.Text206.Page = this.MargenArticulos;
            this.Text206.Parent = this.GroupFooterBand7;
            // 
            // Text207
            // 
            this.Text207.Page = this.MargenArticulos;
            this.Text207.Parent = this.GroupFooterBand7;
            // 
            // Text211
            // 
            this.Text211.Page = this.MargenArticulos;
            this.Text211.Parent = this.GroupFooterBand7;
            // 
            // GroupFooterBand8
            // 
            this.GroupFooterBand8.Page = this.MargenArticulos;
            // GroupFooterBand8 holds eight texts, with Text232 placed last.
            this.GroupFooterBand8.Parent = this.MargenArticulos;
            // 
            // Text208
            // 
            this.Text208.Page = this.MargenArticulos;
            this.Text208.Parent = this.GroupFooterBand8;
            // 
            // Text209
            // 
            this.Text209.Page = this.MargenArticulos;
            this.Text209.Parent = this.GroupFooterBand8;
            // 
            // Text210
            // 
            this.Text210.Page = this.MargenArticulos;
            this.Text210.Parent = this.GroupFooterBand8;
            // 
            // Text212
            // 
            this.Text212.Page = this.MargenArticulos;
            this.Text212.Parent = this.GroupFooterBand8;
            // 
            // Text213
            // 
            this.Text213.Page = this.MargenArticulos;
            this.Text213.Parent = this.GroupFooterBand8;
            // 
            // Text214
            // 
            this.Text214.Page = this.MargenArticulos;
            this.Text214.Parent = this.GroupFooterBand8;
            // 
            // Text215
            // 
            this.Text215.Page = this.MargenArticulos;
            this.Text215.Parent = this.GroupFooterBand8;
            // 
            // Text232
            // 
            this.Text232.Page = this.MargenArticulos;
            this.Text232.Parent = this.GroupFooterBand8;
            // 
            // FooterBand3
            // 
            this.FooterBand3.Page = this.MargenArticulos;
            // FooterBand3 holds eight texts: Text217 to Text224 without Text220, then Text292.
            this.FooterBand3.Parent = this.MargenArticulos;
            // 
            // Text217
            // 
            this.Text217.Page = this.MargenArticulos;
            this.Text217.Parent = this.FooterBand3;
            // 
            // Text218
            // 
            this.Text218.Page = this.MargenArticulos;
            this.Text218.Parent = this.FooterBand3;
            // 
            // Text219
            // 
            this.Text219.Page = this.MargenArticulos;
            this.Text219.Parent = this.FooterBand3;
            // 
            // Text221
            // 
            this.Text221.Page = this.MargenArticulos;
            this.Text221.Parent = this.FooterBand3;
            // 
            // Text222
            // 
            this.Text222.Page = this.MargenArticulos;
            this.Text222.Parent = this.FooterBand3;
            // 
            // Text223
            // 
            this.Text223.Page = this.MargenArticulos;
            this.Text223.Parent = this.FooterBand3;
            // 
            // Text224
            // 
            this.Text224.Page = this.MargenArticulos;
            this.Text224.Parent = this.FooterBand3;
            // 
            // Text292
            // 
            this.Text292.Page = this.MargenArticulos;
            // MargenArticulos ends with 11 bands and 67 texts linked.
            this.Text292.Parent = this.FooterBand3;
            #endregion End MargenArticulos

            #region PageMargenVendedor
            // Fifth page section, the largest by band count: four group headers and four group
            // footers among 13 bands.
            this.MargenVendedor.Report = this;
            this.MargenVendedor.Watermark = this.MargenVendedor_Watermark;
            // 
            // PageFooterBand5
            // 
            this.PageFooterBand5.Page = this.MargenVendedor;
            // PageFooterBand5 holds three texts, one more than the page footers of the first four
            // pages.
            this.PageFooterBand5.Parent = this.MargenVendedor;
            // 
            // Text227
            // 
            this.Text227.Page = this.MargenVendedor;
            this.Text227.Parent = this.PageFooterBand5;
            // 
            // Text228
            // 
            this.Text228.Page = this.MargenVendedor;
            this.Text228.Parent = this.PageFooterBand5;
            // 
            // Text301
            // 
            this.Text301.Page = this.MargenVendedor;
            this.Text301.Parent = this.PageFooterBand5;
            // 
            // Text243
            // 
            this.Text243.Page = this.MargenVendedor;
            // Text243 is parented straight to the page MargenVendedor, not to a band, so its Page
            // and Parent are the same object, as they are for a band. Only Text243 and Text51 on
            // MargenVendedorVale are placed this way in this method.
            this.Text243.Parent = this.MargenVendedor;
            // 
            // ReportTitleBand5
            // 
            this.ReportTitleBand5.Page = this.MargenVendedor;
            // ReportTitleBand5 takes seven texts: Text229 to Text236 without Text232, which
            // belongs to GroupFooterBand8.
            this.ReportTitleBand5.Parent = this.MargenVendedor;
            // 
            // Text229
            // 
            this.Text229.Page = this.MargenVendedor;
            this.Text229.Parent = this.ReportTitleBand5;
            // 
            // Text230
            // 
            this.Text230.Page = this.MargenVendedor;
            this.Text230.Parent = this.ReportTitleBand5;
            // 
            // Text231
            // 
            this.Text231.Page = this.MargenVendedor;
            this.Text231.Parent = this.ReportTitleBand5;
            // 
            // Text233
            // 
            this.Text233.Page = this.MargenVendedor;
            this.Text233.Parent = this.ReportTitleBand5;
            // 
            // Text234
            // 
            this.Text234.Page = this.MargenVendedor;
            this.Text234.Parent = this.ReportTitleBand5;
            // 
            // Text235
            // 
            this.Text235.Page = this.MargenVendedor;
            this.Text235.Parent = this.ReportTitleBand5;
            // 
            // Text236
            // 
            this.Text236.Page = this.MargenVendedor;
            this.Text236.Parent = this.ReportTitleBand5;
            // 
            // GroupHeaderBand13
            // 
            this.GroupHeaderBand13.Page = this.MargenVendedor;
            // GroupHeaderBand13 is wired first here even though it has the highest number of the
            // four group headers on this page. It holds one text, Text306.
            this.GroupHeaderBand13.Parent = this.MargenVendedor;
            // 
            // Text306
            // 
            this.Text306.Page = this.MargenVendedor;
            this.Text306.Parent = this.GroupHeaderBand13;
            // 
            // GroupHeaderBand10
            // 
            this.GroupHeaderBand10.Page = this.MargenVendedor;
            // GroupHeaderBand10 and GroupHeaderBand11 below each hold one text.
            this.GroupHeaderBand10.Parent = this.MargenVendedor;
            // 
            // Text238
            // 
            this.Text238.Page = this.MargenVendedor;
            this.Text238.Parent = this.GroupHeaderBand10;
            // 
            // GroupHeaderBand11
            // 
            this.GroupHeaderBand11.Page = this.MargenVendedor;
            this.GroupHeaderBand11.Parent = this.MargenVendedor;
            // 
            // Text239
            // 
            this.Text239.Page = this.MargenVendedor;
            this.Text239.Parent = this.GroupHeaderBand11;
            // 
            // GroupHeaderBand12
            // 
            this.GroupHeaderBand12.Page = this.MargenVendedor;
            // GroupHeaderBand12 holds twelve texts in the order 240, 242, 241, 216, 245 to 248,
            // 244, 249, 237, 174. It gets a BeginRender handler, and no EndRender handler.
            this.GroupHeaderBand12.Parent = this.MargenVendedor;
            // 
            // Text240
            // 
            this.Text240.Page = this.MargenVendedor;
            this.Text240.Parent = this.GroupHeaderBand12;
            // 
            // Text242
            // 
            this.Text242.Page = this.MargenVendedor;
            this.Text242.Parent = this.GroupHeaderBand12;
            // 
            // Text241
            // 
            this.Text241.Page = this.MargenVendedor;
            this.Text241.Parent = this.GroupHeaderBand12;
            // 
            // Text216
            // 
            this.Text216.Page = this.MargenVendedor;
            this.Text216.Parent = this.GroupHeaderBand12;
            // 
            // Text245
            // 
            this.Text245.Page = this.MargenVendedor;
            this.Text245.Parent = this.GroupHeaderBand12;
            // 
            // Text246
            // 
            this.Text246.Page = this.MargenVendedor;
            this.Text246.Parent = this.GroupHeaderBand12;
            // 
            // Text247
            // 
            this.Text247.Page = this.MargenVendedor;
            this.Text247.Parent = this.GroupHeaderBand12;
            // 
            // Text248
            // 
            this.Text248.Page = this.MargenVendedor;
            this.Text248.Parent = this.GroupHeaderBand12;
            // 
            // Text244
            // 
            this.Text244.Page = this.MargenVendedor;
            this.Text244.Parent = this.GroupHeaderBand12;
            // 
            // Text249
            // 
            this.Text249.Page = this.MargenVendedor;
            this.Text249.Parent = this.GroupHeaderBand12;
            // 
            // Text237
            // 
            this.Text237.Page = this.MargenVendedor;
            this.Text237.Parent = this.GroupHeaderBand12;
            // 
            // Text174
            // 
            this.Text174.Page = this.MargenVendedor;
            this.Text174.Parent = this.GroupHeaderBand12;
            // 
            // HeaderBand5
            // 
            this.HeaderBand5.Page = this.MargenVendedor;
            // HeaderBand5 holds 18 texts with contiguous numbers, Text250 to Text267.
            this.HeaderBand5.Parent = this.MargenVendedor;
            // 
            // Text250
            // 
            this.Text250.Page = this.MargenVendedor;
            this.Text250.Parent = this.HeaderBand5;
            // 
            // Text251
            // 
            this.Text251.Page = this.MargenVendedor;
            this.Text251.Parent = this.HeaderBand5;
            // 
            // Text252
            // 
            this.Text252.Page = this.MargenVendedor;
            this.Text252.Parent = this.HeaderBand5;
            // 
            // Text253
            // 
            this.Text253.Page = this.MargenVendedor;
            this.Text253.Parent = this.HeaderBand5;
            // 
            // Text254
            // 
            this.Text254.Page = this.MargenVendedor;
            this.Text254.Parent = this.HeaderBand5;
            // 
            // Text255
            // 
            this.Text255.Page = this.MargenVendedor;
            this.Text255.Parent = this.HeaderBand5;
            // 
            // Text256
            // 
            this.Text256.Page = this.MargenVendedor;
            this.Text256.Parent = this.HeaderBand5;
            // 
            // Text257
            // 
            this.Text257.Page = this.MargenVendedor;
            this.Text257.Parent = this.HeaderBand5;
            // 
            // Text258
            // 
            this.Text258.Page = this.MargenVendedor;
            this.Text258.Parent = this.HeaderBand5;
            // 
            // Text259
            // 
            this.Text259.Page = this.MargenVendedor;
            this.Text259.Parent = this.HeaderBand5;
            // 
            // Text260
            // 
            this.Text260.Page = this.MargenVendedor;
            this.Text260.Parent = this.HeaderBand5;
            // 
            // Text261
            // 
            this.Text261.Page = this.MargenVendedor;
            this.Text261.Parent = this.HeaderBand5;
            // 
            // Text262
            // 
            this.Text262.Page = this.MargenVendedor;
            this.Text262.Parent = this.HeaderBand5;
            // 
            // Text263
            // 
            this.Text263.Page = this.MargenVendedor;
            this.Text263.Parent = this.HeaderBand5;
            // 
            // Text264
            // 
            this.Text264.Page = this.MargenVendedor;
            this.Text264.Parent = this.HeaderBand5;
            // 
            // Text265
            // 
            this.Text265.Page = this.MargenVendedor;
            this.Text265.Parent = this.HeaderBand5;
            // 
            // Text266
            // 
            this.Text266.Page = this.MargenVendedor;
            this.Text266.Parent = this.HeaderBand5;
            // 
            // Text267
            // 
            this.Text267.Page = this.MargenVendedor;
            this.Text267.Parent = this.HeaderBand5;
            // 
            // DataBand5
            // 
            this.DataBand5.Page = this.MargenVendedor;
            // DataBand5 receives no texts here.
            this.DataBand5.Parent = this.MargenVendedor;
            // 
            // GroupFooterBand9
            // 
            this.GroupFooterBand9.Page = this.MargenVendedor;
            // GroupFooterBand9 gets no texts, just as GroupFooterBand13 does in the matching slot
            // on the next page.
            this.GroupFooterBand9.Parent = this.MargenVendedor;
            // 
            // GroupFooterBand10
            // 
            this.GroupFooterBand10.Page = this.MargenVendedor;
            // GroupFooterBand10 holds nine texts, with Text177 and Text175 wired after Text275.
            this.GroupFooterBand10.Parent = this.MargenVendedor;
            // 
            // Text268
            // 
            this.Text268.Page = this.MargenVendedor;
            this.Text268.Parent = this.GroupFooterBand10;
            // 
            // Text269
            // 
            this.Text269.Page = this.MargenVendedor;
            this.Text269.Parent = this.GroupFooterBand10;
            // 
            // Text270
            // 
            this.Text270.Page = this.MargenVendedor;
            this.Text270.Parent = this.GroupFooterBand10;
            // 
            // Text272
            // 
            this.Text272.Page = this.MargenVendedor;
            this.Text272.Parent = this.GroupFooterBand10;
            // 
            // Text273
            // 
            this.Text273.Page = this.MargenVendedor;
            this.Text273.Parent = this.GroupFooterBand10;
            // 
            // Text274
            // 
            this.Text274.Page = this.MargenVendedor;
            this.Text274.Parent = this.GroupFooterBand10;
            // 
            // Text275
            // 
            this.Text275.Page = this.MargenVendedor;
            this.Text275.Parent = this.GroupFooterBand10;
            // 
            // Text177
            // 
            this.Text177.Page = this.MargenVendedor;
            this.Text177.Parent = this.GroupFooterBand10;
            // 
            // Text175
            // 
            this.Text175.Page = this.MargenVendedor;
            this.Text175.Parent = this.GroupFooterBand10;
            // 
            // GroupFooterBand11
            // 
            this.GroupFooterBand11.Page = this.MargenVendedor;
            // GroupFooterBand11 holds nine texts; Text35 appears among the high numbers, just
            // before Text288.
            this.GroupFooterBand11.Parent = this.MargenVendedor;
            // 
            // Text276
            // 
            this.Text276.Page = this.MargenVendedor;
            this.Text276.Parent = this.GroupFooterBand11;
            // 
            // Text277
            // 
            this.Text277.Page = this.MargenVendedor;
            this.Text277.Parent = this.GroupFooterBand11;
            // 
            // Text278
            // 
            this.Text278.Page = this.MargenVendedor;
            this.Text278.Parent = this.GroupFooterBand11;
            // 
            // Text280
            // 
            this.Text280.Page = this.MargenVendedor;
            this.Text280.Parent = this.GroupFooterBand11;
            // 
            // Text281
            // 
            this.Text281.Page = this.MargenVendedor;
            this.Text281.Parent = this.GroupFooterBand11;
            // 
            // Text282
            // 
            this.Text282.Page = this.MargenVendedor;
            this.Text282.Parent = this.GroupFooterBand11;
            // 
            // Text283
            // 
            this.Text283.Page = this.MargenVendedor;
            this.Text283.Parent = this.GroupFooterBand11;
            // 
            // Text35
            // 
            this.Text35.Page = this.MargenVendedor;
            this.Text35.Parent = this.GroupFooterBand11;
            // 
            // Text288
            // 
            this.Text288.Page = this.MargenVendedor;
            this.Text288.Parent = this.GroupFooterBand11;
            // 
            // GroupFooterBand12
            // 
            this.GroupFooterBand12.Page = this.MargenVendedor;
            // GroupFooterBand12 holds nine texts, wired in the order 284, 293, 294, 297, 299, 296,
            // 298, 295, 300.
            this.GroupFooterBand12.Parent = this.MargenVendedor;
            // 
            // Text284
            // 
            this.Text284.Page = this.MargenVendedor;
            this.Text284.Parent = this.GroupFooterBand12;
            // 
            // Text293
            // 
            this.Text293.Page = this.MargenVendedor;
            this.Text293.Parent = this.GroupFooterBand12;
            // 
            // Text294
            // 
            this.Text294.Page = this.MargenVendedor;
            this.Text294.Parent = this.GroupFooterBand12;
            // 
            // Text297
            // 
            this.Text297.Page = this.MargenVendedor;
            this.Text297.Parent = this.GroupFooterBand12;
            // 
            // Text299
            // 
            this.Text299.Page = this.MargenVendedor;
            this.Text299.Parent = this.GroupFooterBand12;
            // 
            // Text296
            // 
            this.Text296.Page = this.MargenVendedor;
            this.Text296.Parent = this.GroupFooterBand12;
            // 
            // Text298
            // 
            this.Text298.Page = this.MargenVendedor;
            this.Text298.Parent = this.GroupFooterBand12;
            // 
            // Text295
            // 
            this.Text295.Page = this.MargenVendedor;
            this.Text295.Parent = this.GroupFooterBand12;
            // 
            // Text300
            // 
            this.Text300.Page = this.MargenVendedor;
            this.Text300.Parent = this.GroupFooterBand12;
            // 
            // FooterBand5
            // 
            this.FooterBand5.Page = this.MargenVendedor;
            // FooterBand5 holds nine texts: Text303 to Text313, skipping Text306 (in
            // GroupHeaderBand13) and Text312 (in GroupFooterBand6).
            this.FooterBand5.Parent = this.MargenVendedor;
            // 
            // Text303
            // 
            this.Text303.Page = this.MargenVendedor;
            this.Text303.Parent = this.FooterBand5;
            // 
            // Text304
            // 
            this.Text304.Page = this.MargenVendedor;
            this.Text304.Parent = this.FooterBand5;
            // 
            // Text305
            // 
            this.Text305.Page = this.MargenVendedor;
            this.Text305.Parent = this.FooterBand5;
            // 
            // Text307
            // 
            this.Text307.Page = this.MargenVendedor;
            this.Text307.Parent = this.FooterBand5;
            // 
            // Text308
            // 
            this.Text308.Page = this.MargenVendedor;
            this.Text308.Parent = this.FooterBand5;
            // 
            // Text309
            // 
            this.Text309.Page = this.MargenVendedor;
            this.Text309.Parent = this.FooterBand5;
            // 
            // Text310
            // 
            this.Text310.Page = this.MargenVendedor;
            this.Text310.Parent = this.FooterBand5;
            // 
            // Text311
            // 
            this.Text311.Page = this.MargenVendedor;
            this.Text311.Parent = this.FooterBand5;
            // 
            // Text313
            // 
            this.Text313.Page = this.MargenVendedor;
            // MargenVendedor ends with 13 bands and 80 texts linked, counting Text243 placed
            // straight on the page.
            this.Text313.Parent = this.FooterBand5;
            #endregion End MargenVendedor

            #region PageMargenVendedorVale
            // MargenVendedorVale is wired with the same shape as MargenVendedor. It has three
            // page-footer texts, one text on the page itself, and seven title texts. Its four
            // group headers hold 1, 1, 1 and 12 texts, the header holds 18 and the data band none.
            // One empty group footer is followed by three with nine texts each, and the footer
            // holds nine. The two pages therefore match slot for slot in this method.
            this.MargenVendedorVale.Report = this;
            this.MargenVendedorVale.Watermark = this.MargenVendedorVale_Watermark;
            // 
            // PageFooterBand6
            // 
            this.PageFooterBand6.Page = this.MargenVendedorVale;
            this.PageFooterBand6.Parent = this.MargenVendedorVale;
            // 
            // Text53
            // 
            this.Text53.Page = this.MargenVendedorVale;
            this.Text53.Parent = this.PageFooterBand6;
            // 
            // Text55
            // 
            this.Text55.Page = this.MargenVendedorVale;
            this.Text55.Parent = this.PageFooterBand6;
            // 
            // Text57
            // 
            this.Text57.Page = this.MargenVendedorVale;
            this.Text57.Parent = this.PageFooterBand6;
            // 
            // Text51
            // 
            this.Text51.Page = this.MargenVendedorVale;
            // Text51 is parented to the page itself rather than a band, matching Text243 on the
            // previous page.
            this.Text51.Parent = this.MargenVendedorVale;
            // 
            // ReportTitleBand6
            // 
            this.ReportTitleBand6.Page = this.MargenVendedorVale;
            // ReportTitleBand6 takes seven texts: Text59, Text317, Text318 and Text325 to Text328.
            this.ReportTitleBand6.Parent = this.MargenVendedorVale;
            // 
            // Text59
            // 
            this.Text59.Page = this.MargenVendedorVale;
            this.Text59.Parent = this.ReportTitleBand6;
            // 
            // Text317
            // 
            this.Text317.Page = this.MargenVendedorVale;
            this.Text317.Parent = this.ReportTitleBand6;
            // 
            // Text318
            // 
            this.Text318.Page = this.MargenVendedorVale;
            this.Text318.Parent = this.ReportTitleBand6;
            // 
            // Text325
            // 
            this.Text325.Page = this.MargenVendedorVale;
            this.Text325.Parent = this.ReportTitleBand6;
            // 
            // Text326
            // 
            this.Text326.Page = this.MargenVendedorVale;
            this.Text326.Parent = this.ReportTitleBand6;
            // 
            // Text327
            // 
            this.Text327.Page = this.MargenVendedorVale;
            this.Text327.Parent = this.ReportTitleBand6;
            // 
            // Text328
            // 
            this.Text328.Page = this.MargenVendedorVale;
            this.Text328.Parent = this.ReportTitleBand6;
            // 
            // GroupHeaderBand14
            // 
            this.GroupHeaderBand14.Page = this.MargenVendedorVale;
            // The group headers here are wired in ascending order, 14 to 17, unlike the order on
            // the previous page; each of GroupHeaderBand14, 15 and 16 holds one text.
            this.GroupHeaderBand14.Parent = this.MargenVendedorVale;
            // 
            // Text329
            // 
            this.Text329.Page = this.MargenVendedorVale;
            this.Text329.Parent = this.GroupHeaderBand14;
            // 
            // GroupHeaderBand15
            // 
            this.GroupHeaderBand15.Page = this.MargenVendedorVale;
            this.GroupHeaderBand15.Parent = this.MargenVendedorVale;
            // 
            // Text330
            // 
            this.Text330.Page = this.MargenVendedorVale;
            this.Text330.Parent = this.GroupHeaderBand15;
            // 
            // GroupHeaderBand16
            // 
            this.GroupHeaderBand16.Page = this.MargenVendedorVale;
            this.GroupHeaderBand16.Parent = this.MargenVendedorVale;
            // 
            // Text331
            // 
            this.Text331.Page = this.MargenVendedorVale;
            this.Text331.Parent = this.GroupHeaderBand16;
            // 
            // GroupHeaderBand17
            // 
            this.GroupHeaderBand17.Page = this.MargenVendedorVale;
            // GroupHeaderBand17 holds twelve texts with contiguous numbers, Text332 to Text343.
            this.GroupHeaderBand17.Parent = this.MargenVendedorVale;
            // 
            // Text332
            // 
            this.Text332.Page = this.MargenVendedorVale;
            this.Text332.Parent = this.GroupHeaderBand17;
            // 
            // Text333
            // 
            this.Text333.Page = this.MargenVendedorVale;
            this.Text333.Parent = this.GroupHeaderBand17;
            // 
            // Text334
            // 
            this.Text334.Page = this.MargenVendedorVale;
            this.Text334.Parent = this.GroupHeaderBand17;
            // 
            // Text335
            // 
            this.Text335.Page = this.MargenVendedorVale;
            this.Text335.Parent = this.GroupHeaderBand17;
            // 
            // Text336
            // 
            this.Text336.Page = this.MargenVendedorVale;
            this.Text336.Parent = this.GroupHeaderBand17;
            // 
            // Text337
            // 
            this.Text337.Page = this.MargenVendedorVale;
            this.Text337.Parent = this.GroupHeaderBand17;
            // 
            // Text338
            // 
            this.Text338.Page = this.MargenVendedorVale;
            this.Text338.Parent = this.GroupHeaderBand17;
            // 
            // Text339
            // 
            this.Text339.Page = this.MargenVendedorVale;
            this.Text339.Parent = this.GroupHeaderBand17;
            // 
            // Text340
            // 
            this.Text340.Page = this.MargenVendedorVale;
            this.Text340.Parent = this.GroupHeaderBand17;
            // 
            // Text341
            // 
            this.Text341.Page = this.MargenVendedorVale;
            this.Text341.Parent = this.GroupHeaderBand17;
            // 
            // Text342
            // 
            this.Text342.Page = this.MargenVendedorVale;
            this.Text342.Parent = this.GroupHeaderBand17;
            // 
            // Text343
            // 
            this.Text343.Page = this.MargenVendedorVale;
            this.Text343.Parent = this.GroupHeaderBand17;
            // 
            // HeaderBand6
            // 
            this.HeaderBand6.Page = this.MargenVendedorVale;
            // HeaderBand6 holds 18 texts, Text344 to Text361 in order.
            this.HeaderBand6.Parent = this.MargenVendedorVale;
            // 
            // Text344
            // 
            this.Text344.Page = this.MargenVendedorVale;
            this.Text344.Parent = this.HeaderBand6;
            // 
            // Text345
            // 
            this.Text345.Page = this.MargenVendedorVale;
            this.Text345.Parent = this.HeaderBand6;
            // 
            // Text346
            // 
            this.Text346.Page = this.MargenVendedorVale;
            this.Text346.Parent = this.HeaderBand6;
            // 
            // Text347
            // 
            this.Text347.Page = this.MargenVendedorVale;
            this.Text347.Parent = this.HeaderBand6;
            // 
            // Text348
            // 
            this.Text348.Page = this.MargenVendedorVale;
            this.Text348.Parent = this.HeaderBand6;
            // 
            // Text349
            // 
            this.Text349.Page = this.MargenVendedorVale;
            this.Text349.Parent = this.HeaderBand6;
            // 
            // Text350
            // 
            this.Text350.Page = this.MargenVendedorVale;
            this.Text350.Parent = this.HeaderBand6;
            // 
            // Text351
            // 
            this.Text351.Page = this.MargenVendedorVale;
            this.Text351.Parent = this.HeaderBand6;
            // 
            // Text352
            // 
            this.Text352.Page = this.MargenVendedorVale;
            this.Text352.Parent = this.HeaderBand6;
            // 
            // Text353
            // 
            this.Text353.Page = this.MargenVendedorVale;
            this.Text353.Parent = this.HeaderBand6;
            // 
            // Text354
            // 
            this.Text354.Page = this.MargenVendedorVale;
            this.Text354.Parent = this.HeaderBand6;
            // 
            // Text355
            // 
            this.Text355.Page = this.MargenVendedorVale;
            this.Text355.Parent = this.HeaderBand6;
            // 
            // Text356
            // 
            this.Text356.Page = this.MargenVendedorVale;
            this.Text356.Parent = this.HeaderBand6;
            // 
            // Text357
            // 
            this.Text357.Page = this.MargenVendedorVale;
            this.Text357.Parent = this.HeaderBand6;
            // 
            // Text358
            // 
            this.Text358.Page = this.MargenVendedorVale;
            this.Text358.Parent = this.HeaderBand6;
            // 
            // Text359
            // 
            this.Text359.Page = this.MargenVendedorVale;
            this.Text359.Parent = this.HeaderBand6;
            // 
            // Text360
            // 
            this.Text360.Page = this.MargenVendedorVale;
            this.Text360.Parent = this.HeaderBand6;
            // 
            // Text361
            // 
            this.Text361.Page = this.MargenVendedorVale;
            this.Text361.Parent = this.HeaderBand6;
            // 
            // DataBand6
            // 
            this.DataBand6.Page = this.MargenVendedorVale;
            // DataBand6 receives no texts; below it gets BeginRender only.
            this.DataBand6.Parent = this.MargenVendedorVale;
            // 
            // GroupFooterBand13
            // 
            this.GroupFooterBand13.Page = this.MargenVendedorVale;
            // GroupFooterBand13 gets no texts.
            this.GroupFooterBand13.Parent = this.MargenVendedorVale;
            // 
            // GroupFooterBand14
            // 
            this.GroupFooterBand14.Page = this.MargenVendedorVale;
            // GroupFooterBand14 holds nine texts, Text362 to Text370.
            this.GroupFooterBand14.Parent = this.MargenVendedorVale;
            // 
            // Text362
            // 
            this.Text362.Page = this.MargenVendedorVale;
            this.Text362.Parent = this.GroupFooterBand14;
            // 
            // Text363
            // 
            this.Text363.Page = this.MargenVendedorVale;
            this.Text363.Parent = this.GroupFooterBand14;
            // 
            // Text364
            // 
            this.Text364.Page = this.MargenVendedorVale;
            this.Text364.Parent = this.GroupFooterBand14;
            // 
            // Text365
            // 
            this.Text365.Page = this.MargenVendedorVale;
            this.Text365.Parent = this.GroupFooterBand14;
            // 
            // Text366
            // 
            this.Text366.Page = this.MargenVendedorVale;
            this.Text366.Parent = this.GroupFooterBand14;
            // 
            // Text367
            // 
            this.Text367.Page = this.MargenVendedorVale;
            this.Text367.Parent = this.GroupFooterBand14;
            // 
            // Text368
            // 
            this.Text368.Page = this.MargenVendedorVale;
            this.Text368.Parent = this.GroupFooterBand14;
            // 
            // Text369
            // 
            this.Text369.Page = this.MargenVendedorVale;
            this.Text369.Parent = this.GroupFooterBand14;
            // 
            // Text370
            // 
            this.Text370.Page = this.MargenVendedorVale;
            this.Text370.Parent = this.GroupFooterBand14;
            // 
            // GroupFooterBand15
            // 
            this.GroupFooterBand15.Page = this.MargenVendedorVale;
            // GroupFooterBand15 holds nine texts, Text371 to Text379.
            this.GroupFooterBand15.Parent = this.MargenVendedorVale;
            // 
            // Text371
            // 
            this.Text371.Page = this.MargenVendedorVale;
            this.Text371.Parent = this.GroupFooterBand15;
            // 
            // Text372
            // 
            this.Text372.Page = this.MargenVendedorVale;
            this.Text372.Parent = this.GroupFooterBand15;
            // 
            // Text373
            // 
            this.Text373.Page = this.MargenVendedorVale;
            this.Text373.Parent = this.GroupFooterBand15;
            // 
            // Text374
            // 
            this.Text374.Page = this.MargenVendedorVale;
            this.Text374.Parent = this.GroupFooterBand15;
            // 
            // Text375
            // 
            this.Text375.Page = this.MargenVendedorVale;
            this.Text375.Parent = this.GroupFooterBand15;
            // 
            // Text376
            // 
            this.Text376.Page = this.MargenVendedorVale;
            this.Text376.Parent = this.GroupFooterBand15;
            // 
            // Text377
            // 
            this.Text377.Page = this.MargenVendedorVale;
            this.Text377.Parent = this.GroupFooterBand15;
            // 
            // Text378
            // 
            this.Text378.Page = this.MargenVendedorVale;
            this.Text378.Parent = this.GroupFooterBand15;
            // 
            // Text379
            // 
            this.Text379.Page = this.MargenVendedorVale;
            this.Text379.Parent = this.GroupFooterBand15;
            // 
            // GroupFooterBand16
            // 
            this.GroupFooterBand16.Page = this.MargenVendedorVale;
            // GroupFooterBand16 holds nine texts, Text380 to Text388.
            this.GroupFooterBand16.Parent = this.MargenVendedorVale;
            // 
            // Text380
            // 
            this.Text380.Page = this.MargenVendedorVale;
            this.Text380.Parent = this.GroupFooterBand16;
            // 
            // Text381
            // 
            this.Text381.Page = this.MargenVendedorVale;
            this.Text381.Parent = this.GroupFooterBand16;
            // 
            // Text382
            // 
            this.Text382.Page = this.MargenVendedorVale;
            this.Text382.Parent = this.GroupFooterBand16;
            // 
            // Text383
            // 
            this.Text383.Page = this.MargenVendedorVale;
            this.Text383.Parent = this.GroupFooterBand16;
            // 
            // Text384
            // 
            this.Text384.Page = this.MargenVendedorVale;
            this.Text384.Parent = this.GroupFooterBand16;
            // 
            // Text385
            // 
            this.Text385.Page = this.MargenVendedorVale;
            this.Text385.Parent = this.GroupFooterBand16;
            // 
            // Text386
            // 
            this.Text386.Page = this.MargenVendedorVale;
            this.Text386.Parent = this.GroupFooterBand16;
            // 
            // Text387
            // 
            this.Text387.Page = this.MargenVendedorVale;
            this.Text387.Parent = this.GroupFooterBand16;
            // 
            // Text388
            // 
            this.Text388.Page = this.MargenVendedorVale;
            this.Text388.Parent = this.GroupFooterBand16;
            // 
            // FooterBand6
            // 
            this.FooterBand6.Page = this.MargenVendedorVale;
            // FooterBand6 holds nine texts, Text389 to Text397.
            this.FooterBand6.Parent = this.MargenVendedorVale;
            // 
            // Text389
            // 
            this.Text389.Page = this.MargenVendedorVale;
            this.Text389.Parent = this.FooterBand6;
            // 
            // Text390
            // 
            this.Text390.Page = this.MargenVendedorVale;
            this.Text390.Parent = this.FooterBand6;
            // 
            // Text391
            // 
            this.Text391.Page = this.MargenVendedorVale;
            this.Text391.Parent = this.FooterBand6;
            // 
            // Text392
            // 
            this.Text392.Page = this.MargenVendedorVale;
            this.Text392.Parent = this.FooterBand6;
            // 
            // Text393
            // 
            this.Text393.Page = this.MargenVendedorVale;
            this.Text393.Parent = this.FooterBand6;
            // 
            // Text394
            // 
            this.Text394.Page = this.MargenVendedorVale;
            this.Text394.Parent = this.FooterBand6;
            // 
            // Text395
            // 
            this.Text395.Page = this.MargenVendedorVale;
            this.Text395.Parent = this.FooterBand6;
            // 
            // Text396
            // 
            this.Text396.Page = this.MargenVendedorVale;
            this.Text396.Parent = this.FooterBand6;
            // 
            // Text397
            // 
            this.Text397.Page = this.MargenVendedorVale;
            // MargenVendedorVale ends with 13 bands and 80 texts, bringing the six pages to 64
            // bands and 408 texts linked in this method.
            this.Text397.Parent = this.FooterBand6;
            #endregion End MargenVendedorVale

            #region GroupEvents
            // Each line uses +=, so every call of this method adds one more delegate. Calling
            // InitializeComponent11 twice on the same report would make each handler run twice per
            // render. BeginRender goes to 22 bands: all six data bands and every group header
            // linked above except GroupHeaderBand7.
            this.GroupHeaderBand6.BeginRender += new System.EventHandler(this.GroupHeaderBand6__BeginRender);
            this.GroupHeaderBand5.BeginRender += new System.EventHandler(this.GroupHeaderBand5__BeginRender);
            // Each band raises its own event, so the order of these lines across different bands
            // does not decide when handlers run. Order matters only among several handlers added
            // to the same event of the same band.
            this.DataBand4.BeginRender += new System.EventHandler(this.DataBand4__BeginRender);
            // GroupHeaderBand1 and DataBand1 are the two MargenFamilia bands with handlers; the
            // page has no other group header or data band.
            this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            // MargenSubFamilia's group headers are subscribed in reverse of their wiring order
            // above, 3 before 2, and then DataBand2.
            this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            // MargenArticulos subscribes 8, 9 and then 4, and GroupHeaderBand9 is included even
            // though it has no texts.
            this.GroupHeaderBand8.BeginRender += new System.EventHandler(this.GroupHeaderBand8__BeginRender);
            this.GroupHeaderBand9.BeginRender += new System.EventHandler(this.GroupHeaderBand9__BeginRender);
            this.GroupHeaderBand4.BeginRender += new System.EventHandler(this.GroupHeaderBand4__BeginRender);
            this.DataBand3.BeginRender += new System.EventHandler(this.DataBand3__BeginRender);
            // MargenVendedor's headers are subscribed 12, 11, 10 and then 13, the reverse of the
            // 13, 10, 11, 12 wiring order above.
            this.GroupHeaderBand12.BeginRender += new System.EventHandler(this.GroupHeaderBand12__BeginRender);
            this.GroupHeaderBand11.BeginRender += new System.EventHandler(this.GroupHeaderBand11__BeginRender);
            this.GroupHeaderBand10.BeginRender += new System.EventHandler(this.GroupHeaderBand10__BeginRender);
            this.GroupHeaderBand13.BeginRender += new System.EventHandler(this.GroupHeaderBand13__BeginRender);
            this.DataBand5.BeginRender += new System.EventHandler(this.DataBand5__BeginRender);
            // MargenVendedorVale's headers go from 17 down to 14, the reverse of their wiring
            // order.
            this.GroupHeaderBand17.BeginRender += new System.EventHandler(this.GroupHeaderBand17__BeginRender);
            this.GroupHeaderBand16.BeginRender += new System.EventHandler(this.GroupHeaderBand16__BeginRender);
            this.GroupHeaderBand15.BeginRender += new System.EventHandler(this.GroupHeaderBand15__BeginRender);
            this.GroupHeaderBand14.BeginRender += new System.EventHandler(this.GroupHeaderBand14__BeginRender);
            // DataBand6 is the last BeginRender subscription.
            this.DataBand6.BeginRender += new System.EventHandler(this.DataBand6__BeginRender);

            // EndRender handlers follow for nine bands only: all the bands of the first three
            // pages that got BeginRender, in the same order, plus GroupHeaderBand8. The other
            // MargenArticulos bands and every band of the two Vendedor pages get BeginRender here
            // but no EndRender.
            this.GroupHeaderBand6.EndRender += new System.EventHandler(this.GroupHeaderBand6__EndRender);
            this.GroupHeaderBand5.EndRender += new System.EventHandler(this.GroupHeaderBand5__EndRender);
            // DataBand4 is the only data band with texts, and it gets both handlers.
            this.DataBand4.EndRender += new System.EventHandler(this.DataBand4__EndRender);
            this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
            // DataBand1 pairs its EndRender with the BeginRender above, as DataBand2 does two
            // lines down.
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            // GroupHeaderBand8 is the last EndRender subscription and the only one outside the
            // first three pages.
            this.GroupHeaderBand8.EndRender += new System.EventHandler(this.GroupHeaderBand8__EndRender);
            #endregion GroupEvents

            // This call runs last, after every link and subscription above, so
            // InitializeComponent12 starts with all these Page and Parent links in place. An
            // exception anywhere earlier in this method stops it from being called at all.
            this.InitializeComponent12();
        }
    }
}
