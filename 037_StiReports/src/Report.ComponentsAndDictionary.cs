/*
 * Finishes building a two-page report in memory. It completes the group footer and footer cells of
 * the page Emitidos, creates the printer settings and the shared styles, and then links every band
 * and text cell to its page and parent. Next it hooks the band and report render events, hands the
 * engine its sixteen Sum objects, fills each band's and page's component list, and builds the data
 * dictionary. The order matters: each cell is created and styled first, then given Page and
 * Parent, and only after that placed in a Components list. Last come the data sources, each with
 * its typed columns and a Connecting handler.
 */
#region StiGenerator generated code
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Components.TextFormats;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Print;
using System;
using System.Drawing;

namespace StiReports
{
    /// <summary>
    /// Класс, описывающий отчет.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
    /// <summary>
    /// Reads many fields without creating them and dereferences them straight away, so they must
    /// already hold objects before this runs or it throws NullReferenceException. These include
    /// GroupFooterBand2, both pages, every band, most text cells, Pendientes_Watermark,
    /// Text3_Interaction, Text61_Interaction, the sixteen Sum objects and every data source. The
    /// cells and bands that it does create are ready for the linking steps further down.
    /// </summary>
    public void InitializeComponent3() {
// RectangleD is x, y, width, height in the report's units. The band spans the full width of 26.9,
// and its rightmost cell, Text82 at 24.8 with width 2, ends at 26.8, so all five cells fit inside
// it.
GroupFooterBand2.ClientRectangle = new RectangleD(0, 6.2, 26.9, 1.2);
GroupFooterBand2.Guid = "3b4074bc5a9f4aaa9d6048ecdb66d55c";
GroupFooterBand2.Name = "GroupFooterBand2";
// StiBorderSides.None means no border line is drawn, so the colour, width and pen style here only
// take effect if the sides are changed later.
GroupFooterBand2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
GroupFooterBand2.Brush = new StiSolidBrush(Color.Transparent);
// Each of the five group-footer cells is built the same way: create it, position it, set Guid and
// Name, hook its GetValue handler, set its Type, then set border, brush, font, margins, text
// colour, number format and text options. A new cell copied from this pattern needs all of these
// steps plus the Page, Parent and AddRange entries further down.
Text79 = new StiText();
// The three right-aligned sum columns sit edge to edge. Text81 runs from 16.6 to 18.6, Text80 from
// 18.6 to 20.8 (width 2.2), and this cell from 20.8 to 22.8. A change in one width shifts the join
// with its neighbour.
Text79.ClientRectangle = new RectangleD(20.8, 0.09, 2, 0.4);
Text79.Guid = "db3625c25bb244b5976d36c5233cecb3";
Text79.HorAlignment = StiTextHorAlignment.Right;
Text79.Name = "Text79";
// The engine raises GetValue while rendering to get this cell's text. The handler's result is then
// shaped by the TextFormat set below, so the handler supplies a raw number and not a formatted
// string.
Text79.GetValue += Text79__GetValue;
Text79.Type = StiSystemTextType.None;
Text79.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text79.Brush = new StiSolidBrush(Color.Transparent);
Text79.Font = new Font("Arial", 8.0f, FontStyle.Bold);
// Null Indicator and Interaction mean the cell has no indicator and no interactive action when
// viewed. Only Text3 and Text61 get an Interaction object further down.
Text79.Indicator = null;
Text79.Interaction = null;
Text79.Margins = new StiMargins(0, 0, 0, 0);
Text79.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
// The number format is applied to the value from GetValue. All ten footer cells in this method
// pass the same eight arguments, except Text82, whose third argument is 0 instead of 2.
Text79.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
// HotkeyPrefix.None makes an ampersand print as itself instead of marking a hotkey.
// StringTrimming.None means text too long for the 0.4-high cell is not shortened with an ellipsis.
Text79.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text80 = new StiText();
Text80.ClientRectangle = new RectangleD(18.6, 0.09, 2.2, 0.4);
Text80.Guid = "1b383cb0da814193a579b881c1c7e8a0";
Text80.HorAlignment = StiTextHorAlignment.Right;
Text80.Name = "Text80";
Text80.GetValue += Text80__GetValue;
Text80.Type = StiSystemTextType.None;
Text80.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text80.Brush = new StiSolidBrush(Color.Transparent);
Text80.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text80.Indicator = null;
Text80.Interaction = null;
Text80.Margins = new StiMargins(0, 0, 0, 0);
Text80.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text80.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text80.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text81 = new StiText();
Text81.ClientRectangle = new RectangleD(16.6, 0.09, 2, 0.4);
Text81.Guid = "e2cb1c349560484aa8ebcaed329c7553";
Text81.HorAlignment = StiTextHorAlignment.Right;
Text81.Name = "Text81";
Text81.GetValue += Text81__GetValue;
Text81.Type = StiSystemTextType.None;
Text81.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text81.Brush = new StiSolidBrush(Color.Transparent);
Text81.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text81.Indicator = null;
Text81.Interaction = null;
Text81.Margins = new StiMargins(0, 0, 0, 0);
Text81.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text81.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text81.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text82 = new StiText();
// This cell is the rightmost column. It starts at 24.8, which leaves a gap of 2.0 after Text79
// ends at 22.8.
Text82.ClientRectangle = new RectangleD(24.8, 0.09, 2, 0.4);
Text82.Guid = "be7cbfadc6824ab09319854f43650137";
Text82.HorAlignment = StiTextHorAlignment.Right;
Text82.Name = "Text82";
Text82.GetValue += Text82__GetValue;
Text82.Type = StiSystemTextType.DataColumn;
Text82.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text82.Brush = new StiSolidBrush(Color.Transparent);
Text82.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text82.Indicator = null;
Text82.Interaction = null;
Text82.Margins = new StiMargins(0, 0, 0, 0);
Text82.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
// Here the third argument is 0, where the other footer cells have 2. This is the only group-footer
// cell whose format differs from the rest.
Text82.TextFormat = new StiNumberFormatService(1, ",", 0, ".", 3, true, true, " ");
Text82.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text83 = new StiText();
// This cell runs from 12.6 to 15.4, which leaves a gap of 1.2 before Text81 at 16.6. It sets no
// HorAlignment, so it keeps the component default instead of the Right used by the four number
// cells beside it.
Text83.ClientRectangle = new RectangleD(12.6, 0.09, 2.8, 0.4);
Text83.Guid = "9a18a6686dcd4d60a9bfb1537b861794";
Text83.Name = "Text83";
// This cell lives in a group footer that repeats for every group, so PrintOn lets it print on
// every page, beside the sums of each group.
Text83.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.AllPages;
Text83.GetValue += Text83__GetValue;
Text83.Type = StiSystemTextType.DataColumn;
Text83.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text83.Brush = new StiSolidBrush(Color.Transparent);
Text83.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text83.Indicator = null;
Text83.Interaction = null;
Text83.Margins = new StiMargins(0, 0, 0, 0);
Text83.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text83.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text83.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
GroupFooterBand2.Interaction = null;
// The footer sits at y 8.2 in the page layout, below the group footer, which ends at 6.2 + 1.2 =
// 7.4. Its cells sit at y 0.29 within the band's height of 1.6, against 0.09 in the group footer.
FooterBand2 = new StiFooterBand();
FooterBand2.ClientRectangle = new RectangleD(0, 8.2, 26.9, 1.6);
FooterBand2.Guid = "0759ab2dca91421bbc6aa2fbc3e21108";
FooterBand2.Name = "FooterBand2";
FooterBand2.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
FooterBand2.PrintOnAllPages = true;
FooterBand2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
FooterBand2.Brush = new StiSolidBrush(Color.Transparent);
// The five footer cells repeat the group footer's columns at the same x and width. Text84 matches
// Text79 at 20.8, Text87 matches Text80 at 18.6, Text89 matches Text81 at 16.6, Text91 matches
// Text83 at 12.6 and Text92 matches Text82 at 24.8. Moving a column means moving both cells. Each
// footer cell also sets PrintOn to OnlyLastPage.
Text84 = new StiText();
Text84.ClientRectangle = new RectangleD(20.8, 0.29, 2, 0.4);
Text84.Guid = "dafa232fddc4464a9d126762d9aaa975";
Text84.HorAlignment = StiTextHorAlignment.Right;
Text84.Name = "Text84";
Text84.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
Text84.GetValue += Text84__GetValue;
Text84.Type = StiSystemTextType.None;
Text84.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text84.Brush = new StiSolidBrush(Color.Transparent);
Text84.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text84.Indicator = null;
Text84.Interaction = null;
Text84.Margins = new StiMargins(0, 0, 0, 0);
Text84.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text84.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text84.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text87 = new StiText();
Text87.ClientRectangle = new RectangleD(18.6, 0.29, 2.2, 0.4);
Text87.Guid = "940355cd64634abea3892bf10b72063e";
Text87.HorAlignment = StiTextHorAlignment.Right;
Text87.Name = "Text87";
Text87.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
Text87.GetValue += Text87__GetValue;
Text87.Type = StiSystemTextType.None;
Text87.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text87.Brush = new StiSolidBrush(Color.Transparent);
Text87.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text87.Indicator = null;
Text87.Interaction = null;
Text87.Margins = new StiMargins(0, 0, 0, 0);
Text87.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text87.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text87.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text89 = new StiText();
Text89.ClientRectangle = new RectangleD(16.6, 0.29, 2, 0.4);
Text89.Guid = "4924da6f190844afb260581882988a5d";
Text89.HorAlignment = StiTextHorAlignment.Right;
Text89.Name = "Text89";
Text89.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
Text89.GetValue += Text89__GetValue;
Text89.Type = StiSystemTextType.None;
Text89.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text89.Brush = new StiSolidBrush(Color.Transparent);
Text89.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text89.Indicator = null;
Text89.Interaction = null;
Text89.Margins = new StiMargins(0, 0, 0, 0);
Text89.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text89.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text89.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
Text91 = new StiText();
Text91.ClientRectangle = new RectangleD(12.6, 0.29, 2.8, 0.4);
Text91.Guid = "4f9348976bc84424991691abd87036a8";
Text91.Name = "Text91";
Text91.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
Text91.GetValue += Text91__GetValue;
Text91.Type = StiSystemTextType.DataColumn;
Text91.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text91.Brush = new StiSolidBrush(Color.Transparent);
Text91.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text91.Indicator = null;
Text91.Interaction = null;
Text91.Margins = new StiMargins(0, 0, 0, 0);
Text91.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text91.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text91.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
// Unlike Text82, its counterpart above, this cell passes 2 as the third format argument.
Text92 = new StiText();
Text92.ClientRectangle = new RectangleD(24.8, 0.29, 2, 0.4);
Text92.Guid = "7b403b858f2f422bb899453ce30f16d3";
Text92.HorAlignment = StiTextHorAlignment.Right;
Text92.Name = "Text92";
Text92.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
Text92.GetValue += Text92__GetValue;
Text92.Type = StiSystemTextType.DataColumn;
Text92.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
Text92.Brush = new StiSolidBrush(Color.Transparent);
Text92.Font = new Font("Arial", 8.0f, FontStyle.Bold);
Text92.Indicator = null;
Text92.Interaction = null;
Text92.Margins = new StiMargins(0, 0, 0, 0);
Text92.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
Text92.TextFormat = new StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
Text92.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
FooterBand2.Interaction = null;
// Emitidos gets a margin of 0.5 on all four sides. Pendientes gets no margin or Excel sheet
// setting in this method.
Emitidos.ExcelSheetValue = null;
Emitidos.Interaction = null;
Emitidos.Margins = new StiMargins(0.5, 0.5, 0.5, 0.5);
// The watermark colour has alpha 50 out of 255, about one fifth opacity, so any watermark text
// shows faintly behind the content at 100 pt. The image is null and no watermark text is set here.
Emitidos_Watermark = new StiWatermark();
Emitidos_Watermark.Font = new Font("Arial", 100.0f);
Emitidos_Watermark.Image = null;
Emitidos_Watermark.TextBrush = new StiSolidBrush(Color.FromArgb(50, 0, 0, 0));
// Created with default values and stored in a field. It only reaches the report at the
// PrinterSettings assignment further down.
Report_PrinterSettings = new StiPrinterSettings();
// Components pick a style by its Name string, and that string differs from the field name, for
// example Title1 for StyleTitle1. Renaming Name cuts the link to every component that names it.
// Every style here except CrossTab sets AllowUseBorderSides to false, so applying one keeps the
// component's own border sides.
StyleTitle1 = new StiStyle();
StyleTitle1.AllowUseBorderSides = false;
StyleTitle1.Description = @"";
StyleTitle1.HorAlignment = StiTextHorAlignment.Right;
StyleTitle1.Name = "Title1";
StyleTitle1.VertAlignment = StiVertAlignment.Center;
StyleTitle1.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleTitle1.Brush = new StiSolidBrush(Color.Transparent);
StyleTitle1.Font = new Font("Arial", 19F);
StyleTitle1.Image = null;
StyleTitle1.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
StyleTitle2 = new StiStyle();
StyleTitle2.AllowUseBorderSides = false;
StyleTitle2.Description = @"";
StyleTitle2.Name = "Title2";
StyleTitle2.VertAlignment = StiVertAlignment.Center;
StyleTitle2.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 102, 77, 38), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleTitle2.Brush = new StiSolidBrush(Color.Transparent);
StyleTitle2.Font = new Font("Arial", 9F);
StyleTitle2.Image = null;
StyleTitle2.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
StyleHeader1 = new StiStyle();
StyleHeader1.AllowUseBorderSides = false;
StyleHeader1.Description = @"";
StyleHeader1.Name = "Header1";
StyleHeader1.VertAlignment = StiVertAlignment.Center;
StyleHeader1.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleHeader1.Brush = new StiSolidBrush(Color.Transparent);
StyleHeader1.Font = new Font("Arial", 19F);
StyleHeader1.Image = null;
StyleHeader1.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
StyleHeader2 = new StiStyle();
StyleHeader2.AllowUseBorderSides = false;
StyleHeader2.Description = @"";
StyleHeader2.HorAlignment = StiTextHorAlignment.Center;
StyleHeader2.Name = "Header2";
StyleHeader2.VertAlignment = StiVertAlignment.Center;
StyleHeader2.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleHeader2.Brush = new StiSolidBrush(Color.Transparent);
StyleHeader2.Font = new Font("Arial", 12F, FontStyle.Bold);
StyleHeader2.Image = null;
StyleHeader2.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
StyleHeader3 = new StiStyle();
StyleHeader3.AllowUseBorderSides = false;
StyleHeader3.AllowUseHorAlignment = true;
StyleHeader3.AllowUseVertAlignment = true;
StyleHeader3.Description = @"";
StyleHeader3.HorAlignment = StiTextHorAlignment.Center;
StyleHeader3.Name = "Header3";
StyleHeader3.VertAlignment = StiVertAlignment.Center;
// StyleHeader3 and StyleHeader4 are the only styles here whose border names all four sides.
// Because AllowUseBorderSides is false, applying them keeps each component's own sides and takes
// only the other border properties.
StyleHeader3.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleHeader3.Brush = new StiSolidBrush(Color.FromArgb(255, 242, 234, 221));
StyleHeader3.Font = new Font("Arial", 9F, FontStyle.Bold);
StyleHeader3.Image = null;
StyleHeader3.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
StyleHeader4 = new StiStyle();
StyleHeader4.AllowUseBorderSides = false;
StyleHeader4.Description = @"";
StyleHeader4.HorAlignment = StiTextHorAlignment.Center;
StyleHeader4.Name = "Header4";
StyleHeader4.VertAlignment = StiVertAlignment.Center;
StyleHeader4.Border = new StiBorder(StiBorderSides.All, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleHeader4.Brush = new StiSolidBrush(Color.Transparent);
StyleHeader4.Font = new Font("Arial", 9F, FontStyle.Bold);
StyleHeader4.Image = null;
StyleHeader4.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
StyleData1 = new StiStyle();
StyleData1.AllowUseBorderSides = false;
StyleData1.Description = @"";
StyleData1.Name = "Data1";
StyleData1.VertAlignment = StiVertAlignment.Center;
StyleData1.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleData1.Brush = new StiSolidBrush(Color.Transparent);
StyleData1.Font = new Font("Arial", 9F);
StyleData1.Image = null;
StyleData1.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
// With border formatting, border sides, font, text brush and text options all switched off,
// applying Data2 leaves a component's font, text colour, border and text options unchanged. The
// visible effect is mainly the light background brush.
StyleData2 = new StiStyle();
StyleData2.AllowUseBorderFormatting = false;
StyleData2.AllowUseBorderSides = false;
StyleData2.AllowUseFont = false;
StyleData2.AllowUseTextBrush = false;
StyleData2.AllowUseTextOptions = false;
StyleData2.Description = @"";
StyleData2.Name = "Data2";
StyleData2.Border = new StiBorder(StiBorderSides.None, Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleData2.Brush = new StiSolidBrush(Color.FromArgb(255, 240, 237, 232));
StyleData2.Font = new Font("Arial", 9F);
StyleData2.Image = null;
StyleData2.TextBrush = new StiSolidBrush(Color.Black);
StyleData3 = new StiStyle();
StyleData3.AllowUseBorderSides = false;
StyleData3.Description = @"";
StyleData3.Name = "Data3";
StyleData3.VertAlignment = StiVertAlignment.Center;
StyleData3.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleData3.Brush = new StiSolidBrush(Color.FromArgb(255, 240, 237, 232));
StyleData3.Font = new Font("Arial", 9F);
StyleData3.Image = null;
StyleData3.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
StyleFooter1 = new StiStyle();
StyleFooter1.AllowUseBorderSides = false;
StyleFooter1.Description = @"";
StyleFooter1.Name = "Footer1";
StyleFooter1.VertAlignment = StiVertAlignment.Center;
StyleFooter1.Border = new StiBorder(StiBorderSides.Top, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleFooter1.Brush = new StiSolidBrush(Color.Transparent);
// Font(string, float) also measures in points, so the explicit unit and charset 0 on this line
// change nothing about the unit. The size is 8.25, against 8.0 for the footer cells above.
StyleFooter1.Font = new Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, 0);
StyleFooter1.Image = null;
StyleFooter1.TextBrush = new StiSolidBrush(Color.FromArgb(255, 102, 77, 38));
StyleFooter2 = new StiStyle();
StyleFooter2.AllowUseBorderSides = false;
StyleFooter2.Description = @"";
StyleFooter2.HorAlignment = StiTextHorAlignment.Right;
StyleFooter2.Name = "Footer2";
StyleFooter2.VertAlignment = StiVertAlignment.Center;
StyleFooter2.Border = new StiBorder(StiBorderSides.None, Color.FromArgb(255, 193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(Color.Black), false);
StyleFooter2.Brush = new StiSolidBrush(Color.Transparent);
StyleFooter2.Font = new Font("Arial", 12F, FontStyle.Bold);
StyleFooter2.Image = null;
StyleFooter2.TextBrush = new StiSolidBrush(Color.FromArgb(255, 193, 152, 89));
// The cross-tab style sets only a colour and a name. It is the one StiCrossTabStyle among the
// twelve styles added below.
StyleCrossTab = new StiCrossTabStyle();
StyleCrossTab.Color = Color.FromArgb(255, 242, 234, 221);
StyleCrossTab.Description = @"";
StyleCrossTab.Name = "CrossTab";
// This is the point where the default printer settings created above become the report's own.
PrinterSettings = Report_PrinterSettings;
// Linking each page to this report and to its watermark comes before linking the bands, so every
// band and cell below can reach its page.
Pendientes.Report = this;
Pendientes.Watermark = Pendientes_Watermark;
// The same two-step link follows for every component: Page is always the page that owns the band,
// and Parent is the page for a band and the band for a text cell. Moving a cell to another band
// means changing its Parent here and moving it to that band's AddRange list below. If one is
// changed without the other, the two disagree.
PageHeaderBand1.Page = Pendientes;
PageHeaderBand1.Parent = Pendientes;
Text1.Page = Pendientes;
Text1.Parent = PageHeaderBand1;
Text22.Page = Pendientes;
Text22.Parent = PageHeaderBand1;
Text23.Page = Pendientes;
Text23.Parent = PageHeaderBand1;
Text35.Page = Pendientes;
Text35.Parent = PageHeaderBand1;
Text36.Page = Pendientes;
Text36.Parent = PageHeaderBand1;
Text38.Page = Pendientes;
Text38.Parent = PageHeaderBand1;
Text40.Page = Pendientes;
Text40.Parent = PageHeaderBand1;
Text42.Page = Pendientes;
Text42.Parent = PageHeaderBand1;
Text18.Page = Pendientes;
Text18.Parent = PageHeaderBand1;
Text37.Page = Pendientes;
Text37.Parent = PageHeaderBand1;
PageFooterBand2.Page = Pendientes;
PageFooterBand2.Parent = Pendientes;
Text39.Page = Pendientes;
Text39.Parent = PageFooterBand2;
Text49.Page = Pendientes;
Text49.Parent = PageFooterBand2;
GroupHeaderBand3.Page = Pendientes;
GroupHeaderBand3.Parent = Pendientes;
Text85.Page = Pendientes;
Text85.Parent = GroupHeaderBand3;
Text86.Page = Pendientes;
Text86.Parent = GroupHeaderBand3;
Text88.Page = Pendientes;
Text88.Parent = GroupHeaderBand3;
Text10.Page = Pendientes;
Text10.Parent = GroupHeaderBand3;
Text12.Page = Pendientes;
Text12.Parent = GroupHeaderBand3;
Text7.Page = Pendientes;
Text7.Parent = GroupHeaderBand3;
Text13.Page = Pendientes;
Text13.Parent = GroupHeaderBand3;
Text4.Page = Pendientes;
Text4.Parent = GroupHeaderBand3;
Text9.Page = Pendientes;
Text9.Parent = GroupHeaderBand3;
Text19.Page = Pendientes;
Text19.Parent = GroupHeaderBand3;
Text20.Page = Pendientes;
Text20.Parent = GroupHeaderBand3;
Text2.Page = Pendientes;
Text2.Parent = GroupHeaderBand3;
Text47.Page = Pendientes;
Text47.Parent = GroupHeaderBand3;
Text41.Page = Pendientes;
Text41.Parent = GroupHeaderBand3;
Text94.Page = Pendientes;
Text94.Parent = GroupHeaderBand3;
// The data band holding the detail rows of Pendientes is a direct child of the page, like the
// header and footer bands around it.
Datasp_invTrazaOC_PE.Page = Pendientes;
Datasp_invTrazaOC_PE.Parent = Pendientes;
// Text3 and Text61, the first cells of the two data bands, are the only cells in this method given
// an Interaction object. Both objects must already exist, because they are only read here.
Text3.Interaction = Text3_Interaction;
Text3.Page = Pendientes;
Text3.Parent = Datasp_invTrazaOC_PE;
Text29.Page = Pendientes;
Text29.Parent = Datasp_invTrazaOC_PE;
Text25.Page = Pendientes;
Text25.Parent = Datasp_invTrazaOC_PE;
Text6.Page = Pendientes;
Text6.Parent = Datasp_invTrazaOC_PE;
Text11.Page = Pendientes;
Text11.Parent = Datasp_invTrazaOC_PE;
Text15.Page = Pendientes;
Text15.Parent = Datasp_invTrazaOC_PE;
Text16.Page = Pendientes;
Text16.Parent = Datasp_invTrazaOC_PE;
Text14.Page = Pendientes;
Text14.Parent = Datasp_invTrazaOC_PE;
Text24.Page = Pendientes;
Text24.Parent = Datasp_invTrazaOC_PE;
Text26.Page = Pendientes;
Text26.Parent = Datasp_invTrazaOC_PE;
Text43.Page = Pendientes;
Text43.Parent = Datasp_invTrazaOC_PE;
Text48.Page = Pendientes;
Text48.Parent = Datasp_invTrazaOC_PE;
Text44.Page = Pendientes;
Text44.Parent = Datasp_invTrazaOC_PE;
Text69.Page = Pendientes;
Text69.Parent = Datasp_invTrazaOC_PE;
GroupFooterBand1.Page = Pendientes;
GroupFooterBand1.Parent = Pendientes;
Text27.Page = Pendientes;
Text27.Parent = GroupFooterBand1;
Text28.Page = Pendientes;
Text28.Parent = GroupFooterBand1;
Text30.Page = Pendientes;
Text30.Parent = GroupFooterBand1;
Text45.Page = Pendientes;
Text45.Parent = GroupFooterBand1;
Text5.Page = Pendientes;
Text5.Parent = GroupFooterBand1;
FooterBand1.Page = Pendientes;
FooterBand1.Parent = Pendientes;
Text31.Page = Pendientes;
Text31.Parent = FooterBand1;
Text32.Page = Pendientes;
Text32.Parent = FooterBand1;
Text33.Page = Pendientes;
Text33.Parent = FooterBand1;
Text34.Page = Pendientes;
Text34.Parent = FooterBand1;
Text96.Page = Pendientes;
Text96.Parent = FooterBand1;
// Emitidos has the same shape as Pendientes: a page header with 10 cells, a page footer with 2, a
// group header with 15, a data band with 14, a group footer with 5 and a footer with 5. Both pages
// are wired in the same order.
Emitidos.Report = this;
Emitidos.Watermark = Emitidos_Watermark;
PageHeaderBand2.Page = Emitidos;
PageHeaderBand2.Parent = Emitidos;
Text72.Page = Emitidos;
Text72.Parent = PageHeaderBand2;
Text90.Page = Emitidos;
Text90.Parent = PageHeaderBand2;
Text95.Page = Emitidos;
Text95.Parent = PageHeaderBand2;
Text98.Page = Emitidos;
Text98.Parent = PageHeaderBand2;
Text100.Page = Emitidos;
Text100.Parent = PageHeaderBand2;
Text101.Page = Emitidos;
Text101.Parent = PageHeaderBand2;
Text102.Page = Emitidos;
Text102.Parent = PageHeaderBand2;
Text103.Page = Emitidos;
Text103.Parent = PageHeaderBand2;
Text104.Page = Emitidos;
Text104.Parent = PageHeaderBand2;
Text105.Page = Emitidos;
Text105.Parent = PageHeaderBand2;
PageFooterBand3.Page = Emitidos;
PageFooterBand3.Parent = Emitidos;
Text62.Page = Emitidos;
Text62.Parent = PageFooterBand3;
Text71.Page = Emitidos;
Text71.Parent = PageFooterBand3;
GroupHeaderBand1.Page = Emitidos;
GroupHeaderBand1.Parent = Emitidos;
Text8.Page = Emitidos;
Text8.Parent = GroupHeaderBand1;
Text17.Page = Emitidos;
Text17.Parent = GroupHeaderBand1;
Text21.Page = Emitidos;
Text21.Parent = GroupHeaderBand1;
Text46.Page = Emitidos;
Text46.Parent = GroupHeaderBand1;
Text50.Page = Emitidos;
Text50.Parent = GroupHeaderBand1;
Text51.Page = Emitidos;
Text51.Parent = GroupHeaderBand1;
Text52.Page = Emitidos;
Text52.Parent = GroupHeaderBand1;
Text53.Page = Emitidos;
Text53.Parent = GroupHeaderBand1;
Text54.Page = Emitidos;
Text54.Parent = GroupHeaderBand1;
Text55.Page = Emitidos;
Text55.Parent = GroupHeaderBand1;
Text56.Page = Emitidos;
Text56.Parent = GroupHeaderBand1;
Text57.Page = Emitidos;
Text57.Parent = GroupHeaderBand1;
Text58.Page = Emitidos;
Text58.Parent = GroupHeaderBand1;
Text59.Page = Emitidos;
Text59.Parent = GroupHeaderBand1;
Text60.Page = Emitidos;
Text60.Parent = GroupHeaderBand1;
DataBand1.Page = Emitidos;
DataBand1.Parent = Emitidos;
Text61.Interaction = Text61_Interaction;
Text61.Page = Emitidos;
Text61.Parent = DataBand1;
Text63.Page = Emitidos;
Text63.Parent = DataBand1;
Text64.Page = Emitidos;
Text64.Parent = DataBand1;
Text65.Page = Emitidos;
Text65.Parent = DataBand1;
Text66.Page = Emitidos;
Text66.Parent = DataBand1;
Text67.Page = Emitidos;
Text67.Parent = DataBand1;
Text68.Page = Emitidos;
Text68.Parent = DataBand1;
Text70.Page = Emitidos;
Text70.Parent = DataBand1;
Text73.Page = Emitidos;
Text73.Parent = DataBand1;
Text74.Page = Emitidos;
Text74.Parent = DataBand1;
Text75.Page = Emitidos;
Text75.Parent = DataBand1;
Text76.Page = Emitidos;
Text76.Parent = DataBand1;
Text77.Page = Emitidos;
Text77.Parent = DataBand1;
Text78.Page = Emitidos;
Text78.Parent = DataBand1;
GroupFooterBand2.Page = Emitidos;
GroupFooterBand2.Parent = Emitidos;
Text79.Page = Emitidos;
Text79.Parent = GroupFooterBand2;
Text80.Page = Emitidos;
Text80.Parent = GroupFooterBand2;
Text81.Page = Emitidos;
Text81.Parent = GroupFooterBand2;
Text82.Page = Emitidos;
Text82.Parent = GroupFooterBand2;
Text83.Page = Emitidos;
Text83.Parent = GroupFooterBand2;
FooterBand2.Page = Emitidos;
FooterBand2.Parent = Emitidos;
Text84.Page = Emitidos;
Text84.Parent = FooterBand2;
Text87.Page = Emitidos;
Text87.Parent = FooterBand2;
Text89.Page = Emitidos;
Text89.Parent = FooterBand2;
Text91.Page = Emitidos;
Text91.Parent = FooterBand2;
Text92.Page = Emitidos;
Text92.Parent = FooterBand2;
// Each of the four bands gets all three events. BeginRender and EndRender surround the band's
// rendering, and Rendering is raised as the band is rendered. For each band, the handler name is
// the band name followed by the event name.
this.GroupHeaderBand3.BeginRender += new System.EventHandler(this.GroupHeaderBand3__BeginRender);
this.Datasp_invTrazaOC_PE.BeginRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__BeginRender);
this.GroupHeaderBand1.BeginRender += new System.EventHandler(this.GroupHeaderBand1__BeginRender);
this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
this.GroupHeaderBand3.EndRender += new System.EventHandler(this.GroupHeaderBand3__EndRender);
this.Datasp_invTrazaOC_PE.EndRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__EndRender);
this.GroupHeaderBand1.EndRender += new System.EventHandler(this.GroupHeaderBand1__EndRender);
this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
this.Datasp_invTrazaOC_PE.Rendering += new System.EventHandler(this.Datasp_invTrazaOC_PE__Rendering);
this.GroupHeaderBand1.Rendering += new System.EventHandler(this.GroupHeaderBand1__Rendering);
this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
// The report-level EndRender is raised once the whole report has been rendered, after both pages.
this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
// The array length must equal the number of items, sixteen here. The first eight are the
// Pendientes group footer and footer sums and the last eight are the Emitidos ones. Text83,
// Text91, Text5 and Text34 have no Sum entry here, so the GetValue handlers of those cells do not
// use a registered total.
this.AggregateFunctions = new object[16] {
    Text27_Sum, 
    Text28_Sum, 
    Text30_Sum, 
    Text45_Sum, 
    Text31_Sum, 
    Text32_Sum, 
    Text33_Sum, 
    Text96_Sum, 
    Text79_Sum, 
    Text80_Sum, 
    Text81_Sum, 
    Text82_Sum, 
    Text84_Sum, 
    Text87_Sum, 
    Text89_Sum, 
    Text92_Sum};
// Clearing before AddRange keeps a second call of this method from adding every child twice. The
// order in each list is the order of the band's components.
this.PageHeaderBand1.Components.Clear();
this.PageHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text1, 
    Text22, 
    Text23, 
    Text35, 
    Text36, 
    Text38, 
    Text40, 
    Text42, 
    Text18, 
    Text37});
this.PageFooterBand2.Components.Clear();
this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text39, 
    Text49});
this.GroupHeaderBand3.Components.Clear();
this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text85, 
    Text86, 
    Text88, 
    Text10, 
    Text12, 
    Text7, 
    Text13, 
    Text4, 
    Text9, 
    Text19, 
    Text20, 
    Text2, 
    Text47, 
    Text41, 
    Text94});
this.Datasp_invTrazaOC_PE.Components.Clear();
this.Datasp_invTrazaOC_PE.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text3, 
    Text29, 
    Text25, 
    Text6, 
    Text11, 
    Text15, 
    Text16, 
    Text14, 
    Text24, 
    Text26, 
    Text43, 
    Text48, 
    Text44, 
    Text69});
this.GroupFooterBand1.Components.Clear();
this.GroupFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text27, 
    Text28, 
    Text30, 
    Text45, 
    Text5});
this.FooterBand1.Components.Clear();
this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text31, 
    Text32, 
    Text33, 
    Text34, 
    Text96});
this.Pendientes.Components.Clear();
// The band order matters for grouping. GroupHeaderBand3 comes right before the data band and
// GroupFooterBand1 right after it, which ties that group header and footer to
// Datasp_invTrazaOC_PE. Reordering them can detach the grouping.
this.Pendientes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    PageHeaderBand1, 
    PageFooterBand2, 
    GroupHeaderBand3, 
    Datasp_invTrazaOC_PE, 
    GroupFooterBand1, 
    FooterBand1});
this.PageHeaderBand2.Components.Clear();
this.PageHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text72, 
    Text90, 
    Text95, 
    Text98, 
    Text100, 
    Text101, 
    Text102, 
    Text103, 
    Text104, 
    Text105});
this.PageFooterBand3.Components.Clear();
this.PageFooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text62, 
    Text71});
this.GroupHeaderBand1.Components.Clear();
this.GroupHeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text8, 
    Text17, 
    Text21, 
    Text46, 
    Text50, 
    Text51, 
    Text52, 
    Text53, 
    Text54, 
    Text55, 
    Text56, 
    Text57, 
    Text58, 
    Text59, 
    Text60});
this.DataBand1.Components.Clear();
this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text61, 
    Text63, 
    Text64, 
    Text65, 
    Text66, 
    Text67, 
    Text68, 
    Text70, 
    Text73, 
    Text74, 
    Text75, 
    Text76, 
    Text77, 
    Text78});
this.GroupFooterBand2.Components.Clear();
this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text79, 
    Text80, 
    Text81, 
    Text82, 
    Text83});
this.FooterBand2.Components.Clear();
this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    Text84, 
    Text87, 
    Text89, 
    Text91, 
    Text92});
this.Emitidos.Components.Clear();
this.Emitidos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
    PageHeaderBand2, 
    PageFooterBand3, 
    GroupHeaderBand1, 
    DataBand1, 
    GroupFooterBand2, 
    FooterBand2});
// Pages render in list order, so Pendientes is output before Emitidos.
this.Pages.Clear();
this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
    Pendientes, 
    Emitidos});
// All twelve styles must be in this collection for components to find them by name.
this.Styles.Clear();
this.Styles.AddRange(new Stimulsoft.Report.StiBaseStyle[] {
    StyleTitle1, 
    StyleTitle2, 
    StyleHeader1, 
    StyleHeader2, 
    StyleHeader3, 
    StyleHeader4, 
    StyleData1, 
    StyleData2, 
    StyleData3, 
    StyleFooter1, 
    StyleFooter2, 
    StyleCrossTab});
// Each column passes the same string for all three name arguments, so the name used in expressions
// matches the name in the result set. The declared type is the type the report reads, such as int
// for rutemp, byte[] for imagen1 and DateTime for fecha_resol. There are thirty columns in all.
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
// A source is added to DataSources only after its columns are defined. Every source below follows
// the same order.
this.DataSources.Add(this.sp_Registro_Sel);
// DatosSucursal and priSucursales declare the same two columns in opposite order, with codsuc as
// long in both.
this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long))});
this.DataSources.Add(this.DatosSucursal);
this.conCtacte.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(string)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
this.DataSources.Add(this.conCtacte);
this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
this.DataSources.Add(this.priSucursales);
// This source declares nineteen columns. Quantities, Saldo, Precio and Total are decimal, which
// avoids the rounding drift of floating point when they are summed in the footers.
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
// The two parameters share the same type and size arguments and differ only in name.
this.sp_cotDespachosPendientes.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
    new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0)});
this.DataSources.Add(this.sp_cotDespachosPendientes);
// The type is set after the source is added and marks it as a stored-procedure call, not a plain
// query.
this.sp_cotDespachosPendientes.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
this.DataSources.Add(this.venVendedores);
// ConAnalisis and ConUnidadNegocio each have a column named descripcion. The names do not clash
// because a column is reached through its source.
this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
this.DataSources.Add(this.ConAnalisis);
this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
this.DataSources.Add(this.ConUnidadNegocio);
this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
    new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
    new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
this.DataSources.Add(this.datosfiltro);
// Registers one SQL database in the dictionary, with the same string as its name and alias. The
// connection string is a literal here, so changing the server or catalog means editing this line.
this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", @"Initial Catalog=ErpDatabase;Integrated Security=False;User ID=<user>;Data Source=db.example,49740;Persist Security Info=False", false));
// Connecting is raised before each source runs its query, and each handler named Get…_SqlCommand
// is hooked here. There are nine hooks, one for each source added to DataSources above, so a new
// data source needs its own line here as well.
this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
this.conCtacte.Connecting += new System.EventHandler(this.GetconCtacte_SqlCommand);
this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
this.sp_cotDespachosPendientes.Connecting += new System.EventHandler(this.Getsp_cotDespachosPendientes_SqlCommand);
this.venVendedores.Connecting += new System.EventHandler(this.GetvenVendedores_SqlCommand);
this.ConAnalisis.Connecting += new System.EventHandler(this.GetConAnalisis_SqlCommand);
this.ConUnidadNegocio.Connecting += new System.EventHandler(this.GetConUnidadNegocio_SqlCommand);
this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
        }
    }
}
#endregion StiGenerator generated code
