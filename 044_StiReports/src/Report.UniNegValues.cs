/*
 * Supplies the values for the text components and group headers of a sales report broken down by
 * analysis and business unit. Data comes from each row of sp_venEstadistica_Analisis and from
 * report-level fields such as FecIni, FecFin, codsuc, tipo and datosfiltro. Plain handlers set
 * e.Value to a fixed caption or to a column run through ToString, or through CheckExcelValue and
 * the component's own TextFormat. Group-header handlers return the key that defines each group.
 * Net totals are deferred: a handler stores a "#%#" expression with StoreToPrinted, and the
 * matching _GetValue_End method later subtracts the second running total from the first and
 * formats the result. Two Conditions handlers disable components unless tipo is 3 for one layout
 * or 4 for the other.
 */
namespace StiReports
{
    
    /// <summary>
    /// Represents class Report inherited from the Stimulsoft.Report.StiReport class.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Caption text for the analysis group in the first detail listing: the current row's
        /// analisisdet, converted by the report's ToString helper with its third argument true, as
        /// most plain column texts in this class are.
        /// </summary>
        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }
        
        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prefixes the analysis code with a fixed label, so the cell reads "ANALISIS: "
            // followed by codanalisisdet as text; Text115 repeats this for the second listing.
            e.Value = "ANALISIS: " + this.ToString(sender, sp_venEstadistica_Analisis.codanalisisdet, true);
        }
        
        /// <summary>
        /// Group condition for GroupHeaderDocumentos: rows sharing one rutcte belong to one
        /// customer group, which is the scope Text104 sums over for its per-customer net total.
        /// </summary>
        public void GroupHeaderDocumentos__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venEstadistica_Analisis.rutcte;
        }
        
        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Customer name and rut for the customer group header; the same two columns appear
            // again per row in Text82 and Text32.
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }
        
        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }
        
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Column captions for the first detail table start here; the trailing CR-LF in this
            // and the "Tipo" caption adds an empty second line to those header cells.
            e.Value = "N° Doc.\r\n";
        }
        
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        
        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        
        public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        
        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        
        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tipo\r\n";
        }
        
        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Emission date cell: fecdoc passes through CheckExcelValue and is then formatted by
            // Text77's own TextFormat, so the date pattern is set on the component rather than in
            // this method.
            e.Value = Text77.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.fecdoc));
        }
        
        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Article description, quantity, unit price and line total follow the same pattern,
            // each using the TextFormat of the component it fills.
            e.Value = Text79.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.nomart));
        }
        
        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text81.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.cantidad));
        }
        
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text83.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.preuni));
        }
        
        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // pretot is the amount that the net totals add or subtract according to libro; this
            // cell shows it as stored, with no sign applied for rows whose libro is "-".
            e.Value = Text84.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.pretot));
        }
        
        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Unlike its neighbours, this cell skips CheckExcelValue and the component's
            // TextFormat; string.Format applies the dd/MM/yy pattern directly to codbus.
            e.Value = string.Format("{0:dd/MM/yy}", sp_venEstadistica_Analisis.codbus);
        }
        
        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Document number, customer name, document type alias and rut for each detail row, all
            // converted with the same ToString call.
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.numinv, true);
        }
        
        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }
        
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.alias_doc, true);
        }
        
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }
        
        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption placed beside Text104, the per-customer net total.
            e.Value = "TOTAL CLIENTE";
        }
        
        public void Text104__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The "#%#" prefix marks this text as an expression whose result is filled in after
            // rendering. StoreToPrinted keeps the placeholder on the printed component so
            // Text104_GetValue_End can replace it once the group is complete. Within the current
            // GroupHeaderDocumentos group, rows whose libro is "+" add pretot and rows whose libro
            // is "-" subtract it. Rows with any other libro value, including none, count in
            // neither sum. Example: pretot 1000 (+), 500 (+) and 200 (-) gives 1300.
            e.Value = "#%#{\r\nSumIf(GroupHeaderDocumentos,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.l" +
                "ibro == \"+\")\r\n-\r\nSumIf(GroupHeaderDocumentos,sp_venEstadistica_Analisis.pretot,sp_venEstadi" +
                "stica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Resolves Text104's deferred value: Text104_Sum1 and Text104_Sum2 are each converted to
        /// decimal with ChangeType, Sum2 is subtracted from Sum1 in the plus-minus order of the
        /// stored expression, and Text104's TextFormat formats the difference. Example: Sum1 1500
        /// and Sum2 200 give 1300. Decimal arithmetic keeps the amounts exact. A Sum2 larger than
        /// Sum1 yields a negative total, and the format decides how that is shown.
        /// </summary>
        public string Text104_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text104.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text104_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text104_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // This is the same expression as Text104 but over GroupHeaderAnalisis, so it shows the
            // net figure for the whole analysis group rather than for one customer.
            e.Value = "#%#{\r\nSumIf(GroupHeaderAnalisis,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.l" +
                "ibro == \"+\")\r\n-\r\nSumIf(GroupHeaderAnalisis,sp_venEstadistica_Analisis.pretot,sp_venEstadi" +
                "stica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text107_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Same resolution for the analysis-group total: Text107_Sum2 is subtracted from
            // Text107_Sum1 after both are converted to decimal, and Text107's format is applied.
            return Text107.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text107_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text107_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption built per analysis group; analisisdet "A1" gives "TOTAL ANALISIS A1".
            e.Value = "TOTAL ANALISIS " + this.ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }
        
        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL GENERAL ";
        }

        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Grand net total for the first listing: the SumIf scope is DataBand1 itself rather
            // than a group, so rows of every customer and analysis in that band count, added for
            // libro "+" and subtracted for libro "-". The trailing space in the "TOTAL GENERAL "
            // caption above is part of the printed text.
            e.Value = "#%#{\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.lib" +
                "ro == \"+\")\r\n-\r\nSumIf(DataBand1,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Anal" +
                "isis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text101_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts Text101_Sum1 and Text101_Sum2 to decimal, subtracts the second from the
            // first and formats the result with Text101's TextFormat, as Text104_GetValue_End
            // does.
            return Text101.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text101_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text101_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        /// <summary>
        /// Turns off any component wired to this handler unless tipo is 3. For any other tipo, the
        /// sender gets a transparent brush and no border sides and is set to Enabled false, so it
        /// is not rendered. When tipo is 3 nothing is touched and the designed look stays. The
        /// border is cloned before Side is changed, so the new setting goes on a fresh StiBorder
        /// and leaves the instance the component held before unchanged. The casts require the
        /// sender to implement both IStiBrush and IStiBorder.
        /// </summary>
        private void AnalisisUniNeg_Detalle_Conditions(object sender, System.EventArgs e)
        {
            if ((this.tipo != 3)) {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Page header of the detail layout: Time, the render time, is formatted with Text93's
            // TextFormat.
            e.Value = Text93.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }

        public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // PageNofM is deferred with "#%#" and StoreToPrinted because the total page count is
            // known only after every page is rendered; Text94_GetValue_End supplies the final
            // text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text94_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Called once rendering is complete, when PageNofM can report the total page count.
            return Text94.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }
        
        public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ventas Analisis/U.Negocio\r\n";
        }
        
        public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Start of the reported period; FecFin in Text103 is the end, and both take their
            // pattern from their component.
            e.Value = Text96.TextFormat.Format(this.CheckExcelValue(sender, this.FecIni));
        }
        
        public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        
        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company name from sp_Registro_Sel with a CR-LF appended, which adds a blank second
            // line to the cell.
            e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
        }
        
        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Today is formatted by Text100's own TextFormat, independently of the period dates.
            e.Value = Text100.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }
        
        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text103.TextFormat.Format(this.CheckExcelValue(sender, this.FecFin));
        }
        
        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        
        public void Text112__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Detalle por Documento";
        }
        
        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Filter line of the detail header. IIF picks "TODAS" when codsuc is 0 and otherwise
            // the branch name, so codsuc 0 prints "Sucursal:TODAS    Analisis:" followed by
            // nomanalisis and the business-unit part. As a method call, IIF receives both
            // arguments, so DatosSucursal.nomsuc is read even when codsuc is 0.
            e.Value = (("Sucursal:" + this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true)) 
                        + ("    Analisis:" + this.ToString(sender, this.datosfiltro.nomanalisis, true))) 
                        + ("    U.Negocio:" + this.ToString(sender, this.datosfiltro.nomunineg, true));
        }
        
        public void GroupHeaderBand5__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand5 in the second listing: rows sharing codanalisisdet
            // form one analysis group, the scope of the Text139 total.
            e.Value = sp_venEstadistica_Analisis.codanalisisdet;
        }
        
        public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }
        
        public void Text115__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "ANALISIS: " + this.ToString(sender, sp_venEstadistica_Analisis.codanalisisdet, true);
        }
        
        public void GroupHeaderBand7__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand7: rows sharing coduninegdet form one business-unit
            // group, the scope of the Text145 total.
            e.Value = sp_venEstadistica_Analisis.coduninegdet;
        }
        
        public void Text143__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.uninegdet, true);
        }
        
        public void Text144__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Business-unit caption; the cell reads "U.NEGOCIO: " followed by coduninegdet as
            // text.
            e.Value = "U.NEGOCIO: " + this.ToString(sender, sp_venEstadistica_Analisis.coduninegdet, true);
        }

        public void GroupHeaderBand6__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand6: rows sharing rutcte form one customer group, the
            // scope of the Text138 total.
            e.Value = sp_venEstadistica_Analisis.rutcte;
        }
        
        public void Text116__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }
        
        public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }
        
        public void Text118__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Column captions of the second listing, the same texts as Text19 to Text30.
            e.Value = "N° Doc.\r\n";
        }
        
        public void Text119__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        
        public void Text120__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text121__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        
        public void Text122__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        
        public void Text123__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        
        public void Text124__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        
        public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        public void Text126__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tipo\r\n";
        }
        
        public void Text127__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Row cells of the second listing mirror Text77 to Text84: each column passes through
            // CheckExcelValue and then the TextFormat of its own component.
            e.Value = Text127.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.fecdoc));
        }
        
        public void Text128__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text128.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.nomart));
        }

        public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text129.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.cantidad));
        }
        
        public void Text130__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text130.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.preuni));
        }
        
        public void Text131__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Line total shown as stored, whatever libro says; only the net totals apply the sign.
            e.Value = Text131.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.pretot));
        }
        
        public void Text132__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same direct dd/MM/yy formatting of codbus as Text87, again without CheckExcelValue
            // or a component format.
            e.Value = string.Format("{0:dd/MM/yy}", sp_venEstadistica_Analisis.codbus);
        }
        
        public void Text133__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.numinv, true);
        }
        
        public void Text134__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }
        
        public void Text135__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.alias_doc, true);
        }
        
        public void Text136__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }
        
        public void Text137__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption for Text138, the net total of one customer within the second listing.
            e.Value = "TOTAL CLIENTE";
        }
        
        public void Text138__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same plus-minus expression as Text104, scoped to GroupHeaderBand6, the customer
            // group of the second listing.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand6,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_An" +
                "alisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand6,sp_venEstadistica_Analisis.pretot,sp" +
                "_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text138_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts Text138_Sum1 and Text138_Sum2 to decimal, subtracts the second from the
            // first and formats the difference with Text138's TextFormat.
            return Text138.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text138_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text138_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        public void Text145__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net total per business unit: the same expression scoped to GroupHeaderBand7, so
            // every customer row inside that unit contributes.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand7,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_An" +
                "alisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand7,sp_venEstadistica_Analisis.pretot,sp" +
                "_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text145_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Subtracts Text145_Sum2 from Text145_Sum1 as decimals and formats the difference with
            // Text145's TextFormat.
            return Text145.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text145_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text145_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        public void Text146__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL U.NEGOCIO";
        }
        
        public void Text139__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net total per analysis group: the same expression scoped to GroupHeaderBand5,
            // labelled by the "TOTAL ANALISIS" caption in Text140.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand5,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_An" +
                "alisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand5,sp_venEstadistica_Analisis.pretot,sp" +
                "_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text139_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Subtracts Text139_Sum2 from Text139_Sum1 as decimals and formats the difference with
            // Text139's TextFormat.
            return Text139.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text139_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text139_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        public void Text140__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL ANALISIS";
        }
        
        public void Text141__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL GENERAL ";
        }
        
        public void Text142__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Grand net total of the second listing, scoped to the whole DataBand4 rather than to
            // any group.
            e.Value = "#%#{\r\nSumIf(DataBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.l" +
                "ibro == \"+\")\r\n-\r\nSumIf(DataBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_" +
                "Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text142_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Subtracts Text142_Sum2 from Text142_Sum1 as decimals and formats the difference with
            // Text142's TextFormat.
            return Text142.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text142_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text142_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        /// <summary>
        /// Counterpart of AnalisisUniNeg_Detalle_Conditions for the summary layout: any component
        /// wired here is disabled, made transparent and stripped of border sides unless tipo is 4.
        /// It also clones the border before clearing its sides.
        /// </summary>
        private void AnalisisUniNeg_Resumen_Conditions(object sender, System.EventArgs e)
        {
            if ((this.tipo != 4)) {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }
        
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The summary page header repeats the detail header's time, page counter, period,
            // company and date fields, each formatted by its own component.
            e.Value = Text12.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }
        
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred for the same reason as Text94: the total page count exists only after
            // rendering.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        public string Text16_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text16.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }
        
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text17.TextFormat.Format(this.CheckExcelValue(sender, this.FecIni));
        }
        
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        
        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
        }
        
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text26.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }
        
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Branch line only. The analysis and business-unit filters go to separate cells,
            // Text41 and Text42, instead of one combined string as in Text78. codsuc 0 prints
            // "Sucursal:TODAS".
            e.Value = "Sucursal:" + this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true);
        }
        
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text35.TextFormat.Format(this.CheckExcelValue(sender, this.FecFin));
        }
        
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Resumen por Cliente";
        }
        
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Report title for the summary layout, which differs from Text95 only in the plural
            // "Negocios" and the absence of a trailing line break.
            e.Value = "Ventas Analisis/U.Negocios";
        }
        
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Analisis:" + this.ToString(sender, this.datosfiltro.nomanalisis, true);
        }
        
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio:" + this.ToString(sender, this.datosfiltro.nomunineg, true);
        }
        
        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand3 in the summary: one group per codanalisisdet.
            e.Value = sp_venEstadistica_Analisis.codanalisisdet;
        }
        
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Code and name joined by " - "; codanalisisdet "01" with analisisdet "A1" gives "01 -
            // A1".
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.codanalisisdet, true) + " - " + this.ToString(sender, sp_venEstadistica_Analisis.analisisdet, true);
        }
        
        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "ANALISIS ";
        }
        
        public void GroupHeaderBand8__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand8: one group per coduninegdet inside the summary.
            e.Value = sp_venEstadistica_Analisis.coduninegdet;
        }
        
        public void Text147__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Business-unit code and name joined by " - ", as Text43 does for the analysis.
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.coduninegdet, true) + " - " + this.ToString(sender, sp_venEstadistica_Analisis.uninegdet, true);
        }
        
        public void Text148__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.NEGOCIO";
        }
        
        public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for GroupHeaderBand4: one group per rutcte, the scope of the net total in
            // Text67, the document count in Text70 and the quantity sum in Text63.
            e.Value = sp_venEstadistica_Analisis.rutcte;
        }
        
        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Summary column captions; the CR-LF in the count captions adds an empty second line
            // to those cells.
            e.Value = "Cant. Dctos.\r\n";
        }
        
        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }
        
        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Articulos.\r\n";
        }
        
        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }
        
        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net amount per customer in the summary: the same plus-minus SumIf expression scoped
            // to GroupHeaderBand4.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_An" +
                "alisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.pretot,sp" +
                "_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        
        public string Text67_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Subtracts Text67_Sum2 from Text67_Sum1 as decimals and formats the difference with
            // Text67's TextFormat, as for the detail totals.
            return Text67.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text67_Sum1.GetValue(), typeof(decimal), true)) - ((decimal)Stimulsoft.Report.StiReport.ChangeType(Text67_Sum2.GetValue(), typeof(decimal), true))));
        }
        
        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Counts documents per customer by distinct coddoc-numinv pairs, so several article
            // lines of one document count once. The "-" separator keeps pairs apart that would
            // otherwise join into the same text, for example coddoc 1 with numinv 23 ("1-23") and
            // coddoc 12 with numinv 3 ("12-3"). No libro condition applies, so documents of either
            // book are counted.
            e.Value = "#%#{CountDistinct(GroupHeaderBand4,sp_venEstadistica_Analisis.coddoc + \"-\" + sp_venEs" +
                "tadistica_Analisis.numinv)}";
            e.StoreToPrinted = true;
        }
        
        public string Text70_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // The distinct count is converted to long before formatting with Text70's TextFormat;
            // three distinct pairs print as 3 in that format.
            return Text70.TextFormat.Format(this.CheckExcelValue(sender, ((long)Stimulsoft.Report.StiReport.ChangeType(Text70_CountDistinct.GetValue(), typeof(long), true))));
        }
        
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }
        
        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Deferred sum of cantidad over the customer group. Unlike the amount totals it has no
            // libro condition, so quantities on "-" rows add instead of subtracting: 5 on a "+"
            // row and 2 on a "-" row give 7.
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_venEstadistica_Analisis.cantidad)}";
            e.StoreToPrinted = true;
        }
    }
}
