/*
 * Builds the finished object graph of a three-page quotation report on the Stimulsoft engine. It
 * works through fields of this partial class that other initialization code and the event handlers
 * also use. Control runs straight through with no branches. Component settings come first, then
 * two views of the same tree that must agree: the Page and Parent links on each child, and the
 * Components lists on each band and page. Totals texts are wired by a GetValue handler and, for
 * the numeric ones, also by an entry in the aggregate array. Data sources come last, with columns,
 * procedure parameters and per-source Connecting handlers.
 */
#region StiReportDesigner generated code - do not modify
namespace Reports {
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Base;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;

    /// <summary>
    /// Summary description for Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport {

        /// <summary>
        /// This continues the report's generated initialization. It finishes the pending page's
        /// group footer and footer bands, then sets Page and Parent for every component and
        /// attaches band render events. After that it registers the aggregates, builds each band's
        /// and page's child list, orders the pages, and declares the data sources with their
        /// connection handlers. Every step dereferences page, band and text fields without creating
        /// them, so those fields must already be instantiated before this method runs, or it throws
        /// on the first null.
        /// </summary>
        public void InitializeComponent4() {
            // GroupFooterBand6 is not constructed in this method, unlike GroupFooterBand7 just
            // below. Its name, border, brush, Guid and Interaction are written onto whatever
            // instance the field already holds, so a null field throws on this line. No child
            // components are added to it in this method, which matches GroupFooterBand3 on the
            // closed page.
            this.GroupFooterBand6.Name = "GroupFooterBand6";
            // StiBorderSides.None means no edge of the band is drawn. The black color, width 1 and
            // solid pen passed in the same call only take effect once some side is switched on.
            // Each band and text configured in this method uses this pattern of a None border that
            // still carries a color.
            this.GroupFooterBand6.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent fill draws no background for the band. Each band and text configured
            // here uses the same transparent brush, so on this page color comes only from the text
            // brushes and the two horizontal rules.
            this.GroupFooterBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.GroupFooterBand6.Guid = null;
            this.GroupFooterBand6.Interaction = null;
            // GroupFooterBand7 is created fresh here, so any instance the field held before is
            // dropped along with its settings. Its three texts and its rule are built before the
            // band is tied to CotizacionesPendientes further down.
            this.GroupFooterBand7 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            // Height 0.4 equals the height of Text74, Text85 and Text108, all placed at y 0, so
            // the subtotal row fills the band exactly. The width of 27.7 is shared by the other
            // bands of this page.
            this.GroupFooterBand7.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 8.6D, 27.7D, 0.4D);
            this.GroupFooterBand7.Name = "GroupFooterBand7";
            this.GroupFooterBand7.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.GroupFooterBand7.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text74 is recreated here, which discards any settings or event subscriptions a
            // previous instance carried. The GetValue subscription a few lines below is therefore
            // the only one on the new object.
            this.Text74 = new Stimulsoft.Report.Components.StiText();
            // Column positions in this subtotal row match the grand-total row in FooterBand2.
            // Text74 and Text97 start at x 14.2. Text85 and Text102 start at 21.8 with width 1.4,
            // ending at 23.2. Text108 and Text103 start at 24.6 with width 3, ending at 27.6.
            // Shifting one column means shifting its counterpart in the other band, or the totals
            // no longer sit under the subtotals.
            this.Text74.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.2D, 0D, 2.4D, 0.4D);
            this.Text74.Guid = "339229c04a254c64b924e5a7f23d78ae";
            this.Text74.Name = "Text74";
            // The += attaches Text74__GetValue as the source of this cell's text. That method must
            // exist on this partial class with the StiGetValueEventHandler signature, or this line
            // fails to compile.
            this.Text74.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text74__GetValue);
            // Text74 is marked as a Totals system text. So are Text85 and Text108 beside it and
            // Text97, Text102 and Text103 in FooterBand2, which keeps the subtotal and grand-total
            // cells of the same type.
            this.Text74.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            // The border color (alpha 255, red 193, green 152, blue 89) is the same value given to
            // both horizontal rules on this page. Switching any side on would therefore draw it in
            // the rule color. With StiBorderSides.None nothing is drawn now.
            this.Text74.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text74.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Bold Arial at 8.25 points is shared by all six totals texts on this page. Each cell
            // is only 0.4 high, so a larger size may need taller texts, and the band heights
            // derived from that 0.4 would then have to change as well.
            this.Text74.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold);
            this.Text74.Indicator = null;
            this.Text74.Interaction = null;
            this.Text74.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // Subtotal texts in GroupFooterBand7 use a colored text brush, while the grand totals
            // in FooterBand2 use black. That difference sets the two rows apart on the printed
            // page.
            this.Text74.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // This uses two decimals, and the seventh argument is true, unlike Text85 and Text108.
            // That flag hands separator choice to the local culture settings, so the printed
            // separators can follow the machine's culture rather than the comma and dot given
            // here.
            this.Text74.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            // HotkeyPrefix.None makes an ampersand in a value print as itself rather than mark a
            // shortcut. StringTrimming.None requests no ellipsis, so a value too wide for this
            // 2.4-wide cell is not shortened with one. The three false flags and the 0 before them
            // are identical across all six totals texts.
            this.Text74.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text85 is one of the numeric subtotal cells. It is paired with Text85_Sum in
            // AggregateFunctions and also gets Text85__GetValue, so both of those members must
            // exist on this class.
            this.Text85 = new Stimulsoft.Report.Components.StiText();
            this.Text85.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.8D, 0D, 1.4D, 0.4D);
            this.Text85.Guid = "5c46b419e5174e5183cc9a7c9340dd66";
            // Right alignment on the numeric columns lines up the last digits of amounts of
            // different lengths. Text74 and Text97 keep the default alignment.
            this.Text85.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text85.Name = "Text85";
            // Each totals text has its own GetValue method, named after the text with a double
            // underscore and GetValue appended. Renaming the text means renaming the method and
            // this subscription together.
            this.Text85.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text85__GetValue);
            this.Text85.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            this.Text85.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text85.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text85.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold);
            this.Text85.Indicator = null;
            this.Text85.Interaction = null;
            // Zero margins put the text right against the cell edges. In this right-aligned column
            // the last digit of Text85 lands at x 23.2, that is 21.8 + 1.4, with no inner padding.
            // Text108 and the grand-total cells behave the same way.
            this.Text85.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // The text color (red 102, green 77, blue 38, fully opaque) has each channel lower
            // than the 193, 152, 89 used for borders and rules, so it prints darker than the
            // rules. It is set identically on Text74, Text85 and Text108; change all three
            // together to keep the subtotal row uniform.
            this.Text85.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // This uses zero decimals, a comma as decimal separator, and a dot grouping every
            // three digits, with the culture flag off. So 1234567.4 prints as 1.234.567, and a
            // null value prints as a single space.
            this.Text85.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            this.Text85.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text108 is the second numeric subtotal and is paired with Text108_Sum. Its width of
            // 3 is more than twice Text85's 1.4. That gives its right-aligned figures more room
            // before they reach the cell's left edge at 24.6.
            this.Text108 = new Stimulsoft.Report.Components.StiText();
            this.Text108.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0D, 3D, 0.4D);
            this.Text108.Guid = "0d7bdfe94f4e46299585a5cf1d9e0271";
            this.Text108.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text108.Name = "Text108";
            // Text108__GetValue is attached in addition to the Text108_Sum aggregate listed
            // further down. Both the handler method and the aggregate field must be present on
            // this class.
            this.Text108.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text108__GetValue);
            this.Text108.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            this.Text108.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text108.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text108.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold);
            this.Text108.Indicator = null;
            this.Text108.Interaction = null;
            this.Text108.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text108.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
            // Text108 uses exactly the arguments of Text85, including the culture flag set to
            // false. Both subtotal columns therefore print whole numbers with the same separators.
            // Text103 below repeats the same arguments for the grand total of this column.
            this.Text108.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            this.Text108.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // HorizontalLinePrimitive3 is the rule of the subtotal band. Like the texts it is
            // recreated here. It is then tied to GroupFooterBand7 twice, through its Page and
            // Parent and through the band's Components list.
            this.HorizontalLinePrimitive3 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            // The line spans 27.6 of the band's 27.7 and sits at y 0, the top edge of the subtotal
            // texts, so each group is ruled off directly above its subtotals.
            this.HorizontalLinePrimitive3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 0D, 27.6D, 0.0254D);
            // The line color uses the same ARGB values as the totals borders, so the rule and any
            // border side that gets enabled would match.
            this.HorizontalLinePrimitive3.Color = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)));
            this.HorizontalLinePrimitive3.Name = "HorizontalLinePrimitive3";
            // Cap style None at both ends means the size and color given here draw no end marks,
            // so the line ends flat.
            this.HorizontalLinePrimitive3.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // This rule gets a null Guid, whereas HorizontalLinePrimitive6 in FooterBand2 gets a
            // fixed Guid string.
            this.HorizontalLinePrimitive3.Guid = null;
            this.HorizontalLinePrimitive3.Interaction = null;
            this.HorizontalLinePrimitive3.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            // GroupFooterBand7's Guid and Interaction are set only after its children exist. This
            // order carries no dependency, because the texts and line are tied to the band later,
            // through Parent and through Components.AddRange.
            this.GroupFooterBand7.Guid = null;
            this.GroupFooterBand7.Interaction = null;
            // FooterBand2 sits at y 9.8. GroupFooterBand7 starts at 8.6 and is 0.4 high, so it
            // ends at 9.0, which leaves 0.8 between the two bands in the design layout.
            this.FooterBand2 = new Stimulsoft.Report.Components.StiFooterBand();
            // Height 0.6 is the 0.2 gap at the top plus the 0.4 height of the texts placed at y
            // 0.2, so the grand-total texts reach the band's bottom edge. A taller text needs the
            // band enlarged to match.
            this.FooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0D, 9.8D, 27.7D, 0.6D);
            this.FooterBand2.Name = "FooterBand2";
            this.FooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text97 = new Stimulsoft.Report.Components.StiText();
            // Text97 is 2.6 wide and ends at 16.8, while Text74 above it is 2.4 wide and ends at
            // 16.6. Both cells share their left edge at 14.2 and the same alignment, so their text
            // starts at the same x even though the cells differ in width.
            this.Text97.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.2D, 0.2D, 2.6D, 0.4D);
            this.Text97.Guid = "e17ae1022ac44bcc9fe10b02795d1b81";
            this.Text97.Name = "Text97";
            // Text97__GetValue is a different handler from Text74__GetValue, so the grand-total
            // label and the subtotal label get their text from separate methods.
            this.Text97.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text97__GetValue);
            this.Text97.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            this.Text97.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text97.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text97.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold);
            this.Text97.Indicator = null;
            this.Text97.Interaction = null;
            this.Text97.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text97.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // This is the grand-total counterpart of Text74, with the same two-decimal format and
            // culture flag. Keep the two in step so the subtotal and total rows read alike.
            this.Text97.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, true, " ");
            this.Text97.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text102 is the grand total beneath Text85 and is paired with Text102_Sum. It has the
            // same x and width as Text85 but sits at y 0.2 within FooterBand2 instead of y 0.
            this.Text102 = new Stimulsoft.Report.Components.StiText();
            this.Text102.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.8D, 0.2D, 1.4D, 0.4D);
            this.Text102.Guid = "4c614e96c18147ad9208ba6372fdb676";
            // Right alignment matches Text85, so the grand total's last digit lines up under the
            // subtotal's last digit at x 23.2.
            this.Text102.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text102.Name = "Text102";
            this.Text102.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text102__GetValue);
            this.Text102.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            this.Text102.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text102.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text102.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold);
            this.Text102.Indicator = null;
            this.Text102.Interaction = null;
            this.Text102.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text102.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // This matches Text85's format, so the grand total and the subtotals above it round to
            // whole numbers in the same way.
            this.Text102.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            this.Text102.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text103 is the grand total under Text108. It is paired with Text103_Sum, the last
            // entry of AggregateFunctions.
            this.Text103 = new Stimulsoft.Report.Components.StiText();
            this.Text103.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6D, 0.2D, 3D, 0.4D);
            this.Text103.Guid = "8c616b77db4d428cb9325890b0799f75";
            this.Text103.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            this.Text103.Name = "Text103";
            this.Text103.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text103__GetValue);
            this.Text103.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            this.Text103.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Text103.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.Text103.Font = new System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold);
            this.Text103.Indicator = null;
            this.Text103.Interaction = null;
            this.Text103.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.Text103.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // Text103 repeats the arguments of Text108 and Text102. All four whole-number totals
            // on this page therefore use the same separators, and changing one alone would make
            // the columns print differently.
            this.Text103.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            this.Text103.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // HorizontalLinePrimitive6 rules off the grand totals. Unlike HorizontalLinePrimitive3
            // it has its own Guid, and it spans only the total columns rather than nearly the full
            // band width.
            this.HorizontalLinePrimitive6 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
            // The line starts at x 14.2 and is 13.4 wide, ending at 27.6. That is exactly from the
            // left edge of Text97 to the right edge of Text103 (24.6 + 3). Its y of 0.2 is the top
            // edge of the three total texts, so the rule sits directly above the grand totals,
            // with 0.2 of empty space above it in the band.
            this.HorizontalLinePrimitive6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.2D, 0.2D, 13.4D, 0.0254D);
            this.HorizontalLinePrimitive6.Color = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)));
            this.HorizontalLinePrimitive6.Guid = "ad5fdb239ccb4c34a33bcda8803605e1";
            this.HorizontalLinePrimitive6.Name = "HorizontalLinePrimitive6";
            // Both caps repeat the None style and arguments used on HorizontalLinePrimitive3, so
            // the two rules end the same way.
            this.HorizontalLinePrimitive6.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.HorizontalLinePrimitive6.Interaction = null;
            this.HorizontalLinePrimitive6.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
            this.FooterBand2.Guid = null;
            this.FooterBand2.Interaction = null;
            // CotizacionesPendientes is not created in this method. Its ExcelSheetValue and
            // Interaction are cleared and its margins set on the existing page object. It is tied
            // to this report and to its watermark only further down, after the closed and open
            // pages have been linked.
            this.CotizacionesPendientes.ExcelSheetValue = null;
            this.CotizacionesPendientes.Interaction = null;
            // The 27.7 width used by the bands plus these left and right margins of 1 each comes
            // to 29.7.
            this.CotizacionesPendientes.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            // The pending page's watermark is built here, while the closed and open pages take
            // watermarks from fields that this method only reads. The new object stays unattached
            // until CotizacionesPendientes.Watermark is assigned further down.
            this.CotizacionesPendientes_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.CotizacionesPendientes_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            // Image is null and no watermark text is assigned in this method. The font and brush
            // set here therefore only govern how watermark text would be drawn, not what it says.
            this.CotizacionesPendientes_Watermark.Image = null;
            // An alpha of 50 out of 255 makes the watermark text about 20 percent opaque (50 / 255
            // ≈ 0.196). This keeps the report content readable under the 100-point watermark font
            // set above.
            this.CotizacionesPendientes_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
            // A new printer settings object is stored in Report_PrinterSettings and then handed to
            // PrinterSettings. Both therefore refer to one instance, and a change made through
            // either shows in the other.
            this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.Report_PrinterSettings;
            // Each component's Page and Parent must agree with the Components list it is placed in
            // further down. Page is always the page that holds the band; Parent is the band for a
            // text or line, and the page itself for a band. Moving a text to another band means
            // changing its Parent here and also moving it between the AddRange lists below.
            this.CotizacionesCerradas.Report = this;
            // The closed page's watermark comes from CotizacionesCerradas_Watermark, a field this
            // method reads but never assigns.
            this.CotizacionesCerradas.Watermark = this.CotizacionesCerradas_Watermark;
            // ReportTitleBand1 belongs directly to the page, so its Page and Parent are both
            // CotizacionesCerradas. The seventeen texts that follow, Text95 through Text115, are
            // the same set, in the same order, as the list given to ReportTitleBand1.Components
            // further down.
            this.ReportTitleBand1.Page = this.CotizacionesCerradas;
            this.ReportTitleBand1.Parent = this.CotizacionesCerradas;
            this.Text95.Page = this.CotizacionesCerradas;
            this.Text95.Parent = this.ReportTitleBand1;
            this.Text30.Page = this.CotizacionesCerradas;
            this.Text30.Parent = this.ReportTitleBand1;
            this.Text4.Page = this.CotizacionesCerradas;
            this.Text4.Parent = this.ReportTitleBand1;
            this.Text31.Page = this.CotizacionesCerradas;
            this.Text31.Parent = this.ReportTitleBand1;
            this.Text32.Page = this.CotizacionesCerradas;
            this.Text32.Parent = this.ReportTitleBand1;
            this.Text33.Page = this.CotizacionesCerradas;
            this.Text33.Parent = this.ReportTitleBand1;
            this.Text34.Page = this.CotizacionesCerradas;
            this.Text34.Parent = this.ReportTitleBand1;
            this.Text35.Page = this.CotizacionesCerradas;
            this.Text35.Parent = this.ReportTitleBand1;
            this.Text36.Page = this.CotizacionesCerradas;
            this.Text36.Parent = this.ReportTitleBand1;
            this.Text37.Page = this.CotizacionesCerradas;
            this.Text37.Parent = this.ReportTitleBand1;
            this.Text38.Page = this.CotizacionesCerradas;
            this.Text38.Parent = this.ReportTitleBand1;
            this.Text39.Page = this.CotizacionesCerradas;
            this.Text39.Parent = this.ReportTitleBand1;
            this.Text40.Page = this.CotizacionesCerradas;
            this.Text40.Parent = this.ReportTitleBand1;
            this.Text41.Page = this.CotizacionesCerradas;
            this.Text41.Parent = this.ReportTitleBand1;
            this.Text107.Page = this.CotizacionesCerradas;
            this.Text107.Parent = this.ReportTitleBand1;
            this.Text114.Page = this.CotizacionesCerradas;
            this.Text114.Parent = this.ReportTitleBand1;
            this.Text115.Page = this.CotizacionesCerradas;
            this.Text115.Parent = this.ReportTitleBand1;
            // GroupHeaderBand8 opens the outer group of the closed page and holds Text109, Text110
            // and Text118. It is one of the six bands that receive BeginRender, Rendering and
            // EndRender handlers below.
            this.GroupHeaderBand8.Page = this.CotizacionesCerradas;
            this.GroupHeaderBand8.Parent = this.CotizacionesCerradas;
            this.Text109.Page = this.CotizacionesCerradas;
            this.Text109.Parent = this.GroupHeaderBand8;
            this.Text110.Page = this.CotizacionesCerradas;
            this.Text110.Parent = this.GroupHeaderBand8;
            this.Text118.Page = this.CotizacionesCerradas;
            this.Text118.Parent = this.GroupHeaderBand8;
            // GroupHeaderBand1 is given a page and a parent but no child texts, no render handlers
            // and no Components.Clear in this method. Any children it already holds are therefore
            // left as they are. GroupFooterBand3, GroupHeaderBand6 and GroupFooterBand6 are
            // handled the same way.
            this.GroupHeaderBand1.Page = this.CotizacionesCerradas;
            this.GroupHeaderBand1.Parent = this.CotizacionesCerradas;
            // HeaderBand1 carries eleven texts, Text1 through Text65 in the order listed. They
            // must stay in step with the list given to HeaderBand1.Components further down.
            this.HeaderBand1.Page = this.CotizacionesCerradas;
            this.HeaderBand1.Parent = this.CotizacionesCerradas;
            this.Text1.Page = this.CotizacionesCerradas;
            this.Text1.Parent = this.HeaderBand1;
            this.Text2.Page = this.CotizacionesCerradas;
            this.Text2.Parent = this.HeaderBand1;
            this.Text7.Page = this.CotizacionesCerradas;
            this.Text7.Parent = this.HeaderBand1;
            this.Text8.Page = this.CotizacionesCerradas;
            this.Text8.Parent = this.HeaderBand1;
            this.Text9.Page = this.CotizacionesCerradas;
            this.Text9.Parent = this.HeaderBand1;
            this.Text10.Page = this.CotizacionesCerradas;
            this.Text10.Parent = this.HeaderBand1;
            this.Text15.Page = this.CotizacionesCerradas;
            this.Text15.Parent = this.HeaderBand1;
            this.Text18.Page = this.CotizacionesCerradas;
            this.Text18.Parent = this.HeaderBand1;
            this.Text20.Page = this.CotizacionesCerradas;
            this.Text20.Parent = this.HeaderBand1;
            this.Text22.Page = this.CotizacionesCerradas;
            this.Text22.Parent = this.HeaderBand1;
            this.Text65.Page = this.CotizacionesCerradas;
            this.Text65.Parent = this.HeaderBand1;
            // The data band of the closed page is named after its source, unlike DataBand1 and
            // DataBand2 on the other two pages. Its render handlers below follow that same name.
            this.Datasp_cotCotizacionArticulos.Page = this.CotizacionesCerradas;
            this.Datasp_cotCotizacionArticulos.Parent = this.CotizacionesCerradas;
            // The data band's eleven texts begin with Text127, out of numeric order. The same
            // order is repeated when Datasp_cotCotizacionArticulos.Components is rebuilt below.
            this.Text127.Page = this.CotizacionesCerradas;
            this.Text127.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text3.Page = this.CotizacionesCerradas;
            this.Text3.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text11.Page = this.CotizacionesCerradas;
            this.Text11.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text12.Page = this.CotizacionesCerradas;
            this.Text12.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text13.Page = this.CotizacionesCerradas;
            this.Text13.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text19.Page = this.CotizacionesCerradas;
            this.Text19.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text21.Page = this.CotizacionesCerradas;
            this.Text21.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text23.Page = this.CotizacionesCerradas;
            this.Text23.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text14.Page = this.CotizacionesCerradas;
            this.Text14.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text42.Page = this.CotizacionesCerradas;
            this.Text42.Parent = this.Datasp_cotCotizacionArticulos;
            this.Text77.Page = this.CotizacionesCerradas;
            this.Text77.Parent = this.Datasp_cotCotizacionArticulos;
            this.GroupFooterBand3.Page = this.CotizacionesCerradas;
            this.GroupFooterBand3.Parent = this.CotizacionesCerradas;
            // GroupFooterBand8 holds the label Text111, the two aggregated texts Text112 and
            // Text113, and the rule HorizontalLinePrimitive1. This is the same shape as
            // GroupFooterBand7 on the pending page.
            this.GroupFooterBand8.Page = this.CotizacionesCerradas;
            this.GroupFooterBand8.Parent = this.CotizacionesCerradas;
            this.Text111.Page = this.CotizacionesCerradas;
            this.Text111.Parent = this.GroupFooterBand8;
            this.Text112.Page = this.CotizacionesCerradas;
            this.Text112.Parent = this.GroupFooterBand8;
            this.Text113.Page = this.CotizacionesCerradas;
            this.Text113.Parent = this.GroupFooterBand8;
            this.HorizontalLinePrimitive1.Page = this.CotizacionesCerradas;
            this.HorizontalLinePrimitive1.Parent = this.GroupFooterBand8;
            // FooterBand1 mirrors FooterBand2: the label Text91, the aggregated Text98 and Text99,
            // and the rule HorizontalLinePrimitive5.
            this.FooterBand1.Page = this.CotizacionesCerradas;
            this.FooterBand1.Parent = this.CotizacionesCerradas;
            this.Text91.Page = this.CotizacionesCerradas;
            this.Text91.Parent = this.FooterBand1;
            this.Text98.Page = this.CotizacionesCerradas;
            this.Text98.Parent = this.FooterBand1;
            this.Text99.Page = this.CotizacionesCerradas;
            this.Text99.Parent = this.FooterBand1;
            this.HorizontalLinePrimitive5.Page = this.CotizacionesCerradas;
            this.HorizontalLinePrimitive5.Parent = this.FooterBand1;
            // The open page is linked the same way as the closed one. It takes its watermark from
            // CotizacionesAbiertas_Watermark, another field that this method reads but does not
            // create.
            this.CotizacionesAbiertas.Report = this;
            this.CotizacionesAbiertas.Watermark = this.CotizacionesAbiertas_Watermark;
            // ReportTitleBand3 holds seventeen texts, Text24 through Text92, the same count as the
            // title bands on the other two pages.
            this.ReportTitleBand3.Page = this.CotizacionesAbiertas;
            this.ReportTitleBand3.Parent = this.CotizacionesAbiertas;
            this.Text24.Page = this.CotizacionesAbiertas;
            this.Text24.Parent = this.ReportTitleBand3;
            this.Text25.Page = this.CotizacionesAbiertas;
            this.Text25.Parent = this.ReportTitleBand3;
            this.Text26.Page = this.CotizacionesAbiertas;
            this.Text26.Parent = this.ReportTitleBand3;
            this.Text27.Page = this.CotizacionesAbiertas;
            this.Text27.Parent = this.ReportTitleBand3;
            this.Text28.Page = this.CotizacionesAbiertas;
            this.Text28.Parent = this.ReportTitleBand3;
            this.Text29.Page = this.CotizacionesAbiertas;
            this.Text29.Parent = this.ReportTitleBand3;
            this.Text57.Page = this.CotizacionesAbiertas;
            this.Text57.Parent = this.ReportTitleBand3;
            this.Text58.Page = this.CotizacionesAbiertas;
            this.Text58.Parent = this.ReportTitleBand3;
            this.Text59.Page = this.CotizacionesAbiertas;
            this.Text59.Parent = this.ReportTitleBand3;
            this.Text60.Page = this.CotizacionesAbiertas;
            this.Text60.Parent = this.ReportTitleBand3;
            this.Text61.Page = this.CotizacionesAbiertas;
            this.Text61.Parent = this.ReportTitleBand3;
            this.Text62.Page = this.CotizacionesAbiertas;
            this.Text62.Parent = this.ReportTitleBand3;
            this.Text80.Page = this.CotizacionesAbiertas;
            this.Text80.Parent = this.ReportTitleBand3;
            this.Text83.Page = this.CotizacionesAbiertas;
            this.Text83.Parent = this.ReportTitleBand3;
            this.Text89.Page = this.CotizacionesAbiertas;
            this.Text89.Parent = this.ReportTitleBand3;
            this.Text90.Page = this.CotizacionesAbiertas;
            this.Text90.Parent = this.ReportTitleBand3;
            this.Text92.Page = this.CotizacionesAbiertas;
            this.Text92.Parent = this.ReportTitleBand3;
            // GroupHeaderBand2 is the only group header on the open page and holds Text93, Text94
            // and Text96.
            this.GroupHeaderBand2.Page = this.CotizacionesAbiertas;
            this.GroupHeaderBand2.Parent = this.CotizacionesAbiertas;
            this.Text93.Page = this.CotizacionesAbiertas;
            this.Text93.Parent = this.GroupHeaderBand2;
            this.Text94.Page = this.CotizacionesAbiertas;
            this.Text94.Parent = this.GroupHeaderBand2;
            this.Text96.Page = this.CotizacionesAbiertas;
            this.Text96.Parent = this.GroupHeaderBand2;
            // HeaderBand3 has eleven texts, Text100 through Text126, the same count as HeaderBand1
            // and HeaderBand2.
            this.HeaderBand3.Page = this.CotizacionesAbiertas;
            this.HeaderBand3.Parent = this.CotizacionesAbiertas;
            this.Text100.Page = this.CotizacionesAbiertas;
            this.Text100.Parent = this.HeaderBand3;
            this.Text101.Page = this.CotizacionesAbiertas;
            this.Text101.Parent = this.HeaderBand3;
            this.Text105.Page = this.CotizacionesAbiertas;
            this.Text105.Parent = this.HeaderBand3;
            this.Text106.Page = this.CotizacionesAbiertas;
            this.Text106.Parent = this.HeaderBand3;
            this.Text120.Page = this.CotizacionesAbiertas;
            this.Text120.Parent = this.HeaderBand3;
            this.Text121.Page = this.CotizacionesAbiertas;
            this.Text121.Parent = this.HeaderBand3;
            this.Text122.Page = this.CotizacionesAbiertas;
            this.Text122.Parent = this.HeaderBand3;
            this.Text123.Page = this.CotizacionesAbiertas;
            this.Text123.Parent = this.HeaderBand3;
            this.Text124.Page = this.CotizacionesAbiertas;
            this.Text124.Parent = this.HeaderBand3;
            this.Text125.Page = this.CotizacionesAbiertas;
            this.Text125.Parent = this.HeaderBand3;
            this.Text126.Page = this.CotizacionesAbiertas;
            this.Text126.Parent = this.HeaderBand3;
            // DataBand2 has twelve texts, Text128 through Text138 plus Text145. That is one more
            // than the data bands on the closed and pending pages, which hold eleven each.
            this.DataBand2.Page = this.CotizacionesAbiertas;
            this.DataBand2.Parent = this.CotizacionesAbiertas;
            this.Text128.Page = this.CotizacionesAbiertas;
            this.Text128.Parent = this.DataBand2;
            this.Text129.Page = this.CotizacionesAbiertas;
            this.Text129.Parent = this.DataBand2;
            this.Text130.Page = this.CotizacionesAbiertas;
            this.Text130.Parent = this.DataBand2;
            this.Text131.Page = this.CotizacionesAbiertas;
            this.Text131.Parent = this.DataBand2;
            this.Text132.Page = this.CotizacionesAbiertas;
            this.Text132.Parent = this.DataBand2;
            this.Text133.Page = this.CotizacionesAbiertas;
            this.Text133.Parent = this.DataBand2;
            this.Text134.Page = this.CotizacionesAbiertas;
            this.Text134.Parent = this.DataBand2;
            this.Text135.Page = this.CotizacionesAbiertas;
            this.Text135.Parent = this.DataBand2;
            this.Text136.Page = this.CotizacionesAbiertas;
            this.Text136.Parent = this.DataBand2;
            this.Text137.Page = this.CotizacionesAbiertas;
            this.Text137.Parent = this.DataBand2;
            this.Text138.Page = this.CotizacionesAbiertas;
            this.Text138.Parent = this.DataBand2;
            this.Text145.Page = this.CotizacionesAbiertas;
            this.Text145.Parent = this.DataBand2;
            // In GroupFooterBand2, Text140 and Text141 are the fifth and sixth entries of
            // AggregateFunctions, while the label Text139 has no aggregate entry.
            this.GroupFooterBand2.Page = this.CotizacionesAbiertas;
            this.GroupFooterBand2.Parent = this.CotizacionesAbiertas;
            this.Text139.Page = this.CotizacionesAbiertas;
            this.Text139.Parent = this.GroupFooterBand2;
            this.Text140.Page = this.CotizacionesAbiertas;
            this.Text140.Parent = this.GroupFooterBand2;
            this.Text141.Page = this.CotizacionesAbiertas;
            this.Text141.Parent = this.GroupFooterBand2;
            this.HorizontalLinePrimitive2.Page = this.CotizacionesAbiertas;
            this.HorizontalLinePrimitive2.Parent = this.GroupFooterBand2;
            // FooterBand3 holds the open page's grand totals, Text143 and Text144, which are the
            // seventh and eighth aggregate entries. The label Text142 and the rule
            // HorizontalLinePrimitive4 sit beside them.
            this.FooterBand3.Page = this.CotizacionesAbiertas;
            this.FooterBand3.Parent = this.CotizacionesAbiertas;
            this.Text142.Page = this.CotizacionesAbiertas;
            this.Text142.Parent = this.FooterBand3;
            this.Text143.Page = this.CotizacionesAbiertas;
            this.Text143.Parent = this.FooterBand3;
            this.Text144.Page = this.CotizacionesAbiertas;
            this.Text144.Parent = this.FooterBand3;
            this.HorizontalLinePrimitive4.Page = this.CotizacionesAbiertas;
            this.HorizontalLinePrimitive4.Parent = this.FooterBand3;
            // The pending page gets its report and watermark the same way as the other two pages;
            // the watermark object attached here was created earlier in this method.
            this.CotizacionesPendientes.Report = this;
            this.CotizacionesPendientes.Watermark = this.CotizacionesPendientes_Watermark;
            // ReportTitleBand2 repeats the seventeen-text title layout with Text43 through
            // Text117.
            this.ReportTitleBand2.Page = this.CotizacionesPendientes;
            this.ReportTitleBand2.Parent = this.CotizacionesPendientes;
            this.Text43.Page = this.CotizacionesPendientes;
            this.Text43.Parent = this.ReportTitleBand2;
            this.Text44.Page = this.CotizacionesPendientes;
            this.Text44.Parent = this.ReportTitleBand2;
            this.Text45.Page = this.CotizacionesPendientes;
            this.Text45.Parent = this.ReportTitleBand2;
            this.Text46.Page = this.CotizacionesPendientes;
            this.Text46.Parent = this.ReportTitleBand2;
            this.Text47.Page = this.CotizacionesPendientes;
            this.Text47.Parent = this.ReportTitleBand2;
            this.Text48.Page = this.CotizacionesPendientes;
            this.Text48.Parent = this.ReportTitleBand2;
            this.Text49.Page = this.CotizacionesPendientes;
            this.Text49.Parent = this.ReportTitleBand2;
            this.Text50.Page = this.CotizacionesPendientes;
            this.Text50.Parent = this.ReportTitleBand2;
            this.Text51.Page = this.CotizacionesPendientes;
            this.Text51.Parent = this.ReportTitleBand2;
            this.Text52.Page = this.CotizacionesPendientes;
            this.Text52.Parent = this.ReportTitleBand2;
            this.Text53.Page = this.CotizacionesPendientes;
            this.Text53.Parent = this.ReportTitleBand2;
            this.Text54.Page = this.CotizacionesPendientes;
            this.Text54.Parent = this.ReportTitleBand2;
            this.Text55.Page = this.CotizacionesPendientes;
            this.Text55.Parent = this.ReportTitleBand2;
            this.Text56.Page = this.CotizacionesPendientes;
            this.Text56.Parent = this.ReportTitleBand2;
            this.Text104.Page = this.CotizacionesPendientes;
            this.Text104.Parent = this.ReportTitleBand2;
            this.Text116.Page = this.CotizacionesPendientes;
            this.Text116.Parent = this.ReportTitleBand2;
            this.Text117.Page = this.CotizacionesPendientes;
            this.Text117.Parent = this.ReportTitleBand2;
            // GroupHeaderBand7 holds Text16, Text17 and Text119 and receives the three render
            // handlers attached below.
            this.GroupHeaderBand7.Page = this.CotizacionesPendientes;
            this.GroupHeaderBand7.Parent = this.CotizacionesPendientes;
            this.Text16.Page = this.CotizacionesPendientes;
            this.Text16.Parent = this.GroupHeaderBand7;
            this.Text17.Page = this.CotizacionesPendientes;
            this.Text17.Parent = this.GroupHeaderBand7;
            this.Text119.Page = this.CotizacionesPendientes;
            this.Text119.Parent = this.GroupHeaderBand7;
            // GroupHeaderBand6 gets only its page and parent here, with no children or handlers
            // added in this method, in the same way as GroupHeaderBand1 on the closed page.
            this.GroupHeaderBand6.Page = this.CotizacionesPendientes;
            this.GroupHeaderBand6.Parent = this.CotizacionesPendientes;
            // HeaderBand2 ends with Text5, placed after Text73 out of numeric order. The same
            // order appears in HeaderBand2.Components.
            this.HeaderBand2.Page = this.CotizacionesPendientes;
            this.HeaderBand2.Parent = this.CotizacionesPendientes;
            this.Text63.Page = this.CotizacionesPendientes;
            this.Text63.Parent = this.HeaderBand2;
            this.Text64.Page = this.CotizacionesPendientes;
            this.Text64.Parent = this.HeaderBand2;
            this.Text66.Page = this.CotizacionesPendientes;
            this.Text66.Parent = this.HeaderBand2;
            this.Text67.Page = this.CotizacionesPendientes;
            this.Text67.Parent = this.HeaderBand2;
            this.Text68.Page = this.CotizacionesPendientes;
            this.Text68.Parent = this.HeaderBand2;
            this.Text69.Page = this.CotizacionesPendientes;
            this.Text69.Parent = this.HeaderBand2;
            this.Text70.Page = this.CotizacionesPendientes;
            this.Text70.Parent = this.HeaderBand2;
            this.Text71.Page = this.CotizacionesPendientes;
            this.Text71.Parent = this.HeaderBand2;
            this.Text72.Page = this.CotizacionesPendientes;
            this.Text72.Parent = this.HeaderBand2;
            this.Text73.Page = this.CotizacionesPendientes;
            this.Text73.Parent = this.HeaderBand2;
            this.Text5.Page = this.CotizacionesPendientes;
            this.Text5.Parent = this.HeaderBand2;
            // DataBand1's eleven texts end with Text6, placed after Text88 here and again in its
            // Components list.
            this.DataBand1.Page = this.CotizacionesPendientes;
            this.DataBand1.Parent = this.CotizacionesPendientes;
            this.Text75.Page = this.CotizacionesPendientes;
            this.Text75.Parent = this.DataBand1;
            this.Text76.Page = this.CotizacionesPendientes;
            this.Text76.Parent = this.DataBand1;
            this.Text78.Page = this.CotizacionesPendientes;
            this.Text78.Parent = this.DataBand1;
            this.Text79.Page = this.CotizacionesPendientes;
            this.Text79.Parent = this.DataBand1;
            this.Text81.Page = this.CotizacionesPendientes;
            this.Text81.Parent = this.DataBand1;
            this.Text82.Page = this.CotizacionesPendientes;
            this.Text82.Parent = this.DataBand1;
            this.Text84.Page = this.CotizacionesPendientes;
            this.Text84.Parent = this.DataBand1;
            this.Text86.Page = this.CotizacionesPendientes;
            this.Text86.Parent = this.DataBand1;
            this.Text87.Page = this.CotizacionesPendientes;
            this.Text87.Parent = this.DataBand1;
            this.Text88.Page = this.CotizacionesPendientes;
            this.Text88.Parent = this.DataBand1;
            this.Text6.Page = this.CotizacionesPendientes;
            this.Text6.Parent = this.DataBand1;
            // No child components are added to GroupFooterBand6 in this method. Only its page and
            // parent are set.
            this.GroupFooterBand6.Page = this.CotizacionesPendientes;
            this.GroupFooterBand6.Parent = this.CotizacionesPendientes;
            // GroupFooterBand7's parent is the page itself. The four components built at the top
            // of this method take the band as their Parent just below.
            this.GroupFooterBand7.Page = this.CotizacionesPendientes;
            this.GroupFooterBand7.Parent = this.CotizacionesPendientes;
            this.Text74.Page = this.CotizacionesPendientes;
            this.Text74.Parent = this.GroupFooterBand7;
            this.Text85.Page = this.CotizacionesPendientes;
            this.Text85.Parent = this.GroupFooterBand7;
            this.Text108.Page = this.CotizacionesPendientes;
            this.Text108.Parent = this.GroupFooterBand7;
            this.HorizontalLinePrimitive3.Page = this.CotizacionesPendientes;
            this.HorizontalLinePrimitive3.Parent = this.GroupFooterBand7;
            // FooterBand2 and its texts are linked last for the pending page, which matches
            // FooterBand2's last position in the page's Components list.
            this.FooterBand2.Page = this.CotizacionesPendientes;
            this.FooterBand2.Parent = this.CotizacionesPendientes;
            this.Text97.Page = this.CotizacionesPendientes;
            this.Text97.Parent = this.FooterBand2;
            this.Text102.Page = this.CotizacionesPendientes;
            this.Text102.Parent = this.FooterBand2;
            this.Text103.Page = this.CotizacionesPendientes;
            this.Text103.Parent = this.FooterBand2;
            this.HorizontalLinePrimitive6.Page = this.CotizacionesPendientes;
            this.HorizontalLinePrimitive6.Parent = this.FooterBand2;
            // Each group header band and data band on all three pages gets three handlers:
            // BeginRender, Rendering and EndRender. The method names are fixed by these lines, so
            // renaming a handler without changing its line here breaks compilation.
            this.GroupHeaderBand8.BeginRender += new System.EventHandler(this.GroupHeaderBand8__BeginRender);
            this.Datasp_cotCotizacionArticulos.BeginRender += new System.EventHandler(this.Datasp_cotCotizacionArticulos__BeginRender);
            this.GroupHeaderBand2.BeginRender += new System.EventHandler(this.GroupHeaderBand2__BeginRender);
            this.DataBand2.BeginRender += new System.EventHandler(this.DataBand2__BeginRender);
            this.GroupHeaderBand7.BeginRender += new System.EventHandler(this.GroupHeaderBand7__BeginRender);
            this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
            // Each band's EndRender is a separate event with its own handler, so the order in
            // which these six lines run decides nothing among them. Only the pairing of band and
            // handler name matters.
            this.GroupHeaderBand8.EndRender += new System.EventHandler(this.GroupHeaderBand8__EndRender);
            this.Datasp_cotCotizacionArticulos.EndRender += new System.EventHandler(this.Datasp_cotCotizacionArticulos__EndRender);
            this.GroupHeaderBand2.EndRender += new System.EventHandler(this.GroupHeaderBand2__EndRender);
            this.DataBand2.EndRender += new System.EventHandler(this.DataBand2__EndRender);
            this.GroupHeaderBand7.EndRender += new System.EventHandler(this.GroupHeaderBand7__EndRender);
            this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
            // Rendering handlers follow the same naming scheme as __BeginRender and __EndRender.
            // With six bands and three events each, eighteen handler methods must exist on this
            // class.
            this.GroupHeaderBand8.Rendering += new System.EventHandler(this.GroupHeaderBand8__Rendering);
            this.Datasp_cotCotizacionArticulos.Rendering += new System.EventHandler(this.Datasp_cotCotizacionArticulos__Rendering);
            this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
            this.DataBand2.Rendering += new System.EventHandler(this.DataBand2__Rendering);
            this.GroupHeaderBand7.Rendering += new System.EventHandler(this.GroupHeaderBand7__Rendering);
            this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
            // There are twelve aggregates, four per page, in page order. Closed: Text112 and
            // Text113 in GroupFooterBand8, Text98 and Text99 in FooterBand1. Open: Text140 and
            // Text141, then Text143 and Text144. Pending: Text85 and Text108, then Text102 and
            // Text103. The first text in each footer band (Text111, Text91, Text139, Text142,
            // Text74, Text97) has no entry here, so its value comes only from its GetValue
            // handler. A new totals text that should accumulate needs its own aggregate object
            // added to this array.
            this.AggregateFunctions = new object[] {
        this.Text112_Sum,
        this.Text113_Sum,
        this.Text98_Sum,
        this.Text99_Sum,
        this.Text140_Sum,
        this.Text141_Sum,
        this.Text143_Sum,
        this.Text144_Sum,
        this.Text85_Sum,
        this.Text108_Sum,
        this.Text102_Sum,
        this.Text103_Sum};
            // Clearing before AddRange keeps each child list exact if this initialization runs
            // again on the same instance. Without it, every run would append a second copy of each
            // text to the band.
            this.ReportTitleBand1.Components.Clear();
            // The array order here matches the Page and Parent block above, text by text. Because
            // of the Clear just before it, this list becomes the band's complete child set.
            this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text95,
            this.Text30,
            this.Text4,
            this.Text31,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text35,
            this.Text36,
            this.Text37,
            this.Text38,
            this.Text39,
            this.Text40,
            this.Text41,
            this.Text107,
            this.Text114,
            this.Text115});
            // GroupHeaderBand8's three texts are given in the same order as their Parent
            // assignments.
            this.GroupHeaderBand8.Components.Clear();
            this.GroupHeaderBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text109,
            this.Text110,
            this.Text118});
            this.HeaderBand1.Components.Clear();
            this.HeaderBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text2,
            this.Text7,
            this.Text8,
            this.Text9,
            this.Text10,
            this.Text15,
            this.Text18,
            this.Text20,
            this.Text22,
            this.Text65});
            // The eleven texts start with Text127 here, exactly as in the Parent assignments.
            // Every component whose Parent was set to this band appears in this list.
            this.Datasp_cotCotizacionArticulos.Components.Clear();
            this.Datasp_cotCotizacionArticulos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text127,
            this.Text3,
            this.Text11,
            this.Text12,
            this.Text13,
            this.Text19,
            this.Text21,
            this.Text23,
            this.Text14,
            this.Text42,
            this.Text77});
            // Each footer band on the three pages lists its label text first, then its two
            // aggregated texts, then its rule.
            this.GroupFooterBand8.Components.Clear();
            this.GroupFooterBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text111,
            this.Text112,
            this.Text113,
            this.HorizontalLinePrimitive1});
            // FooterBand1 gets the same four-entry shape as GroupFooterBand8.
            this.FooterBand1.Components.Clear();
            this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text91,
            this.Text98,
            this.Text99,
            this.HorizontalLinePrimitive5});
            // Bands are listed as title, outer group header, inner group header, column header,
            // data, inner group footer, outer group footer, footer. Group headers run outer to
            // inner and group footers inner to outer. So GroupFooterBand8 closes the group opened
            // by GroupHeaderBand8, and GroupFooterBand3 closes GroupHeaderBand1. Reordering these
            // entries changes which footer pairs with which header, and so the level at which
            // Text112 and Text113 print their subtotals.
            this.CotizacionesCerradas.Components.Clear();
            this.CotizacionesCerradas.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ReportTitleBand1,
            this.GroupHeaderBand8,
            this.GroupHeaderBand1,
            this.HeaderBand1,
            this.Datasp_cotCotizacionArticulos,
            this.GroupFooterBand3,
            this.GroupFooterBand8,
            this.FooterBand1});
            // ReportTitleBand3 is rebuilt from its seventeen texts, with Clear run first as for
            // each list rebuilt in this method.
            this.ReportTitleBand3.Components.Clear();
            this.ReportTitleBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text24,
            this.Text25,
            this.Text26,
            this.Text27,
            this.Text28,
            this.Text29,
            this.Text57,
            this.Text58,
            this.Text59,
            this.Text60,
            this.Text61,
            this.Text62,
            this.Text80,
            this.Text83,
            this.Text89,
            this.Text90,
            this.Text92});
            this.GroupHeaderBand2.Components.Clear();
            this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text93,
            this.Text94,
            this.Text96});
            this.HeaderBand3.Components.Clear();
            this.HeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text100,
            this.Text101,
            this.Text105,
            this.Text106,
            this.Text120,
            this.Text121,
            this.Text122,
            this.Text123,
            this.Text124,
            this.Text125,
            this.Text126});
            // DataBand2 receives twelve children, the only data band in this method with more than
            // eleven.
            this.DataBand2.Components.Clear();
            this.DataBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text128,
            this.Text129,
            this.Text130,
            this.Text131,
            this.Text132,
            this.Text133,
            this.Text134,
            this.Text135,
            this.Text136,
            this.Text137,
            this.Text138,
            this.Text145});
            // Text140 and Text141 sit between the label Text139 and the rule, as in the other
            // footer bands.
            this.GroupFooterBand2.Components.Clear();
            this.GroupFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text139,
            this.Text140,
            this.Text141,
            this.HorizontalLinePrimitive2});
            this.FooterBand3.Components.Clear();
            this.FooterBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text142,
            this.Text143,
            this.Text144,
            this.HorizontalLinePrimitive4});
            // The open page's list is cleared before its six bands are added. That is two fewer
            // bands than the eight on each of the other pages, because this page has one group
            // level.
            this.CotizacionesAbiertas.Components.Clear();
            // The open-quotes page has only one group level, so GroupHeaderBand2 and
            // GroupFooterBand2 pair directly and Text140 and Text141 subtotal that single group.
            this.CotizacionesAbiertas.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ReportTitleBand3,
            this.GroupHeaderBand2,
            this.HeaderBand3,
            this.DataBand2,
            this.GroupFooterBand2,
            this.FooterBand3});
            this.ReportTitleBand2.Components.Clear();
            this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text43,
            this.Text44,
            this.Text45,
            this.Text46,
            this.Text47,
            this.Text48,
            this.Text49,
            this.Text50,
            this.Text51,
            this.Text52,
            this.Text53,
            this.Text54,
            this.Text55,
            this.Text56,
            this.Text104,
            this.Text116,
            this.Text117});
            this.GroupHeaderBand7.Components.Clear();
            this.GroupHeaderBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text16,
            this.Text17,
            this.Text119});
            // HeaderBand2's list ends with Text5, following the same order as its Parent
            // assignments above.
            this.HeaderBand2.Components.Clear();
            this.HeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text63,
            this.Text64,
            this.Text66,
            this.Text67,
            this.Text68,
            this.Text69,
            this.Text70,
            this.Text71,
            this.Text72,
            this.Text73,
            this.Text5});
            // DataBand1's list ends with Text6, following the same order as its Parent assignments
            // above.
            this.DataBand1.Components.Clear();
            this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text75,
            this.Text76,
            this.Text78,
            this.Text79,
            this.Text81,
            this.Text82,
            this.Text84,
            this.Text86,
            this.Text87,
            this.Text88,
            this.Text6});
            // GroupFooterBand7 receives the four components that were built at the top of this
            // method.
            this.GroupFooterBand7.Components.Clear();
            this.GroupFooterBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text74,
            this.Text85,
            this.Text108,
            this.HorizontalLinePrimitive3});
            // FooterBand2 likewise receives Text97, Text102, Text103 and HorizontalLinePrimitive6,
            // all created earlier in this method.
            this.FooterBand2.Components.Clear();
            this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text97,
            this.Text102,
            this.Text103,
            this.HorizontalLinePrimitive6});
            this.CotizacionesPendientes.Components.Clear();
            // This page uses the same two-level layout as the closed page. GroupHeaderBand7 is the
            // outer group and GroupFooterBand7, the second of the two footers, closes it, so
            // Text85 and Text108 total at the outer group level. GroupFooterBand6 pairs with
            // GroupHeaderBand6.
            this.CotizacionesPendientes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ReportTitleBand2,
            this.GroupHeaderBand7,
            this.GroupHeaderBand6,
            this.HeaderBand2,
            this.DataBand1,
            this.GroupFooterBand6,
            this.GroupFooterBand7,
            this.FooterBand2});
            // Page order here is print order: closed, then open, then pending quotations.
            this.Pages.Clear();
            // The three page objects added here must be the same instances that every band above
            // names as its Page. Because of Pages.Clear just before, only these three remain.
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.CotizacionesCerradas,
            this.CotizacionesAbiertas,
            this.CotizacionesPendientes});
            // Each column's name, alias and source name are identical. Expressions in the texts
            // refer to these exact spellings, including mixed case such as fecha_ingreso and
            // CodsubFamilia. The declared CLR type of each column has to match what the procedure
            // returns for it.
            this.sp_cotCotizacionArticulos.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("N_Cotizacion", "N_Cotizacion", "N_Cotizacion", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Orden_de_Compra", "Orden_de_Compra", "Orden_de_Compra", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Vendedor", "Vendedor", "Vendedor", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Articulo", "Articulo", "Articulo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Descripcion_Articulo", "Descripcion_Articulo", "Descripcion_Articulo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Fecha_Entrega", "Fecha_Entrega", "Fecha_Entrega", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_ingreso", "fecha_ingreso", "fecha_ingreso", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Cantidad_Solicitada", "Cantidad_Solicitada", "Cantidad_Solicitada", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Cantidad_Despachada", "Cantidad_Despachada", "Cantidad_Despachada", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Saldo", "Saldo", "Saldo", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codanalisis", "codanalisis", "codanalisis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("CodFamilia", "CodFamilia", "CodFamilia", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("CodsubFamilia", "CodsubFamilia", "CodsubFamilia", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("NombreFamilia", "NombreFamilia", "NombreFamilia", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("NombreSubFamilia", "NombreSubFamilia", "NombreSubFamilia", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("precio", "precio", "precio", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("total", "total", "total", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("RutDVCliente", "RutDVCliente", "RutDVCliente", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Cliente", "Cliente", "Cliente", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("estado", "estado", "estado", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Fecha_Vencimiento", "Fecha_Vencimiento", "Fecha_Vencimiento", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("UNegocio", "UNegocio", "UNegocio", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Analisis", "Analisis", "Analisis", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int))});
            // The parameters ending in i and f come in pairs: @entregai/@entregaf,
            // @codbusini/@codbusfin and @numdoci/@numdocf. The two halves of each pair share type
            // and size, so change both together. Only the four string-coded parameters carry a
            // size of 50; the rest have size 0.
            this.sp_cotCotizacionArticulos.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@cliente", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codsuc", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@entregai", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@entregaf", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codven", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codana", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@coduni", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@tipo", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codfam", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codsub", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusini", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusfin", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@numdoci", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@numdocf", 8, 0)});
            // sp_cotCotizacionArticulos is registered after its 26 columns and 14 parameters have
            // been appended. The source object itself is not created in this method.
            this.DataSources.Add(this.sp_cotCotizacionArticulos);
            // Setting the type marks this source as a stored procedure, so it runs with the
            // parameters declared above. The type is set after the source is added to DataSources.
            this.sp_cotCotizacionArticulos.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // sp_Registro_Sel also declares 26 columns. Among them, rutemp and rut_rep are
            // declared int and rut_firmante is declared string, so an expression that compares
            // them needs a conversion.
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
            new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int))});
            // The procedure gets a single parameter, @RutEmpresa, with the same type code and zero
            // size as the numeric parameters of sp_cotCotizacionArticulos.
            this.sp_Registro_Sel.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", 8, 0)});
            this.DataSources.Add(this.sp_Registro_Sel);
            // This is the same treatment as sp_cotCotizacionArticulos: a stored-procedure source,
            // here with the single @RutEmpresa parameter.
            this.sp_Registro_Sel.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // The remaining sources declare no parameters and get no source type here, unlike the
            // two procedures above. Note that idUniNeg is declared long here but int in
            // sp_cotCotizacionArticulos.
            this.conUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            // conUnidadNegocio is registered straight after its two columns are added.
            this.DataSources.Add(this.conUnidadNegocio);
            // datosfiltro declares two string columns and, like the sources after it, gets neither
            // parameters nor a source type in this method.
            this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string))});
            this.DataSources.Add(this.datosfiltro);
            // codigoAnalisis is declared long here, whereas sp_cotCotizacionArticulos declares
            // codanalisis as int.
            this.conAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
            this.DataSources.Add(this.conAnalisis);
            // priSucursales and DatosSucursal declare the same two columns (codsuc as long, nomsuc
            // as string). venVendodres and datosFiltrosVen likewise share codven as int and nomven
            // as string. Each is still a separate source with its own Connecting handler below.
            this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.DataSources.Add(this.priSucursales);
            this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
            this.DataSources.Add(this.DatosSucursal);
            // venVendodres keeps this exact spelling, and its Connecting handler
            // GetvenVendodres_SqlCommand below repeats it.
            this.venVendodres.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.DataSources.Add(this.venVendodres);
            this.datosFiltrosVen.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
            this.DataSources.Add(this.datosFiltrosVen);
            // A single SQL database is added under the name and alias CONEXIONPRINCIPAL. This
            // method sets no connection name on any data source, so these lines do not decide
            // which database each source reads from.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONEXIONPRINCIPAL", "CONEXIONPRINCIPAL", "User ID=sa;Integrated Security=False;Data Source=dbserver.example,49172;Initial Catalog=" +
                        "ERPDATOS;Persist Security Info=True", false));
            // There is one Connecting handler per data source, attached after all sources and the
            // database are registered. A new data source needs its own line here pointing at its
            // handler.
            this.sp_cotCotizacionArticulos.Connecting += new System.EventHandler(this.Getsp_cotCotizacionArticulos_SqlCommand);
            // Each Connecting handler is a System.EventHandler named Get plus the source field
            // name plus _SqlCommand. Renaming a source means renaming its handler method and its
            // subscription line together.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.conUnidadNegocio.Connecting += new System.EventHandler(this.GetconUnidadNegocio_SqlCommand);
            this.datosfiltro.Connecting += new System.EventHandler(this.Getdatosfiltro_SqlCommand);
            this.conAnalisis.Connecting += new System.EventHandler(this.GetconAnalisis_SqlCommand);
            this.priSucursales.Connecting += new System.EventHandler(this.GetpriSucursales_SqlCommand);
            this.DatosSucursal.Connecting += new System.EventHandler(this.GetDatosSucursal_SqlCommand);
            this.venVendodres.Connecting += new System.EventHandler(this.GetvenVendodres_SqlCommand);
            this.datosFiltrosVen.Connecting += new System.EventHandler(this.GetdatosFiltrosVen_SqlCommand);
        }
    }
}
#endregion
