/*
 * Builds the text of a cash-register closing report titled "CIERRE DE CAJA". The header shows the
 * closing correlative, the cashier and two timestamps. Sections follow for issued documents,
 * payments, cash entries and cash exits, then the cash total. Each `*_GetValue` handler supplies
 * one text from the current row of its data source. Footer totals print a `#%#{Sum(...)}`
 * placeholder that a matching `_GetValue_End` method later replaces with the value of a Sum
 * aggregate service. Every section band's Conditions handler calls HideOnBlindClosing, so setting
 * CierreCiego to 1 before rendering blanks those sections, and two filters split Movimientos rows
 * into entries (tipodetalle 2) and exits (tipodetalle 3).
 */
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public long Coddoc;
        public long Grudoc;
        public long Numdoc;
        public int RutEmpresa;
        public string Rut_Empresa;
        public string correlativo;
        /// <summary>
        /// Read only by HideOnBlindClosing. Only the value 1 hides the sections; 0 (the default) or
        /// any other value leaves them as designed.
        /// </summary>
        public int CierreCiego;
        /// <summary>
        /// The handlers below reference these component fields directly, for example
        /// Text31.TextFormat, so each must be assigned before the report renders.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Page1;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text33;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text34;
        public Stimulsoft.Report.Components.StiText Text35;
        public Stimulsoft.Report.Components.StiText Text20;
        public Stimulsoft.Report.Components.StiText Text38;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand4;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text41;
        public Stimulsoft.Report.Components.StiText Text42;
        public Stimulsoft.Report.Components.StiText Text44;
        public Stimulsoft.Report.Components.StiDataBand DataPagosDetalle;
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Components.StiText Text45;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand7;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text47;
        /// <summary>
        /// Aggregate behind Text47's placeholder; Text47_GetValue_End reads its value once the
        /// DataPagosDetalle rows have been summed.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text47_Sum;
        public Stimulsoft.Report.Components.StiText Text48;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text48_Sum;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiText Text36;
        public Stimulsoft.Report.Components.StiText Text37;
        public Stimulsoft.Report.Components.StiDataBand DataBand3;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text26_Sum;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand2;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiDataBand DataBand4;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand2;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand3;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiDataBand DataBand2;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand5;
        public Stimulsoft.Report.Components.StiText Text39;
        public Stimulsoft.Report.Components.StiText Text40;
        public Stimulsoft.Report.Components.StiHeaderBand Headersp_venDetalle;
        public Stimulsoft.Report.Components.StiText Headersp_venDetalle_codbus;
        public Stimulsoft.Report.Components.StiText Headersp_venDetalle_nomart;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiText Text3;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Components.StiDataBand DataBand1;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiDataBand DatapvtDetalleEfectivo;
        public Stimulsoft.Report.Components.StiText DatapvtDetalleEfectivo_valor;
        public Stimulsoft.Report.Components.StiText DatapvtDetalleEfectivo_cantidad;
        public Stimulsoft.Report.Components.StiText DatapvtDetalleEfectivo_total;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand4;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand6;
        public Stimulsoft.Report.Components.StiText Text43;
        public Stimulsoft.Report.Components.StiText Text46;
        public Stimulsoft.Report.Components.StiText Text49;
        public Stimulsoft.Report.Components.StiText Text50;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand5;
        public Stimulsoft.Report.Components.StiText Text51;
        public Stimulsoft.Report.Components.StiText Text52;
        public Stimulsoft.Report.Components.StiText Text53;
        public Stimulsoft.Report.Components.StiText Text54;
        public Stimulsoft.Report.Components.StiText Text55;
        public Stimulsoft.Report.Components.StiText Text56;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive2;
        public Stimulsoft.Report.Components.StiDataBand DataBand5;
        public Stimulsoft.Report.Components.StiText Text57;
        public Stimulsoft.Report.Components.StiText Text58;
        public Stimulsoft.Report.Components.StiText Text59;
        public Stimulsoft.Report.Components.StiText Text60;
        public Stimulsoft.Report.Components.StiText Text61;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand8;
        public Stimulsoft.Report.Components.StiText Text62;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text63_Sum;
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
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
        /// Typed data sources whose current row the value, filter and condition handlers read; each
        /// handler sees the row its band is positioned on when it runs.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public pvtDetalleEfectivoDataSource pvtDetalleEfectivo;
        public PagosDataSource Pagos;
        public MovimientosDataSource Movimientos;
        public pvtMovCajaEncDataSource pvtMovCajaEnc;
        public venVendedoresDataSource venVendedores;
        public PagosDetalleDataSource PagosDetalle;
        public DetalleCierreNCDataSource DetalleCierreNC;

        /// <summary>
        /// InitializeComponent must run first, because every handler in this class reads fields and
        /// data sources that it populates.
        /// </summary>
        public Report()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Shared body of every section Conditions handler. It blanks the component passed as
        /// sender, but only when CierreCiego is 1. The sender must be usable as IStiBrush,
        /// IStiBorder and StiComponent; otherwise the casts below throw InvalidCastException.
        /// </summary>
        private void HideOnBlindClosing(object sender)
        {
            // Any value other than 1 returns here without touching the component, so normal
            // closings keep their designed brush, border and visibility.
            if (CierreCiego != 1)
                return;
            ((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // The border is cloned before Side is changed, so the change lands on a new StiBorder
            // object rather than on the instance the component held before.
            Stimulsoft.Report.Components.IStiBorder bordered = (Stimulsoft.Report.Components.IStiBorder)sender;
            bordered.Border = (Stimulsoft.Base.Drawing.StiBorder)bordered.Border.Clone();
            bordered.Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
            ((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
        }

        /// <summary>
        /// Prefixes the closing correlative with a fixed label, runs the result through
        /// CheckExcelValue, then applies Text22's own TextFormat.
        /// </summary>
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text22.TextFormat.Format(CheckExcelValue(sender, "CORRELATIVO: " + pvtMovCajaEnc.correlativocierre));
        }

        /// <summary>
        /// Joins cashier code and name with " - ". Each part goes through the report's
        /// ToString(sender, value, true) helper, so values that are not strings are converted
        /// before concatenation.
        /// </summary>
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CAJERO: " + ToString(sender, venVendedores.codven, true) + " - " + ToString(sender, venVendedores.nomven, true);
        }

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CIERRE DE CAJA";
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Inicio:";
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fin:";
        }

        /// <summary>
        /// The "hh:mm tt" pattern gives a 12-hour hour plus an AM/PM designator, and the designator
        /// text depends on the current culture. Two trailing spaces are appended to this timestamp
        /// only, not to Text38's.
        /// </summary>
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Format("{0:dd/MM/yyyy hh:mm tt}", pvtMovCajaEnc.fechacierre), true) + "  ";
        }

        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Format("{0:dd/MM/yyyy hh:mm tt}", pvtMovCajaEnc.fechainicio), true);
        }

        /// <summary>
        /// Section Conditions handlers like this one all delegate to HideOnBlindClosing, so the
        /// blind-closing rule lives in one place.
        /// </summary>
        private void HeaderBand4_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "DOCUMENTOS EMITIDOS";
        }

        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TIPO";
        }

        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CANT.";
        }

        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "MONTO";
        }

        private void DataPagosDetalle_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        /// <summary>
        /// PagosDetalle.monto goes through CheckExcelValue before Text31's TextFormat is applied.
        /// The same pattern is used for every numeric cell below.
        /// </summary>
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text31.TextFormat.Format(CheckExcelValue(sender, PagosDetalle.monto));
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, PagosDetalle.nomdoc, true);
        }

        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text45.TextFormat.Format(CheckExcelValue(sender, PagosDetalle.cantidad));
        }

        private void FooterBand7_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL VENTAS";
        }

        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The text is a placeholder, not a number. With StoreToPrinted set, the engine keeps
            // the rendered component and later swaps in Text47_GetValue_End's result, so the total
            // covers every DataPagosDetalle row, including rows on later pages.
            e.Value = "#%#{Sum(DataPagosDetalle,PagosDetalle.monto)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads the accumulated sum from Text47_Sum and converts it to decimal with ChangeType. It
        /// then formats the result the same way as a detail cell. If no rows printed, the sum
        /// service's value is whatever it reports for an empty set.
        /// </summary>
        public string Text47_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
             return Text47.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text47_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same deferred-total pattern as Text47, but summing the document count (cantidad)
            // instead of the amount.
            e.Value = "#%#{Sum(DataPagosDetalle,PagosDetalle.cantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text48_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
             // The count sum is also converted to decimal, so Text48's TextFormat decides whether
             // decimals are shown.
             return Text48.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text48_Sum.GetValue(), typeof(decimal), true)));
        }

        private void HeaderBand1_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PAGOS";
        }

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "APERTURA";
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The opening amount is turned into a string by "{0:N0}" before TextFormat runs. The
            // number is therefore already rounded to no decimals with group separators: 1234567.8
            // becomes "1,234,568" under an en-US culture. Text37's TextFormat then only sees a
            // string.
            e.Value = Text37.TextFormat.Format(CheckExcelValue(sender, Format("{0:N0}", pvtMovCajaEnc.monto)));
        }

        private void DataBand3_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Pagos.nompag, true);
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text13.TextFormat.Format(CheckExcelValue(sender, Pagos.monto));
        }

        private void FooterBand1_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL PAGOS";
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred total of Pagos.monto over DataBand3, resolved in Text26_GetValue_End from
            // Text26_Sum.
            e.Value = "#%#{Sum(DataBand3,Pagos.monto)}";
            e.StoreToPrinted = true;
        }

        public string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
             return Text26.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text26_Sum.GetValue(), typeof(decimal), true)));
        }

        private void HeaderBand2_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "ENTRADAS";
        }

        private void DataBand4_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void DataBand4__GetFilter(object sender, Stimulsoft.Report.Events.StiFilterEventArgs e)
        {
            // Keeps only Movimientos rows whose tipodetalle, compared as lowercase text, equals
            // "2". For example, tipodetalle 2 prints here, 3 goes to DataBand2's filter, and any
            // other value appears in neither band.
            e.Value = Movimientos.tipodetalle.ToString().ToLower() == ToString("2").ToLower();
        }

        private void Text15_Conditions(object sender, System.EventArgs e)
        {
            // For movement rows whose tipo is 1, forces a fixed look: black text, transparent
            // background, Arial 8 and no border. It also re-enables the component. Rows with any
            // other tipo keep the designed appearance.
            if (Movimientos.tipo.ToString().ToLower() == ToString("1").ToLower())
            {
                ((Stimulsoft.Report.Components.IStiTextBrush)sender).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
                ((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                // StiConditionPermissions.All lets ApplyFont replace every font attribute, not
                // only selected ones.
                Stimulsoft.Report.Components.StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8f), Stimulsoft.Report.Components.StiConditionPermissions.All);
                Stimulsoft.Report.Components.IStiBorder bordered = (Stimulsoft.Report.Components.IStiBorder)sender;
                // Cloned before Side is set, for the same reason as in HideOnBlindClosing.
                bordered.Border = (Stimulsoft.Base.Drawing.StiBorder)bordered.Border.Clone();
                bordered.Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)sender).Enabled = true;
            }
        }

        /// <summary>
        /// Companion to Text15_Conditions with the same tipo check. For tipo 1 rows it overwrites
        /// the printed text with "APERTURA", so the row's descripcion from Text15__GetValue is not
        /// shown.
        /// </summary>
        private void Text15_ConditionsTextValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            if (Movimientos.tipo.ToString().ToLower() == ToString("1").ToLower())
            {
                ((Stimulsoft.Report.Components.StiText)sender).TextValue = ToString(sender, "APERTURA", true);
            }
        }

        /// <summary>
        /// Default text for the movement row. It is replaced by "APERTURA" when
        /// Text15_ConditionsTextValue matches.
        /// </summary>
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Movimientos.descripcion, true);
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text16.TextFormat.Format(CheckExcelValue(sender, Movimientos.monto));
        }

        private void FooterBand2_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL ENTRADAS";
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred total of Movimientos.monto restricted to DataBand4. Only rows that pass the
            // tipodetalle "2" filter are summed, so it totals entries only.
            e.Value = "#%#{Sum(DataBand4,Movimientos.monto)}";
            e.StoreToPrinted = true;
        }

        public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
             return Text24.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text24_Sum.GetValue(), typeof(decimal), true)));
        }

        private void HeaderBand3_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "SALIDAS";
        }

        private void DataBand2_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void DataBand2__GetFilter(object sender, Stimulsoft.Report.Events.StiFilterEventArgs e)
        {
            // Exits filter: keeps rows whose tipodetalle text equals "3". It mirrors
            // DataBand4__GetFilter, so a row can satisfy at most one of the two.
            e.Value = Movimientos.tipodetalle.ToString().ToLower() == ToString("3").ToLower();
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, Movimientos.descripcion, true);
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text11.TextFormat.Format(CheckExcelValue(sender, Movimientos.monto));
        }

        private void FooterBand3_Conditions(object sender, System.EventArgs e)
        {
            HideOnBlindClosing(sender);
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL SALIDAS";
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred total over DataBand2, so only rows with tipodetalle "3" reach Text28_Sum.
            e.Value = "#%#{Sum(DataBand2,Movimientos.monto)}";
            e.StoreToPrinted = true;
        }

        public string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
             // Reads Text28_Sum after the exits band has finished. This is the same conversion and
             // formatting as the other footer totals.
             return Text28.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(this.Text28_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL EFECTIVO CAJA";
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The cash total is read directly from pvtMovCajaEnc.efectivocaja. It is not derived
            // from the entries, exits or payments totals printed above.
            e.Value = Text40.TextFormat.Format(CheckExcelValue(sender, pvtMovCajaEnc.efectivocaja));
        }

        private void Headersp_venDetalle_Conditions(object sender, System.EventArgs e)
        {
            // Hides the column header above the cash-count rows, whose texts are bound to
            // pvtDetalleEfectivo fields.
            HideOnBlindClosing(sender);
        }

        public void Headersp_venDetalle_codbus__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TIPO";
        }

        public void Headersp_venDetalle_nomart__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "MONTO";
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The value ends with a carriage return and line feed, so the label renders with a
            // trailing empty line. Text3 does the same.
            e.Value = "CANT.\r\n";
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL\r\n";
        }
    }
}
