/*
 * Supplies the display values for a report of pending order lines per article, read from the
 * sp_cotDespachosPendientes data source. Fixed captions return literal strings, detail cells
 * format the current row's fields, and header cells show the filter in use: the two date
 * parameters of the data source, the seller, the branch and the business and analysis names.
 * Totals take a two-step path: a band's BeginRender restarts each Sum aggregator and clears the
 * cell text, the cell's GetValue stores an expression placeholder with StoreToPrinted set, and the
 * band's EndRender swaps in a delegate that reads the aggregator and formats it as a decimal. The
 * Datasp_invTrazaOC_PE filter keeps only rows with a positive Saldo, and Pendientes_Conditions
 * hides a component unless tipo is 2.
 */
namespace StiReports
{
    using System;
    using System.Data;
    using System.Drawing;
    using System.Drawing.Drawing2D;
    using System.Drawing.Printing;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Base.Json;
    using Stimulsoft.Base.Licenses;
    using Stimulsoft.Base.Localization;
    using Stimulsoft.Controls;
    using Stimulsoft.Data.Engine;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Blocks;
    using Stimulsoft.Report.Blocks.TableOfContents;
    using Stimulsoft.Report.Chart;
    using Stimulsoft.Report.CrossTab;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Components.Barcodes;
    using Stimulsoft.Report.Dashboard;
    using Stimulsoft.Report.Design;
    using Stimulsoft.Report.Design.Panels;
    using Stimulsoft.Report.Design.Tools;
    using Stimulsoft.Report.Dictionary;
    using Stimulsoft.Report.Dictionary.Extensions;
    using Stimulsoft.Report.Engine;
    using Stimulsoft.Report.Events;
    using Stimulsoft.Report.Export;
    using Stimulsoft.Report.Gauge;
    using Stimulsoft.Report.GlobalizationStrings;
    using Stimulsoft.Report.Helpers.Wizards;
    using Stimulsoft.Report.Helpers.Wizards.ConnectionSource;
    using Stimulsoft.Report.Json;
    using Stimulsoft.Report.Map;
    using Stimulsoft.Report.Math;
    using Stimulsoft.Report.MobileView;
    using Stimulsoft.Report.Painters;
    using Stimulsoft.Report.PivotGrid;
    using Stimulsoft.Report.PropertyGrid;
    using Stimulsoft.Report.Styles;
    using Stimulsoft.Report.Table;
    
    /// <summary>
    /// Класс, описывающий отчет Stimulsoft Reports.
    /// </summary>
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region ExInit
        /// <summary>
        /// Final text for Text138, active once DataBand1__EndRender has passed this method to
        /// SetText. It converts whatever Text138_Sum gathered since DataBand1__BeginRender called
        /// Init into a decimal with ChangeType, then formats it with the component's own
        /// TextFormat, so the number style comes from the component, not from this code.
        /// </summary>
        public string Text138_GetValue_End(StiComponent sender)
        {
            return this.Text138.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text138_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// The returned value is the expression text itself, not a number; StoreToPrinted keeps it
        /// on the printed component so its text can be supplied later, when DataBand1__EndRender
        /// installs Text139_GetValue_End as the text source.
        /// </summary>
        public void Text139__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;

        }

        /// <summary>
        /// Same late step as Text138: the decimal gathered in Text139_Sum since
        /// DataBand1__BeginRender, run through Text139's TextFormat.
        /// </summary>
        public string Text139_GetValue_End(StiComponent sender)
        {
            return this.Text139.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text139_Sum.GetValue(), typeof(decimal), true)));
        }

        /// <summary>
        /// Condition handler that receives the component itself as sender and casts it to
        /// IStiBrush, IStiBorder and StiComponent, so it only suits components that have a brush
        /// and a border.
        /// </summary>
        private void Pendientes_Conditions(object sender, System.EventArgs e)
        {
            // Any tipo other than 2 hides the sender: transparent fill, no border sides and
            // Enabled set to false; with tipo 2 nothing is changed and the designed look stays.
            // The border is cloned before Side is set, so the edit lands on a copy rather than on
            // the Border object the component held before.
            if (tipo != 2)
            {
                ((IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }
        #endregion

        #region StiReport.Engine

        public void Text39__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Time goes through CheckExcelValue and then Text39's TextFormat, so the clock style
            // is decided by the component's format.
            e.Value = this.Text39.TextFormat.Format(this.CheckExcelValue(sender, Time));
        }

        public void Text49__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same deferred pattern as the totals: the PageNofM expression is kept on the printed
            // component, and Text49_GetValue_End gives the final text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;

        }

        /// <summary>
        /// Final text for Text49: PageNofM run through the component's TextFormat.
        /// </summary>
        public string Text49_GetValue_End(StiComponent sender)
        {
            return this.Text49.TextFormat.Format(this.CheckExcelValue(sender, PageNofM));
        }

        public void Text1__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Pendientes por Articulo\r\n";
        }

        public void Text22__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Reads the @fecini parameter from the data source's Parameters collection, so the
            // header repeats exactly the value the data source was given rather than a separate
            // report variable.
            e.Value = this.Text22.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecini"].ParameterValue));
        }

        public void Text23__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        public void Text36__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text36.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }

        public void Text38__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Sucursal";
        }

        public void Text40__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Counterpart of Text22 for the @fecfin parameter of the same data source.
            e.Value = this.Text40.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Parameters["@fecfin"].ParameterValue));
        }

        public void Text42__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        public void Text18__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Pendientes por Articulo";
        }

        public void Text37__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Analisis";
        }

        public void Text5__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio";
        }

        public void Text127__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Vendedor ";
        }

        public void Text128__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.IIF(Vendedores == 0, "TODOS", venVendedores.nomven), true);
        }

        public void Text8__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Business header fields come from the datosfiltro source, not from the detail rows,
            // so they stay the same across the whole report.
            e.Value = this.ToString(sender, datosfiltro.nomanalisis, true);
        }

        public void Text17__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text21__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text27__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, datosfiltro.nomunineg, true);
        }

        public void Text28__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text30__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same rule for the branch: codsuc 0 shows TODAS, any other value shows
            // DatosSucursal.nomsuc, and both arguments are evaluated before IIF chooses.
            e.Value = this.ToString(sender, this.IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
        }

        public void Text45__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = ":";
        }

        public void Text35__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Company name from sp_Registro_Sel, read from that source's current row.
            e.Value = this.ToString(sender, sp_Registro_Sel.nombre_fantasia, true);
        }

        public void Text51__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Family name of the current row of sp_cotDespachosPendientes, so it follows whichever
            // row is current when this cell renders.
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.nomfam, true);
        }

        public void Text53__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Familia:\r\n";
        }

        /// <summary>
        /// Group condition for GroupHeaderBand8: each change of nomart between consecutive rows
        /// starts a new group, so the data should arrive sorted by nomart for every article to form
        /// a single group.
        /// </summary>
        public void GroupHeaderBand8__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_cotDespachosPendientes.nomart;
        }

        public void Text125__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Repeats the same nomart used as the group condition, so the caption always matches
            // the group key.
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.nomart, true);
        }

        public void Text126__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Articulo:\r\n";
        }

        public void Text10__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }

        public void Text12__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }

        public void Text7__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }

        public void Text13__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "C.Solicitada";
        }

        public void Text4__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }

        public void Text9__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        public void Text19__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Saldo";
        }

        public void Text20__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Ent.";
        }

        public void Text2__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "C. Despachada";
        }

        public void Text47__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "F.Emi.";
        }

        public void Text41__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }

        public void Text85__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }

        public void Text88__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "U.Neg.";
        }

        public void Text90__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Ana.";
        }

        public void Text69__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "Descuento";
        }

        public void Text132__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "% Desc";
        }

        public void Text140__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "C. Alt";
        }

        public void Datasp_invTrazaOC_PE__GetFilter(object sender, StiFilterEventArgs e)
        {
            // Row filter for Datasp_invTrazaOC_PE: a row stays only when Saldo is above 0. For
            // example, Saldo 5 is kept, while 0 or a negative balance is dropped.
            e.Value = sp_cotDespachosPendientes.Saldo > 0;
        }

        public void Text44__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Six leading spaces indent the seller name inside its cell.
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }

        public void Text3__GetTag(object sender, StiValueEventArgs e)
        {
            // The tag carries the same NP field as the visible text of Text3, so the document
            // number stays attached to the rendered component; only the last argument of ToString
            // differs from Text3__GetValue.
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, false);
        }

        public void Text3__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, true);
        }

        public void Text3__GetToolTip(object sender, StiValueEventArgs e)
        {
            // Fixed tooltip text, the same for every row.
            e.Value = "Doble Click Abrir Documento";
        }

        public void Text29__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);
        }

        public void Text25__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Articulo, true);
        }

        public void Text6__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
        }

        public void Text11__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Formats the delivery date as two-digit day, month and year; string.Format writes an
            // empty string when the value is null.
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
        }

        public void Text15__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Numeric detail cells pass the raw field through CheckExcelValue and then the
            // component's TextFormat, so decimals, separators and similar styling come from each
            // Text component's format.
            e.Value = this.Text15.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }

        public void Text16__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text16.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Despachada));
        }

        public void Text24__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text24.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Total));
        }

        public void Text26__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text26.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo));
        }

        public void Text43__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The cell shows the customer's RutCliente, while the tooltip from Text43__GetToolTip
            // gives the customer name for the same row.
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
        }

        public void Text43__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente, false);
        }

        public void Text48__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same two-digit day, month and year format as Text11, applied to fecha_ingreso.
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
        }

        public void Text92__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.codanadetalle, true);
        }

        public void Text92__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.uninegdetalle, false);
        }

        public void Text93__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.coduninegdetalle, true);
        }

        public void Text93__GetToolTip(object sender, StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.analisisdetalle, false);
        }

        public void Text64__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text64.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.descuento));
        }

        public void Text130__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Divides the stored discount percentage by 100 before handing it to CheckExcelValue
            // and the component's format.
            e.Value = this.Text130.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.porcdescuento / 100));
        }

        public void Text14__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.Text14.TextFormat.Format(this.CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }

        public void Text141__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.codalt, true);
        }
        #endregion

        #region GroupHeaderBand2.Engine

        public void Text120__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Per-group Precio total placeholder; the aggregator is restarted in
            // GroupHeaderBand8__BeginRender, and the final text comes from Text120_GetValue_End
            // once GroupHeaderBand8__EndRender hooks it in.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;

        }

        public string Text120_GetValue_End(StiComponent sender)
        {
            // Converts the group's Text120_Sum to decimal and formats it; ChangeType is applied
            // first so TextFormat always receives a decimal, whatever type the aggregator returns.
            return this.Text120.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text120_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text121__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same placeholder pattern, summing Cantidad_Despachada for the group.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;

        }

        public string Text121_GetValue_End(StiComponent sender)
        {
            return this.Text121.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text121_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text122__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same placeholder pattern, summing Cantidad_Solicitada for the group.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;

        }

        public string Text122_GetValue_End(StiComponent sender)
        {
            return this.Text122.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text122_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text123__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;

        }

        public string Text123_GetValue_End(StiComponent sender)
        {
            return this.Text123.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text123_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text124__GetValue(object sender, StiGetValueEventArgs e)
        {
            // A fixed caption that still goes through CheckExcelValue and TextFormat, like the
            // numeric total cells beside it.
            e.Value = this.Text124.TextFormat.Format(this.CheckExcelValue(sender, "Total Vendedor"));
        }

        public void Text87__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group discount total placeholder, finished by Text87_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.descuento)}";
            e.StoreToPrinted = true;

        }

        public string Text87_GetValue_End(StiComponent sender)
        {
            return this.Text87.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text87_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text105__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Group Saldo total placeholder, finished by Text105_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;

        }

        public string Text105_GetValue_End(StiComponent sender)
        {
            return this.Text105.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text105_Sum.GetValue(), typeof(decimal), true)));
        }
        #endregion

        #region Datasp_invTrazaOC_PE.Engine

        public void Text31__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Grand-total placeholders for the Datasp_invTrazaOC_PE band; their aggregators are
            // restarted in Datasp_invTrazaOC_PE__BeginRender and resolved in
            // Datasp_invTrazaOC_PE__EndRender.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;

        }

        public string Text31_GetValue_End(StiComponent sender)
        {
            return this.Text31.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text31_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text32__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;

        }

        public string Text32_GetValue_End(StiComponent sender)
        {
            return this.Text32.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text32_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text33__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;

        }

        public string Text33_GetValue_End(StiComponent sender)
        {
            return this.Text33.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text33_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text34__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Caption for the grand-total row, passed through the same formatting path as the
            // numbers beside it.
            e.Value = this.Text34.TextFormat.Format(this.CheckExcelValue(sender, "Total General"));
        }

        public void Text46__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;

        }

        public string Text46_GetValue_End(StiComponent sender)
        {
            return this.Text46.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text46_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text106__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Grand total of descuento across the band, resolved by Text106_GetValue_End.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.descuento)}";
            e.StoreToPrinted = true;

        }

        public string Text106_GetValue_End(StiComponent sender)
        {
            return this.Text106.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text106_Sum.GetValue(), typeof(decimal), true)));
        }

        public void Text129__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Grand total of Precio across the band, resolved by Text129_GetValue_End.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;

        }

        public string Text129_GetValue_End(StiComponent sender)
        {
            return this.Text129.TextFormat.Format(this.CheckExcelValue(sender, ChangeType(Text129_Sum.GetValue(), typeof(decimal), true)));
        }
        #endregion

        #region Events

        /// <summary>
        /// Runs when GroupHeaderBand7 begins rendering. Each Init restarts an aggregator, and the
        /// cleared TextValue drops any text left from the group before, so every group's totals
        /// start fresh. Without Init, one group's sums would run on into the next.
        /// </summary>
        public void GroupHeaderBand7__BeginRender(object sender, System.EventArgs e)
        {
            Text117_Sum.Init();
            this.Text117.TextValue = "";
            Text118_Sum.Init();
            this.Text118.TextValue = "";
            Text136_Sum.Init();
            this.Text136.TextValue = "";
            Text137_Sum.Init();
            this.Text137.TextValue = "";

        }

        /// <summary>
        /// Same reset for the DataBand1 totals, which are later read by Text98, Text99, Text138 and
        /// Text139 when their _GetValue_End methods run.
        /// </summary>
        public void DataBand1__BeginRender(object sender, System.EventArgs e)
        {
            Text98_Sum.Init();
            this.Text98.TextValue = "";
            Text99_Sum.Init();
            this.Text99.TextValue = "";
            Text138_Sum.Init();
            this.Text138.TextValue = "";
            Text139_Sum.Init();
            this.Text139.TextValue = "";

        }

        /// <summary>
        /// Restarts the six per-article totals, so each nomart group, as split by
        /// GroupHeaderBand8__GetValue, is summed on its own.
        /// </summary>
        public void GroupHeaderBand8__BeginRender(object sender, System.EventArgs e)
        {
            Text120_Sum.Init();
            this.Text120.TextValue = "";
            Text121_Sum.Init();
            this.Text121.TextValue = "";
            Text122_Sum.Init();
            this.Text122.TextValue = "";
            Text123_Sum.Init();
            this.Text123.TextValue = "";
            Text87_Sum.Init();
            this.Text87.TextValue = "";
            Text105_Sum.Init();
            this.Text105.TextValue = "";
        }

        /// <summary>
        /// Restarts the six grand-total aggregators when the filtered data band begins rendering.
        /// </summary>
        public void Datasp_invTrazaOC_PE__BeginRender(object sender, System.EventArgs e)
        {
            Text31_Sum.Init();
            this.Text31.TextValue = "";
            Text32_Sum.Init();
            this.Text32.TextValue = "";
            Text33_Sum.Init();
            this.Text33.TextValue = "";
            Text46_Sum.Init();
            this.Text46.TextValue = "";
            Text106_Sum.Init();
            this.Text106.TextValue = "";
            Text129_Sum.Init();
            this.Text129.TextValue = "";
        }

        /// <summary>
        /// Runs after the band's rows. SetText swaps each total cell's text source for its
        /// _GetValue_End delegate, which reads the aggregator filled since the matching
        /// BeginRender. The four calls touch different components, so their order among themselves
        /// does not matter, but all must come after BeginRender's Init.
        /// </summary>
        public void GroupHeaderBand7__EndRender(object sender, System.EventArgs e)
        {
            this.Text117.SetText(new StiGetValue(Text117_GetValue_End));
            this.Text137.SetText(new StiGetValue(Text137_GetValue_End));
            this.Text136.SetText(new StiGetValue(Text136_GetValue_End));
            this.Text118.SetText(new StiGetValue(Text118_GetValue_End));

        }

        /// <summary>
        /// Hooks the four DataBand1 totals to their final-value methods once the band has rendered.
        /// </summary>
        public void DataBand1__EndRender(object sender, System.EventArgs e)
        {
            this.Text98.SetText(new StiGetValue(Text98_GetValue_End));
            this.Text139.SetText(new StiGetValue(Text139_GetValue_End));
            this.Text138.SetText(new StiGetValue(Text138_GetValue_End));
            this.Text99.SetText(new StiGetValue(Text99_GetValue_End));
        }

        /// <summary>
        /// Hooks the six per-article totals once GroupHeaderBand8 ends, so each shows the sums
        /// gathered for that nomart group alone.
        /// </summary>
        public void GroupHeaderBand8__EndRender(object sender, System.EventArgs e)
        {
            this.Text120.SetText(new StiGetValue(Text120_GetValue_End));
            this.Text105.SetText(new StiGetValue(Text105_GetValue_End));
            this.Text87.SetText(new StiGetValue(Text87_GetValue_End));
            this.Text123.SetText(new StiGetValue(Text123_GetValue_End));
            this.Text122.SetText(new StiGetValue(Text122_GetValue_End));
            this.Text121.SetText(new StiGetValue(Text121_GetValue_End));
        }

        /// <summary>
        /// Hooks the six grand totals once Datasp_invTrazaOC_PE has rendered all of its filtered
        /// rows.
        /// </summary>
        public void Datasp_invTrazaOC_PE__EndRender(object sender, System.EventArgs e)
        {
            this.Text31.SetText(new StiGetValue(Text31_GetValue_End));
            this.Text129.SetText(new StiGetValue(Text129_GetValue_End));
            this.Text106.SetText(new StiGetValue(Text106_GetValue_End));
            this.Text46.SetText(new StiGetValue(Text46_GetValue_End));
            this.Text33.SetText(new StiGetValue(Text33_GetValue_End));
            this.Text32.SetText(new StiGetValue(Text32_GetValue_End));
        }

        #endregion
    }
}
