/*
 * Builds part of a report layout. It finishes a group footer and a footer band of right-aligned
 * numeric cells, sets margins and a watermark on the MargenSubFamilia page, then starts the
 * landscape Letter page MargenArticulos with a page footer, a report title, three group headers
 * and a two-row column header. Each text component follows one pattern: construct it, place it
 * with a rectangle, give it a Guid and Name, hook its GetValue event to a same-named handler, then
 * set its type, border, brushes, font, margins, format and text options. Values are not computed
 * here; the engine calls the hooked handlers while rendering. The method needs fields such as
 * Text143, GroupFooterBand2 and MargenSubFamilia to already hold objects, and its last step calls
 * InitializeComponent6, so setup runs as one chain.
 */
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Events;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region StiReport Designer generated code - do not modify

        /// <summary>
        /// One link in a chain of designer setup methods. It configures components in a fixed
        /// order, and its final statement calls InitializeComponent6. Every field it touches is
        /// either created here with new or must already hold an instance. For example, Text143 is
        /// cast and configured but not constructed in this method, so a null Text143 field would
        /// make the first statement throw a NullReferenceException.
        /// </summary>
        public void InitializeComponent5()
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text143).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text143__GetValue);
            // Text143 is marked as a data column text. Its displayed value still comes from the
            // Text143__GetValue handler hooked just above, which the engine calls when it needs
            // the cell's text.
            Text143.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            // StiBorderSides.None means no edge is drawn. The color, the 1.0 width and the shadow
            // arguments only take effect if a side is switched on later. The same pattern repeats
            // for most cells below.
            Text143.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // A transparent background lets the band's own brush, also transparent in this layout,
            // show through, so the cell adds no fill of its own.
            Text143.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // An 8-point regular Arial face. This matches the other body cells, while the total
            // and header cells further down use bold or 9-point faces.
            Text143.Font = new System.Drawing.Font("Arial", 8f);
            // Setting Indicator and Interaction to null leaves the cell with no indicator and no
            // interactive behaviour attached. Every text component in this method repeats these
            // two assignments.
            Text143.Indicator = null;
            Text143.Interaction = null;
            // Zero inner margins on all four sides let the text use the full rectangle. This
            // matters for narrow numeric columns such as the 2.4-wide cells below.
            Text143.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            // An opaque ARGB text color (alpha 255). The same value is reused for the body cells
            // of the group footer, so changing it here alone makes this cell differ from its
            // neighbours.
            Text143.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            // A number format with "," and "." as separators and a group size of 3. Its third
            // argument is 2, while most numeric cells below pass 0 there. Only Text143, Text145
            // and Text158 use 2, so these three cells format their numbers differently from the
            // rest.
            Text143.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            // Text options with all three flags false, no rotation, no hotkey prefix processing
            // and no trimming. Compare Text170, Text398 and Text314 below, which set the third
            // flag to true.
            Text143.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text145 is created here and configured in full before the method moves on. Its
            // properties repeat the Text143 settings above, including the number format whose
            // third argument is 2.
            Text145 = new Stimulsoft.Report.Components.StiText();
            // RectangleD takes left, top, width and height in page units. This cell therefore
            // starts 1.8 from the left of its container and 0.09 from its top, and spans 4.0 by
            // 0.4, ending at 5.8 horizontally.
            Text145.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.800000, 0.090000, 4.000000, 0.400000);
            Text145.Guid = "188527937bbe45fc946d45a35f57c5e9";
            Text145.Name = "Text145";
            ((Stimulsoft.Report.Components.StiSimpleText)Text145).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text145__GetValue);
            // Like Text143, this cell is typed as a data column, and its value is supplied by
            // Text145__GetValue.
            Text145.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            Text145.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text145.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text145.Font = new System.Drawing.Font("Arial", 8f);
            Text145.Indicator = null;
            Text145.Interaction = null;
            Text145.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text145.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            // Same separators, group size and third argument of 2 as Text143, so both cells render
            // numbers in one style. Keep the two in step when changing either.
            Text145.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text145.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Clearing Interaction on GroupFooterBand2 finishes that band's setup, which began
            // before this method. Component assignments are grouped per band, and each band's
            // Interaction is cleared after its children are configured.
            GroupFooterBand2.Interaction = null;
            // Builds the second group footer in this method's range, which holds one bold label
            // cell and seven right-aligned numeric cells.
            GroupFooterBand17 = new Stimulsoft.Report.Components.StiGroupFooterBand();
            // CanShrink lets the engine reduce the band's 1.2 height when its content needs less
            // room, so short footers do not leave a fixed gap.
            GroupFooterBand17.CanShrink = true;
            // The band is 26.9 wide, the 27.9 page width less 1.0 of side margins. In design
            // coordinates it sits at 10.71 from the top, below the header and above FooterBand2 at
            // 12.71.
            GroupFooterBand17.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 10.710000, 26.900000, 1.200000);
            GroupFooterBand17.Guid = "afb92e7329da49dba3b60c4fc418624c";
            GroupFooterBand17.Name = "GroupFooterBand17";
            // Only the top edge is drawn, as a 1.0-wide solid line. This separates the footer
            // totals from the rows above it, while the cells inside keep BorderSides.None.
            GroupFooterBand17.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.FromArgb(255, 183, 117, 64), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            GroupFooterBand17.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text404 is the left-hand label of the group footer, drawn in bold and computed from
            // an expression by Text404__GetValue.
            Text404 = new Stimulsoft.Report.Components.StiText();
            // CanGrow lets this label grow taller than 0.4 when its text needs more room. No flag
            // in this statement turns on word wrap for it.
            Text404.CanGrow = true;
            // The label occupies 0 to 5.4 horizontally. The first numeric cell starts at 5.6,
            // leaving a 0.2 gap.
            Text404.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.200000, 5.400000, 0.400000);
            Text404.Guid = "6776e2924e9044cc883d126cb7e20aac";
            Text404.Name = "Text404";
            ((Stimulsoft.Report.Components.StiSimpleText)Text404).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text404__GetValue);
            // Typed as an expression: its value comes from the hooked handler, not from a single
            // data column as with Text143 and Text145.
            Text404.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text404.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 183, 117, 64), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text404.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Bold 8-point Arial sets the label apart from the regular 8-point numeric cells that
            // share the band.
            Text404.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text404.Indicator = null;
            Text404.Interaction = null;
            Text404.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text404.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text404.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Numeric cell placed at 13.6. The footer columns run left to right as Text408 (5.6),
            // Text409 (8.4), Text407 (11.0), Text405 (13.6), Text406 (19.0), Text410 (21.4) and
            // Text412 (24.0).
            Text405 = new Stimulsoft.Report.Components.StiText();
            // Spans 13.6 to 16.2. The next column starts at 19.0, so the band leaves an empty
            // stretch of 2.8 between them.
            Text405.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.600000, 0.200000, 2.600000, 0.400000);
            Text405.Guid = "f3634a440c3641c8b4094d93e22082a8";
            // Right alignment keeps the digits of stacked totals lined up under one another, as in
            // FooterBand2, whose numeric cells also align right.
            Text405.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text405.Name = "Text405";
            ((Stimulsoft.Report.Components.StiSimpleText)Text405).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text405__GetValue);
            Text405.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text405.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text405.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text405.Font = new System.Drawing.Font("Arial", 8f);
            Text405.Indicator = null;
            Text405.Interaction = null;
            Text405.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text405.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            // This number format passes 0 where Text143 and Text145 pass 2. It otherwise uses the
            // same "," and "." separators and group size 3.
            Text405.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text405.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 19.0 to 21.4, then Text410 continues from 21.4 to 23.8. FooterBand2 places its
            // Text157 and Text162 at the same positions, so the columns line up vertically.
            Text406 = new Stimulsoft.Report.Components.StiText();
            Text406.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.000000, 0.200000, 2.400000, 0.400000);
            Text406.Guid = "8ec49d7aa9b547fc94ae5b138cd0892d";
            Text406.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text406.Name = "Text406";
            ((Stimulsoft.Report.Components.StiSimpleText)Text406).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text406__GetValue);
            Text406.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text406.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text406.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text406.Font = new System.Drawing.Font("Arial", 8f);
            Text406.Indicator = null;
            Text406.Interaction = null;
            Text406.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text406.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text406.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text406.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 11.0 to 13.6, directly after Text409, which ends at 11.0, and directly before
            // Text405, which starts at 13.6, so the three cells form a continuous run.
            Text407 = new Stimulsoft.Report.Components.StiText();
            Text407.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.000000, 0.200000, 2.600000, 0.400000);
            Text407.Guid = "89b1739c2edf4c43bd743b7771e7b418";
            Text407.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text407.Name = "Text407";
            ((Stimulsoft.Report.Components.StiSimpleText)Text407).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text407__GetValue);
            // Unlike its neighbours, this cell is typed None rather than Expression. It still has
            // a GetValue handler hooked above, which supplies its text.
            Text407.Type = Stimulsoft.Report.Components.StiSystemTextType.None;
            Text407.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text407.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text407.Font = new System.Drawing.Font("Arial", 8f);
            Text407.Indicator = null;
            Text407.Interaction = null;
            Text407.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text407.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text407.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text407.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // The first numeric column, from 5.6 to 8.4 (width 2.8). It is the only 2.8-wide
            // numeric cell in this band.
            Text408 = new Stimulsoft.Report.Components.StiText();
            Text408.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.600000, 0.200000, 2.800000, 0.400000);
            Text408.Guid = "4e634dc38e5b4c908b3bad79d0a4a3d9";
            Text408.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text408.Name = "Text408";
            ((Stimulsoft.Report.Components.StiSimpleText)Text408).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text408__GetValue);
            Text408.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text408.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text408.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text408.Font = new System.Drawing.Font("Arial", 8f);
            Text408.Indicator = null;
            Text408.Interaction = null;
            Text408.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text408.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text408.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text408.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 8.4 to 11.0 and closes the gap between Text408, which ends at 8.4, and
            // Text407, which starts at 11.0.
            Text409 = new Stimulsoft.Report.Components.StiText();
            Text409.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.400000, 0.200000, 2.600000, 0.400000);
            Text409.Guid = "31a439604f364a3f8190acc963ba6172";
            Text409.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text409.Name = "Text409";
            ((Stimulsoft.Report.Components.StiSimpleText)Text409).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text409__GetValue);
            Text409.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text409.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text409.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text409.Font = new System.Drawing.Font("Arial", 8f);
            Text409.Indicator = null;
            Text409.Interaction = null;
            Text409.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text409.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text409.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text409.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 21.4 to 23.8. Together with Text406 (19.0 to 21.4) it forms two touching
            // columns of width 2.4.
            Text410 = new Stimulsoft.Report.Components.StiText();
            Text410.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.400000, 0.200000, 2.400000, 0.400000);
            Text410.Guid = "be5fca08187e4303a5ddf381cc93c069";
            Text410.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text410.Name = "Text410";
            ((Stimulsoft.Report.Components.StiSimpleText)Text410).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text410__GetValue);
            Text410.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text410.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text410.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text410.Font = new System.Drawing.Font("Arial", 8f);
            Text410.Indicator = null;
            Text410.Interaction = null;
            Text410.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text410.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text410.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text410.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 24.0 to 26.4. This is the rightmost footer column; it ends 0.5 inside the
            // 26.9-wide band, and FooterBand2's Text158 occupies the same range.
            Text412 = new Stimulsoft.Report.Components.StiText();
            Text412.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.000000, 0.200000, 2.400000, 0.400000);
            Text412.Guid = "46b8935d1e4346398e897bca07a0851f";
            Text412.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text412.Name = "Text412";
            ((Stimulsoft.Report.Components.StiSimpleText)Text412).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text412__GetValue);
            Text412.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text412.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text412.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text412.Font = new System.Drawing.Font("Arial", 8f);
            Text412.Indicator = null;
            Text412.Interaction = null;
            Text412.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text412.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text412.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text412.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // GroupFooterBand17's Interaction is cleared only after all eight of its cells are
            // configured, which follows the per-band order used throughout the method.
            GroupFooterBand17.Interaction = null;
            // FooterBand2 carries the overall totals. Its cells reuse the group footer's column
            // positions but draw text in black with bold faces.
            FooterBand2 = new Stimulsoft.Report.Components.StiFooterBand();
            FooterBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 12.710000, 26.900000, 1.000000);
            FooterBand2.Guid = "b09391a6736a452d989d10fb1012a245";
            FooterBand2.Name = "FooterBand2";
            // PrintOn restricts this band to the last page of output.
            FooterBand2.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
            // PrintOnAllPages is also set to true. The engine decides from both settings together
            // where the band appears, so check rendered output before changing either one.
            FooterBand2.PrintOnAllPages = true;
            // A 1.0-wide black line along the top edge only, set apart from the group footer's top
            // line, which uses an ARGB color instead of black.
            FooterBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            FooterBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Placed at 13.6 with width 2.6, exactly below Text405 in GroupFooterBand17, so this
            // total lines up with that column.
            Text156 = new Stimulsoft.Report.Components.StiText();
            Text156.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.600000, 0.290000, 2.600000, 0.400000);
            Text156.Guid = "1f39a60aadf04dcbad7fdcb34dcac585";
            Text156.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text156.Name = "Text156";
            ((Stimulsoft.Report.Components.StiSimpleText)Text156).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text156__GetValue);
            Text156.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text156.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text156.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Bold 8-point Arial. All numeric cells in FooterBand2 are bold, while their group
            // footer counterparts are regular.
            Text156.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text156.Indicator = null;
            Text156.Interaction = null;
            Text156.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            // Black text, unlike the ARGB color used by the group footer cells. This is set per
            // cell, so a new total cell needs this line too.
            Text156.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text156.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text156.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 19.0 to 21.4 at the same height 0.29 as the other FooterBand2 cells, which all
            // share one baseline row.
            Text157 = new Stimulsoft.Report.Components.StiText();
            Text157.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.000000, 0.290000, 2.400000, 0.400000);
            Text157.Guid = "d00089774c6a42daa2881b44317c2918";
            Text157.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text157.Name = "Text157";
            ((Stimulsoft.Report.Components.StiSimpleText)Text157).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text157__GetValue);
            Text157.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text157.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text157.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text157.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text157.Indicator = null;
            Text157.Interaction = null;
            Text157.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text157.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text157.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text157.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 24.0 to 26.4, matching Text412. Its number format below passes 2 in the third
            // argument, unlike Text412, which passes 0.
            Text158 = new Stimulsoft.Report.Components.StiText();
            Text158.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.000000, 0.290000, 2.400000, 0.400000);
            Text158.Guid = "bb890539236a4f758ef72ebd783f1612";
            Text158.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text158.Name = "Text158";
            ((Stimulsoft.Report.Components.StiSimpleText)Text158).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text158__GetValue);
            Text158.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text158.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text158.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text158.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text158.Indicator = null;
            Text158.Interaction = null;
            Text158.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text158.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // Third argument 2, as in Text143 and Text145, so this total is formatted like those
            // two data column cells rather than like the 0-count cells beside it.
            Text158.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
            Text158.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 11.0 to 13.6, matching Text407 in the group footer.
            Text159 = new Stimulsoft.Report.Components.StiText();
            Text159.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.000000, 0.290000, 2.600000, 0.400000);
            Text159.Guid = "6b4e5d5ddeb64cefa81ed69630f52266";
            Text159.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text159.Name = "Text159";
            ((Stimulsoft.Report.Components.StiSimpleText)Text159).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text159__GetValue);
            Text159.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text159.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text159.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text159.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text159.Indicator = null;
            Text159.Interaction = null;
            Text159.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text159.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text159.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text159.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 5.8 to 8.4. The group footer's Text408 spans 5.6 to 8.4, so the right edges
            // match at 8.4 while the left edges differ by 0.2.
            Text160 = new Stimulsoft.Report.Components.StiText();
            Text160.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.800000, 0.290000, 2.600000, 0.400000);
            Text160.Guid = "feab8514de814c4a80dbf7f91a5b6713";
            Text160.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text160.Name = "Text160";
            ((Stimulsoft.Report.Components.StiSimpleText)Text160).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text160__GetValue);
            Text160.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text160.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text160.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text160.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text160.Indicator = null;
            Text160.Interaction = null;
            Text160.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text160.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text160.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text160.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 8.6 to 11.0. The group footer's Text409 spans 8.4 to 11.0, so again only the
            // right edge, which is where right-aligned digits end, lines up.
            Text161 = new Stimulsoft.Report.Components.StiText();
            Text161.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.600000, 0.290000, 2.400000, 0.400000);
            Text161.Guid = "4a56a074b1d94700a15ccad9d65f5463";
            Text161.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text161.Name = "Text161";
            ((Stimulsoft.Report.Components.StiSimpleText)Text161).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text161__GetValue);
            Text161.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text161.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text161.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text161.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text161.Indicator = null;
            Text161.Interaction = null;
            Text161.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text161.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text161.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text161.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 21.4 to 23.8, matching Text410 in the group footer.
            Text162 = new Stimulsoft.Report.Components.StiText();
            Text162.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.400000, 0.290000, 2.400000, 0.400000);
            Text162.Guid = "0adbedb6847246e8821b7a228c19dca3";
            Text162.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text162.Name = "Text162";
            ((Stimulsoft.Report.Components.StiSimpleText)Text162).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text162__GetValue);
            Text162.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text162.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text162.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text162.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
            Text162.Indicator = null;
            Text162.Interaction = null;
            Text162.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text162.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text162.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
            Text162.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Text155 is the left-hand label of the totals row. It spans 0 to 5.8, so it meets
            // Text160, which starts at 5.8, with no gap.
            Text155 = new Stimulsoft.Report.Components.StiText();
            // CanGrow allows the label to grow taller than 0.4 when its expression produces more
            // text than fits.
            Text155.CanGrow = true;
            Text155.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.290000, 5.800000, 0.400000);
            Text155.Guid = "639619477a1c4c2fbbd3cbd747c03e8b";
            Text155.Name = "Text155";
            ((Stimulsoft.Report.Components.StiSimpleText)Text155).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text155__GetValue);
            Text155.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text155.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 183, 117, 64), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text155.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // A 9-point bold face, one point larger than the numeric totals beside it.
            Text155.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text155.Indicator = null;
            Text155.Interaction = null;
            Text155.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text155.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            Text155.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // FooterBand2's setup ends here once all its cells are configured. What follows
            // configures the MargenSubFamilia page and then builds a new page.
            FooterBand2.Interaction = null;
            // ExcelSheetValue and Interaction on the MargenSubFamilia page are cleared. That page
            // object must already exist when this runs.
            MargenSubFamilia.ExcelSheetValue = null;
            MargenSubFamilia.Interaction = null;
            // Margins of 0.5 on each side of MargenSubFamilia. With its 27.9-wide landscape Letter
            // width this leaves 26.9, the width given to the footer bands above.
            MargenSubFamilia.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 0.5, 0.5);
            // The watermark object is created fresh and assigned to the MargenSubFamilia_Watermark
            // field. It has a 100-point Arial font and no image.
            MargenSubFamilia_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            MargenSubFamilia_Watermark.Font = new System.Drawing.Font("Arial", 100f);
            MargenSubFamilia_Watermark.Image = null;
            // Alpha 50 out of 255 makes the watermark text mostly transparent black, so it sits
            // faintly behind page content.
            MargenSubFamilia_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(50, 0, 0, 0));
            // Creates the second page configured in this method. Its bands and texts follow, and
            // each is built before the band that comes after it.
            MargenArticulos = new Stimulsoft.Report.Components.StiPage();
            // MargenArticulos_Conditions is hooked to BeforePrint, so it runs each time the engine
            // is about to print this page.
            MargenArticulos.BeforePrint += new System.EventHandler(MargenArticulos_Conditions);
            MargenArticulos.Guid = "2c1ee95b92d64aafb4fbc7cfb98f9aeb";
            MargenArticulos.Name = "MargenArticulos";
            // Landscape orientation paired with the Letter size below. PageWidth 27.9 and
            // PageHeight 21.6 are the long and short sides of Letter paper in centimetres.
            MargenArticulos.Orientation = Stimulsoft.Report.Components.StiPageOrientation.Landscape;
            MargenArticulos.PageHeight = 21.6;
            MargenArticulos.PageWidth = 27.9;
            // Letter is set explicitly so printer output and page size agree with the 27.9 by 21.6
            // values set just above.
            MargenArticulos.PaperSize = System.Drawing.Printing.PaperKind.Letter;
            // The page border is 2.0 wide but has no sides enabled, so no frame is drawn around
            // the page.
            MargenArticulos.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 2.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            MargenArticulos.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Page footer band with two small cells, one at each end.
            PageFooterBand3 = new Stimulsoft.Report.Components.StiPageFooterBand();
            // At 20.0 with height 0.6 the band ends at 20.6, which is the 21.6 page height less
            // 1.0 for vertical margins.
            PageFooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 20.000000, 26.900000, 0.600000);
            PageFooterBand3.Guid = "f85297af01a541308a2238eb3b38513d";
            PageFooterBand3.Name = "PageFooterBand3";
            PageFooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            PageFooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Text225 is the left-hand cell of the page footer, spanning 0 to 1.8.
            Text225 = new Stimulsoft.Report.Components.StiText();
            Text225.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.000000, 1.800000, 0.400000);
            Text225.Guid = "c4b2014a520448e2967cff926668c67d";
            Text225.Name = "Text225";
            ((Stimulsoft.Report.Components.StiSimpleText)Text225).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text225__GetValue);
            // Typed Totals, not Expression like its partner Text226. Its text still comes from
            // Text225__GetValue.
            Text225.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
            Text225.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text225.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text225.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text225.Indicator = null;
            Text225.Interaction = null;
            Text225.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text225.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            // A time format using the standard .NET "T" pattern (long time). Applied to a non-time
            // value, it may print the value differently.
            Text225.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
            Text225.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 25.0 to 26.8, so it ends 0.1 inside the 26.9-wide band, mirroring Text225 at
            // the left edge.
            Text226 = new Stimulsoft.Report.Components.StiText();
            Text226.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(25.000000, 0.000000, 1.800000, 0.400000);
            Text226.Guid = "bd0e9c4e8f5c47b08f9ce5f1dc2898f4";
            Text226.Name = "Text226";
            ((Stimulsoft.Report.Components.StiSimpleText)Text226).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text226__GetValue);
            // Typed Expression, and formatted below with the same "T" time pattern and bold
            // 9-point face as Text225.
            Text226.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text226.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text226.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text226.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text226.Indicator = null;
            Text226.Interaction = null;
            Text226.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text226.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text226.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
            Text226.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            PageFooterBand3.Interaction = null;
            // Report title band for MargenArticulos, 1.51 tall, holding a large heading, a
            // right-hand heading, a row of small labels and three wrapping texts.
            ReportTitleBand3 = new Stimulsoft.Report.Components.StiReportTitleBand();
            // Design position 0.4 from the top of the page's band area and width 26.9, like the
            // other bands on this page.
            ReportTitleBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.400000, 26.900000, 1.510000);
            ReportTitleBand3.Guid = "27b48d11c76a4fd5a9dd9e6dae4684ed";
            ReportTitleBand3.Name = "ReportTitleBand3";
            ReportTitleBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            ReportTitleBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Main heading text spanning 0 to 21.91 and 0.72 tall, vertically centered.
            Text163 = new Stimulsoft.Report.Components.StiText();
            Text163.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.000000, 21.910000, 0.720000);
            Text163.Guid = "afd393eecd8e4b87a02ba984e082af17";
            Text163.Name = "Text163";
            ((Stimulsoft.Report.Components.StiSimpleText)Text163).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text163__GetValue);
            Text163.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text163.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Only a bottom border is drawn, which underlines the heading. Text166 uses the same
            // border, so the two form a single underlined strip.
            Text163.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text163.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // An 18-point regular Arial face, with the unit given as points and character set 0.
            // It is the largest font in this method.
            Text163.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,((byte)(0)));
            Text163.Indicator = null;
            Text163.Interaction = null;
            Text163.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text163.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text163.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // A small label at 9.8 to 11.6 on the title's second row, 0.8 from the band top.
            Text164 = new Stimulsoft.Report.Components.StiText();
            Text164.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(9.800000, 0.800000, 1.800000, 0.400000);
            Text164.Guid = "3e5e3cc0bde74c29a97922fc4b7a697a";
            Text164.Name = "Text164";
            ((Stimulsoft.Report.Components.StiSimpleText)Text164).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text164__GetValue);
            Text164.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text164.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text164.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text164.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text164.Indicator = null;
            Text164.Interaction = null;
            Text164.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text164.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            // Formatted with the custom pattern dd/MM/yyyy (day, month, four-digit year, separated
            // by slashes). Text168 uses the same pattern.
            Text164.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("dd/MM/yyyy", " ");
            Text164.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Label at 11.8 to 13.0. Along the second row the order is Text169 (8.4), Text164
            // (9.8), Text165 (11.8) and Text168 (13.2), with 0.2 gaps.
            Text165 = new Stimulsoft.Report.Components.StiText();
            Text165.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.800000, 0.800000, 1.200000, 0.400000);
            Text165.Guid = "3e071924a0fe453fa4b4ba6113a4cf8a";
            Text165.Name = "Text165";
            ((Stimulsoft.Report.Components.StiSimpleText)Text165).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text165__GetValue);
            Text165.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text165.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text165.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text165.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text165.Indicator = null;
            Text165.Interaction = null;
            Text165.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text165.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text165.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Right-aligned heading spanning 17.6 to 26.71, 0.72 tall like Text163. The two
            // rectangles share the range 17.6 to 21.91.
            Text166 = new Stimulsoft.Report.Components.StiText();
            Text166.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.600000, 0.000000, 9.110000, 0.720000);
            Text166.Guid = "71519c1d1c734512a5068cc61f34cad0";
            Text166.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text166.Name = "Text166";
            ((Stimulsoft.Report.Components.StiSimpleText)Text166).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text166__GetValue);
            Text166.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text166.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text166.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text166.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // A 14-point face, smaller than Text163's 18 points, in the same ARGB color.
            Text166.Font = new System.Drawing.Font("Arial", 14f);
            Text166.Indicator = null;
            Text166.Interaction = null;
            Text166.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text166.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text166.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            Text167 = new Stimulsoft.Report.Components.StiText();
            // Spans 21.4 to 26.8 and is 0.6 tall, slightly taller than the 0.4 labels beside it,
            // with right alignment.
            Text167.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.400000, 0.800000, 5.400000, 0.600000);
            Text167.Guid = "84437bdb293f47c29567d2955b1e365b";
            Text167.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
            Text167.Name = "Text167";
            ((Stimulsoft.Report.Components.StiSimpleText)Text167).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text167__GetValue);
            Text167.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text167.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text167.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text167.Font = new System.Drawing.Font("Arial", 9f);
            Text167.Indicator = null;
            Text167.Interaction = null;
            Text167.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text167.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            // The "D" pattern is the standard .NET long date format, so the output depends on the
            // report's culture.
            Text167.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
            Text167.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Spans 13.2 to 15.2 with the same dd/MM/yyyy pattern as Text164, placed 0.2 after
            // Text165, which ends at 13.0.
            Text168 = new Stimulsoft.Report.Components.StiText();
            Text168.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.200000, 0.800000, 2.000000, 0.400000);
            Text168.Guid = "a55d3d4fe08641acb13acc0bd61389ad";
            Text168.Name = "Text168";
            ((Stimulsoft.Report.Components.StiSimpleText)Text168).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text168__GetValue);
            Text168.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text168.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text168.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text168.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text168.Indicator = null;
            Text168.Interaction = null;
            Text168.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text168.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text168.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("dd/MM/yyyy", " ");
            Text168.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // The leftmost of the four small second-row labels, spanning 8.4 to 9.6. It has no
            // number or date format of its own.
            Text169 = new Stimulsoft.Report.Components.StiText();
            Text169.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.400000, 0.800000, 1.200000, 0.400000);
            Text169.Guid = "9e5e1434305b4e8faaafcc262903c07b";
            Text169.Name = "Text169";
            ((Stimulsoft.Report.Components.StiSimpleText)Text169).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text169__GetValue);
            Text169.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text169.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text169.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text169.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text169.Indicator = null;
            Text169.Interaction = null;
            Text169.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text169.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text169.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // The first of three growing texts at the left of the title, at 0.2 to 2.6. It is
            // followed by Text398 (2.6 to 4.8) and Text314 (4.8 to 7.2), which touch end to end.
            Text170 = new Stimulsoft.Report.Components.StiText();
            // CanGrow, together with the wrapping flag set in its text options, lets long text
            // break into several lines and push the cell taller than 0.51.
            Text170.CanGrow = true;
            Text170.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.200000, 0.780000, 2.400000, 0.510000);
            Text170.Guid = "6723955385314a1cbe0f9c9a157a3745";
            Text170.Name = "Text170";
            ((Stimulsoft.Report.Components.StiSimpleText)Text170).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text170__GetValue);
            Text170.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text170.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 102, 77, 38), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text170.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text170.Font = new System.Drawing.Font("Arial", 9f);
            Text170.Indicator = null;
            Text170.Interaction = null;
            Text170.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text170.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            // The third flag, true here, turns on word wrap in the library's option order. Text398
            // and Text314 set it too; other cells in this method leave it false.
            Text170.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Second growing text, 2.6 to 4.8. Its settings mirror Text170, so keep them alike
            // when changing either.
            Text398 = new Stimulsoft.Report.Components.StiText();
            Text398.CanGrow = true;
            Text398.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.600000, 0.780000, 2.200000, 0.510000);
            Text398.Guid = "eaa30d6d43dc422695d976c803f40cf5";
            Text398.Name = "Text398";
            ((Stimulsoft.Report.Components.StiSimpleText)Text398).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text398__GetValue);
            Text398.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text398.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 102, 77, 38), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text398.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text398.Font = new System.Drawing.Font("Arial", 9f);
            Text398.Indicator = null;
            Text398.Interaction = null;
            Text398.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text398.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text398.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Third growing text, 4.8 to 7.2, ending 1.2 before Text169 starts at 8.4.
            Text314 = new Stimulsoft.Report.Components.StiText();
            Text314.CanGrow = true;
            Text314.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.800000, 0.780000, 2.400000, 0.510000);
            Text314.Guid = "d5c08a8f74d048bda0104661a09ac1e0";
            Text314.Name = "Text314";
            ((Stimulsoft.Report.Components.StiSimpleText)Text314).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text314__GetValue);
            Text314.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text314.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 102, 77, 38), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text314.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text314.Font = new System.Drawing.Font("Arial", 9f);
            Text314.Indicator = null;
            Text314.Interaction = null;
            Text314.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text314.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
            Text314.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Clearing ReportTitleBand3's Interaction closes the title band's setup before the
            // group headers are built.
            ReportTitleBand3.Interaction = null;
            // The first of three nested group headers on MargenArticulos. Each has its own
            // GetValue handler, and this one holds a single full-width label.
            GroupHeaderBand4 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            GroupHeaderBand4.CanShrink = true;
            GroupHeaderBand4.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 2.710000, 26.900000, 0.400000);
            // The value returned by GroupHeaderBand4__GetValue is the group key. While consecutive
            // rows share it they stay in one group, and a change starts a new one.
            GroupHeaderBand4.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(GroupHeaderBand4__GetValue);
            GroupHeaderBand4.Guid = "2ddd71d8322e45c5b2369ceafa9ab7c5";
            GroupHeaderBand4.Name = "GroupHeaderBand4";
            // PrintOnAllPages repeats this header on each page a group continues on, so a group
            // split across pages stays labelled.
            GroupHeaderBand4.PrintOnAllPages = true;
            GroupHeaderBand4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            GroupHeaderBand4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // A full-width label from 0 to 26.8 that fills the band's 0.4 height, so the band
            // cannot shrink below it.
            Text171 = new Stimulsoft.Report.Components.StiText();
            Text171.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.000000, 26.800000, 0.400000);
            Text171.Guid = "193e3d8b15cf467ca037d9308ece12a6";
            Text171.Name = "Text171";
            ((Stimulsoft.Report.Components.StiSimpleText)Text171).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text171__GetValue);
            Text171.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            // Bottom vertical alignment places the label's text against the band's lower edge,
            // nearest the rows below.
            Text171.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text171.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text171.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text171.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text171.Indicator = null;
            Text171.Interaction = null;
            Text171.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text171.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text171.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            GroupHeaderBand4.Interaction = null;
            // The second group header, 0.5 tall, also keyed by its own handler and repeated on
            // every page.
            GroupHeaderBand8 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            GroupHeaderBand8.CanShrink = true;
            GroupHeaderBand8.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 3.910000, 26.900000, 0.500000);
            GroupHeaderBand8.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(GroupHeaderBand8__GetValue);
            GroupHeaderBand8.Guid = "770a87f6e75f45a7b957dbb7ca647b77";
            GroupHeaderBand8.Name = "GroupHeaderBand8";
            GroupHeaderBand8.PrintOnAllPages = true;
            // The border style is Double but no sides are enabled, so nothing is drawn.
            GroupHeaderBand8.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Double, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            GroupHeaderBand8.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text172 = new Stimulsoft.Report.Components.StiText();
            Text172.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.000000, 26.800000, 0.400000);
            Text172.Guid = "380d382b373441da8e1396983d1878a7";
            Text172.Name = "Text172";
            ((Stimulsoft.Report.Components.StiSimpleText)Text172).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text172__GetValue);
            Text172.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text172.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            Text172.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text172.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            Text172.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text172.Indicator = null;
            Text172.Interaction = null;
            Text172.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text172.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text172.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            GroupHeaderBand8.Interaction = null;
            // The third group header has height 0 and no child text. It groups rows by
            // GroupHeaderBand9__GetValue without taking space on the page.
            GroupHeaderBand9 = new Stimulsoft.Report.Components.StiGroupHeaderBand();
            GroupHeaderBand9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 5.210000, 26.900000, 0.000000);
            // Its key comes from GroupHeaderBand9__GetValue. Even without visible content, a
            // change in this value still ends one group and starts the next.
            GroupHeaderBand9.GetValue += new Stimulsoft.Report.Events.StiValueEventHandler(GroupHeaderBand9__GetValue);
            GroupHeaderBand9.Guid = "9ad587fe58274bf58db316a73f0d8392";
            GroupHeaderBand9.Name = "GroupHeaderBand9";
            // As with the other two group headers, PrintOnAllPages is set; with zero height this
            // has no visible effect.
            GroupHeaderBand9.PrintOnAllPages = true;
            GroupHeaderBand9.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            GroupHeaderBand9.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            GroupHeaderBand9.Interaction = null;
            // The column header band, 1.0 tall, holding a two-row grid of labels laid out by
            // rectangle positions.
            HeaderBand3 = new Stimulsoft.Report.Components.StiHeaderBand();
            HeaderBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 6.010000, 26.900000, 1.000000);
            HeaderBand3.Guid = "984f85c89a534ec6bebec20eb47c8c7b";
            HeaderBand3.Name = "HeaderBand3";
            HeaderBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            HeaderBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // Lower-row cell spanning 2.2 to 4.8 at 0.49. It sits under the wide Text185 next to
            // Text184.
            Text182 = new Stimulsoft.Report.Components.StiText();
            Text182.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.200000, 0.490000, 2.600000, 0.400000);
            // Applies the named style "Header3". Border, brush, font and colors are still set
            // explicitly on the following lines.
            Text182.ComponentStyle = "Header3";
            Text182.Guid = "0e525814c1c64b6ea7042c4c7d55f387";
            Text182.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text182.Name = "Text182";
            ((Stimulsoft.Report.Components.StiSimpleText)Text182).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text182__GetValue);
            Text182.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text182.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // All four sides are drawn, so this lower-row cell is a closed box.
            Text182.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            // An opaque ARGB fill shared by every header cell here, giving the header row a solid
            // background distinct from the transparent body cells.
            Text182.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text182.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text182.Indicator = null;
            Text182.Interaction = null;
            Text182.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text182.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text182.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Upper half of a stacked pair at 11.2 to 13.0. Text186 sits directly below it at
            // 0.49, and the two read as one tall cell.
            Text183 = new Stimulsoft.Report.Components.StiText();
            Text183.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.200000, 0.090000, 1.800000, 0.400000);
            Text183.ComponentStyle = "Header3";
            Text183.Guid = "62c938ea27b24e90bbedff07e0f0f6d4";
            Text183.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text183.Name = "Text183";
            ((Stimulsoft.Report.Components.StiSimpleText)Text183).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text183__GetValue);
            Text183.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text183.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Top, left and right edges only. With Text186 drawing left, right and bottom, the
            // pair shows one outline with no line between its halves.
            Text183.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top | Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text183.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text183.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text183.Indicator = null;
            Text183.Interaction = null;
            Text183.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text183.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text183.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Lower-row cell spanning 0 to 2.2, directly left of Text182.
            Text184 = new Stimulsoft.Report.Components.StiText();
            Text184.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.490000, 2.200000, 0.400000);
            Text184.ComponentStyle = "Header3";
            Text184.Guid = "b36a4a77fdb64ae5bf181d7f2b57329a";
            Text184.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text184.Name = "Text184";
            ((Stimulsoft.Report.Components.StiSimpleText)Text184).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text184__GetValue);
            Text184.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text184.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text184.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text184.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text184.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text184.Indicator = null;
            Text184.Interaction = null;
            Text184.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text184.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text184.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Upper-row cell spanning 0 to 11.2. It covers both Text184 and Text182 below it and
            // acts as a shared caption for them.
            Text185 = new Stimulsoft.Report.Components.StiText();
            Text185.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.000000, 0.090000, 11.200000, 0.400000);
            Text185.ComponentStyle = "Header3";
            Text185.Guid = "e7332b13d5a14a528c9b55c62779065e";
            Text185.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text185.Name = "Text185";
            ((Stimulsoft.Report.Components.StiSimpleText)Text185).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text185__GetValue);
            Text185.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text185.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text185.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text185.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text185.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text185.Indicator = null;
            Text185.Interaction = null;
            Text185.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text185.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text185.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Lower half of the 11.2 pair, closing the outline started by Text183.
            Text186 = new Stimulsoft.Report.Components.StiText();
            Text186.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.200000, 0.490000, 1.800000, 0.400000);
            Text186.ComponentStyle = "Header3";
            Text186.Guid = "32570e481c3d4144a1048ae85c7e0f57";
            Text186.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text186.Name = "Text186";
            ((Stimulsoft.Report.Components.StiSimpleText)Text186).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text186__GetValue);
            Text186.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text186.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            // Left, right and bottom edges; the missing top edge is what joins this cell visually
            // to Text183.
            Text186.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right | Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text186.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text186.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text186.Indicator = null;
            Text186.Interaction = null;
            Text186.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text186.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text186.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Upper half of the pair at 13.0 to 15.4, the widest stacked pair at 2.4, which meets
            // the 11.2 pair at 13.0.
            Text187 = new Stimulsoft.Report.Components.StiText();
            Text187.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.000000, 0.090000, 2.400000, 0.400000);
            Text187.ComponentStyle = "Header3";
            Text187.Guid = "bc41fbe4812b4081bddcd17ea077f517";
            Text187.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text187.Name = "Text187";
            ((Stimulsoft.Report.Components.StiSimpleText)Text187).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text187__GetValue);
            Text187.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text187.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text187.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top | Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text187.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text187.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text187.Indicator = null;
            Text187.Interaction = null;
            Text187.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text187.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text187.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Lower half of the 13.0 pair, with the left, right and bottom border that completes
            // Text187's outline.
            Text188 = new Stimulsoft.Report.Components.StiText();
            Text188.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.000000, 0.490000, 2.400000, 0.400000);
            Text188.ComponentStyle = "Header3";
            Text188.Guid = "4ad81efcf0d84f44a3dd7e1e77b3bcd0";
            Text188.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text188.Name = "Text188";
            ((Stimulsoft.Report.Components.StiSimpleText)Text188).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text188__GetValue);
            Text188.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text188.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text188.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right | Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text188.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text188.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text188.Indicator = null;
            Text188.Interaction = null;
            Text188.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text188.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text188.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Upper half of the pair at 15.4 to 17.2, following on directly from the 13.0 pair,
            // which ends at 15.4.
            Text189 = new Stimulsoft.Report.Components.StiText();
            Text189.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.400000, 0.090000, 1.800000, 0.400000);
            Text189.ComponentStyle = "Header3";
            Text189.Guid = "54711384d7f74b39baa7387af0b1dadd";
            Text189.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text189.Name = "Text189";
            ((Stimulsoft.Report.Components.StiSimpleText)Text189).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text189__GetValue);
            Text189.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text189.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text189.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top | Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text189.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text189.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text189.Indicator = null;
            Text189.Interaction = null;
            Text189.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text189.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text189.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Lower half of the 15.4 pair. Its borders complement Text189's in the same way as the
            // other pairs.
            Text190 = new Stimulsoft.Report.Components.StiText();
            Text190.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.400000, 0.490000, 1.800000, 0.400000);
            Text190.ComponentStyle = "Header3";
            Text190.Guid = "d7e536b0cc904e30a2cb15751412b2a3";
            Text190.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text190.Name = "Text190";
            ((Stimulsoft.Report.Components.StiSimpleText)Text190).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text190__GetValue);
            Text190.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text190.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text190.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right | Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text190.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text190.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text190.Indicator = null;
            Text190.Interaction = null;
            Text190.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text190.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text190.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Upper half of the pair at 17.2 to 19.8.
            Text191 = new Stimulsoft.Report.Components.StiText();
            Text191.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.200000, 0.090000, 2.600000, 0.400000);
            Text191.ComponentStyle = "Header3";
            Text191.Guid = "0d89ddf2534545bf9c2d6734fe3cbc61";
            Text191.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text191.Name = "Text191";
            ((Stimulsoft.Report.Components.StiSimpleText)Text191).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text191__GetValue);
            Text191.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text191.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text191.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top | Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text191.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text191.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text191.Indicator = null;
            Text191.Interaction = null;
            Text191.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text191.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text191.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Lower half of the 17.2 pair, matching Text191 in width 2.6 and color settings.
            Text192 = new Stimulsoft.Report.Components.StiText();
            Text192.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17.200000, 0.490000, 2.600000, 0.400000);
            Text192.ComponentStyle = "Header3";
            Text192.Guid = "327c90e0352d408e852cc4e5a66ed709";
            Text192.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text192.Name = "Text192";
            ((Stimulsoft.Report.Components.StiSimpleText)Text192).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text192__GetValue);
            Text192.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text192.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text192.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right | Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text192.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text192.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text192.Indicator = null;
            Text192.Interaction = null;
            Text192.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text192.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text192.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Upper cell at 19.8 to 22.0 with top, left and right edges only, the same open-bottom
            // border used by the other upper halves.
            Text193 = new Stimulsoft.Report.Components.StiText();
            Text193.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.800000, 0.090000, 2.200000, 0.400000);
            Text193.ComponentStyle = "Header3";
            Text193.Guid = "e386976466b644418d53d02654fee6b3";
            Text193.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            Text193.Name = "Text193";
            ((Stimulsoft.Report.Components.StiSimpleText)Text193).GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(Text193__GetValue);
            Text193.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
            Text193.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            Text193.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top | Stimulsoft.Base.Drawing.StiBorderSides.Left | Stimulsoft.Base.Drawing.StiBorderSides.Right, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1.000000, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            Text193.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
            Text193.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
            Text193.Indicator = null;
            Text193.Interaction = null;
            Text193.Margins = new Stimulsoft.Report.Components.StiMargins(0,0,0,0);
            Text193.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
            Text193.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0f, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            // Setup continues in InitializeComponent6, so this call must stay the final statement:
            // anything after it would run only once all later setup has finished.
            InitializeComponent6();
        }
        #endregion
    }
}
