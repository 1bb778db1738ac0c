/*
 * Builds the layout of a Stimulsoft report in code, one component at a time. It finishes a set of
 * totals text boxes printed only on the last page, then adjusts the Pendientes page and creates
 * its watermark. Next it builds the landscape Emitidos page with a page header, page footer, group
 * header, data band and group footer. Most text boxes get a RectangleD position in centimetres, a
 * border, brushes, a font and a GetValue handler that supplies their text when the report renders.
 * The data band's value cells reuse the x offsets and widths of the caption cells above them, so
 * each value prints under its caption. The method uses GroupFooterBand1 and Pendientes without
 * creating them, so they must already exist, and it ends by calling InitializeComponent3.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.StdItems;

namespace StiReports
{
    public partial class Report : StiReport
    {

        #region Component Initialization
        /// <summary>
        /// Only sets fields and properties and never reads data, so the order inside matters only
        /// where an object must exist before it is changed. GroupFooterBand1 and Pendientes are
        /// changed without being constructed here. Calling this before they are assigned throws
        /// NullReferenceException at the first line that touches them. Running the method twice
        /// would rebuild every object it creates and attach every handler a second time to the
        /// existing ones it changes.
        /// </summary>
        public void InitializeComponent2()
        {
            #region StiText Text51
            // Text51's rectangle is the same as Text34's further down: left 12.6, top 0.29, width
            // 2.8, height 0.4. The two boxes therefore sit in the same column of their own bands
            // and end at 12.6 + 2.8 = 15.4.
            Text51 = new StiText();
            // RectangleD takes left, top, width and height in page units. The Emitidos page below
            // is Letter at 27.9 by 21.6, and Letter is 21.59 by 27.94 cm, so these units are
            // centimetres rounded to one decimal.
            Text51.ClientRectangle = new RectangleD(12.6, 0.29, 2.8, 0.4);
            // Each component gets its own Guid string. A block copied to make a new component
            // needs a fresh value so that two components never share one.
            Text51.Guid = "aa6e5f1e996f436b85977e786b4b33fa";
            // The Name string repeats the field name. Renaming one without the other leaves the
            // report's component name and the code field out of step.
            Text51.Name = "Text51";
            // OnlyLastPage keeps this value off every page but the last of the rendered report. A
            // total printed here therefore appears once, not on every page.
            Text51.PrintOn = StiPrintOnType.OnlyLastPage;
            // The text comes from the Text51__GetValue handler at render time rather than from a
            // fixed string. The += adds to any handler already attached, so calling this method
            // again would run the handler twice per render.
            Text51.GetValue += new StiGetValueEventHandler(Text51__GetValue);
            // Text51, Text34 and Text46 are SystemVariables texts, while Text31, Text32 and Text33
            // in the same footer use None. Changing this type changes how the report engine treats
            // the text, even though the handler stays the same.
            Text51.Type = StiSystemTextType.SystemVariables;
            // Sides None means no border line is drawn, so the colour, width 1 and solid style
            // have no visible effect. They take effect only if sides are switched on later. The
            // same border block recurs on most text boxes in this method.
            Text51.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent fill lets whatever the band paints behind it show through, so the box
            // adds only its text.
            Text51.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            // Bold 8-point Arial is the same font as Text31 to Text34 and Text46, so all the
            // last-page totals share one size and weight.
            Text51.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            // No indicator and no interaction are attached, so this value is plain printed text
            // with no drill-down or other clickable behaviour.
            Text51.Indicator = null;
            Text51.Interaction = null;
            // Zero inner margins make the text start right at the rectangle's edge, so the whole
            // 2.8 width is available to the number.
            Text51.Margins = new StiMargins(0, 0, 0, 0);
            // Two opaque ARGB colours recur in this method. 102,77,38 colours the text of totals
            // and data rows, while 193,152,89 colours borders and header text. A colour change
            // meant for one role must touch every box of that role.
            Text51.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // This number format is used by Text31 to Text34 and by the row amounts Text128 and
            // Text129. Text46, Text131 and Text132 pass 0 instead of 2 as the third argument, and
            // Text130 passes different separators.
            Text51.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            // Every text box in this method passes all three flags as false except Text106, which
            // sets the third to true. Keeping them identical gives the boxes the same line
            // handling.
            Text51.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiGroupFooterBand GroupFooterBand1
            // GroupFooterBand1 is not constructed here, only changed, so it must already have been
            // created before this method runs. Clearing its Guid and Interaction leaves the band
            // with no identifier and no interactive behaviour.
            GroupFooterBand1.Guid = null;
            GroupFooterBand1.Interaction = null;
            #endregion

            #region StiFooterBand FooterBand1
            // FooterBand1 is 26.9 wide, which is the 27.9 page width minus the 0.5 left and right
            // margins set on Pendientes below. It is 1.6 tall, and its children sit at top 0.29
            // inside it.
            FooterBand1 = new StiFooterBand();
            FooterBand1.ClientRectangle = new RectangleD(0, 8.8, 26.9, 1.6);
            FooterBand1.Name = "FooterBand1";
            // The band itself is limited to the last page, and each child text repeats the
            // OnlyLastPage setting on its own. Dropping it from either place changes which pages
            // show the totals.
            FooterBand1.PrintOn = StiPrintOnType.OnlyLastPage;
            FooterBand1.PrintOnAllPages = true;
            FooterBand1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            FooterBand1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            #region StiText Text31
            // Text33, Text32 and Text31 sit side by side: 16.8 to 18.8, 18.8 to 20.8, and 20.8 to
            // 22.8. These are the same x ranges as the Emitidos captions Text114, Text119 and
            // Text117 and the row cells Text128, Text129 and Text132.
            Text31 = new StiText();
            Text31.ClientRectangle = new RectangleD(20.8, 0.29, 2, 0.4);
            Text31.Guid = "0dfa1b724b4f498785aa8ea18cf98fc1";
            // Right alignment makes amounts with the same number of decimals end at the same x,
            // 22.8, so their digits line up.
            Text31.HorAlignment = StiTextHorAlignment.Right;
            Text31.Name = "Text31";
            Text31.PrintOn = StiPrintOnType.OnlyLastPage;
            Text31.GetValue += new StiGetValueEventHandler(Text31__GetValue);
            // With type None this box, unlike Text51 and Text34, shows only what its handler
            // returns.
            Text31.Type = StiSystemTextType.None;
            Text31.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text31.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text31.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text31.Indicator = null;
            Text31.Interaction = null;
            Text31.Margins = new StiMargins(0, 0, 0, 0);
            Text31.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text31.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text31.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text32
            // Text32 covers 18.8 to 20.8, directly left of Text31. Moving one without the other
            // opens a gap or an overlap between the totals.
            Text32 = new StiText();
            Text32.ClientRectangle = new RectangleD(18.8, 0.29, 2, 0.4);
            Text32.Guid = "81d2a074404e41b3938f0f1b93e73c92";
            Text32.HorAlignment = StiTextHorAlignment.Right;
            Text32.Name = "Text32";
            Text32.PrintOn = StiPrintOnType.OnlyLastPage;
            // Each total has its own GetValue handler, so the value shown is whatever
            // Text32__GetValue computes. Nothing on this line computes a sum.
            Text32.GetValue += new StiGetValueEventHandler(Text32__GetValue);
            Text32.Type = StiSystemTextType.None;
            Text32.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text32.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text32.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text32.Indicator = null;
            Text32.Interaction = null;
            Text32.Margins = new StiMargins(0, 0, 0, 0);
            Text32.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text32.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text32.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text33
            // Text33 is the leftmost of the three adjacent right-aligned totals and ends at 18.8,
            // where Text32 begins.
            Text33 = new StiText();
            Text33.ClientRectangle = new RectangleD(16.8, 0.29, 2, 0.4);
            Text33.Guid = "3ee0c05548254d369cb8cb5c7554c0b6";
            Text33.HorAlignment = StiTextHorAlignment.Right;
            Text33.Name = "Text33";
            Text33.PrintOn = StiPrintOnType.OnlyLastPage;
            Text33.GetValue += new StiGetValueEventHandler(Text33__GetValue);
            Text33.Type = StiSystemTextType.None;
            Text33.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text33.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text33.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text33.Indicator = null;
            Text33.Interaction = null;
            Text33.Margins = new StiMargins(0, 0, 0, 0);
            Text33.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text33.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text33.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text34
            // Text34 covers 12.6 to 15.4 and has no HorAlignment set, unlike its right-aligned
            // neighbours, so its text starts at the left edge.
            Text34 = new StiText();
            Text34.ClientRectangle = new RectangleD(12.6, 0.29, 2.8, 0.4);
            Text34.Guid = "69fd68ab209140a39332ac7300868a95";
            Text34.Name = "Text34";
            Text34.PrintOn = StiPrintOnType.OnlyLastPage;
            Text34.GetValue += new StiGetValueEventHandler(Text34__GetValue);
            Text34.Type = StiSystemTextType.SystemVariables;
            Text34.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text34.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text34.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text34.Indicator = null;
            Text34.Interaction = null;
            Text34.Margins = new StiMargins(0, 0, 0, 0);
            Text34.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text34.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text34.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text46
            // Text46 spans 24.6 to 26.8 (24.6 + 2.2). Its right edge matches the right edge of the
            // Text121 caption and the Text131 cell, 24.8 + 2 = 26.8.
            Text46 = new StiText();
            Text46.ClientRectangle = new RectangleD(24.6, 0.29, 2.2, 0.4);
            Text46.Guid = "6fef7e69d1484b888e331fc6b8faeb96";
            Text46.HorAlignment = StiTextHorAlignment.Right;
            Text46.Name = "Text46";
            Text46.PrintOn = StiPrintOnType.OnlyLastPage;
            Text46.GetValue += new StiGetValueEventHandler(Text46__GetValue);
            Text46.Type = StiSystemTextType.SystemVariables;
            Text46.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text46.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text46.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text46.Indicator = null;
            Text46.Interaction = null;
            Text46.Margins = new StiMargins(0, 0, 0, 0);
            Text46.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // The third argument is 0 here instead of the 2 used by the other totals, so the value
            // prints with no decimal places. The same setting appears on the row cells Text131 and
            // Text132.
            Text46.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, true, " ");
            Text46.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            // The band's Guid is cleared only after its six children are configured. The band ends
            // with no identifier while each child keeps its own.
            FooterBand1.Guid = null;
            FooterBand1.Interaction = null;
            #endregion

            #region StiPage Pendientes
            // Pendientes is an existing page that only gets adjusted here. Its Excel sheet value
            // and interaction are cleared, and it gets a 0.5 margin on each of the four sides.
            Pendientes.ExcelSheetValue = null;
            Pendientes.Interaction = null;
            Pendientes.Margins = new StiMargins(0.5, 0.5, 0.5, 0.5);
            #endregion

            #region StiWatermark Pendientes_Watermark
            // The watermark gets a 100-point Arial font and no image. Its text brush has alpha 50
            // out of 255, about 20 percent opacity, so any watermark text is drawn faint behind
            // the page content.
            Pendientes_Watermark = new StiWatermark();
            Pendientes_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            Pendientes_Watermark.Image = null;
            Pendientes_Watermark.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
            #endregion

            #region StiPage Emitidos
            // Emitidos is a new page, unlike Pendientes, so every band below is built for it from
            // scratch.
            Emitidos = new StiPage();
            // Emitidos_Conditions is attached to BeforePrint, so it runs each time the page is
            // about to render, before any of its bands print.
            Emitidos.BeforePrint += new EventHandler(this.Emitidos_Conditions);
            Emitidos.Guid = "4a779aa3a840476c93f81e5636160c4f";
            Emitidos.Name = "Emitidos";
            // Landscape goes with the width 27.9 being larger than the height 21.6, which are
            // Letter's sides in centimetres swapped. Changing the orientation without swapping
            // these numbers would make the size disagree with the paper kind.
            Emitidos.Orientation = StiPageOrientation.Landscape;
            Emitidos.PageHeight = 21.6;
            Emitidos.PageWidth = 27.9;
            Emitidos.PaperSize = System.Drawing.Printing.PaperKind.Letter;
            // The page border is 2 wide, against 1 on every band, but with sides None no line is
            // drawn.
            Emitidos.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 2, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Emitidos.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);

            #region StiPageHeaderBand PageHeaderBand2
            // PageHeaderBand2 starts at 0.4 and is 1.8 tall, ending at 2.2. The Emitidos bands are
            // laid out below one another: group header at 3, data band at 5.4, group footer at
            // 6.8, page footer at 20.
            PageHeaderBand2 = new StiPageHeaderBand();
            PageHeaderBand2.ClientRectangle = new RectangleD(0, 0.4, 26.9, 1.8);
            PageHeaderBand2.Name = "PageHeaderBand2";
            PageHeaderBand2.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            PageHeaderBand2.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);

            #region StiText Text98
            Text98 = new StiText();
            // The title box spans the full 26.91 width of the band at its top and is 0.8 tall. Its
            // bottom-only border draws a single rule under the title across the page.
            Text98.ClientRectangle = new RectangleD(0, 0, 26.91, 0.8);
            Text98.Guid = "19582bb028b349f1b3ca8926e70a7d4d";
            Text98.Name = "Text98";
            Text98.GetValue += new StiGetValueEventHandler(Text98__GetValue);
            Text98.Type = StiSystemTextType.SystemVariables;
            Text98.VertAlignment = StiVertAlignment.Center;
            // StiBorderSides.Bottom is the only side drawn here. The column captions further down
            // use All instead, which draws a box around each cell.
            Text98.Border = new StiBorder(StiBorderSides.Bottom, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text98.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            // 18-point regular with GraphicsUnit.Point and character set 0 makes this the largest
            // text on the page. The only other large text is Text101 at 14 points.
            Text98.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            Text98.Indicator = null;
            Text98.Interaction = null;
            Text98.Margins = new StiMargins(0, 0, 0, 0);
            // The title text uses the same colour as the rule drawn under it, so the two read as
            // one element.
            Text98.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text98.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text99
            Text99 = new StiText();
            // Text99 covers 10.2 to 12.0. Text105 covers 9.0 to 10.2, so the two boxes touch with
            // no gap on the same row at top 0.2.
            Text99.ClientRectangle = new RectangleD(10.2, 0.2, 1.8, 0.4);
            Text99.Guid = "7b708164d4ac4a5396006c8693067962";
            Text99.Name = "Text99";
            Text99.GetValue += new StiGetValueEventHandler(Text99__GetValue);
            Text99.Type = StiSystemTextType.SystemVariables;
            Text99.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text99.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text99.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text99.Indicator = null;
            Text99.Interaction = null;
            Text99.Margins = new StiMargins(0, 0, 0, 0);
            Text99.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            // The custom pattern prints two-digit day, two-digit month and four-digit year,
            // separated by slashes, whatever the culture's default order.
            Text99.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("dd/MM/yyyy", " ");
            Text99.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text100
            Text100 = new StiText();
            // Text100 covers 13.4 to 14.6 and ends exactly where the date box Text104 begins,
            // mirroring the Text105 and Text99 pair to its left.
            Text100.ClientRectangle = new RectangleD(13.4, 0.2, 1.2, 0.4);
            Text100.Guid = "088aef70352540fe92b8c8bb9850f830";
            Text100.Name = "Text100";
            Text100.GetValue += new StiGetValueEventHandler(Text100__GetValue);
            Text100.Type = StiSystemTextType.SystemVariables;
            Text100.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text100.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text100.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text100.Indicator = null;
            Text100.Interaction = null;
            Text100.Margins = new StiMargins(0, 0, 0, 0);
            Text100.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text100.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text101
            Text101 = new StiText();
            // Text101 starts at 18.6 and is 8.11 wide, ending at 26.71. It is right-aligned at 14
            // points, so its text ends near the page's right edge on the title row.
            Text101.ClientRectangle = new RectangleD(18.6, 0, 8.11, 0.72);
            Text101.Guid = "2f718818bcbc4311bb6fdd336db94f63";
            Text101.HorAlignment = StiTextHorAlignment.Right;
            Text101.Name = "Text101";
            Text101.GetValue += new StiGetValueEventHandler(Text101__GetValue);
            Text101.Type = StiSystemTextType.SystemVariables;
            Text101.VertAlignment = StiVertAlignment.Center;
            Text101.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text101.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text101.Font = new System.Drawing.Font("Arial", 14F);
            Text101.Indicator = null;
            Text101.Interaction = null;
            Text101.Margins = new StiMargins(0, 0, 0, 0);
            Text101.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text101.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text102
            Text102 = new StiText();
            // Text102 sits under Text101 at top 0.8 and covers 21.2 to 26.6. It is right-aligned
            // in the darker text colour.
            Text102.ClientRectangle = new RectangleD(21.2, 0.8, 5.4, 0.6);
            Text102.Guid = "8f05a9e1c5cf44f5ada2bee88539152d";
            Text102.HorAlignment = StiTextHorAlignment.Right;
            Text102.Name = "Text102";
            Text102.GetValue += new StiGetValueEventHandler(Text102__GetValue);
            Text102.Type = StiSystemTextType.SystemVariables;
            Text102.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text102.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text102.Font = new System.Drawing.Font("Arial", 9F);
            Text102.Indicator = null;
            Text102.Interaction = null;
            Text102.Margins = new StiMargins(0, 0, 0, 0);
            Text102.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // "D" is the .NET long date standard pattern, so the wording and order of the printed
            // date follow the culture the report renders under. The dd/MM/yyyy boxes above print
            // the same way in every culture.
            Text102.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
            Text102.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text103
            Text103 = new StiText();
            // Text103 covers 13.4 to 17.2 on the second row at top 0.8, starting at the same x as
            // Text100 above it.
            Text103.ClientRectangle = new RectangleD(13.4, 0.8, 3.8, 0.4);
            Text103.Guid = "68ab23e482ec4c7789dc306f26a0853a";
            Text103.Name = "Text103";
            Text103.GetValue += new StiGetValueEventHandler(Text103__GetValue);
            Text103.Type = StiSystemTextType.SystemVariables;
            Text103.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text103.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text103.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text103.Indicator = null;
            Text103.Interaction = null;
            Text103.Margins = new StiMargins(0, 0, 0, 0);
            Text103.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text103.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text104
            Text104 = new StiText();
            Text104.ClientRectangle = new RectangleD(14.6, 0.2, 2, 0.4);
            Text104.Guid = "c15df980823e44f6b0875bf4335840ab";
            Text104.Name = "Text104";
            Text104.GetValue += new StiGetValueEventHandler(Text104__GetValue);
            Text104.Type = StiSystemTextType.SystemVariables;
            Text104.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text104.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text104.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text104.Indicator = null;
            Text104.Interaction = null;
            Text104.Margins = new StiMargins(0, 0, 0, 0);
            Text104.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            // Text104 uses the same fixed dd/MM/yyyy pattern as Text99, so both dates on the row
            // print in one shape.
            Text104.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("dd/MM/yyyy", " ");
            Text104.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text105
            Text105 = new StiText();
            // Text105 covers 9.0 to 10.2 and ends where Text99 begins. Text107 on the next row
            // starts at the same x, 9.
            Text105.ClientRectangle = new RectangleD(9, 0.2, 1.2, 0.4);
            Text105.Guid = "6b4c81ee26b74d1690f870f8fe6bca72";
            Text105.Name = "Text105";
            Text105.GetValue += new StiGetValueEventHandler(Text105__GetValue);
            Text105.Type = StiSystemTextType.SystemVariables;
            Text105.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text105.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text105.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text105.Indicator = null;
            Text105.Interaction = null;
            Text105.Margins = new StiMargins(0, 0, 0, 0);
            Text105.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text105.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text106
            Text106 = new StiText();
            // CanGrow lets Text106 get taller than its 0.51 design height when its content needs
            // more room. The band may then stretch beyond its 1.8.
            Text106.CanGrow = true;
            // Text106 sits at the left, 0 to 7.4, starting at top 0.78 and ending at 1.29 at
            // design height.
            Text106.ClientRectangle = new RectangleD(0, 0.78, 7.4, 0.51);
            Text106.Guid = "eeec3f5cae80433b994fc3d05c806cdd";
            Text106.Name = "Text106";
            Text106.GetValue += new StiGetValueEventHandler(Text106__GetValue);
            Text106.Type = StiSystemTextType.SystemVariables;
            Text106.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text106.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text106.Font = new System.Drawing.Font("Arial", 9F);
            Text106.Indicator = null;
            Text106.Interaction = null;
            Text106.Margins = new StiMargins(0, 0, 0, 0);
            Text106.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // Text106 is the only box in this method with the third TextOptions flag set to true.
            // Together with CanGrow above, it sets how its content is laid out.
            Text106.TextOptions = new StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text107
            Text107 = new StiText();
            // Text107 covers 9.0 to 12.6 on the second row at top 0.8, under the Text105 and
            // Text99 pair.
            Text107.ClientRectangle = new RectangleD(9, 0.8, 3.6, 0.4);
            Text107.Guid = "0a5fa86dd2534d5ba5cf27940fe5814a";
            Text107.Name = "Text107";
            Text107.GetValue += new StiGetValueEventHandler(Text107__GetValue);
            Text107.Type = StiSystemTextType.SystemVariables;
            Text107.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text107.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text107.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text107.Indicator = null;
            Text107.Interaction = null;
            Text107.Margins = new StiMargins(0, 0, 0, 0);
            Text107.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text107.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            // As with the other bands, the Guid is cleared only after all the children are set up.
            PageHeaderBand2.Guid = null;
            PageHeaderBand2.Interaction = null;
            #endregion

            #region StiPageFooterBand PageFooterBand3
            // PageFooterBand3 is placed at 20 with a height of 0.6, so it ends at 20.6. That is
            // inside the 21.6 page height.
            PageFooterBand3 = new StiPageFooterBand();
            PageFooterBand3.ClientRectangle = new RectangleD(0, 20, 26.9, 0.6);
            // Unlike PageHeaderBand2, GroupHeaderBand3 and FooterBand1, this band keeps the Guid
            // given here, because only its Interaction is cleared afterwards.
            PageFooterBand3.Guid = "8b753b3932e344fb8e317eda78801654";
            PageFooterBand3.Name = "PageFooterBand3";
            PageFooterBand3.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            PageFooterBand3.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);

            #region StiText Text43
            Text43 = new StiText();
            Text43.ClientRectangle = new RectangleD(0, 0, 1.8, 0.4);
            Text43.Guid = "0808f7ce441646b68333cf58cdba42e3";
            Text43.Name = "Text43";
            Text43.GetValue += new StiGetValueEventHandler(Text43__GetValue);
            // Text43 is of type Totals, yet it is given a time format. "T" is the .NET long time
            // standard pattern, so the printed form of any time value follows the rendering
            // culture.
            Text43.Type = StiSystemTextType.Totals;
            Text43.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text43.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text43.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text43.Indicator = null;
            Text43.Interaction = null;
            Text43.Margins = new StiMargins(0, 0, 0, 0);
            Text43.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text43.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
            Text43.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text97
            Text97 = new StiText();
            // Text97 covers 25.0 to 26.8, mirroring Text43 at 0 to 1.8, so the page footer has one
            // value at each end.
            Text97.ClientRectangle = new RectangleD(25, 0, 1.8, 0.4);
            Text97.Guid = "4fc0a118375e4f2cbfd9b0bf05fce82f";
            Text97.Name = "Text97";
            Text97.GetValue += new StiGetValueEventHandler(Text97__GetValue);
            Text97.Type = StiSystemTextType.SystemVariables;
            Text97.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text97.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text97.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text97.Indicator = null;
            Text97.Interaction = null;
            Text97.Margins = new StiMargins(0, 0, 0, 0);
            Text97.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            // This time format is the same as Text43's, so both ends of the page footer print in
            // the same style.
            Text97.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
            Text97.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            // Only Interaction is reset here. The Guid assigned at creation stays.
            PageFooterBand3.Interaction = null;
            #endregion

            #region StiGroupHeaderBand GroupHeaderBand3
            // GroupHeaderBand3 runs from 3.0 to 4.6 at design time. It holds a title row at top
            // about 0.2 and a row of twelve caption cells at top 1.09.
            GroupHeaderBand3 = new StiGroupHeaderBand();
            // CanShrink lets the band print shorter than 1.6 when its content needs less room.
            GroupHeaderBand3.CanShrink = true;
            GroupHeaderBand3.ClientRectangle = new RectangleD(0, 3, 26.9, 1.6);
            // The group condition comes from the GroupHeaderBand3__GetValue handler. The report
            // starts a new group, with a new header, whenever the value it returns changes from
            // one data row to the next.
            GroupHeaderBand3.GetValue += new StiValueEventHandler(GroupHeaderBand3__GetValue);
            GroupHeaderBand3.Name = "GroupHeaderBand3";
            // PrintOnAllPages repeats this header, with its captions, at the top of each page a
            // group continues onto, so columns stay labelled after a page break.
            GroupHeaderBand3.PrintOnAllPages = true;
            GroupHeaderBand3.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            GroupHeaderBand3.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);

            #region StiText Text108
            Text108 = new StiText();
            // Text108 covers 2.0 to 14.4 on the title row, next to Text110 at 0 to 2.0. Both are
            // bottom-aligned so their baselines meet.
            Text108.ClientRectangle = new RectangleD(2, 0.2, 12.4, 0.6);
            // The named style Header4 comes from the report's style collection. Changing that
            // style can restyle this box and Text109 together.
            Text108.ComponentStyle = "Header4";
            // Editable marks this box as one whose text can be edited in the rendered report. None
            // of the other texts here set it.
            Text108.Editable = true;
            Text108.Guid = "5bb50d54119b4fa59c295cb6413d8832";
            Text108.Name = "Text108";
            Text108.GetValue += new StiGetValueEventHandler(Text108__GetValue);
            Text108.Type = StiSystemTextType.Expression;
            Text108.VertAlignment = StiVertAlignment.Bottom;
            Text108.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text108.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text108.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text108.Indicator = null;
            Text108.Interaction = null;
            Text108.Margins = new StiMargins(0, 0, 0, 0);
            Text108.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text108.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text109
            Text109 = new StiText();
            // Text109 covers 16.2 to 26.6 and is right-aligned, closing the title row on the
            // right, at top 0.09 rather than 0.2.
            Text109.ClientRectangle = new RectangleD(16.2, 0.09, 10.4, 0.6);
            Text109.ComponentStyle = "Header4";
            Text109.Guid = "f66aa036cf6e4064943f9f4d4b8ed5c8";
            Text109.HorAlignment = StiTextHorAlignment.Right;
            Text109.Name = "Text109";
            Text109.GetValue += new StiGetValueEventHandler(Text109__GetValue);
            Text109.Type = StiSystemTextType.SystemVariables;
            Text109.VertAlignment = StiVertAlignment.Bottom;
            Text109.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text109.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text109.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text109.Indicator = null;
            Text109.Interaction = null;
            Text109.Margins = new StiMargins(0, 0, 0, 0);
            Text109.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text109.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text110
            Text110 = new StiText();
            // Text110 is the leftmost title cell, 0 to 2.0. It gets its Guid cleared below rather
            // than being given one.
            Text110.ClientRectangle = new RectangleD(0, 0.2, 2, 0.6);
            Text110.Name = "Text110";
            Text110.GetValue += new StiGetValueEventHandler(Text110__GetValue);
            Text110.Type = StiSystemTextType.Expression;
            Text110.VertAlignment = StiVertAlignment.Bottom;
            Text110.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text110.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text110.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text110.Guid = null;
            Text110.Indicator = null;
            Text110.Interaction = null;
            Text110.Margins = new StiMargins(0, 0, 0, 0);
            Text110.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text110.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text111
            // Text111 opens the caption row. Each cell starts where the one before it ends: 0,
            // 1.4, 5.2, 7.0, 8.4, 10.8, 15.4, 16.8, 18.8, 20.8, 22.8, 24.8, ending at 26.8.
            // Resizing one caption means shifting every cell to its right and the matching data
            // cell below.
            Text111 = new StiText();
            Text111.ClientRectangle = new RectangleD(0, 1.09, 1.4, 0.6);
            Text111.Guid = "89ab5567c21e4323aa0225be1027e8fb";
            Text111.HorAlignment = StiTextHorAlignment.Center;
            Text111.Name = "Text111";
            Text111.GetValue += new StiGetValueEventHandler(Text111__GetValue);
            Text111.Type = StiSystemTextType.SystemVariables;
            Text111.VertAlignment = StiVertAlignment.Center;
            // All four sides are drawn on every caption cell, and adjacent cells share edges. This
            // forms a grid of boxes with a light fill, ARGB 242,234,221, behind centred text.
            Text111.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text111.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text111.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text111.Indicator = null;
            Text111.Interaction = null;
            Text111.Margins = new StiMargins(0, 0, 0, 0);
            Text111.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text111.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text112
            Text112 = new StiText();
            // Text112 covers 8.4 to 10.8, the same range as the row cell Text125.
            Text112.ClientRectangle = new RectangleD(8.4, 1.09, 2.4, 0.6);
            Text112.Guid = "2211662a5248471484700eb813d900e5";
            Text112.HorAlignment = StiTextHorAlignment.Center;
            Text112.Name = "Text112";
            Text112.GetValue += new StiGetValueEventHandler(Text112__GetValue);
            Text112.Type = StiSystemTextType.SystemVariables;
            Text112.VertAlignment = StiVertAlignment.Center;
            Text112.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text112.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text112.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text112.Indicator = null;
            Text112.Interaction = null;
            Text112.Margins = new StiMargins(0, 0, 0, 0);
            Text112.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text112.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text113
            Text113 = new StiText();
            // Text113 covers 22.8 to 24.8, above the row cell Text130.
            Text113.ClientRectangle = new RectangleD(22.8, 1.09, 2, 0.6);
            Text113.Guid = "432eebd428b5427caa8345ccfceaa6f7";
            Text113.HorAlignment = StiTextHorAlignment.Center;
            Text113.Name = "Text113";
            Text113.GetValue += new StiGetValueEventHandler(Text113__GetValue);
            Text113.Type = StiSystemTextType.SystemVariables;
            Text113.VertAlignment = StiVertAlignment.Center;
            Text113.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text113.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text113.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text113.Indicator = null;
            Text113.Interaction = null;
            Text113.Margins = new StiMargins(0, 0, 0, 0);
            Text113.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text113.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text114
            Text114 = new StiText();
            // Text114 covers 16.8 to 18.8, above the row cell Text128 and in the same range as the
            // Text33 total.
            Text114.ClientRectangle = new RectangleD(16.8, 1.09, 2, 0.6);
            Text114.Guid = "71c1d9625d4d4b898a2eef744d01fcc4";
            Text114.HorAlignment = StiTextHorAlignment.Center;
            Text114.Name = "Text114";
            Text114.GetValue += new StiGetValueEventHandler(Text114__GetValue);
            Text114.Type = StiSystemTextType.SystemVariables;
            Text114.VertAlignment = StiVertAlignment.Center;
            Text114.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text114.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text114.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text114.Indicator = null;
            Text114.Interaction = null;
            Text114.Margins = new StiMargins(0, 0, 0, 0);
            Text114.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text114.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text115
            Text115 = new StiText();
            // Text115 covers 5.2 to 7.0. Its row cell Text124 starts at 5.4 with width 1.6, so it
            // ends at the same 7.0 but is 0.2 narrower on the left.
            Text115.ClientRectangle = new RectangleD(5.2, 1.09, 1.8, 0.6);
            Text115.Guid = "26ed62db34e34e80b817fd2f8b796c90";
            Text115.HorAlignment = StiTextHorAlignment.Center;
            Text115.Name = "Text115";
            Text115.GetValue += new StiGetValueEventHandler(Text115__GetValue);
            Text115.Type = StiSystemTextType.SystemVariables;
            Text115.VertAlignment = StiVertAlignment.Center;
            Text115.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text115.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text115.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text115.Indicator = null;
            Text115.Interaction = null;
            Text115.Margins = new StiMargins(0, 0, 0, 0);
            Text115.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text115.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text116
            Text116 = new StiText();
            // Text116 is the widest caption at 4.6, covering 10.8 to 15.4, above the date cell
            // Text126.
            Text116.ClientRectangle = new RectangleD(10.8, 1.09, 4.6, 0.6);
            Text116.Guid = "aa3fc790e1e74304a3696b5644073c63";
            Text116.HorAlignment = StiTextHorAlignment.Center;
            Text116.Name = "Text116";
            Text116.GetValue += new StiGetValueEventHandler(Text116__GetValue);
            Text116.Type = StiSystemTextType.SystemVariables;
            Text116.VertAlignment = StiVertAlignment.Center;
            Text116.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text116.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text116.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text116.Indicator = null;
            Text116.Interaction = null;
            Text116.Margins = new StiMargins(0, 0, 0, 0);
            Text116.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text116.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text117
            Text117 = new StiText();
            // Text117 covers 20.8 to 22.8, the x range shared by the row cell Text132, the group
            // footer's Text137 and the Text31 total.
            Text117.ClientRectangle = new RectangleD(20.8, 1.09, 2, 0.6);
            Text117.Guid = "ea36ffc42825418c8859ee94340278f5";
            Text117.HorAlignment = StiTextHorAlignment.Center;
            Text117.Name = "Text117";
            Text117.GetValue += new StiGetValueEventHandler(Text117__GetValue);
            Text117.Type = StiSystemTextType.SystemVariables;
            Text117.VertAlignment = StiVertAlignment.Center;
            Text117.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text117.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text117.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text117.Indicator = null;
            Text117.Interaction = null;
            Text117.Margins = new StiMargins(0, 0, 0, 0);
            Text117.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text117.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text118
            Text118 = new StiText();
            // Text118 covers 15.4 to 16.8, above the date cell Text127.
            Text118.ClientRectangle = new RectangleD(15.4, 1.09, 1.4, 0.6);
            Text118.Guid = "1cef92917e9a411f91ab88de3ed4f5f2";
            Text118.HorAlignment = StiTextHorAlignment.Center;
            Text118.Name = "Text118";
            Text118.GetValue += new StiGetValueEventHandler(Text118__GetValue);
            Text118.Type = StiSystemTextType.SystemVariables;
            Text118.VertAlignment = StiVertAlignment.Center;
            Text118.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text118.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text118.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text118.Indicator = null;
            Text118.Interaction = null;
            Text118.Margins = new StiMargins(0, 0, 0, 0);
            Text118.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text118.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text119
            Text119 = new StiText();
            // Text119 covers 18.8 to 20.8, above the row cell Text129 and in the same range as the
            // Text32 total.
            Text119.ClientRectangle = new RectangleD(18.8, 1.09, 2, 0.6);
            Text119.Guid = "333364b3cb194bb498d49917fa64a2f1";
            Text119.HorAlignment = StiTextHorAlignment.Center;
            Text119.Name = "Text119";
            Text119.GetValue += new StiGetValueEventHandler(Text119__GetValue);
            Text119.Type = StiSystemTextType.SystemVariables;
            Text119.VertAlignment = StiVertAlignment.Center;
            Text119.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text119.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text119.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text119.Indicator = null;
            Text119.Interaction = null;
            Text119.Margins = new StiMargins(0, 0, 0, 0);
            Text119.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text119.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text120
            Text120 = new StiText();
            // Text120 covers 7.0 to 8.4, above the date cell Text136.
            Text120.ClientRectangle = new RectangleD(7, 1.09, 1.4, 0.6);
            Text120.Guid = "89a8603a2eaa4c1d93c3fe314b712353";
            Text120.HorAlignment = StiTextHorAlignment.Center;
            Text120.Name = "Text120";
            Text120.GetValue += new StiGetValueEventHandler(Text120__GetValue);
            Text120.Type = StiSystemTextType.SystemVariables;
            Text120.VertAlignment = StiVertAlignment.Center;
            Text120.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text120.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text120.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text120.Indicator = null;
            Text120.Interaction = null;
            Text120.Margins = new StiMargins(0, 0, 0, 0);
            Text120.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text120.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text121
            Text121 = new StiText();
            // Text121 is the last caption, 24.8 to 26.8, above Text131. It leaves 0.1 before the
            // band's right edge at 26.9.
            Text121.ClientRectangle = new RectangleD(24.8, 1.09, 2, 0.6);
            Text121.Guid = "ef63c240d3ed4e94ae66681da0525728";
            Text121.HorAlignment = StiTextHorAlignment.Center;
            Text121.Name = "Text121";
            Text121.GetValue += new StiGetValueEventHandler(Text121__GetValue);
            Text121.Type = StiSystemTextType.SystemVariables;
            Text121.VertAlignment = StiVertAlignment.Center;
            Text121.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text121.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text121.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            Text121.Indicator = null;
            Text121.Interaction = null;
            Text121.Margins = new StiMargins(0, 0, 0, 0);
            Text121.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text121.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text122
            Text122 = new StiText();
            // Text122 covers 1.4 to 5.2 and stands above two row cells, Text134 and Text135. It
            // uses style Header3 at 9 points, while the other captions are 8 points.
            Text122.ClientRectangle = new RectangleD(1.4, 1.09, 3.8, 0.6);
            Text122.ComponentStyle = "Header3";
            Text122.Guid = "29b7654116b74d36ab2ade4d9edf4431";
            Text122.HorAlignment = StiTextHorAlignment.Center;
            Text122.Name = "Text122";
            Text122.GetValue += new StiGetValueEventHandler(Text122__GetValue);
            Text122.Type = StiSystemTextType.SystemVariables;
            Text122.VertAlignment = StiVertAlignment.Center;
            Text122.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text122.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
            Text122.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            Text122.Indicator = null;
            Text122.Interaction = null;
            Text122.Margins = new StiMargins(0, 0, 0, 0);
            Text122.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            Text122.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            // The Guid is cleared after the title and the twelve captions are configured, as with
            // the other bands.
            GroupHeaderBand3.Guid = null;
            GroupHeaderBand3.Interaction = null;
            #endregion

            #region StiDataBand DataBand2
            // DataBand2 prints one 0.6-tall row per record at design position 5.4, inside the
            // group opened by GroupHeaderBand3.
            DataBand2 = new StiDataBand();
            // CanGrow is false and CanShrink is true, so a row never prints taller than 0.6 but
            // may print shorter. Longer content is confined to the fixed cell heights.
            DataBand2.CanGrow = false;
            DataBand2.CanShrink = true;
            DataBand2.ClientRectangle = new RectangleD(0, 5.4, 26.9, 0.6);
            DataBand2.ComponentStyle = "Footer1";
            // The band repeats once for each row of the data source registered under this exact
            // name. Renaming the source without changing this string leaves the band unbound.
            DataBand2.DataSourceName = "sp_cotDespachosPendientes";
            DataBand2.Guid = "69cc324c7dae46b1abed9bf4c852b388";
            DataBand2.Name = "DataBand2";
            // PrintIfDetailEmpty lets the band print even when it has no detail rows, instead of
            // being skipped.
            DataBand2.PrintIfDetailEmpty = true;
            // The array is read as direction and column pairs: rows are sorted ascending by NP,
            // and rows with the same NP are ordered descending by Fecha_Entrega. Adding a key
            // means appending another direction and column pair; an odd-length array breaks the
            // pairing.
            DataBand2.Sort = new string[] {
                    "ASC",
                    "NP",
                    "DESC",
                    "Fecha_Entrega"};
            DataBand2.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            DataBand2.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            // With BusinessObjectGuid null, the band is bound only through DataSourceName above,
            // not to a business object.
            DataBand2.BusinessObjectGuid = null;

            #region StiText Text123
            Text123 = new StiText();
            // Text123 covers 0 to 1.4, under the Text111 caption. Like every row cell it is 0.4
            // tall at top 0.09, so it fits inside the 0.6 row.
            Text123.ClientRectangle = new RectangleD(0, 0.09, 1.4, 0.4);
            Text123.Guid = "c3936fb9a1a24761b72a537f0825f8a2";
            Text123.HorAlignment = StiTextHorAlignment.Right;
            Text123.Name = "Text123";
            // Text123 is the only row cell with three handlers: GetTag and GetToolTip supply
            // per-row values besides the text from GetValue.
            Text123.GetTag += new StiValueEventHandler(Text123__GetTag);
            Text123.GetValue += new StiGetValueEventHandler(Text123__GetValue);
            Text123.GetToolTip += new StiValueEventHandler(Text123__GetToolTip);
            Text123.Type = StiSystemTextType.Expression;
            Text123.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text123.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text123.Font = new System.Drawing.Font("Arial", 7F);
            Text123.Indicator = null;
            Text123_Interaction = new Stimulsoft.Report.Components.StiInteraction();
            Text123_Interaction.DrillDownEnabled = true;
            Text123_Interaction.DrillDownPageGuid = null;
            Text123.Margins = new StiMargins(0, 0, 0, 0);
            Text123.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text123.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text124
            Text124 = new StiText();
            // Text124 covers 5.4 to 7.0 and is right-aligned, so its value ends where the Text120
            // column begins.
            Text124.ClientRectangle = new RectangleD(5.4, 0.09, 1.6, 0.4);
            Text124.Guid = "303a68f087484b00889225221d962e5b";
            Text124.HorAlignment = StiTextHorAlignment.Right;
            Text124.Name = "Text124";
            Text124.GetValue += new StiGetValueEventHandler(Text124__GetValue);
            Text124.Type = StiSystemTextType.Expression;
            Text124.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text124.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text124.Font = new System.Drawing.Font("Arial", 7F);
            Text124.Indicator = null;
            Text124.Interaction = null;
            Text124.Margins = new StiMargins(0, 0, 0, 0);
            Text124.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text124.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text125
            Text125 = new StiText();
            // Text125 covers 8.4 to 10.8, matching Text112 above it, and is left-aligned because
            // no HorAlignment is set.
            Text125.ClientRectangle = new RectangleD(8.4, 0.09, 2.4, 0.4);
            Text125.Guid = "027834359c9e47e0848c24d110b78e27";
            Text125.Name = "Text125";
            Text125.GetValue += new StiGetValueEventHandler(Text125__GetValue);
            Text125.Type = StiSystemTextType.Expression;
            Text125.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text125.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text125.Font = new System.Drawing.Font("Arial", 7F);
            Text125.Indicator = null;
            Text125.Interaction = null;
            Text125.Margins = new StiMargins(0, 0, 0, 0);
            Text125.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text125.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text126
            Text126 = new StiText();
            // Text126 covers 10.8 to 15.4 under the widest caption, Text116.
            Text126.ClientRectangle = new RectangleD(10.8, 0.09, 4.6, 0.4);
            Text126.Guid = "3552e4a8588b48388e9f9560e03e1bff";
            Text126.Name = "Text126";
            Text126.GetValue += new StiGetValueEventHandler(Text126__GetValue);
            Text126.Type = StiSystemTextType.Expression;
            Text126.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text126.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text126.Font = new System.Drawing.Font("Arial", 7F);
            Text126.Indicator = null;
            Text126.Interaction = null;
            Text126.Margins = new StiMargins(0, 0, 0, 0);
            Text126.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // The custom pattern dd/MM/yy prints two-digit day, month and year with slashes, a
            // shorter form than the dd/MM/yyyy used in the page header.
            Text126.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCustomFormatService("dd/MM/yy");
            Text126.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text127
            Text127 = new StiText();
            // Text127 covers 15.4 to 16.8 and is centred, like its caption Text118, using the same
            // dd/MM/yy pattern as Text126 and Text136.
            Text127.ClientRectangle = new RectangleD(15.4, 0.09, 1.4, 0.4);
            Text127.Guid = "df19acb0e126488aa19142a80157a494";
            Text127.HorAlignment = StiTextHorAlignment.Center;
            Text127.Name = "Text127";
            Text127.GetValue += new StiGetValueEventHandler(Text127__GetValue);
            Text127.Type = StiSystemTextType.Expression;
            Text127.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text127.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text127.Font = new System.Drawing.Font("Arial", 7F);
            Text127.Indicator = null;
            Text127.Interaction = null;
            Text127.Margins = new StiMargins(0, 0, 0, 0);
            Text127.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text127.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCustomFormatService("dd/MM/yy");
            Text127.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text128
            Text128 = new StiText();
            // Text128 covers 16.8 to 18.8 and shares its two-decimal format with Text129 and with
            // the Text33 total in the same column.
            Text128.ClientRectangle = new RectangleD(16.8, 0.09, 2, 0.4);
            Text128.Guid = "f7e46210baea484ca11434bb4eb31402";
            Text128.HorAlignment = StiTextHorAlignment.Right;
            Text128.Name = "Text128";
            Text128.GetValue += new StiGetValueEventHandler(Text128__GetValue);
            Text128.Type = StiSystemTextType.Expression;
            Text128.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text128.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text128.Font = new System.Drawing.Font("Arial", 7F);
            Text128.Indicator = null;
            Text128.Interaction = null;
            Text128.Margins = new StiMargins(0, 0, 0, 0);
            Text128.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text128.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text128.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text129
            Text129 = new StiText();
            // Text129 covers 18.8 to 20.8, under Text119 and in line with the Text32 total.
            Text129.ClientRectangle = new RectangleD(18.8, 0.09, 2, 0.4);
            Text129.Guid = "4a9b9a582f8f4709b327320ae042812c";
            Text129.HorAlignment = StiTextHorAlignment.Right;
            Text129.Name = "Text129";
            Text129.GetValue += new StiGetValueEventHandler(Text129__GetValue);
            Text129.Type = StiSystemTextType.Expression;
            Text129.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text129.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text129.Font = new System.Drawing.Font("Arial", 7F);
            Text129.Indicator = null;
            Text129.Interaction = null;
            Text129.Margins = new StiMargins(0, 0, 0, 0);
            Text129.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text129.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            Text129.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text130
            Text130 = new StiText();
            // Text130 covers 22.8 to 24.8, under the Text113 caption.
            Text130.ClientRectangle = new RectangleD(22.8, 0.09, 2, 0.4);
            Text130.Guid = "609879e88200437e9ce9d6b9918a01ae";
            Text130.HorAlignment = StiTextHorAlignment.Right;
            Text130.Name = "Text130";
            Text130.GetValue += new StiGetValueEventHandler(Text130__GetValue);
            Text130.Type = StiSystemTextType.Expression;
            Text130.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text130.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text130.Font = new System.Drawing.Font("Arial", 7F);
            Text130.Indicator = null;
            Text130.Interaction = null;
            Text130.Margins = new StiMargins(0, 0, 0, 0);
            Text130.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // Compared with Text131 and Text132, the second and fourth arguments are swapped: "."
            // comes second and "," fourth. The third is 0, as in those two, so this column prints
            // its separators the other way round.
            Text130.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ".", 0, ",", 3, true, true, " ");
            Text130.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text131
            Text131 = new StiText();
            // Text131 covers 24.8 to 26.8. It is a SystemVariables text, while its Expression
            // neighbours differ, and it prints with 0 as the third format argument like the Text46
            // total.
            Text131.ClientRectangle = new RectangleD(24.8, 0.09, 2, 0.4);
            Text131.Guid = "a9016204e62946cebe0924ce4bedf7cc";
            Text131.HorAlignment = StiTextHorAlignment.Right;
            Text131.Name = "Text131";
            Text131.GetValue += new StiGetValueEventHandler(Text131__GetValue);
            Text131.Type = StiSystemTextType.SystemVariables;
            Text131.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text131.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text131.Font = new System.Drawing.Font("Arial", 7F);
            Text131.Indicator = null;
            Text131.Interaction = null;
            Text131.Margins = new StiMargins(0, 0, 0, 0);
            Text131.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text131.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, true, " ");
            Text131.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text132
            Text132 = new StiText();
            // Text132 covers 20.8 to 22.8, the same column as the Text31 total and the group
            // footer's Text137.
            Text132.ClientRectangle = new RectangleD(20.8, 0.09, 2, 0.4);
            Text132.Guid = "7fcea273dca44854a1b8ca5d77c62ddc";
            Text132.HorAlignment = StiTextHorAlignment.Right;
            Text132.Name = "Text132";
            Text132.GetValue += new StiGetValueEventHandler(Text132__GetValue);
            Text132.Type = StiSystemTextType.Expression;
            Text132.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text132.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text132.Font = new System.Drawing.Font("Arial", 7F);
            Text132.Indicator = null;
            Text132.Interaction = null;
            Text132.Margins = new StiMargins(0, 0, 0, 0);
            Text132.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text132.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, true, " ");
            Text132.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text133
            Text133 = new StiText();
            // Text133 is a narrow 0.2 cell from 26.7 to 26.9 that reaches the band's right edge,
            // using the same Footer1 style as the band.
            Text133.ClientRectangle = new RectangleD(26.7, 0.09, 0.2, 0.4);
            Text133.ComponentStyle = "Footer1";
            Text133.Guid = "dda27922447f4342a193cfc2ef126d9e";
            Text133.Name = "Text133";
            Text133.GetValue += new StiGetValueEventHandler(Text133__GetValue);
            Text133.Type = StiSystemTextType.SystemVariables;
            Text133.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text133.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            // 8.25-point regular with character set 0 differs from the 7-point font of the other
            // row cells.
            Text133.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            Text133.Indicator = null;
            Text133.Interaction = null;
            Text133.Margins = new StiMargins(0, 0, 0, 0);
            Text133.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text133.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text134
            Text134 = new StiText();
            // Text134 covers 1.4 to 3.0 under the left part of the Text122 caption. It has a
            // GetToolTip handler besides its value.
            Text134.ClientRectangle = new RectangleD(1.4, 0.09, 1.6, 0.4);
            Text134.Guid = "046b6d2ebbf7434e9d10b26bf1c13e74";
            Text134.Name = "Text134";
            Text134.GetValue += new StiGetValueEventHandler(Text134__GetValue);
            Text134.GetToolTip += new StiValueEventHandler(Text134__GetToolTip);
            Text134.Type = StiSystemTextType.Expression;
            Text134.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text134.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text134.Font = new System.Drawing.Font("Arial", 7F);
            Text134.Indicator = null;
            Text134.Interaction = null;
            Text134.Margins = new StiMargins(0, 0, 0, 0);
            Text134.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text134.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text135
            Text135 = new StiText();
            // Text135 starts at 2.4 and is 2.8 wide, ending at 5.2, where the next caption,
            // Text115, begins.
            Text135.ClientRectangle = new RectangleD(2.4, 0.09, 2.8, 0.4);
            Text135.Guid = "5952542921f54bfa94e928988cf6c39e";
            Text135.Name = "Text135";
            Text135.GetValue += new StiGetValueEventHandler(Text135__GetValue);
            Text135.Type = StiSystemTextType.SystemVariables;
            Text135.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text135.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text135.Font = new System.Drawing.Font("Arial", 7F);
            Text135.Indicator = null;
            Text135.Interaction = null;
            Text135.Margins = new StiMargins(0, 0, 0, 0);
            Text135.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text135.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            #region StiText Text136
            Text136 = new StiText();
            // Text136 covers 7.0 to 8.4 under Text120 and uses the same centred dd/MM/yy date form
            // as Text127.
            Text136.ClientRectangle = new RectangleD(7, 0.09, 1.4, 0.4);
            Text136.Guid = "941303714e6d4b419ef9370e64baae09";
            Text136.HorAlignment = StiTextHorAlignment.Center;
            Text136.Name = "Text136";
            Text136.GetValue += new StiGetValueEventHandler(Text136__GetValue);
            Text136.Type = StiSystemTextType.Expression;
            Text136.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            Text136.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
            Text136.Font = new System.Drawing.Font("Arial", 7F);
            Text136.Indicator = null;
            Text136.Interaction = null;
            Text136.Margins = new StiMargins(0, 0, 0, 0);
            Text136.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            Text136.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCustomFormatService("dd/MM/yy");
            Text136.TextOptions = new StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            #endregion

            // With no relation name and no master component, DataBand2 is not a detail band of
            // another band. It walks its whole data source on its own.
            DataBand2.DataRelationName = null;
            DataBand2.Interaction = null;
            DataBand2.MasterComponent = null;
            #endregion

            #region StiGroupFooterBand GroupFooterBand3
            // GroupFooterBand3 covers 6.8 to 8.0 at design time and closes each group opened by
            // GroupHeaderBand3. CanShrink lets it print shorter than 1.2.
            GroupFooterBand3 = new StiGroupFooterBand();
            GroupFooterBand3.CanShrink = true;
            GroupFooterBand3.ClientRectangle = new RectangleD(0, 6.8, 26.9, 1.2);
            GroupFooterBand3.Name = "GroupFooterBand3";
            GroupFooterBand3.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            GroupFooterBand3.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);

            #region StiText Text137
            // Text137 covers 20.8 to 22.8, lining up with the Text117 caption, the row cell
            // Text132 and the Text31 total.
            Text137 = new StiText();
            Text137.ClientRectangle = new RectangleD(20.8, 0.29, 2, 0.4);
            Text137.Guid = "cfb0216ce93a4d3795d2b8b8bb644914";
            Text137.HorAlignment = StiTextHorAlignment.Right;
            Text137.Name = "Text137";
            Text137.GetValue += new StiGetValueEventHandler(Text137__GetValue);
            // Type None, as with Text31 to Text33, means the box shows what Text137__GetValue
            // returns.
            Text137.Type = StiSystemTextType.None;
            // Text137's region ends after its border with fewer properties set than its look-alike
            // Text31. Its brush, font and format are not assigned in this method.
            Text137.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            #endregion
            #endregion
            #endregion

            // The next stage is called last, after every object this method creates exists,
            // including GroupFooterBand3 and Text137. Moving this call earlier would let
            // InitializeComponent3 run before those fields are assigned.
            InitializeComponent3();
        }
        #endregion 
    }
}
