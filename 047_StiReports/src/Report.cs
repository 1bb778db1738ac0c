namespace StiReports
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Engine;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Export;
    using Stimulsoft.Report.Help;
    using Stimulsoft.Report.Print;

    public partial class Report
        : Stimulsoft.Report.StiReport
    {
        public string RutEmpresa = null;

        /// <summary>
        /// Start of the date range, printed by Text97 and Text21. If the caller never sets it, the
        /// header prints DateTime.MinValue through the component's date format.
        /// </summary>
        public System.DateTime FecIni = System.DateTime.MinValue;

        /// <summary>
        /// End of the date range, printed by Text101 and Text28. It also defaults to
        /// DateTime.MinValue.
        /// </summary>
        public System.DateTime FecFin = System.DateTime.MinValue;

        public int tipoDoc = 0;

        public int RutCte = 0;

        public int FormaPagDoc = 0;

        public int Condicion = 0;

        public int Vendedor = 0;

        public int CondPag = 0;

        /// <summary>
        /// First page. Its header, column headings, DataBand2 detail rows and FooterBand1 totals
        /// are driven by the handlers below.
        /// </summary>
        public StiPage DetalleSaldoDocumento;

        public StiPageHeaderBand PageHeaderBand4;

        public StiText Text40;

        public StiText Text97;

        public StiText Text98;

        public StiText Text100;

        public StiText Text101;

        public StiText Text102;

        public StiText Text17;

        public StiText Text18;

        public StiText Text19;

        public StiText Text20;

        public StiText Text99;

        public StiText Text22;

        public StiText Text23;

        public StiText Text24;

        public StiText Text25;

        public StiText Text42;

        public StiText Text43;

        public StiPageFooterBand PageFooterBand2;

        public StiText Text31;

        public StiText Text39;

        public StiHeaderBand HeaderBand2;

        public StiText Text71;

        public StiText Text72;

        public StiText Text73;

        public StiText Text74;

        public StiText Text75;

        public StiText Text58;

        public StiText Text162;

        public StiText Text165;

        public StiText Text12;

        public StiText Text15;

        /// <summary>
        /// Detail band of the first page. DataBand2_Conditions hides rows with codpag -2, and its
        /// render events feed the three footer sums.
        /// </summary>
        public StiDataBand DataBand2;

        public StiText Text1;

        /// <summary>
        /// Interaction attached to Text1. Text1__GetTag and Text1__GetToolTip supply its tag and
        /// hover text for each row.
        /// </summary>
        public Stimulsoft.Report.Components.StiInteraction Text1_Interaction;

        public StiText Text2;

        public StiText Text3;

        public StiText Text5;

        public StiText Text6;

        public StiText Text7;

        public StiText Text8;

        public StiText Text4;

        public StiText Text13;

        public StiText Text16;

        public StiFooterBand FooterBand1;

        public StiText Text87;

        public StiText Text107;

        /// <summary>
        /// Accumulates sp_venInformeVentasFPago.total for Text107. It is reset in
        /// DataBand2__BeginRender, fed in DataBand2__Rendering and read in Text107_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text107_Sum;

        public StiText Text169;

        /// <summary>
        /// Accumulates montoPagado for Text169, with the same reset, feed and read cycle as
        /// Text107_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text169_Sum;

        public StiText Text14;

        /// <summary>
        /// Accumulates saldo for Text14, with the same reset, feed and read cycle as Text107_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text14_Sum;

        public StiWatermark DetalleSaldoDocumento_Watermark;

        /// <summary>
        /// Second page. It repeats the first page's header and lists only the codpag -2 rows in
        /// DataBand3 under "RESUMEN FORMAS DE PAGO".
        /// </summary>
        public StiPage DetalleSaldoDoctoFinal;

        public StiPageHeaderBand PageHeaderBand1;

        public StiText Text11;

        public StiText Text21;

        public StiText Text26;

        public StiText Text27;

        public StiText Text28;

        public StiText Text29;

        public StiText Text35;

        public StiText Text30;

        public StiText Text32;

        public StiText Text33;

        public StiText Text34;

        public StiText Text36;

        public StiText Text37;

        public StiText Text38;

        public StiText Text41;

        public StiText Text47;

        public StiText Text48;

        public StiPageFooterBand PageFooterBand1;

        public StiText Text9;

        public StiText Text10;

        public StiHeaderBand HeaderBand1;

        public StiText Text44;

        public StiDataBand DataBand3;

        public StiText Text45;

        public StiText Text46;

        public StiWatermark DetalleSaldoDoctoFinal_Watermark;

        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;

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
        /// Supplies the company name that Text99 and Text35 print in upper case at the top of each
        /// page.
        /// </summary>
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;

        /// <summary>
        /// Row source for both DataBand2 and DataBand3. Each row's codpag decides which of the two
        /// bands shows it.
        /// </summary>
        public Report.sp_venInformeVentasFPagoDataSource sp_venInformeVentasFPago;

        /// <summary>
        /// Lookup sources read only to print the names of active filters. Their current row is what
        /// the header shows when a filter is non-zero.
        /// </summary>
        public Report.CondicionPagoDataSource CondicionPago;

        public Report.VendedoresDataSource Vendedores;

        public Report.TipoDoctoDataSource TipoDocto;

        public Report.ClienteDataSource Cliente;

        public Report()
        {
            // Every handler below dereferences the component and data-source fields, which are
            // declared without values here, so they depend on this initialization having assigned
            // them.
            this.InitializeComponent();
        }

        #region StiReport.Engine

        #region Events
        
        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo de Documentos";
        }
        
        public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // CheckExcelValue wraps the raw date before the component's own TextFormat turns it
            // into the header string.
            e.Value = Text97.TextFormat.Format(this.CheckExcelValue(sender, FecIni));
        }
        
        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        
        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's current date (Today), not one of the filter fields.
            e.Value = Text100.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }
        
        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text101.TextFormat.Format(this.CheckExcelValue(sender, FecFin));
        }
        
        public void Text102__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde:";
        }
        
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tipo Documento:";
        }
        
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor:";
        }
        
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF is an ordinary method call, so TipoDocto.nomdoc is evaluated even when tipoDoc
            // is 0. The data source must therefore be readable in that case too, although its
            // value is then discarded.
            e.Value = this.ToString(sender, ((this.IIF(tipoDoc == 0, "TODOS", TipoDocto.nomdoc))), true);
        }
        
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, ((this.IIF(Vendedor == 0, "TODOS", Vendedores.nomven))), true);
        }
        
        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Upper-cases the company name and adds a CRLF, so any text that follows in the same
            // box starts on a new line.
            e.Value = (this.ToString(sender, sp_Registro_Sel.empresa.ToUpper(), true) + "\r\n");
        }
        
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Forma Pago Doc:";
        }
        
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Uses the same CondicionPago.nompag lookup as Text43. Both texts therefore print the
            // same name whenever either filter is non-zero.
            e.Value = this.ToString(sender, ((this.IIF(FormaPagDoc == 0, "TODOS", CondicionPago.nompag))), true);
        }
        
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Rut Cliente:";
        }
        
        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, ((this.IIF(RutCte == 0, "TODOS", Cliente.nomcte))), true);
        }
        
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Condición Pagos:";
        }
        
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, ((this.IIF(CondPag == 0, "TODOS", CondicionPago.nompag))), true);
        }
        
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's current time (Time) in the first page footer.
            e.Value = Text31.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }
        
        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The placeholder holds only a marker while pages are still being laid out, and
            // StoreToPrinted keeps it on the printed component. The real text comes from
            // Text39_GetValue_End once ReportWordsToEnd__EndRender has installed it.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text39_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Runs only after rendering has ended, when PageNofM can count every page. The result
            // is formatted through Text39's TextFormat.
            return Text39.TextFormat.Format(this.CheckExcelValue(sender, PageNofM));
        }
        
        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Docto.";
        }
        
        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Docto";
        }
        
        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F. Pago Doc.";
        }
        
        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fec. Docto";
        }
        
        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Pagado";
        }
        
        public void Text162__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cond. Pago";
        }
        
        public void Text165__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto Pagado";
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo";
        }
        
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fec. Pago";
        }
        
        private void DataBand2_Conditions(object sender, System.EventArgs e)
        {
            // Rows with codpag -2 belong to the summary on the second page. Here they get a
            // transparent brush, no border sides and Enabled false, so they do not show in the
            // detail list.
            if (sp_venInformeVentasFPago.codpag == -2)
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone();
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        /// <summary>
        /// The tag packs the document's code and number as "10@code @ number"; the double-click
        /// handler that opens the document reads this layout, so keep its separators unchanged.
        /// </summary>
        public void Text1__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // For example, coddoc 33 and numinv 1500 give the tag "10@33 @ 1500".
            e.Value = "10@" + this.ToString(sender, sp_venInformeVentasFPago.coddoc, false) + " @ " + this.ToString(sender, sp_venInformeVentasFPago.numinv, false);
        }
        
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins the document alias and number with a hyphen; alias "FAC" and number 1500 print
            // as "FAC-1500".
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.alias_doc, true) + "-" + this.ToString(sender, sp_venInformeVentasFPago.numinv, true);
        }
        
        public void Text1__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The hover text names the same numinv that the tag carries, so the user sees which
            // document a double-click would open.
            e.Value = "Doble Click Abrir Documento " + this.ToString(sender, sp_venInformeVentasFPago.numinv, false);
        }
        
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Formats the document date with this component's TextFormat.
            e.Value = Text2.TextFormat.Format(this.CheckExcelValue(sender, sp_venInformeVentasFPago.fecdoc));
        }
        
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.nomcte, true);
        }
        
        public void Text3__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The tooltip repeats the client name.
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.nomcte, false);
        }
        
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.estado, true);
        }
        
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the document's payment form, codpagFact. Text8 shows the payment condition
            // name from nompag.
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.codpagFact, true);
        }
        
        public void Text6__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.codpagFact, false);
        }
        
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Amount paid on this row; DataBand2__Rendering adds the same field into Text169_Sum.
            e.Value = Text7.TextFormat.Format(this.CheckExcelValue(sender, sp_venInformeVentasFPago.montoPagado));
        }
        
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.nompag, true);
        }
        
        public void Text8__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.nompag, false);
        }
        
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Document total; DataBand2__Rendering adds the same field into Text107_Sum.
            e.Value = Text4.TextFormat.Format(this.CheckExcelValue(sender, sp_venInformeVentasFPago.total));
        }
        
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Remaining balance; DataBand2__Rendering adds the same field into Text14_Sum.
            e.Value = Text13.TextFormat.Format(this.CheckExcelValue(sender, sp_venInformeVentasFPago.saldo));
        }
        
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Formats the payment date with this component's TextFormat.
            e.Value = Text16.TextFormat.Format(this.CheckExcelValue(sender, sp_venInformeVentasFPago.fechapago));
        }
        
        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL GENERAL ";
        }
        
        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The placeholder shows the intended Sum expression, but the printed number comes from
            // Text107_GetValue_End reading Text107_Sum. StoreToPrinted keeps the component so
            // DataBand2__EndRender can swap in that delegate.
            e.Value = "#%#{Sum(DataBand2,sp_venInformeVentasFPago.total)}";
            e.StoreToPrinted = true;
        }
        
        public string Text107_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // ChangeType converts the accumulator's result to decimal before formatting. For rows
            // with totals 100 and 250, Text107_Sum returns 350 and the footer prints 350 in
            // Text107's format.
            return Text107.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text107_Sum.GetValue(), typeof(decimal), true))))
                        );
        }
        
        public void Text169__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred total of montoPagado; the printed value comes from Text169_GetValue_End.
            e.Value = "#%#{Sum(DataBand2,sp_venInformeVentasFPago.montoPagado)}";
            e.StoreToPrinted = true;
        }
        
        public string Text169_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts Text169_Sum's result to decimal and formats it. For example, payments of 40
            // and 60 print as 100.
            return Text169.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text169_Sum.GetValue(), typeof(decimal), true))))
                        );
        }
        
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred total of saldo; the printed value comes from Text14_GetValue_End.
            e.Value = "#%#{Sum(DataBand2,sp_venInformeVentasFPago.saldo)}";
            e.StoreToPrinted = true;
        }
        
        public string Text14_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts Text14_Sum's result to decimal and formats it. For example, balances of 60
            // and 190 print as 250.
            return Text14.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text14_Sum.GetValue(), typeof(decimal), true))))
                        );
        }
        
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The second page header from here to Text48 repeats the first page's texts, so a
            // change to one header's wording or filter logic has to be made in both.
            e.Value = "Saldo de Documentos";
        }
        
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text21.TextFormat.Format(this.CheckExcelValue(sender, FecIni));
        }
        
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's current date, as Text100 does on the first page.
            e.Value = Text27.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }
        
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text28.TextFormat.Format(this.CheckExcelValue(sender, FecFin));
        }
        
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde:";
        }
        
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Uses the same company name expression as Text99, including the trailing CRLF.
            e.Value = (this.ToString(sender, sp_Registro_Sel.empresa.ToUpper(), true) + "\r\n");
        }
        
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tipo Documento:";
        }
        
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor:";
        }
        
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same IIF choice as Text19, so TipoDocto.nomdoc is read even when the filter is 0.
            e.Value = this.ToString(sender, ((this.IIF(tipoDoc == 0, "TODOS", TipoDocto.nomdoc))), true);
        }
        
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, ((this.IIF(Vendedor == 0, "TODOS", Vendedores.nomven))), true);
        }
        
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Forma Pago Doc:";
        }
        
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same expression as Text23, reading CondicionPago.nompag.
            e.Value = this.ToString(sender, ((this.IIF(FormaPagDoc == 0, "TODOS", CondicionPago.nompag))), true);
        }
        
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Rut Cliente:";
        }
        
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, ((this.IIF(RutCte == 0, "TODOS", Cliente.nomcte))), true);
        }
        
        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Condición Pagos:";
        }
        
        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same expression as Text43. It also reads CondicionPago.nompag, like Text37.
            e.Value = this.ToString(sender, ((this.IIF(CondPag == 0, "TODOS", CondicionPago.nompag))), true);
        }
        
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's current time (Time) in the second page footer.
            e.Value = Text9.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }
        
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Second page counterpart of Text39. Its final text comes from Text10_GetValue_End.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text10_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Formats PageNofM for the second page footer once all pages exist.
            return Text10.TextFormat.Format(this.CheckExcelValue(sender, PageNofM));
        }
        
        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Title of the second page's band, which lists only the codpag -2 rows.
            e.Value = "RESUMEN FORMAS DE PAGO";
        }
        
        private void DataBand3_Conditions(object sender, System.EventArgs e)
        {
            // This is the inverse of DataBand2_Conditions. Every row whose codpag is not -2 is
            // made transparent, borderless and disabled, so a row with codpag 3 appears only on
            // page one and a row with codpag -2 only here.
            if (sp_venInformeVentasFPago.codpag != -2)
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone();
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Payment condition name of a summary row.
            e.Value = this.ToString(sender, sp_venInformeVentasFPago.nompag, true);
        }
        
        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Amount of a summary row, formatted with Text46's TextFormat; it is not added to any
            // accumulator.
            e.Value = Text46.TextFormat.Format(this.CheckExcelValue(sender, sp_venInformeVentasFPago.montoPagado));
        }
        
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            // Clears each accumulator and blanks its footer text before the band starts. Without
            // this, a second render of the report would add new rows onto the previous totals.
            Text107_Sum.Init();
            Text107.TextValue = "";
            Text169_Sum.Init();
            Text169.TextValue = "";
            Text14_Sum.Init();
            Text14.TextValue = "";
        }
        
        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
            // After the band finishes, each footer text gets its End delegate, which reads the
            // now-complete accumulator instead of the stored placeholder.
            Text107.SetText(new Stimulsoft.Report.Components.StiGetValue(Text107_GetValue_End))
                    ;
            Text14.SetText(new Stimulsoft.Report.Components.StiGetValue(Text14_GetValue_End))
                    ;
            Text169.SetText(new Stimulsoft.Report.Components.StiGetValue(Text169_GetValue_End))
                    ;
        }
        
        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {
            // Runs once per DataBand2 row and adds that row's total, amount paid and balance to
            // the matching accumulator. Each pairing here must match the field named in the
            // corresponding placeholder.
            Text107_Sum.CalcItem(sp_venInformeVentasFPago.total);
            Text169_Sum.CalcItem(sp_venInformeVentasFPago.montoPagado);
            Text14_Sum.CalcItem(sp_venInformeVentasFPago.saldo);
        }
        
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            // Both page-number texts are switched to their End delegates only when the whole
            // report has finished, because PageNofM needs the final page count.
            Text39.SetText(new Stimulsoft.Report.Components.StiGetValue(Text39_GetValue_End));
            Text10.SetText(new Stimulsoft.Report.Components.StiGetValue(Text10_GetValue_End));
        }
        #endregion
        #endregion
    }
}
