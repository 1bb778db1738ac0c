/*
 * Event handlers for a Stimulsoft report that accumulate row values into per-band aggregates and
 * then attach delegate-based text to components. Each Rendering handler passes five columns of the
 * current sp_venVentasPorVendedorArticulos row to five aggregate services, one column per service:
 * DetallesSubTotal, DetallesDescuentoGlobal, DetallesNeto, DetallesCantidad and
 * DetallesTotalComision. For GroupHeaderBand1 and Datasp_cotInformeporVendedor, the matching
 * EndRender handler then re-binds the five text components that share names with those services.
 * The aggregate services are the state each Rendering/EndRender pair shares, so a band's Rendering
 * calls come before its EndRender call.
 */
using System.Resources;
using System;
using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Controls;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Export;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.Dialogs;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Re-binds the five texts whose services GroupHeaderBand1__Rendering feeds: Text21,
        /// Text24, Text31, Text6 and Text67. Each SetText replaces the component's value source
        /// with a StiGetValue delegate, so the text comes from calling that delegate rather than
        /// from a fixed string. Each cast throws InvalidCastException if the component is not a
        /// StiSimpleText.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text21).SetText(new Stimulsoft.Report.Components.StiGetValue(Text21_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text31).SetText(new Stimulsoft.Report.Components.StiGetValue(Text31_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text6).SetText(new Stimulsoft.Report.Components.StiGetValue(Text6_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text67).SetText(new Stimulsoft.Report.Components.StiGetValue(Text67_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text24).SetText(new Stimulsoft.Report.Components.StiGetValue(Text24_GetValue_End));
        }

        /// <summary>
        /// Does the same re-binding for the texts whose services
        /// Datasp_cotInformeporVendedor__Rendering feeds: Text28, Text30, Text37, Text7 and Text70.
        /// </summary>
        public void Datasp_cotInformeporVendedor__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text28).SetText(new Stimulsoft.Report.Components.StiGetValue(Text28_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text37).SetText(new Stimulsoft.Report.Components.StiGetValue(Text37_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text7).SetText(new Stimulsoft.Report.Components.StiGetValue(Text7_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text70).SetText(new Stimulsoft.Report.Components.StiGetValue(Text70_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text30).SetText(new Stimulsoft.Report.Components.StiGetValue(Text30_GetValue_End));
        }
        /// <summary>
        /// Runs on each rendering of GroupHeaderBand3, so each render adds one row's values to
        /// every service. With a summing service, three renders with DetallesNeto of 10, 20 and 5
        /// leave Text81_Sum holding 35.
        /// </summary>
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text79_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text80_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text81_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text84_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text4_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
        }
        /// <summary>
        /// Feeds the same five columns as the other Rendering handlers, here into Text73_Sum,
        /// Text74_Sum, Text77_Sum, Text5_Sum and Text11_Sum. The order of calls differs between
        /// handlers but does not matter, because each service receives only its own column. Values
        /// are passed as object, the type CalcItem takes.
        /// </summary>
        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text73_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text74_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text77_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text5_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text11_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }
        /// <summary>
        /// Feeds the services behind the texts re-bound in GroupHeaderBand1__EndRender.
        /// DetallesDescuentoGlobal goes to Text21_Sum, DetallesNeto to Text24_Sum, DetallesCantidad
        /// to Text67_Sum, DetallesTotalComision to Text6_Sum and DetallesSubTotal to Text31_Sum.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text21_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text24_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text67_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text6_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text31_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }
        /// <summary>
        /// Feeds Text28_Sum, Text30_Sum, Text70_Sum, Text7_Sum and Text37_Sum. These are the
        /// counterparts of the texts re-bound in Datasp_cotInformeporVendedor__EndRender.
        /// </summary>
        public void Datasp_cotInformeporVendedor__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text28_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text30_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesNeto);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text70_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesCantidad);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text7_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesTotalComision);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text37_Sum).CalcItem((object)this.sp_venVentasPorVendedorArticulos.DetallesSubTotal);
        }
        /// <summary>
        /// Re-binds only Text26; none of the Rendering handlers in this file feeds an aggregate
        /// named after it.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text26).SetText(new Stimulsoft.Report.Components.StiGetValue(Text26_GetValue_End));
        }

    }
}
