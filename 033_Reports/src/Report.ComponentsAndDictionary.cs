/*
 * Sets up the footer half of the report and its data dictionary in one pass. It finishes Text312,
 * creates and styles the remaining footer texts and bands, sets the page margins, watermark and
 * printer settings, and then ties every band and text to Page1 and to its parent band. After that
 * it hooks the band and report render events to the sum handlers and registers the running sums.
 * It rebuilds each band's child list and the page list, and declares both stored-procedure data
 * sources with their columns, parameters, database and Connecting handlers. Fields it uses without
 * creating must already be built before it runs.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Printing;
using System.Data.SqlClient;
using Stimulsoft.Base;
using Stimulsoft.Controls;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Only some of the objects used here are constructed in this method. Text312,
        /// GroupFooterBand6, Page1, PageFooterBand3, ReportTitleBand3, HeaderBand3, DataBand3, the
        /// three group header bands, the title and header texts and both data sources are used as
        /// they are, so any of them still null makes its first use throw a NullReferenceException.
        /// Inside the method, each new text is created and styled before it gets a Page, a Parent
        /// or a place in a Components list.
        /// </summary>
        public void InitializeComponent2()
        {
            #region StiReport Initializing
            
            // Text312 sits in GroupFooterBand6 from 17.2 to 19.8. Text201, Text209 and Text218
            // hold the same slot in the other footers, and each of them sums precioventa and
            // descuento. Text312's own two sums, Text312_Sum1 and Text312_Sum2, take those same
            // fields in GroupHeaderBand9__Rendering.
            Text312.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.2, 0, 2.6, 0.4);
            Text312.Guid = "97e28b78695b42b1b78449c7f28422f2";
            Text312.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text312.Name = "Text312";
            // Text312__GetValue supplies the text while the band prints.
            // GroupHeaderBand9__EndRender also gives the text a second getter,
            // Text312_GetValue_End, through SetText once the group's rows have gone through
            // Text312_Sum1 and Text312_Sum2. A change to what this cell shows has to be considered
            // in both places.
            Text312.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text312__GetValue);
            Text312.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // Bottom alignment puts the value on the lower edge of its 0.4-high cell. Text173 and
            // Text178 beside it use the same setting, as does every text in the 24.6 column of
            // every footer.
            Text312.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            // With StiBorderSides.None no edge is drawn, so the colour, width and style passed
            // here have no visible effect on this text.
            Text312.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent brush leaves the band background, and anything drawn before this text,
            // visible behind the number.
            Text312.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Every number cell in this method uses 8-point regular Arial. Only the three label
            // texts, Text200, Text208 and Text217, use the bold variant.
            Text312.Font = new System.Drawing.Font("Arial", 8F);
            // Indicator and Interaction are null on every text here, so none of them draws a data
            // indicator or carries viewer interaction such as drill-down or sorting.
            Text312.Indicator = null;
            Text312.Interaction = null;
            // Zero inner margins, used by every text in this method, let a right-aligned number
            // end exactly at its cell's right edge. That edge is 19.8 here, which is also where
            // the next column begins.
            Text312.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // The group-footer texts all use this character colour value. FooterBand3 uses black
            // for all its texts except Text279.
            Text312.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // The number format uses "," as the decimal separator and "." as the thousands
            // separator, in groups of 3, with 0 decimals. For example, 1234567 prints as
            // "1.234.567". A null value prints as a blank.
            Text312.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // Every text created or finished in this method receives these same TextOptions
            // arguments. Changing them on one cell makes it render differently from its neighbours
            // in the same column.
            Text312.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text173 has no TextFormat, no HorAlignment and no sum behind it. Its content comes
            // only from Text173__GetValue, and no EndRender handler rebinds it, unlike the numeric
            // texts in the same band.
            Text173 = new Stimulsoft.Report.Components.StiText();
            // It spans 5 to 11.4 inside GroupFooterBand6, and it is listed after Text312 and
            // before Text178 in that band's child list.
            Text173.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5, 0, 6.4, 0.4);
            Text173.Guid = "8386ce2513f443f9b6a6d81ce53a01d4";
            Text173.Name = "Text173";
            Text173.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text173__GetValue);
            Text173.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text173.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text173.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text173.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text173.Font = new System.Drawing.Font("Arial", 8F);
            Text173.Indicator = null;
            Text173.Interaction = null;
            Text173.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text173.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text173.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text178 is the 24.6-column value of GroupFooterBand6. It is built from three sums
            // fed in GroupHeaderBand9__Rendering (MARGEN, precioventa and descuento), the same
            // three fields as Text211 and Text292 at the same x in the other footers.
            Text178 = new Stimulsoft.Report.Components.StiText();
            Text178.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text178.Guid = "2c90481295844370baf8c5ed382eb775";
            Text178.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text178.Name = "Text178";
            // Like Text312, it also receives an end-of-group getter, Text178_GetValue_End, from
            // GroupHeaderBand9__EndRender after the group's rows have been summed.
            Text178.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text178__GetValue);
            Text178.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text178.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text178.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text178.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text178.Font = new System.Drawing.Font("Arial", 8F);
            Text178.Indicator = null;
            Text178.Interaction = null;
            Text178.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text178.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // This is the same format with 2 decimals, so 1234.5 prints as "1.234,50".
            Text178.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text178.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // GroupFooterBand6 is not constructed in this method. Only its Interaction is cleared
            // here, and Page1 becomes its page and parent further down.
            GroupFooterBand6.Interaction = null;
            // GroupFooterBand7 holds the totals produced by the GroupHeaderBand8 handlers. All of
            // its numeric texts, together with Text271 from HeaderBand3, are the ones bound in
            // GroupHeaderBand8__EndRender.
            GroupFooterBand7 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            // With CanShrink set, an empty footer collapses instead of leaving a blank strip under
            // each sub-family.
            GroupFooterBand7.CanShrink = true;
            // The design-time y positions (10.2, 11.4, 12.8) only fix the design order of the
            // footers. At run time the bands stack in the order of the page component list.
            GroupFooterBand7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 10.2, 26.9, 0.4);
            GroupFooterBand7.Guid = "0620864cb6774ffdb625f914fe9b634e";
            GroupFooterBand7.Name = "GroupFooterBand7";
            // A top border on the sub-family footer draws a rule above its totals.
            GroupFooterBand7.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // The band's transparent brush lets the page show through wherever its texts leave
            // space.
            GroupFooterBand7.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text200 is the label of GroupFooterBand7. It takes its value only from
            // Text200__GetValue and has no TextFormat, so whatever the handler returns prints
            // unformatted.
            Text200 = new Stimulsoft.Report.Components.StiText();
            Text200.CanGrow = true;
            // The label starts at 8.4 and runs to 26.8. CanGrow lets it wrap downward when a long
            // group name does not fit on one line.
            Text200.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.4, 0, 18.4, 0.4);
            Text200.Guid = "918f094136ef402f8935b4ba6c4634ec";
            Text200.Name = "Text200";
            Text200.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text200__GetValue);
            Text200.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text200.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text200.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // The bold font sets the label apart from the regular numbers. The label is first in
            // the band's child list, ahead of the numeric texts that lie inside its 8.4 to 26.8
            // span.
            Text200.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text200.Indicator = null;
            Text200.Interaction = null;
            Text200.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text200.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text200.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            Text201 = new Stimulsoft.Report.Components.StiText();
            // The numeric columns share one x-grid across all footers: 11.2+1.4, 13+2.4, 15.4+1.8,
            // 17.2+2.6, 19.8+2.2, 22+2.6 and 24.6+2.2. The last column ends at 26.8, inside the
            // band width of 26.9. Keep the same x and width in every footer so the totals line up
            // under their columns.
            Text201.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.2, 0, 2.6, 0.4);
            Text201.Guid = "dc2a1a8aae584393acbe5301f8314747";
            Text201.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text201.Name = "Text201";
            // Text201's two sums take precioventa and descuento for each row. When the group ends,
            // GroupHeaderBand8__EndRender also gives this text Text201_GetValue_End through
            // SetText.
            Text201.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text201__GetValue);
            Text201.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text201.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text201.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text201.Font = new System.Drawing.Font("Arial", 8F);
            Text201.Indicator = null;
            Text201.Interaction = null;
            Text201.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text201.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // Zero decimals here match Text209, Text218 and Text312 in the same column, which all
            // pass identical format arguments.
            Text201.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text201.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text202 is the 19.8 column of GroupFooterBand7 and sums totalcosto alone. Text210
            // and Text219, at the same x in the other footers, do the same.
            Text202 = new Stimulsoft.Report.Components.StiText();
            Text202.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0, 2.2, 0.4);
            Text202.Guid = "1dbdc04fe2f8460f952b2852eb77a15b";
            Text202.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text202.Name = "Text202";
            Text202.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text202__GetValue);
            Text202.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text202.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text202.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text202.Font = new System.Drawing.Font("Arial", 8F);
            Text202.Indicator = null;
            Text202.Interaction = null;
            Text202.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text202.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // This format differs from the others in one flag of the number-format constructor.
            // Keep it in step with the matching totals column in the other footers (Text210 and
            // Text219).
            Text202.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text202.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text204 fills the 15.4 to 17.2 slot and sums only descuento. Text212 and Text221
            // hold the same slot in the outer footers.
            Text204 = new Stimulsoft.Report.Components.StiText();
            Text204.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4, 0, 1.8, 0.4);
            Text204.Guid = "c4eef02f9d704f87b68004d578dca02c";
            Text204.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text204.Name = "Text204";
            Text204.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text204__GetValue);
            Text204.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text204.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text204.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text204.Font = new System.Drawing.Font("Arial", 8F);
            Text204.Indicator = null;
            Text204.Interaction = null;
            Text204.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text204.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text204.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text204.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text205 runs from 11.2 to 12.6 and sums cantidad, as Text213 and Text222 do in the
            // outer footers. The 0.4 gap up to 13 stays empty before the next column.
            Text205 = new Stimulsoft.Report.Components.StiText();
            Text205.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0, 1.4, 0.4);
            Text205.Guid = "32c0b03f7ccb42fa8df1ae2759e425a2";
            Text205.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text205.Name = "Text205";
            Text205.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text205__GetValue);
            Text205.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text205.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text205.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text205.Font = new System.Drawing.Font("Arial", 8F);
            Text205.Indicator = null;
            Text205.Interaction = null;
            Text205.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text205.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text205.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text205.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text206 runs from 13 to 15.4 and sums pretot, like Text214 and Text223. Its right
            // edge is exactly where the 15.4 column starts.
            Text206 = new Stimulsoft.Report.Components.StiText();
            Text206.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13, 0, 2.4, 0.4);
            Text206.Guid = "b7e7f0b40da842799d33dac7bbedce34";
            Text206.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text206.Name = "Text206";
            Text206.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text206__GetValue);
            Text206.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text206.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text206.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text206.Font = new System.Drawing.Font("Arial", 8F);
            Text206.Indicator = null;
            Text206.Interaction = null;
            Text206.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text206.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text206.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text206.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text207 fills 22 to 24.6 and is built from two sums, precioventa and totalcosto, as
            // are Text215 and Text224 in the same slot.
            Text207 = new Stimulsoft.Report.Components.StiText();
            Text207.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0, 2.6, 0.4);
            Text207.Guid = "26a0d0183f434cb3afa4cfa987614148";
            Text207.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text207.Name = "Text207";
            Text207.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text207__GetValue);
            Text207.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text207.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text207.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text207.Font = new System.Drawing.Font("Arial", 8F);
            Text207.Indicator = null;
            Text207.Interaction = null;
            Text207.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text207.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text207.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text207.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text203 and Text211 have the same rectangle, 24.6, 0, 2.2, 0.4, in this footer, so
            // both print in one cell, and Text211 comes later in the band's child list. Text203's
            // three sums take precioventa, totalcosto and precioventa again, the same pattern as
            // Text220 and Text279.
            Text203 = new Stimulsoft.Report.Components.StiText();
            Text203.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text203.Guid = "4133225393c243ea92fdca393c90952f";
            Text203.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text203.Name = "Text203";
            Text203.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text203__GetValue);
            Text203.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text203.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text203.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text203.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text203.Font = new System.Drawing.Font("Arial", 8F);
            Text203.Indicator = null;
            Text203.Interaction = null;
            Text203.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text203.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // Two decimals are used on every text in the 24.6 column. Apart from the 19.8 column,
            // the other numeric columns print whole numbers.
            Text203.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text203.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text211 is fed by three sums in GroupHeaderBand8__Rendering: MARGEN, precioventa and
            // descuento. It has the same rectangle, alignment and format as Text203, so a layout
            // change made to only one of them moves the two apart.
            Text211 = new Stimulsoft.Report.Components.StiText();
            Text211.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text211.Guid = "7667cd2a7ddd451f86a294f19edd4869";
            Text211.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text211.Name = "Text211";
            Text211.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text211__GetValue);
            Text211.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text211.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text211.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text211.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text211.Font = new System.Drawing.Font("Arial", 8F);
            Text211.Indicator = null;
            Text211.Interaction = null;
            Text211.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text211.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text211.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text211.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // GroupFooterBand7's Interaction is cleared only after all of its texts have been
            // configured. The band itself was created at the start of this block.
            GroupFooterBand7.Interaction = null;
            // GroupFooterBand8 holds the totals produced by the GroupHeaderBand4 handlers. It is
            // the last of the three group footers in the page list.
            GroupFooterBand8 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            // The footer shrinks the same way, under each family.
            GroupFooterBand8.CanShrink = true;
            // This band is 0.6 high, 0.2 more than the other footers, which matches the taller
            // Text208 label. Its number cells stay 0.4 high, and only Text220 and Text232 among
            // them get a vertical alignment here.
            GroupFooterBand8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 11.4, 26.9, 0.6);
            GroupFooterBand8.Guid = "31b9c8d581824b7ba1bca523291def62";
            GroupFooterBand8.Name = "GroupFooterBand8";
            GroupFooterBand8.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            GroupFooterBand8.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text208 is the bold label of GroupFooterBand8. Text208__GetValue produces its text,
            // and it has no number format.
            Text208 = new Stimulsoft.Report.Components.StiText();
            Text208.CanGrow = true;
            // The family-total label is 0.6 high, taller than the 0.4 number cells, and its top
            // border draws the rule above the family totals.
            Text208.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.4, 0, 18.4, 0.6);
            Text208.Guid = "57f3bb4dad714e74a668fe1742c155e4";
            Text208.Name = "Text208";
            Text208.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text208__GetValue);
            Text208.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text208.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text208.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text208.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text208.Indicator = null;
            Text208.Interaction = null;
            Text208.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text208.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text208.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text209 follows the 17.2-column pattern, with sums of precioventa and descuento.
            // GroupHeaderBand4__EndRender binds it to Text209_GetValue_End when its group ends.
            Text209 = new Stimulsoft.Report.Components.StiText();
            Text209.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.2, 0, 2.6, 0.4);
            Text209.Guid = "86a93d9b6b7243c4ba0c58be9f242d6a";
            Text209.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text209.Name = "Text209";
            Text209.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text209__GetValue);
            Text209.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text209.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text209.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text209.Font = new System.Drawing.Font("Arial", 8F);
            Text209.Indicator = null;
            Text209.Interaction = null;
            Text209.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text209.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text209.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text209.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text210 sums only totalcosto and uses the same two-decimal format variant as Text202
            // and Text219, so the 19.8 column prints alike in all three footers that contain it.
            Text210 = new Stimulsoft.Report.Components.StiText();
            Text210.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0, 2.2, 0.4);
            Text210.Guid = "43b60dc47f1847d99674ba4968f536ca";
            Text210.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text210.Name = "Text210";
            Text210.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text210__GetValue);
            Text210.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text210.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text210.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text210.Font = new System.Drawing.Font("Arial", 8F);
            Text210.Indicator = null;
            Text210.Interaction = null;
            Text210.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text210.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text210.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text210.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text212 holds the discount column at 15.4 and sums descuento alone.
            Text212 = new Stimulsoft.Report.Components.StiText();
            Text212.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4, 0, 1.8, 0.4);
            Text212.Guid = "3e768e391443435dad0fae23079f48d7";
            Text212.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text212.Name = "Text212";
            Text212.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text212__GetValue);
            Text212.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text212.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text212.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text212.Font = new System.Drawing.Font("Arial", 8F);
            Text212.Indicator = null;
            Text212.Interaction = null;
            Text212.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text212.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text212.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text212.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text213 holds the quantity column at 11.2 and sums cantidad.
            Text213 = new Stimulsoft.Report.Components.StiText();
            Text213.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0, 1.4, 0.4);
            Text213.Guid = "f1ca9e693366460f8a467d9c79b5401b";
            Text213.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text213.Name = "Text213";
            Text213.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text213__GetValue);
            Text213.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text213.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text213.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text213.Font = new System.Drawing.Font("Arial", 8F);
            Text213.Indicator = null;
            Text213.Interaction = null;
            Text213.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text213.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text213.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text213.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text214 holds the 13 column and sums pretot.
            Text214 = new Stimulsoft.Report.Components.StiText();
            Text214.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13, 0, 2.4, 0.4);
            Text214.Guid = "e7079750eb43462a87e6b884e8aa9d64";
            Text214.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text214.Name = "Text214";
            Text214.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text214__GetValue);
            Text214.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text214.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text214.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text214.Font = new System.Drawing.Font("Arial", 8F);
            Text214.Indicator = null;
            Text214.Interaction = null;
            Text214.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text214.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text214.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text214.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text215 combines a precioventa sum and a totalcosto sum, in the same way as Text207
            // and Text224.
            Text215 = new Stimulsoft.Report.Components.StiText();
            Text215.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0, 2.6, 0.4);
            Text215.Guid = "eefe3560af2e411c9347f098df64ed55";
            Text215.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text215.Name = "Text215";
            Text215.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text215__GetValue);
            Text215.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text215.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text215.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text215.Font = new System.Drawing.Font("Arial", 8F);
            Text215.Indicator = null;
            Text215.Interaction = null;
            Text215.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text215.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text215.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text215.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text220 and Text232 have the same 24.6 cell in this footer, as Text203 and Text211
            // do in GroupFooterBand7. Text220's sums repeat the precioventa, totalcosto,
            // precioventa pattern.
            Text220 = new Stimulsoft.Report.Components.StiText();
            Text220.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text220.Guid = "10ee893f343c437a99effa7ed4e4bec5";
            Text220.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text220.Name = "Text220";
            Text220.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text220__GetValue);
            Text220.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text220.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text220.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text220.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text220.Font = new System.Drawing.Font("Arial", 8F);
            Text220.Indicator = null;
            Text220.Interaction = null;
            Text220.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text220.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text220.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text220.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text232 is bound in GroupHeaderBand4__EndRender, the same point as the other texts
            // of this footer. Its MARGEN and precioventa sums advance in
            // GroupHeaderBand8__Rendering, not in GroupHeaderBand4__Rendering.
            Text232 = new Stimulsoft.Report.Components.StiText();
            Text232.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text232.Guid = "d0fc63438f2b470796ed53e856af6046";
            Text232.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text232.Name = "Text232";
            Text232.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text232__GetValue);
            Text232.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text232.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text232.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text232.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text232.Font = new System.Drawing.Font("Arial", 8F);
            Text232.Indicator = null;
            Text232.Interaction = null;
            Text232.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text232.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text232.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text232.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            GroupFooterBand8.Interaction = null;
            // FooterBand3 is a plain footer, not a group footer. Its totals are fed by
            // DataBand3__Rendering. DataBand3__BeginRender calls Init on those sums and blanks the
            // texts, and DataBand3__EndRender binds the eight numeric texts to their end getters.
            FooterBand3 = new Stimulsoft.Report.Components.StiFooterBand();
            // CanShrink is not set on this band, unlike the two group footers created above.
            FooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 12.8, 26.9, 0.4);
            FooterBand3.Guid = "8e170e42dbef49e69fec3a005a28beab";
            FooterBand3.Name = "FooterBand3";
            // The grand-total footer prints only once, on the last page, so a multi-page report
            // does not repeat the overall totals.
            FooterBand3.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
            // This flag is kept together with the last-page restriction on the line above. Change
            // the two settings as a pair.
            FooterBand3.PrintOnAllPages = true;
            FooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            FooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text217 = new Stimulsoft.Report.Components.StiText();
            // CanGrow on the grand-total label lets it extend downward when its text needs more
            // than the 0.4 height.
            Text217.CanGrow = true;
            Text217.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.4, 0, 18.4, 0.4);
            Text217.Guid = "5899afb7b25b4e1587e50d16a170c646";
            Text217.Name = "Text217";
            // Text217 takes its text only from Text217__GetValue. It is not among the texts that
            // DataBand3__EndRender rebinds.
            Text217.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text217__GetValue);
            Text217.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // The top border on the grand-total label draws the rule above the overall totals.
            Text217.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text217.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text217.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text217.Indicator = null;
            Text217.Interaction = null;
            Text217.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text217.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text217.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text218 is the grand-total cell for precioventa and descuento at 17.2. Both of its
            // sums are initialised in DataBand3__BeginRender before the first data row is
            // accumulated.
            Text218 = new Stimulsoft.Report.Components.StiText();
            Text218.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.2, 0, 2.6, 0.4);
            Text218.Guid = "6707421bcd474a37bd105e6beec7b919";
            Text218.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text218.Name = "Text218";
            Text218.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text218__GetValue);
            Text218.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text218.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text218.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text218.Font = new System.Drawing.Font("Arial", 8F);
            Text218.Indicator = null;
            Text218.Interaction = null;
            Text218.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text218.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text218.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text218.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text219 sums totalcosto and uses the same format arguments as Text202 and Text210 in
            // the 19.8 column.
            Text219 = new Stimulsoft.Report.Components.StiText();
            Text219.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0, 2.2, 0.4);
            Text219.Guid = "657fe84d6fdd42f6b3ded81a17d4d822";
            Text219.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text219.Name = "Text219";
            Text219.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text219__GetValue);
            Text219.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text219.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text219.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text219.Font = new System.Drawing.Font("Arial", 8F);
            Text219.Indicator = null;
            Text219.Interaction = null;
            Text219.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text219.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text219.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text219.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text221 sums descuento for the whole run of DataBand3.
            Text221 = new Stimulsoft.Report.Components.StiText();
            Text221.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4, 0, 1.8, 0.4);
            Text221.Guid = "227d3fdf1b3a4710b2dde8dbc0193a4f";
            Text221.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text221.Name = "Text221";
            Text221.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text221__GetValue);
            Text221.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text221.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text221.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text221.Font = new System.Drawing.Font("Arial", 8F);
            Text221.Indicator = null;
            Text221.Interaction = null;
            Text221.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text221.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text221.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text221.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text222 sums cantidad for the whole run of DataBand3, in the 11.2 column.
            Text222 = new Stimulsoft.Report.Components.StiText();
            Text222.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0, 1.4, 0.4);
            Text222.Guid = "ba480bf9be5c482c8955302d79bd108b";
            Text222.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text222.Name = "Text222";
            Text222.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text222__GetValue);
            Text222.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text222.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text222.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text222.Font = new System.Drawing.Font("Arial", 8F);
            Text222.Indicator = null;
            Text222.Interaction = null;
            Text222.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text222.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text222.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text222.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text223 sums pretot in the 13 column.
            Text223 = new Stimulsoft.Report.Components.StiText();
            Text223.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13, 0, 2.4, 0.4);
            Text223.Guid = "3db09a9894314f838b7cb77f5bca2937";
            Text223.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text223.Name = "Text223";
            Text223.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text223__GetValue);
            Text223.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text223.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text223.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text223.Font = new System.Drawing.Font("Arial", 8F);
            Text223.Indicator = null;
            Text223.Interaction = null;
            Text223.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text223.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text223.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text223.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text224 is built from a precioventa sum and a totalcosto sum, matching the 22 column
            // in the group footers.
            Text224 = new Stimulsoft.Report.Components.StiText();
            Text224.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0, 2.6, 0.4);
            Text224.Guid = "f6ec33d92de6487eb670e8c425827a15";
            Text224.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text224.Name = "Text224";
            Text224.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text224__GetValue);
            Text224.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text224.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text224.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text224.Font = new System.Drawing.Font("Arial", 8F);
            Text224.Indicator = null;
            Text224.Interaction = null;
            Text224.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text224.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text224.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text224.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text279 uses the border and character colour values of the group footers rather than
            // the black of the other FooterBand3 texts. It shares its 24.6 cell with Text292.
            Text279 = new Stimulsoft.Report.Components.StiText();
            Text279.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text279.Guid = "60a44753bd0a438ca50c68e073576997";
            Text279.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text279.Name = "Text279";
            Text279.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text279__GetValue);
            Text279.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text279.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text279.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text279.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text279.Font = new System.Drawing.Font("Arial", 8F);
            Text279.Indicator = null;
            Text279.Interaction = null;
            Text279.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text279.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text279.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text279.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text292 comes after Text279 in FooterBand3's child list. Its border value matches
            // the group footers, but its characters are black.
            Text292 = new Stimulsoft.Report.Components.StiText();
            Text292.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2.2, 0.4);
            Text292.Guid = "62636af5fb3140799d5eeec0c33197b0";
            Text292.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text292.Name = "Text292";
            Text292.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text292__GetValue);
            Text292.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text292.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text292.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text292.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text292.Font = new System.Drawing.Font("Arial", 8F);
            Text292.Indicator = null;
            Text292.Interaction = null;
            Text292.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            Text292.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text292.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text292.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            FooterBand3.Interaction = null;
            // ExcelSheetValue set to null leaves the page without a sheet-name expression for
            // Excel export.
            Page1.ExcelSheetValue = null;
            Page1.Interaction = null;
            // Page margins of 0.5 on every side, combined with band widths of 26.9, assume a wide
            // (landscape) page.
            Page1.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 0.5, 0.5);
            // Page1_Watermark is created here and attached to Page1 only after its font, image and
            // brush are set. With Image null, the watermark can only be text.
            Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            // At 100 points the watermark font is far larger than the 8-point report text, so any
            // watermark spans much of the page.
            Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            Page1_Watermark.Image = null;
            // The watermark colour has alpha 50 out of 255, so any watermark text prints faint
            // behind the data.
            Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
            // A new StiPrinterSettings object is built each time this method runs, and it replaces
            // whatever settings object the report held before.
            Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            // The printer settings object is shared by the report. Changing Report_PrinterSettings
            // also changes the report's PrinterSettings.
            PrinterSettings = Report_PrinterSettings;
            // Page1.Report is set before any component is linked to Page1 below.
            Page1.Report = this;
            Page1.Watermark = Page1_Watermark;
            // Every component is given both its Page and its Parent band. The engine uses Parent
            // for placement and Page for page-level rendering, so the two must stay consistent
            // with the AddRange lists below.
            PageFooterBand3.Page = Page1;
            // Every band in this block has Page1 as its parent, while every text has a band as its
            // parent.
            PageFooterBand3.Parent = Page1;
            // Text225 and Text226 belong to the page footer. Text226 is rebound by
            // ReportWordsToEnd__EndRender when the report's EndRender event fires, not at the end
            // of any band.
            Text225.Page = Page1;
            Text225.Parent = PageFooterBand3;
            Text226.Page = Page1;
            Text226.Parent = PageFooterBand3;
            // ReportTitleBand3 holds eight texts, Text163 to Text170. They are linked here and
            // listed in the same order in its Components list below.
            ReportTitleBand3.Page = Page1;
            ReportTitleBand3.Parent = Page1;
            Text163.Page = Page1;
            Text163.Parent = ReportTitleBand3;
            Text164.Page = Page1;
            Text164.Parent = ReportTitleBand3;
            Text165.Page = Page1;
            Text165.Parent = ReportTitleBand3;
            Text166.Page = Page1;
            Text166.Parent = ReportTitleBand3;
            Text167.Page = Page1;
            Text167.Parent = ReportTitleBand3;
            Text168.Page = Page1;
            Text168.Parent = ReportTitleBand3;
            Text169.Page = Page1;
            Text169.Parent = ReportTitleBand3;
            Text170.Page = Page1;
            Text170.Parent = ReportTitleBand3;
            // GroupHeaderBand4 has a single child, Text171. GroupHeaderBand8 likewise has only
            // Text172.
            GroupHeaderBand4.Page = Page1;
            GroupHeaderBand4.Parent = Page1;
            Text171.Page = Page1;
            Text171.Parent = GroupHeaderBand4;
            GroupHeaderBand8.Page = Page1;
            GroupHeaderBand8.Parent = Page1;
            Text172.Page = Page1;
            Text172.Parent = GroupHeaderBand8;
            // GroupHeaderBand9 is linked to Page1, but no text is parented to it in this method.
            // Its Components list is not cleared or refilled here either, so any children it
            // already holds stay in place.
            GroupHeaderBand9.Page = Page1;
            GroupHeaderBand9.Parent = Page1;
            // HeaderBand3 holds Text182 to Text199 and Text271. Text271 sits in this header band,
            // yet its three sums are fed in GroupHeaderBand8__Rendering and it is rebound in
            // GroupHeaderBand8__EndRender.
            HeaderBand3.Page = Page1;
            HeaderBand3.Parent = Page1;
            Text182.Page = Page1;
            Text182.Parent = HeaderBand3;
            Text183.Page = Page1;
            Text183.Parent = HeaderBand3;
            Text184.Page = Page1;
            Text184.Parent = HeaderBand3;
            Text185.Page = Page1;
            Text185.Parent = HeaderBand3;
            Text186.Page = Page1;
            Text186.Parent = HeaderBand3;
            Text187.Page = Page1;
            Text187.Parent = HeaderBand3;
            Text188.Page = Page1;
            Text188.Parent = HeaderBand3;
            Text189.Page = Page1;
            Text189.Parent = HeaderBand3;
            Text190.Page = Page1;
            Text190.Parent = HeaderBand3;
            Text191.Page = Page1;
            Text191.Parent = HeaderBand3;
            Text192.Page = Page1;
            Text192.Parent = HeaderBand3;
            Text193.Page = Page1;
            Text193.Parent = HeaderBand3;
            Text194.Page = Page1;
            Text194.Parent = HeaderBand3;
            Text195.Page = Page1;
            Text195.Parent = HeaderBand3;
            Text196.Page = Page1;
            Text196.Parent = HeaderBand3;
            Text197.Page = Page1;
            Text197.Parent = HeaderBand3;
            Text198.Page = Page1;
            Text198.Parent = HeaderBand3;
            Text199.Page = Page1;
            Text199.Parent = HeaderBand3;
            Text271.Page = Page1;
            Text271.Parent = HeaderBand3;
            // DataBand3, like GroupHeaderBand9, gets no children and no Components rebuild in this
            // method. Only its three render events are wired below.
            DataBand3.Page = Page1;
            DataBand3.Parent = Page1;
            // GroupFooterBand6 has eleven texts linked here. Eight of them, all but Text173,
            // Text289 and Text290, are rebound by GroupHeaderBand9__EndRender.
            GroupFooterBand6.Page = Page1;
            GroupFooterBand6.Parent = Page1;
            Text176.Page = Page1;
            Text176.Parent = GroupFooterBand6;
            Text179.Page = Page1;
            Text179.Parent = GroupFooterBand6;
            Text180.Page = Page1;
            Text180.Parent = GroupFooterBand6;
            Text181.Page = Page1;
            Text181.Parent = GroupFooterBand6;
            Text289.Page = Page1;
            Text289.Parent = GroupFooterBand6;
            Text290.Page = Page1;
            Text290.Parent = GroupFooterBand6;
            Text291.Page = Page1;
            Text291.Parent = GroupFooterBand6;
            Text302.Page = Page1;
            Text302.Parent = GroupFooterBand6;
            Text312.Page = Page1;
            Text312.Parent = GroupFooterBand6;
            Text173.Page = Page1;
            Text173.Parent = GroupFooterBand6;
            Text178.Page = Page1;
            Text178.Parent = GroupFooterBand6;
            // GroupFooterBand7 holds the Text200 label plus eight numeric texts, matching the nine
            // entries of its Components list below.
            GroupFooterBand7.Page = Page1;
            GroupFooterBand7.Parent = Page1;
            Text200.Page = Page1;
            Text200.Parent = GroupFooterBand7;
            Text201.Page = Page1;
            Text201.Parent = GroupFooterBand7;
            Text202.Page = Page1;
            Text202.Parent = GroupFooterBand7;
            Text204.Page = Page1;
            Text204.Parent = GroupFooterBand7;
            Text205.Page = Page1;
            Text205.Parent = GroupFooterBand7;
            Text206.Page = Page1;
            Text206.Parent = GroupFooterBand7;
            Text207.Page = Page1;
            Text207.Parent = GroupFooterBand7;
            Text203.Page = Page1;
            Text203.Parent = GroupFooterBand7;
            Text211.Page = Page1;
            Text211.Parent = GroupFooterBand7;
            // GroupFooterBand8 holds the Text208 label plus eight numeric texts, all eight rebound
            // by GroupHeaderBand4__EndRender.
            GroupFooterBand8.Page = Page1;
            GroupFooterBand8.Parent = Page1;
            Text208.Page = Page1;
            Text208.Parent = GroupFooterBand8;
            Text209.Page = Page1;
            Text209.Parent = GroupFooterBand8;
            Text210.Page = Page1;
            Text210.Parent = GroupFooterBand8;
            Text212.Page = Page1;
            Text212.Parent = GroupFooterBand8;
            Text213.Page = Page1;
            Text213.Parent = GroupFooterBand8;
            Text214.Page = Page1;
            Text214.Parent = GroupFooterBand8;
            Text215.Page = Page1;
            Text215.Parent = GroupFooterBand8;
            Text220.Page = Page1;
            Text220.Parent = GroupFooterBand8;
            Text232.Page = Page1;
            Text232.Parent = GroupFooterBand8;
            // FooterBand3 holds the Text217 label plus the eight grand-total texts that
            // DataBand3__EndRender rebinds.
            FooterBand3.Page = Page1;
            FooterBand3.Parent = Page1;
            Text217.Page = Page1;
            Text217.Parent = FooterBand3;
            Text218.Page = Page1;
            Text218.Parent = FooterBand3;
            Text219.Page = Page1;
            Text219.Parent = FooterBand3;
            Text221.Page = Page1;
            Text221.Parent = FooterBand3;
            Text222.Page = Page1;
            Text222.Parent = FooterBand3;
            Text223.Page = Page1;
            Text223.Parent = FooterBand3;
            Text224.Page = Page1;
            Text224.Parent = FooterBand3;
            Text279.Page = Page1;
            Text279.Parent = FooterBand3;
            Text292.Page = Page1;
            Text292.Parent = FooterBand3;
            // BeginRender, EndRender and Rendering handlers on the group headers and on DataBand3
            // run once per group or per row. Any running state they keep depends on that order of
            // events.
            this.GroupHeaderBand8.BeginRender += new System.EventHandler(this.GroupHeaderBand8__BeginRender);
            this.GroupHeaderBand9.BeginRender += new System.EventHandler(this.GroupHeaderBand9__BeginRender);
            this.GroupHeaderBand4.BeginRender += new System.EventHandler(this.GroupHeaderBand4__BeginRender);
            // DataBand3__BeginRender calls Init on every FooterBand3 sum and blanks those texts.
            // Without this line the grand totals would start from whatever the sums last held.
            this.DataBand3.BeginRender += new System.EventHandler(this.DataBand3__BeginRender);
            // GroupHeaderBand8__EndRender binds the GroupFooterBand7 texts and Text271 to their
            // end getters when each of that band's groups ends.
            this.GroupHeaderBand8.EndRender += new System.EventHandler(this.GroupHeaderBand8__EndRender);
            // GroupHeaderBand9__EndRender does the same for the eight bound texts of
            // GroupFooterBand6.
            this.GroupHeaderBand9.EndRender += new System.EventHandler(this.GroupHeaderBand9__EndRender);
            // GroupHeaderBand4__EndRender binds the eight numeric texts of GroupFooterBand8.
            this.GroupHeaderBand4.EndRender += new System.EventHandler(this.GroupHeaderBand4__EndRender);
            // DataBand3__EndRender binds the eight numeric texts of FooterBand3 once the band's
            // rows have been summed.
            this.DataBand3.EndRender += new System.EventHandler(this.DataBand3__EndRender);
            // The Rendering handlers call CalcItem with fields of the current sp_venMargenVentas
            // row. GroupHeaderBand8__Rendering feeds 19 sums.
            this.GroupHeaderBand8.Rendering += new System.EventHandler(this.GroupHeaderBand8__Rendering);
            // GroupHeaderBand9__Rendering feeds 14 sums, all of them belonging to GroupFooterBand6
            // texts.
            this.GroupHeaderBand9.Rendering += new System.EventHandler(this.GroupHeaderBand9__Rendering);
            // GroupHeaderBand4__Rendering feeds 12 sums, including Text232_Sum3.
            this.GroupHeaderBand4.Rendering += new System.EventHandler(this.GroupHeaderBand4__Rendering);
            // DataBand3__Rendering feeds the 14 FooterBand3 sums. The 59 entries of the
            // AggregateFunctions array that follows are exactly the sums fed by these four
            // handlers, listed in the same order as their CalcItem calls.
            this.DataBand3.Rendering += new System.EventHandler(this.DataBand3__Rendering);
            // This handler runs once, after the whole report has rendered.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // Each aggregate listed here is driven by the engine while bands render, so every
            // total field used by a footer expression must appear in this array. A field that is
            // declared but left out is never accumulated.
            this.AggregateFunctions = new object[] {
        this.Text271_Sum1,
        this.Text271_Sum2,
        this.Text271_Sum3,
        this.Text201_Sum1,
        this.Text201_Sum2,
        this.Text202_Sum,
        this.Text204_Sum,
        this.Text205_Sum,
        this.Text206_Sum,
        this.Text207_Sum1,
        this.Text207_Sum2,
        this.Text203_Sum1,
        this.Text203_Sum2,
        this.Text203_Sum3,
        this.Text211_Sum1,
        this.Text211_Sum2,
        this.Text211_Sum3,
        this.Text232_Sum1,
        this.Text232_Sum2,
        this.Text176_Sum,
        this.Text179_Sum,
        this.Text180_Sum1,
        this.Text180_Sum2,
        this.Text181_Sum1,
        this.Text181_Sum2,
        this.Text181_Sum3,
        this.Text291_Sum,
        this.Text302_Sum,
        this.Text312_Sum1,
        this.Text312_Sum2,
        this.Text178_Sum1,
        this.Text178_Sum2,
        this.Text178_Sum3,
        this.Text209_Sum1,
        this.Text209_Sum2,
        this.Text210_Sum,
        this.Text212_Sum,
        this.Text213_Sum,
        this.Text214_Sum,
        this.Text215_Sum1,
        this.Text215_Sum2,
        this.Text220_Sum1,
        this.Text220_Sum2,
        this.Text220_Sum3,
        this.Text232_Sum3,
        this.Text218_Sum1,
        this.Text218_Sum2,
        this.Text219_Sum,
        this.Text221_Sum,
        this.Text222_Sum,
        this.Text223_Sum,
        this.Text224_Sum1,
        this.Text224_Sum2,
        this.Text279_Sum1,
        this.Text279_Sum2,
        this.Text279_Sum3,
        this.Text292_Sum1,
        this.Text292_Sum2,
        this.Text292_Sum3};
            // Each band's child list is cleared and then rebuilt, so running this method again
            // does not duplicate components. The order within a list is also the drawing order, so
            // later items paint over earlier ones where they overlap.
            this.PageFooterBand3.Components.Clear();
            // Text225 and Text226 are the page footer's only children, in that order.
            this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text225,
            this.Text226});
            this.ReportTitleBand3.Components.Clear();
            // The eight title texts are listed in number order, Text163 to Text170.
            this.ReportTitleBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text163,
            this.Text164,
            this.Text165,
            this.Text166,
            this.Text167,
            this.Text168,
            this.Text169,
            this.Text170});
            this.GroupHeaderBand4.Components.Clear();
            // Text171 is the only child of GroupHeaderBand4.
            this.GroupHeaderBand4.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text171});
            this.GroupHeaderBand8.Components.Clear();
            // Text172 is the only child of GroupHeaderBand8.
            this.GroupHeaderBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text172});
            this.HeaderBand3.Components.Clear();
            // HeaderBand3 lists Text182 to Text199 and then Text271, which is last.
            this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text182,
            this.Text183,
            this.Text184,
            this.Text185,
            this.Text186,
            this.Text187,
            this.Text188,
            this.Text189,
            this.Text190,
            this.Text191,
            this.Text192,
            this.Text193,
            this.Text194,
            this.Text195,
            this.Text196,
            this.Text197,
            this.Text198,
            this.Text199,
            this.Text271});
            this.GroupFooterBand6.Components.Clear();
            // In GroupFooterBand6 the numeric texts come first, and Text173 and Text178 are last,
            // after Text312.
            this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text176,
            this.Text179,
            this.Text180,
            this.Text181,
            this.Text289,
            this.Text290,
            this.Text291,
            this.Text302,
            this.Text312,
            this.Text173,
            this.Text178});
            this.GroupFooterBand7.Components.Clear();
            // The label Text200 comes first, and Text203 comes before Text211, which shares its
            // cell.
            this.GroupFooterBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text200,
            this.Text201,
            this.Text202,
            this.Text204,
            this.Text205,
            this.Text206,
            this.Text207,
            this.Text203,
            this.Text211});
            this.GroupFooterBand8.Components.Clear();
            // The label Text208 comes first, and Text220 comes before Text232, which shares its
            // cell.
            this.GroupFooterBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text208,
            this.Text209,
            this.Text210,
            this.Text212,
            this.Text213,
            this.Text214,
            this.Text215,
            this.Text220,
            this.Text232});
            this.FooterBand3.Components.Clear();
            // The label Text217 comes first, and Text279 comes before Text292, which shares its
            // cell.
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text217,
            this.Text218,
            this.Text219,
            this.Text221,
            this.Text222,
            this.Text223,
            this.Text224,
            this.Text279,
            this.Text292});
            // The order of bands in this list is the order the page is laid out in. The group
            // headers (family, then sub-family) come before the column header and DataBand3. The
            // group footers follow in reverse nesting order and end with the grand-total footer.
            // Reordering this list changes which group each header and footer belongs to.
            this.Page1.Components.Clear();
            // PageFooterBand3 is first in the page list, ahead of the title band, and eleven bands
            // in all are placed on Page1.
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand3,
            this.ReportTitleBand3,
            this.GroupHeaderBand4,
            this.GroupHeaderBand8,
            this.GroupHeaderBand9,
            this.HeaderBand3,
            this.DataBand3,
            this.GroupFooterBand6,
            this.GroupFooterBand7,
            this.GroupFooterBand8,
            this.FooterBand3});
            // The report has a single page template. Clearing the list first prevents a duplicate
            // page if this method runs again.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Page1});
            // This source supplies the company header data printed in the title band. Its columns
            // must match what the procedure returns.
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
            // sp_Registro_Sel is added to DataSources after its 27 columns are set. Unlike
            // sp_venMargenVentas, it gets no parameters and no Type assignment in this method.
            this.DataSources.Add(this.sp_Registro_Sel);
            // The column names and types must match the stored procedure's result set. A column
            // that is renamed or retyped in the procedure breaks every expression that reads it.
            this.sp_venMargenVentas.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codfam", "codfam", "codfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomfam", "nomfam", "nomfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("cantidad", "cantidad", "cantidad", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("alias_doc", "alias_doc", "alias_doc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecdoc", "fecdoc", "fecdoc", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numinv", "numinv", "numinv", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsub", "codsub", "codsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Costo", "Costo", "Costo", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codbar", "codbar", "codbar", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsub", "nomsub", "nomsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pretot", "pretot", "pretot", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("precioventa", "precioventa", "precioventa", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("totalcosto", "totalcosto", "totalcosto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("MARGEN", "MARGEN", "MARGEN", typeof(decimal))});
            // The parameters bound the report by a date range, a seller range and an item-code
            // range. The names must match the stored procedure's parameter names exactly,
            // including the leading "@".
            this.sp_venMargenVentas.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@FecIni", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@FecFin", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@VenIni", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@VenFin", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@CodbusIni", 18, 30),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@CodbusFin", 18, 30)});
            // sp_venMargenVentas is registered after its 17 columns and six parameters. The six
            // fields the Rendering handlers sum (cantidad, pretot, descuento, precioventa,
            // totalcosto and MARGEN) are among the columns declared decimal.
            this.DataSources.Add(this.sp_venMargenVentas);
            // The type is set after the source is added to the dictionary. The columns and
            // parameters above describe the stored procedure's result set and arguments, not a
            // table.
            this.sp_venMargenVentas.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // The database name registered here must match the name the data sources refer to.
            // Otherwise neither stored procedure can open a connection.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Integrated Security=False;Data Source=db.example,49172;Initial Catalog=VENTAS_DB" +
                ";Persist Security Info=True;User ID=sa;Connect Timeo" +
                "ut=1800", false));
            // These handlers run when a data source connects and build its SQL command. The
            // stored-procedure parameters added above must be filled there before rows are
            // fetched.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            // Both Connecting handlers are attached last, after the two sources and the database
            // have been registered.
            this.sp_venMargenVentas.Connecting += new System.EventHandler(this.Getsp_venMargenVentas_SqlCommand);
            
            #endregion StiReport Initializing
        }
    }
}
