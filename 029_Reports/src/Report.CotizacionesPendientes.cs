namespace Reports
{
    using System;
    using Stimulsoft.Controls;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    
    
    /// <summary>
    /// Summary description for Stimulsoft.Report.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        
        /// <summary>
        /// Seller caption for the GroupHeaderBand2 layout. The literal goes through CheckExcelValue
        /// and then this component's TextFormat, the same path the formatted data fields in this
        /// class take.
        /// </summary>
        public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text93.TextFormat.Format(this.CheckExcelValue(sender, "VENDEDOR"));
        }

        public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Reads Vendedor from whichever row of sp_cotCotizacionArticulos is current when the
            // component renders.
            e.Value = this.Text94.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Vendedor));
        }

        public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text96.TextFormat.Format(this.CheckExcelValue(sender, ": "));
        }

        /// <summary>
        /// The column captions from here through Text126 are fixed strings assigned directly, with
        /// no CheckExcelValue or TextFormat step.
        /// </summary>
        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° Cot.";
        }

        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }

        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.EMISION";
        }

        public void Text106__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Código";
        }

        public void Text120__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        public void Text121__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Neg.";
        }

        public void Text122__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ana.";
        }

        public void Text123__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text124__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }

        public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }

        public void Text126__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.VENC.";
        }

        public void Text128__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The row fields from here to Text145 read the current data row. Each formatted field
            // uses its own component's TextFormat, so a change to a number or date format belongs
            // on that component, not in this handler.
            e.Value = this.Text128.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.N_Cotizacion));
        }

        public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Text columns go through ToString(sender, value, true) instead of TextFormat, so
            // Cliente is shown as plain text and no format from the component is applied.
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.Cliente, true);
        }

        public void Text130__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text130.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.fecha_ingreso));
        }

        public void Text131__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text131.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Articulo));
        }

        public void Text132__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text132.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Descripcion_Articulo));
        }

        public void Text133__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text133.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Cantidad_Solicitada));
        }

        public void Text134__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text134.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.precio));
        }

        public void Text135__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Takes the amount from the row's total column as delivered by the data source. The
            // DataBand1 layout's amount totals are built from Cantidad_Solicitada times precio
            // instead.
            e.Value = this.Text135.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.total));
        }

        public void Text136__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.Analisis, true);
        }

        public void Text137__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.UNegocio, true);
        }

        public void Text138__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text138.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Fecha_Vencimiento));
        }

        public void Text145__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The client identifier has its own component in this layout. The DataBand1 layout
            // joins it with the client name in Text76.
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.RutDVCliente, true);
        }

        public void Text139__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the seller subtotal row for the GroupHeaderBand2 layout.
            e.Value = this.Text139.TextFormat.Format(this.CheckExcelValue(sender, "Total Vendedor"));
        }

        public void Text140__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // This string is only the summary expression. The printed figure comes from
            // Text140_Sum, which GroupHeaderBand2__Rendering feeds with each row.
            // Text140_GetValue_End formats it once GroupHeaderBand2__EndRender registers that
            // delegate. StoreToPrinted keeps the printed component so it can receive that final
            // value.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotCotizacionArticulos.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text140_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts the accumulated sum to decimal with ChangeType before formatting. For
            // example, a group with quantities 3 and 2 leaves 5 in Text140_Sum, and this returns 5
            // in Text140's format.
            return this.Text140.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text140_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text141__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Uses the same scheme as Text140, but sums the total column per seller group.
            // Text141_Sum is fed with total in GroupHeaderBand2__Rendering, so this expression and
            // the accumulator agree.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotCotizacionArticulos.total)}";
            e.StoreToPrinted = true;
        }

        public string Text141_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text141.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text141_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text142__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the grand total row of the GroupHeaderBand2 layout.
            e.Value = this.Text142.TextFormat.Format(this.CheckExcelValue(sender, "TOTAL GENERAL"));
        }

        public void Text143__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The scope is DataBand2 rather than the group. Text143_Sum is reset in
            // DataBand2__BeginRender and fed in DataBand2__Rendering, so it gathers the rows of
            // the whole band instead of one seller.
            e.Value = "#%#{Sum(DataBand2,sp_cotCotizacionArticulos.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text143_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Same decimal conversion and formatting as Text140_GetValue_End, applied to the
            // band-wide quantity sum.
            return this.Text143.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text143_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text144__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_cotCotizacionArticulos.total)}";
            e.StoreToPrinted = true;
        }

        public string Text144_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Formats the band-wide sum of the total column held in Text144_Sum.
            return this.Text144.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text144_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Condition handler attached to a component through the designer.
        /// </summary>
        private void CotizacionesPendientes_Conditions(object sender, System.EventArgs e)
        {
            // When tipo is anything other than 2, the component gets a transparent brush, no
            // border sides and Enabled set to false, so it is left out of the output. With tipo
            // equal to 2, nothing here runs and the designed look stays. For example, tipo 1 hides
            // it and tipo 2 shows it. Before Side is changed, the border is replaced by a clone,
            // so the edit applies to a copy and not to the border object the component held
            // before.
            if ((this.tipo != 2))
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Report title; like the other captions it is a fixed string assigned directly.
            e.Value = "Cotizaciones por Articulos";
        }

        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The fixed status word in the header is formatted like the other header literals,
            // through CheckExcelValue and Text44's TextFormat.
            e.Value = this.Text44.TextFormat.Format(this.CheckExcelValue(sender, "Cerradas"));
        }

        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company name comes from sp_Registro_Sel and is shown as plain text.
            e.Value = this.ToString(sender, this.sp_Registro_Sel.nombre_fantasia, true);
        }

        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins rutemp and digemp with " - " between them. For example, rutemp 123 and digemp
            // 4 give "123 - 4".
            e.Value = (this.ToString(sender, this.sp_Registro_Sel.rutemp, true) + (" - " + this.ToString(sender, this.sp_Registro_Sel.digemp, true)));
        }

        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde :";
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta :";
        }

        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Analisis :";
        }

        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio :";
        }

        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal :";
        }

        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Filter descriptions for the header come from the datosfiltro source and are not
            // formatted.
            e.Value = this.ToString(sender, this.datosfiltro.nomunineg, true);
        }

        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.datosfiltro.nomanalisis, true);
        }

        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF chooses "TODAS" when codsuc is 0 and DatosSucursal.nomsuc otherwise. The result
            // is prefixed with "Sucursal:" with no space, so codsuc 0 prints "Sucursal:TODAS".
            e.Value = ("Sucursal:" + this.ToString(sender, this.IIF((this.codsuc == 0), "TODAS", this.DatosSucursal.nomsuc), true));
        }

        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The header's date range is read from the data source's @entregai and @entregaf query
            // parameters. It therefore shows the values passed to the query, not dates taken from
            // the returned rows.
            e.Value = this.Text55.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Parameters["@entregai"].ParameterValue));
        }

        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text56.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Parameters["@entregaf"].ParameterValue));
        }

        public void Text104__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Today is the report engine's current date at render time, formatted by Text104.
            e.Value = this.Text104.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }

        public void Text116__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor :";
        }

        public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.IIF((this.codven == 0), "TODOS", this.datosFiltrosVen.nomven), true);
        }

        public void GroupHeaderBand7__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Grouping key of the seller group in the DataBand1 layout. A new group begins
            // whenever codven differs from the previous row's value. GroupHeaderBand7__BeginRender
            // then resets the Text85 and Text108 totals.
            e.Value = this.sp_cotCotizacionArticulos.codven;
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller caption for the GroupHeaderBand7 layout, mirroring Text93.
            e.Value = this.Text16.TextFormat.Format(this.CheckExcelValue(sender, "VENDEDOR"));
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text17.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Vendedor));
        }

        public void Text119__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text119.TextFormat.Format(this.CheckExcelValue(sender, ": "));
        }

        public void GroupHeaderBand6__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Second grouping level, by quotation number, nested under the seller group. It has no
            // totals of its own in this class.
            e.Value = this.sp_cotCotizacionArticulos.N_Cotizacion;
        }

        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Column captions of the DataBand1 layout, mirroring Text100 through Text126 of the
            // other layout.
            e.Value = "N° Cot.";
        }

        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }

        public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.EMISION";
        }

        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Código";
        }

        public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Neg.";
        }

        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ana.";
        }

        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }

        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.VENC.";
        }

        private void DataBand1_Conditions(object sender, System.EventArgs e)
        {
            // estado is converted to decimal with ChangeType before the comparison. Only a value
            // equal to 2 changes anything: the band then gets a transparent brush, no border sides
            // and Enabled set to true, with the border cloned before editing as in
            // CotizacionesPendientes_Conditions. Any other estado leaves DataBand1 as designed.
            if (((decimal)(StiReport.ChangeType(this.sp_cotCotizacionArticulos.estado, typeof(decimal), true))) == 2)
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = true;
            }
        }

        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text75.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.N_Cotizacion));
        }

        public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Client identifier and name share one column, separated by three spaces. For example,
            // "1-9" and "ACME" give "1-9   ACME".
            e.Value = (this.ToString(sender, this.sp_cotCotizacionArticulos.RutDVCliente, true) + ("   " + this.ToString(sender, this.sp_cotCotizacionArticulos.Cliente, true)));
        }

        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text78.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.fecha_ingreso));
        }

        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text79.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Articulo));
        }

        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text81.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Descripcion_Articulo));
        }

        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text82.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Cantidad_Solicitada));
        }

        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text84.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.precio));
        }

        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Per-row amount still comes from the total column, even though this layout's
            // subtotals use quantity times price.
            e.Value = this.Text86.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.total));
        }

        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.Analisis, true);
        }

        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_cotCotizacionArticulos.UNegocio, true);
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text6.TextFormat.Format(this.CheckExcelValue(sender, this.sp_cotCotizacionArticulos.Fecha_Vencimiento));
        }

        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the seller subtotal row for the GroupHeaderBand7 layout.
            e.Value = this.Text74.TextFormat.Format(this.CheckExcelValue(sender, "Total Vendedor"));
        }

        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same deferred-sum scheme as Text140, scoped to GroupHeaderBand7. Text85_Sum is reset
            // at each new seller and formatted by Text85_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand7,sp_cotCotizacionArticulos.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text85_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text85.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text85_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text108__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The amount subtotal is built from Cantidad_Solicitada times precio per row, not from
            // the total column. For example, rows 3 x 10 and 2 x 5 give 40.
            // GroupHeaderBand7__Rendering feeds the same product into Text108_Sum.
            e.Value = "#%#{Sum(GroupHeaderBand7,sp_cotCotizacionArticulos.Cantidad_Solicitada * sp_cotCotizacionArticulos.precio)}";
            e.StoreToPrinted = true;
        }

        public string Text108_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts the product sum to decimal and formats it with Text108's TextFormat.
            return this.Text108.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text108_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the grand total row of the DataBand1 layout.
            e.Value = this.Text97.TextFormat.Format(this.CheckExcelValue(sender, "TOTAL GENERAL"));
        }

        public void Text102__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Band-wide quantity sum over DataBand1. It is reset in DataBand1__BeginRender and fed
            // in DataBand1__Rendering.
            e.Value = "#%#{Sum(DataBand1,sp_cotCotizacionArticulos.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }

        public string Text102_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text102.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text102_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Band-wide amount as the sum of quantity times price. Text103_Sum is fed with the
            // same product in DataBand1__Rendering.
            e.Value = "#%#{Sum(DataBand1,sp_cotCotizacionArticulos.Cantidad_Solicitada * sp_cotCotizacionArticulos.precio )}";
            e.StoreToPrinted = true;
        }

        public string Text103_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Formats the band-wide amount held in Text103_Sum after converting it to decimal.
            return this.Text103.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text103_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Clears both the accumulator and the text of Text112 and Text113 when the band starts.
        /// This makes each group start from zero and keeps earlier text from carrying over. The
        /// same reset pattern repeats for every band below.
        /// </summary>
        public void GroupHeaderBand8__BeginRender(object sender, System.EventArgs e)
        {
            this.Text112_Sum.Init();
            this.Text112.TextValue = "";
            this.Text113_Sum.Init();
            this.Text113.TextValue = "";
        }

        /// <summary>
        /// Resets the Text98 and Text99 totals when Datasp_cotCotizacionArticulos begins rendering.
        /// </summary>
        public void Datasp_cotCotizacionArticulos__BeginRender(object sender, System.EventArgs e)
        {
            this.Text98_Sum.Init();
            this.Text98.TextValue = "";
            this.Text99_Sum.Init();
            this.Text99.TextValue = "";
        }

        /// <summary>
        /// Reset for the GroupHeaderBand2 seller subtotals. It must run before
        /// GroupHeaderBand2__Rendering adds rows, or the previous seller's amounts would be
        /// included.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text140_Sum.Init();
            this.Text140.TextValue = "";
            this.Text141_Sum.Init();
            this.Text141.TextValue = "";
        }

        /// <summary>
        /// Reset for the DataBand2 grand totals fed by DataBand2__Rendering.
        /// </summary>
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text143_Sum.Init();
            this.Text143.TextValue = "";
            this.Text144_Sum.Init();
            this.Text144.TextValue = "";
        }

        /// <summary>
        /// Reset for the GroupHeaderBand7 seller subtotals, run at the start of each seller group.
        /// </summary>
        public void GroupHeaderBand7__BeginRender(object sender, System.EventArgs e)
        {
            this.Text85_Sum.Init();
            this.Text85.TextValue = "";
            this.Text108_Sum.Init();
            this.Text108.TextValue = "";
        }

        /// <summary>
        /// Reset for the DataBand1 grand totals.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text102_Sum.Init();
            this.Text102.TextValue = "";
            this.Text103_Sum.Init();
            this.Text103.TextValue = "";
        }

        public void GroupHeaderBand8__EndRender(object sender, System.EventArgs e)
        {
            // Registers the delegates Text112_GetValue_End and Text113_GetValue_End as the text
            // source once the band finishes. Text112 and Text113 then show the sums gathered while
            // it rendered.
            this.Text112.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text112_GetValue_End));
            this.Text113.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text113_GetValue_End));
        }

        public void Datasp_cotCotizacionArticulos__EndRender(object sender, System.EventArgs e)
        {
            // Registers the end delegates for Text98 and Text99, which format the sums built up in
            // Datasp_cotCotizacionArticulos__Rendering.
            this.Text98.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text98_GetValue_End));
            this.Text99.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text99_GetValue_End));
        }

        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
            // After the group's rows have been added, points Text140 and Text141 at their
            // formatting delegates so the stored printed text receives the final figures.
            this.Text140.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text140_GetValue_End));
            this.Text141.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text141_GetValue_End));
        }

        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
            this.Text143.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text143_GetValue_End));
            this.Text144.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text144_GetValue_End));
        }

        public void GroupHeaderBand7__EndRender(object sender, System.EventArgs e)
        {
            // Same end step for the GroupHeaderBand7 subtotals Text85 and Text108.
            this.Text85.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text85_GetValue_End));
            this.Text108.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text108_GetValue_End));
        }

        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text102.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text102_GetValue_End));
            this.Text103.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text103_GetValue_End));
        }

        public void GroupHeaderBand8__Rendering(object sender, System.EventArgs e)
        {
            // Each rendered row adds its quantity and its quantity times price. For example, a row
            // with 4 units at 2.5 adds 4 and 10.
            this.Text112_Sum.CalcItem(this.sp_cotCotizacionArticulos.Cantidad_Solicitada);
            this.Text113_Sum.CalcItem((this.sp_cotCotizacionArticulos.Cantidad_Solicitada * this.sp_cotCotizacionArticulos.precio));
        }

        public void Datasp_cotCotizacionArticulos__Rendering(object sender, System.EventArgs e)
        {
            this.Text98_Sum.CalcItem(this.sp_cotCotizacionArticulos.Cantidad_Solicitada);
            this.Text99_Sum.CalcItem((this.sp_cotCotizacionArticulos.Cantidad_Solicitada * this.sp_cotCotizacionArticulos.precio));
        }

        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
            this.Text140_Sum.CalcItem(this.sp_cotCotizacionArticulos.Cantidad_Solicitada);
            // This layout adds the row's total column instead of computing quantity times price,
            // matching the Text141 expression.
            this.Text141_Sum.CalcItem(this.sp_cotCotizacionArticulos.total);
        }

        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {
            this.Text143_Sum.CalcItem(this.sp_cotCotizacionArticulos.Cantidad_Solicitada);
            // Adds each DataBand2 row to the band-wide sums that Text143 and Text144 format at the
            // end.
            this.Text144_Sum.CalcItem(this.sp_cotCotizacionArticulos.total);
        }

        public void GroupHeaderBand7__Rendering(object sender, System.EventArgs e)
        {
            this.Text85_Sum.CalcItem(this.sp_cotCotizacionArticulos.Cantidad_Solicitada);
            // Feeds the seller subtotals of the DataBand1 layout with quantity and with quantity
            // times price, matching the Text85 and Text108 expressions.
            this.Text108_Sum.CalcItem((this.sp_cotCotizacionArticulos.Cantidad_Solicitada * this.sp_cotCotizacionArticulos.precio));
        }

        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text102_Sum.CalcItem(this.sp_cotCotizacionArticulos.Cantidad_Solicitada);
            // Feeds the DataBand1 grand totals. These accumulators are reset only in
            // DataBand1__BeginRender, so they span every row of the band.
            this.Text103_Sum.CalcItem((this.sp_cotCotizacionArticulos.Cantidad_Solicitada * this.sp_cotCotizacionArticulos.precio));
        }
    }
}
