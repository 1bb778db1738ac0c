/*
 * Builds a Stimulsoft report of quotations by article, laid out as three pages that share one set
 * of parameter fields and data sources. The CotizacionesCerradas and CotizacionesAbiertas pages
 * have Conditions handlers that read tipo and switch their page off unless tipo matches, so the
 * caller chooses which of those two prints by setting one field. Every text box gets its content
 * from a __GetValue handler. A handler either returns a fixed label, or reads the current row of a
 * data source and passes it through CheckExcelValue and the box's TextFormat. Group headers are
 * keyed on seller code and quotation number. Subtotal and grand-total boxes use two steps: the
 * __GetValue handler emits a Sum expression with StoreToPrinted set, and a matching _GetValue_End
 * method later formats the accumulated decimal.
 */
namespace Reports
{
    using System;
    
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// The public fields from here to numdocf act as report parameters, and the handlers read
        /// them while the report renders, so the caller must set them beforehand. Of these, the
        /// handlers below read only codsuc, codven and tipo, and each of those changes what is
        /// printed.
        /// </summary>
        public int RutEmpresa;
        
        public int Cliente;
        
        public int Vendedores;
        
        public System.DateTime FecIni;
        
        public System.DateTime FecFin;
        
        /// <summary>
        /// Zero means no branch filter: the Sucursal header boxes (Text39, Text62) then print TODAS
        /// instead of DatosSucursal.nomsuc.
        /// </summary>
        public int codsuc;
        
        public int analisis;
        
        public int unineg;
        
        public int codven;
        
        /// <summary>
        /// Selects which page prints. CotizacionesCerradas_Conditions keeps its page only when this
        /// is 1, and CotizacionesAbiertas_Conditions keeps its page only when it is 3. Any other
        /// value, including the default 0, disables both of those pages.
        /// </summary>
        public int tipo;
        
        public string codfam;
        
        public string codsub;
        
        public string codbusini;
        
        public string codbusfin;
        
        public long numdoci;
        
        public long numdocf;
        
        /// <summary>
        /// Page kept only when tipo is 1; its title text Text30 prints Emitidas.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage CotizacionesCerradas;
        
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
        
        public Stimulsoft.Report.Components.StiText Text95;
        
        public Stimulsoft.Report.Components.StiText Text30;
        
        public Stimulsoft.Report.Components.StiText Text4;
        
        public Stimulsoft.Report.Components.StiText Text31;
        
        public Stimulsoft.Report.Components.StiText Text32;
        
        public Stimulsoft.Report.Components.StiText Text33;
        
        public Stimulsoft.Report.Components.StiText Text34;
        
        public Stimulsoft.Report.Components.StiText Text35;
        
        public Stimulsoft.Report.Components.StiText Text36;
        
        public Stimulsoft.Report.Components.StiText Text37;
        
        public Stimulsoft.Report.Components.StiText Text38;
        
        public Stimulsoft.Report.Components.StiText Text39;
        
        public Stimulsoft.Report.Components.StiText Text40;
        
        public Stimulsoft.Report.Components.StiText Text41;
        
        public Stimulsoft.Report.Components.StiText Text107;
        
        public Stimulsoft.Report.Components.StiText Text114;
        
        public Stimulsoft.Report.Components.StiText Text115;
        
        /// <summary>
        /// Group header keyed on the row's seller code through GroupHeaderBand8__GetValue. The
        /// Text112 and Text113 sums name this band as their scope, so those totals restart for each
        /// seller.
        /// </summary>
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand8;
        
        public Stimulsoft.Report.Components.StiText Text109;
        
        public Stimulsoft.Report.Components.StiText Text110;
        
        public Stimulsoft.Report.Components.StiText Text118;
        
        /// <summary>
        /// Group header keyed on quotation number through GroupHeaderBand1__GetValue, so the lines
        /// of one quotation stay together.
        /// </summary>
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        
        public Stimulsoft.Report.Components.StiText Text1;
        
        public Stimulsoft.Report.Components.StiText Text2;
        
        public Stimulsoft.Report.Components.StiText Text7;
        
        public Stimulsoft.Report.Components.StiText Text8;
        
        public Stimulsoft.Report.Components.StiText Text9;
        
        public Stimulsoft.Report.Components.StiText Text10;
        
        public Stimulsoft.Report.Components.StiText Text15;
        
        public Stimulsoft.Report.Components.StiText Text18;
        
        public Stimulsoft.Report.Components.StiText Text20;
        
        public Stimulsoft.Report.Components.StiText Text22;
        
        public Stimulsoft.Report.Components.StiText Text65;
        
        /// <summary>
        /// Detail band that repeats for rows of sp_cotCotizacionArticulos. Text98 and Text99 name
        /// this band as their scope, so their sums run over every row it prints rather than one
        /// group.
        /// </summary>
        public Stimulsoft.Report.Components.StiDataBand Datasp_cotCotizacionArticulos;
        
        public Stimulsoft.Report.Components.StiText Text127;
        
        public Stimulsoft.Report.Components.StiText Text3;
        
        public Stimulsoft.Report.Components.StiText Text11;
        
        public Stimulsoft.Report.Components.StiText Text12;
        
        public Stimulsoft.Report.Components.StiText Text13;
        
        public Stimulsoft.Report.Components.StiText Text19;
        
        public Stimulsoft.Report.Components.StiText Text21;
        
        public Stimulsoft.Report.Components.StiText Text23;
        
        public Stimulsoft.Report.Components.StiText Text14;
        
        public Stimulsoft.Report.Components.StiText Text42;
        
        public Stimulsoft.Report.Components.StiText Text77;
        
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
        
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand8;
        
        public Stimulsoft.Report.Components.StiText Text111;
        
        public Stimulsoft.Report.Components.StiText Text112;
        
        /// <summary>
        /// Accumulator for the per-seller quantity sum. Text112_GetValue_End reads it once the
        /// group is done and converts the result to decimal.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text112_Sum;
        
        public Stimulsoft.Report.Components.StiText Text113;
        
        /// <summary>
        /// Accumulator for the per-seller amount sum (quantity times price), read by
        /// Text113_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text113_Sum;
        
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;
        
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        
        public Stimulsoft.Report.Components.StiText Text91;
        
        public Stimulsoft.Report.Components.StiText Text98;
        
        /// <summary>
        /// Accumulator for the grand quantity total over the whole detail band, read by
        /// Text98_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text98_Sum;
        
        public Stimulsoft.Report.Components.StiText Text99;
        
        /// <summary>
        /// Accumulator for the grand amount total over the whole detail band, read by
        /// Text99_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text99_Sum;
        
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive5;
        
        public Stimulsoft.Report.Components.StiWatermark CotizacionesCerradas_Watermark;
        
        /// <summary>
        /// Page kept only when tipo is 3; its title text Text25 prints Abiertas. Its header and
        /// title handlers mirror those of CotizacionesCerradas.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage CotizacionesAbiertas;
        
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand3;
        
        public Stimulsoft.Report.Components.StiText Text24;
        
        public Stimulsoft.Report.Components.StiText Text25;
        
        public Stimulsoft.Report.Components.StiText Text26;
        
        public Stimulsoft.Report.Components.StiText Text27;
        
        public Stimulsoft.Report.Components.StiText Text28;
        
        public Stimulsoft.Report.Components.StiText Text29;
        
        public Stimulsoft.Report.Components.StiText Text57;
        
        public Stimulsoft.Report.Components.StiText Text58;
        
        public Stimulsoft.Report.Components.StiText Text59;
        
        public Stimulsoft.Report.Components.StiText Text60;
        
        public Stimulsoft.Report.Components.StiText Text61;
        
        public Stimulsoft.Report.Components.StiText Text62;
        
        public Stimulsoft.Report.Components.StiText Text80;
        
        public Stimulsoft.Report.Components.StiText Text83;
        
        public Stimulsoft.Report.Components.StiText Text89;
        
        public Stimulsoft.Report.Components.StiText Text90;
        
        public Stimulsoft.Report.Components.StiText Text92;
        
        /// <summary>
        /// Group header for this page, keyed on seller code just like GroupHeaderBand8.
        /// </summary>
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
        
        public Stimulsoft.Report.Components.StiText Text93;
        
        public Stimulsoft.Report.Components.StiText Text94;
        
        public Stimulsoft.Report.Components.StiText Text96;
        
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand3;
        
        public Stimulsoft.Report.Components.StiText Text100;
        
        public Stimulsoft.Report.Components.StiText Text101;
        
        public Stimulsoft.Report.Components.StiText Text105;
        
        public Stimulsoft.Report.Components.StiText Text106;
        
        public Stimulsoft.Report.Components.StiText Text120;
        
        public Stimulsoft.Report.Components.StiText Text121;
        
        public Stimulsoft.Report.Components.StiText Text122;
        
        public Stimulsoft.Report.Components.StiText Text123;
        
        public Stimulsoft.Report.Components.StiText Text124;
        
        public Stimulsoft.Report.Components.StiText Text125;
        
        public Stimulsoft.Report.Components.StiText Text126;
        
        public Stimulsoft.Report.Components.StiDataBand DataBand2;
        
        public Stimulsoft.Report.Components.StiText Text128;
        
        public Stimulsoft.Report.Components.StiText Text129;
        
        public Stimulsoft.Report.Components.StiText Text130;
        
        public Stimulsoft.Report.Components.StiText Text131;
        
        public Stimulsoft.Report.Components.StiText Text132;
        
        public Stimulsoft.Report.Components.StiText Text133;
        
        public Stimulsoft.Report.Components.StiText Text134;
        
        public Stimulsoft.Report.Components.StiText Text135;
        
        public Stimulsoft.Report.Components.StiText Text136;
        
        public Stimulsoft.Report.Components.StiText Text137;
        
        public Stimulsoft.Report.Components.StiText Text138;
        
        public Stimulsoft.Report.Components.StiText Text145;
        
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand2;
        
        public Stimulsoft.Report.Components.StiText Text139;
        
        public Stimulsoft.Report.Components.StiText Text140;
        
        /// <summary>
        /// Accumulator paired with Text140, following the same Sum-then-format pattern as
        /// Text112_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text140_Sum;
        
        public Stimulsoft.Report.Components.StiText Text141;
        
        /// <summary>
        /// Accumulator paired with Text141, following the same pattern as Text113_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text141_Sum;
        
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive2;
        
        public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
        
        public Stimulsoft.Report.Components.StiText Text142;
        
        public Stimulsoft.Report.Components.StiText Text143;
        
        /// <summary>
        /// Accumulator paired with Text143 in FooterBand3, following the same pattern as the
        /// grand-total accumulators Text98_Sum and Text99_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text143_Sum;
        
        public Stimulsoft.Report.Components.StiText Text144;
        
        /// <summary>
        /// Accumulator paired with Text144 in FooterBand3, following the same pattern as
        /// Text99_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text144_Sum;
        
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive4;
        
        public Stimulsoft.Report.Components.StiWatermark CotizacionesAbiertas_Watermark;
        
        public Stimulsoft.Report.Components.StiPage CotizacionesPendientes;
        
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand2;
        
        public Stimulsoft.Report.Components.StiText Text43;
        
        public Stimulsoft.Report.Components.StiText Text44;
        
        public Stimulsoft.Report.Components.StiText Text45;
        
        public Stimulsoft.Report.Components.StiText Text46;
        
        public Stimulsoft.Report.Components.StiText Text47;
        
        public Stimulsoft.Report.Components.StiText Text48;
        
        public Stimulsoft.Report.Components.StiText Text49;
        
        public Stimulsoft.Report.Components.StiText Text50;
        
        public Stimulsoft.Report.Components.StiText Text51;
        
        public Stimulsoft.Report.Components.StiText Text52;
        
        public Stimulsoft.Report.Components.StiText Text53;
        
        public Stimulsoft.Report.Components.StiText Text54;
        
        public Stimulsoft.Report.Components.StiText Text55;
        
        public Stimulsoft.Report.Components.StiText Text56;
        
        public Stimulsoft.Report.Components.StiText Text104;
        
        public Stimulsoft.Report.Components.StiText Text116;
        
        public Stimulsoft.Report.Components.StiText Text117;
        
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand7;
        
        public Stimulsoft.Report.Components.StiText Text16;
        
        public Stimulsoft.Report.Components.StiText Text17;
        
        public Stimulsoft.Report.Components.StiText Text119;
        
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand6;
        
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand2;
        
        public Stimulsoft.Report.Components.StiText Text63;
        
        public Stimulsoft.Report.Components.StiText Text64;
        
        public Stimulsoft.Report.Components.StiText Text66;
        
        public Stimulsoft.Report.Components.StiText Text67;
        
        public Stimulsoft.Report.Components.StiText Text68;
        
        public Stimulsoft.Report.Components.StiText Text69;
        
        public Stimulsoft.Report.Components.StiText Text70;
        
        public Stimulsoft.Report.Components.StiText Text71;
        
        public Stimulsoft.Report.Components.StiText Text72;
        
        public Stimulsoft.Report.Components.StiText Text73;
        
        public Stimulsoft.Report.Components.StiText Text5;
        
        public Stimulsoft.Report.Components.StiDataBand DataBand1;
        
        public Stimulsoft.Report.Components.StiText Text75;
        
        public Stimulsoft.Report.Components.StiText Text76;
        
        public Stimulsoft.Report.Components.StiText Text78;
        
        public Stimulsoft.Report.Components.StiText Text79;
        
        public Stimulsoft.Report.Components.StiText Text81;
        
        public Stimulsoft.Report.Components.StiText Text82;
        
        public Stimulsoft.Report.Components.StiText Text84;
        
        public Stimulsoft.Report.Components.StiText Text86;
        
        public Stimulsoft.Report.Components.StiText Text87;
        
        public Stimulsoft.Report.Components.StiText Text88;
        
        public Stimulsoft.Report.Components.StiText Text6;
        
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand6;
        
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand7;
        
        public Stimulsoft.Report.Components.StiText Text74;
        
        public Stimulsoft.Report.Components.StiText Text85;
        
        /// <summary>
        /// Accumulator paired with Text85 on the CotizacionesPendientes page, following the same
        /// pattern as Text112_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text85_Sum;
        
        public Stimulsoft.Report.Components.StiText Text108;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text108_Sum;
        
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive3;
        
        public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
        
        public Stimulsoft.Report.Components.StiText Text97;
        
        public Stimulsoft.Report.Components.StiText Text102;
        
        /// <summary>
        /// Accumulator paired with Text102 in FooterBand2, following the same pattern as
        /// Text98_Sum.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text102_Sum;
        
        public Stimulsoft.Report.Components.StiText Text103;
        
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text103_Sum;
        
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive6;
        
        public Stimulsoft.Report.Components.StiWatermark CotizacionesPendientes_Watermark;
        
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        
        public Report.sp_cotCotizacionArticulosDataSource sp_cotCotizacionArticulos;
        
        /// <summary>
        /// Supplies nombre_fantasia, rutemp and digemp for the company block in each page title.
        /// </summary>
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;
        
        public Report.conUnidadNegocioDataSource conUnidadNegocio;
        
        /// <summary>
        /// Supplies nomunineg and nomanalisis, the business-unit and analysis names shown in the
        /// filter header.
        /// </summary>
        public Report.datosfiltroDataSource datosfiltro;
        
        public Report.conAnalisisDataSource conAnalisis;
        
        public Report.priSucursalesDataSource priSucursales;
        
        /// <summary>
        /// Supplies nomsuc, the branch name printed when codsuc is not zero.
        /// </summary>
        public Report.DatosSucursalDataSource DatosSucursal;
        
        public Report.venVendodresDataSource venVendodres;
        
        /// <summary>
        /// Supplies nomven, the seller name printed when codven is not zero.
        /// </summary>
        public Report.datosFiltrosVenDataSource datosFiltrosVen;
        
        /// <summary>
        /// The component and data-source fields above are only assigned through
        /// InitializeComponent. Every handler below dereferences them, so it must run before
        /// rendering.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Runs against the CotizacionesCerradas page during rendering. The sender is cast to
        /// IStiBrush, IStiBorder and StiComponent, so it must implement all three.
        /// </summary>
        private void CotizacionesCerradas_Conditions(object sender, System.EventArgs e)
        {
            // Example: with tipo = 3 this branch runs, the page is blanked and disabled, and only
            // CotizacionesAbiertas of these two is kept. With tipo = 1 the page is left untouched.
            if (tipo != 1)
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cotizaciones por Articulos";
        }
        
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Label strings still go through CheckExcelValue and TextFormat here, like data
            // values, so the box's format settings apply to them too.
            e.Value = this.Text30.TextFormat.Format(((object)(this.CheckExcelValue(sender, "Emitidas"))));
        }
        
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // ToString with true renders the current sp_Registro_Sel value as text for the company
            // name line.
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia, true);
        }
        
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins the company RUT and its check digit, for example rutemp 12345678 and digemp 9
            // give "12345678 - 9".
            e.Value = (this.ToString(sender, this.sp_Registro_Sel.rutemp, true) + (" - " + this.ToString(sender, this.sp_Registro_Sel.digemp, true)));
        }
        
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde :";
        }
        
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta :";
        }
        
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Analisis :";
        }
        
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio :";
        }
        
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal :";
        }
        
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.datosfiltro.nomunineg, true);
        }
        
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.datosfiltro.nomanalisis, true);
        }
        
        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF is an ordinary method call, so DatosSucursal.nomsuc is read even when codsuc is
            // 0 and TODAS is chosen. The chosen text is then prefixed with "Sucursal:".
            e.Value = ("Sucursal:" + this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true));
        }
        
        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Reads the value bound to the @entregai parameter of the main data source, looked up
            // by that exact name. Renaming the parameter breaks this lookup.
            e.Value = this.Text40.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Parameters["@entregai"].ParameterValue))));
        }
        
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // End of the date range, read from @entregaf in the same way as Text40.
            e.Value = this.Text41.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Parameters["@entregaf"].ParameterValue))));
        }
        
        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the report's Today value, i.e. the date of rendering, not a date taken from
            // the data.
            e.Value = this.Text107.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.Today))));
        }
        
        public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor :";
        }
        
        public void Text115__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.IIF((this.codven == 0), "TODOS", this.datosFiltrosVen.nomven), true);
        }
        
        public void GroupHeaderBand8__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The value returned here is the grouping key; a new seller group begins when the
            // current row's codven differs from the previous row's.
            e.Value = this.sp_cotCotizacionArticulos.codven;
        }
        
        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text109.TextFormat.Format(((object)(this.CheckExcelValue(sender, "VENDEDOR"))));
        }
        
        public void Text110__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller name of the current row, printed in the seller group header next to the
            // VENDEDOR label and the ": " separator.
            e.Value = this.Text110.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Vendedor))));
        }
        
        public void Text118__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text118.TextFormat.Format(((object)(this.CheckExcelValue(sender, ": "))));
        }
        
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Grouping key for quotations; a new group starts whenever N_Cotizacion changes
            // between consecutive rows.
            e.Value = this.sp_cotCotizacionArticulos.N_Cotizacion;
        }
        
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° Cot.";
        }
        
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.EMISION";
        }
        
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Código";
        }
        
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Neg.";
        }
        
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ana.";
        }
        
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }
        
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        
        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.VENC.";
        }
        
        public void Text127__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Quotation number of the current detail row, formatted by Text127's TextFormat.
            e.Value = this.Text127.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.N_Cotizacion))));
        }
        
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins the customer's RUT-with-digit and the customer name with three spaces; both
            // parts are converted with ToString, so no TextFormat applies.
            e.Value = (this.ToString(sender, this.sp_cotCotizacionArticulos.RutDVCliente, true) + ("   " + this.ToString(sender, this.sp_cotCotizacionArticulos.Cliente, true)));
        }
        
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Issue date of the quotation, shaped by Text11's date format; Text77 prints the due
            // date the same way.
            e.Value = this.Text11.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.fecha_ingreso))));
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text12.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Articulo))));
        }
        
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text13.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Descripcion_Articulo))));
        }
        
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Requested quantity of the current row. This is the same column that the quantity
            // sums in Text112 and Text98 add up.
            e.Value = this.Text19.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Cantidad_Solicitada))));
        }
        
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text21.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.precio))));
        }
        
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Row total comes straight from the source's total column. The amount sums in Text113
            // and Text99 recompute Cantidad_Solicitada * precio instead, so they equal the sum of
            // this column only where total equals that product.
            e.Value = this.Text23.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.total))));
        }
        
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Analysis and business-unit codes (here and in Text42) are converted with ToString,
            // not through TextFormat.
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.Analisis, true);
        }
        
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.UNegocio, true);
        }
        
        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text77.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Fecha_Vencimiento))));
        }
        
        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text111.TextFormat.Format(((object)(this.CheckExcelValue(sender, "Total Vendedor"))));
        }
        
        public void Text112__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // This string is not the final text: it is a Sum expression over the current row's
            // quantity, scoped to GroupHeaderBand8, so it accumulates per seller.
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_cotCotizacionArticulos.Cantidad_Solicitada)}";
            // StoreToPrinted keeps the rendered box so its text can be replaced once the group has
            // been fully read. Text112_GetValue_End then supplies that final text.
            e.StoreToPrinted = true;
        }
        
        public string Text112_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the accumulated sum, converts it to decimal with ChangeType, and formats it.
            // For a seller with rows of quantity 2 and 3, the box prints 5.
            return this.Text112.TextFormat.Format(((object)(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text112_Sum.GetValue(), typeof(decimal), true)))))));
        }
        
        public void Text113__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sums quantity times price per seller. For example, rows of 2 at 10 and 3 at 5 give
            // 2*10 + 3*5 = 35.
            e.Value = "#%#{Sum(GroupHeaderBand8,sp_cotCotizacionArticulos.Cantidad_Solicitada * sp_cotCotizacionArticulos.precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text113_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Formats the per-seller amount held by Text113_Sum as decimal, e.g. the 35 from the
            // example above.
            return this.Text113.TextFormat.Format(((object)(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text113_Sum.GetValue(), typeof(decimal), true)))))));
        }
        
        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text91.TextFormat.Format(((object)(this.CheckExcelValue(sender, "TOTAL GENERAL"))));
        }
        
        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Scoped to the detail band instead of a group header, so the quantity sum runs over
            // all printed rows and gives the grand total.
            e.Value = "#%#{Sum(Datasp_cotCotizacionArticulos,sp_cotCotizacionArticulos.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text98_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text98.TextFormat.Format(((object)(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text98_Sum.GetValue(), typeof(decimal), true)))))));
        }
        
        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Grand amount total over all printed rows, computed as quantity times price per row,
            // like Text113 but without the per-seller reset.
            e.Value = "#%#{Sum(Datasp_cotCotizacionArticulos,sp_cotCotizacionArticulos.Cantidad_Solicitada * sp_cotCotizacionArticulos.precio )}";
            e.StoreToPrinted = true;
        }
        
        public string Text99_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Formats the grand amount held by Text99_Sum as decimal. In the two-row example above
            // it prints 35, the same as the single seller's subtotal.
            return this.Text99.TextFormat.Format(((object)(this.CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(this.Text99_Sum.GetValue(), typeof(decimal), true)))))));
        }
        
        private void CotizacionesAbiertas_Conditions(object sender, System.EventArgs e)
        {
            // Same blanking and disabling steps as CotizacionesCerradas_Conditions, but this page
            // survives only when tipo is 3.
            if (tipo != 3)
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cotizaciones por Artículos";
        }
        
        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Page subtitle for this page, formatted like Text30.
            e.Value = this.Text25.TextFormat.Format(((object)(this.CheckExcelValue(sender, "Abiertas"))));
        }
        
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text26 and Text27 print the same company name and RUT lines as Text4 and Text31.
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia, true);
        }
        
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = (this.ToString(sender, this.sp_Registro_Sel.rutemp, true) + (" - " + this.ToString(sender, this.sp_Registro_Sel.digemp, true)));
        }
        
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde :";
        }
        
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta :";
        }
        
        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Análisis :";
        }
        
        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio :";
        }
        
        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal :";
        }
        
        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.datosfiltro.nomunineg, true);
        }
        
        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.datosfiltro.nomanalisis, true);
        }
        
        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same branch rule as Text39: TODAS when codsuc is 0, otherwise the branch name, which
            // is read either way.
            e.Value = ("Sucursal:" + this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true));
        }
        
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text80 and Text83 print the @entregai and @entregaf values, as Text40 and Text41 do
            // on the first page.
            e.Value = this.Text80.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Parameters["@entregai"].ParameterValue))));
        }
        
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text83.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Parameters["@entregaf"].ParameterValue))));
        }
        
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text89.TextFormat.Format(((object)(this.CheckExcelValue(sender, this.Today))));
        }
        
        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor :";
        }
        
        public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.IIF((this.codven == 0), "TODOS", this.datosFiltrosVen.nomven), true);
        }
        
        public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Seller-code key for GroupHeaderBand2, matching GroupHeaderBand8 on the first page so
            // both pages group rows the same way.
            e.Value = this.sp_cotCotizacionArticulos.codven;
        }
    }
}
