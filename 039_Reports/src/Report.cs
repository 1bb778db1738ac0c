/*
 * Builds a report titled "Pedidos por Artículo" on Stimulsoft's StiReport: a header with filter
 * names and the date range, one line per row of sp_venPedidosporArticulo, rows grouped by the
 * row's codven, and sums of cantidad, precio, descuento and total. The text handlers read the
 * public parameter fields and the current data-source row. Totals are kept by hand in
 * StiSumDecimalFunctionService objects. The BeginRender handlers reset them, DataBand1__Rendering
 * adds every row to all eight, and the EndRender handlers attach the _GetValue_End methods, which
 * write each finished sum into its text component. The page counter Text50 uses the same deferred
 * pattern.
 */
#pragma warning disable 1591

namespace Reports
{
    
    
    /// <summary>
    /// Informe
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public string RutEmpresa;

        /// <summary>
        /// FecIni and FecFin are shown only as the "Desde" and "Hasta" header lines (Text2, Text3).
        /// Each is formatted as dd-MM-yyyy, so the time part of the DateTime never appears.
        /// </summary>
        public System.DateTime FecIni;

        public System.DateTime FecFin;

        public int Totcodfam;

        public int Totcodsub;

        public int Totcodart;

        public int tipo;

        public int rutcte;

        public int coddoc;

        public int codloc;

        public string codbusini;

        public string codbusfin;

        public string codfam;

        public string codsub;

        public int unineg;

        public int codana;
                
        public int codven;

        /// <summary>
        /// The four nom* strings are printed as given after their labels in Text6 to Text9. They
        /// are display values, separate from the numeric codes beside them.
        /// </summary>
        public string nomuni;

        public string nomana;

        public string nomsuc;

        public string nomven;

        public Stimulsoft.Report.Components.StiPage Page1;

        public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand1;

        public Stimulsoft.Report.Components.StiText Text1;

        public Stimulsoft.Report.Components.StiText Text4;

        public Stimulsoft.Report.Components.StiText Text5;

        public Stimulsoft.Report.Components.StiText Text6;

        public Stimulsoft.Report.Components.StiText Text7;

        public Stimulsoft.Report.Components.StiText Text8;

        public Stimulsoft.Report.Components.StiText Text9;

        public Stimulsoft.Report.Components.StiText Text10;

        public Stimulsoft.Report.Components.StiText Text50;

        public Stimulsoft.Report.Components.StiText Text2;

        public Stimulsoft.Report.Components.StiText Text3;

        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;

        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;

        public Stimulsoft.Report.Components.StiText Text11;

        public Stimulsoft.Report.Components.StiText Text12;

        public Stimulsoft.Report.Components.StiText Text13;

        public Stimulsoft.Report.Components.StiText Text14;

        public Stimulsoft.Report.Components.StiText Text15;

        public Stimulsoft.Report.Components.StiText Text16;

        public Stimulsoft.Report.Components.StiText Text17;

        public Stimulsoft.Report.Components.StiText Text18;

        public Stimulsoft.Report.Components.StiText Text19;

        public Stimulsoft.Report.Components.StiText Text20;

        public Stimulsoft.Report.Components.StiText Text21;

        public Stimulsoft.Report.Components.StiText Text22;

        public Stimulsoft.Report.Components.StiText Text23;

        public Stimulsoft.Report.Components.StiText Text24;

        public Stimulsoft.Report.Components.StiText Text51;

        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;

        public Stimulsoft.Report.Components.StiText Text39;

        public Stimulsoft.Report.Components.StiDataBand DataBand1;

        public Stimulsoft.Report.Components.StiText Text25;

        public Stimulsoft.Report.Components.StiText Text26;

        public Stimulsoft.Report.Components.StiText Text27;

        public Stimulsoft.Report.Components.StiText Text28;

        public Stimulsoft.Report.Components.StiText Text29;

        public Stimulsoft.Report.Components.StiText Text30;

        public Stimulsoft.Report.Components.StiText Text31;

        public Stimulsoft.Report.Components.StiText Text32;

        public Stimulsoft.Report.Components.StiText Text33;

        public Stimulsoft.Report.Components.StiText Text34;

        public Stimulsoft.Report.Components.StiText Text35;

        public Stimulsoft.Report.Components.StiText Text37;

        public Stimulsoft.Report.Components.StiText Text38;

        public Stimulsoft.Report.Components.StiText Text36;

        public Stimulsoft.Report.Components.StiText Text52;

        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;

        public Stimulsoft.Report.Components.StiText Text40;

        public Stimulsoft.Report.Components.StiText Text41;

        /// <summary>
        /// Each *_Sum service pairs with the text of the same number. Text41 to Text44 accumulate
        /// per codven group, and Text46 to Text49 accumulate between the begin and end of
        /// DataBand1. Their order of use is Init, then CalcItem per row, then GetValue.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text41_Sum;

        public Stimulsoft.Report.Components.StiText Text42;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text42_Sum;

        public Stimulsoft.Report.Components.StiText Text43;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text43_Sum;

        public Stimulsoft.Report.Components.StiText Text44;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text44_Sum;

        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive2;

        public Stimulsoft.Report.Components.StiReportSummaryBand ReportSummaryBand1;

        public Stimulsoft.Report.Components.StiText Text45;

        public Stimulsoft.Report.Components.StiText Text46;

        /// <summary>
        /// Text46_Sum to Text49_Sum sum the same four columns as Text41_Sum to Text44_Sum. They use
        /// separate accumulators so the grand total is not reset whenever a new group starts.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text46_Sum;

        public Stimulsoft.Report.Components.StiText Text47;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text47_Sum;

        public Stimulsoft.Report.Components.StiText Text48;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text48_Sum;

        public Stimulsoft.Report.Components.StiText Text49;

        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text49_Sum;

        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive3;

        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;

        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;

        /// <summary>
        /// Supplies the company name for Text4 through its empresa column.
        /// </summary>
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;

        /// <summary>
        /// The main row source. Each DataBand1 row, the group condition and every accumulated sum
        /// read the current row of this object.
        /// </summary>
        public Report.sp_venPedidosporArticuloDataSource sp_venPedidosporArticulo;
/// <summary>
/// InitializeComponent must run before rendering. The handlers below dereference component and
/// sum-service fields such as Text41 and Text41_Sum, and nothing in the handlers assigns them.
/// </summary>
public Report()
        {
            this.InitializeComponent();
        }
        #region Handlers

        /// <summary>
        /// Text1 and Text5 return the same literal title, so changing the report name means editing
        /// both.
        /// </summary>
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Pedidos por Artículo";
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_Registro_Sel.empresa, true);
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Pedidos por Artículo";
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The verbatim string contains a literal tab before the colon, so the labels in Text6
            // to Text9 and Text39 line up on a tab stop.
            e.Value = @"Análisis	: "+ToString(sender, nomana, true);
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Vendedor	: "+ToString(sender, nomven, true);
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"U.Negocio	: "+ToString(sender, nomuni, true);
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Sucursal	: "+ToString(sender, nomsuc, true);
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Today is passed through Text10's own TextFormat, so the date layout comes from the
            // component's format, not from a format string here.
            e.Value = Text10.TextFormat.Format(CheckExcelValue(sender, Today));
        }

        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Only a placeholder expression is stored with StoreToPrinted. The total page count is
            // unknown while a page is rendering, so the real text is produced later by
            // Text50_GetValue_End.
            e.Value = @"#%#Pág.{PageNumber} de {TotalPageCount}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Called after rendering, once it is attached in ReportWordsToEnd__EndRender. On page 3 of
        /// 12 it yields "Pág.3 de 12" before Text50's format is applied.
        /// </summary>
        public string Text50_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text50.TextFormat.Format(CheckExcelValue(sender, "Pág." + PageNumber + " de " + TotalPageCount));
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // For the fifth day of the third month the text is "Desde", a tab, ": 05-03-" and then
            // the four-digit year. The result then passes through Text2's TextFormat.
            e.Value = Text2.TextFormat.Format(CheckExcelValue(sender, "Desde	: "+Format("{0:dd-MM-yyyy}",FecIni)));
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text3.TextFormat.Format(CheckExcelValue(sender, "Hasta	: "+Format("{0:dd-MM-yyyy}",FecFin)));
        }

        /// <summary>
        /// Text11 to Text24 and Text51 are the fixed column captions of HeaderBand1. Each sits over
        /// the data text that shows that column, for example "N°NP" over Text25 (numdoc).
        /// </summary>
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"N°NP";
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Cliente";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"N°O/C";
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"F. Emisión";
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Código";
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Descripción";
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"U.Neg.";
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Ana.";
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"F. Entrega";
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Cantidad";
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Precio";
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"% Desc";
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Descuento";
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Precio Total";
        }

        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"C. Alt";
        }

        /// <summary>
        /// This is the group condition. A new GroupHeaderBand1, with its reset of the group sums,
        /// starts when codven changes from one row to the next.
        /// </summary>
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venPedidosporArticulo.codven;
        }

        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The group caption uses the row's nomven. The header field nomven (Text7) is a
            // separate value that does not change per group.
            e.Value = @"Vendedor	: "+ToString(sender, sp_venPedidosporArticulo.nomven, true);
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.numdoc, true);
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Builds the client cell as cliente, a hyphen, digcte, three spaces, then nomcte. For
            // cliente 123, digcte "4" and nomcte "ACME" the text is "123-4   ACME".
            e.Value = ""+ToString(sender, sp_venPedidosporArticulo.cliente, true)+"-"+ToString(sender, sp_venPedidosporArticulo.digcte, true)+"   "+ToString(sender, sp_venPedidosporArticulo.nomcte, true);
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.orden_compra, true);
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text28 and Text33 pass the raw date columns through their component formats, so the
            // date style is set on the components.
            e.Value = Text28.TextFormat.Format(CheckExcelValue(sender, sp_venPedidosporArticulo.fecha_ingreso));
        }

        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.cod_articulo, true);
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.nomart, true);
        }

        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.codcen, true);
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.analisis, true);
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text33.TextFormat.Format(CheckExcelValue(sender, sp_venPedidosporArticulo.fecha_entrega));
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Numeric columns 34, 35, 37 and 38 keep their values typed until TextFormat formats
            // them. This leaves number formatting to the component settings.
            e.Value = Text34.TextFormat.Format(CheckExcelValue(sender, sp_venPedidosporArticulo.cantidad));
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text35.TextFormat.Format(CheckExcelValue(sender, sp_venPedidosporArticulo.precio));
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text37.TextFormat.Format(CheckExcelValue(sender, sp_venPedidosporArticulo.descuento));
        }

        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text38.TextFormat.Format(CheckExcelValue(sender, sp_venPedidosporArticulo.total));
        }

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Here the formatting is done in code: N2 gives two decimals and culture group
            // separators, and a percent sign is appended, so 12.5 becomes "12.50%" (with the
            // current culture's separators). Any TextFormat on Text36 then sees a string.
            e.Value = Text36.TextFormat.Format(CheckExcelValue(sender, "" + Format("{0:N2}",sp_venPedidosporArticulo.pordescuento) + "%"));
        }

        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, sp_venPedidosporArticulo.codalt, true);
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Total Vendedor";
        }
        
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Like Text50, only a placeholder is stored here. The group quantity sum is not known
            // until the group ends, when Text41_GetValue_End supplies the real value.
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        public string Text41_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the accumulated Text41_Sum and converts it to decimal with ChangeType before
            // formatting. For a group whose rows have cantidad 2 and 5, this returns 7 formatted
            // by Text41's TextFormat.
            return Text41.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text41_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text42_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text42.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text42_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text43_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text43.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text43_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text42 to Text44 follow the Text41 pattern for precio, descuento and total. Each
            // reads its own *_Sum service in its _GetValue_End method.
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text44_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text44.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text44_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"Total General";
        }
        
        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Uses the same expression text as Text41, but its final value comes from Text46_Sum.
            // That accumulator is reset at DataBand1 begin, not at each group header.
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.cantidad)}";
            e.StoreToPrinted = true;
        }
        
        public string Text46_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text46.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text46_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text47_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text47.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text47_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.descuento)}";
            e.StoreToPrinted = true;
        }
        
        public string Text48_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text48.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text48_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand1,sp_venPedidosporArticulo.total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text49_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text49.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text49_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Starts every codven group. The four group sums return to empty and the old text is
        /// cleared, so a group never shows the totals of the previous one. This must run before the
        /// group's first row reaches DataBand1__Rendering.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            // Each Init is followed by clearing the component's TextValue. This drops any text
            // left from the previous group until SetText attaches the new result.
            Text41_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text41).TextValue = "";
            Text42_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text42).TextValue = "";
            Text43_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text43).TextValue = "";
            Text44_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text44).TextValue = "";
        }

        /// <summary>
        /// Resets the grand-total accumulators Text46_Sum to Text49_Sum and clears their texts.
        /// From here on, every row DataBand1 renders counts toward them until DataBand1__EndRender.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            Text46_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text46).TextValue = "";
            Text47_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text47).TextValue = "";
            Text48_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text48).TextValue = "";
            Text49_Sum.Init();
            ((Stimulsoft.Report.Components.StiSimpleText)Text49).TextValue = "";
        }

        /// <summary>
        /// Closes a group. Attaching the _GetValue_End methods makes each text read its sum at this
        /// point, after every row of the group has been added.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text41).SetText(Text41_GetValue_End);
            ((Stimulsoft.Report.Components.StiSimpleText)Text44).SetText(Text44_GetValue_End);
            ((Stimulsoft.Report.Components.StiSimpleText)Text43).SetText(Text43_GetValue_End);
            ((Stimulsoft.Report.Components.StiSimpleText)Text42).SetText(Text42_GetValue_End);
        }

        /// <summary>
        /// Attaches the grand-total readers once DataBand1 has finished. Each Text46 to Text49 then
        /// shows the sum of all rows added since DataBand1__BeginRender.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text46).SetText(Text46_GetValue_End);
            ((Stimulsoft.Report.Components.StiSimpleText)Text49).SetText(Text49_GetValue_End);
            ((Stimulsoft.Report.Components.StiSimpleText)Text48).SetText(Text48_GetValue_End);
            ((Stimulsoft.Report.Components.StiSimpleText)Text47).SetText(Text47_GetValue_End);
        }

        /// <summary>
        /// Runs for every data row and feeds the current row to all eight accumulators. With group
        /// A rows of cantidad 2 and 5 and group B with 3, Text41 shows 7 and then 3. Text46 keeps
        /// adding and reaches 10, provided DataBand1 does not restart between the groups.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            Text41_Sum.CalcItem(sp_venPedidosporArticulo.cantidad);
            Text42_Sum.CalcItem(sp_venPedidosporArticulo.precio);
            Text43_Sum.CalcItem(sp_venPedidosporArticulo.descuento);
            Text44_Sum.CalcItem(sp_venPedidosporArticulo.total);
            // These four lines add the same columns as the four above but to the grand-total
            // services. Removing either set leaves the matching totals at their Init value.
            Text46_Sum.CalcItem(sp_venPedidosporArticulo.cantidad);
            Text47_Sum.CalcItem(sp_venPedidosporArticulo.precio);
            Text48_Sum.CalcItem(sp_venPedidosporArticulo.descuento);
            Text49_Sum.CalcItem(sp_venPedidosporArticulo.total);
        }

        /// <summary>
        /// Attaches Text50_GetValue_End at this end event so the page label is computed once
        /// PageNumber and TotalPageCount are available.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)Text50).SetText(Text50_GetValue_End);
        }

        #endregion Handlers
    }
}
#pragma warning restore 1591
