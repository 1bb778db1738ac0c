// The total handlers that the report's file lacks: each group band (and the data band, for the
// report totals) clears its sums when it opens (BeginRender), adds every row to them (Rendering)
// and gives the footer texts their final value through the _GetValue_End methods of Report.cs when
// it closes (EndRender); ReportWordsToEnd__EndRender fills the page count. Written from the Sum
// expressions of the texts' GetValue handlers, in the form of report 050's handlers.
namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Adds the current row's discount, net, quantity, commission and subtotal columns to five
        /// running sums, one per column. Each sum is read back later through its matching
        /// _GetValue_End method, so a sum and the column it takes must stay paired as written here.
        /// </summary>
        public void GroupHeaderBand4__Rendering(object sender, System.EventArgs e)
        {
            this.Text16_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            this.Text17_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            this.Text64_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            this.Text3_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            this.Text10_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }

        /// <summary>
        /// Each text gets a delegate instead of a fixed string. Its value is then produced by the
        /// matching _GetValue_End method at this point, after the rows have been added to the sums.
        /// </summary>
        public void GroupHeaderBand4__EndRender(object sender, System.EventArgs e)
        {
            this.Text16.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text16_GetValue_End));
            this.Text17.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text17_GetValue_End));
            this.Text64.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text64_GetValue_End));
            this.Text3.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text3_GetValue_End));
            this.Text10.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text10_GetValue_End));
        }

        /// <summary>
        /// Opens one instance of the innermost group, whose totals print in GroupFooterBand3. Init
        /// sets each sum back to zero, so every group starts fresh. For example, with rows of 10
        /// and 5 in one group and 7 in the next, the second footer shows 7, not 22.
        /// </summary>
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            this.Text79_Sum.Init();
            // The cell is emptied together with its sum so that the previous group's figure does
            // not stay in it before EndRender supplies the new value.
            this.Text79.TextValue = "";
            this.Text80_Sum.Init();
            this.Text80.TextValue = "";
            this.Text81_Sum.Init();
            this.Text81.TextValue = "";
            this.Text84_Sum.Init();
            this.Text84.TextValue = "";
            this.Text4_Sum.Init();
            this.Text4.TextValue = "";
        }

        /// <summary>
        /// Runs for each row while the group is open, so it depends on BeginRender's Init having
        /// run first. Each band pairs its own texts with the columns in a different order. Here
        /// Text79 takes DetallesSubTotal, while in band 2 the subtotal is Text11. Read the pairs,
        /// not the line order.
        /// </summary>
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            this.Text79_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
            this.Text80_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            this.Text81_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            this.Text84_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            this.Text4_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
        }

        /// <summary>
        /// Runs when the group closes, after the last row's CalcItem. This lets each _GetValue_End
        /// method see the group's complete sums.
        /// </summary>
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            this.Text79.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text79_GetValue_End));
            this.Text80.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text80_GetValue_End));
            this.Text81.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text81_GetValue_End));
            this.Text84.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text84_GetValue_End));
            this.Text4.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text4_GetValue_End));
        }

        /// <summary>
        /// The same reset as band 3, applied to the middle group, whose five totals sit in
        /// GroupFooterBand2. Here the discount goes to Text73 and the subtotal to Text11.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text73_Sum.Init();
            this.Text73.TextValue = "";
            this.Text74_Sum.Init();
            this.Text74.TextValue = "";
            this.Text77_Sum.Init();
            this.Text77.TextValue = "";
            this.Text5_Sum.Init();
            this.Text5.TextValue = "";
            this.Text11_Sum.Init();
            this.Text11.TextValue = "";
        }

        /// <summary>
        /// Adds each row of the middle group to its sums. The column-to-text pairs must match the
        /// ones read in GroupHeaderBand2__EndRender.
        /// </summary>
        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
            this.Text73_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            this.Text74_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            this.Text77_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            this.Text5_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            this.Text11_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }

        /// <summary>
        /// Runs when the middle group closes and gives the GroupFooterBand2 texts their end values.
        /// </summary>
        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
            this.Text73.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text73_GetValue_End));
            this.Text74.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text74_GetValue_End));
            this.Text77.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text77_GetValue_End));
            this.Text5.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text5_GetValue_End));
            this.Text11.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text11_GetValue_End));
        }

        /// <summary>
        /// Resets the outer group's sums and cells, which print in GroupFooterBand1. Without this
        /// reset, a second outer group would carry on from the first group's totals.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text21_Sum.Init();
            this.Text21.TextValue = "";
            this.Text24_Sum.Init();
            this.Text24.TextValue = "";
            this.Text67_Sum.Init();
            this.Text67.TextValue = "";
            this.Text6_Sum.Init();
            this.Text6.TextValue = "";
            this.Text31_Sum.Init();
            this.Text31.TextValue = "";
        }

        /// <summary>
        /// Adds each row of the outer group to its sums. The discount goes to Text21, net to
        /// Text24, quantity to Text67, commission to Text6 and subtotal to Text31.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text21_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            this.Text24_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            this.Text67_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            this.Text6_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            this.Text31_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }

        /// <summary>
        /// Runs when the outer group closes and gives the GroupFooterBand1 texts their end values.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text21.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text21_GetValue_End));
            this.Text24.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text24_GetValue_End));
            this.Text67.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text67_GetValue_End));
            this.Text6.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text6_GetValue_End));
            this.Text31.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text31_GetValue_End));
        }

        /// <summary>
        /// Resets the sums behind the FooterBand1 totals. FooterBand1 prints once at the end of the
        /// data, so these sums run across every group. For example, rows with DetallesCantidad 3, 4
        /// and 5 spread over several vendors give Text70 a total of 12.
        /// </summary>
        public void Datasp_cotInformeporVendedor__BeginRender(object sender, System.EventArgs e)
        {
            this.Text28_Sum.Init();
            this.Text28.TextValue = "";
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
            this.Text70_Sum.Init();
            this.Text70.TextValue = "";
            this.Text7_Sum.Init();
            this.Text7.TextValue = "";
            this.Text37_Sum.Init();
            this.Text37.TextValue = "";
        }

        /// <summary>
        /// Adds every data row to the grand totals, with the same columns as the group bands. Only
        /// the texts receiving the values differ.
        /// </summary>
        public void Datasp_cotInformeporVendedor__Rendering(object sender, System.EventArgs e)
        {
            this.Text28_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            this.Text30_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            this.Text70_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            this.Text7_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            this.Text37_Sum.CalcItem(this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }

        /// <summary>
        /// Runs when the data band finishes, so the grand total texts are set only after the last
        /// row has been added.
        /// </summary>
        public void Datasp_cotInformeporVendedor__EndRender(object sender, System.EventArgs e)
        {
            this.Text28.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
            this.Text30.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text30_GetValue_End));
            this.Text70.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text70_GetValue_End));
            this.Text7.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text7_GetValue_End));
            this.Text37.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text37_GetValue_End));
        }

        /// <summary>
        /// Attached to the report's own EndRender rather than a band's. Text26 in the page footer
        /// therefore gets its value only after the whole report has rendered.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.Text26.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text26_GetValue_End));
        }
    }
}
