/*
 * Feeds figures from the current row of sp_cotInformeporVendedor into sum aggregates as bands
 * render, then fills Text26 when rendering ends. The two rendering handlers each feed their own
 * set of aggregates.
 */
using System;
using System.Windows.Forms;
using System.Drawing.Printing;

using Stimulsoft.Controls;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Base.Json;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Units;
using Stimulsoft.Report.Painters;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Engine;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region Event Handlers
        /// <summary>
        /// Runs when the group header renders and adds the row's figures to the Text16–Text25 sums.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, EventArgs e)
        {
            Text16_Sum.CalcItem(sp_cotInformeporVendedor.subtotal);
            Text17_Sum.CalcItem(sp_cotInformeporVendedor.mon_exento);
            Text18_Sum.CalcItem(sp_cotInformeporVendedor.mon_iva);
            Text20_Sum.CalcItem(sp_cotInformeporVendedor.precio);
            // Adds subtotal minus exento, so a subtotal of 100 with exento 30 adds 70.
            Text21_Sum.CalcItem(sp_cotInformeporVendedor.subtotal-sp_cotInformeporVendedor.exento);
            Text24_Sum.CalcItem(sp_cotInformeporVendedor.totimpadi);
            Text25_Sum.CalcItem(sp_cotInformeporVendedor.descuento);
        }

        /// <summary>
        /// Runs for each data row, so the Text30–Text43 sums cover every row of the band.
        /// </summary>
        public void Datasp_cotInformeporVendedor__Rendering(object sender, EventArgs e)
        {
            Text30_Sum.CalcItem(sp_cotInformeporVendedor.precio);
            Text37_Sum.CalcItem(sp_cotInformeporVendedor.totimpadi);
            Text39_Sum.CalcItem(sp_cotInformeporVendedor.mon_iva);
            Text40_Sum.CalcItem(sp_cotInformeporVendedor.subtotal-sp_cotInformeporVendedor.exento);
            Text41_Sum.CalcItem(sp_cotInformeporVendedor.mon_exento);
            Text42_Sum.CalcItem(sp_cotInformeporVendedor.descuento);
            Text43_Sum.CalcItem(sp_cotInformeporVendedor.subtotal);
        }

        public void ReportWordsToEnd__EndRender(object sender, EventArgs e)
        {
            // Text26 gets a value delegate instead of fixed text, so its content comes from
            // Text26_GetValue_End once the report ends.
            Text26.SetText(new StiGetValue(Text26_GetValue_End));
        }
        #endregion Event Handlers
    }
}
