/*
 * Rendering callbacks for the report push field values from the current sp_cotDespachosPendientes
 * row into named aggregate services as each band renders, so every total text box accumulates one
 * value per band instance. Group header handlers fire once per rendered header, while the data
 * band handler fires once per data row, so the same column can feed several aggregates at
 * different granularity. At the end of rendering, two text components are pointed at value
 * delegates so their text reflects the finished run.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;
using System.Net.Mail;

using Stimulsoft.Controls;
using Stimulsoft.Base;
using Stimulsoft.Base.Json;
using Stimulsoft.Base.Json.Converters;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.Export;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Design;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.Table;

using Stimulsoft.Report.Components.Table;


#endregion

namespace StiReports
{
    /// <summary>
    /// Summary description for StiReport.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Adds the current row's quantity requested, total, price and discount once per rendered
        /// header of this group; the row seen is whichever is current when the header renders.
        /// </summary>
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text117_Sum)).CalcItem((object)sp_cotDespachosPendientes.Cantidad_Solicitada);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text118_Sum)).CalcItem((object)sp_cotDespachosPendientes.Total);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text136_Sum)).CalcItem((object)sp_cotDespachosPendientes.Precio);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text137_Sum)).CalcItem((object)sp_cotDespachosPendientes.descuento);
        }
        /// <summary>
        /// Fires for every data row, so these four aggregates see each row exactly once. For
        /// example, if the aggregate sums and three rows have Total 10, 20 and 5, Text99_Sum
        /// accumulates 35.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text98_Sum)).CalcItem((object)sp_cotDespachosPendientes.Cantidad_Solicitada);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text99_Sum)).CalcItem((object)sp_cotDespachosPendientes.Total);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text138_Sum)).CalcItem((object)sp_cotDespachosPendientes.descuento);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text139_Sum)).CalcItem((object)sp_cotDespachosPendientes.Precio);
        }
        /// <summary>
        /// Feeds five columns, including dispatched quantity and balance, into this group's
        /// aggregates once per header; the cast fails at run time if a field does not hold an
        /// aggregate service.
        /// </summary>
        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text120_Sum)).CalcItem((object)sp_cotDespachosPendientes.Precio);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text121_Sum)).CalcItem((object)sp_cotDespachosPendientes.Cantidad_Despachada);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text122_Sum)).CalcItem((object)sp_cotDespachosPendientes.Cantidad_Solicitada);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text87_Sum)).CalcItem((object)sp_cotDespachosPendientes.descuento);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text105_Sum)).CalcItem((object)sp_cotDespachosPendientes.Saldo);
        }
        /// <summary>
        /// Adds only Total, once for each rendered header of this group.
        /// </summary>
        public void GroupHeaderBand8__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text123_Sum)).CalcItem((object)sp_cotDespachosPendientes.Total);
        }
        /// <summary>
        /// Although the handler name refers to another data source, every value is read from
        /// sp_cotDespachosPendientes, so these six aggregates follow that source's current row.
        /// </summary>
        public void Datasp_invTrazaOC_PE__Rendering(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text31_Sum)).CalcItem((object)sp_cotDespachosPendientes.Saldo);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text32_Sum)).CalcItem((object)sp_cotDespachosPendientes.Cantidad_Despachada);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text33_Sum)).CalcItem((object)sp_cotDespachosPendientes.Cantidad_Solicitada);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text46_Sum)).CalcItem((object)sp_cotDespachosPendientes.Total);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text106_Sum)).CalcItem((object)sp_cotDespachosPendientes.descuento);
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(Text129_Sum)).CalcItem((object)sp_cotDespachosPendientes.Precio);
        }
        /// <summary>
        /// Replaces the text of Text58 and Text49 with getter delegates at end of render, so their
        /// values come from state gathered during the whole run instead of the moment they were
        /// laid out.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Components.StiSimpleText)(Text58)).SetText(new Stimulsoft.Report.Components.StiGetValue(Text58_GetValue_End));
            ((Stimulsoft.Report.Components.StiSimpleText)(Text49)).SetText(new Stimulsoft.Report.Components.StiGetValue(Text49_GetValue_End));
        }
    }
}
