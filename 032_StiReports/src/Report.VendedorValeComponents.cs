/*
 * Builds part of a Stimulsoft report's component tree in code. It finishes styling Text57, then
 * creates and styles a title band, four group header bands, a two-row column header, a data band
 * bound to the sp_venMargenVentas source, two group footers and the first footer cells. Most text
 * cells follow the same sequence: construct, place with a RectangleD, set Guid and Name, attach a
 * GetValue handler from this partial class, then set type, alignment, border, fill, font, margins,
 * text colour, an optional number or date format, and text options. No cell stores literal text
 * here; values come from the Text…__GetValue and GroupHeaderBand…__GetValue handlers when the
 * report renders. The method needs Text57 and PageFooterBand6 to exist already, and it ends by
 * calling InitializeComponent10, so the set-up runs as one chain.
 */
using System;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// One link in a chain of set-up methods. Text57 and PageFooterBand6 are used here without
        /// being constructed, so whatever creates them must run first. The method finishes by
        /// calling InitializeComponent10. Fields such as Text51, ReportTitleBand6 and the header
        /// cells get new instances here, so calling the method a second time would replace those
        /// components, and the GetValue handlers would be attached to the new objects.
        /// </summary>
        public void InitializeComponent9()
        {

            // Text57 is styled here but not constructed, so its field must already hold an
            // instance; if it is null, this first assignment throws NullReferenceException. A
            // transparent brush leaves whatever lies behind the cell visible.
            this.Text57.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Arial 8 point regular is the size shared by Text51 and the value cells of
            // GroupHeaderBand17. The headings use 9 point bold, and the two title cells use 18 and
            // 14 point.
            this.Text57.Font = new System.Drawing.Font("Arial", 8F);
            // A null Indicator and a null Interaction leave the cell with no indicator graphic and
            // no interaction settings. The same pair of nulls recurs for the text cells below.
            this.Text57.Indicator = null;
            this.Text57.Interaction = null;
            // Zero margins on all four sides start the text at the rectangle's edge, so the
            // alignment settings place it flush against the cell boundary.
            this.Text57.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            // Color.FromArgb takes alpha first, and alpha 255 makes the colour opaque. The RGB
            // triple 102, 77, 38 is the text colour used by the value cells, Text51, Text326 and
            // Text362; headings and borders use 193, 152, 89 instead.
            this.Text57.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            // StiNumberFormatService arguments are: negative pattern, decimal separator, decimal
            // digits, group separator, group size, use-group-separator flag, use-local-settings
            // flag and null text. Here a comma is the decimal mark, a dot groups digits in threes
            // and three decimals are kept. Local settings are off, so 1234.56 prints as 1.234,560
            // regardless of the machine culture, and a null value prints as a single space.
            this.Text57.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            // StiTextOptions turns off right-to-left, line limit and word wrap and keeps the angle
            // at 0, so the text runs horizontally. HotkeyPrefix.None shows an ampersand literally,
            // and StringTrimming.None means over-long text is not cut back with an ellipsis.
            this.Text57.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // PageFooterBand6
            // 
            this.PageFooterBand6.Interaction = null;
            // 
            // Text51
            //			
            this.Text51 = new Stimulsoft.Report.Components.StiText();
            // RectangleD takes left, top, width and height in report units, relative to the parent
            // component. Text51 covers 34.33 to 35.73 across and 19.87 to 20.27 down.
            this.Text51.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(34.33D, 19.87D, 1.4D, 0.4D);
            // Each component has its own Guid string, and every Guid in this method is distinct.
            // When copying a block to add a cell, giving the copy a new Guid keeps that property.
            this.Text51.Guid = "31facfcee30a4330bb92b67304c87b18";
            // Right alignment with zero margins puts the last character at the cell's right edge,
            // 35.73. A number that is shorter or longer therefore grows leftward.
            this.Text51.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            // The Name string equals the field name, as it does for each component here.
            // Name-based lookups in Stimulsoft then find the same object the code holds in the
            // field.
            this.Text51.Name = "Text51";

            // Text51__GetValue supplies the cell's text each time it is rendered. Without this
            // subscription the handler method stays in the class but is never called for Text51.
            this.Text51.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text51__GetValue);
            // The Expression type marks the text as computed rather than fixed, which fits the
            // GetValue handler attached just above.
            this.Text51.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // Bottom alignment rests the text on the lower edge of the 0.4-high cell instead of
            // centring it.
            this.Text51.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            // StiBorder takes sides, colour, width, pen style, drop-shadow flag, shadow size,
            // shadow brush and topmost flag. With StiBorderSides.None no edge is drawn, so the
            // colour and Solid style take effect only if sides are enabled. The shadow size 4 and
            // the black shadow brush are inactive because drop shadow is false.
            this.Text51.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text51.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Same 8-point regular Arial as Text57, so the two numeric cells match in size.
            this.Text51.Font = new System.Drawing.Font("Arial", 8F);
            this.Text51.Indicator = null;
            this.Text51.Interaction = null;
            this.Text51.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            // Text colour 102, 77, 38, the value colour, rather than the 193, 152, 89 used in the
            // border argument above.
            this.Text51.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            // Same format as Text57 except that the digit count is 0, so 1234.56 rounds to a whole
            // number and prints as 1.235. Dot grouping and the single-space null text are
            // unchanged.
            this.Text51.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // Same text options as Text57: no wrap, no trimming, horizontal.
            this.Text51.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // ReportTitleBand6
            // 
            this.ReportTitleBand6 = new Stimulsoft.Report.Components.StiReportTitleBand();
            // The title band starts at top 0.4 and is 1.51 tall, so it spans 0.4 to 1.91 on the
            // page design. Its cells stay within its 26.9 width; Text326 reaches lowest, at 0.8 +
            // 0.6 = 1.4.
            this.ReportTitleBand6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.4D, 26.9D, 1.51D);
            // Band Guid, distinct from every cell's Guid.
            this.ReportTitleBand6.Guid = "27b48d11c76a4fd5a9dd9e6dae4684ed";
            // The Name matches the field, as it does for the text cells.
            this.ReportTitleBand6.Name = "ReportTitleBand6";
            // No sides are drawn, so the band has no frame of its own, and its black border colour
            // has no visible effect.
            this.ReportTitleBand6.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D,
                StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent band fill lets the page background show behind the title cells.
            this.ReportTitleBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text59
            // 
            this.Text59 = new Stimulsoft.Report.Components.StiText();
            // Text59 covers the top-left of the title band, from 0 to 21.91 across and 0 to 0.72
            // down. At 0.72 it is the tallest cell on the band's first row, together with Text325.
            this.Text59.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 21.91D, 0.72D);
            this.Text59.Guid = "afd393eecd8e4b87a02ba984e082af17";
            this.Text59.Name = "Text59";
            // The title text comes from Text59__GetValue at render time; the cell holds no fixed
            // string.
            this.Text59.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text59__GetValue);
            this.Text59.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // Centre vertical alignment places the 18-point line in the middle of the 0.72-high
            // cell.
            this.Text59.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Only the bottom edge is drawn, 1 unit wide, which underlines the title. Text325
            // draws the same bottom edge from 17.6 to 26.71, so the two lines overlap between 17.6
            // and 21.91 and together run from 0 to 26.71.
            this.Text59.Border = new StiBorder(StiBorderSides.Bottom, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text59.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 18-point regular Arial, the largest font set in this method.
            this.Text59.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Regular,
                System.Drawing.GraphicsUnit.Point, ((byte) (0)));
            // No indicator or interaction on the title cell, matching the other cells.
            this.Text59.Indicator = null;
            this.Text59.Interaction = null;
            this.Text59.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            // The title text uses the same colour as its bottom border, 193, 152, 89, so the text
            // and the underline match.
            this.Text59.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            // No wrap and no trimming, so a long title stays on one line and is not cut back with
            // an ellipsis.
            this.Text59.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text317
            // 
            this.Text317 = new Stimulsoft.Report.Components.StiText();
            // Text317 is the second of four small cells on the title band's second row at top 0.8:
            // Text328 (8.4–9.6), Text317 (9.8–11.6), Text318 (11.8–13.0) and Text327 (13.2–15.2).
            // Each is separated from the next by a 0.2 gap.
            this.Text317.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.8D, 0.8D, 1.8D, 0.4D);
            this.Text317.Guid = "3e5e3cc0bde74c29a97922fc4b7a697a";
            this.Text317.Name = "Text317";

            // Text317__GetValue supplies the value that the date format below turns into text.
            this.Text317.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text317__GetValue);
            this.Text317.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text317.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text317.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 9-point bold Arial, shared by the four cells on this row and by the group heading
            // cells.
            this.Text317.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text317.Indicator = null;
            this.Text317.Interaction = null;
            this.Text317.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text317.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            // dd/MM/yyyy gives a two-digit day, a two-digit month and a four-digit year, so day 5
            // of month 3 prints as 05 and 03. In .NET custom date formats the / token is replaced
            // by the formatting culture's date separator, so the printed separator follows that
            // culture. A null value prints as a single space.
            this.Text317.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("dd/MM/yyyy", " ");
            this.Text317.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text318
            // 
            this.Text318 = new Stimulsoft.Report.Components.StiText();
            // Text318 spans 11.8 to 13.0, between the two date cells.
            this.Text318.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.8D, 0.8D, 1.2D, 0.4D);
            this.Text318.Guid = "3e071924a0fe453fa4b4ba6113a4cf8a";
            this.Text318.Name = "Text318";

            // Text318__GetValue supplies this cell's text. No TextFormat is set on it, unlike its
            // date-formatted neighbours, so the handler's result is printed without formatting.
            this.Text318.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text318__GetValue);
            this.Text318.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text318.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text318.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Same bold 9 point as the neighbouring date cells, so the whole row shares one font.
            this.Text318.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text318.Indicator = null;
            this.Text318.Interaction = null;
            this.Text318.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text318.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            // Left at the default horizontal alignment; only the vertical and format settings
            // differ among the four row cells.
            this.Text318.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text325
            // 
            this.Text325 = new Stimulsoft.Report.Components.StiText();
            // Text325 spans 17.6 to 26.71 at the top of the title band, opposite Text59, and ends
            // 0.19 inside the band's 26.9 width.
            this.Text325.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.6D, 0D, 9.11D, 0.72D);
            this.Text325.Guid = "71519c1d1c734512a5068cc61f34cad0";
            // Right alignment pushes the text against 26.71, the right end of the shared
            // underline.
            this.Text325.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text325.Name = "Text325";

            // Text325__GetValue supplies the right-hand heading text.
            this.Text325.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text325__GetValue);
            this.Text325.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text325.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Like Text59, only the bottom edge is drawn, continuing the underline to 26.71.
            this.Text325.Border = new StiBorder(StiBorderSides.Bottom, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text325.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 14-point regular Arial, 4 points smaller than Text59's 18-point font.
            this.Text325.Font = new System.Drawing.Font("Arial", 14F);
            this.Text325.Indicator = null;
            this.Text325.Interaction = null;
            this.Text325.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            // Same heading colour as Text59, 193, 152, 89.
            this.Text325.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text325.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text326
            // 
            this.Text326 = new Stimulsoft.Report.Components.StiText();
            // Text326 lies under Text325 at top 0.8. It is 0.6 tall, so it ends at 1.4 inside the
            // 1.51-high band, and it spans 21.4 to 26.8.
            this.Text326.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.4D, 0.8D, 5.4D, 0.6D);
            this.Text326.Guid = "84437bdb293f47c29567d2955b1e365b";
            // Right alignment lines its end up with Text325 above, 26.8 against 26.71.
            this.Text326.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text326.Name = "Text326";

            // Text326__GetValue supplies the value that the long-date format below renders.
            this.Text326.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text326__GetValue);
            this.Text326.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // The border colour here is black, unlike the neighbouring cells, but no sides are
            // drawn, so nothing visible changes.
            this.Text326.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D, StiPenStyle.Solid,
                false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text326.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 9-point regular Arial; the other 9-point cells on this band are bold.
            this.Text326.Font = new System.Drawing.Font("Arial", 9F);
            this.Text326.Indicator = null;
            this.Text326.Interaction = null;
            this.Text326.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            // Uses the value colour 102, 77, 38 instead of the heading colour used by the cells
            // around it.
            this.Text326.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            // D is the .NET standard long-date pattern, so the wording, the order of day, month
            // and year, and any weekday name all come from the formatting culture. A null value
            // prints as a space.
            this.Text326.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
            this.Text326.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text327
            // 
            this.Text327 = new Stimulsoft.Report.Components.StiText();
            // Text327 spans 13.2 to 15.2 and is the last of the four cells on the title band's
            // second row.
            this.Text327.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.2D, 0.8D, 2D, 0.4D);
            this.Text327.Guid = "a55d3d4fe08641acb13acc0bd61389ad";
            this.Text327.Name = "Text327";

            // Text327__GetValue supplies the value for the second date on this row.
            this.Text327.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text327__GetValue);
            this.Text327.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text327.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text327.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text327.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text327.Indicator = null;
            this.Text327.Interaction = null;
            this.Text327.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text327.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            // Same dd/MM/yyyy format as Text317, so both dates on the row print in the same shape.
            this.Text327.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("dd/MM/yyyy", " ");
            this.Text327.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text328
            // 
            this.Text328 = new Stimulsoft.Report.Components.StiText();
            // Text328 opens the second row at 8.4 and ends at 9.6, 0.2 before Text317.
            this.Text328.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.4D, 0.8D, 1.2D, 0.4D);
            this.Text328.Guid = "9e5e1434305b4e8faaafcc262903c07b";
            this.Text328.Name = "Text328";

            // Text328__GetValue supplies this unformatted cell's text.
            this.Text328.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text328__GetValue);
            this.Text328.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text328.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text328.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text328.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text328.Indicator = null;
            this.Text328.Interaction = null;
            this.Text328.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text328.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            // Same no-wrap, no-trim options as the rest of the row.
            this.Text328.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Clears the title band's interaction settings after its cells are set up; the
            // assignment touches only the band.
            this.ReportTitleBand6.Interaction = null;
            // 
            // GroupHeaderBand14
            // 
            this.GroupHeaderBand14 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            // CanShrink lets the band print shorter than its designed 0.4 height when its contents
            // need less room. GroupHeaderBand14, 15 and 16 set it; GroupHeaderBand17 does not.
            this.GroupHeaderBand14.CanShrink = true;
            // Top 2.71 is 0.8 below the title band's end at 1.91. Each band below keeps the same
            // 0.8 spacing: 3.91 = 2.71 + 0.4 + 0.8, 5.11 = 3.91 + 0.4 + 0.8, and so on down to
            // GroupFooterBand14 at 12.07.
            this.GroupHeaderBand14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 2.71D, 26.9D, 0.4D);
            // Group bands use StiValueEventHandler, not the text handler type.
            // GroupHeaderBand14__GetValue supplies the group condition value: consecutive rows
            // with the same value stay in one group, and a change starts a new group with its own
            // header.
            this.GroupHeaderBand14.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand14__GetValue);
            this.GroupHeaderBand14.Guid = "b573c008a4a2482d946ac7377808b4e1";
            this.GroupHeaderBand14.Name = "GroupHeaderBand14";
            // PrintOnAllPages repeats this header at the top of each page that a group continues
            // onto, so a group split across pages keeps its heading.
            this.GroupHeaderBand14.PrintOnAllPages = true;
            // Sides None: the band itself draws no frame.
            this.GroupHeaderBand14.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D,
                StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand14.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text329
            // 
            this.Text329 = new Stimulsoft.Report.Components.StiText();
            // Text329 starts at 0.02 and is 26.8 wide, ending at 26.82, whereas Text330 and
            // Text331 in the next two headers span exactly 0 to 26.8.
            this.Text329.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.02D, 0D, 26.8D, 0.4D);
            this.Text329.Guid = "576210ce98bd4fbbb14c32e5f2d1be27";
            this.Text329.Name = "Text329";

            // The heading text comes from Text329__GetValue, separately from the group value
            // supplied to the band. Changing one handler does not change the other, so the printed
            // label and the grouping key can differ.
            this.Text329.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text329__GetValue);
            this.Text329.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // Bottom alignment puts the heading on the lower edge of the 0.4-high row.
            this.Text329.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text329.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text329.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 9-point bold in the heading colour, the same font and colour as Text330 and Text331.
            this.Text329.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text329.Indicator = null;
            this.Text329.Interaction = null;
            this.Text329.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text329.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text329.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Clears the group band's interaction settings once its cell is configured.
            this.GroupHeaderBand14.Interaction = null;
            // 
            // GroupHeaderBand15
            //

            this.GroupHeaderBand15 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            // Same shrink behaviour as GroupHeaderBand14.
            this.GroupHeaderBand15.CanShrink = true;
            // 3.91 = 2.71 + 0.4 + 0.8, keeping the 0.8 spacing after GroupHeaderBand14.
            this.GroupHeaderBand15.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 3.91D, 26.9D, 0.4D);
            // GroupHeaderBand15__GetValue supplies this level's group value. It is the second of
            // the four group headers, in the order they stand above the data band.
            this.GroupHeaderBand15.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand15__GetValue);
            this.GroupHeaderBand15.Guid = "2ddd71d8322e45c5b2369ceafa9ab7c5";
            this.GroupHeaderBand15.Name = "GroupHeaderBand15";
            // Repeats this level's header on each page that its group spans.
            this.GroupHeaderBand15.PrintOnAllPages = true;
            this.GroupHeaderBand15.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D,
                StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand15.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text330
            // 
            this.Text330 = new Stimulsoft.Report.Components.StiText();
            // Text330 fills the band's width apart from the last 0.1, from 0 to 26.8.
            this.Text330.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 26.8D, 0.4D);
            this.Text330.Guid = "193e3d8b15cf467ca037d9308ece12a6";
            this.Text330.Name = "Text330";

            // Text330__GetValue supplies the heading for this group level.
            this.Text330.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text330__GetValue);
            this.Text330.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text330.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text330.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text330.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Bold 9 point, matching Text329, so the heading levels differ only in their text, not
            // in their look.
            this.Text330.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text330.Indicator = null;
            this.Text330.Interaction = null;
            this.Text330.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text330.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text330.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Interaction cleared for GroupHeaderBand15.
            this.GroupHeaderBand15.Interaction = null;
            // 
            // GroupHeaderBand16
            // 
            this.GroupHeaderBand16 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            // GroupHeaderBand16 can also shrink below its designed height.
            this.GroupHeaderBand16.CanShrink = true;
            // Height 0.6, where the other group headers are 0.4 tall. Text331 occupies only 0 to
            // 0.4 of it, leaving 0.2 below that CanShrink may drop. 5.11 = 3.91 + 0.4 + 0.8.
            this.GroupHeaderBand16.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 5.11D, 26.9D, 0.6D);
            // GroupHeaderBand16__GetValue supplies the third level's group value.
            this.GroupHeaderBand16.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand16__GetValue);
            this.GroupHeaderBand16.Guid = "770a87f6e75f45a7b957dbb7ca647b77";
            this.GroupHeaderBand16.Name = "GroupHeaderBand16";
            this.GroupHeaderBand16.PrintOnAllPages = true;
            // StiPenStyle.Double has no effect here because the sides are None. It is the only
            // non-Solid pen style in this method.
            this.GroupHeaderBand16.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D,
                StiPenStyle.Double, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand16.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text331
            //
            this.Text331 = new Stimulsoft.Report.Components.StiText();
            // Text331 spans 0 to 26.8 at the top of its 0.6-high band.
            this.Text331.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 26.8D, 0.4D);
            this.Text331.Guid = "380d382b373441da8e1396983d1878a7";
            this.Text331.Name = "Text331";

            // Text331__GetValue supplies the third level's heading text.
            this.Text331.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text331__GetValue);
            this.Text331.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text331.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text331.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text331.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text331.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text331.Indicator = null;
            this.Text331.Interaction = null;
            this.Text331.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text331.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            // No wrap, so a long heading stays on one line inside the 26.8 width.
            this.Text331.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Interaction cleared for GroupHeaderBand16.
            this.GroupHeaderBand16.Interaction = null;
            // 
            // GroupHeaderBand17
            // 
            this.GroupHeaderBand17 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            // GroupHeaderBand17 starts at 6.51 = 5.11 + 0.6 + 0.8. It does not set CanShrink, so
            // it keeps its full 0.4 height, and it holds a row of value cells from 0.4 to 26.8
            // rather than a single heading.
            this.GroupHeaderBand17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 6.51D, 26.9D, 0.4D);
            // GroupHeaderBand17__GetValue supplies the innermost of the four group values; its
            // cells then print per-group figures on the same line.
            this.GroupHeaderBand17.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(this.GroupHeaderBand17__GetValue);
            this.GroupHeaderBand17.Guid = "9ad587fe58274bf58db316a73f0d8392";
            this.GroupHeaderBand17.Name = "GroupHeaderBand17";
            // Repeats this header row, with its value cells, on each page that the innermost group
            // continues onto.
            this.GroupHeaderBand17.PrintOnAllPages = true;
            this.GroupHeaderBand17.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D,
                StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupHeaderBand17.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text332
            // 
            this.Text332 = new Stimulsoft.Report.Components.StiText();
            // Text332 spans 0.4 to 2.6. This row has two gaps, 2.6–2.8 before Text333 and
            // 12.6–12.8 before Text340; every other pair of neighbouring cells meets edge to edge.
            this.Text332.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.4D, 0D, 2.2D, 0.4D);
            this.Text332.Guid = "956a97d5021144f8a5d6a71710a886ce";
            this.Text332.Name = "Text332";

            // Text332__GetValue supplies the first cell of the row.
            this.Text332.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text332__GetValue);
            this.Text332.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text332.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text332.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text332.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 8-point regular, the body size shared by the row cells.
            this.Text332.Font = new System.Drawing.Font("Arial", 8F);
            this.Text332.Indicator = null;
            this.Text332.Interaction = null;
            this.Text332.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            // Value colour 102, 77, 38 for each cell of this row.
            this.Text332.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text332.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            //
            // Text333
            //
            this.Text333 = new Stimulsoft.Report.Components.StiText();
            // Text333 spans 2.8 to 5.4 and meets Text334 at 5.4.
            this.Text333.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.8D, 0D, 2.6D, 0.4D);
            this.Text333.Guid = "e23a91e9c5ec46c585e1b9d507d8334c";
            this.Text333.Name = "Text333";

            // Text333__GetValue is attached even though the type below is DataColumn, so this
            // handler produces the cell's text.
            this.Text333.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text333__GetValue);
            // DataColumn type, where every other cell in this method uses Expression. The value
            // still comes from the GetValue handler attached above.
            this.Text333.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.Text333.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text333.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text333.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text333.Font = new System.Drawing.Font("Arial", 8F);
            this.Text333.Indicator = null;
            this.Text333.Interaction = null;
            this.Text333.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text333.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text333.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text334
            // 
            this.Text334 = new Stimulsoft.Report.Components.StiText();
            // Text334 spans 5.4 to 11.2, the widest cell of the row at 5.8, and ends where Text335
            // begins.
            this.Text334.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.4D, 0D, 5.8D, 0.4D);
            this.Text334.Guid = "d981ea4e4e5449bf98993084e9ed5689";
            this.Text334.Name = "Text334";

            // Text334__GetValue supplies the text for the widest column.
            this.Text334.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text334__GetValue);
            this.Text334.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text334.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text334.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text334.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text334.Font = new System.Drawing.Font("Arial", 8F);
            this.Text334.Indicator = null;
            this.Text334.Interaction = null;
            this.Text334.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text334.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text334.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text335
            // 
            this.Text335 = new Stimulsoft.Report.Components.StiText();
            // Text335 spans 11.2 to 12.6, the narrowest value cell of the row at 1.4.
            this.Text335.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2D, 0D, 1.4D, 0.4D);
            this.Text335.Guid = "402c6d69255847d8826db7cb29c740be";
            // Right-aligned, like all the numeric cells from Text335 onward, so digits line up at
            // each cell's right edge.
            this.Text335.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text335.Name = "Text335";

            // Text335__GetValue supplies the number that the grouping-free format below renders.
            this.Text335.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text335__GetValue);
            this.Text335.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text335.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text335.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text335.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text335.Font = new System.Drawing.Font("Arial", 8F);
            this.Text335.Indicator = null;
            this.Text335.Interaction = null;
            this.Text335.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text335.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            // Grouping is off (sixth argument false) and no decimals are kept, so 1234.56 prints
            // as 1235. It is the only number format in this method without a thousands separator.
            this.Text335.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, false, false, " ");
            this.Text335.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text336
            //
            this.Text336 = new Stimulsoft.Report.Components.StiText();
            // Text336 spans 15.2 to 17.0, directly after Text340, which ends at 15.2.
            this.Text336.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2D, 0D, 1.8D, 0.4D);
            this.Text336.Guid = "6bd049893f254d59af64f3e3d1caa3c5";
            this.Text336.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text336.Name = "Text336";

            // Text336__GetValue supplies a value formatted with three decimals below.
            this.Text336.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text336__GetValue);
            this.Text336.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text336.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text336.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text336.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text336.Font = new System.Drawing.Font("Arial", 8F);
            this.Text336.Indicator = null;
            this.Text336.Interaction = null;
            this.Text336.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text336.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            // Same format as Text57: comma decimal mark, dot grouping, three decimals, so 0.5
            // prints as 0,500.
            this.Text336.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text336.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            //
            // Text337
            // 
            this.Text337 = new Stimulsoft.Report.Components.StiText();
            // Text337 spans 17.0 to 19.6. Text363 in the group footer has the same left edge and
            // width, so that footer value prints directly under this column.
            this.Text337.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17D, 0D, 2.6D, 0.4D);
            this.Text337.Guid = "1db8dd75b89b4dbc88a027192882b840";
            this.Text337.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text337.Name = "Text337";

            // Text337__GetValue supplies this column's value.
            this.Text337.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text337__GetValue);
            this.Text337.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text337.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text337.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text337.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text337.Font = new System.Drawing.Font("Arial", 8F);
            this.Text337.Indicator = null;
            this.Text337.Interaction = null;
            this.Text337.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text337.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            // Three-decimal format with dot grouping, as on Text336.
            this.Text337.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text337.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text338
            // 
            this.Text338 = new Stimulsoft.Report.Components.StiText();
            // Text338 spans 19.6 to 22.0 and meets Text339 at 22.0.
            this.Text338.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.6D, 0D, 2.4D, 0.4D);
            this.Text338.Guid = "085a9718840b4ef1a499cc897d01e1b1";
            this.Text338.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text338.Name = "Text338";

            // Text338__GetValue supplies the value.
            this.Text338.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text338__GetValue);
            this.Text338.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text338.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text338.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text338.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text338.Font = new System.Drawing.Font("Arial", 8F);
            this.Text338.Indicator = null;
            this.Text338.Interaction = null;
            this.Text338.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text338.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text338.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text338.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text339
            //
            this.Text339 = new Stimulsoft.Report.Components.StiText();
            // Text339 spans 22.0 to 24.6, the same range as header cells Text357 and Text358.
            this.Text339.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22D, 0D, 2.6D, 0.4D);
            this.Text339.Guid = "b8e7a15b001f4760978fbffd20669e9c";
            this.Text339.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text339.Name = "Text339";

            // Text339__GetValue supplies the value.
            this.Text339.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text339__GetValue);
            this.Text339.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text339.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text339.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text339.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text339.Font = new System.Drawing.Font("Arial", 8F);
            this.Text339.Indicator = null;
            this.Text339.Interaction = null;
            this.Text339.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text339.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text339.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text339.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text340
            // 
            this.Text340 = new Stimulsoft.Report.Components.StiText();
            // Text340 is declared after Text339 but placed between Text335 and Text336, at 12.8 to
            // 15.2, so declaration order here is not left-to-right order.
            this.Text340.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8D, 0D, 2.4D, 0.4D);
            this.Text340.Guid = "887568ea4a8e49159b94a853c843f842";
            this.Text340.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text340.Name = "Text340";

            // Text340__GetValue supplies the value for the column between Text335 and Text336.
            this.Text340.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text340__GetValue);
            this.Text340.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text340.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text340.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text340.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text340.Font = new System.Drawing.Font("Arial", 8F);
            this.Text340.Indicator = null;
            this.Text340.Interaction = null;
            this.Text340.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text340.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text340.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text340.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text341
            // 
            this.Text341 = new Stimulsoft.Report.Components.StiText();
            // Text341, Text342 and Text343 share one rectangle, 24.6 to 26.8 at top 0, so all
            // three occupy the row's last column, under header cells Text359 and Text360, and
            // their text overlaps.
            this.Text341.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0D, 2.2D, 0.4D);
            this.Text341.Guid = "76f20bb7213b4f77a82161867ba2cccf";
            this.Text341.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text341.Name = "Text341";

            // Text341__GetValue supplies this copy of the last column's value.
            this.Text341.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text341__GetValue);
            this.Text341.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text341.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text341.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text341.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text341.Font = new System.Drawing.Font("Arial", 8F);
            this.Text341.Indicator = null;
            this.Text341.Interaction = null;
            this.Text341.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text341.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text341.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text341.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text342
            // 
            this.Text342 = new Stimulsoft.Report.Components.StiText();
            // Same rectangle as Text341: 24.6, 0, 2.2, 0.4.
            this.Text342.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0D, 2.2D, 0.4D);
            this.Text342.Guid = "127032e1c8c94a2a943853305046daca";
            this.Text342.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text342.Name = "Text342";

            // Text342__GetValue supplies a separate value for the same position.
            this.Text342.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text342__GetValue);
            this.Text342.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text342.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text342.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text342.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text342.Font = new System.Drawing.Font("Arial", 8F);
            this.Text342.Indicator = null;
            this.Text342.Interaction = null;
            this.Text342.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text342.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text342.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text342.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text343
            // 
            this.Text343 = new Stimulsoft.Report.Components.StiText();
            // The third cell at 24.6 to 26.8, again overlapping Text341 and Text342.
            this.Text343.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0D, 2.2D, 0.4D);
            this.Text343.Guid = "10402324c2e44abba45289dfea739c8b";
            this.Text343.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text343.Name = "Text343";

            // Text343__GetValue supplies the third value drawn in the last column.
            this.Text343.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text343__GetValue);
            this.Text343.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text343.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.Text343.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text343.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text343.Font = new System.Drawing.Font("Arial", 8F);
            this.Text343.Indicator = null;
            this.Text343.Interaction = null;
            this.Text343.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text343.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text343.TextFormat =
                new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
            this.Text343.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Interaction cleared for GroupHeaderBand17 after its cells.
            this.GroupHeaderBand17.Interaction = null;
            // 
            // HeaderBand6
            // 
            this.HeaderBand6 = new Stimulsoft.Report.Components.StiHeaderBand();
            // HeaderBand6 starts at 7.71 = 6.51 + 0.4 + 0.8. It is 1.0 tall and holds two 0.4-high
            // rows of heading cells at tops 0 and 0.4, leaving 0.2 free below the second row.
            this.HeaderBand6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 7.71D, 26.9D, 1D);
            this.HeaderBand6.Guid = "984f85c89a534ec6bebec20eb47c8c7b";
            this.HeaderBand6.Name = "HeaderBand6";
            this.HeaderBand6.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1D,
                StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
            // The band fill is transparent; the coloured fill comes from each heading cell's own
            // brush.
            this.HeaderBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text344
            // 
            this.Text344 = new Stimulsoft.Report.Components.StiText();
            // Text344 is a lower-row heading (top 0.4) spanning 2.2 to 4.8. Together with Text346
            // (0–2.2) and Text361 (4.8–11.2) it splits the 11.2-wide upper cell Text347 into three
            // columns: 2.2 + 2.6 + 6.4 = 11.2.
            this.Text344.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.2D, 0.4D, 2.6D, 0.4D);
            // ComponentStyle refers by name to a report style, Header3. Every heading cell in this
            // band uses the same name, so they share that style.
            this.Text344.ComponentStyle = "Header3";
            this.Text344.Guid = "0e525814c1c64b6ea7042c4c7d55f387";
            // Headings are centred horizontally, while the value cells below them are left- or
            // right-aligned.
            this.Text344.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text344.Name = "Text344";
            
            // Text344__GetValue supplies the column caption.
            this.Text344.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text344__GetValue);
            this.Text344.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text344.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // All four sides are drawn, so this lower-row cell closes its own box under Text347,
            // which draws its own bottom edge above it.
            this.Text344.Border = new StiBorder(
                StiBorderSides.Left | StiBorderSides.Top | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            // Fill 242, 234, 221 with alpha 255 is shared by all heading cells in HeaderBand6;
            // every other text cell in this method uses a transparent brush.
            this.Text344.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
                ((int) (((byte) (255)))),
                ((int) (((byte) (242)))),
                ((int) (((byte) (234)))),
                ((int) (((byte) (221))))));
            this.Text344.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text344.Indicator = null;
            this.Text344.Interaction = null;
            this.Text344.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text344.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text344.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text345
            // 
            this.Text345 = new Stimulsoft.Report.Components.StiText();
            // Text345 is the upper half of a two-row heading at 11.2 to 13.0. Text348, directly
            // below at top 0.4, has the same left edge and width.
            this.Text345.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2D, 0D, 1.8D, 0.4D);
            this.Text345.ComponentStyle = "Header3";
            this.Text345.Guid = "62c938ea27b24e90bbedff07e0f0f6d4";
            this.Text345.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text345.Name = "Text345";
            
            // Text345__GetValue supplies the upper caption of this column pair.
            this.Text345.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text345__GetValue);
            this.Text345.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text345.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Top, Left and Right are drawn but not Bottom, while Text348 below draws Left, Right
            // and Bottom but not Top. The pair therefore appears as one 0.8-high box with no line
            // between its two rows.
            this.Text345.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text345.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text345.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text345.Indicator = null;
            this.Text345.Interaction = null;
            this.Text345.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text345.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text345.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text346
            // 
            this.Text346 = new Stimulsoft.Report.Components.StiText();
            // Text346 opens the lower row at 0 to 2.2 under the left part of Text347.
            this.Text346.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0.4D, 2.2D, 0.4D);
            this.Text346.ComponentStyle = "Header3";
            this.Text346.Guid = "b36a4a77fdb64ae5bf181d7f2b57329a";
            this.Text346.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text346.Name = "Text346";

            // Text346__GetValue supplies the caption of the first sub-column.
            this.Text346.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text346__GetValue);
            this.Text346.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text346.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Four sides drawn, closing the box like Text344 and Text361 on the same row.
            this.Text346.Border = new StiBorder(
                StiBorderSides.Left | StiBorderSides.Top | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                    ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text346.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text346.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text346.Indicator = null;
            this.Text346.Interaction = null;
            this.Text346.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text346.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text346.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text347
            // 
            this.Text347 = new Stimulsoft.Report.Components.StiText();
            // Text347 is the upper heading spanning 0 to 11.2, the combined width of the three
            // lower cells Text346, Text344 and Text361.
            this.Text347.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 11.2D, 0.4D);
            this.Text347.ComponentStyle = "Header3";
            this.Text347.Guid = "e7332b13d5a14a528c9b55c62779065e";
            this.Text347.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text347.Name = "Text347";
            
            // Text347__GetValue supplies the caption that spans the three sub-columns.
            this.Text347.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text347__GetValue);
            this.Text347.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text347.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // All four sides are drawn, so a line separates it from the three cells beneath.
            this.Text347.Border = new StiBorder(
                StiBorderSides.Left | StiBorderSides.Top | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text347.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text347.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text347.Indicator = null;
            this.Text347.Interaction = null;
            this.Text347.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text347.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text347.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text348
            //
            this.Text348 = new Stimulsoft.Report.Components.StiText();
            // Text348 is the lower half under Text345, at 11.2 to 13.0.
            this.Text348.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2D, 0.4D, 1.8D, 0.4D);
            this.Text348.ComponentStyle = "Header3";
            this.Text348.Guid = "32570e481c3d4144a1048ae85c7e0f57";
            this.Text348.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text348.Name = "Text348";
            
            // Text348__GetValue supplies the second line of the caption.
            this.Text348.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text348__GetValue);
            this.Text348.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text348.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // No Top edge; Text345 above omits its Bottom edge, so the two read as one cell.
            this.Text348.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text348.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
                ((int) (((byte) (255)))),
                ((int) (((byte) (242)))),
                ((int) (((byte) (234)))),
                ((int) (((byte) (221))))));
            this.Text348.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text348.Indicator = null;
            this.Text348.Interaction = null;
            this.Text348.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text348.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text348.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text349
            // 
            this.Text349 = new Stimulsoft.Report.Components.StiText();
            // Text349, the upper half of the column at 13.0 to 15.4, is paired with Text350 below.
            this.Text349.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13D, 0D, 2.4D, 0.4D);
            this.Text349.ComponentStyle = "Header3";
            this.Text349.Guid = "bc41fbe4812b4081bddcd17ea077f517";
            this.Text349.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text349.Name = "Text349";
            
            // Text349__GetValue supplies the upper caption.
            this.Text349.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text349__GetValue);
            this.Text349.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text349.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Open at the bottom to join Text350, following the same pairing rule as Text345.
            this.Text349.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text349.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text349.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text349.Indicator = null;
            this.Text349.Interaction = null;
            this.Text349.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text349.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text349.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text350
            //
            this.Text350 = new Stimulsoft.Report.Components.StiText();
            // Text350 is the lower half at 13.0 to 15.4, top 0.4.
            this.Text350.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13D, 0.4D, 2.4D, 0.4D);
            this.Text350.ComponentStyle = "Header3";
            this.Text350.Guid = "4ad81efcf0d84f44a3dd7e1e77b3bcd0";
            this.Text350.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text350.Name = "Text350";
            
            // Text350__GetValue supplies the lower caption.
            this.Text350.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text350__GetValue);
            this.Text350.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text350.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text350.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text350.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text350.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text350.Indicator = null;
            this.Text350.Interaction = null;
            this.Text350.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text350.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text350.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text351
            // 
            this.Text351 = new Stimulsoft.Report.Components.StiText();
            // Text351, the upper half at 15.4 to 17.2, is paired with Text352.
            this.Text351.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0D, 1.8D, 0.4D);
            this.Text351.ComponentStyle = "Header3";
            this.Text351.Guid = "54711384d7f74b39baa7387af0b1dadd";
            this.Text351.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text351.Name = "Text351";
            
            // Text351__GetValue supplies the upper caption.
            this.Text351.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text351__GetValue);
            this.Text351.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text351.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text351.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text351.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text351.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text351.Indicator = null;
            this.Text351.Interaction = null;
            this.Text351.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text351.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text351.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text352
            // 
            this.Text352 = new Stimulsoft.Report.Components.StiText();
            // Text352 is the lower half at 15.4 to 17.2.
            this.Text352.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.4D, 0.4D, 1.8D, 0.4D);
            this.Text352.ComponentStyle = "Header3";
            this.Text352.Guid = "d7e536b0cc904e30a2cb15751412b2a3";
            this.Text352.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text352.Name = "Text352";
            
            // Text352__GetValue supplies the lower caption.
            this.Text352.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text352__GetValue);
            this.Text352.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text352.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text352.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text352.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text352.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text352.Indicator = null;
            this.Text352.Interaction = null;
            this.Text352.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text352.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text352.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text353
            // 
            this.Text353 = new Stimulsoft.Report.Components.StiText();
            // Text353, the upper half at 17.2 to 19.8, is paired with Text354.
            this.Text353.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.2D, 0D, 2.6D, 0.4D);
            this.Text353.ComponentStyle = "Header3";
            this.Text353.Guid = "0d89ddf2534545bf9c2d6734fe3cbc61";
            this.Text353.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text353.Name = "Text353";
            
            // Text353__GetValue supplies the upper caption.
            this.Text353.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text353__GetValue);
            this.Text353.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text353.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text353.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text353.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text353.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text353.Indicator = null;
            this.Text353.Interaction = null;
            this.Text353.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text353.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text353.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text354
            // 
            this.Text354 = new Stimulsoft.Report.Components.StiText();
            // Text354 is the lower half at 17.2 to 19.8.
            this.Text354.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.2D, 0.4D, 2.6D, 0.4D);
            this.Text354.ComponentStyle = "Header3";
            this.Text354.Guid = "327c90e0352d408e852cc4e5a66ed709";
            this.Text354.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text354.Name = "Text354";
            
            // Text354__GetValue supplies the lower caption.
            this.Text354.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text354__GetValue);
            this.Text354.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text354.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text354.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text354.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text354.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text354.Indicator = null;
            this.Text354.Interaction = null;
            this.Text354.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text354.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text354.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text355
            //
            this.Text355 = new Stimulsoft.Report.Components.StiText();
            // Text355, the upper half at 19.8 to 22.0, is paired with Text356.
            this.Text355.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8D, 0D, 2.2D, 0.4D);
            this.Text355.ComponentStyle = "Header3";
            this.Text355.Guid = "e386976466b644418d53d02654fee6b3";
            this.Text355.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text355.Name = "Text355";

            // Text355__GetValue supplies the upper caption.
            this.Text355.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text355__GetValue);
            this.Text355.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text355.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text355.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text355.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text355.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text355.Indicator = null;
            this.Text355.Interaction = null;
            this.Text355.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text355.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text355.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            //  Text356
            //
            this.Text356 = new Stimulsoft.Report.Components.StiText();
            // Text356 is the lower half at 19.8 to 22.0.
            this.Text356.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8D, 0.4D, 2.2D, 0.4D);
            this.Text356.ComponentStyle = "Header3";
            this.Text356.Guid = "099c64d75f6442f6b86b4c316eed3848";
            this.Text356.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text356.Name = "Text356";

            // Text356__GetValue supplies the lower caption.
            this.Text356.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text356__GetValue);
            this.Text356.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text356.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text356.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text356.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text356.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text356.Indicator = null;
            this.Text356.Interaction = null;
            this.Text356.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text356.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text356.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text357
            // 
            this.Text357 = new Stimulsoft.Report.Components.StiText();
            // Text357, the upper half at 22.0 to 24.6, is paired with Text358. It covers the same
            // span as value cell Text339.
            this.Text357.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22D, 0D, 2.6D, 0.4D);
            this.Text357.ComponentStyle = "Header3";
            this.Text357.Guid = "bef6f7b816584feeb2f0d908a0e93483";
            this.Text357.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text357.Name = "Text357";
            
            // Text357__GetValue supplies the upper caption.
            this.Text357.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text357__GetValue);
            this.Text357.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text357.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text357.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text357.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text357.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text357.Indicator = null;
            this.Text357.Interaction = null;
            this.Text357.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text357.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text357.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text358
            // 
            this.Text358 = new Stimulsoft.Report.Components.StiText();
            // Text358 is the lower half at 22.0 to 24.6.
            this.Text358.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22D, 0.4D, 2.6D, 0.4D);
            this.Text358.ComponentStyle = "Header3";
            this.Text358.Guid = "27e101525755418a851ae8d4f2e7ba66";
            this.Text358.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text358.Name = "Text358";

            // Text358__GetValue supplies the lower caption.
            this.Text358.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text358__GetValue);
            this.Text358.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text358.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text358.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text358.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text358.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text358.Indicator = null;
            this.Text358.Interaction = null;
            this.Text358.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text358.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text358.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text359
            // 
            this.Text359 = new Stimulsoft.Report.Components.StiText();
            // Text359, the upper half at 24.6 to 26.8, closes the header row at 26.8, the same
            // right edge as the group heading cells and Text341 to Text343. That is 0.1 short of
            // the band's 26.9 width.
            this.Text359.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0D, 2.2D, 0.4D);
            this.Text359.ComponentStyle = "Header3";
            this.Text359.Guid = "10f0a68ac7ab4be6878defd5898f0d39";
            this.Text359.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text359.Name = "Text359";
            
            // Text359__GetValue supplies the upper caption of the last column.
            this.Text359.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text359__GetValue);
            this.Text359.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text359.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text359.Border = new StiBorder(StiBorderSides.Top | StiBorderSides.Left | StiBorderSides.Right,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text359.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));

            this.Text359.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text359.Indicator = null;
            this.Text359.Interaction = null;
            this.Text359.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text359.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text359.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text360
            // 
            this.Text360 = new Stimulsoft.Report.Components.StiText();
            // Text360 is the lower half at 24.6 to 26.8, completing the last column box.
            this.Text360.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0.4D, 2.2D, 0.4D);
            this.Text360.ComponentStyle = "Header3";
            this.Text360.Guid = "12698c37e28444b5bb308571006d066f";
            this.Text360.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text360.Name = "Text360";

            // Text360__GetValue supplies the lower caption.
            this.Text360.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text360__GetValue);
            this.Text360.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text360.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text360.Border = new StiBorder(StiBorderSides.Left | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text360.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
               ((int)(((byte)(255)))),
               ((int)(((byte)(242)))),
               ((int)(((byte)(234)))),
               ((int)(((byte)(221))))));
            this.Text360.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text360.Indicator = null;
            this.Text360.Interaction = null;
            this.Text360.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text360.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text360.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // 
            // Text361
            // 
            this.Text361 = new Stimulsoft.Report.Components.StiText();
            // Text361 is the lower-row cell at 4.8 to 11.2 and the third part under Text347. Its
            // 6.4 width brings the sum back to 11.2.
            this.Text361.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.8D, 0.4D, 6.4D, 0.4D);
            this.Text361.ComponentStyle = "Header3";
            this.Text361.Guid = "f63db54ecf724c779c275495c6e69205";
            this.Text361.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.Text361.Name = "Text361";
            
            // Text361__GetValue supplies the caption of the widest sub-column.
            this.Text361.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text361__GetValue);
            this.Text361.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text361.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.Text361.Border = new StiBorder(
                StiBorderSides.Left | StiBorderSides.Top | StiBorderSides.Right | StiBorderSides.Bottom,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (193)))), ((int) (((byte) (152)))),
                    ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text361.Brush = new StiSolidBrush(System.Drawing.Color.FromArgb(
              ((int)(((byte)(255)))),
              ((int)(((byte)(242)))),
              ((int)(((byte)(234)))),
              ((int)(((byte)(221))))));
            this.Text361.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            this.Text361.Indicator = null;
            this.Text361.Interaction = null;
            this.Text361.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text361.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))));
            this.Text361.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Interaction cleared for HeaderBand6 after all its heading cells.
            this.HeaderBand6.Interaction = null;
            // 
            // DataBand6
            // 
            this.DataBand6 = new Stimulsoft.Report.Components.StiDataBand();
            // CanGrow false keeps the band from printing taller than its 0.56 height even when
            // content needs more room. CanShrink true on the next line still lets it print
            // shorter.
            this.DataBand6.CanGrow = false;
            this.DataBand6.CanShrink = true;
            // 9.51 = 7.71 + 1 + 0.8, keeping the 0.8 spacing after HeaderBand6.
            this.DataBand6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 9.51D, 26.9D, 0.56D);
            // Uses the style named Footer1 rather than the Header3 style used by the heading
            // cells.
            this.DataBand6.ComponentStyle = "Footer1";
            // Binds the band to the data source registered under sp_venMargenVentas, and the band
            // prints once per row of it. The string must match that source's name exactly for the
            // binding to resolve.
            this.DataBand6.DataSourceName = "sp_venMargenVentas";
            this.DataBand6.Guid = "32ccbe7ac8ff492c9a7f5b408d1b3052";
            this.DataBand6.Name = "DataBand6";
            // PrintIfDetailEmpty prints this band even when a detail band below it has no rows.
            this.DataBand6.PrintIfDetailEmpty = true;
            // An empty Sort array means the band applies no sort of its own.
            this.DataBand6.Sort = new string[0];
            this.DataBand6.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.DataBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // No business object, no data relation and no master component, so the band reads its
            // source directly instead of acting as a detail filtered by a master row.
            this.DataBand6.BusinessObjectGuid = null;
            this.DataBand6.DataRelationName = null;
            this.DataBand6.Interaction = null;
            this.DataBand6.MasterComponent = null;
            // 
            // GroupFooterBand13
            // 
            this.GroupFooterBand13 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            this.GroupFooterBand13.CanShrink = true;
            // 10.87 = 9.51 + 0.56 + 0.8. The footer is 0.4 tall and can shrink like the group
            // headers.
            this.GroupFooterBand13.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 10.87D, 26.9D, 0.4D);
            this.GroupFooterBand13.Guid = "5c94058aa05548ffb9d3f7bb9ceb41a0";
            this.GroupFooterBand13.Name = "GroupFooterBand13";
            // The border colour 183, 117, 64 appears only on the two group footers and Text362.
            // With sides None, the band itself still draws nothing.
            this.GroupFooterBand13.Border = new StiBorder(StiBorderSides.None,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (183)))), ((int) (((byte) (117)))),
                    ((int) (((byte) (64))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.GroupFooterBand13.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Interaction cleared for GroupFooterBand13.
            this.GroupFooterBand13.Interaction = null;
            // 
            // GroupFooterBand14
            // 
            this.GroupFooterBand14 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            // Second of the two group footers; the four group headers above have only these two
            // footers.
            this.GroupFooterBand14.CanShrink = true;
            // 12.07 = 10.87 + 0.4 + 0.8. At 0.8 tall, this footer has room for cells placed at top
            // 0.16 with height 0.4.
            this.GroupFooterBand14.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 12.07D, 26.9D, 0.8D);
            this.GroupFooterBand14.Guid = "62d79a57b4484eb19723b760e0f61527";
            this.GroupFooterBand14.Name = "GroupFooterBand14";
            // Same footer border colour as GroupFooterBand13, again with no sides drawn.
            this.GroupFooterBand14.Border = new StiBorder(StiBorderSides.None,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (183)))), ((int) (((byte) (117)))),
                    ((int) (((byte) (64))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.GroupFooterBand14.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 
            // Text362
            //
            this.Text362 = new Stimulsoft.Report.Components.StiText();
            // CanGrow lets Text362 become taller than 0.4 when its content needs more room. It is
            // the only cell in this method with CanGrow set.
            this.Text362.CanGrow = true;
            // Text362 spans 8.6 to 26.8 at top 0.16. Text363, at 17.0 to 19.6 and the same top,
            // lies inside that span, so the two cells overlap.
            this.Text362.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6D, 0.16D, 18.2D, 0.4D);
            this.Text362.Guid = "62d2b779751942f4be774d3b945d0f15";
            this.Text362.Name = "Text362";

            // Text362__GetValue supplies the footer line's text.
            this.Text362.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text362__GetValue);
            this.Text362.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // Only the Top edge is drawn, in the footer colour 183, 117, 64, which draws a rule
            // from 8.6 to 26.8 above the footer text.
            this.Text362.Border = new StiBorder(StiBorderSides.Top,
                System.Drawing.Color.FromArgb(((int) (((byte) (255)))), ((int) (((byte) (183)))), ((int) (((byte) (117)))),
                    ((int) (((byte) (64))))), 1D, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black),
                false);
            this.Text362.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 8-point bold; the value cells above use 8-point regular.
            this.Text362.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.Text362.Indicator = null;
            this.Text362.Interaction = null;
            this.Text362.Margins = new Stimulsoft.Report.Components.StiMargins(0D, 0D, 0D, 0D);
            this.Text362.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (102)))), ((int) (((byte) (77)))), ((int) (((byte) (38))))));
            this.Text362.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F,
                System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            //
            // Text363
            //
            this.Text363 = new Stimulsoft.Report.Components.StiText();
            // Text363 spans 17.0 to 19.6 at top 0.16, under the Text337 column of
            // GroupHeaderBand17.
            this.Text363.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17D, 0.16D, 2.6D, 0.4D);
            this.Text363.Guid = "8143ed9f57014da4a55d572f81ce4ce2";
            // Right alignment lines its digits up with Text337 above, which is right-aligned at
            // the same 19.6 edge.
            this.Text363.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text363.Name = "Text363";

            // Text363__GetValue supplies the footer value for this column.
            this.Text363.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text363__GetValue);
            this.Text363.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            this.Text363.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(((int) (((byte) (255)))),
                ((int) (((byte) (193)))), ((int) (((byte) (152)))), ((int) (((byte) (89))))), 1D, StiPenStyle.Solid, false,
                4, new StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text363.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // 8-point regular, the same as the value cell it sits under.
            this.Text363.Font = new System.Drawing.Font("Arial", 8F);
            this.Text363.Indicator = null;
            // Passes control to InitializeComponent10 as the last step, so a single call to
            // InitializeComponent9 runs both methods. By then every component constructed above is
            // assigned to its field.
            InitializeComponent10();
        }
    }
}
