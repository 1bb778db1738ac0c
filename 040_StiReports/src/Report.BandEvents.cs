/*
 * Wires report band events to running aggregates over the sp_cotDespachosPendientes data source
 * and the text boxes that show them. Each band's Rendering handler passes one value per render to
 * CalcItem on an aggregate service. The matching EndRender handler then gives each text box a
 * StiGetValue delegate over its _GetValue_End method, so the text is taken from that method
 * instead of a fixed string. DataBand1 also has a BeginRender handler that resets its two
 * aggregates first, so the order is BeginRender, then Rendering, then EndRender.
 */
using System;
using System.Runtime.Serialization.Formatters.Binary;
using System.Windows.Forms;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Calls Init on Text82_Sum and Text85_Sum and blanks Text82 and Text85 before
        /// DataBand1__Rendering starts adding items. Without this, a later pass would keep adding
        /// to the earlier totals.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text82_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text82).TextValue = "";
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text85_Sum).Init();
			((Stimulsoft.Report.Components.StiSimpleText)this.Text85).TextValue = "";
        }

        /// <summary>
        /// Fills the four GroupHeaderBand1 text boxes fed by GroupHeaderBand1__Rendering: Text27
        /// from Saldo, Text45 from Total, Text30 from Cantidad_Solicitada and Text28 from
        /// Cantidad_Despachada.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text27).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text27_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text45).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text45_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text30).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text30_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text28).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
        }

        /// <summary>
        /// Same four-column pattern as GroupHeaderBand1__EndRender, for the aggregates that
        /// Datasp_invTrazaOC_PE__Rendering feeds: Text31 Saldo, Text46 Total, Text33
        /// Cantidad_Solicitada and Text32 Cantidad_Despachada.
        /// </summary>
        public void Datasp_invTrazaOC_PE__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text31).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text31_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text46).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text46_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text33).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text33_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text32).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text32_GetValue_End));
        }

        /// <summary>
        /// Binds Text137, Text140, Text139 and Text138, which GroupHeaderBand3__Rendering fills
        /// from Saldo, Total, Cantidad_Solicitada and Cantidad_Despachada.
        /// </summary>
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text137).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text137_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text140).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text140_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text139).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text139_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text138).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text138_GetValue_End));
        }

        /// <summary>
        /// Binds the DataBand2 totals. Note that Text146, not Text145, holds the Total column fed
        /// in DataBand2__Rendering.
        /// </summary>
        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text142).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text142_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text146).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text146_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text144).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text144_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text143).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text143_GetValue_End));
        }

        /// <summary>
        /// Binds only two boxes: Text91 for quantity and Text92 for the quantity-times-price value
        /// built in GroupHeaderBand2__Rendering.
        /// </summary>
        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text91).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text91_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text92).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text92_GetValue_End));
        }

        /// <summary>
        /// Closes the cycle started by DataBand1__BeginRender by binding Text82 and Text85 to their
        /// _GetValue_End methods.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text82).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text82_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text85).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text85_GetValue_End));
        }

        /// <summary>
        /// Passes four columns of the current sp_cotDespachosPendientes row to one aggregate each,
        /// each time GroupHeaderBand1 renders. The mapping must stay in step with
        /// GroupHeaderBand1__EndRender, where each aggregate's text box is bound.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text27_Sum).CalcItem(this.sp_cotDespachosPendientes.Saldo);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text28_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Despachada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text30_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text45_Sum).CalcItem(this.sp_cotDespachosPendientes.Total);
        }

        /// <summary>
        /// Reads sp_cotDespachosPendientes rather than a source named after this band. The column
        /// order here differs from the text-box numbering: Text32 takes Cantidad_Despachada and
        /// Text33 takes Cantidad_Solicitada.
        /// </summary>
        public void Datasp_invTrazaOC_PE__Rendering(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text31_Sum).CalcItem(this.sp_cotDespachosPendientes.Saldo);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text32_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Despachada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text33_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text46_Sum).CalcItem(this.sp_cotDespachosPendientes.Total);
        }

        /// <summary>
        /// Same four-column mapping as GroupHeaderBand1__Rendering, for Text137 to Text140. Here
        /// Text140 takes Total, not Saldo.
        /// </summary>
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text137_Sum).CalcItem(this.sp_cotDespachosPendientes.Saldo);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Despachada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text139_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text140_Sum).CalcItem(this.sp_cotDespachosPendientes.Total);
        }

        /// <summary>
        /// Feeds the DataBand2 aggregates, one per column, on each render of the band.
        /// </summary>
        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum).CalcItem(this.sp_cotDespachosPendientes.Saldo);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text143_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Despachada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text144_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text146_Sum).CalcItem(this.sp_cotDespachosPendientes.Total);
        }

        /// <summary>
        /// Text92 is not given a stored column: each render computes the line amount. For example,
        /// Cantidad_Solicitada 3 and Precio 4.5 pass 13.5 to CalcItem.
        /// </summary>
        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text91_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text92_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada * this.sp_cotDespachosPendientes.Precio);
        }

        /// <summary>
        /// Mirrors GroupHeaderBand2__Rendering for DataBand1, adding the requested quantity to
        /// Text82_Sum and quantity times price to Text85_Sum. These aggregates are the ones
        /// DataBand1__BeginRender resets.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text82_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
			((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text85_Sum).CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada * this.sp_cotDespachosPendientes.Precio);
        }

        /// <summary>
        /// Binds three boxes on the ReportWordsToEnd band. Unlike the other bands, it has no
        /// Rendering handler here that calls CalcItem for them.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
			((Stimulsoft.Report.Components.StiSimpleText)this.Text49).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text49_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text97).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text97_GetValue_End));
			((Stimulsoft.Report.Components.StiSimpleText)this.Text50).SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text50_GetValue_End));
        }
    }
}
