/*
 * Supplies the event handlers of a Stimulsoft report over the sp_cotDespachosPendientes rows:
 * fixed Spanish column captions, per-row field values, and band totals. Each total goes through
 * three phases per band. BeginRender resets the aggregate and blanks its text, Rendering adds the
 * current row's field, and EndRender installs a delegate that later reads the sum, converts it to
 * decimal and formats it. The matching _GetValue handler only emits a "#%#{Sum(...)}" placeholder
 * with StoreToPrinted set, so the printed text is replaced by the _GetValue_End result once the
 * band finishes. Each of the four bands feeds four aggregates in the same order: Saldo,
 * Cantidad_Despachada, Cantidad_Solicitada, Total.
 */
namespace StiReports
{
    using System;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Text51 through Text60 return constant column captions; they read no row data and touch
        /// no aggregate, so editing a caption affects nothing else in this class.
        /// </summary>
        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        
        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C.Solicitada";
        }
        
        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }
        
        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        
        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo";
        }
        
        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }
        
        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C. Despachada";
        }
        
        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        
        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        
        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        
        /// <summary>
        /// The tag carries the NP column through the same ToString helper as the displayed value
        /// below, differing only in the false third argument, while the tooltip text stays
        /// constant.
        /// </summary>
        public void Text61__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, false);
        }
        
        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, true);
        }
        
        public void Text61__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = "Doble Click Abrir Documento";
        }
        
        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);
        }
        
        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Articulo, true);
        }
        
        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
        }
        
        public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
        }
        
        /// <summary>
        /// Numeric cells pass the raw field through CheckExcelValue and then through the
        /// component's own TextFormat, so the number format configured on Text67 decides the
        /// output; Text68, Text70, Text73 and Text74 follow the same pattern.
        /// </summary>
        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text67.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }
        
        public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text68.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Despachada));
        }
        
        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text70.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }
        
        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text73.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Total));
        }
        
        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text74.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo));
        }
        
        /// <summary>
        /// RutCliente is the displayed value while the Cliente column becomes the tooltip, so
        /// hovering shows the Cliente value behind the identifier.
        /// </summary>
        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
        }
        
        public void Text75__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente, false);
        }
        
        public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
        }
        
        /// <summary>
        /// Six leading spaces indent the Vendedor and Cliente captions of Text77 and Text78; they
        /// are ordinary characters, so they stay part of the value wherever the text is used.
        /// </summary>
        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
        
        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Cliente, true);
        }
        
        /// <summary>
        /// Emits a placeholder rather than a number: with StoreToPrinted true the text is kept on
        /// the printed component and later replaced by Text79_GetValue_End, which
        /// GroupHeaderBand1__EndRender installs after the group's rows are summed. The printed sum
        /// comes from Text79_Sum, not from evaluating this string here.
        /// </summary>
        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Reads the aggregate filled by GroupHeaderBand1__Rendering, converts it to decimal
        /// through StiReport.ChangeType, then applies CheckExcelValue and Text79's format. Example:
        /// a group whose rows have Saldo 10, 5 and 2.5 yields 17.5 before formatting. The (decimal)
        /// cast unboxes, so ChangeType must return a decimal; changing the target type there would
        /// throw.
        /// </summary>
        public System.String Text79_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text79.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text79_Sum.GetValue(), typeof(decimal), true)));
        }
        
        /// <summary>
        /// Same deferred pattern as Text79, for Cantidad_Despachada per group; Text80_Sum is fed by
        /// the second CalcItem in GroupHeaderBand1__Rendering.
        /// </summary>
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text80_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text80.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text80_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text81_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text81.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text81_Sum.GetValue(), typeof(decimal), true)));
        }
        
        /// <summary>
        /// Per-group Total; the printed value comes from Text82_Sum through Text82_GetValue_End,
        /// fed by the fourth CalcItem in GroupHeaderBand1__Rendering.
        /// </summary>
        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1, sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text82_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text82.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text82_Sum.GetValue(), typeof(decimal), true)));
        }
        
        /// <summary>
        /// Text83 and Text91 send fixed captions through CheckExcelValue and their TextFormat just
        /// like numeric cells; the label text does not vary with the data.
        /// </summary>
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text83.TextFormat.Format(CheckExcelValue(sender, "Total Analisis"));
        }
        
        /// <summary>
        /// Text84, Text87 and Text89 repeat the group pattern at DataBand1 scope: their aggregates
        /// reset in DataBand1__BeginRender and accumulate in DataBand1__Rendering, so they cover
        /// every row of a DataBand1 render rather than one group.
        /// </summary>
        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text84_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text84.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text84_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text87_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text87.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text87_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text89_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text89.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text89_Sum.GetValue(), typeof(decimal), true)));
        }
        
        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text91.TextFormat.Format(CheckExcelValue(sender, "Total General"));
        }
        
        /// <summary>
        /// The placeholder names no band, but Text92_Sum is reset in DataBand1__BeginRender and fed
        /// in DataBand1__Rendering, so the printed total spans the same rows as Text84, Text87 and
        /// Text89.
        /// </summary>
        public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        
        public System.String Text92_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text92.TextFormat.Format(CheckExcelValue(sender, (decimal)Stimulsoft.Report.StiReport.ChangeType(Text92_Sum.GetValue(), typeof(decimal), true)));
        }
        
        /// <summary>
        /// Must run before any row of the band renders: Init clears the previous accumulation and
        /// blanking TextValue drops the text from the prior pass. Without it a second group would
        /// add onto the first group's totals; groups with Saldo 10 and 4 would print 10 and 14
        /// instead of 10 and 4.
        /// </summary>
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            this.Text27_Sum.Init();
            this.Text27.TextValue = "";
            this.Text28_Sum.Init();
            this.Text28.TextValue = "";
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
            this.Text45_Sum.Init();
            this.Text45.TextValue = "";
        }
        
        /// <summary>
        /// Same reset for the aggregates tied to this band, even though
        /// Datasp_invTrazaOC_PE__Rendering feeds them from sp_cotDespachosPendientes fields.
        /// </summary>
        public void Datasp_invTrazaOC_PE__BeginRender(object sender, System.EventArgs e)
        {
            this.Text31_Sum.Init();
            this.Text31.TextValue = "";
            this.Text32_Sum.Init();
            this.Text32.TextValue = "";
            this.Text33_Sum.Init();
            this.Text33.TextValue = "";
            this.Text96_Sum.Init();
            this.Text96.TextValue = "";
        }
        
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text79_Sum.Init();
            this.Text79.TextValue = "";
            this.Text80_Sum.Init();
            this.Text80.TextValue = "";
            this.Text81_Sum.Init();
            this.Text81.TextValue = "";
            this.Text82_Sum.Init();
            this.Text82.TextValue = "";
        }
        
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text84_Sum.Init();
            this.Text84.TextValue = "";
            this.Text87_Sum.Init();
            this.Text87.TextValue = "";
            this.Text89_Sum.Init();
            this.Text89.TextValue = "";
            this.Text92_Sum.Init();
            this.Text92.TextValue = "";
        }
        
        /// <summary>
        /// Runs after the band's rows: SetText stores a StiGetValue delegate rather than a string,
        /// so the text is produced from the finished sums when the delegate is invoked; the four
        /// calls are independent, so their order does not matter.
        /// </summary>
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            this.Text27.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text27_GetValue_End));
            this.Text45.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text45_GetValue_End));
            this.Text30.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text30_GetValue_End));
            this.Text28.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
        }
        
        public void Datasp_invTrazaOC_PE__EndRender(object sender, System.EventArgs e)
        {
            this.Text31.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text31_GetValue_End));
            this.Text96.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text96_GetValue_End));
            this.Text33.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text33_GetValue_End));
            this.Text32.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text32_GetValue_End));
        }
        
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text79.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text79_GetValue_End));
            this.Text82.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text82_GetValue_End));
            this.Text81.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text81_GetValue_End));
            this.Text80.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text80_GetValue_End));
        }
        
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text84.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text84_GetValue_End));
            this.Text92.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text92_GetValue_End));
            this.Text89.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text89_GetValue_End));
            this.Text87.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text87_GetValue_End));
        }
        
        /// <summary>
        /// Called once per rendered row, adding the current row's field to each running aggregate.
        /// The pairing is fixed: Text27 gets Saldo, Text28 Cantidad_Despachada, Text30
        /// Cantidad_Solicitada and Text45 Total; swapping arguments would print a sum under the
        /// wrong column.
        /// </summary>
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            this.Text27_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text28_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text30_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text45_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        public void Datasp_invTrazaOC_PE__Rendering(object sender, System.EventArgs e)
        {
            this.Text31_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text32_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text33_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text96_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        /// <summary>
        /// Feeds the per-group totals; the field order here matches the placeholders of Text79
        /// through Text82, so each printed sum and its placeholder name the same column.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text79_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text80_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text81_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text82_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        /// <summary>
        /// Feeds the DataBand1 totals, including Text92; a row that does not pass through here is
        /// missing from all four of these sums.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text84_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text87_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text89_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text92_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        /// <summary>
        /// Installs end-of-render delegates for Text49 and Text71 once this component finishes,
        /// using the same deferred SetText pattern as the band totals.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.Text49.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text49_GetValue_End));
            this.Text71.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text71_GetValue_End));
        }
    }
}
