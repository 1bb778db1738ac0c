/*
 * Supplies the display text for a quotation report built on Stimulsoft's StiReport: the class
 * holds the page, bands, text boxes, line and rectangle primitives, styles and four data sources
 * as public fields, and each text component gets its content from a matching *__GetValue handler
 * that assigns e.Value. Some handlers return fixed captions for labels and column headers. Others
 * read a column from Encabezado, Detalle or Parametros and turn it into text with the report's
 * ToString helper. Three of them (Text21, Text30, Text34) instead pass the raw value through
 * CheckExcelValue and the component's own TextFormat. The constructor runs InitializeComponent
 * once per instance, and the handlers only work once the data source fields they read are set.
 */
namespace Reports
{
    public partial class SimpleList : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Coddoc, Numdoc and RutEmpresa are public fields a caller can set on the instance, but
        /// none of the value handlers in this class reads them, so changing them does not alter any
        /// text these handlers produce.
        /// </summary>
        public long Coddoc;
        
        public long Numdoc;
        
        public int RutEmpresa;
        
        /// <summary>
        /// The component fields from here down are referenced by name in a few handlers (Text21,
        /// Text30 and Text34 read their own TextFormat), so renaming or retyping one of those
        /// fields means updating the matching handler as well.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Page1;
        
        public Stimulsoft.Report.Components.StiPageFooterBand Pie_de_Pagina;
        
        public Stimulsoft.Report.Components.StiReportTitleBand Titulo_;
        
        public Stimulsoft.Report.Components.StiText Texto26;
        
        public Stimulsoft.Report.Components.StiImage Image1;
        
        public Stimulsoft.Report.Components.StiText Text4;
        
        public Stimulsoft.Report.Components.StiText Text5;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive8;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive8;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive9;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive9;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive5;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive5;
        
        public Stimulsoft.Report.Components.StiReportTitleBand Encabezado_Cotización;
        
        public Stimulsoft.Report.Components.StiText Text15;
        
        public Stimulsoft.Report.Components.StiText Text16;
        
        public Stimulsoft.Report.Components.StiText Text17;
        
        public Stimulsoft.Report.Components.StiText Text19;
        
        public Stimulsoft.Report.Components.StiText Texto3;
        
        public Stimulsoft.Report.Components.StiText Text9;
        
        public Stimulsoft.Report.Components.StiText Text18;
        
        public Stimulsoft.Report.Components.StiText Text25;
        
        public Stimulsoft.Report.Components.StiText Texto4;
        
        public Stimulsoft.Report.Components.StiText Texto5;
        
        public Stimulsoft.Report.Components.StiText Texto6;
        
        public Stimulsoft.Report.Components.StiText Text1;
        
        public Stimulsoft.Report.Components.StiText Text3;
        
        public Stimulsoft.Report.Components.StiText Text12;
        
        public Stimulsoft.Report.Components.StiText Text13;
        
        public Stimulsoft.Report.Components.StiText Text14;
        
        public Stimulsoft.Report.Components.StiText Text20;
        
        public Stimulsoft.Report.Components.StiText Text21;
        
        public Stimulsoft.Report.Components.StiText Text22;
        
        public Stimulsoft.Report.Components.StiText Text23;
        
        public Stimulsoft.Report.Components.StiText Text28;
        
        public Stimulsoft.Report.Components.StiText Text27;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive1;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive1;
        
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        
        public Stimulsoft.Report.Components.StiText Text10;
        
        public Stimulsoft.Report.Components.StiText Texto1;
        
        public Stimulsoft.Report.Components.StiText Text2;
        
        public Stimulsoft.Report.Components.StiText Texto2;
        
        public Stimulsoft.Report.Components.StiText Text11;
        
        public Stimulsoft.Report.Components.StiText Text26;
        
        public Stimulsoft.Report.Components.StiText Text24;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive10;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive11;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive12;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive13;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive2;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive20;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive4;
        
        public Stimulsoft.Report.Components.StiDataBand DataBand1;
        
        public Stimulsoft.Report.Components.StiText Text7;
        
        public Stimulsoft.Report.Components.StiText Text8;
        
        public Stimulsoft.Report.Components.StiText Text29;
        
        public Stimulsoft.Report.Components.StiText Text30;
        
        public Stimulsoft.Report.Components.StiText Text34;
        
        public Stimulsoft.Report.Components.StiText Text35;
        
        public Stimulsoft.Report.Components.StiFooterBand Pie;
        
        public Stimulsoft.Report.Components.StiText Text36;
        
        public Stimulsoft.Report.Components.StiText Text33;
        
        public Stimulsoft.Report.Components.StiText Text32;
        
        public Stimulsoft.Report.Components.StiText Text31;
        
        public Stimulsoft.Report.Components.StiText Text46;
        
        public Stimulsoft.Report.Components.StiText Text37;
        
        public Stimulsoft.Report.Components.StiRichText RichText1;
        
        public Stimulsoft.Report.Components.StiText Text6;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive10;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive11;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive12;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive13;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive2;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive15;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive4;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive3;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive3;
        
        public Stimulsoft.Report.Components.StiStartPointPrimitive StartPointPrimitive6;
        
        public Stimulsoft.Report.Components.StiEndPointPrimitive EndPointPrimitive6;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive Line3;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive Line4;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLine1;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLine2;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLine3;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLine4;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive1;
        
        public Stimulsoft.Report.Components.StiVerticalLinePrimitive VerticalLinePrimitive2;
        
        public Stimulsoft.Report.Components.StiRectanglePrimitive RectanglePrimitive1;
        
        public Stimulsoft.Report.Components.StiRectanglePrimitive RectanglePrimitive2;
        
        public Stimulsoft.Report.Components.StiRectanglePrimitive RectanglePrimitive3;
        
        public Stimulsoft.Report.Components.StiRectanglePrimitive RectanglePrimitive4;
        
        public Stimulsoft.Report.Components.StiRectanglePrimitive RectanglePrimitive5;
        
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        
        /// <summary>
        /// The printer settings and the style fields below are held on the instance like the
        /// components; no handler in this class reads them, so their effect comes only from
        /// whatever assigns and applies them.
        /// </summary>
        public Stimulsoft.Report.Print.StiPrinterSettings Cotizacion_PrinterSettings;
        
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
        /// Handlers read columns through these fields: Encabezado feeds the title, the customer
        /// block and the subtotal (Text6); Detalle feeds the line columns; Parametros feeds Text4
        /// and Text5. If one of these fields is still null when a handler that reads it runs, the
        /// column access throws a NullReferenceException.
        /// </summary>
        public EmpresaDataSource Empresa;
        
        public EncabezadoDataSource Encabezado;
        
        public DetalleDataSource Detalle;
        
        public ParametrosDataSource Parametros;
        
        /// <summary>
        /// Callers get a report whose setup has already run, because the constructor calls
        /// InitializeComponent before returning; each new instance repeats that setup.
        /// </summary>
        public SimpleList()
        {
            InitializeComponent();
        }
        
        /// <summary>
        /// Builds the title by concatenation: if FOLIO converts to "1234", the result is
        /// "COTIZACION 1234". The trailing space in the literal is what separates the word from the
        /// number, so removing it would run them together.
        /// </summary>
        public void Texto26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("COTIZACION "
                        + ToString(sender, Encabezado.FOLIO, true));
        }
        
        /// <summary>
        /// Text4 and Text5 read from Parametros rather than Encabezado, so they show the same
        /// values on every quotation as long as the parameters source holds the same data.
        /// </summary>
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Parametros.Nombre_ISO, true);
        }
        
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Parametros.Version_ISO, true);
        }
        
        /// <summary>
        /// The handlers from Text15 down to Texto6 return fixed captions for the customer block.
        /// They never read data, so each returns the same text on every page and for every
        /// document.
        /// </summary>
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CLIENTE";
        }
        
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CONTACTO";
        }
        
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DIRECCION";
        }
        
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "VENDEDOR";
        }
        
        public void Texto3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DIR.DESPACHO";
        }
        
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "VALIDEZ";
        }
        
        /// <summary>
        /// The doubled and tripled spaces inside these two captions are part of the literal and are
        /// passed to the component unchanged; any trimming or alignment depends only on the
        /// component.
        /// </summary>
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "E-MAIL  CONTACTO";
        }
        
        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "E-MAIL   VENDEDOR";
        }
        
        public void Texto4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "FONO";
        }
        
        public void Texto5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PLAZO ENTREGA";
        }
        
        public void Texto6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.PAGO";
        }
        
        /// <summary>
        /// Text1 through Text27 fill the values beside the captions above. Each reads one
        /// Encabezado column and converts it with ToString, so the output shows whatever
        /// representation that helper gives for the column's type.
        /// </summary>
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.RUT_CLIENTE, true);
        }
        
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.nomcte, true);
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.DIRECCION_CLIENTE, true);
        }
        
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.nomcon, true);
        }
        
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.dir_des, true);
        }
        
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.nomven, true);
        }
        
        /// <summary>
        /// Unlike its neighbours, Text21 does not use ToString. The validity value goes through
        /// CheckExcelValue and then through Text21's own TextFormat, so the format set on that
        /// component decides how the value appears, and changing that format changes this output.
        /// </summary>
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text21.TextFormat.Format(CheckExcelValue(sender, Encabezado.fecha_validez));
        }
        
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.emacon, true);
        }
        
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.foncte2, true);
        }
        
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.plazo_entrega, true);
        }
        
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.nompag, true);
        }
        
        /// <summary>
        /// Fixed column headers for the line table. Text26 returns "DESCUENTO" here and is a
        /// different component from Texto26, which builds the title, so check the exact field name
        /// before editing either one.
        /// </summary>
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CODIGO";
        }
        
        public void Texto1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DETALLE";
        }
        
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CANTIDAD";
        }
        
        public void Texto2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U/MED";
        }
        
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PRECIO";
        }
        
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DESCUENTO";
        }
        
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL";
        }
        
        /// <summary>
        /// Every line-item handler reads the column from whatever row Detalle is positioned on when
        /// the handler runs, so the text changes from row to row.
        /// </summary>
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Detalle.Codigo_Articulo, true);
        }
        
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Detalle.Descripcion_Articulo, true);
        }
        
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Detalle.Cantidad, true);
        }
        
        /// <summary>
        /// Price and discount are the only two line columns formatted through their component's
        /// TextFormat after CheckExcelValue. A format set on Text30 or Text34 therefore applies to
        /// them, while the code, quantity and total columns pass through ToString and ignore any
        /// component format.
        /// </summary>
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text30.TextFormat.Format(CheckExcelValue(sender, Detalle.Precio_unitario));
        }
        
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text34.TextFormat.Format(CheckExcelValue(sender, Detalle.Descuento_Lineal));
        }
        
        /// <summary>
        /// The line total is converted with ToString rather than with Text35's TextFormat, so it
        /// can appear differently from the price and discount columns next to it unless the two
        /// conversions happen to produce the same text.
        /// </summary>
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Detalle.total, true);
        }
        
        /// <summary>
        /// Fixed captions for the totals area. "DESCUENTO" also appears in Text26 and "TOTAL" also
        /// appears in Text24, so a search by caption finds two components for each; edit by
        /// component name instead.
        /// </summary>
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "IVA";
        }
        
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "NETO";
        }
        
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DESCUENTO";
        }
        
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "SUB-TOTAL";
        }
        
        /// <summary>
        /// Text46 returns only a percent sign and reads no column, so any percentage figure shown
        /// beside it must come from another component.
        /// </summary>
        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "%";
        }
        
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL";
        }
        
        /// <summary>
        /// Returns one constant literal built from concatenated pieces with embedded
        /// carriage-return and line-feed pairs. It reads no data source, so every document renders
        /// the same rich-text content. Editing it means keeping the escaped markup intact, because
        /// the rich-text component interprets the whole string.
        /// </summary>
        public void RichText1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "__LP__\\rtf1\\ansi\\ansicpg1252\\deff0\\deflang13322__LP__\\fonttbl__LP__\\f0\\fnil\\fcharset0 Microsoft Sans Serif;__RP____LP__\\f1\\fnil\\fcharset2 Symbol;__RP____RP__\r\n" +
                "\\viewkind4\\uc1\\pard__LP__\\pntext\\f1\\'B7\\tab__RP____LP__\\*\\pn\\pnlvlblt\\pnf1\\pnindent0__LP__\\pntxtb\\'B7__RP____RP__\\b\\f0\\fs12 skljlksl\\b0\\par\r\n" +
                "\\b__LP__\\pntext\\f1\\'B7\\tab__RP__dsdds\\b0\\par\r\n" +
                "\\b__LP__\\pntext\\f1\\'B7\\tab__RP__dddsd\\b0\\par\r\n" +
                "\\b__LP__\\pntext\\f1\\'B7\\tab__RP__sdsdsds\\b0\\par\r\n" +
                "\\b__LP__\\pntext\\f1\\'B7\\tab__RP__sdsds\\b0\\par\r\n" +
                "__LP__\\pntext\\f1\\'B7\\tab__RP__\\par\r\n" +
                "\\pard\\fs17\\par\r\n" +
                "\\par\r\n" +
                "__RP__\r\n" +
                " ";
        }
        
        /// <summary>
        /// Text6 reads Subtotal_Documento from Encabezado and not from Detalle, so it shows the
        /// header's stored subtotal. It is not summed from the line rows here, and it uses ToString
        /// rather than Text6's TextFormat.
        /// </summary>
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Encabezado.Subtotal_Documento, true);
        }
    }
}
