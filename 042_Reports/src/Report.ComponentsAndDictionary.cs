/*
 * Finishes the setup of a one-page Stimulsoft report. It first completes the bold, right-aligned
 * footer total cells Text145 to Text151 and the rule line beneath them, then sets the page's
 * margins, watermark and printer settings. After that it builds the component tree: each component
 * gets its Page and Parent, and each container's Components list is cleared before it is refilled,
 * so a second run rebuilds the same tree rather than adding duplicates. Band render events, the
 * report's EndRender and the aggregate list are wired in between. The data dictionary comes last:
 * each source gets its columns and parameters, joins DataSources and gets a Connecting handler.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Stimulsoft.Controls;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Continues the component setup split across several InitializeComponent methods. The
        /// footer totals and Text145 were created earlier; this part finishes them, then wires the
        /// page tree, events, aggregates and data dictionary. Every component touched here must
        /// already be constructed before this method runs.
        /// </summary>
        public void InitializeComponent3()
        {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text145)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text145__GetValue);
            // As a Totals system text, the value comes from the GetValue handler wired just above.
            // The handler and this type go together, so removing either leaves the cell empty.
            this.Text145.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // The ClientRectangle of each footer cell is 0.6 high. Centring places the figure
            // halfway down that height, so it stays level with the other footer cells, which are
            // centred the same way.
            this.Text145.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // BorderSides.None hides this border, but its colour matches the footer rule line, so
            // turning on a side keeps the footer palette consistent.
            this.Text145.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent Brush lets whatever FooterBand3 paints behind the cell show through.
            // Giving one cell a solid brush would make it stand out as a coloured block in the
            // footer row.
            this.Text145.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // All month total cells share this bold 8.3pt font. Changing one alone makes the
            // footer row look uneven.
            this.Text145.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // With Indicator set to null, no icon or data bar is drawn next to the figure. The
            // whole 2-unit width is left for the formatted number.
            this.Text145.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text145)).Interaction = null;
            // Zero margins on all four sides (left, right, top, bottom) let the text use the whole
            // 2 by 0.6 rectangle. With right alignment, the last digit sits exactly on the cell's
            // right edge.
            this.Text145.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // TextBrush colours the digits, while Brush colours the cell background. The two are
            // set separately, so darkening the background also calls for a lighter TextBrush to
            // keep the figures readable.
            this.Text145.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // The same number format is used for Text145 through Text150. Text151 differs in two
            // arguments, so a format change here does not carry over to it.
            this.Text145.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // HotkeyPrefix.None and StringTrimming.None are System.Drawing.Text values. An
            // ampersand in the text prints as itself and does not become an underlined hotkey.
            // Text too long for the cell is not cut short with an ellipsis.
            this.Text145.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text146 through Text150 repeat Text145's setup and differ only in X position, name,
            // guid and GetValue handler.
            this.Text146 = new Stimulsoft.Report.Components.StiText();
            ((Stimulsoft.Report.Components.StiComponent)(this.Text146)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6, 0, 2, 0.6);
            ((Stimulsoft.Report.Components.StiComponent)(this.Text146)).Guid = "172054f4e07845c9a956ecf434b7e71b";
            // Right alignment keeps the digits of each total lined up under the right-aligned
            // amounts in the data rows above.
            this.Text146.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            ((Stimulsoft.Report.StiBase)(this.Text146)).Name = "Text146";
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text146)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text146__GetValue);
            // Each total cell is read through its own GetValue handler. Adding a cell means adding
            // a handler and a matching entry in AggregateFunctions.
            this.Text146.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // Text146 is centred vertically like Text145. Every total cell in the row has the same
            // Y of 0 and height of 0.6, so their baselines line up.
            this.Text146.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // The border flags come from the same StiBorder call as Text145's. Sides None means
            // nothing is drawn here, so the width of 1 and the solid pen style only take effect
            // once a side is switched on.
            this.Text146.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // Each cell gets its own new StiSolidBrush instance rather than a shared one. Changing
            // this cell's background therefore does not change its neighbours.
            this.Text146.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // System.Drawing.Font with a float size measures in points by default. This makes the
            // size 8.3 points, not pixels or report units.
            this.Text146.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // Text146 also has no indicator. If one is added to a single cell, that cell's number
            // gets narrower than the numbers around it.
            this.Text146.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text146)).Interaction = null;
            // Margins are set to a new StiMargins with all four values zero. The space between
            // neighbouring totals comes only from right alignment inside each 2-unit cell.
            this.Text146.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // Black digits on a transparent background rely on the band behind the cell being
            // light. The footer row sets no other text colour.
            this.Text146.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // Read in constructor order, this format uses a comma as the decimal mark, no decimal
            // digits, and a point between groups of 3 digits, and shows a space for a null value.
            // For example, 1234567.4 prints as 1.234.567.
            this.Text146.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // Text146's text options copy Text145's. Because trimming is off, a total wider than 2
            // units is neither cut short nor shown with an ellipsis.
            this.Text146.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Each total cell is 2 units wide and starts where the previous one ends: 16.6, 18.6,
            // 20.6, and so on. Changing one width or X means shifting every cell to its right.
            this.Text147 = new Stimulsoft.Report.Components.StiText();
            ((Stimulsoft.Report.Components.StiComponent)(this.Text147)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.6, 0, 2, 0.6);
            ((Stimulsoft.Report.Components.StiComponent)(this.Text147)).Guid = "8511f3ed962e40cc8aab83893f64bdac";
            // Text147 starts at 18.6 and has zero margins, so its right-aligned digits end at 18.6
            // + 2 = 20.6. That is where Text148 begins.
            this.Text147.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            ((Stimulsoft.Report.StiBase)(this.Text147)).Name = "Text147";
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text147)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text147__GetValue);
            // Type is set right after the Text147__GetValue subscription, as it is for every
            // footer total. Both are plain assignments made before rendering, so their order does
            // not matter.
            this.Text147.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // Text147 is centred vertically. A change to one cell's vertical alignment shows up at
            // once as a misaligned figure in the row.
            this.Text147.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // The border's first ARGB byte is 255, so its colour is fully opaque. It uses the same
            // four bytes as HorizontalLinePrimitive3's Color, so a border that is turned on
            // matches the rule drawn under the cells.
            this.Text147.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent background for Text147 keeps the footer row a single continuous
            // surface from 16.6 to 28.6.
            this.Text147.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Arial is requested by name. If the family is missing at render time, System.Drawing
            // falls back to a default family, and the bold 8.3-point figures may then measure
            // wider than 2 units.
            this.Text147.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // With no indicator, the cell holds only the formatted total, as the other month cells
            // do.
            this.Text147.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text147)).Interaction = null;
            // Zero margins here as well, so the 0.6 height is all text area and centring has no
            // padding to work around.
            this.Text147.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // Each total cell has its own TextBrush instance. Recolouring a single cell affects
            // only that figure.
            this.Text147.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // Text147 uses the same format, with no decimals. A fractional sum such as 2500.5
            // shows only as a whole number with a point between thousands.
            this.Text147.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // The same text options as Text145 and Text146 apply here. These options settle how
            // each footer number behaves when it does not fit, so they are kept the same across
            // the row.
            this.Text147.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Cell positions run 16.6 + 2 = 18.6, then 20.6. Keep this step of 2 so the footer
            // cells stay under their month columns.
            this.Text148 = new Stimulsoft.Report.Components.StiText();
            ((Stimulsoft.Report.Components.StiComponent)(this.Text148)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.6, 0, 2, 0.6);
            ((Stimulsoft.Report.Components.StiComponent)(this.Text148)).Guid = "95c9a39443624cc2a7dec954ec2dbd8e";
            // Text148's right edge is 20.6 + 2 = 22.6, and Text149 starts there. Right alignment
            // puts each cell's last digit on that shared boundary.
            this.Text148.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            ((Stimulsoft.Report.StiBase)(this.Text148)).Name = "Text148";
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text148)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text148__GetValue);
            // Text148 is also a Totals system text, and its value comes from the Text148__GetValue
            // subscription just above. A new cell copied from this block needs a new handler name
            // as well as a new Name and Guid.
            this.Text148.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // Text148 is centred vertically in its 0.6-high rectangle, as the rest of the row is.
            this.Text148.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // This border is off because its sides are None. The second-to-last argument is a
            // black StiSolidBrush, and it takes effect only if the border's shadow is switched on.
            this.Text148.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // The transparent Brush keeps Text148 from hiding the band background, in line with
            // the cells on either side.
            this.Text148.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // The bold style comes from FontStyle.Bold. Dropping it in one cell would leave that
            // total lighter than the rest of the footer row.
            this.Text148.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // No indicator on Text148, so the whole 2-unit width goes to the number.
            this.Text148.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text148)).Interaction = null;
            // The margins are zero in the order left, right, top, bottom. Adding a right margin
            // would pull this figure left of the digits in the data rows above it.
            this.Text148.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // The TextBrush is solid black. The figure's colour is fixed here and does not depend
            // on the sum's value.
            this.Text148.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // The format is the same as the other month cells. A value of 0 prints as 0, and a
            // null prints as the single space given as the last argument.
            this.Text148.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // Text148's text options match the row: no hotkey underlining and no ellipsis
            // trimming.
            this.Text148.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // The last month cell starts at 22.6 and ends at 24.6, where Text150 begins.
            this.Text149 = new Stimulsoft.Report.Components.StiText();
            ((Stimulsoft.Report.Components.StiComponent)(this.Text149)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.6, 0, 2, 0.6);
            ((Stimulsoft.Report.Components.StiComponent)(this.Text149)).Guid = "7ac4ad3c3b0247edb53a732102620652";
            // Text149 covers 22.6 to 24.6. With right alignment and zero margins, its last digit
            // falls on 24.6, the left edge of Text150.
            this.Text149.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            ((Stimulsoft.Report.StiBase)(this.Text149)).Name = "Text149";
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text149)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text149__GetValue);
            // The Totals type is paired with the Text149__GetValue subscription above. The cell's
            // displayed value comes from that handler.
            this.Text149.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // Vertical centring for Text149 follows the same rule as the other cells in the row.
            this.Text149.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // The border is copied byte for byte from the earlier cells, with a width of 1 and a
            // solid pen. Keeping these identical means every border switched on in the row looks
            // the same.
            this.Text149.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // The transparent background lets the footer band show behind Text149.
            this.Text149.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Arial 8.3 bold, as in every total cell. If the size changes, wide sums may need more
            // than the 2 units each cell has.
            this.Text149.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // Indicator is null here too, so nothing is drawn beside the number.
            this.Text149.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text149)).Interaction = null;
            // With no margins, the text box is the full 2 by 0.6 rectangle at X 22.6.
            this.Text149.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // The digits are black, the same as the neighbouring totals.
            this.Text149.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // This is the whole-number format of the month cells. With grouping every 3 digits, a
            // sum of 98765 prints as 98.765.
            this.Text149.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // Text149 has the same text options as its neighbours. Without trimming, an oversized
            // value is not shortened to fit its 2-unit cell.
            this.Text149.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text150 spans 24.6 to 26.6. The next 2-unit cell then ends at 28.6, the full width
            // of the footer line.
            this.Text150 = new Stimulsoft.Report.Components.StiText();
            ((Stimulsoft.Report.Components.StiComponent)(this.Text150)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2, 0.6);
            ((Stimulsoft.Report.Components.StiComponent)(this.Text150)).Guid = "1495ff2d3f184743a1ab4af72fd028db";
            // Text150's right edge is 24.6 + 2 = 26.6. The last cell, Text151, begins there.
            this.Text150.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            ((Stimulsoft.Report.StiBase)(this.Text150)).Name = "Text150";
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text150)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text150__GetValue);
            // Text150 is a Totals system text, like the other six cells in the row. Its value
            // comes from the Text150__GetValue subscription just above.
            this.Text150.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // Text150 is centred vertically, which keeps it level with Text151 to its right.
            this.Text150.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // The border has no sides. Its colour bytes match the rule line, so a side switched on
            // here draws in the rule's colour.
            this.Text150.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // Text150 has a transparent background, as the rest of the footer cells do.
            this.Text150.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text150 is set in bold Arial 8.3-point like the rest of the row. The font is
            // constructed fresh for this cell.
            this.Text150.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // Text150 has no indicator.
            this.Text150.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text150)).Interaction = null;
            // Text150 has zero margins, so its digits end at the 26.6 boundary with no gap.
            this.Text150.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // Text150's digits are black, as in the other totals.
            this.Text150.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // This is the last cell that uses the whole-number format. Text151 comes next with its
            // own format, so the two cells can show different decimals.
            this.Text150.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            // Text150's text options match the other month cells.
            this.Text150.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text151 is the rightmost cell, spanning 26.6 to 28.6. It closes the row at the same
            // width as HorizontalLinePrimitive3.
            this.Text151 = new Stimulsoft.Report.Components.StiText();
            ((Stimulsoft.Report.Components.StiComponent)(this.Text151)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(26.6, 0, 2, 0.6);
            ((Stimulsoft.Report.Components.StiComponent)(this.Text151)).Guid = "4308f2a50e894cc49523993409ad6cb9";
            // Text151 ends at 26.6 + 2 = 28.6. That equals the 28.6 width of
            // HorizontalLinePrimitive3, so the rightmost figure ends where the rule ends.
            this.Text151.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            ((Stimulsoft.Report.StiBase)(this.Text151)).Name = "Text151";
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text151)).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text151__GetValue);
            // Text151 takes its value from Text151__GetValue and is listed in AggregateFunctions
            // as Text151_Sum, the same way the month totals are.
            this.Text151.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // Text151 is centred vertically like the month cells, even though its number format
            // differs.
            this.Text151.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // The border is the same as the other cells: sides None, width 1, solid pen and the
            // rule line's colour.
            this.Text151.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // Text151 also has a transparent background.
            this.Text151.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text151 shares the bold Arial 8.3-point font. With two decimals it prints three more
            // characters than a whole-number cell, in the same 2-unit width.
            this.Text151.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
            // Text151 has no indicator. Every unit of width is needed for the longer figure with
            // decimals.
            this.Text151.Indicator = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text151)).Interaction = null;
            // With zero margins, the decimals of Text151 reach the cell's right edge at 28.6.
            this.Text151.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // Text151's digits are black, so the overall total looks the same in colour as the
            // month totals.
            this.Text151.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // Unlike the other totals, this format asks for 2 decimal digits and turns on the
            // fifth boolean argument. It therefore prints differently from the month cells.
            this.Text151.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            // Text151's text options are the same as the other cells. Without trimming, a total
            // too long for 2 units is not shortened with an ellipsis.
            this.Text151.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // The footer rule is 28.6 wide, the sum of the cell spans up to Text151's right edge.
            // Widen both together if a column is added.
            this.HorizontalLinePrimitive3 = new StiHorizontalLinePrimitive();
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive3)).ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 28.6, 0.0254);
            ((Stimulsoft.Report.Components.StiLinePrimitive)(this.HorizontalLinePrimitive3)).Color = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)));
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive3)).Guid = "f4657aba727345dc841efe3eefbe21be";
            ((Stimulsoft.Report.StiBase)(this.HorizontalLinePrimitive3)).Name = "HorizontalLinePrimitive3";
            // Both caps use CapStyle.None, so the line is drawn with plain ends and the cap size
            // and colour have no visible effect.
            this.HorizontalLinePrimitive3.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive3)).Interaction = null;
            // The start cap takes the same arguments as the end cap, width 10, height 10 and a
            // black colour, so both ends of the rule are drawn alike.
            this.HorizontalLinePrimitive3.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            ((Stimulsoft.Report.Components.StiComponent)(this.FooterBand3)).Interaction = null;
            // A null ExcelSheetValue leaves the sheet naming on Excel export to the library
            // default.
            this.Por_Años.ExcelSheetValue = null;
            ((Stimulsoft.Report.Components.StiComponent)(this.Por_Años)).Interaction = null;
            // Page margins are 0.5 on the left and right and 1 on the top and bottom. Shrinking
            // the side margins leaves less room for the 28.6-wide band contents.
            this.Por_Años.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 1, 1);
            // The watermark object is created in this method, then filled in and attached to
            // Por_Años further down.
            this.Por_Años_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            // A 100pt font with a brush alpha of 50 out of 255 (about 20% opacity) gives a faint
            // watermark. The watermark has no text assigned here, so nothing shows unless one is
            // set.
            this.Por_Años_Watermark.Font = new System.Drawing.Font("Arial", 100f);
            // A null Image means the watermark has no picture. Only a text watermark could appear,
            // using the font and brush set around this line.
            this.Por_Años_Watermark.Image = null;
            // In FromArgb the first byte is alpha, so 50 out of 255 makes the watermark partly
            // see-through, and the three zero bytes make it black. Rows printed under it stay
            // readable.
            this.Por_Años_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
            // A new StiPrinterSettings instance starts with the library's default printer values.
            // Nothing here changes them before they are assigned to the report.
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            // The printer settings object is created and assigned in one place, so later printer
            // tweaks should go through Report_PrinterSettings.
            this.PrinterSettings = this.Report_PrinterSettings;
            ((Stimulsoft.Report.Components.StiComponent)(this.Por_Años)).Report = this;
            // The watermark must be built before it is attached here, or the page keeps no
            // watermark object.
            this.Por_Años.Watermark = this.Por_Años_Watermark;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text154)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text154)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text1)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text1)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text155)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text155)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.ReportTitleBand1)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.ReportTitleBand1)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text27)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text27)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text83)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text83)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text84)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text84)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text85)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text85)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text86)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text86)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text87)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text87)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text88)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text88)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text89)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text89)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text90)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text90)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text91)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text91)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text92)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text92)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text93)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text93)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text94)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text94)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text32)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text32)).Parent = this.ReportTitleBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand1)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand1)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text5)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text5)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text6)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text6)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text7)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text7)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text8)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text8)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text9)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text9)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text10)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text10)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text11)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text11)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text12)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text12)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text13)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text13)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text14)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text14)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text15)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text15)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text16)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text16)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text17)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text17)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text28)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text28)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text153)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text153)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text81)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text81)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text82)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text82)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text95)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text95)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text63)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text63)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text65)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text65)).Parent = this.HeaderBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Datasp_venVentasAcumuladas)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Datasp_venVentasAcumuladas)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Datasp_venVentasAcumuladas_periodo)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Datasp_venVentasAcumuladas_periodo)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text2)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text2)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text3)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text3)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text4)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text4)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text18)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text18)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text19)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text19)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text20)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text20)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text21)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text21)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text22)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text22)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text23)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text23)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text24)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text24)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text25)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text25)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text26)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text26)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text29)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text29)).Parent = this.Datasp_venVentasAcumuladas;
            ((Stimulsoft.Report.Components.StiComponent)(this.FooterBand1)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.FooterBand1)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text30)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text30)).Parent = this.FooterBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text31)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text31)).Parent = this.FooterBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive1)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive1)).Parent = this.FooterBand1;
            ((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand3)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.HeaderBand3)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text110)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text110)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text111)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text111)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text112)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text112)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text113)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text113)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text114)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text114)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text115)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text115)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text116)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text116)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text117)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text117)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text118)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text118)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text119)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text119)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text120)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text120)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text121)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text121)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text122)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text122)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text123)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text123)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text152)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text152)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text156)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text156)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text157)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text157)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text158)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text158)).Parent = this.HeaderBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.DataBand2)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.DataBand2)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text124)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text124)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text125)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text125)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text126)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text126)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text127)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text127)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text128)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text128)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text129)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text129)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text130)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text130)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text131)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text131)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text132)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text132)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text133)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text133)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text134)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text134)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text135)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text135)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text136)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text136)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text137)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text137)).Parent = this.DataBand2;
            ((Stimulsoft.Report.Components.StiComponent)(this.FooterBand3)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.FooterBand3)).Parent = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text138)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text138)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text139)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text139)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text140)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text140)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text141)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text141)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text142)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text142)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text143)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text143)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text144)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text144)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text145)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text145)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text146)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text146)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text147)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text147)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text148)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text148)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text149)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text149)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text150)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text150)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text151)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.Text151)).Parent = this.FooterBand3;
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive3)).Page = this.Por_Años;
            ((Stimulsoft.Report.Components.StiComponent)(this.HorizontalLinePrimitive3)).Parent = this.FooterBand3;
            // BeginRender, EndRender and Rendering are wired for both data bands. Those handlers
            // must exist in another part of this partial class, or the build fails.
            this.Datasp_venVentasAcumuladas.BeginRender += new System.EventHandler(this.Datasp_venVentasAcumuladas__BeginRender);
            // DataBand2's BeginRender subscription is placed among the Datasp_venVentasAcumuladas
            // ones. Each band has its own handler, so the two bands' sums do not share state
            // through these events.
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            // EndRender fires when Datasp_venVentasAcumuladas finishes its rows. Work that needs
            // the band's full set of rows belongs in this handler, not in Rendering.
            this.Datasp_venVentasAcumuladas.EndRender += new System.EventHandler(this.Datasp_venVentasAcumuladas__EndRender);
            // DataBand2's EndRender is wired to its own handler, DataBand2__EndRender. DataBand2
            // is the band whose footer, FooterBand3, holds Text139 to Text151.
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            // Rendering fires for each row the band outputs. Per-row work for
            // Datasp_venVentasAcumuladas goes in its Rendering handler.
            this.Datasp_venVentasAcumuladas.Rendering += new System.EventHandler(this.Datasp_venVentasAcumuladas__Rendering);
            // DataBand2's Rendering handler runs for each of its rows. This is where per-row
            // values reach the footer sums before EndRender reads them.
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            // The report-level EndRender runs after all pages are built, which makes it the place
            // for work that needs the final page count.
            this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
            // Every aggregate used by a text component must be listed here, or its running Min,
            // Max or Sum is never updated. Text139_Sum through Text151_Sum feed the footer totals
            // of DataBand2.
            this.AggregateFunctions = new object[] {
            this.Text82_Min,
            this.Text65_Max,
            this.Text30_Sum,
            this.Text139_Sum,
            this.Text140_Sum,
            this.Text141_Sum,
            this.Text142_Sum,
            this.Text143_Sum,
            this.Text144_Sum,
            this.Text145_Sum,
            this.Text146_Sum,
            this.Text147_Sum,
            this.Text148_Sum,
            this.Text149_Sum,
            this.Text150_Sum,
            this.Text151_Sum};
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.ReportTitleBand1)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.ReportTitleBand1)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text27,
            this.Text83,
            this.Text84,
            this.Text85,
            this.Text86,
            this.Text87,
            this.Text88,
            this.Text89,
            this.Text90,
            this.Text91,
            this.Text92,
            this.Text93,
            this.Text94,
            this.Text32});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand1)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand1)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text5,
            this.Text6,
            this.Text7,
            this.Text8,
            this.Text9,
            this.Text10,
            this.Text11,
            this.Text12,
            this.Text13,
            this.Text14,
            this.Text15,
            this.Text16,
            this.Text17,
            this.Text28,
            this.Text153,
            this.Text81,
            this.Text82,
            this.Text95,
            this.Text63,
            this.Text65});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.Datasp_venVentasAcumuladas)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.Datasp_venVentasAcumuladas)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Datasp_venVentasAcumuladas_periodo,
            this.Text2,
            this.Text3,
            this.Text4,
            this.Text18,
            this.Text19,
            this.Text20,
            this.Text21,
            this.Text22,
            this.Text23,
            this.Text24,
            this.Text25,
            this.Text26,
            this.Text29});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand1)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand1)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text30,
            this.Text31,
            this.HorizontalLinePrimitive1});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand3)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.HeaderBand3)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text110,
            this.Text111,
            this.Text112,
            this.Text113,
            this.Text114,
            this.Text115,
            this.Text116,
            this.Text117,
            this.Text118,
            this.Text119,
            this.Text120,
            this.Text121,
            this.Text122,
            this.Text123,
            this.Text152,
            this.Text156,
            this.Text157,
            this.Text158});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.DataBand2)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.DataBand2)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            this.Text136,
            this.Text137});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.FooterBand3)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.FooterBand3)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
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
            this.Text151,
            this.HorizontalLinePrimitive3});
            ((System.Collections.CollectionBase)(((Stimulsoft.Report.Components.StiContainer)(this.Por_Años)).Components)).Clear();
            ((Stimulsoft.Report.Components.StiContainer)(this.Por_Años)).Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text154,
            this.Text1,
            this.Text155,
            this.ReportTitleBand1,
            this.HeaderBand1,
            this.Datasp_venVentasAcumuladas,
            this.FooterBand1,
            this.HeaderBand3,
            this.DataBand2,
            this.FooterBand3});
            ((System.Collections.CollectionBase)(this.Pages)).Clear();
            // Pages is cleared and then given a single page, so the report always has exactly one
            // page, Por_Años. Every band listed above renders on it.
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Por_Años});
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasAcumuladas)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("periodo", "periodo", "periodo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("mes", "mes", "mes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("1", "1", "1", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("2", "2", "2", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("3", "3", "3", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("4", "4", "4", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("5", "5", "5", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("6", "6", "6", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("7", "7", "7", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("8", "8", "8", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("9", "9", "9", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("10", "10", "10", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("11", "11", "11", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("12", "12", "12", typeof(decimal))});
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasAcumuladas)).Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@periodo", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@mes", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@sucursal", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@unineg", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorIni", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorFin", 8, 0)});
            // The stored-procedure sources are added to DataSources before their Type is set. The
            // Connecting handlers wired at the end build the SQL command for each one.
            this.DataSources.Add(this.sp_venVentasAcumuladas);
            // StoredProcedure means the Connecting handler supplies a procedure call, not ad-hoc
            // SQL. Its eight parameters must match the procedure signature by name.
            this.sp_venVentasAcumuladas.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_Registro_Sel)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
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
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_Registro_Sel)).Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", 8, 0)});
            // sp_Registro_Sel takes only @RutEmpresa and supplies the company header fields. Its
            // column types (int for rutemp, DateTime for the resolution dates) must match what the
            // procedure returns.
            this.DataSources.Add(this.sp_Registro_Sel);
            // As a stored procedure, a column renamed on the database side silently yields empty
            // header fields instead of a compile error.
            this.sp_Registro_Sel.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.meses)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codmes", "codmes", "codmes", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descmes", "descmes", "descmes", typeof(string))});
            // meses, UniNegocios, Sucursales, Analisis and clientes have no Type set, so they keep
            // the default SQL source type and get their queries from their Connecting handlers.
            this.DataSources.Add(this.meses);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.UniNegocios)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            // Each lookup source exposes only a code and a description column. Any other column
            // the query returns is not available to report expressions.
            this.DataSources.Add(this.UniNegocios);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.Sucursales)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            // Sucursales keys on an int codsuc. A branch filter passed to the sales procedures
            // should use the same code.
            this.DataSources.Add(this.Sucursales);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.Analisis)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            // Analisis reuses the column name descripcion, as UniNegocios does. Expressions must
            // qualify it with the source name to avoid picking the wrong one.
            this.DataSources.Add(this.Analisis);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.clientes)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
            // clientes keys on an int rutcte, which the @cliente parameter of the sales procedures
            // is expected to match.
            this.DataSources.Add(this.clientes);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasAcumuladas2)).Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("periodo", "periodo", "periodo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("mes", "mes", "mes", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("1", "1", "1", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("2", "2", "2", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("3", "3", "3", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("4", "4", "4", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("5", "5", "5", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("6", "6", "6", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("7", "7", "7", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("8", "8", "8", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("9", "9", "9", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("10", "10", "10", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("11", "11", "11", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("12", "12", "12", typeof(decimal))});
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasAcumuladas2)).Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@periodo", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@mes", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@sucursal", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@unineg", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@analisis", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorIni", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@vendedorFin", 8, 0)});
            // sp_venVentasAcumuladas2 mirrors sp_venVentasAcumuladas column for column and
            // parameter for parameter. A change to one procedure's shape needs the same change in
            // both definitions.
            this.DataSources.Add(this.sp_venVentasAcumuladas2);
            // The second sales source also runs as a stored procedure, with its own Connecting
            // handler, so the two sources can be filled with different parameter values.
            this.sp_venVentasAcumuladas2.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // Every data source resolves against this single database named "Conexión". The name
            // must match what the sources reference. The connection string is fixed at design time
            // unless code replaces it before rendering.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("Conexión", "Conexión", "User ID=sa;Integrated Security=False;Data Source=sqlserver.example,49243\r\n;Initial Catalog=ErpDb_00000000;Persist Security Info=True", false));
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasAcumuladas)).Connecting += new System.EventHandler(this.Getsp_venVentasAcumuladas_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_Registro_Sel)).Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.meses)).Connecting += new System.EventHandler(this.Getmeses_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.UniNegocios)).Connecting += new System.EventHandler(this.GetUniNegocios_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.Sucursales)).Connecting += new System.EventHandler(this.GetSucursales_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.Analisis)).Connecting += new System.EventHandler(this.GetAnalisis_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.clientes)).Connecting += new System.EventHandler(this.Getclientes_SqlCommand);
            ((Stimulsoft.Report.Dictionary.StiDataSource)(this.sp_venVentasAcumuladas2)).Connecting += new System.EventHandler(this.Getsp_venVentasAcumuladas2_SqlCommand);
        }
    }
}
