/*
 * Finishes building a two-page Stimulsoft report in one method. It first completes a few component
 * properties and creates a line, a watermark, printer settings and twelve styles. It then gives
 * each band and component its page and parent, fills each band's Components list and the report's
 * Pages and Styles lists, and attaches band and report render events to handler methods of this
 * class. The last part declares the data dictionary: column sets for nine data sources, the
 * parameters of the one stored-procedure source, one SQL database entry and a Connecting handler
 * for each source.
 */
using System;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.CrossTab;
using System.Drawing;
using System.ComponentModel;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
/// <summary>
/// Sets properties on, and links together, component fields such as Text129, FooterBand1,
/// Pendientes and every TextNN that it never creates. Those fields must already hold objects when
/// this method runs, or the first access throws NullReferenceException. The method itself creates
/// only HorizontalLinePrimitive5, the Pendientes watermark, the printer settings and the styles.
/// </summary>
public void InitializeComponent4()
{
// Clearing Indicator and Interaction means Text129 shows no indicator and has no interaction
// object. In this method only Text94 and Text3 are given a non-null interaction.
Text129.Indicator = null;
Text129.Interaction = null;
// Zero margins on all four sides let the value use the text box's whole rectangle.
Text129.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
// ARGB 255,102,77,38 is an opaque dark brown. It is the same colour as the text brush of Title2,
// Data1, Data3 and Footer1, so Text129 matches those styles even though no style is applied here.
Text129.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
// Formats Text129's value as a number. The constructor's arguments give the separators, digit and
// group counts, two flags and the text for a missing value, so changing any of them changes how
// this total prints.
Text129.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1,",",2,".",3,true,true," ");
// All three flags are false, with zero rotation, no hotkey prefix and no trimming, so a value
// wider than the box is neither wrapped nor shortened.
Text129.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false,false,false,0,System.Drawing.Text.HotkeyPrefix.None,System.Drawing.StringTrimming.None);
// This is the only component this method constructs. It is configured here, and only further down
// is it linked to FooterBand1 and added to that band's list, so it has to exist before those
// steps.
this.HorizontalLinePrimitive5 = new Stimulsoft.Report.Components.StiHorizontalLinePrimitive();
// The rectangle is left 12.4, top 0.29, width 14.4, so its right end sits at 12.4 + 14.4 = 26.8 in
// the page's units. The 0.0254 height keeps it a flat rule.
HorizontalLinePrimitive5.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(12.4, 0.29, 14.4, 0.0254);
// Opaque ARGB 255,193,152,89, a light tan, is the border colour of every style except Data2. It is
// also the text colour of Title1, all four header styles and Footer2, so the rule matches the
// headings.
HorizontalLinePrimitive5.Color = System.Drawing.Color.FromArgb(255, 193, 152, 89);
HorizontalLinePrimitive5.Guid = "3721d3ccdb8343f8bd8b9cf68e2c125b";
HorizontalLinePrimitive5.Name = "HorizontalLinePrimitive5";
// Both caps use StiCapStyle.None, so nothing is drawn at either end. The size, fill and colour
// arguments only matter if a different cap style is chosen.
HorizontalLinePrimitive5.EndCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
HorizontalLinePrimitive5.Interaction = null;
HorizontalLinePrimitive5.StartCap = new Stimulsoft.Base.Drawing.StiCap(10, Stimulsoft.Base.Drawing.StiCapStyle.None, 10, true, System.Drawing.Color.Black);
// FooterBand1 is not created in this method. Only its Guid and Interaction are cleared here; its
// page and parent links come later.
this.FooterBand1.Guid = null;
this.FooterBand1.Interaction = null;
// Pendientes gets no Excel sheet value and no interaction. A margin of 0.5 on every side leaves
// the page width minus 1.0 for content.
this.Pendientes.ExcelSheetValue = null;
this.Pendientes.Interaction = null;
this.Pendientes.Margins = new Stimulsoft.Report.Components.StiMargins(0.5, 0.5, 0.5, 0.5);
// A new watermark object is built for Pendientes here and only attached further down, when
// Pendientes.Watermark is assigned, so that assignment receives a configured object.
this.Pendientes_Watermark = new Stimulsoft.Report.Components.StiWatermark();
// 100-point Arial for large text across the page. With Image set to null, the watermark can only
// show text.
this.Pendientes_Watermark.Font = new System.Drawing.Font("Arial", 100f);
this.Pendientes_Watermark.Image = null;
// An alpha of 50 out of 255 makes the black brush about 20% opaque (50 / 255 ≈ 0.196), so
// watermark text shows as a faint grey behind the content.
this.Pendientes_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(50, 0, 0, 0));
// Fresh printer settings with library defaults. A later line makes them the report's
// PrinterSettings, so this object must exist before that assignment.
this.Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
// Every style in this run sets AllowUseBorderSides to false. Applying the style can then carry its
// border colour, width and pen, but leaves each component's own choice of which sides are drawn.
this.StyleTitle1 = new Stimulsoft.Report.StiStyle();
this.StyleTitle1.AllowUseBorderSides = false;
// Descriptions stay empty. The Name set on each style is the key by which a style is looked up, so
// renaming one affects every component that refers to it.
this.StyleTitle1.Description = "";
// Title1 right-aligns and vertically centres 19-point tan Arial text on a transparent background.
this.StyleTitle1.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
this.StyleTitle1.Name = "Title1";
this.StyleTitle1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
// The border has no sides, tan colour, width 1, a solid pen and no shadow, so even where applied
// it draws no edges unless a component lists its own sides.
this.StyleTitle1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleTitle1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleTitle1.Font = new System.Drawing.Font("Arial", 19f);
this.StyleTitle1.Image = null;
this.StyleTitle1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
// Title2 is the small form of Title1: 9-point dark-brown Arial, vertically centred, with no
// horizontal alignment assigned here.
this.StyleTitle2 = new Stimulsoft.Report.StiStyle();
this.StyleTitle2.AllowUseBorderSides = false;
this.StyleTitle2.Description = "";
this.StyleTitle2.Name = "Title2";
this.StyleTitle2.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleTitle2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 102, 77, 38), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleTitle2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleTitle2.Font = new System.Drawing.Font("Arial", 9f);
this.StyleTitle2.Image = null;
this.StyleTitle2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
// Header1 matches Title1 in font, colours, border and background. It differs only in its name and
// in having no horizontal alignment set.
this.StyleHeader1 = new Stimulsoft.Report.StiStyle();
this.StyleHeader1.AllowUseBorderSides = false;
this.StyleHeader1.Description = "";
this.StyleHeader1.Name = "Header1";
this.StyleHeader1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleHeader1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleHeader1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleHeader1.Font = new System.Drawing.Font("Arial", 19f);
this.StyleHeader1.Image = null;
this.StyleHeader1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
// Header2 uses centred, bold 12-point tan text on a transparent background, with no border sides.
this.StyleHeader2 = new Stimulsoft.Report.StiStyle();
this.StyleHeader2.AllowUseBorderSides = false;
this.StyleHeader2.Description = "";
this.StyleHeader2.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
this.StyleHeader2.Name = "Header2";
this.StyleHeader2.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleHeader2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleHeader2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleHeader2.Font = new System.Drawing.Font("Arial", 12f, System.Drawing.FontStyle.Bold);
this.StyleHeader2.Image = null;
this.StyleHeader2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
// Header3 is the only style that explicitly switches on use of horizontal and vertical alignment.
// It is also the only header with a filled background, cream 242,234,221, and its border lists all
// four sides.
this.StyleHeader3 = new Stimulsoft.Report.StiStyle();
this.StyleHeader3.AllowUseBorderSides = false;
this.StyleHeader3.AllowUseHorAlignment = true;
this.StyleHeader3.AllowUseVertAlignment = true;
this.StyleHeader3.Description = "";
this.StyleHeader3.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
this.StyleHeader3.Name = "Header3";
this.StyleHeader3.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleHeader3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleHeader3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 242, 234, 221));
this.StyleHeader3.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
this.StyleHeader3.Image = null;
this.StyleHeader3.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
// Header4 copies Header3's centring, font, colours and four-sided border. It differs in its
// transparent background and in not setting the two alignment flags.
this.StyleHeader4 = new Stimulsoft.Report.StiStyle();
this.StyleHeader4.AllowUseBorderSides = false;
this.StyleHeader4.Description = "";
this.StyleHeader4.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
this.StyleHeader4.Name = "Header4";
this.StyleHeader4.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleHeader4.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleHeader4.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleHeader4.Font = new System.Drawing.Font("Arial", 9f, System.Drawing.FontStyle.Bold);
this.StyleHeader4.Image = null;
this.StyleHeader4.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
// Data1 uses plain 9-point dark-brown Arial on a transparent background, vertically centred.
this.StyleData1 = new Stimulsoft.Report.StiStyle();
this.StyleData1.AllowUseBorderSides = false;
this.StyleData1.Description = "";
this.StyleData1.Name = "Data1";
this.StyleData1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleData1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleData1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleData1.Font = new System.Drawing.Font("Arial", 9f);
this.StyleData1.Image = null;
this.StyleData1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
// Data2 switches off border formatting, border sides, font, text brush and text options. Its
// Border, Font and TextBrush below are therefore stored but not applied, and the pale 240,237,232
// brush is the main visible effect of this style.
this.StyleData2 = new Stimulsoft.Report.StiStyle();
this.StyleData2.AllowUseBorderFormatting = false;
this.StyleData2.AllowUseBorderSides = false;
this.StyleData2.AllowUseFont = false;
this.StyleData2.AllowUseTextBrush = false;
this.StyleData2.AllowUseTextOptions = false;
this.StyleData2.Description = "";
this.StyleData2.Name = "Data2";
this.StyleData2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleData2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 240, 237, 232));
this.StyleData2.Font = new System.Drawing.Font("Arial", 9f);
this.StyleData2.Image = null;
this.StyleData2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
// Data3 combines Data1's 9-point dark-brown text and vertical centring with Data2's pale
// 240,237,232 background. Unlike Data2, it leaves font, text brush and border formatting in use.
this.StyleData3 = new Stimulsoft.Report.StiStyle();
this.StyleData3.AllowUseBorderSides = false;
this.StyleData3.Description = "";
this.StyleData3.Name = "Data3";
this.StyleData3.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleData3.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleData3.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 240, 237, 232));
this.StyleData3.Font = new System.Drawing.Font("Arial", 9f);
this.StyleData3.Image = null;
this.StyleData3.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
// Footer1 is the only style whose border lists just the top side. Because AllowUseBorderSides is
// false, that top-only choice is not pushed onto components; only its colour and width are.
this.StyleFooter1 = new Stimulsoft.Report.StiStyle();
this.StyleFooter1.AllowUseBorderSides = false;
this.StyleFooter1.Description = "";
this.StyleFooter1.Name = "Footer1";
this.StyleFooter1.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleFooter1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.Top, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleFooter1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
// 8.25-point regular Arial measured in points, with character set 0 passed as the last Font
// argument.
this.StyleFooter1.Font = new System.Drawing.Font("Arial", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
this.StyleFooter1.Image = null;
this.StyleFooter1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 102, 77, 38));
// Footer2 has the same bold 12-point tan font as Header2 but is right-aligned instead of centred.
this.StyleFooter2 = new Stimulsoft.Report.StiStyle();
this.StyleFooter2.AllowUseBorderSides = false;
this.StyleFooter2.Description = "";
this.StyleFooter2.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Right;
this.StyleFooter2.Name = "Footer2";
this.StyleFooter2.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
this.StyleFooter2.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.FromArgb(255, 193, 152, 89), 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
this.StyleFooter2.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
this.StyleFooter2.Font = new System.Drawing.Font("Arial", 12f, System.Drawing.FontStyle.Bold);
this.StyleFooter2.Image = null;
this.StyleFooter2.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(255, 193, 152, 89));
// The cross-tab style holds only a base colour, the same cream 242,234,221 used by Header3. Its
// type is StiCrossTabStyle rather than StiStyle, which is why the Styles list below is built from
// StiBaseStyle.
this.StyleCrossTab = new Stimulsoft.Report.StiCrossTabStyle();
this.StyleCrossTab.Color = System.Drawing.Color.FromArgb(255, 242, 234, 221);
this.StyleCrossTab.Description = "";
this.StyleCrossTab.Name = "CrossTab";
//
// Report
//
this.PrinterSettings = this.Report_PrinterSettings;
//
// Emitidos
//
this.Emitidos.Report = this;
// Emitidos takes its watermark from the Emitidos_Watermark field. That field must hold the
// intended object by this line, because reassigning the field later does not change the page's
// watermark.
this.Emitidos.Watermark = this.Emitidos_Watermark;
//
// PageFooterBand1
//
this.PageFooterBand1.Page = this.Emitidos;
// Each component on Emitidos gets two links. Page is the page it prints on; Parent is its direct
// container. Bands use the page as Parent, while text boxes and lines use their band, and these
// links must agree with the Components lists filled later in this method.
this.PageFooterBand1.Parent = this.Emitidos;
//
// Text50
//
this.Text50.Page = this.Emitidos;
// Text50 and Text58 belong to PageFooterBand1, so they are printed in the footer area of each
// Emitidos page.
this.Text50.Parent = this.PageFooterBand1;
//
// Text58
//
this.Text58.Page = this.Emitidos;
this.Text58.Parent = this.PageFooterBand1;
//
// ReportTitleBand1
//
this.ReportTitleBand1.Page = this.Emitidos;
// ReportTitleBand1 is the Emitidos title band. The twenty text boxes linked to it below are the
// same twenty later placed in its Components list.
this.ReportTitleBand1.Parent = this.Emitidos;
//
// Text59
//
this.Text59.Page = this.Emitidos;
this.Text59.Parent = this.ReportTitleBand1;
//
// Text60
//
this.Text60.Page = this.Emitidos;
this.Text60.Parent = this.ReportTitleBand1;
//
// Text61
//
this.Text61.Page = this.Emitidos;
this.Text61.Parent = this.ReportTitleBand1;
//
// Text62
//
this.Text62.Page = this.Emitidos;
this.Text62.Parent = this.ReportTitleBand1;
//
// Text63
//
this.Text63.Page = this.Emitidos;
this.Text63.Parent = this.ReportTitleBand1;
//
// Text65
//
this.Text65.Page = this.Emitidos;
this.Text65.Parent = this.ReportTitleBand1;
//
// Text66
//
this.Text66.Page = this.Emitidos;
this.Text66.Parent = this.ReportTitleBand1;
//
// Text67
//
this.Text67.Page = this.Emitidos;
this.Text67.Parent = this.ReportTitleBand1;
//
// Text68
//
this.Text68.Page = this.Emitidos;
this.Text68.Parent = this.ReportTitleBand1;
//
// Text52
//
this.Text52.Page = this.Emitidos;
this.Text52.Parent = this.ReportTitleBand1;
//
// Text54
//
this.Text54.Page = this.Emitidos;
this.Text54.Parent = this.ReportTitleBand1;
//
// Text55
//
this.Text55.Page = this.Emitidos;
this.Text55.Parent = this.ReportTitleBand1;
//
// Text56
//
this.Text56.Page = this.Emitidos;
this.Text56.Parent = this.ReportTitleBand1;
//
// Text57
//
this.Text57.Page = this.Emitidos;
this.Text57.Parent = this.ReportTitleBand1;
//
// Text72
//
this.Text72.Page = this.Emitidos;
this.Text72.Parent = this.ReportTitleBand1;
//
// Text73
//
this.Text73.Page = this.Emitidos;
this.Text73.Parent = this.ReportTitleBand1;
//
// Text80
//
this.Text80.Page = this.Emitidos;
this.Text80.Parent = this.ReportTitleBand1;
//
// Text83
//
this.Text83.Page = this.Emitidos;
this.Text83.Parent = this.ReportTitleBand1;
//
// Text100
//
this.Text100.Page = this.Emitidos;
this.Text100.Parent = this.ReportTitleBand1;
//
// Text101
//
this.Text101.Page = this.Emitidos;
this.Text101.Parent = this.ReportTitleBand1;
//
// GroupHeaderBand3
//
this.GroupHeaderBand3.Page = this.Emitidos;
// GroupHeaderBand3 and GroupHeaderBand7 both have the page as Parent. Which one groups inside the
// other comes from their order in the Emitidos Components list, not from Parent.
this.GroupHeaderBand3.Parent = this.Emitidos;
//
// Text70
//
this.Text70.Page = this.Emitidos;
this.Text70.Parent = this.GroupHeaderBand3;
//
// Text71
//
this.Text71.Page = this.Emitidos;
this.Text71.Parent = this.GroupHeaderBand3;
//
// GroupHeaderBand7
//
this.GroupHeaderBand7.Page = this.Emitidos;
// GroupHeaderBand7 holds sixteen text boxes and receives BeginRender and EndRender handlers at the
// end of the method, but no Rendering handler.
this.GroupHeaderBand7.Parent = this.Emitidos;
//
// Text86
//
this.Text86.Page = this.Emitidos;
this.Text86.Parent = this.GroupHeaderBand7;
//
// Text116
//
this.Text116.Page = this.Emitidos;
this.Text116.Parent = this.GroupHeaderBand7;
//
// Text74
//
this.Text74.Page = this.Emitidos;
this.Text74.Parent = this.GroupHeaderBand7;
//
// Text76
//
this.Text76.Page = this.Emitidos;
this.Text76.Parent = this.GroupHeaderBand7;
//
// Text77
//
this.Text77.Page = this.Emitidos;
this.Text77.Parent = this.GroupHeaderBand7;
//
// Text78
//
this.Text78.Page = this.Emitidos;
this.Text78.Parent = this.GroupHeaderBand7;
//
// Text79
//
this.Text79.Page = this.Emitidos;
this.Text79.Parent = this.GroupHeaderBand7;
//
// Text81
//
this.Text81.Page = this.Emitidos;
this.Text81.Parent = this.GroupHeaderBand7;
//
// Text82
//
this.Text82.Page = this.Emitidos;
this.Text82.Parent = this.GroupHeaderBand7;
//
// Text75
//
this.Text75.Page = this.Emitidos;
this.Text75.Parent = this.GroupHeaderBand7;
//
// Text84
//
this.Text84.Page = this.Emitidos;
this.Text84.Parent = this.GroupHeaderBand7;
//
// Text89
//
this.Text89.Page = this.Emitidos;
this.Text89.Parent = this.GroupHeaderBand7;
//
// Text95
//
this.Text95.Page = this.Emitidos;
this.Text95.Parent = this.GroupHeaderBand7;
//
// Text96
//
this.Text96.Page = this.Emitidos;
this.Text96.Parent = this.GroupHeaderBand7;
//
// Text131
//
this.Text131.Page = this.Emitidos;
this.Text131.Parent = this.GroupHeaderBand7;
//
// Text133
//
this.Text133.Page = this.Emitidos;
this.Text133.Parent = this.GroupHeaderBand7;
//
// DataBand1
//
this.DataBand1.Page = this.Emitidos;
// DataBand1 is the Emitidos detail band. It is the only Emitidos band with all three render events
// hooked: BeginRender, EndRender and Rendering.
this.DataBand1.Parent = this.Emitidos;
//
// Text97
//
this.Text97.Page = this.Emitidos;
this.Text97.Parent = this.DataBand1;
//
// Text94
//
this.Text94.Interaction = this.Text94_Interaction;
this.Text94.Page = this.Emitidos;
this.Text94.Parent = this.DataBand1;
//
// Text102
//
this.Text102.Page = this.Emitidos;
this.Text102.Parent = this.DataBand1;
//
// Text103
//
this.Text103.Page = this.Emitidos;
this.Text103.Parent = this.DataBand1;
//
// Text104
//
this.Text104.Page = this.Emitidos;
this.Text104.Parent = this.DataBand1;
//
// Text107
//
this.Text107.Page = this.Emitidos;
this.Text107.Parent = this.DataBand1;
//
// Text108
//
this.Text108.Page = this.Emitidos;
this.Text108.Parent = this.DataBand1;
//
// Text109
//
this.Text109.Page = this.Emitidos;
this.Text109.Parent = this.DataBand1;
//
// Text110
//
this.Text110.Page = this.Emitidos;
this.Text110.Parent = this.DataBand1;
//
// Text111
//
this.Text111.Page = this.Emitidos;
this.Text111.Parent = this.DataBand1;
//
// Text112
//
this.Text112.Page = this.Emitidos;
this.Text112.Parent = this.DataBand1;
//
// Text113
//
this.Text113.Page = this.Emitidos;
this.Text113.Parent = this.DataBand1;
//
// Text114
//
this.Text114.Page = this.Emitidos;
this.Text114.Parent = this.DataBand1;
//
// Text115
//
this.Text115.Page = this.Emitidos;
this.Text115.Parent = this.DataBand1;
//
// Text134
//
this.Text134.Page = this.Emitidos;
this.Text134.Parent = this.DataBand1;
//
// Text135
//
this.Text135.Page = this.Emitidos;
this.Text135.Parent = this.DataBand1;
//
// GroupFooterBand5
//
this.GroupFooterBand5.Page = this.Emitidos;
// GroupFooterBand5 holds five text boxes and HorizontalLinePrimitive2. Text117, Text118, Text136
// and Text137 have Sum objects in AggregateFunctions; Text119 does not.
this.GroupFooterBand5.Parent = this.Emitidos;
//
// Text117
//
this.Text117.Page = this.Emitidos;
this.Text117.Parent = this.GroupFooterBand5;
//
// Text118
//
this.Text118.Page = this.Emitidos;
this.Text118.Parent = this.GroupFooterBand5;
//
// Text119
//
this.Text119.Page = this.Emitidos;
this.Text119.Parent = this.GroupFooterBand5;
//
// Text136
//
this.Text136.Page = this.Emitidos;
this.Text136.Parent = this.GroupFooterBand5;
//
// Text137
//
this.Text137.Page = this.Emitidos;
this.Text137.Parent = this.GroupFooterBand5;
//
// HorizontalLinePrimitive2
//
this.HorizontalLinePrimitive2.Page = this.Emitidos;
this.HorizontalLinePrimitive2.Parent = this.GroupFooterBand5;
//
// FooterBand2
//
this.FooterBand2.Page = this.Emitidos;
// FooterBand2 holds five text boxes and HorizontalLinePrimitive3. Text98, Text99, Text138 and
// Text139 have registered sums, and Text91 is the only one without.
this.FooterBand2.Parent = this.Emitidos;
//
// Text91
//
this.Text91.Page = this.Emitidos;
this.Text91.Parent = this.FooterBand2;
//
// Text98
//
this.Text98.Page = this.Emitidos;
this.Text98.Parent = this.FooterBand2;
//
// Text99
//
this.Text99.Page = this.Emitidos;
this.Text99.Parent = this.FooterBand2;
//
// Text138
//
this.Text138.Page = this.Emitidos;
this.Text138.Parent = this.FooterBand2;
//
// Text139
//
this.Text139.Page = this.Emitidos;
this.Text139.Parent = this.FooterBand2;
//
// HorizontalLinePrimitive3
//
this.HorizontalLinePrimitive3.Page = this.Emitidos;
this.HorizontalLinePrimitive3.Parent = this.FooterBand2;
//
// Pendientes
//
this.Pendientes.Report = this;
// Pendientes is wired band for band like Emitidos. Its watermark is the object created and
// configured at the top of this method.
this.Pendientes.Watermark = this.Pendientes_Watermark;
//
// PageFooterBand2
//
this.PageFooterBand2.Page = this.Pendientes;
// PageFooterBand2 is the Pendientes page footer and holds Text39 and Text49.
this.PageFooterBand2.Parent = this.Pendientes;
//
// Text39
//
this.Text39.Page = this.Pendientes;
this.Text39.Parent = this.PageFooterBand2;
//
// Text49
//
this.Text49.Page = this.Pendientes;
this.Text49.Parent = this.PageFooterBand2;
//
// ReportTitleBand2
//
this.ReportTitleBand2.Page = this.Pendientes;
// ReportTitleBand2 carries twenty text boxes, the same count as ReportTitleBand1 on Emitidos.
this.ReportTitleBand2.Parent = this.Pendientes;
//
// Text1
//
this.Text1.Page = this.Pendientes;
this.Text1.Parent = this.ReportTitleBand2;
//
// Text22
//
this.Text22.Page = this.Pendientes;
this.Text22.Parent = this.ReportTitleBand2;
//
// Text23
//
this.Text23.Page = this.Pendientes;
this.Text23.Parent = this.ReportTitleBand2;
//
// Text36
//
this.Text36.Page = this.Pendientes;
this.Text36.Parent = this.ReportTitleBand2;
//
// Text38
//
this.Text38.Page = this.Pendientes;
this.Text38.Parent = this.ReportTitleBand2;
//
// Text40
//
this.Text40.Page = this.Pendientes;
this.Text40.Parent = this.ReportTitleBand2;
//
// Text42
//
this.Text42.Page = this.Pendientes;
this.Text42.Parent = this.ReportTitleBand2;
//
// Text18
//
this.Text18.Page = this.Pendientes;
this.Text18.Parent = this.ReportTitleBand2;
//
// Text37
//
this.Text37.Page = this.Pendientes;
this.Text37.Parent = this.ReportTitleBand2;
//
// Text5
//
this.Text5.Page = this.Pendientes;
this.Text5.Parent = this.ReportTitleBand2;
//
// Text127
//
this.Text127.Page = this.Pendientes;
this.Text127.Parent = this.ReportTitleBand2;
//
// Text128
//
this.Text128.Page = this.Pendientes;
this.Text128.Parent = this.ReportTitleBand2;
//
// Text8
//
this.Text8.Page = this.Pendientes;
this.Text8.Parent = this.ReportTitleBand2;
//
// Text17
//
this.Text17.Page = this.Pendientes;
this.Text17.Parent = this.ReportTitleBand2;
//
// Text21
//
this.Text21.Page = this.Pendientes;
this.Text21.Parent = this.ReportTitleBand2;
//
// Text27
//
this.Text27.Page = this.Pendientes;
this.Text27.Parent = this.ReportTitleBand2;
//
// Text28
//
this.Text28.Page = this.Pendientes;
this.Text28.Parent = this.ReportTitleBand2;
//
// Text30
//
this.Text30.Page = this.Pendientes;
this.Text30.Parent = this.ReportTitleBand2;
//
// Text45
//
this.Text45.Page = this.Pendientes;
this.Text45.Parent = this.ReportTitleBand2;
//
// Text35
//
this.Text35.Page = this.Pendientes;
this.Text35.Parent = this.ReportTitleBand2;
//
// GroupHeaderBand2
//
this.GroupHeaderBand2.Page = this.Pendientes;
// GroupHeaderBand2 holds only Text51 and Text53 and gets a Rendering handler but no begin or end
// handler.
this.GroupHeaderBand2.Parent = this.Pendientes;
//
// Text51
//
this.Text51.Page = this.Pendientes;
this.Text51.Parent = this.GroupHeaderBand2;
//
// Text53
//
this.Text53.Page = this.Pendientes;
this.Text53.Parent = this.GroupHeaderBand2;
//
// GroupHeaderBand8
//
this.GroupHeaderBand8.Page = this.Pendientes;
// GroupHeaderBand8 holds nineteen text boxes and is the one group header with all three render
// events hooked.
this.GroupHeaderBand8.Parent = this.Pendientes;
//
// Text125
//
this.Text125.Page = this.Pendientes;
this.Text125.Parent = this.GroupHeaderBand8;
//
// Text126
//
this.Text126.Page = this.Pendientes;
this.Text126.Parent = this.GroupHeaderBand8;
//
// Text10
//
this.Text10.Page = this.Pendientes;
this.Text10.Parent = this.GroupHeaderBand8;
//
// Text12
//
this.Text12.Page = this.Pendientes;
this.Text12.Parent = this.GroupHeaderBand8;
//
// Text7
//
this.Text7.Page = this.Pendientes;
this.Text7.Parent = this.GroupHeaderBand8;
//
// Text13
//
this.Text13.Page = this.Pendientes;
this.Text13.Parent = this.GroupHeaderBand8;
//
// Text4
//
this.Text4.Page = this.Pendientes;
this.Text4.Parent = this.GroupHeaderBand8;
//
// Text9
//
this.Text9.Page = this.Pendientes;
this.Text9.Parent = this.GroupHeaderBand8;
//
// Text19
//
this.Text19.Page = this.Pendientes;
this.Text19.Parent = this.GroupHeaderBand8;
//
// Text20
//
this.Text20.Page = this.Pendientes;
this.Text20.Parent = this.GroupHeaderBand8;
//
// Text2
//
this.Text2.Page = this.Pendientes;
this.Text2.Parent = this.GroupHeaderBand8;
//
// Text47
//
this.Text47.Page = this.Pendientes;
this.Text47.Parent = this.GroupHeaderBand8;
//
// Text41
//
this.Text41.Page = this.Pendientes;
this.Text41.Parent = this.GroupHeaderBand8;
//
// Text85
//
this.Text85.Page = this.Pendientes;
this.Text85.Parent = this.GroupHeaderBand8;
//
// Text88
//
this.Text88.Page = this.Pendientes;
this.Text88.Parent = this.GroupHeaderBand8;
//
// Text90
//
this.Text90.Page = this.Pendientes;
this.Text90.Parent = this.GroupHeaderBand8;
//
// Text69
//
this.Text69.Page = this.Pendientes;
this.Text69.Parent = this.GroupHeaderBand8;
//
// Text132
//
this.Text132.Page = this.Pendientes;
this.Text132.Parent = this.GroupHeaderBand8;
//
// Text140
//
this.Text140.Page = this.Pendientes;
this.Text140.Parent = this.GroupHeaderBand8;
//
// Datasp_invTrazaOC_PE
//
this.Datasp_invTrazaOC_PE.Page = this.Pendientes;
// Datasp_invTrazaOC_PE is the Pendientes detail band, the counterpart of DataBand1. It has
// eighteen children and all three render events hooked.
this.Datasp_invTrazaOC_PE.Parent = this.Pendientes;
//
// Text44
//
this.Text44.Page = this.Pendientes;
this.Text44.Parent = this.Datasp_invTrazaOC_PE;
//
// Text3
//
this.Text3.Interaction = this.Text3_Interaction;
// Text3 is the only Pendientes component given an interaction object. As with Text94, the
// Text3_Interaction field must be set before this line.
this.Text3.Page = this.Pendientes;
this.Text3.Parent = this.Datasp_invTrazaOC_PE;
//
// Text29
//
this.Text29.Page = this.Pendientes;
this.Text29.Parent = this.Datasp_invTrazaOC_PE;
//
// Text25
//
this.Text25.Page = this.Pendientes;
this.Text25.Parent = this.Datasp_invTrazaOC_PE;
//
// Text6
//
this.Text6.Page = this.Pendientes;
this.Text6.Parent = this.Datasp_invTrazaOC_PE;
//
// Text11
//
this.Text11.Page = this.Pendientes;
this.Text11.Parent = this.Datasp_invTrazaOC_PE;
//
// Text15
//
this.Text15.Page = this.Pendientes;
this.Text15.Parent = this.Datasp_invTrazaOC_PE;
//
// Text16
//
this.Text16.Page = this.Pendientes;
this.Text16.Parent = this.Datasp_invTrazaOC_PE;
//
// Text24
//
this.Text24.Page = this.Pendientes;
this.Text24.Parent = this.Datasp_invTrazaOC_PE;
//
// Text26
//
this.Text26.Page = this.Pendientes;
this.Text26.Parent = this.Datasp_invTrazaOC_PE;
//
// Text43
//
this.Text43.Page = this.Pendientes;
this.Text43.Parent = this.Datasp_invTrazaOC_PE;
//
// Text48
//
this.Text48.Page = this.Pendientes;
this.Text48.Parent = this.Datasp_invTrazaOC_PE;
//
// Text92
//
this.Text92.Page = this.Pendientes;
this.Text92.Parent = this.Datasp_invTrazaOC_PE;
//
// Text93
//
this.Text93.Page = this.Pendientes;
this.Text93.Parent = this.Datasp_invTrazaOC_PE;
//
// Text64
//
this.Text64.Page = this.Pendientes;
this.Text64.Parent = this.Datasp_invTrazaOC_PE;
//
// Text130
//
this.Text130.Page = this.Pendientes;
this.Text130.Parent = this.Datasp_invTrazaOC_PE;
//
// Text14
//
this.Text14.Page = this.Pendientes;
this.Text14.Parent = this.Datasp_invTrazaOC_PE;
//
// Text141
//
this.Text141.Page = this.Pendientes;
this.Text141.Parent = this.Datasp_invTrazaOC_PE;
//
// GroupFooterBand6
//
this.GroupFooterBand6.Page = this.Pendientes;
// GroupFooterBand6 holds seven text boxes and HorizontalLinePrimitive4. Text124 is the only one of
// the seven without a Sum in AggregateFunctions.
this.GroupFooterBand6.Parent = this.Pendientes;
//
// Text120
//
this.Text120.Page = this.Pendientes;
this.Text120.Parent = this.GroupFooterBand6;
//
// Text121
//
this.Text121.Page = this.Pendientes;
this.Text121.Parent = this.GroupFooterBand6;
//
// Text122
//
this.Text122.Page = this.Pendientes;
this.Text122.Parent = this.GroupFooterBand6;
//
// Text123
//
this.Text123.Page = this.Pendientes;
this.Text123.Parent = this.GroupFooterBand6;
//
// Text124
//
this.Text124.Page = this.Pendientes;
this.Text124.Parent = this.GroupFooterBand6;
//
// Text87
//
this.Text87.Page = this.Pendientes;
this.Text87.Parent = this.GroupFooterBand6;
//
// Text105
//
this.Text105.Page = this.Pendientes;
this.Text105.Parent = this.GroupFooterBand6;
//
// HorizontalLinePrimitive4
//
this.HorizontalLinePrimitive4.Page = this.Pendientes;
this.HorizontalLinePrimitive4.Parent = this.GroupFooterBand6;
//
// FooterBand1
//
this.FooterBand1.Page = this.Pendientes;
// FooterBand1 is the Pendientes footer band. Of its seven text boxes, only Text34 has no
// registered sum.
this.FooterBand1.Parent = this.Pendientes;
//
// Text31
//
this.Text31.Page = this.Pendientes;
this.Text31.Parent = this.FooterBand1;
//
// Text32
//
this.Text32.Page = this.Pendientes;
this.Text32.Parent = this.FooterBand1;
//
// Text33
//
this.Text33.Page = this.Pendientes;
this.Text33.Parent = this.FooterBand1;
//
// Text34
//
this.Text34.Page = this.Pendientes;
this.Text34.Parent = this.FooterBand1;
//
// Text46
//
this.Text46.Page = this.Pendientes;
this.Text46.Parent = this.FooterBand1;
//
// Text106
//
this.Text106.Page = this.Pendientes;
this.Text106.Parent = this.FooterBand1;
//
// Text129
//
this.Text129.Page = this.Pendientes;
// Text129, whose format, margins and colour were set at the top of the method, goes into
// FooterBand1. Its sum is the last entry of AggregateFunctions.
this.Text129.Parent = this.FooterBand1;
//
// HorizontalLinePrimitive5
//
this.HorizontalLinePrimitive5.Page = this.Pendientes;
// HorizontalLinePrimitive5, the line built at the top of the method, is drawn inside FooterBand1.
this.HorizontalLinePrimitive5.Parent = this.FooterBand1;
// Each += adds one more delegate. If this method ran twice on the same objects, every handler
// would be attached twice and fire twice per event.
this.GroupHeaderBand7.BeginRender += new System.EventHandler(this.GroupHeaderBand7__BeginRender);
this.DataBand1.BeginRender += new System.EventHandler(this.DataBand1__BeginRender);
this.GroupHeaderBand8.BeginRender += new System.EventHandler(this.GroupHeaderBand8__BeginRender);
this.Datasp_invTrazaOC_PE.BeginRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__BeginRender);
this.GroupHeaderBand7.EndRender += new System.EventHandler(this.GroupHeaderBand7__EndRender);
this.DataBand1.EndRender += new System.EventHandler(this.DataBand1__EndRender);
this.GroupHeaderBand8.EndRender += new System.EventHandler(this.GroupHeaderBand8__EndRender);
this.Datasp_invTrazaOC_PE.EndRender += new System.EventHandler(this.Datasp_invTrazaOC_PE__EndRender);
// Rendering handlers go to GroupHeaderBand3, DataBand1, GroupHeaderBand2, GroupHeaderBand8 and
// Datasp_invTrazaOC_PE. GroupHeaderBand7 has only its begin and end handlers.
this.GroupHeaderBand3.Rendering += new System.EventHandler(this.GroupHeaderBand3__Rendering);
this.DataBand1.Rendering += new System.EventHandler(this.DataBand1__Rendering);
this.GroupHeaderBand2.Rendering += new System.EventHandler(this.GroupHeaderBand2__Rendering);
this.GroupHeaderBand8.Rendering += new System.EventHandler(this.GroupHeaderBand8__Rendering);
this.Datasp_invTrazaOC_PE.Rendering += new System.EventHandler(this.Datasp_invTrazaOC_PE__Rendering);
// This EndRender belongs to the report itself rather than a band, so it fires when rendering of
// the whole report, both pages included, ends.
this.EndRender += new System.EventHandler(this.ReportWordsToEnd__EndRender);
// Twenty Sum objects, one for each text box that carries a total. There are four for
// GroupFooterBand5, four for FooterBand2, six for GroupFooterBand6 and six for FooterBand1, so the
// report holds every aggregate it computes while rendering.
this.AggregateFunctions = new object[] 
        {
            this.Text117_Sum,
            this.Text118_Sum,
            this.Text136_Sum,
            this.Text137_Sum,
            this.Text98_Sum,
            this.Text99_Sum,
            this.Text138_Sum,
            this.Text139_Sum,
            this.Text120_Sum,
            this.Text121_Sum,
            this.Text122_Sum,
            this.Text87_Sum,
            this.Text105_Sum,
            this.Text123_Sum,
            this.Text31_Sum,
            this.Text32_Sum,
            this.Text33_Sum,
            this.Text46_Sum,
            this.Text106_Sum,
            this.Text129_Sum};
// Each band's list is cleared before AddRange, so running this code again replaces the children
// instead of appending duplicates. Each list must name exactly the components whose Parent is that
// band.
this.PageFooterBand1.Components.Clear();
this.PageFooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text50,
            this.Text58});
this.ReportTitleBand1.Components.Clear();
// These are the twenty title text boxes, in the same order as their Parent links above.
this.ReportTitleBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text59,
            this.Text60,
            this.Text61,
            this.Text62,
            this.Text63,
            this.Text65,
            this.Text66,
            this.Text67,
            this.Text68,
            this.Text52,
            this.Text54,
            this.Text55,
            this.Text56,
            this.Text57,
            this.Text72,
            this.Text73,
            this.Text80,
            this.Text83,
            this.Text100,
            this.Text101});
// GroupHeaderBand3 holds only Text70 and Text71.
this.GroupHeaderBand3.Components.Clear();
this.GroupHeaderBand3.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text70,
            this.Text71});
this.GroupHeaderBand7.Components.Clear();
// These are the sixteen GroupHeaderBand7 children, listed in the same order as their Parent links.
this.GroupHeaderBand7.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text86,
            this.Text116,
            this.Text74,
            this.Text76,
            this.Text77,
            this.Text78,
            this.Text79,
            this.Text81,
            this.Text82,
            this.Text75,
            this.Text84,
            this.Text89,
            this.Text95,
            this.Text96,
            this.Text131,
            this.Text133});
this.DataBand1.Components.Clear();
// Text94, the interactive text box, is second among DataBand1's sixteen children.
this.DataBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text97,
            this.Text94,
            this.Text102,
            this.Text103,
            this.Text104,
            this.Text107,
            this.Text108,
            this.Text109,
            this.Text110,
            this.Text111,
            this.Text112,
            this.Text113,
            this.Text114,
            this.Text115,
            this.Text134,
            this.Text135});
this.GroupFooterBand5.Components.Clear();
// The line primitive comes last, after the five text boxes of the group footer.
this.GroupFooterBand5.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text117,
            this.Text118,
            this.Text119,
            this.Text136,
            this.Text137,
            this.HorizontalLinePrimitive2});
this.FooterBand2.Components.Clear();
this.FooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text91,
            this.Text98,
            this.Text99,
            this.Text138,
            this.Text139,
            this.HorizontalLinePrimitive3});
this.Emitidos.Components.Clear();
// Band order on Emitidos is page footer, title, GroupHeaderBand3, GroupHeaderBand7, DataBand1,
// GroupFooterBand5, FooterBand2. Because GroupHeaderBand3 comes first among the headers, it is the
// outer group; swapping the two headers swaps the grouping levels.
this.Emitidos.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand1,
            this.ReportTitleBand1,
            this.GroupHeaderBand3,
            this.GroupHeaderBand7,
            this.DataBand1,
            this.GroupFooterBand5,
            this.FooterBand2});
this.PageFooterBand2.Components.Clear();
// Text39 and Text49 are the whole Pendientes page footer.
this.PageFooterBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text39,
            this.Text49});
this.ReportTitleBand2.Components.Clear();
this.ReportTitleBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text1,
            this.Text22,
            this.Text23,
            this.Text36,
            this.Text38,
            this.Text40,
            this.Text42,
            this.Text18,
            this.Text37,
            this.Text5,
            this.Text127,
            this.Text128,
            this.Text8,
            this.Text17,
            this.Text21,
            this.Text27,
            this.Text28,
            this.Text30,
            this.Text45,
            this.Text35});
this.GroupHeaderBand2.Components.Clear();
this.GroupHeaderBand2.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text51,
            this.Text53});
this.GroupHeaderBand8.Components.Clear();
// GroupHeaderBand8 gets nineteen children, one more than the data band below it.
this.GroupHeaderBand8.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text125,
            this.Text126,
            this.Text10,
            this.Text12,
            this.Text7,
            this.Text13,
            this.Text4,
            this.Text9,
            this.Text19,
            this.Text20,
            this.Text2,
            this.Text47,
            this.Text41,
            this.Text85,
            this.Text88,
            this.Text90,
            this.Text69,
            this.Text132,
            this.Text140});
this.Datasp_invTrazaOC_PE.Components.Clear();
// The Pendientes detail band gets eighteen children, Text3 with its interaction among them.
this.Datasp_invTrazaOC_PE.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text44,
            this.Text3,
            this.Text29,
            this.Text25,
            this.Text6,
            this.Text11,
            this.Text15,
            this.Text16,
            this.Text24,
            this.Text26,
            this.Text43,
            this.Text48,
            this.Text92,
            this.Text93,
            this.Text64,
            this.Text130,
            this.Text14,
            this.Text141});
// Seven text boxes, six of them summed, then HorizontalLinePrimitive4.
this.GroupFooterBand6.Components.Clear();
this.GroupFooterBand6.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text120,
            this.Text121,
            this.Text122,
            this.Text123,
            this.Text124,
            this.Text87,
            this.Text105,
            this.HorizontalLinePrimitive4});
this.FooterBand1.Components.Clear();
// Seven text boxes, then HorizontalLinePrimitive5, the line created at the start of this method.
this.FooterBand1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.Text31,
            this.Text32,
            this.Text33,
            this.Text34,
            this.Text46,
            this.Text106,
            this.Text129,
            this.HorizontalLinePrimitive5});
this.Pendientes.Components.Clear();
// Pendientes has the same seven-band layout as Emitidos. GroupHeaderBand2 is outer and
// GroupHeaderBand8 inner, followed by Datasp_invTrazaOC_PE, GroupFooterBand6 and FooterBand1.
this.Pendientes.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PageFooterBand2,
            this.ReportTitleBand2,
            this.GroupHeaderBand2,
            this.GroupHeaderBand8,
            this.Datasp_invTrazaOC_PE,
            this.GroupFooterBand6,
            this.FooterBand1});
this.Pages.Clear();
// Pages render in list order, so Emitidos output comes before Pendientes output.
this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Emitidos,
            this.Pendientes});
this.Styles.Clear();
// All twelve styles created at the top of the method are registered with the report, in creation
// order.
this.Styles.AddRange(new Stimulsoft.Report.StiBaseStyle[] {
            this.StyleTitle1,
            this.StyleTitle2,
            this.StyleHeader1,
            this.StyleHeader2,
            this.StyleHeader3,
            this.StyleHeader4,
            this.StyleData1,
            this.StyleData2,
            this.StyleData3,
            this.StyleFooter1,
            this.StyleFooter2,
            this.StyleCrossTab});
// Each StiDataColumn takes the name in the source, a name and an alias, identical here, plus the
// CLR type values are read as. sp_Registro_Sel declares thirty columns of int, string, DateTime
// and one byte[] column, imagen1.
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
// Columns are added before the source is registered in DataSources. The same add-then-register
// order repeats for every source below.
this.DataSources.Add(this.sp_Registro_Sel);
// DatosSucursal and priSucursales declare the same two columns, nomsuc and codsuc typed long, in
// opposite order.
this.DatosSucursal.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long))});
this.DataSources.Add(this.DatosSucursal);
// conCtacte types all three of its columns as string, rutcte included.
this.conCtacte.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutcte", "rutcte", "rutcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digcte", "digcte", "digcte", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomcte", "nomcte", "nomcte", typeof(string))});
this.DataSources.Add(this.conCtacte);
this.priSucursales.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsuc", "codsuc", "codsuc", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsuc", "nomsuc", "nomsuc", typeof(string))});
this.DataSources.Add(this.priSucursales);
// Twenty-seven columns. Seven are decimal (Cantidad_Solicitada, Cantidad_Despachada, Saldo,
// Precio, Total, descuento, porcdescuento) and two are DateTime (Fecha_Entrega, fecha_ingreso).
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
            new Stimulsoft.Report.Dictionary.StiDataColumn("uninegdetalle", "uninegdetalle", "uninegdetalle", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codfam", "codfam", "codfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codsub", "codsub", "codsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomfam", "nomfam", "nomfam", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomsub", "nomsub", "nomsub", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descuento", "descuento", "descuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("porcdescuento", "porcdescuento", "porcdescuento", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codalt", "codalt", "codalt", typeof(string))});
// Each parameter takes a name, a type code and a size. @fecini and @fecfin share one type code
// with size 0, and the other four share another code with size 50. The names keep the @ prefix
// that SQL Server parameter names use.
this.sp_cotDespachosPendientes.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecini", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecfin", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codfam", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codsub", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusini", 22, 50),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@codbusfin", 22, 50)});
this.DataSources.Add(this.sp_cotDespachosPendientes);
// After registration, the source is switched to stored-procedure execution. Its command then names
// a procedure, and the six parameters above are passed to it.
this.sp_cotDespachosPendientes.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
// venVendedores declares codven as long, whereas sp_cotDespachosPendientes declares its codven
// column as int.
this.venVendedores.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codven", "codven", "codven", typeof(long)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomven", "nomven", "nomven", typeof(string))});
this.DataSources.Add(this.venVendedores);
// ConAnalisis and ConUnidadNegocio share one shape: an int code column and a descripcion string.
this.ConAnalisis.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigoAnalisis", "codigoAnalisis", "codigoAnalisis", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
this.DataSources.Add(this.ConAnalisis);
this.ConUnidadNegocio.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idUniNeg", "idUniNeg", "idUniNeg", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(string))});
this.DataSources.Add(this.ConUnidadNegocio);
// datosfiltro holds two string columns, nomanalisis and nomunineg.
this.datosfiltro.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomanalisis", "nomanalisis", "nomanalisis", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nomunineg", "nomunineg", "nomunineg", typeof(string))});
this.DataSources.Add(this.datosfiltro);
// A single SQL database entry whose name and alias are the same string. Its connection string sets
// Integrated Security=False, so SQL Server login by user ID is used instead of Windows
// credentials.
this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=SalesDb;Integrated Security=False;Us" +
                        "er ID=<user>;Data Source=db-server.example,49680;Persist Security Info=False", false));
// One Connecting handler is attached per data source, nine in all. Each runs when its own source
// starts connecting, and the stored-procedure source is handled the same way as the rest.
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
