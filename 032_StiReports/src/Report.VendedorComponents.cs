/*
 * Builds part of a Stimulsoft report layout in code. It finishes configuring a data band bound to
 * sp_venMargenVentas, then creates four group footer bands and a report footer whose text boxes
 * get their values from GetValue handlers on this class. It then adjusts one page and its
 * watermark, creates a second landscape Letter page with a BeforePrint handler, and starts that
 * page's footer. Every component is a field of the partial Report class; the method assigns those
 * fields and sets their properties in a fixed order, and none of them is added to a parent's
 * component list here. DataBand5 and MargenVendedor are read without being constructed, so those
 * fields must already hold objects before this runs. The method ends by calling
 * InitializeComponent9, which continues the same sequence.
 */
#region StiGenerator Generated Code
namespace StiReports
{
	using System;
	using System.Drawing;
	using System.Drawing.Printing;
	using System.Windows.Forms;
	using Stimulsoft.Controls;
	using Stimulsoft.Base.Drawing;
	using Stimulsoft.Report;
	using Stimulsoft.Report.Dialogs;
	using Stimulsoft.Report.Components;
	
	public partial class Report : Stimulsoft.Report.StiReport
	{
		/// <summary>
		/// Runs as one link in a chain of initialisation methods: create a component, set its
		/// properties, move on to the next, and finally call InitializeComponent9. Its first
		/// statement writes to DataBand5, which is never created here. Called on an instance where
		/// that field is still null, it throws a NullReferenceException before doing anything else.
		/// Each run also creates new band, text and page objects and overwrites the fields that
		/// held the previous ones.
		/// </summary>
		public void InitializeComponent8() 
		{
			#region DataBand5
			// CanShrink lets the rendered band lose height when its content needs less than the
			// designed 0.56, so a row with little content does not leave the full gap below it.
			DataBand5.CanShrink = true;
			// RectangleD takes x, y, width and height, so the band starts at y 9.51 and ends at
			// 9.51 + 0.56 = 10.07 on the design surface. The width 26.9 is shared by every band in
			// this method and equals 27.9 less 0.5 on each side.
			DataBand5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 9.51, 26.9, 0.56);
			// Links the band to a style by name, so the name must match an entry in the report's
			// style collection for its settings to apply.
			DataBand5.ComponentStyle = @"Footer1";
			// Binds the band to the data source registered as sp_venMargenVentas, and the band
			// renders once for each row of that source. The name is compared as text, so it must
			// match the registered source exactly.
			DataBand5.DataSourceName = @"sp_venMargenVentas";
			DataBand5.Guid = @"32ccbe7ac8ff492c9a7f5b408d1b3052";
			DataBand5.Name = @"DataBand5";
			// PrintIfDetailEmpty keeps this band in the output even when a detail band that
			// depends on it has no rows to print.
			DataBand5.PrintIfDetailEmpty = true;
			// An empty sort list applies no sort, so rows come out in the order the data source
			// supplies them.
			DataBand5.Sort = new string[0];
			// Because the sides are StiBorderSides.None, no edge is drawn, and the colour, width 1
			// and solid style passed here have no visible effect unless the sides change. The same
			// applies to every border in this method that uses None. Only the label boxes with
			// StiBorderSides.Top draw a line.
			DataBand5.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			DataBand5.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// No business object, data relation or master component is set. The band is therefore
			// not filtered as a detail of another band and walks the whole data source.
			DataBand5.BusinessObjectGuid = null;
			DataBand5.DataRelationName = null;
			DataBand5.Interaction = null;
			DataBand5.MasterComponent = null;

			#endregion DataBand5
			#region GroupFooterBand9
			// GroupFooterBand9 gets only band-level settings here, and no text box is created for
			// it in this method. It starts at y 10.87, which is 0.8 below DataBand5's bottom at
			// 10.07, and ends at 11.27.
			GroupFooterBand9 = new Stimulsoft.Report.Components.StiGroupFooterBand();
			// As with DataBand5, CanShrink lets this 0.4-high footer shrink when it renders less
			// content than its designed height.
			GroupFooterBand9.CanShrink = true;
			GroupFooterBand9.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 10.87, 26.9, 0.4);
			GroupFooterBand9.Guid = @"5c94058aa05548ffb9d3f7bb9ceb41a0";
			GroupFooterBand9.Name = @"GroupFooterBand9";
			// The group footers use the RGB (183, 117, 64) for their own borders, while most
			// number boxes use (193, 152, 89). With sides set to None, neither colour shows on
			// these bands.
			GroupFooterBand9.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			GroupFooterBand9.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			GroupFooterBand9.Interaction = null;
			// GroupFooterBand10 starts at y 12.07, which is again 0.8 below the previous footer's
			// bottom at 11.27, and it is 0.8 high. Bands 10, 11 and 12 share one layout. Each has
			// a bold label box from x 8.6 to 26.8 with a top rule, then right-aligned number boxes
			// whose left edges are 11.2, 12.8, 15.2, 17, 19.8, 22 and 24.6.
			GroupFooterBand10 = new Stimulsoft.Report.Components.StiGroupFooterBand();
			GroupFooterBand10.CanShrink = true;
			GroupFooterBand10.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 12.07, 26.9, 0.8);
			GroupFooterBand10.Guid = @"62d79a57b4484eb19723b760e0f61527";
			GroupFooterBand10.Name = @"GroupFooterBand10";
			GroupFooterBand10.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			GroupFooterBand10.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// The label box starts at 8.6 and is 18.2 wide, so it ends at 26.8 and sits under
			// every number column of the row. Its top border is the only drawn edge in the band
			// and appears as one rule across the whole row. CanGrow lets it become taller than 0.4
			// when its value needs more room.
			Text268 = new Stimulsoft.Report.Components.StiText();
			Text268.CanGrow = true;
			Text268.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 0.16, 18.2, 0.4);
			Text268.Guid = @"62d2b779751942f4be774d3b945d0f15";
			Text268.Name = @"Text268";
			// The printed text comes from Text268__GetValue, a handler defined on this class,
			// which the engine calls when it renders this box. Type Expression marks the content
			// as computed rather than static. Renaming or removing the handler requires changing
			// this subscription, or the class will not compile.
			Text268.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text268__GetValue);
			Text268.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text268.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text268.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// Bold Arial 8 sets the label apart from the regular Arial 8 numbers beside it. The
			// same pairing is used in every footer band of this method.
			Text268.Font = new Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			Text268.Indicator = null;
			Text268.Interaction = null;
			Text268.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			// Text is drawn in the opaque RGB (102, 77, 38), shared by every text box in the group
			// footers. FooterBand5's boxes switch to Color.Black.
			Text268.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			// These text options are identical on every text box in this method: three false
			// flags, a 0 angle for unrotated text, no hotkey prefix processing and no string
			// trimming. With HotkeyPrefix.None an ampersand in a value prints as itself. With
			// StringTrimming.None no ellipsis or word cut is applied to long text.
			Text268.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// This column starts at 17 and is 2.8 wide, so it ends at 19.8, exactly where the next
			// column (Text270) begins. All number boxes in the row sit 0.16 down from the band's
			// top edge and are 0.4 high.
			Text269 = new Stimulsoft.Report.Components.StiText();
			Text269.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17, 0.16, 2.8, 0.4);
			Text269.Guid = @"8143ed9f57014da4a55d572f81ce4ce2";
			// Right alignment lines the numbers up on their last digit. The same column uses the
			// same x and width in footers 10, 11 and 12, so the totals of every level stack
			// vertically.
			Text269.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text269.Name = @"Text269";
			Text269.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text269__GetValue);
			Text269.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text269.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text269.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text269.Font = new Font("Arial", 8F);
			Text269.Indicator = null;
			Text269.Interaction = null;
			Text269.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text269.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			// StiNumberFormatService takes, in order: negative pattern, decimal separator, decimal
			// digits, group separator, group size, use-grouping flag, use-local-settings flag and
			// the text shown for null. Here that means ',' for decimals with 3 digits and '.'
			// between groups of 3, ignoring the machine's culture. Example: 1234567.5 prints as
			// 1.234.567,500. A null value prints as a single space.
			Text269.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text269.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Text270 = new Stimulsoft.Report.Components.StiText();
			// The column spans 19.8 to 22.0, directly after Text269 and directly before Text275.
			Text270.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0.16, 2.2, 0.4);
			Text270.Guid = @"bea026b38dff45749fbb1be7de8ee676";
			Text270.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text270.Name = @"Text270";
			Text270.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text270__GetValue);
			Text270.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text270.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text270.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text270.Font = new Font("Arial", 8F);
			Text270.Indicator = null;
			Text270.Interaction = null;
			Text270.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text270.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text270.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text270.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Text272 = new Stimulsoft.Report.Components.StiText();
			// Creation order does not follow screen order. Text272 is created after the 19.8
			// column but sits at 15.2 to 17.0, between Text274 and Text269. Position comes only
			// from ClientRectangle, so reordering these blocks does not move anything.
			Text272.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2, 0.16, 1.8, 0.4);
			Text272.Guid = @"624e5ad5f8ce467aa0143de28b01f4bd";
			Text272.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text272.Name = @"Text272";
			Text272.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text272__GetValue);
			Text272.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text272.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text272.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text272.Font = new Font("Arial", 8F);
			Text272.Indicator = null;
			Text272.Interaction = null;
			Text272.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text272.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text272.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text272.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Text273 = new Stimulsoft.Report.Components.StiText();
			// The leftmost number column spans 11.2 to 12.6, leaving a 0.2 gap before the next
			// column starts at 12.8. Every other column in the row touches its neighbours.
			Text273.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0.16, 1.4, 0.4);
			Text273.Guid = @"3935452d4b64453b91c749a4f6f3748e";
			Text273.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text273.Name = @"Text273";
			Text273.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text273__GetValue);
			Text273.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text273.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text273.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text273.Font = new Font("Arial", 8F);
			Text273.Indicator = null;
			Text273.Interaction = null;
			Text273.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text273.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			// Unlike the other columns, the decimal digits argument is 0, so this column prints
			// whole numbers with '.' grouping. Example: 1234 prints as 1.234. The 11.2 column in
			// every footer band of this method uses the same 0-digit format.
			Text273.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text273.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Text274 = new Stimulsoft.Report.Components.StiText();
			// Spans 12.8 to 15.2 and ends exactly where Text272's column begins.
			Text274.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8, 0.16, 2.4, 0.4);
			Text274.Guid = @"0126e2ad89ad449d88a8d623a1c83e5f";
			Text274.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text274.Name = @"Text274";
			Text274.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text274__GetValue);
			Text274.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text274.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text274.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text274.Font = new Font("Arial", 8F);
			Text274.Indicator = null;
			Text274.Interaction = null;
			Text274.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text274.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text274.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text274.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Text275 = new Stimulsoft.Report.Components.StiText();
			// Spans 22 to 24.6, which is where the last column (x 24.6) starts.
			Text275.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0.16, 2.6, 0.4);
			Text275.Guid = @"9bba471c180944b38c53e25ec4747492";
			Text275.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text275.Name = @"Text275";
			Text275.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text275__GetValue);
			Text275.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text275.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text275.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text275.Font = new Font("Arial", 8F);
			Text275.Indicator = null;
			Text275.Interaction = null;
			Text275.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text275.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text275.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text275.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text177 occupies the last column (24.6 to 26.8) but starts at y 0.13 rather than
			// 0.16, so its bottom edge is at 0.53. Bottom vertical alignment places its text
			// against that lower edge.
			Text177 = new Stimulsoft.Report.Components.StiText();
			Text177.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.13, 2.2, 0.4);
			Text177.Guid = @"2ec2399a0a2c4447826a7d80ace3f589";
			Text177.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text177.Name = @"Text177";
			Text177.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text177__GetValue);
			Text177.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text177.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text177.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text177.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text177.Font = new Font("Arial", 8F);
			Text177.Indicator = null;
			Text177.Interaction = null;
			Text177.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text177.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text177.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text177.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text175 covers the same column as Text177, starting 0.07 lower at y 0.2 with the
			// same size. The two rectangles overlap almost entirely, and both print whatever their
			// own GetValue handlers return.
			Text175 = new Stimulsoft.Report.Components.StiText();
			Text175.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text175.Guid = @"7a04dc69cf034b22b79900a2e98151ae";
			Text175.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text175.Name = @"Text175";
			Text175.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text175__GetValue);
			Text175.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text175.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text175.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text175.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text175.Font = new Font("Arial", 8F);
			Text175.Indicator = null;
			Text175.Interaction = null;
			Text175.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text175.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text175.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text175.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The band's Interaction is cleared only after all its text boxes are configured. The
			// position of this statement has no effect on the children, because it sets a property
			// of the band itself.
			GroupFooterBand10.Interaction = null;
			// GroupFooterBand11 starts at 13.67, which is 0.8 below GroupFooterBand10's bottom at
			// 12.87, and is 0.8 high. Its texts sit at y 0.2 instead of 0.16, and all of them keep
			// the column positions of band 10.
			GroupFooterBand11 = new Stimulsoft.Report.Components.StiGroupFooterBand();
			GroupFooterBand11.CanShrink = true;
			GroupFooterBand11.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 13.67, 26.9, 0.8);
			GroupFooterBand11.Guid = @"bd3468c318764ff28f0f2aefdc4f2ae1";
			GroupFooterBand11.Name = @"GroupFooterBand11";
			GroupFooterBand11.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			GroupFooterBand11.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// Same role as Text268 in the previous footer: a bold, growing label from 8.6 to 26.8
			// whose top border draws the rule over this footer's row. Its value comes from
			// Text276__GetValue.
			Text276 = new Stimulsoft.Report.Components.StiText();
			Text276.CanGrow = true;
			Text276.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 0.2, 18.2, 0.4);
			Text276.Guid = @"4a3cd69cedeb40c0ab6e86febe006743";
			Text276.Name = @"Text276";
			Text276.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text276__GetValue);
			Text276.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text276.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text276.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text276.Font = new Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			Text276.Indicator = null;
			Text276.Interaction = null;
			Text276.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text276.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text276.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 17 to 19.8 column for this footer. It uses the same three-decimal format as its
			// counterpart Text269, so values line up on the comma.
			Text277 = new Stimulsoft.Report.Components.StiText();
			Text277.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17, 0.2, 2.8, 0.4);
			Text277.Guid = @"fb3b544d745d46fe9a06a01d2ad919df";
			Text277.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text277.Name = @"Text277";
			Text277.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text277__GetValue);
			Text277.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text277.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text277.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text277.Font = new Font("Arial", 8F);
			Text277.Indicator = null;
			Text277.Interaction = null;
			Text277.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text277.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text277.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text277.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 19.8 to 22 column, matching Text270 in band 10 in position, width and format.
			Text278 = new Stimulsoft.Report.Components.StiText();
			Text278.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0.2, 2.2, 0.4);
			Text278.Guid = @"c354ff68ba52454091ae4c2c77ffbcb5";
			Text278.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text278.Name = @"Text278";
			Text278.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text278__GetValue);
			Text278.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text278.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text278.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text278.Font = new Font("Arial", 8F);
			Text278.Indicator = null;
			Text278.Interaction = null;
			Text278.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text278.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text278.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text278.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 15.2 to 17 column, matching Text272 in band 10.
			Text280 = new Stimulsoft.Report.Components.StiText();
			Text280.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2, 0.2, 1.8, 0.4);
			Text280.Guid = @"10203dfbf35a4c659f4f35cdfd273c18";
			Text280.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text280.Name = @"Text280";
			Text280.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text280__GetValue);
			Text280.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text280.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text280.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text280.Font = new Font("Arial", 8F);
			Text280.Indicator = null;
			Text280.Interaction = null;
			Text280.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text280.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text280.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text280.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 11.2 column of this footer, left edge at 11.2 and 1.4 wide.
			Text281 = new Stimulsoft.Report.Components.StiText();
			Text281.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0.2, 1.4, 0.4);
			Text281.Guid = @"04e16a0193bf4b44959ca779f2457ceb";
			Text281.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text281.Name = @"Text281";
			Text281.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text281__GetValue);
			Text281.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text281.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text281.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text281.Font = new Font("Arial", 8F);
			Text281.Indicator = null;
			Text281.Interaction = null;
			Text281.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text281.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			// As in the matching column of band 10, the digits argument is 0, so this value prints
			// with no decimal part.
			Text281.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text281.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 12.8 to 15.2 column, matching Text274 in band 10.
			Text282 = new Stimulsoft.Report.Components.StiText();
			Text282.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8, 0.2, 2.4, 0.4);
			Text282.Guid = @"b80c0b52530a4901988434db750247a0";
			Text282.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text282.Name = @"Text282";
			Text282.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text282__GetValue);
			Text282.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text282.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text282.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text282.Font = new Font("Arial", 8F);
			Text282.Indicator = null;
			Text282.Interaction = null;
			Text282.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text282.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text282.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text282.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 22 to 24.6 column, matching Text275 in band 10.
			Text283 = new Stimulsoft.Report.Components.StiText();
			Text283.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0.2, 2.6, 0.4);
			Text283.Guid = @"6893ba0aad6b4a23b7f237254ada5daf";
			Text283.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text283.Name = @"Text283";
			Text283.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text283__GetValue);
			Text283.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text283.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text283.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text283.Font = new Font("Arial", 8F);
			Text283.Indicator = null;
			Text283.Interaction = null;
			Text283.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text283.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text283.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text283.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text35 fills the last column at 24.6 with width 2.2, and its text is pushed to the
			// bottom of the box.
			Text35 = new Stimulsoft.Report.Components.StiText();
			Text35.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text35.Guid = @"bd3948da746f4fe99287a4a548ea1aa2";
			Text35.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text35.Name = @"Text35";
			Text35.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text35__GetValue);
			Text35.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text35.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text35.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text35.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text35.Font = new Font("Arial", 8F);
			Text35.Indicator = null;
			Text35.Interaction = null;
			Text35.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text35.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text35.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text35.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text288 has exactly the same rectangle as Text35, so both draw in one cell. Each
			// shows its own handler's value, and if both return text it prints in the same place.
			Text288 = new Stimulsoft.Report.Components.StiText();
			Text288.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text288.Guid = @"523c1685cdcc446292d81835de18e40a";
			Text288.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text288.Name = @"Text288";
			Text288.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text288__GetValue);
			Text288.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text288.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text288.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text288.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text288.Font = new Font("Arial", 8F);
			Text288.Indicator = null;
			Text288.Interaction = null;
			Text288.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text288.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text288.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text288.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			GroupFooterBand11.Interaction = null;
			// GroupFooterBand12 starts at 15.27, which is 0.8 below GroupFooterBand11's bottom at
			// 14.47, and is 0.86 high, ending at 16.13. It repeats the layout of bands 10 and 11
			// with its own set of text boxes and GetValue handlers.
			GroupFooterBand12 = new Stimulsoft.Report.Components.StiGroupFooterBand();
			GroupFooterBand12.CanShrink = true;
			GroupFooterBand12.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 15.27, 26.9, 0.86);
			GroupFooterBand12.Guid = @"f1164758602b40a998f913ace3c86d61";
			GroupFooterBand12.Name = @"GroupFooterBand12";
			GroupFooterBand12.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			GroupFooterBand12.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// The label and top rule for this footer, built the same way as Text268 and Text276.
			// Its value comes from Text284__GetValue.
			Text284 = new Stimulsoft.Report.Components.StiText();
			Text284.CanGrow = true;
			Text284.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 0.2, 18.2, 0.4);
			Text284.Guid = @"dc3fa483d08241deb0c1a3d9b4df660a";
			Text284.Name = @"Text284";
			Text284.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text284__GetValue);
			Text284.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text284.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(183)), ((System.Byte)(117)), ((System.Byte)(64))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text284.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text284.Font = new Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			Text284.Indicator = null;
			Text284.Interaction = null;
			Text284.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text284.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text284.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 17 to 19.8 column for this footer, with the three-decimal format.
			Text293 = new Stimulsoft.Report.Components.StiText();
			Text293.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17, 0.2, 2.8, 0.4);
			Text293.Guid = @"052fb7eb1c1c41c4bc48a5d06a44da3f";
			Text293.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text293.Name = @"Text293";
			Text293.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text293__GetValue);
			Text293.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text293.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text293.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text293.Font = new Font("Arial", 8F);
			Text293.Indicator = null;
			Text293.Interaction = null;
			Text293.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text293.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text293.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text293.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 19.8 to 22 column for this footer.
			Text294 = new Stimulsoft.Report.Components.StiText();
			Text294.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0.2, 2.2, 0.4);
			Text294.Guid = @"c3fda86e8fcc4ced83373b77a8980024";
			Text294.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text294.Name = @"Text294";
			Text294.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text294__GetValue);
			Text294.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text294.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text294.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text294.Font = new Font("Arial", 8F);
			Text294.Indicator = null;
			Text294.Interaction = null;
			Text294.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text294.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text294.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text294.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 11.2 column for this footer, 1.4 wide.
			Text297 = new Stimulsoft.Report.Components.StiText();
			Text297.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0.2, 1.4, 0.4);
			Text297.Guid = @"2f9c6d04067d426389032d66be8ee883";
			Text297.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text297.Name = @"Text297";
			Text297.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text297__GetValue);
			Text297.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text297.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text297.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text297.Font = new Font("Arial", 8F);
			Text297.Indicator = null;
			Text297.Interaction = null;
			Text297.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text297.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			// The 0 in the digits position gives this column whole numbers, consistent with the
			// 11.2 column in the other footers.
			Text297.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text297.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 22 to 24.6 column for this footer, created here before the 15.2 and 12.8
			// columns. Layout depends on the rectangles, not on this order.
			Text299 = new Stimulsoft.Report.Components.StiText();
			Text299.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0.2, 2.6, 0.4);
			Text299.Guid = @"38284690f9e046369e26e7913f950355";
			Text299.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text299.Name = @"Text299";
			Text299.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text299__GetValue);
			Text299.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text299.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text299.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text299.Font = new Font("Arial", 8F);
			Text299.Indicator = null;
			Text299.Interaction = null;
			Text299.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text299.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text299.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text299.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 15.2 to 17 column for this footer.
			Text296 = new Stimulsoft.Report.Components.StiText();
			Text296.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2, 0.2, 1.8, 0.4);
			Text296.Guid = @"f7207d9527684525bbf10d697ac56552";
			Text296.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text296.Name = @"Text296";
			Text296.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text296__GetValue);
			Text296.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text296.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text296.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text296.Font = new Font("Arial", 8F);
			Text296.Indicator = null;
			Text296.Interaction = null;
			Text296.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text296.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text296.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text296.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 12.8 to 15.2 column for this footer.
			Text298 = new Stimulsoft.Report.Components.StiText();
			Text298.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8, 0.2, 2.4, 0.4);
			Text298.Guid = @"230da2d2e8264c09a9f5efd85a5d301b";
			Text298.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text298.Name = @"Text298";
			Text298.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text298__GetValue);
			Text298.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text298.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text298.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text298.Font = new Font("Arial", 8F);
			Text298.Indicator = null;
			Text298.Interaction = null;
			Text298.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text298.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text298.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text298.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text295 fills the last column at 24.6 with bottom-aligned text.
			Text295 = new Stimulsoft.Report.Components.StiText();
			Text295.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text295.Guid = @"92598ade4b73424993c9c6137205245f";
			Text295.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text295.Name = @"Text295";
			Text295.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text295__GetValue);
			Text295.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text295.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text295.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text295.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text295.Font = new Font("Arial", 8F);
			Text295.Indicator = null;
			Text295.Interaction = null;
			Text295.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text295.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text295.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text295.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text300 uses the same rectangle as Text295, so these two boxes print into one cell,
			// as Text35 and Text288 do in band 11.
			Text300 = new Stimulsoft.Report.Components.StiText();
			Text300.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text300.Guid = @"e4ab0e4c650c4364befd54ee3563e443";
			Text300.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text300.Name = @"Text300";
			Text300.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text300__GetValue);
			Text300.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text300.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text300.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text300.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text300.Font = new Font("Arial", 8F);
			Text300.Indicator = null;
			Text300.Interaction = null;
			Text300.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text300.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(102)), ((System.Byte)(77)), ((System.Byte)(38))));
			Text300.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text300.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			GroupFooterBand12.Interaction = null;

			#endregion GroupFooterBand12
			#region FooterBand5
			// FooterBand5 starts at 16.93, which is 0.8 below GroupFooterBand12's bottom at 16.13,
			// and is 1.4 high, ending at 18.33. It repeats the same column grid once more, but
			// uses black for borders and text.
			FooterBand5 = new Stimulsoft.Report.Components.StiFooterBand();
			FooterBand5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 16.93, 26.9, 1.4);
			FooterBand5.Guid = @"d127b88fd30f4aaa956d32a8f04a3cfd";
			FooterBand5.Name = @"FooterBand5";
			// PrintOn is set to OnlyLastPage, which limits the band to the report's last page.
			// PrintOnAllPages is also set to true on the same band.
			FooterBand5.PrintOn = Stimulsoft.Report.Components.StiPrintOnType.OnlyLastPage;
			FooterBand5.PrintOnAllPages = true;
			// Unlike the group footers, the border uses Color.Black. With sides set to None it
			// still draws nothing.
			FooterBand5.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			FooterBand5.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// The footer's label from 8.6 to 26.8. Its top border in Color.Black draws the rule
			// across the whole row, and CanGrow lets it grow taller when needed.
			Text303 = new Stimulsoft.Report.Components.StiText();
			Text303.CanGrow = true;
			Text303.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 0.2, 18.2, 0.4);
			Text303.Guid = @"e216fea08f044abc98b332e752cdbe21";
			Text303.Name = @"Text303";
			Text303.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text303__GetValue);
			Text303.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text303.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text303.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text303.Font = new Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			Text303.Indicator = null;
			Text303.Interaction = null;
			Text303.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			// Black text here replaces the RGB text brush of the group footers. The footer's
			// number boxes keep black through Text310, but Text311 and Text313 take the
			// group-footer border colour.
			Text303.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text303.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 17 to 19.8 column of the final footer, with the same three-decimal format as the
			// group footers.
			Text304 = new Stimulsoft.Report.Components.StiText();
			Text304.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(17, 0.2, 2.8, 0.4);
			Text304.Guid = @"c6575dede67f4f8cbbbf5f4a8066fb63";
			Text304.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text304.Name = @"Text304";
			Text304.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text304__GetValue);
			Text304.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text304.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text304.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text304.Font = new Font("Arial", 8F);
			Text304.Indicator = null;
			Text304.Interaction = null;
			Text304.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text304.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text304.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text304.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 19.8 to 22 column of the final footer.
			Text305 = new Stimulsoft.Report.Components.StiText();
			Text305.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(19.8, 0.2, 2.2, 0.4);
			Text305.Guid = @"bb0901d3aa7d466b9f97dceac97b32aa";
			Text305.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text305.Name = @"Text305";
			Text305.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text305__GetValue);
			Text305.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text305.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text305.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text305.Font = new Font("Arial", 8F);
			Text305.Indicator = null;
			Text305.Interaction = null;
			Text305.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text305.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text305.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text305.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 15.2 to 17 column of the final footer.
			Text307 = new Stimulsoft.Report.Components.StiText();
			Text307.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.2, 0.2, 1.8, 0.4);
			Text307.Guid = @"e8d9a3d552804335bd9b34fca83b627b";
			Text307.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text307.Name = @"Text307";
			Text307.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text307__GetValue);
			Text307.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text307.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text307.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text307.Font = new Font("Arial", 8F);
			Text307.Indicator = null;
			Text307.Interaction = null;
			Text307.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text307.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text307.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text307.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 11.2 column of the final footer, 1.4 wide.
			Text308 = new Stimulsoft.Report.Components.StiText();
			Text308.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(11.2, 0.2, 1.4, 0.4);
			Text308.Guid = @"15ad3b85fe6740eebb72d7c384eead06";
			Text308.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text308.Name = @"Text308";
			Text308.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text308__GetValue);
			Text308.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text308.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text308.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text308.Font = new Font("Arial", 8F);
			Text308.Indicator = null;
			Text308.Interaction = null;
			Text308.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text308.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			// The digits argument is again 0, so this column prints whole numbers at every level,
			// down to this final footer.
			Text308.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 0, ".", 3, true, false, " ");
			Text308.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 12.8 to 15.2 column of the final footer.
			Text309 = new Stimulsoft.Report.Components.StiText();
			Text309.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.8, 0.2, 2.4, 0.4);
			Text309.Guid = @"20ea7f9d4b94499385ee8bebb5546bbd";
			Text309.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text309.Name = @"Text309";
			Text309.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text309__GetValue);
			Text309.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text309.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text309.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text309.Font = new Font("Arial", 8F);
			Text309.Indicator = null;
			Text309.Interaction = null;
			Text309.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text309.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text309.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text309.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// The 22 to 24.6 column of the final footer.
			Text310 = new Stimulsoft.Report.Components.StiText();
			Text310.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(22, 0.2, 2.6, 0.4);
			Text310.Guid = @"cf9c57216e594e27b4591a4ff1c3d239";
			Text310.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text310.Name = @"Text310";
			Text310.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text310__GetValue);
			Text310.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text310.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text310.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text310.Font = new Font("Arial", 8F);
			Text310.Indicator = null;
			Text310.Interaction = null;
			Text310.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text310.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text310.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text310.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text311 fills the last column at 24.6 with bottom-aligned text.
			Text311 = new Stimulsoft.Report.Components.StiText();
			Text311.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text311.Guid = @"f615a0b55ed84105bb2c9104a3269a48";
			Text311.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text311.Name = @"Text311";
			Text311.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text311__GetValue);
			Text311.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text311.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			// This box takes its border colour (193, 152, 89) from the group footers instead of
			// black. The sides are None, so the line is not drawn either way.
			Text311.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text311.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text311.Font = new Font("Arial", 8F);
			Text311.Indicator = null;
			Text311.Interaction = null;
			Text311.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text311.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text311.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text311.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text313 shares Text311's exact rectangle, so the two print into one cell, as the
			// paired boxes in the group footers do.
			Text313 = new Stimulsoft.Report.Components.StiText();
			Text313.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.2, 2.2, 0.4);
			Text313.Guid = @"de15fd7f926b4d2b8426c52079540f73";
			Text313.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text313.Name = @"Text313";
			Text313.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text313__GetValue);
			Text313.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text313.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text313.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text313.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text313.Font = new Font("Arial", 8F);
			Text313.Indicator = null;
			Text313.Interaction = null;
			Text313.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text313.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
			Text313.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, ",", 3, ".", 3, true, false, " ");
			Text313.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			FooterBand5.Interaction = null;

			#endregion FooterBand5
			#region MargenVendedor
			// MargenVendedor is configured here without being created in this method, so the field
			// must already reference a page. If it were null, this is the first line that would
			// throw.
			MargenVendedor.ExcelSheetValue = null;
			MargenVendedor.Interaction = null;
			// The page gets a 0.5 margin on each of its four sides. On a 27.9-wide page that
			// leaves 27.9 − 0.5 − 0.5 = 26.9, the band width used throughout this method.
			MargenVendedor.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 0.5, 0.5);
			// A new watermark object is assigned to MargenVendedor_Watermark, replacing whatever
			// that field held before. No watermark text is set in this method.
			MargenVendedor_Watermark = new Stimulsoft.Report.Components.StiWatermark();
			// A 100-point Arial font makes any watermark text very large compared with the 8 and 9
			// point content.
			MargenVendedor_Watermark.Font = new Font("Arial", 100F);
			MargenVendedor_Watermark.Image = null;
			// Alpha 50 out of 255 makes the watermark black at roughly 20% opacity, so the report
			// content stays readable through it.
			MargenVendedor_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
			#endregion MargenVendedor
			#region MargenVendedorVale
			// A second page, MargenVendedorVale, is created new here, unlike MargenVendedor, which
			// was only adjusted.
			MargenVendedorVale = new Stimulsoft.Report.Components.StiPage();
			// MargenVendedorVale_Conditions is attached to BeforePrint, so it runs before this
			// page is printed. Removing or renaming it changes this subscription as well.
			MargenVendedorVale.BeforePrint += new System.EventHandler(this.MargenVendedorVale_Conditions);
			MargenVendedorVale.Guid = @"b50764ff550a46eaa7ca343eac613fba";
			MargenVendedorVale.Name = @"MargenVendedorVale";
			// Landscape orientation uses the longer side as width. That is why PageWidth is 27.9
			// and PageHeight 21.6, which match Letter paper (8.5 by 11 inches, about 21.59 by
			// 27.94 cm) turned sideways.
			MargenVendedorVale.Orientation = Stimulsoft.Report.Components.StiPageOrientation.Landscape;
			MargenVendedorVale.PageHeight = 21.6;
			MargenVendedorVale.PageWidth = 27.9;
			// PaperKind.Letter names the paper for printing. If the width and height above are
			// changed without updating it, the named paper size and the page dimensions no longer
			// agree.
			MargenVendedorVale.PaperSize = System.Drawing.Printing.PaperKind.Letter;
			// A border width of 2 is set, but with sides None no page frame is drawn.
			MargenVendedorVale.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 2, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			MargenVendedorVale.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);

			#endregion MargenVendedorVale
			#region PageFooterBand6
			// PageFooterBand6 is created here, starting at y 20 with height 0.6, so it ends at
			// 20.6 on a page 21.6 high.
			PageFooterBand6 = new Stimulsoft.Report.Components.StiPageFooterBand();
			PageFooterBand6.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 20, 26.9, 0.6);
			PageFooterBand6.Guid = @"f85297af01a541308a2238eb3b38513d";
			PageFooterBand6.Name = @"PageFooterBand6";
			PageFooterBand6.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			PageFooterBand6.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// Text53 sits in the footer's left corner, from x 0 to 1.8, 0.4 high.
			Text53 = new Stimulsoft.Report.Components.StiText();
			Text53.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 1.8, 0.4);
			Text53.Guid = @"c4b2014a520448e2967cff926668c67d";
			Text53.Name = @"Text53";
			Text53.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text53__GetValue);
			// Unlike the Expression boxes above, Text53 is typed as Totals. Its value still comes
			// from the Text53__GetValue handler.
			Text53.Type = Stimulsoft.Report.Components.StiSystemTextType.Totals;
			Text53.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text53.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			// The page footer texts use bold Arial 9, one point larger than the 8-point footer
			// rows.
			Text53.Font = new Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			Text53.Indicator = null;
			Text53.Interaction = null;
			Text53.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			// The footer text is drawn in the same RGB (193, 152, 89) that the number boxes use as
			// their border colour.
			Text53.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
			// StiTimeFormatService("T") applies the .NET "T" format, the long time pattern of the
			// culture in use. The same value can therefore print differently on machines with
			// different culture settings.
			Text53.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
			Text53.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text55 mirrors Text53 on the right side, spanning 25 to 26.8. It uses the same bold
			// font, colour and "T" time format, but its type is Expression.
			Text55 = new Stimulsoft.Report.Components.StiText();
			Text55.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(25, 0, 1.8, 0.4);
			Text55.Guid = @"bd0e9c4e8f5c47b08f9ce5f1dc2898f4";
			Text55.Name = @"Text55";
			Text55.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text55__GetValue);
			Text55.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text55.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			Text55.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
			Text55.Font = new Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			Text55.Indicator = null;
			Text55.Interaction = null;
			Text55.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
			Text55.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
			Text55.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiTimeFormatService("T");
			Text55.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			// Text57 spans 24.6 to 26.8 at y 0.1, so its rectangle overlaps Text55's (25 to 26.8,
			// y 0 to 0.4) in the right corner of the page footer. Bottom alignment places its text
			// at its lower edge, 0.5.
			Text57 = new Stimulsoft.Report.Components.StiText();
			Text57.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(24.6, 0.1, 2.2, 0.4);
			Text57.Guid = @"827cba615b734354874e0bf2ead6b120";
			Text57.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
			Text57.Name = @"Text57";
			Text57.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.Text57__GetValue);
			Text57.Type = Stimulsoft.Report.Components.StiSystemTextType.Expression;
			Text57.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
			Text57.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
			// Hands off to the next method in the chain. Because the call comes after every
			// assignment above, any property it sets on these same components replaces the value
			// set here. In this method Text57 has only its rectangle, handler, type, alignments
			// and border assigned.
			InitializeComponent9();

			#endregion PageFooterBand6
		}
	}
}
#endregion StiGenerator Generated Code
