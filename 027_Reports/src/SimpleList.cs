/*
 * Builds a printable Stimulsoft report for one document with company header data, client and
 * reference details, a table of line items, and a block of totals. Each GetValue handler writes
 * e.Value as a fixed Spanish caption, a colon, or text built from data source columns. Company
 * header text comes from sp_Registro_Sel, line-item cells from sp_venDetalle, and every other data
 * field from sp_venImpresion_Doctos_1_6. The handlers dereference the public component and data
 * source fields directly, so those fields must be assigned before any handler runs; the
 * constructor's only step is InitializeComponent. The five amount handlers pass values through
 * CheckExcelValue and their own component's TextFormat, while the other data fields are converted
 * with ToString(sender, value, true).
 */
#region using

using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Base;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Components.Table;
using Stimulsoft.Report.Print;

#endregion

namespace Reports
{
    public partial class SimpleList : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Coddoc, Grudoc and Numdoc are public long fields that a caller can set on the instance;
        /// as value types they hold 0 until something assigns them.
        /// </summary>
        public long Coddoc;
        public long Grudoc;
        public long Numdoc;
        /// <summary>
        /// RutEmpresa (int, default 0) and Rut_Empresa (string, default null) are separate fields
        /// despite the similar names, so assigning one leaves the other unchanged.
        /// </summary>
        public int RutEmpresa;
        public string Rut_Empresa;

        /// <summary>
        /// The page and component fields are public so that the GetValue handlers below, and any
        /// caller, can reach them by name; a handler that runs while one of them is still null
        /// throws NullReferenceException.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Page1;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        /// <summary>
        /// Of the page-footer texts, only Text56 to Text60 have handlers that read their own field,
        /// to use its TextFormat; the other handlers touch only e.Value and the data sources.
        /// </summary>
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Components.StiText Text37;
        public Stimulsoft.Report.Components.StiText Text36;
        public Stimulsoft.Report.Components.StiText Text33;
        public Stimulsoft.Report.Components.StiText Text56;
        public Stimulsoft.Report.Components.StiText Text57;
        public Stimulsoft.Report.Components.StiText Text58;
        public Stimulsoft.Report.Components.StiText Text59;
        public Stimulsoft.Report.Components.StiText Text60;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Components.StiText Text68;
        public Stimulsoft.Report.Components.StiText Text69;
        public Stimulsoft.Report.Components.StiText Text70;
        public Stimulsoft.Report.Components.StiText Text71;
        public Stimulsoft.Report.Components.StiText Text72;
        public Stimulsoft.Report.Components.StiText Text46;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiText Text51;
        public Stimulsoft.Report.Components.StiText Text52;
        public Stimulsoft.Report.Components.StiText Text53;
        public Stimulsoft.Report.Components.StiText Text55;
        public Stimulsoft.Report.Components.StiText Text61;
        public Stimulsoft.Report.Components.StiText Text62;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Components.StiText Text64;
        public Stimulsoft.Report.Components.StiText Text65;
        public Stimulsoft.Report.Components.StiText Text67;
        public Stimulsoft.Report.Components.StiText Text73;
        public Stimulsoft.Report.Components.StiText Text74;
        public Stimulsoft.Report.Components.StiText Text75;
        public Stimulsoft.Report.Components.StiText Text76;
        public Stimulsoft.Report.Components.StiText Text77;
        public Stimulsoft.Report.Components.StiText Text78;
        public Stimulsoft.Report.Components.StiText Text79;
        public Stimulsoft.Report.Components.StiText Text81;
        public Stimulsoft.Report.Components.StiText Text82;
        public Stimulsoft.Report.Components.StiText Text83;
        public Stimulsoft.Report.Components.StiText Text85;
        public Stimulsoft.Report.Components.StiText Text86;
        public Stimulsoft.Report.Components.StiText Text87;
        public Stimulsoft.Report.Components.StiText Text84;
        public Stimulsoft.Report.Components.StiText Text80;
        /// <summary>
        /// The line endpoints come in numbered start/end pairs; the EndPointPrimitive fields here
        /// pair with StartPointPrimitive fields of the same number further down the list.
        /// </summary>
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive3;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive3;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive1;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive1;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive2;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive2;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive4;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive4;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive5;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive5;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive9;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive10;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive11;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive12;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive13;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive14;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive6;
        
        /// <summary>
        /// These title-band texts carry the company name, business line, address, tax ID, location,
        /// document name and document number; their handlers read sp_Registro_Sel and
        /// sp_venImpresion_Doctos_1_6.
        /// </summary>
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiText Text66;
        public Stimulsoft.Report.Components.StiText Text50;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive7;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive7;
        /// <summary>
        /// These title-band texts hold the client block captions, its colons, and the client, date,
        /// payment and gloss values, and the band also contains the line-item table declared below.
        /// </summary>
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitle1;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text3;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiText Text20;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Components.StiText Text54;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Components.StiText Text34;
        public Stimulsoft.Report.Components.StiText Text35;
        public Stimulsoft.Report.Components.StiText Text39;
        public Stimulsoft.Report.Components.StiText Text41;
        public Stimulsoft.Report.Components.StiText Text42;
        public Stimulsoft.Report.Components.StiText Text43;
        public Stimulsoft.Report.Components.StiText Text44;
        public Stimulsoft.Report.Components.StiText Text45;
        public Stimulsoft.Report.Components.StiText Text47;
        public Stimulsoft.Report.Components.StiText Text38;
        public Stimulsoft.Report.Components.StiText Text40;
        public Stimulsoft.Report.Components.StiText Text48;
        public Stimulsoft.Report.Components.StiText Text49;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive8;
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive8;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive6;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive9;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive10;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive11;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive12;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive13;
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive14;
        /// <summary>
        /// Cells 1 to 7 of Tablesp_venDetalle get fixed column captions, and cells 8 to 12 read the
        /// matching sp_venDetalle columns; no handler in this class writes a value for Cell13 or
        /// Cell14.
        /// </summary>
        public Stimulsoft.Report.Components.Table.StiTable Tablesp_venDetalle;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell1;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell2;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell3;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell4;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell5;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell6;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell7;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell8;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell9;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell10;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell11;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell12;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell13;
        public Stimulsoft.Report.Components.Table.StiTableCell Tablesp_venDetalle_Cell14;
        /// <summary>
        /// The rounded rectangles, rectangle and vertical lines have no GetValue handler here; the
        /// report draws them from their own properties.
        /// </summary>
        public Stimulsoft.Report.Components.StiRoundedRectanglePrimitive RectánguloRedondeado2;
        public Stimulsoft.Report.Components.StiRectanglePrimitive RectanglePrimitive1;
        public Stimulsoft.Report.Components.StiRoundedRectanglePrimitive Box1;
        public Stimulsoft.Report.Components.StiRoundedRectanglePrimitive RoundedRectanglePrimitive1;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive2;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive3;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive4;
        public Stimulsoft.Report.Components.StiRoundedRectanglePrimitive Box2;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive1;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive5;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive6;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive7;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive8;
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive9;
        /// <summary>
        /// The watermark and printer settings are per-report objects kept in fields, so a caller
        /// can adjust them on the instance before printing.
        /// </summary>
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        /// <summary>
        /// The named styles are kept as fields so components can share one appearance definition.
        /// </summary>
        public Stimulsoft.Report.StiStyle StyleTitle1;
        public Stimulsoft.Report.StiStyle StyleTitle2;
        public Stimulsoft.Report.StiStyle StyleHeader1;
        public Stimulsoft.Report.StiStyle StyleHeader2;
        public Stimulsoft.Report.StiStyle StyleHeader3;
        public Stimulsoft.Report.StiStyle StyleHeader4;
        public Stimulsoft.Report.StiStyle StyleData1;
        public Stimulsoft.Report.StiStyle StyleData2;
        public Stimulsoft.Report.StiStyle StyleData3;
        public Stimulsoft.Report.StiStyle StyleFooter1;
        public Stimulsoft.Report.StiStyle StyleFooter2;
        public Stimulsoft.Report.StiCrossTabStyle StyleCrossTab;
        /// <summary>
        /// Each typed data source exposes its columns as properties, such as
        /// sp_venImpresion_Doctos_1_6.total or sp_venDetalle.nomart, which the handlers below read
        /// directly.
        /// </summary>
        public SimpleList.sp_Registro_SelDataSource sp_Registro_Sel;
        public SimpleList.sp_venDetalleDataSource sp_venDetalle;
        public SimpleList.sp_venImpresion_Doctos_1_6DataSource sp_venImpresion_Doctos_1_6;
        
        #region SimpleList
        /// <summary>
        /// A new report runs InitializeComponent and nothing else, so all component, style and data
        /// source setup happens there before the instance is used.
        /// </summary>
        public SimpleList()
        {
            InitializeComponent();
        }
        #endregion
        #region Events

        /// <summary>
        /// Caption handlers such as this one ignore sender and data and always return the same
        /// literal, so changing a label means editing only its string.
        /// </summary>
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "SUB-TOTAL";
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DESCUENTO";
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL";
        }

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "IVA";
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "NETO";
        }

        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The amount fields Text56 to Text60 share one pattern: the column value goes through
            // CheckExcelValue, then through the component's own TextFormat.Format. Display
            // formatting therefore depends on how each component's TextFormat is set up, not on
            // this handler.
            e.Value = Text56.TextFormat.Format(this.CheckExcelValue(sender, sp_venImpresion_Doctos_1_6.subtotal));
        }

        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text57.TextFormat.Format(this.CheckExcelValue(sender, sp_venImpresion_Doctos_1_6.descuentos));
        }

        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text58 uses the same pipeline for neto; each of the five amounts is taken straight
            // from its column and not computed from the others.
            e.Value = Text58.TextFormat.Format(this.CheckExcelValue(sender, sp_venImpresion_Doctos_1_6.neto));
        }

        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text59.TextFormat.Format(this.CheckExcelValue(sender, sp_venImpresion_Doctos_1_6.iva));
        }

        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // total is shown as stored in the data source; subtotal, descuentos, neto and iva are
            // not summed here, so a mismatch between them would appear on the page unchanged.
            e.Value = Text60.TextFormat.Format(this.CheckExcelValue(sender, sp_venImpresion_Doctos_1_6.total));
        }

        /// <summary>
        /// Returns a bare percent sign as its own text.
        /// </summary>
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "%";
        }

        /// <summary>
        /// Separator handlers like this one return only a colon, each placed beside a caption in
        /// the layout; they vary only in which component they serve.
        /// </summary>
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        /// <summary>
        /// Captions for the reference section: a heading followed by column titles for folio, date
        /// and reason.
        /// </summary>
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Documento Ref.";
        }

        public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Folio";
        }

        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fecha";
        }

        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Razon Ref.";
        }

        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text71 shows the name of the first referenced document, converted with
            // ToString(sender, value, true) like the other data fields.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.nomdoc1, true);
        }

        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Switch checks the motivo pairs in order and returns the text for the first true
            // condition, so motivo 2 yields "Corrige Texto"; the handler then appends a CRLF line
            // break after the converted text.
            e.Value = this.ToString(sender, Stimulsoft.Report.Dictionary.StiFunctionsProgrammingShortcut.Switch((sp_venImpresion_Doctos_1_6.motivo == 1), "Anula Documento", (sp_venImpresion_Doctos_1_6.motivo == 2), "Corrige Texto", (sp_venImpresion_Doctos_1_6.motivo == 3), "Corrige Montos")) + "\r\n";
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Observación";
        }

        /// <summary>
        /// Captions for the transport and destination block, paired with their colon handlers and
        /// the data handlers further down.
        /// </summary>
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Transporte";
        }

        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Patente";
        }

        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "RUT Trans.";
        }

        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Dir.Dest.";
        }

        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ciudad Dest.";
        }

        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text61 prints the coment column as is; any length or line-break handling is left to
            // the text component.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.coment, true);
        }

        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins two columns with " - ": ruttra "12345678" and digtra "9" give "12345678 - 9",
            // and an empty column still leaves the separator in place.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.ruttra, true) + " - " + this.ToString(sender, sp_venImpresion_Doctos_1_6.digtra, true);
        }

        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The destination fields Text75 to Text78 each copy one column of
            // sp_venImpresion_Doctos_1_6 with no added text.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.pattra, true);
        }

        public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.dirdes, true);
        }

        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.comdes, true);
        }

        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.ciudes, true);
        }

        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption for the commune field, which has no colon of its own among these handlers.
            e.Value = "Comuna Dest.";
        }

        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF returns fecref1 only when docref1 is above 0, else an empty string, so docref1 0
            // prints just the trailing CRLF line break and hides the date.
            e.Value = this.ToString(sender, this.IIF((sp_venImpresion_Doctos_1_6.docref1 > 0), sp_venImpresion_Doctos_1_6.fecref1, ""), true) + "\r\n";
        }

        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text82 and Text83 print the name and number of the second reference without any
            // docref2 test, unlike the matching date in Text84.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.nomdoc2, true);
        }

        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.docref2, true);
        }

        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The third reference uses the same columns pattern as the second: name and number are
            // printed unconditionally.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.nomdoc3, true);
        }

        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.docref3, true);
        }

        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text87 applies the docref3 > 0 test to fecref3, so a zero or negative docref3 blanks
            // the date; unlike Text81 it adds no line break.
            e.Value = this.ToString(sender, this.IIF((sp_venImpresion_Doctos_1_6.docref3 > 0), sp_venImpresion_Doctos_1_6.fecref3, ""), true);
        }

        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text84 guards fecref2 with docref2 > 0 in the same way, also without a trailing line
            // break.
            e.Value = this.ToString(sender, this.IIF((sp_venImpresion_Doctos_1_6.docref2 > 0), sp_venImpresion_Doctos_1_6.fecref2, ""), true);
        }

        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text80 prints docref1 even when it is 0, while the date beside it (Text81) is hidden
            // in that case.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.docref1, true);
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The company name is upper-cased with StiFunctionsStrings.ToUpperCase before
            // conversion, so "acme ltda" prints as "ACME LTDA".
            e.Value = this.ToString(sender, Stimulsoft.Report.Dictionary.StiFunctionsStrings.ToUpperCase(sp_Registro_Sel.empresa), true);
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // A single leading space is prepended; Text8, Text17 and Text50 do the same, so these
            // header lines start one space in.
            e.Value = " " + this.ToString(sender, sp_Registro_Sel.giremp, true);
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = " " + this.ToString(sender, sp_Registro_Sel.diremp, true);
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The company tax ID is built from rutemp, " - ", digemp. The
            // leading space matches the other header lines in this band.
            e.Value = " " + this.ToString(sender, sp_Registro_Sel.rutemp, true) + " - " + this.ToString(sender, sp_Registro_Sel.digemp, true);
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text16 prints the document name from nomdoc.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.nomdoc, true);
        }

        public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prefixes the number with "N° ", so numinv 1520 prints as "N° 1520".
            e.Value = "N° " + this.ToString(sender, sp_venImpresion_Doctos_1_6.numinv, true);
        }

        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins Comuna and ciudad with a bare comma and no following space: "Centro" and
            // "Talca" give " Centro,Talca", including the shared leading space.
            e.Value = " " + this.ToString(sender, sp_Registro_Sel.Comuna, true) + "," + this.ToString(sender, sp_Registro_Sel.ciudad, true);
        }

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Fixed captions for the client block; each has a matching colon handler among Text21
            // to Text39.
            e.Value = "Giro";
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Rut";
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Comuna";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Dirección";
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ciudad";
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vence";
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Pago";
        }

        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Glosa";
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text15 prints the client name from nomcte.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.nomcte, true);
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Colon separators for the client-block captions, one per handler with the same
            // literal.
            e.Value = ":";
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Builds the client tax ID as rutcte, " - ", digcte, the same pattern Text17 uses for
            // the company: "12345678" and "K" give "12345678 - K".
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.rutcte, true) + " - " + this.ToString(sender, sp_venImpresion_Doctos_1_6.digcte, true);
        }

        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.gircte, true);
        }

        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.dircte, true);
        }

        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text44 reads Comuna from sp_venImpresion_Doctos_1_6, whereas Text50 reads a column
            // of the same name from sp_Registro_Sel; the two sources are separate.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.Comuna, true);
        }

        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.ciudad, true);
        }

        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Emitido";
        }

        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Issue and due dates go through ToString(sender, value, true) with no explicit
            // format, so their printed form depends on that conversion.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.fecdoc, true);
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.fecven, true);
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text48 prints nompag and Text49 prints gloser, each copied straight from the
            // document source.
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.nompag, true);
        }

        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venImpresion_Doctos_1_6.gloser, true);
        }

        public void Tablesp_venDetalle_Cell1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Table header captions; cells 1 to 6 return plain literals.
            e.Value = "CODIGO";
        }

        public void Tablesp_venDetalle_Cell2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DETALLE";
        }

        public void Tablesp_venDetalle_Cell3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CANTIDAD";
        }

        public void Tablesp_venDetalle_Cell4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U/MED";
        }

        public void Tablesp_venDetalle_Cell5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PRECIO";
        }

        public void Tablesp_venDetalle_Cell6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DESCUENTO";
        }

        public void Tablesp_venDetalle_Cell7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Unlike the other header cells, Cell7 sends its literal "TOTAL" through
            // CheckExcelValue and the cell's TextFormat, so a numeric format set on that cell
            // applies to this caption too.
            e.Value = Tablesp_venDetalle_Cell7.TextFormat.Format(this.CheckExcelValue(sender, "TOTAL"));
        }

        public void Tablesp_venDetalle_Cell8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The row cells read the sp_venDetalle columns, so each value comes from the detail
            // record the table is printing at that moment.
            e.Value = this.ToString(sender, sp_venDetalle.codbus, true);
        }

        public void Tablesp_venDetalle_Cell9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Puts nomart and glolin on two lines in one cell with CRLF; an empty glolin still
            // leaves the line break after the article name.
            e.Value = this.ToString(sender, sp_venDetalle.nomart, true) + "\r\n" + this.ToString(sender, sp_venDetalle.glolin, true);
        }

        public void Tablesp_venDetalle_Cell10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // cantidad is converted with ToString rather than a TextFormat, so its printed form
            // follows that conversion.
            e.Value = this.ToString(sender, sp_venDetalle.cantidad, true);
        }

        public void Tablesp_venDetalle_Cell11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venDetalle.abruni, true);
        }

        public void Tablesp_venDetalle_Cell12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // preuni also goes through ToString without TextFormat.Format, unlike the footer
            // amounts in Text56 to Text60.
            e.Value = this.ToString(sender, sp_venDetalle.preuni, true);
        }
        #endregion
    }
}
