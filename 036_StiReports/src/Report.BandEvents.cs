/*
 * Supplies the Stimulsoft event handlers for a report over sp_cotDespachosPendientes rows: fixed
 * column captions, per-row field text, and band totals. The band totals follow one cycle. A band's
 * BeginRender handler calls Init on a TextNN_Sum accumulator and blanks the matching text. Its
 * Rendering handler feeds that accumulator one value per row through CalcItem. Its EndRender
 * handler gives the text a TextNN_GetValue_End delegate through SetText, which formats the
 * finished sum. Meanwhile the TextNN__GetValue handler for such a total returns only a
 * "#%#{Sum(...)}" expression with StoreToPrinted set, not a number.
 */
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Column caption handlers return a fixed Spanish label and read no data, so the header
        /// text is the same wherever the caption is rendered.
        /// </summary>
        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = "Descripción";}
        
        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = "F.Entrega";}
        
        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = "F.Emisión";}
        
        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = "Precio Total";}
        
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = "Cliente";}
        
        /// <summary>
        /// The six leading spaces are concatenated in front of the converted Vendedor value,
        /// indenting it inside the text box; the component itself is passed to ToString as sender
        /// along with the field.
        /// </summary>
        public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = "      " + ToString(sender, sp_cotDespachosPendientes.Vendedor, true);}
        
        /// <summary>
        /// Text94 is wired to three events. Its tag receives the NP value converted with the flag
        /// false, and its displayed text receives the same value converted with the flag true. Its
        /// tooltip gets a fixed hint about double-clicking.
        /// </summary>
        public void Text94__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {e.Value = ToString(sender, sp_cotDespachosPendientes.NP, false);}
        
        public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = ToString(sender, sp_cotDespachosPendientes.NP, true);}
        
        public void Text94__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {e.Value = "Doble Click Abrir Documento";}
        
        public void Text102__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);}
        
        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = ToString(sender, sp_cotDespachosPendientes.Articulo, true);}
        
        public void Text104__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);}
        
        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);}
        
        /// <summary>
        /// Numeric cells pass the field through CheckExcelValue with the component as sender, then
        /// through that component's own TextFormat, so number style is configured on the component
        /// rather than in this handler.
        /// </summary>
        public void Text108__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = Text108.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));}
        
        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = Text109.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));}
        
        /// <summary>
        /// The line amount is computed per row as Cantidad_Solicitada times Precio (for example 3
        /// and 10.50 give 31.50) before the same CheckExcelValue and TextFormat steps.
        /// </summary>
        public void Text110__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = Text110.TextFormat.Format(CheckExcelValue(sender, (sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)));}
        
        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);}
        
        public void Text112__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = ToString(sender, sp_cotDespachosPendientes.RutCliente, true);}
        
        public void Text113__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = ToString(sender, sp_cotDespachosPendientes.Cliente, true);}
        
        /// <summary>
        /// The string set here is an expression, not the total. The printed number comes from
        /// Text100_GetValue_End, which GroupHeaderBand4__EndRender installs after the band's rows
        /// have been fed to Text100_Sum. StoreToPrinted keeps this text with the rendered
        /// component.
        /// </summary>
        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Reads the accumulated Text100_Sum value and converts it to decimal with ChangeType; the
        /// cast then unboxes that object as decimal. The result goes through CheckExcelValue and
        /// the component's TextFormat, like the per-row numeric cells.
        /// </summary>
        public string Text100_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text100.TextFormat.Format(CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text100_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Same as Text100, but summing the per-row amount Cantidad_Solicitada * Precio over
        /// GroupHeaderBand4; this is the same product that GroupHeaderBand4__Rendering feeds into
        /// Text101_Sum.
        /// </summary>
        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand4,sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text101_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text101.TextFormat.Format(CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text101_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Fixed labels on the total lines also pass through CheckExcelValue and TextFormat like
        /// the numeric cells, unlike the plain column captions above.
        /// </summary>
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = Text80.TextFormat.Format(CheckExcelValue(sender, "Total U.Negocio"));}
        
        /// <summary>
        /// Text105 and Text106 repeat the Text100/Text101 pair with GroupHeaderBand3 as the scope.
        /// Their accumulators are reset, fed and completed by the GroupHeaderBand3 handlers below.
        /// </summary>
        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text105_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text105.TextFormat.Format(CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text105_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text106__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }
        
        public string Text106_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text106.TextFormat.Format(CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text106_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = Text83.TextFormat.Format(CheckExcelValue(sender, "Total Analisis"));}
        
        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {e.Value = Text91.TextFormat.Format(CheckExcelValue(sender, "Total General"));}
        
        /// <summary>
        /// Text98 and Text99 form the same quantity/amount pair, scoped to DataBand1. Their
        /// accumulators restart only in DataBand1__BeginRender.
        /// </summary>
        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        
        public string Text98_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text98.TextFormat.Format(CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text98_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio )}";
            e.StoreToPrinted = true;
        }
        
        public string Text99_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text99.TextFormat.Format(CheckExcelValue(sender, ((decimal)(Stimulsoft.Report.StiReport.ChangeType(Text99_Sum.GetValue(), typeof(decimal), true)))));
        }
        
        /// <summary>
        /// Starts a new GroupHeaderBand1 total. Init restarts each accumulator and the text is
        /// emptied, so the figures shown for a group do not include rows counted for the previous
        /// one. Init has to run before the band's Rendering calls; calling it later would discard
        /// rows already added.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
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
        /// The GroupHeaderBand2, Datasp_invTrazaOC_PE, GroupHeaderBand6, GroupHeaderBand5 and
        /// DataBand2 handlers repeat this reset for their own four accumulators. Each set holds
        /// Saldo, Cantidad_Despachada, Cantidad_Solicitada and Total, in that order, as fed by the
        /// matching Rendering handler.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text21_Sum.Init();
            this.Text21.TextValue = "";
            this.Text52_Sum.Init();
            this.Text52.TextValue = "";
            this.Text55_Sum.Init();
            this.Text55.TextValue = "";
            this.Text56_Sum.Init();
            this.Text56.TextValue = "";
        }
        
        public void Datasp_invTrazaOC_PE__BeginRender(object sender, System.EventArgs e)
        {
            this.Text31_Sum.Init();
            this.Text31.TextValue = "";
            this.Text32_Sum.Init();
            this.Text32.TextValue = "";
            this.Text33_Sum.Init();
            this.Text33.TextValue = "";
            this.Text46_Sum.Init();
            this.Text46.TextValue = "";
        }
        
        public void GroupHeaderBand6__BeginRender(object sender, System.EventArgs e)
        {
            this.Text152_Sum.Init();
            this.Text152.TextValue = "";
            this.Text153_Sum.Init();
            this.Text153.TextValue = "";
            this.Text154_Sum.Init();
            this.Text154.TextValue = "";
            this.Text155_Sum.Init();
            this.Text155.TextValue = "";
        }
        
        public void GroupHeaderBand5__BeginRender(object sender, System.EventArgs e)
        {
            this.Text157_Sum.Init();
            this.Text157.TextValue = "";
            this.Text158_Sum.Init();
            this.Text158.TextValue = "";
            this.Text159_Sum.Init();
            this.Text159.TextValue = "";
            this.Text160_Sum.Init();
            this.Text160.TextValue = "";
        }
        
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text162_Sum.Init();
            this.Text162.TextValue = "";
            this.Text163_Sum.Init();
            this.Text163.TextValue = "";
            this.Text164_Sum.Init();
            this.Text164.TextValue = "";
            this.Text166_Sum.Init();
            this.Text166.TextValue = "";
        }
        
        /// <summary>
        /// This band has only two accumulators, matching the quantity and amount totals of Text100
        /// and Text101.
        /// </summary>
        public void GroupHeaderBand4__BeginRender(object sender, System.EventArgs e)
        {
            this.Text100_Sum.Init();
            this.Text100.TextValue = "";
            this.Text101_Sum.Init();
            this.Text101.TextValue = "";
        }
        
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            this.Text105_Sum.Init();
            this.Text105.TextValue = "";
            this.Text106_Sum.Init();
            this.Text106.TextValue = "";
        }
        
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text98_Sum.Init();
            this.Text98.TextValue = "";
            this.Text99_Sum.Init();
            this.Text99.TextValue = "";
        }
        
        /// <summary>
        /// Closes the GroupHeaderBand1 totals. SetText gives each text a delegate instead of a
        /// string, so the text is produced by TextNN_GetValue_End from the finished accumulator.
        /// The four calls run in a different order than in BeginRender, but each one sets a
        /// separate component, so the order has no effect.
        /// </summary>
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text27.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text27_GetValue_End));
            this.Text45.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text45_GetValue_End));
            this.Text30.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text30_GetValue_End));
            this.Text28.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text28_GetValue_End));
        }
        
        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
            this.Text21.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text21_GetValue_End));
            this.Text56.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text56_GetValue_End));
            this.Text55.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text55_GetValue_End));
            this.Text52.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text52_GetValue_End));
        }
        
        public void Datasp_invTrazaOC_PE__EndRender(object sender, System.EventArgs e)
        {
            this.Text31.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text31_GetValue_End));
            this.Text46.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text46_GetValue_End));
            this.Text33.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text33_GetValue_End));
            this.Text32.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text32_GetValue_End));
        }
        
        public void GroupHeaderBand6__EndRender(object sender, System.EventArgs e)
        {
            this.Text152.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text152_GetValue_End));
            this.Text155.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text155_GetValue_End));
            this.Text154.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text154_GetValue_End));
            this.Text153.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text153_GetValue_End));
        }
        
        public void GroupHeaderBand5__EndRender(object sender, System.EventArgs e)
        {
            this.Text157.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text157_GetValue_End));
            this.Text160.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text160_GetValue_End));
            this.Text159.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text159_GetValue_End));
            this.Text158.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text158_GetValue_End));
        }
        
        public void DataBand2__EndRender(object sender, System.EventArgs e)
        {
            this.Text162.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text162_GetValue_End));
            this.Text166.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text166_GetValue_End));
            this.Text164.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text164_GetValue_End));
            this.Text163.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text163_GetValue_End));
        }
        
        /// <summary>
        /// After this, Text100 and Text101 read Text100_Sum and Text101_Sum through their
        /// GetValue_End methods, with ChangeType converting the accumulated value to decimal before
        /// formatting.
        /// </summary>
        public void GroupHeaderBand4__EndRender(object sender, System.EventArgs e)
        {
            this.Text100.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text100_GetValue_End));
            this.Text101.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text101_GetValue_End));
        }
        
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            this.Text105.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text105_GetValue_End));
            this.Text106.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text106_GetValue_End));
        }
        
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text98.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text98_GetValue_End));
            this.Text99.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text99_GetValue_End));
        }
        
        /// <summary>
        /// Called for each row of the group; each CalcItem adds that row's field to its
        /// accumulator. For example, with two rows whose Saldo is 4 and 6, Text27_Sum holds 10 by
        /// the time EndRender installs the delegate.
        /// </summary>
        public void GroupHeaderBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text27_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text28_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text30_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text45_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        public void GroupHeaderBand2__Rendering(object sender, System.EventArgs e)
        {
            this.Text21_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text52_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text55_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text56_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        public void Datasp_invTrazaOC_PE__Rendering(object sender, System.EventArgs e)
        {
            this.Text31_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text32_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text33_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text46_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        public void GroupHeaderBand6__Rendering(object sender, System.EventArgs e)
        {
            this.Text152_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text153_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text154_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text155_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        public void GroupHeaderBand5__Rendering(object sender, System.EventArgs e)
        {
            this.Text157_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text158_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text159_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text160_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        public void DataBand2__Rendering(object sender, System.EventArgs e)
        {
            this.Text162_Sum.CalcItem(sp_cotDespachosPendientes.Saldo);
            this.Text163_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Despachada);
            this.Text164_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text166_Sum.CalcItem(sp_cotDespachosPendientes.Total);
        }
        
        /// <summary>
        /// Here the amount accumulator takes the product computed per row rather than a stored
        /// field. Rows of 3 at 10 and 2 at 5 add 30 and then 10, leaving Text101_Sum at 40 while
        /// Text100_Sum holds 5.
        /// </summary>
        public void GroupHeaderBand4__Rendering(object sender, System.EventArgs e)
        {
            this.Text100_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text101_Sum.CalcItem((sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio));
        }
        
        public void GroupHeaderBand3__Rendering(object sender, System.EventArgs e)
        {
            this.Text105_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text106_Sum.CalcItem((sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio));
        }
        
        /// <summary>
        /// DataBand1 feeds the same two values as GroupHeaderBand4 and GroupHeaderBand3, so the
        /// three scopes sum identical figures over whatever rows each band covers.
        /// </summary>
        public void DataBand1__Rendering(object sender, System.EventArgs e)
        {
            this.Text98_Sum.CalcItem(sp_cotDespachosPendientes.Cantidad_Solicitada);
            this.Text99_Sum.CalcItem((sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio));
        }
        
        /// <summary>
        /// Unlike the band totals, no BeginRender or Rendering handler here resets or feeds
        /// accumulators for Text49, Text90 and Text58. ReportWordsToEnd only attaches their
        /// GetValue_End delegates, so their text is whatever those methods return when called.
        /// </summary>
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.Text49.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text49_GetValue_End));
            this.Text90.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text90_GetValue_End));
            this.Text58.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text58_GetValue_End));
        }
    }
}
