/*
 * Builds part of a Stimulsoft report layout by creating and styling text cells, bands and one line
 * primitive. The pieces are a row of right-aligned numeric cells, a footer band with two totals
 * and a rule, and a table bound to the sp_venVentasAcumuladas2 source made of a header band, a
 * repeating data band and a footer band. Each text cell gets a rectangle, alignment, border,
 * brush, font, optional number or date format, and a GetValue subscription to a matching
 * TextNN__GetValue method of this partial class, which supplies the shown value at render time.
 * Text22 and Datasp_venVentasAcumuladas are used without being created here, so they must already
 * exist when this runs. Header, data and footer cells share one x grid so the columns line up, and
 * the method ends by calling InitializeComponent3.
 */
using System;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using Stimulsoft.Base;
using Stimulsoft.Base.Design;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// One stage of component setup. It finishes Text22, which is dereferenced without being
		/// created here, so a null field would throw NullReferenceException. It then creates each
		/// later component with new before touching its properties, so no property line may move
		/// above its constructor line. It ends by calling InitializeComponent3, so that stage
		/// always runs after every field below is assigned.
		/// </summary>
		public void InitializeComponent2()
		{
			// These three lines finish Text22 with black text, the zero-decimal number format and
			// default text options, the same trio that closes each number-formatted cell below.
			Text22.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			// The StiNumberFormatService arguments are negative pattern, decimal separator,
			// decimal digits, group separator, group size, use group separator, use local setting
			// and null display. Here that means no decimals, dots grouping every three digits and
			// a comma as the decimal mark, so 1234567.4 renders as 1.234.567. The false seventh
			// argument ignores machine locale settings, and a null value shows as a single space.
			Text22.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			// StiTextOptions arguments are right-to-left, line limit, word wrap, rotation angle,
			// hotkey prefix and trimming. All off and a zero angle give plain horizontal
			// single-line text. Text124 further down is the only cell in this method that turns
			// word wrap on.
			Text22.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text23, Text24, Text25, Text26 and Text29 form one row of cells 0.6 tall at y 0.
			// Their x ranges chain with no gaps or overlaps: 18–20, 20–21.8, 21.8–24.2, 24.2–26.2
			// and 26.2–28.6. Changing one width means shifting every cell to its right.
			Text23 = new Stimulsoft.Report.Components.StiText();
			// RectangleD takes x, y, width and height in the report's units, with the position
			// relative to the containing band. So y 0 puts the cell at its band's top edge, not
			// the page's.
			Text23.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18, 0, 2, 0.6);
			// Each Guid set in this method differs from every other one. A block copied to make a
			// new cell would carry a duplicate unless its Guid is changed too.
			Text23.Guid = "303f097338be4c3190127e8244ca0a2b";
			Text23.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text23.Name = "Text23";
			// The GetValue subscription routes this cell's text through Text23__GetValue when the
			// report renders. That handler is a method of this partial class, so renaming either
			// side is caught by the compiler rather than failing quietly.
			Text23.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text23__GetValue);
			// DataColumn tags the cell kind, as opposed to the Expression kind used by Text29 and
			// the header and footer cells. The value itself still comes from the handler wired on
			// the line above.
			Text23.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text23.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			// With StiBorderSides.None the border draws nothing, even though it names a color,
			// width 1 and a solid style. That color is the opaque ARGB (255,193,152,89), which
			// recurs for borders, the line primitive and caption text throughout. The trailing
			// arguments are drop shadow off, shadow size 4, shadow brush and a final flag false.
			Text23.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			// The transparent brush lets the band's own background show through the cell.
			Text23.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			// The row's DataColumn cells use 7-point regular Arial. Text29 at the right end
			// switches to 8-point bold.
			Text23.Font = new System.Drawing.Font("Arial", 7f);
			// Indicator and Interaction are set explicitly to null, so no indicator or interaction
			// object is attached. The same pair is cleared on almost every text cell that follows.
			Text23.Indicator = null;
			Text23.Interaction = null;
			// Zero margins let right-aligned numbers sit flush with the cell's right edge, so
			// neighboring cells read as tight columns.
			Text23.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text23.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			// Same zero-decimal format as Text22. 2500.49 prints as 2.500, and negative pattern 1
			// puts a leading minus sign, as in -2.500.
			Text23.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text23.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text24 is the narrow cell of the row at width 1.8 from x 20. That is why Text25
			// starts at 21.8 instead of 22.
			Text24 = new Stimulsoft.Report.Components.StiText();
			Text24.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20, 0, 1.8, 0.6);
			Text24.Guid = "fb216686ce1b4365a033e96083329210";
			Text24.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text24.Name = "Text24";
			// Text24__GetValue supplies this cell's value. Each handler name pairs with the
			// component of the same number, which is the convention to keep when adding a cell.
			Text24.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text24__GetValue);
			Text24.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text24.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text24.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text24.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text24.Font = new System.Drawing.Font("Arial", 7f);
			Text24.Indicator = null;
			Text24.Interaction = null;
			Text24.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text24.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text24.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text24.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text25 widens to 2.4 units (21.8 to 24.2). Apart from its own handler and Guid, its
			// styling copies Text23's.
			Text25 = new Stimulsoft.Report.Components.StiText();
			Text25.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(21.8, 0, 2.4, 0.6);
			Text25.Guid = "5d59529c7b354275a05f7304d60998d5";
			Text25.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text25.Name = "Text25";
			// Like its neighbors, Text25 is right-aligned and vertically centered, so values of
			// different lengths share a common right edge inside the 0.6-tall row.
			Text25.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text25__GetValue);
			Text25.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text25.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text25.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text25.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text25.Font = new System.Drawing.Font("Arial", 7f);
			Text25.Indicator = null;
			Text25.Interaction = null;
			Text25.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text25.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text25.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text25.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text26 is the first cell in this row with CanGrow set, so its height may exceed 0.6
			// when its content needs it. Text23 to Text25 keep a fixed 0.6.
			Text26 = new Stimulsoft.Report.Components.StiText();
			Text26.CanGrow = true;
			Text26.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.2, 0, 2, 0.6);
			Text26.Guid = "1730c5ced73f4a5b843f4c52f2d86732";
			Text26.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text26.Name = "Text26";
			Text26.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text26__GetValue);
			Text26.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text26.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text26.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text26.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text26.Font = new System.Drawing.Font("Arial", 7f);
			Text26.Indicator = null;
			Text26.Interaction = null;
			Text26.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text26.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text26.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text26.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text29 closes the row from 26.2 to 28.6, stopping 0.1 short of the 28.7 width of the
			// bands built in this method. Its Expression type and bold 8-point font set it apart
			// from the DataColumn cells to its left. Its number format is still the same
			// zero-decimal one.
			Text29 = new Stimulsoft.Report.Components.StiText();
			Text29.CanGrow = true;
			Text29.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(26.2, 0, 2.4, 0.6);
			Text29.Guid = "94cd47f879cc448097d5192791e3bab8";
			Text29.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text29.Name = "Text29";
			// Text29__GetValue computes this cell's value. It is wired the same way as the
			// DataColumn cells, so only the Type tag differs in how the component is described.
			Text29.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text29__GetValue);
			Text29.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text29.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text29.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text29.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text29.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text29.Indicator = null;
			Text29.Interaction = null;
			Text29.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text29.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text29.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text29.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Datasp_venVentasAcumuladas is an existing field and is not created here. Clearing
			// DataRelationName and MasterComponent leaves it with no master-detail link, and its
			// Guid and Interaction are cleared as well.
			Datasp_venVentasAcumuladas.DataRelationName = null;
			Datasp_venVentasAcumuladas.Guid = null;
			Datasp_venVentasAcumuladas.Interaction = null;
			Datasp_venVentasAcumuladas.MasterComponent = null;
			
			// FooterBand1 is 28.7 wide and 1 tall at y 8.2. Its children Text30, Text31 and
			// HorizontalLinePrimitive1 all sit at its top edge, y 0.
			FooterBand1 = new Stimulsoft.Report.Components.StiFooterBand();
			FooterBand1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 8.2, 28.7, 1);
			FooterBand1.Name = "FooterBand1";
			// Band borders name plain black but also no sides, so like the cells they draw
			// nothing.
			FooterBand1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			FooterBand1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			
			// Text30 and Text31 are the only cells in this method with two decimal places (third
			// format argument 2). A value of 1234567.5 prints as 1.234.567,50 here, but as
			// 1.234.568 in the zero-decimal cells.
			Text30 = new Stimulsoft.Report.Components.StiText();
			Text30.CanGrow = true;
			// Text30 spans 24.8 to 28.6 (width 3.8), directly right of Text31 at 22.4 to 24.8. The
			// pair ends at the same 28.6 edge as the row above.
			Text30.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.8, 0, 3.8, 0.6);
			Text30.Guid = "a809c25e35384806959aced928d12c8e";
			Text30.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text30.Name = "Text30";
			// Text30__GetValue provides the right-hand footer value. Like the other footer and
			// caption cells it is marked as an Expression.
			Text30.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text30__GetValue);
			Text30.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text30.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text30.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text30.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			// The footer fonts step up from the row cells: Text30 is 8.3-point bold and Text31 is
			// 9-point bold, so the left value is the larger.
			Text30.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text30.Indicator = null;
			Text30.Interaction = null;
			Text30.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text30.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			// Two decimal places with a comma separator: 98765.432 renders as 98.765,43.
			Text30.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
			Text30.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text31 = new Stimulsoft.Report.Components.StiText();
			Text31.CanGrow = true;
			// Text31 sits immediately left of Text30, 2.4 wide. The two cells together take 6.2 of
			// the footer's width and leave 0 to 22.4 empty.
			Text31.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.4, 0, 2.4, 0.6);
			Text31.Guid = "8dacab4cdb344acf8d58540f375b131a";
			Text31.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text31.Name = "Text31";
			// Text31__GetValue supplies the left footer value. It shares Text30's two-decimal
			// format, so both footer numbers show cents-style precision while the rows above show
			// whole numbers.
			Text31.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text31__GetValue);
			Text31.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text31.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text31.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text31.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text31.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
			Text31.Indicator = null;
			Text31.Interaction = null;
			Text31.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text31.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text31.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 2, ".", 3, true, false, " ");
			Text31.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// The line starts at x 0.2 and is 28.4 long, so it ends at 28.6 like the cells. Its
			// height of 0.0254 makes it a thin rule rather than a filled area, and it takes the
			// same ARGB color as the cell borders.
			HorizontalLinePrimitive1 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
			HorizontalLinePrimitive1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.2, 0, 28.4, 0.0254);
			HorizontalLinePrimitive1.Color = System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)));
			HorizontalLinePrimitive1.Name = "HorizontalLinePrimitive1";
			// StiCap takes width, style, height, fill flag and color. StiCapStyle.None on both
			// ends means the 10-by-10 caps are not drawn, leaving a plain straight rule.
			HorizontalLinePrimitive1.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
			HorizontalLinePrimitive1.Guid = null;
			HorizontalLinePrimitive1.Interaction = null;
			HorizontalLinePrimitive1.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
			
			// FooterBand1's Guid and Interaction are cleared only after its children are built.
			// The order does not matter here because none of the child lines reads these
			// properties.
			FooterBand1.Guid = null;
			FooterBand1.Interaction = null;
			
			// HeaderBand3 is 2.2 tall and stacked in layers. A title strip runs from y 0 to 0.6
			// (Text152), three cells from 0.6 to 1.2 (Text156 to Text158), a 0.2 gap follows, then
			// column captions from 1.4 to 2.2. Since 1.4 + 0.8 = 2.2, the captions end exactly on
			// the band's bottom edge.
			HeaderBand3 = new Stimulsoft.Report.Components.StiHeaderBand();
			HeaderBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 10, 28.7, 2.2);
			HeaderBand3.Guid = "3717ddde623c456a9ec57b3327f0b0ab";
			HeaderBand3.Name = "HeaderBand3";
			HeaderBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			HeaderBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			
			// The caption cells Text110 to Text123 share one style: all four sides bordered in the
			// recurring ARGB color, a light opaque fill, bold 8-point text in the border color,
			// and centering both ways. Their x positions match DataBand2's cells and FooterBand3's
			// totals column for column.
			Text110 = new Stimulsoft.Report.Components.StiText();
			Text110.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 1.4, 2.6, 0.8);
			Text110.Guid = "21884188a7a24942a6100a6454f6da22";
			Text110.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text110.Name = "Text110";
			// Caption text also comes from a handler, Text110__GetValue, not from a fixed string
			// set here. Changing a heading means editing that method.
			Text110.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text110__GetValue);
			Text110.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text110.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text110.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			// The fill (255,242,234,221) is used only by the caption cells. The bordered, filled
			// look is what separates the caption row from the borderless data and total cells.
			Text110.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text110.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text110.Indicator = null;
			Text110.Interaction = null;
			Text110.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			// Text110 writes its text color with explicit byte casts, while the later captions
			// pass plain ints to Color.FromArgb. The bytes widen to int, so both forms produce the
			// same color.
			Text110.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
			Text110.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text111 sits at 4.6. The 2.6 to 4.6 slot between it and Text110 is filled by
			// Text116, created further down, so creation order here does not follow left-to-right
			// order on the page.
			Text111 = new Stimulsoft.Report.Components.StiText();
			Text111.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.6, 1.4, 2, 0.8);
			Text111.Guid = "16d34a7b0beb4ef6af161a9ee7382138";
			Text111.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text111.Name = "Text111";
			Text111.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text111__GetValue);
			Text111.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text111.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text111.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text111.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text111.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text111.Indicator = null;
			Text111.Interaction = null;
			Text111.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text111.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text111.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text112 = new Stimulsoft.Report.Components.StiText();
			// Text112 and Text113 continue the 2-unit grid at 6.6 and 8.6, each ending where the
			// next begins.
			Text112.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.6, 1.4, 2, 0.8);
			Text112.Guid = "6f7c8f952984421e893b369c4022b68b";
			Text112.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text112.Name = "Text112";
			Text112.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text112__GetValue);
			Text112.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text112.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text112.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text112.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text112.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text112.Indicator = null;
			Text112.Interaction = null;
			Text112.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text112.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text112.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text113 = new Stimulsoft.Report.Components.StiText();
			Text113.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 1.4, 2, 0.8);
			Text113.Guid = "abc58dbfda6844188b3b0fe5f9a298b2";
			Text113.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text113.Name = "Text113";
			Text113.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text113__GetValue);
			Text113.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text113.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text113.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text113.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text113.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text113.Indicator = null;
			Text113.Interaction = null;
			Text113.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text113.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text113.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text114 and Text115 jump to 24.6 and 26.6, the last two caption slots. The 10.6 to
			// 24.6 range between them and Text113 is filled afterward by Text117 through Text123.
			Text114 = new Stimulsoft.Report.Components.StiText();
			Text114.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 1.4, 2, 0.8);
			Text114.Guid = "4bb53373451242a3902940ee528c09cc";
			Text114.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text114.Name = "Text114";
			Text114.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text114__GetValue);
			Text114.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text114.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text114.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text114.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text114.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text114.Indicator = null;
			Text114.Interaction = null;
			Text114.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text114.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text114.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text115 = new Stimulsoft.Report.Components.StiText();
			// Text115 ends at 26.6 + 2 = 28.6, the same right edge as every row in this method.
			Text115.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(26.6, 1.4, 2, 0.8);
			Text115.Guid = "9163e79504834b3fbdc06249fe90be45";
			Text115.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text115.Name = "Text115";
			Text115.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text115__GetValue);
			Text115.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text115.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text115.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text115.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text115.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text115.Indicator = null;
			Text115.Interaction = null;
			Text115.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text115.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text115.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text116 fills the 2.6 to 4.6 slot skipped earlier, completing the caption x run 0,
			// 2.6, 4.6 and onward to 26.6.
			Text116 = new Stimulsoft.Report.Components.StiText();
			Text116.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6, 1.4, 2, 0.8);
			Text116.Guid = "dcf84f0682f74d2e86197013526109bb";
			Text116.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text116.Name = "Text116";
			Text116.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text116__GetValue);
			Text116.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text116.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text116.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text116.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text116.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text116.Indicator = null;
			Text116.Interaction = null;
			Text116.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text116.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text116.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text117 to Text123 cover 10.6, 12.6, 14.6, 16.6, 18.6, 20.6 and 22.6 in turn, each 2
			// wide.
			Text117 = new Stimulsoft.Report.Components.StiText();
			Text117.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.6, 1.4, 2, 0.8);
			Text117.Guid = "47740117d2c34831be6f285862b7bac4";
			Text117.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text117.Name = "Text117";
			Text117.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text117__GetValue);
			Text117.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text117.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text117.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text117.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text117.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text117.Indicator = null;
			Text117.Interaction = null;
			Text117.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text117.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text117.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text118 = new Stimulsoft.Report.Components.StiText();
			Text118.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6, 1.4, 2, 0.8);
			Text118.Guid = "c602652df07d4ce98d7b297185ccc208";
			Text118.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text118.Name = "Text118";
			Text118.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text118__GetValue);
			Text118.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text118.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text118.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text118.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text118.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text118.Indicator = null;
			Text118.Interaction = null;
			Text118.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text118.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text118.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text119 = new Stimulsoft.Report.Components.StiText();
			Text119.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.6, 1.4, 2, 0.8);
			Text119.Guid = "7597b627932641d58547bbfc56877554";
			Text119.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text119.Name = "Text119";
			Text119.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text119__GetValue);
			Text119.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text119.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text119.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text119.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text119.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text119.Indicator = null;
			Text119.Interaction = null;
			Text119.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text119.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text119.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text120 = new Stimulsoft.Report.Components.StiText();
			Text120.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6, 1.4, 2, 0.8);
			Text120.Guid = "5e531f05c1a4420eb83b11a67b70dcc7";
			Text120.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text120.Name = "Text120";
			Text120.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text120__GetValue);
			Text120.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text120.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text120.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text120.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text120.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text120.Indicator = null;
			Text120.Interaction = null;
			Text120.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text120.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text120.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text121 = new Stimulsoft.Report.Components.StiText();
			Text121.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.6, 1.4, 2, 0.8);
			Text121.Guid = "451bd85ecba7486fb5716a5e0d0a443b";
			Text121.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text121.Name = "Text121";
			// Text121__GetValue supplies the caption over data cell Text133, which shares its x of
			// 18.6.
			Text121.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text121__GetValue);
			Text121.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text121.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text121.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text121.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text121.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text121.Indicator = null;
			Text121.Interaction = null;
			Text121.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text121.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text121.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text122 = new Stimulsoft.Report.Components.StiText();
			Text122.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.6, 1.4, 2, 0.8);
			Text122.Guid = "d1932f4dd6cb440c848b3416b0e97cbc";
			Text122.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text122.Name = "Text122";
			Text122.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text122__GetValue);
			Text122.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text122.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text122.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text122.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text122.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text122.Indicator = null;
			Text122.Interaction = null;
			Text122.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text122.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text122.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text123 ends at 24.6, meeting Text114. The fourteen captions therefore tile 0 to
			// 28.6 with no overlap, since 2.6 + 13 × 2 = 28.6.
			Text123 = new Stimulsoft.Report.Components.StiText();
			Text123.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.6, 1.4, 2, 0.8);
			Text123.Guid = "f18bb4d0737a436d809491cdd9ab1b72";
			Text123.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text123.Name = "Text123";
			Text123.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text123__GetValue);
			Text123.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text123.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text123.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text123.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(242)), ((System.Byte)(234)), ((System.Byte)(221))));
			Text123.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text123.Indicator = null;
			Text123.Interaction = null;
			Text123.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text123.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text123.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text152 spans the full 28.6 width as a title strip in 13-point bold. No HorAlignment
			// is set, so it keeps the component default, unlike the centered captions below it.
			Text152 = new Stimulsoft.Report.Components.StiText();
			Text152.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 28.6, 0.6);
			Text152.Guid = "6765a1d11d5e4c73957f1007f2e0f52a";
			Text152.Name = "Text152";
			Text152.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text152__GetValue);
			Text152.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text152.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			// StiBorderSides.Bottom draws only the lower edge, which underlines the title. It is
			// the one border in this method that is neither None nor All.
			Text152.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Bottom, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text152.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text152.Font = new System.Drawing.Font("Arial", 13f, System.Drawing.FontStyle.Bold);
			Text152.Indicator = null;
			Text152.Interaction = null;
			Text152.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text152.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text152.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text156, Text157 and Text158 sit side by side under the title at 0–1.6, 1.6–1.8 and
			// 1.8–3.0. Each uses 11-point bold in the border color with a transparent background.
			Text156 = new Stimulsoft.Report.Components.StiText();
			Text156.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.6, 1.6, 0.6);
			Text156.Guid = "64aace49dd664b5aa18e813ad9884e2a";
			Text156.Name = "Text156";
			Text156.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text156__GetValue);
			Text156.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text156.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text156.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text156.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text156.Font = new System.Drawing.Font("Arial", 11f, System.Drawing.FontStyle.Bold);
			Text156.Indicator = null;
			Text156.Interaction = null;
			Text156.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text156.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			// StiDateFormatService applies the .NET long-date standard pattern "D", whose wording
			// follows the current culture. A null value shows as a single space.
			Text156.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
			Text156.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text157 = new Stimulsoft.Report.Components.StiText();
			// Text157 is only 0.2 wide and centered, room for about a single character between its
			// two neighbors. It still carries the same date format as they do.
			Text157.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.6, 0.6, 0.2, 0.6);
			Text157.Guid = "c85d12ed0ac54a29835458f725cddd93";
			Text157.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
			Text157.Name = "Text157";
			Text157.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text157__GetValue);
			Text157.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text157.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text157.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text157.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text157.Font = new System.Drawing.Font("Arial", 11f, System.Drawing.FontStyle.Bold);
			Text157.Indicator = null;
			Text157.Interaction = null;
			Text157.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text157.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text157.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
			Text157.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text158 = new Stimulsoft.Report.Components.StiText();
			// Text158 sets no HorAlignment, unlike the centered Text157, so its text keeps the
			// default placement within its 1.2-wide box.
			Text158.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8, 0.6, 1.2, 0.6);
			Text158.Guid = "d9e215343e8f46a895b61876b381d87a";
			Text158.Name = "Text158";
			Text158.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text158__GetValue);
			Text158.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text158.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text158.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text158.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text158.Font = new System.Drawing.Font("Arial", 11f, System.Drawing.FontStyle.Bold);
			Text158.Indicator = null;
			Text158.Interaction = null;
			Text158.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text158.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255,193,152,89));
			Text158.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService("D", " ");
			Text158.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Only Interaction is cleared on HeaderBand3, because its Guid was already given a
			// value above. FooterBand1, by contrast, has its Guid set to null.
			HeaderBand3.Interaction = null;
			
			// DataBand2 repeats its 0.6-tall row once per record of the source named by
			// DataSourceName. That name is a plain string, so renaming the source means editing it
			// here, and the compiler will not flag a mismatch.
			DataBand2 = new Stimulsoft.Report.Components.StiDataBand();
			// CanBreak lets the band split across a page break. CanGrow false keeps the band from
			// enlarging on its own account.
			DataBand2.CanBreak = true;
			DataBand2.CanGrow = false;
			DataBand2.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 13, 28.7, 0.6);
			DataBand2.DataSourceName = "sp_venVentasAcumuladas2";
			DataBand2.Guid = "5e62cf2debb642759d470d82ff710aaa";
			DataBand2.Name = "DataBand2";
            // An empty Sort array applies no sort, so rows appear in the order the source returns
            // them.
            DataBand2.Sort = new string[0];
			DataBand2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			DataBand2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			// A null BusinessObjectGuid leaves the band bound only through DataSourceName.
			DataBand2.BusinessObjectGuid = null;
			
			// Text124 is the leftmost data column (0 to 2.6) in 6-point text. It is the only cell
			// here with word wrap on, and with CanGrow its wrapped text can make it taller than
			// 0.6.
			Text124 = new Stimulsoft.Report.Components.StiText();
			Text124.CanGrow = true;
			Text124.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 2.6, 0.6);
			Text124.Guid = "4ef4c7655c2d46338e38ed4727515c38";
			Text124.Name = "Text124";
			Text124.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text124__GetValue);
			// Text124 is a DataColumn cell with no TextFormat, so its handler's value is not run
			// through the number formatting used by the columns to its right.
			Text124.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text124.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text124.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text124.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text124.Font = new System.Drawing.Font("Arial", 6f);
			Text124.Indicator = null;
			Text124.Interaction = null;
			Text124.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text124.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text124.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text125 through Text135 are the numeric data cells, each 2 wide at x 2.6, 4.6 and
			// onward to 22.6. They are right-aligned 7-point with the zero-decimal format and sit
			// directly under the caption of the same x.
			Text125 = new Stimulsoft.Report.Components.StiText();
			Text125.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6, 0, 2, 0.6);
			Text125.Guid = "df03962cce8f4f27a8d062c126c0e39b";
			Text125.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text125.Name = "Text125";
			Text125.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text125__GetValue);
			Text125.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text125.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			// These data cells pass the ARGB color as the shadow brush instead of black. The
			// drop-shadow flag is false and the border has no sides, so the difference has no
			// visible effect.
			Text125.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text125.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text125.Font = new System.Drawing.Font("Arial", 7f);
			Text125.Indicator = null;
			Text125.Interaction = null;
			Text125.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text125.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			// Zero decimals: a value of 15320.7 in this column renders as 15.321.
			Text125.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text125.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text126 = new Stimulsoft.Report.Components.StiText();
			Text126.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.6, 0, 2, 0.6);
			Text126.Guid = "a14b260d03a6408697743a7d6914e82a";
			Text126.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text126.Name = "Text126";
			Text126.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text126__GetValue);
			Text126.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text126.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text126.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text126.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text126.Font = new System.Drawing.Font("Arial", 7f);
			Text126.Indicator = null;
			Text126.Interaction = null;
			Text126.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text126.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text126.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text126.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text127 = new Stimulsoft.Report.Components.StiText();
			Text127.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.6, 0, 2, 0.6);
			Text127.Guid = "dd39ed58eb4c4c46a9b2c0047cf85379";
			Text127.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text127.Name = "Text127";
			Text127.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text127__GetValue);
			Text127.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text127.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text127.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text127.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text127.Font = new System.Drawing.Font("Arial", 7f);
			Text127.Indicator = null;
			Text127.Interaction = null;
			Text127.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text127.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text127.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text127.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text128 = new Stimulsoft.Report.Components.StiText();
			Text128.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 0, 2, 0.6);
			Text128.Guid = "da6290838d304931995227ee1c9b1ddb";
			Text128.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text128.Name = "Text128";
			Text128.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text128__GetValue);
			Text128.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text128.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text128.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text128.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text128.Font = new System.Drawing.Font("Arial", 7f);
			Text128.Indicator = null;
			Text128.Interaction = null;
			Text128.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text128.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text128.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text128.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text129 = new Stimulsoft.Report.Components.StiText();
			Text129.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.6, 0, 2, 0.6);
			Text129.Guid = "8c507c74a085484eb02af39e9e01b5ad";
			Text129.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text129.Name = "Text129";
			// Text129 sits at 10.6, under caption Text117. Its handler Text129__GetValue feeds the
			// matching FooterBand3 column in position only; the two are not linked by anything in
			// this method.
			Text129.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text129__GetValue);
			Text129.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text129.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text129.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text129.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text129.Font = new System.Drawing.Font("Arial", 7f);
			Text129.Indicator = null;
			Text129.Interaction = null;
			Text129.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text129.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text129.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text129.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text130 = new Stimulsoft.Report.Components.StiText();
			Text130.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6, 0, 2, 0.6);
			Text130.Guid = "681a26ff500c41ec9738d583698ce43f";
			Text130.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text130.Name = "Text130";
			Text130.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text130__GetValue);
			Text130.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text130.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text130.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text130.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text130.Font = new System.Drawing.Font("Arial", 7f);
			Text130.Indicator = null;
			Text130.Interaction = null;
			Text130.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text130.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text130.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text130.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text131 = new Stimulsoft.Report.Components.StiText();
			Text131.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.6, 0, 2, 0.6);
			Text131.Guid = "2910066bc4704be5a2800242342882cf";
			Text131.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text131.Name = "Text131";
			Text131.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text131__GetValue);
			Text131.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text131.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text131.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text131.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text131.Font = new System.Drawing.Font("Arial", 7f);
			Text131.Indicator = null;
			Text131.Interaction = null;
			Text131.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text131.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text131.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text131.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text132 = new Stimulsoft.Report.Components.StiText();
			Text132.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6, 0, 2, 0.6);
			Text132.Guid = "254f4c6ae93d4a248dab6a84ca6a1677";
			Text132.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text132.Name = "Text132";
			Text132.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text132__GetValue);
			Text132.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text132.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text132.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text132.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text132.Font = new System.Drawing.Font("Arial", 7f);
			Text132.Indicator = null;
			Text132.Interaction = null;
			Text132.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text132.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text132.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text132.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text133 = new Stimulsoft.Report.Components.StiText();
			Text133.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(18.6, 0, 2, 0.6);
			Text133.Guid = "3b4592cc030f481e9bb2d7e0da2d8feb";
			Text133.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text133.Name = "Text133";
			// Text133 at 18.6 lines up with caption Text121 and with the footer cell occupying
			// 18.6 in FooterBand3.
			Text133.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text133__GetValue);
			Text133.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text133.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text133.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text133.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text133.Font = new System.Drawing.Font("Arial", 7f);
			Text133.Indicator = null;
			Text133.Interaction = null;
			Text133.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text133.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text133.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text133.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text134 = new Stimulsoft.Report.Components.StiText();
			Text134.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(20.6, 0, 2, 0.6);
			Text134.Guid = "b45804a0c0834531be26d53977979064";
			Text134.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text134.Name = "Text134";
			Text134.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text134__GetValue);
			Text134.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text134.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text134.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text134.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text134.Font = new System.Drawing.Font("Arial", 7f);
			Text134.Indicator = null;
			Text134.Interaction = null;
			Text134.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text134.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text134.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text134.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text135 = new Stimulsoft.Report.Components.StiText();
			Text135.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22.6, 0, 2, 0.6);
			Text135.Guid = "33adfe0deac34a2a980427278f0af835";
			Text135.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text135.Name = "Text135";
			Text135.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text135__GetValue);
			Text135.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text135.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text135.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text135.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text135.Font = new System.Drawing.Font("Arial", 7f);
			Text135.Indicator = null;
			Text135.Interaction = null;
			Text135.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text135.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text135.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text135.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text136 at 24.6 is the one numeric data cell with CanGrow set. If its content needs
			// more than 0.6, it can grow while its neighbors keep their height.
			Text136 = new Stimulsoft.Report.Components.StiText();
			Text136.CanGrow = true;
			Text136.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0, 2, 0.6);
			Text136.Guid = "6d543f899bce41839f23caba8de94add";
			Text136.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text136.Name = "Text136";
			Text136.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text136__GetValue);
			Text136.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
			Text136.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text136.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89)))), false);
			Text136.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text136.Font = new System.Drawing.Font("Arial", 7f);
			Text136.Indicator = null;
			Text136.Interaction = null;
			Text136.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text136.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text136.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text136.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text137 fills the last column (26.6 to 28.6) as an Expression cell in bold 8-point.
			// No TextFormat is assigned, so it does not use the zero-decimal format of its
			// neighbors.
			Text137 = new Stimulsoft.Report.Components.StiText();
			Text137.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(26.6, 0, 2, 0.6);
			Text137.Guid = "4481453a4f994d7d9f764d6203e17135";
			Text137.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text137.Name = "Text137";
			Text137.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text137__GetValue);
			// Like Text29 in the first row, the rightmost cell here is an Expression rather than a
			// DataColumn, marking the per-row value computed in Text137__GetValue.
			Text137.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text137.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text137.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text137.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text137.Font = new System.Drawing.Font("Arial", 8f, System.Drawing.FontStyle.Bold);
			Text137.Indicator = null;
			Text137.Interaction = null;
			Text137.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text137.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text137.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// DataBand2 has no master and no relation, so it runs over its whole source rather
			// than as a detail under another band.
			DataBand2.DataRelationName = null;
			DataBand2.Interaction = null;
			DataBand2.MasterComponent = null;
			
			// FooterBand3 is 0.8 tall at y 14.4 and holds the totals row from Text138 onward, on
			// the same x grid as DataBand2's cells.
			FooterBand3 = new Stimulsoft.Report.Components.StiFooterBand();
			FooterBand3.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 14.4, 28.7, 0.8);
			FooterBand3.Guid = "7a24c7a7b72e4d11a0b65b1d25789d34";
			FooterBand3.Name = "FooterBand3";
			FooterBand3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			FooterBand3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			
			// Text138 takes the 0 to 2.6 slot under Text124. It is right-aligned 9-point bold with
			// no number format, so its handler's value is shown without number formatting from
			// this component.
			Text138 = new Stimulsoft.Report.Components.StiText();
			Text138.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 2.6, 0.6);
			Text138.Guid = "ab9ad60ccb5e4d0e99c6c1be7943cf33";
			Text138.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text138.Name = "Text138";
			Text138.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text138__GetValue);
			Text138.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text138.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text138.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text138.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text138.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
			Text138.Indicator = null;
			Text138.Interaction = null;
			Text138.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text138.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text138.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text139 to Text144 are Expression cells in 8.3-point bold at 2.6, 4.6, 6.6, 8.6,
			// 10.6 and 12.6. Each uses the zero-decimal format, so a total of 9876.6 shows as
			// 9.877.
			Text139 = new Stimulsoft.Report.Components.StiText();
			Text139.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(2.6, 0, 2, 0.6);
			Text139.Guid = "72d7bbccf0144e31971cc60779e59618";
			Text139.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text139.Name = "Text139";
			Text139.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text139__GetValue);
			Text139.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text139.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text139.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text139.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text139.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text139.Indicator = null;
			Text139.Interaction = null;
			Text139.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text139.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			// The footer totals use the same zero-decimal format as the data cells above, so a
			// column total is rounded only once, when displayed.
			Text139.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text139.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text140 = new Stimulsoft.Report.Components.StiText();
			Text140.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.6, 0, 2, 0.6);
			Text140.Guid = "152ee1b4f4f04440b3c341a77522c648";
			Text140.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text140.Name = "Text140";
			Text140.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text140__GetValue);
			Text140.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text140.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text140.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text140.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text140.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text140.Indicator = null;
			Text140.Interaction = null;
			Text140.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text140.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text140.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text140.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text141 = new Stimulsoft.Report.Components.StiText();
			Text141.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.6, 0, 2, 0.6);
			Text141.Guid = "0058c02abd2e465a928730b03b3d3e0c";
			Text141.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text141.Name = "Text141";
			Text141.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text141__GetValue);
			Text141.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text141.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text141.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text141.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text141.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text141.Indicator = null;
			Text141.Interaction = null;
			Text141.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text141.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text141.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text141.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text142 = new Stimulsoft.Report.Components.StiText();
			Text142.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 0, 2, 0.6);
			Text142.Guid = "9a25aec011fc450c9d9e50077b9b896a";
			Text142.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text142.Name = "Text142";
			// Text142__GetValue supplies the total under data cell Text128, which shares x 8.6.
			Text142.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text142__GetValue);
			Text142.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text142.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text142.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text142.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text142.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text142.Indicator = null;
			Text142.Interaction = null;
			Text142.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text142.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text142.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text142.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text143 = new Stimulsoft.Report.Components.StiText();
			Text143.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.6, 0, 2, 0.6);
			Text143.Guid = "2b6238366a89419c99d4eb229ba48050";
			Text143.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text143.Name = "Text143";
			Text143.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text143__GetValue);
			Text143.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text143.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text143.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text143.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text143.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text143.Indicator = null;
			Text143.Interaction = null;
			Text143.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text143.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text143.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text143.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			Text144 = new Stimulsoft.Report.Components.StiText();
			Text144.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.6, 0, 2, 0.6);
			Text144.Guid = "9d994a15a55e4be987ab248e69ed8310";
			Text144.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text144.Name = "Text144";
			// Text144 is the last footer cell in this method to get a handler, number format, font
			// and text options.
			Text144.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text144__GetValue);
			Text144.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text144.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
			Text144.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
			Text144.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
			Text144.Font = new System.Drawing.Font("Arial", 8.3f, System.Drawing.FontStyle.Bold);
			Text144.Indicator = null;
			Text144.Interaction = null;
			Text144.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text144.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
			Text144.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text144.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			
			// Text145 is created at 14.6, continuing the 2-unit grid. It receives its rectangle,
			// Guid, right alignment and name here, but no GetValue handler, font or format is
			// assigned to it in this method's own lines.
			Text145 = new Stimulsoft.Report.Components.StiText();
			Text145.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.6, 0, 2, 0.6);
			Text145.Guid = "ca23b4077b5741fc88a9430e5fbc5dc7";
			Text145.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text145.Name = "Text145";
			
			// InitializeComponent3 is called last, so every field assigned above is already set by
			// the time it runs.
			this.InitializeComponent3();
		}
	}
}
