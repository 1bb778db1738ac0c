/*
 * Accumulates column totals for a Stimulsoft report and shows them when each data band finishes.
 * Each time a band renders a row, its Rendering handler passes that row's field values to the
 * matching sum aggregators. When the band ends, its EndRender handler sets the matching text
 * components to read from their end-of-render value getters. The aggregators and getters are the
 * state shared between each band's two handlers.
 */
#pragma warning disable 1591

namespace Reports {
    
    
    /// <summary>
    /// Report
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport {
        
        /// <summary>
        /// After DataBand1 finishes, Text82 takes its text from the Text82_GetValue_End getter
        /// instead of a per-row value.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text82)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text82_GetValue_End));
        }
        
        /// <summary>
        /// These three texts pair with the three aggregators that Dataproduccion__Rendering fills
        /// for each row.
        /// </summary>
        public void Dataproduccion__EndRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text89)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text89_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text92)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text92_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text91)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text91_GetValue_End));
        }
        
        public void DataBand2__EndRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text84)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text84_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text41)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text41_GetValue_End));
        }
        
        public void DataBand6__EndRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text86)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text86_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text43)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text43_GetValue_End));
        }
        
        /// <summary>
        /// Runs once for each DataBand1 row and adds that row's npDetalle.total to Text82_Sum.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text82_Sum)).CalcItem(this.npDetalle.total);
        }
        
        /// <summary>
        /// Text92_Sum gets a computed difference rather than a field value: a row with cantidadNp
        /// 10 and cantProceso 4 adds 6, while Text89_Sum and Text91_Sum add 10 and 4.
        /// </summary>
        public void Dataproduccion__Rendering(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text89_Sum)).CalcItem(this.conPlanificacion.cantidadNp);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text91_Sum)).CalcItem(this.conPlanificacion.cantProceso);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text92_Sum)).CalcItem((this.conPlanificacion.cantidadNp - this.conPlanificacion.cantProceso));
        }
        
        /// <summary>
        /// Both aggregators read the same despachos row, so the neto and cantidad sums each add one
        /// item per row.
        /// </summary>
        public void DataBand2__Rendering(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text84_Sum)).CalcItem(this.despachos.neto);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text41_Sum)).CalcItem(this.despachos.cantidad);
        }
        
        /// <summary>
        /// The same per-row pairing applies here, with facturacion rows feeding Text86_Sum and
        /// Text43_Sum.
        /// </summary>
        public void DataBand6__Rendering(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text86_Sum)).CalcItem(this.facturacion.neto);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text43_Sum)).CalcItem(this.facturacion.cantidad);
        }
        
        /// <summary>
        /// Once ReportWordsToEnd finishes rendering, Text154 reads from its end-of-render getter.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e) {
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text154)).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text154_GetValue_End));
        }
    }
}
#pragma warning restore 1591
