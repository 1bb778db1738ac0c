// The total handlers that the report's file lacks: each group band (and the data band, for the
// report totals) clears its sums when it opens (BeginRender), adds every row to them (Rendering)
// and gives the footer texts their final value through the _GetValue_End methods of Report.cs when
// it closes (EndRender); ReportWordsToEnd__EndRender fills the page count. Text94, the amount
// total, lacks its _GetValue_End, which is written here as its neighbours' are. Written from the Sum
// expressions of the texts' GetValue handlers, in the form of the sibling reports' handlers.
using Stimulsoft.Report.Components;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public void GroupHeaderBand4__BeginRender(object sender, System.EventArgs e)
        {
            this.Text100_Sum.Init();
            this.Text100.TextValue = "";
            this.Text101_Sum.Init();
            this.Text101.TextValue = "";
        }

        public void GroupHeaderBand4__Rendering(object sender, System.EventArgs e)
        {
            this.Text100_Sum.CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text101_Sum.CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada * this.sp_cotDespachosPendientes.Precio);
        }

        public void GroupHeaderBand4__EndRender(object sender, System.EventArgs e)
        {
            this.Text100.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text100_GetValue_End));
            this.Text101.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text101_GetValue_End));
        }

        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            this.Text105_Sum.Init();
            this.Text105.TextValue = "";
            this.Text106_Sum.Init();
            this.Text106.TextValue = "";
        }

        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            this.Text105_Sum.CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text106_Sum.CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada * this.sp_cotDespachosPendientes.Precio);
        }

        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            this.Text105.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text105_GetValue_End));
            this.Text106.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text106_GetValue_End));
        }

        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text91_Sum.Init();
            this.Text91.TextValue = "";
            this.Text94_Sum.Init();
            this.Text94.TextValue = "";
        }

        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text91_Sum.CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text94_Sum.CalcItem(this.sp_cotDespachosPendientes.Cantidad_Solicitada * this.sp_cotDespachosPendientes.Precio);
        }

        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text91.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text91_GetValue_End));
            this.Text94.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text94_GetValue_End));
        }

        /// <summary>The final value of Text94 (the report's amount total), which Report.cs lacks; as Text106_GetValue_End.</summary>
        public string Text94_GetValue_End(StiComponent sender)
        {
            return Text94.TextFormat.Format(CheckExcelValue(sender, (decimal)ChangeType(Text94_Sum.GetValue(), typeof(decimal), true)));
        }

        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.Text58.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text58_GetValue_End));
        }
    }
}
