/*
 * Event handlers that supply the text of each component in a Stimulsoft report over the
 * sp_cotDespachosPendientes rows, in two parallel sets: Text99–Text146 and Text5–Text93. Each set
 * has a header built from query parameters and filter sources, fixed column labels, one detail row
 * per record, and totals per group, per band and overall. Detail values are read through the data
 * source's current row, so each handler reflects the row the engine is on when it calls it. Totals
 * take three steps: a BeginRender handler resets the aggregates, rendering prints a #%#
 * placeholder kept through StoreToPrinted, and an _End method formats the finished sum.
 */
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using System;
using System.Drawing;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text99.TextFormat.Format(CheckExcelValue(sender, ((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_cotDespachosPendientes).Parameters["@fecini"].ParameterValue));
        }
        /// <summary>
        /// Fixed captions such as this one carry no data and need no format, so they are plain
        /// string assignments. Only the value components beside them go through TextFormat.
        /// </summary>
        public void Text100__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        /// <summary>
        /// Reads nombre_fantasia from sp_Registro_Sel, a source separate from the detail rows.
        /// Text55 in the other set prints the empresa field of the same source and adds a line
        /// break.
        /// </summary>
        public void Text101__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_Registro_Sel.nombre_fantasia, true);
        }
        /// <summary>
        /// Today is the report's current date. It passes through Text102's TextFormat, so how the
        /// date looks is set on the component.
        /// </summary>
        public void Text102__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text102.TextFormat.Format(CheckExcelValue(sender, this.Today));
        }
        /// <summary>
        /// IIF is a method call, so both branches are evaluated before the choice and
        /// DatosSucursal.nomsuc is read even when codsuc is 0. With codsuc 0 the label gets the
        /// literal TODAS. With any other code, such as 3, it gets the nomsuc value DatosSucursal
        /// holds.
        /// </summary>
        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal:" + this.ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
        }
        public void Text104__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text104.TextFormat.Format(CheckExcelValue(sender, ((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_cotDespachosPendientes).Parameters["@fecfin"].ParameterValue));
        }
        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        public void Text106__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de Pedidos Emitidos por U.Negocio";
        }
        /// <summary>
        /// nomunineg comes from datosfiltro, not from the detail rows. It therefore does not change
        /// with the coduninegdetalle of the current group.
        /// </summary>
        public void Text107__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio:" + this.ToString(sender, datosfiltro.nomunineg, true);
        }
        /// <summary>
        /// Time is the render-time clock value, shaped by Text43's TextFormat. Text5 does the same
        /// in the other set.
        /// </summary>
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text43.TextFormat.Format(CheckExcelValue(sender, this.Time));
        }
        /// <summary>
        /// The total page count is unknown until every page is rendered. While rendering, the
        /// component gets a #%# placeholder, and StoreToPrinted keeps it on the printed copy.
        /// Text97_GetValue_End then supplies the real text.
        /// </summary>
        public void Text97__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Final pass for Text97. By this point PageNofM can report the full page count, so the
        /// text is formatted from it through the component's TextFormat.
        /// </summary>
        public string Text97_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text97.TextFormat.Format(CheckExcelValue(sender, this.PageNofM));
        }
        /// <summary>
        /// Group condition for GroupHeaderBand3. The engine starts a new group when this value
        /// changes between consecutive rows. Rows with the same coduninegdetalle that are not
        /// adjacent end up in separate groups, each with its own Text137–Text140 totals.
        /// </summary>
        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_cotDespachosPendientes.coduninegdetalle;
        }
        /// <summary>
        /// Group caption from the row that opens the group. Text110 shows the matching code, and
        /// GroupHeaderBand3 groups on that same code.
        /// </summary>
        public void Text108__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.uninegdetalle, true);
        }
        /// <summary>
        /// Prefixes the Vendedor field with a fixed label. Text133 prints the same field on the
        /// detail row, indented with six spaces.
        /// </summary>
        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor: " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
        public void Text110__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.coduninegdetalle, true);
        }
        /// <summary>
        /// The trailing \r\n gives this header cell an empty second line. Text65 in the other set
        /// has the same text.
        /// </summary>
        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }
        public void Text112__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        public void Text113__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C.Solicitada";
        }
        public void Text115__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }
        public void Text116__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Saldo";
        }
        public void Text118__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }
        public void Text119__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C. Despachada";
        }
        public void Text120__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        public void Text121__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        public void Text122__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        /// <summary>
        /// The tag, text and tooltip of Text123 all come from the current row. The tag holds the NP
        /// value converted with false as the last ToString argument, the text uses true, and the
        /// tooltip is a fixed string. Each printed cell therefore carries its own row's NP in its
        /// tag.
        /// </summary>
        public void Text123__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, false);
        }
        public void Text123__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, true);
        }
        public void Text123__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = "Doble Click Abrir Documento";
        }
        public void Text124__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);
        }
        public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Articulo, true);
        }
        public void Text126__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
        }
        /// <summary>
        /// string.Format with {0:dd/MM/yy} writes day, month and two-digit year, without using the
        /// component's TextFormat. A value with day 5 and month 3 prints as 05/03 followed by the
        /// last two digits of its year. A null field yields an empty string.
        /// </summary>
        public void Text127__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
        }
        /// <summary>
        /// Numeric columns go through CheckExcelValue and then the component's TextFormat, so
        /// decimals and number style are set on each component. The quantity, price, total and
        /// balance columns all follow this path.
        /// </summary>
        public void Text128__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text128.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }
        public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text129.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Despachada));
        }
        public void Text130__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text130.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }
        /// <summary>
        /// Total is read as a field of the row here. The other set instead computes
        /// Cantidad_Solicitada times Precio in Text84.
        /// </summary>
        public void Text131__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text131.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Total));
        }
        public void Text132__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text132.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Saldo));
        }
        /// <summary>
        /// Six leading spaces indent the text inside the cell. Text135 does the same for Cliente.
        /// </summary>
        public void Text133__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
        /// <summary>
        /// The cell shows RutCliente, while its tooltip shows the Cliente field of the same row.
        /// Like the tags, the tooltip uses false as the last ToString argument.
        /// </summary>
        public void Text134__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
        }
        public void Text134__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente, false);
        }
        public void Text135__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Cliente, true);
        }
        public void Text136__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
        }
        /// <summary>
        /// The group total of Saldo is not known until the group ends. During rendering, the
        /// component gets the expression as a #%# placeholder, and StoreToPrinted keeps it.
        /// Text137_GetValue_End later writes the real figure from Text137_Sum, which
        /// GroupHeaderBand3__BeginRender resets at each new group.
        /// </summary>
        public void Text137__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Reads the value accumulated in Text137_Sum, converts it to decimal with ChangeType (the
        /// cast unboxes the object returned), and formats it through TextFormat. Two rows in one
        /// group with Saldo 10 and 5 give 15. After the reset, the next group starts again from 0.
        /// </summary>
        public string Text137_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text137.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text137_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Same deferred scheme for Cantidad_Despachada within the GroupHeaderBand3 group, finished
        /// by Text138_GetValue_End from Text138_Sum.
        /// </summary>
        public void Text138__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }
        public string Text138_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text138.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Same scheme for Cantidad_Solicitada per group. Text139_Sum is also reset by
        /// GroupHeaderBand3__BeginRender.
        /// </summary>
        public void Text139__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        public string Text139_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text139.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text139_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Group sum of the Total field. The space after the comma in the expression does not
        /// change its meaning.
        /// </summary>
        public void Text140__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand3, sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        public string Text140_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text140.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text140_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// This constant caption goes through CheckExcelValue and TextFormat. Text71, its
        /// counterpart in the other set, assigns the caption directly.
        /// </summary>
        public void Text141__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text141.TextFormat.Format(CheckExcelValue(sender, "Total U.Negocio"));
        }
        /// <summary>
        /// This sum's scope is DataBand2, not the group. Text142_Sum covers every row since
        /// DataBand2__BeginRender last reset it, across all groups in between.
        /// </summary>
        public void Text142__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_cotDespachosPendientes.Saldo)}";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Formats the DataBand2 Saldo total. If groups hold Saldo 15 and 7 within one DataBand2
        /// run, this prints 22.
        /// </summary>
        public string Text142_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text142.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Band-wide Cantidad_Despachada total, finished by Text143_GetValue_End from Text143_Sum.
        /// </summary>
        public void Text143__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_cotDespachosPendientes.Cantidad_Despachada)}";
            e.StoreToPrinted = true;
        }
        public string Text143_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text143.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text143_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Band-wide Cantidad_Solicitada total. Text144_Sum is reset with the other DataBand2
        /// totals.
        /// </summary>
        public void Text144__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand2,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        public string Text144_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text144.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text144_Sum).GetValue(), typeof(decimal), true)));
        }
        public void Text145__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text145.TextFormat.Format(CheckExcelValue(sender, "Total General"));
        }
        /// <summary>
        /// This sum expression names no band. Its accumulator Text146_Sum is re-initialised in
        /// DataBand2__BeginRender along with the band totals.
        /// </summary>
        public void Text146__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Total)}";
            e.StoreToPrinted = true;
        }
        public string Text146_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text146.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text146_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Appearance condition for the component it is attached to. When tipo is anything other
        /// than 999, the component is made transparent, its border sides are removed, and it is
        /// disabled. With tipo 999 it keeps its designed look. The sender is reached through
        /// IStiBrush, IStiBorder and StiComponent, so the handler does not depend on one concrete
        /// component type.
        /// </summary>
        private void Emitidos2_Conditions(object sender, System.EventArgs e)
        {
            // The border is cloned before Side is set, so the change lands on a fresh StiBorder
            // assigned to this component rather than on the object it held before.
            if (tipo != 999)
            {
                ((Stimulsoft.Report.Components.IStiBrush)sender).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((Stimulsoft.Report.Components.IStiBorder)sender).Border.Clone();
                ((Stimulsoft.Report.Components.IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)sender).Enabled = false;
            }
        }
        /// <summary>
        /// Render-time clock for the second set, shaped by Text5's TextFormat.
        /// </summary>
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text5.TextFormat.Format(CheckExcelValue(sender, this.Time));
        }
        /// <summary>
        /// Same deferred page-number scheme as Text97. Text50_GetValue_End supplies the final text
        /// once the page count is known.
        /// </summary>
        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        public string Text50_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text50.TextFormat.Format(CheckExcelValue(sender, this.PageNofM));
        }
        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Pedidos Emitidos\r\n";
        }
        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text53.TextFormat.Format(CheckExcelValue(sender, ((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_cotDespachosPendientes).Parameters["@fecini"].ParameterValue));
        }
        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }
        /// <summary>
        /// Adds a line break after the empresa field, so the cell ends with an empty second line.
        /// </summary>
        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true) + "\r\n";
        }
        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text56.TextFormat.Format(CheckExcelValue(sender, this.Today));
        }
        /// <summary>
        /// Same IIF as Text103. DatosSucursal.nomsuc is evaluated even when codsuc is 0 and the
        /// literal is chosen.
        /// </summary>
        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal:" + this.ToString(sender, IIF(codsuc == 0, "TODAS", DatosSucursal.nomsuc), true);
        }
        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text58.TextFormat.Format(CheckExcelValue(sender, ((Stimulsoft.Report.Dictionary.StiDataSource)this.sp_cotDespachosPendientes).Parameters["@fecfin"].ParameterValue));
        }
        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }
        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de Despachos Pendientes por U.Negocio";
        }
        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "U.Negocio:" + this.ToString(sender, datosfiltro.nomunineg, true);
        }
        /// <summary>
        /// Group condition for GroupHeaderBand2, on the same coduninegdetalle key as
        /// GroupHeaderBand3. A new group starts whenever the key differs from the previous row's.
        /// </summary>
        public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_cotDespachosPendientes.coduninegdetalle;
        }
        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.uninegdetalle, true);
        }
        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor: " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.coduninegdetalle, true);
        }
        /// <summary>
        /// This set's headers have no Saldo or dispatched-quantity columns, unlike Text111–Text122.
        /// Its totals likewise cover only Cantidad_Solicitada and the price product.
        /// </summary>
        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }
        public void Text66__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C. Solicitada";
        }
        public void Text69__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° O/C";
        }
        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }
        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        public void Text75__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio Total";
        }
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        /// <summary>
        /// Tag, text and tooltip of Text76 follow the same pattern as Text123. The tag holds the
        /// row's NP converted with false, and the text shows it converted with true.
        /// </summary>
        public void Text76__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, false);
        }
        public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.NP, true);
        }
        public void Text76__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = "Doble Click Abrir Documento";
        }
        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Orden_de_Compra, true);
        }
        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Articulo, true);
        }
        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.nomart);
        }
        /// <summary>
        /// Formats the delivery date with the fixed {0:dd/MM/yy} pattern rather than the
        /// component's TextFormat. A null field prints empty.
        /// </summary>
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.Fecha_Entrega);
        }
        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text81.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada));
        }
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text83.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Precio));
        }
        /// <summary>
        /// The line amount is computed here rather than read from a field: Cantidad_Solicitada
        /// times Precio, so 3 units at 1500 give 4500. The same product appears in the sum
        /// expressions of Text92 and Text85, so the three must change together if the amount rule
        /// changes.
        /// </summary>
        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text84.TextFormat.Format(CheckExcelValue(sender, sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio));
        }
        /// <summary>
        /// Six leading spaces indent RutCliente. Text90 prints the same field without the indent.
        /// </summary>
        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
        }
        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", sp_cotDespachosPendientes.fecha_ingreso);
        }
        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      " + this.ToString(sender, sp_cotDespachosPendientes.Vendedor, true);
        }
        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.RutCliente, true);
        }
        public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_cotDespachosPendientes.Cliente, true);
        }
        /// <summary>
        /// Group total of Cantidad_Solicitada, deferred through a placeholder. Text91_Sum is reset
        /// in GroupHeaderBand2__BeginRender at each new group.
        /// </summary>
        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        public string Text91_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text91.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text91_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// The aggregate evaluates the product for each row and adds the results; it does not
        /// multiply two separate sums. Rows of 3 × 1500 and 2 × 100 give 4500 + 200 = 4700, whereas
        /// multiplying the sums would give 5 × 1600 = 8000.
        /// </summary>
        public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_cotDespachosPendientes.Cantidad_Solicitada * sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }
        public string Text92_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text92.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text92_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Plain constant captions. Text71 and Text73 do not go through TextFormat, unlike Text141
        /// and Text145 in the first set.
        /// </summary>
        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total U.Negocio";
        }
        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total General";
        }
        /// <summary>
        /// Band-wide sum over DataBand1, finished by Text82_GetValue_End from Text82_Sum.
        /// </summary>
        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada)}";
            e.StoreToPrinted = true;
        }
        public string Text82_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text82.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text82_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Sum of the per-row amount over DataBand1, computed row by row like Text92. The missing
        /// space before the * does not change the expression.
        /// </summary>
        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(DataBand1,sp_cotDespachosPendientes.Cantidad_Solicitada* sp_cotDespachosPendientes.Precio)}";
            e.StoreToPrinted = true;
        }
        public string Text85_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text85.TextFormat.Format(CheckExcelValue(sender, (decimal)StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text85_Sum).GetValue(), typeof(decimal), true)));
        }
        /// <summary>
        /// Runs as GroupHeaderBand1 starts rendering. Each listed aggregate is re-initialised so
        /// the new group's totals start from zero. Each component's text is cleared so no figure
        /// from the previous group stays in it until the _End pass fills it.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text27_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text27).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text28_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text28).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text30_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text30).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text45_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text45).TextValue = "";
        }
        /// <summary>
        /// Same reset at the start of each render of the Datasp_invTrazaOC_PE band, for the Text31,
        /// Text32, Text33 and Text46 aggregates.
        /// </summary>
        public void Datasp_invTrazaOC_PE__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text31_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text31).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text32_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text32).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text33_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text33).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text46_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text46).TextValue = "";
        }
        /// <summary>
        /// Reset for GroupHeaderBand3. Without it, Text137–Text140 would keep adding across groups:
        /// a second group with Saldo 4, after a first group with 15, would print 19 instead of 4.
        /// </summary>
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text137_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text137).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text138_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text138).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text139_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text139).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text140_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text140).TextValue = "";
        }
        /// <summary>
        /// Reset for DataBand2. It covers the band totals Text142–Text144 and also Text146, whose
        /// expression names no band.
        /// </summary>
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text142_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text142).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text143_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text143).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text144_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text144).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text146_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text146).TextValue = "";
        }
        /// <summary>
        /// Reset for GroupHeaderBand2, covering Text91 and Text92. Text82 and Text85 are not listed
        /// here.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text91_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text91).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)this.Text92_Sum).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)this.Text92).TextValue = "";
        }
    }
}
