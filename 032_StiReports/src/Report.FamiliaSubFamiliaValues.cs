/*
 * Supplies the text for a sales-margin report built on StiReport, in two layouts: one grouped by
 * family (GroupHeaderBand1, with totals per group and over DataBand1), and one grouped by family
 * and subfamily (GroupHeaderBand2 and GroupHeaderBand3). Most handlers fill a label with a fixed
 * caption, a report variable, or a formatted field of the current sp_venMargenVentas row. Totals
 * take two steps. A __GetValue handler stores a "#%#{...}" expression with StoreToPrinted set, and
 * the matching _GetValue_End method later builds the shown text from that component's Sum objects.
 * The two Conditions handlers use tipo to choose which layout's component stays enabled, and the
 * percentage totals use Calculo to choose between the cost ratio and the margin ratio.
 */
#region Using directives

using System;
using System.Drawing;

using Stimulsoft.Base;
using Stimulsoft.Controls;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.App;
using Stimulsoft.Report.Func;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Components;

using StiReports;

#endregion

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        #region Event handlers

        /// <summary>
        /// Builds Text119's percentage from its totals. When Calculo is 0 it divides Sum1 by Sum2,
        /// and when Calculo is 1 it divides Sum3 by Sum4. It formats the result with "0.00%" and
        /// appends a line break. Both quotients are arguments to Switch, so C# computes both before
        /// Switch picks one. A zero in Sum2 or Sum4 therefore throws DivideByZeroException whatever
        /// Calculo holds. Example: Calculo 0, Sum1 750, Sum2 1000 gives 0.75, shown as 75.00% with
        /// the current culture's separators.
        /// </summary>
        public String Text119_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text119.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text119_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text119_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text119_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text119_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        /// <summary>
        /// Condition handler for a family-layout component. Unless tipo equals 2, it makes the fill
        /// transparent, removes every border side and disables the component. When tipo is 2,
        /// nothing is touched and the designed look remains. sender must implement IStiBrush and
        /// IStiBorder and be a StiComponent, or the casts throw InvalidCastException.
        /// </summary>
        private void MargenFamilia_Conditions(object sender, EventArgs e)
        {
            // tipo is converted to long before the test. For example, tipo 3 fails the test here
            // and disables this component, while MargenSubFamilia_Conditions keeps its own
            // component for that value.
            long num = (long)this.tipo;
            if (num != 2L)
            {
                ((IStiBrush)sender).Brush = (Stimulsoft.Base.Drawing.StiBrush)new Stimulsoft.Base.Drawing.StiSolidBrush((Color)Color.Transparent);
                ((IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }

        /// <summary>
        /// Start of the family layout's page header: Text20 to Text34 show the time, page counter,
        /// title, start and end dates with their Desde/Hasta captions, the company name and today's
        /// date.
        /// </summary>
        public void Text20__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text20.TextFormat.Format(this.CheckExcelValue(sender, (object)this.Time));
        }

        /// <summary>
        /// The page counter can only be known once all pages exist. So a PageNofM placeholder is
        /// stored with StoreToPrinted, and Text27_GetValue_End later supplies the real text.
        /// </summary>
        public void Text27__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Resolves the placeholder stored by Text27__GetValue by passing the report's PageNofM
        /// value through Text27's TextFormat.
        /// </summary>
        public String Text27_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text27.TextFormat.Format(this.CheckExcelValue((object)sender, (object)this.PageNofM));
        }

        public void Text28__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Informe Margen de Ventas";
        }

        public void Text29__GetValue(object sender, StiGetValueEventArgs e)
        {
            // FecIni is the start of the reported range and is paired with the "Desde" caption in
            // Text34. FecFin in Text33 is paired with "Hasta:" in Text30.
            e.Value = (object)this.Text29.TextFormat.Format(this.CheckExcelValue(sender, (object)this.FecIni));
        }

        public void Text30__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Hasta:";
        }

        public void Text31__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The company name comes from the current sp_Registro_Sel row. It goes through
            // ToString rather than TextFormat.Format, and a line break is appended.
            e.Value = (object)(this.ToString(sender, this.sp_Registro_Sel.empresa, true) + "\r\n");
        }

        public void Text32__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text32.TextFormat.Format(this.CheckExcelValue(sender, (object)this.Today));
        }

        public void Text33__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text33.TextFormat.Format(this.CheckExcelValue(sender, (object)this.FecFin));
        }

        public void Text34__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Desde";
        }

        public void Text399__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Familias";
        }

        public void Text400__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Tipo Margen:";
        }

        public void Text401__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Shows Ventas only when Calculo is 1; every other value, 0 included, shows Costo.
            // Costo matches the cost-over-sales branch that the percentage totals take for Calculo
            // 0.
            e.Value = (object)this.ToString(sender, this.IIF(this.Calculo == 1, (object)"Ventas", (object)"Costo"), true);
        }

        /// <summary>
        /// Group condition for GroupHeaderBand1. A new group starts whenever codfam differs from
        /// the previous row's, so only adjacent rows of one family share a group and its totals.
        /// </summary>
        public void GroupHeaderBand1__GetValue(object sender, StiValueEventArgs e)
        {
            e.Value = (object)this.sp_venMargenVentas.codfam;
        }

        /// <summary>
        /// Fixed column captions for the family table header follow; each handler only returns its
        /// literal, some with a trailing line break.
        /// </summary>
        public void Text41__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Codigo";
        }

        public void Text42__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Cant.";
        }

        public void Text44__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Información Familia\r\n";
        }

        public void Text45__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Venta";
        }

        public void Text46__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Total";
        }

        public void Text47__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Sub-Total";
        }

        public void Text48__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Monto";
        }

        public void Text50__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Neto";
        }

        public void Text52__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Costo";
        }

        public void Text54__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Total";
        }

        public void Text56__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Monto";
        }

        public void Text58__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Porc.";
        }

        public void Text43__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Descripcion";
        }

        public void Text319__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Desc.";
        }

        public void Text320__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Venta";
        }

        public void Text321__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Unitario";
        }

        public void Text322__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Margen";
        }

        public void Text323__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Costo";
        }

        public void Text324__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Margen";
        }

        /// <summary>
        /// Sort key for DataBand1: its rows are ordered by codbus.
        /// </summary>
        public object GetDataBand1_Sort1()
        {
            return (object)this.sp_venMargenVentas.codbus;
        }

        /// <summary>
        /// Group total of precioventa over GroupHeaderBand1. The expression is stored as a
        /// placeholder with StoreToPrinted, and Text72_GetValue_End replaces it once Text72_Sum
        /// holds the group's sum.
        /// </summary>
        public void Text72__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand1,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Converts Text72_Sum's value to Decimal with StiReport.ChangeType and formats it with
        /// Text72's TextFormat. Text73, Text76, Text77 and Text78 follow the same shape with their
        /// own Sum objects.
        /// </summary>
        public String Text72_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text72.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text72_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Group total of totalcosto over GroupHeaderBand1, resolved by Text73_GetValue_End from
        /// Text73_Sum.
        /// </summary>
        public void Text73__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand1,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public String Text73_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text73.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text73_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Group total of descuento over GroupHeaderBand1, resolved by Text75_GetValue_End.
        /// </summary>
        public void Text75__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand1,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// The discount total goes through ToString instead of the TextFormat.Format and
        /// CheckExcelValue path used by the neighbouring totals.
        /// </summary>
        public String Text75_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text75_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Group total of cantidad over GroupHeaderBand1; the Decimal conversion in
        /// Text76_GetValue_End also covers whole quantities.
        /// </summary>
        public void Text76__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand1,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public String Text76_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text76.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text76_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Group total of pretot over GroupHeaderBand1, resolved from Text77_Sum.
        /// </summary>
        public void Text77__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand1,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public String Text77_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text77.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text77_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Group total of MARGEN over GroupHeaderBand1; the line breaks sit inside the braces of
        /// the stored expression.
        /// </summary>
        public void Text78__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{\r\nSum(GroupHeaderBand1,sp_venMargenVentas.MARGEN)\r\n}";
            e.StoreToPrinted = true;
        }

        public String Text78_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text78.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text78_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Family code and, in Text38, family name of the current row, each formatted by its
        /// component's TextFormat.
        /// </summary>
        public void Text37__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text37.TextFormat.Format(this.CheckExcelValue(sender, (object)this.sp_venMargenVentas.codfam));
        }

        /// <summary>
        /// Group percentage over GroupHeaderBand1. With Calculo 0 it is the sum of totalcosto over
        /// the sum of precioventa, and with Calculo 1 it is the sum of MARGEN over the sum of
        /// precioventa. Text74_GetValue_End mirrors these two divisions as Sum1/Sum2 and Sum3/Sum4.
        /// </summary>
        public void Text74__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand1, sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand1, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(GroupHeaderBand1, sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand1, sp_venMargenVentas.precioventa)\r\n    )\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Computes Text74's ratio as in Text119_GetValue_End, including the eager evaluation of
        /// both divisions. Example: Calculo 1, Sum3 200, Sum4 800 gives 0.25, shown as 25.00%
        /// followed by a line break.
        /// </summary>
        public String Text74_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text74.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text74_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text74_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text74_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text74_Sum4.GetValue(), typeof(Decimal), true)))) + "\r\n")));
        }

        public void Text38__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text38.TextFormat.Format(this.CheckExcelValue(sender, (object)this.sp_venMargenVentas.nomfam));
        }

        /// <summary>
        /// Totals from here to Text154 sum over DataBand1 instead of a group band, so they span
        /// every row of that band. They sit beside the "Total Informe" caption in Text147.
        /// </summary>
        public void Text148__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(DataBand1,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public String Text148_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text148.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text148_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Report-wide total of totalcosto, resolved by Text149_GetValue_End from Text149_Sum.
        /// </summary>
        public void Text149__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(DataBand1,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        
        public String Text149_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text149.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text149_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Report-wide percentage with the same Calculo rule as Text74, but with no trailing line
        /// break in the expression.
        /// </summary>
        public void Text150__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Switch(\r\n    Calculo == 0, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(DataBand1, sp_venMargenVentas.totalcosto) / Sum(DataBand1, sp_venMargenVentas.precioventa)\r\n    ),\r\n    Calculo == 1, \r\n    Format(\r\n        \"{0:0.00%}\", \r\n        Sum(DataBand1, sp_venMargenVentas.MARGEN) / Sum(DataBand1, sp_venMargenVentas.precioventa)\r\n    )\r\n)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Unlike the Text74 and Text119 versions, the Switch result is passed on with no appended
        /// line break. The two divisions are still both evaluated, so a zero Sum2 or Sum4 throws.
        /// </summary>
        public String Text150_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text150.TextFormat.Format(this.CheckExcelValue((object)sender, StiFunctionsProgrammingShortcut.Switch(this.Calculo == 0, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text150_Sum1.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text150_Sum2.GetValue(), typeof(Decimal), true))), this.Calculo == 1, this.Format("{0:0.00%}", (object)((Decimal)StiReport.ChangeType(this.Text150_Sum3.GetValue(), typeof(Decimal), true) / (Decimal)StiReport.ChangeType(this.Text150_Sum4.GetValue(), typeof(Decimal), true))))));
        }

        public void Text151__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(DataBand1,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// As with Text75, the report-wide discount total is rendered through ToString rather than
        /// TextFormat.Format.
        /// </summary>
        public String Text151_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, (object)(Decimal)StiReport.ChangeType(this.Text151_Sum.GetValue(), typeof(Decimal), true), true);
        }

        /// <summary>
        /// Report-wide totals of cantidad and, in Text153, pretot, each converted to Decimal and
        /// formatted in its _GetValue_End method.
        /// </summary>
        public void Text152__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(DataBand1,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        public String Text152_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text152.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text152_Sum.GetValue(), typeof(Decimal), true)));
        }

        public void Text153__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(DataBand1,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        public String Text153_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text153.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text153_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Gross margin over DataBand1 as sales minus cost, computed from two separate sums rather
        /// than from the MARGEN field.
        /// </summary>
        public void Text154__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{\r\nSum(DataBand1,sp_venMargenVentas.precioventa)\r\n-\r\nSum(DataBand1,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Subtracts Text154_Sum2 from Text154_Sum1. For example, 1000 - 750 gives 250; the result
        /// is negative when cost exceeds sales.
        /// </summary>
        public String Text154_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text154.TextFormat.Format(this.CheckExcelValue((object)sender, (object)((Decimal)StiReport.ChangeType(this.Text154_Sum1.GetValue(), typeof(Decimal), true) - (Decimal)StiReport.ChangeType(this.Text154_Sum2.GetValue(), typeof(Decimal), true))));
        }

        public void Text147__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Total Informe";
        }

        /// <summary>
        /// Mirror of MargenFamilia_Conditions for the subfamily layout, keeping its component only
        /// when tipo is 3. Because one handler keeps its component only for 2 and the other only
        /// for 3, any other tipo disables both.
        /// </summary>
        private void MargenSubFamilia_Conditions(object sender, EventArgs e)
        {
            long num = (long)this.tipo;
            if (num != 3L)
            {
                ((IStiBrush)sender).Brush = (Stimulsoft.Base.Drawing.StiBrush)new Stimulsoft.Base.Drawing.StiSolidBrush((Color)Color.Transparent);
                ((IStiBorder)sender).Border = (Stimulsoft.Base.Drawing.StiBorder)((IStiBorder)sender).Border.Clone();
                ((IStiBorder)sender).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((StiComponent)sender).Enabled = false;
            }
        }

        /// <summary>
        /// Start of the subfamily layout's page header. Text36 to Text66 repeat the family header's
        /// time, page counter, title, dates, company and captions, but with their own components.
        /// </summary>
        public void Text36__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text36.TextFormat.Format(this.CheckExcelValue(sender, (object)this.Time));
        }

        public void Text39__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same deferred PageNofM placeholder as Text27, resolved by Text39_GetValue_End.
            e.Value = (object)"#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public String Text39_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text39.TextFormat.Format(this.CheckExcelValue((object)sender, (object)this.PageNofM));
        }

        public void Text40__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Informe Margen de Ventas";
        }

        public void Text60__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text60.TextFormat.Format(this.CheckExcelValue(sender, (object)this.FecIni));
        }

        public void Text61__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Hasta:";
        }

        public void Text62__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)(this.ToString(sender, this.sp_Registro_Sel.empresa, true) + "\r\n");
        }

        public void Text63__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text63.TextFormat.Format(this.CheckExcelValue(sender, (object)this.Today));
        }

        public void Text64__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.Text64.TextFormat.Format(this.CheckExcelValue(sender, (object)this.FecFin));
        }

        public void Text65__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Desde";
        }

        public void Text66__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"SubFamilia";
        }

        public void Text402__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Tipo Margen:";
        }

        public void Text403__GetValue(object sender, StiGetValueEventArgs e)
        {
            // Same Calculo label rule as Text401: Ventas only for 1, Costo otherwise.
            e.Value = (object)this.ToString(sender, this.IIF(this.Calculo == 1, (object)"Ventas", (object)"Costo"), true);
        }

        /// <summary>
        /// Group condition for GroupHeaderBand2: a new group starts whenever codfam changes, as for
        /// GroupHeaderBand1.
        /// </summary>
        public void GroupHeaderBand2__GetValue(object sender, StiValueEventArgs e)
        {
            e.Value = (object)this.sp_venMargenVentas.codfam;
        }

        public void Text67__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Familia:";
        }

        /// <summary>
        /// The family name is written through ToString beside the "Familia:" caption of Text67.
        /// </summary>
        public void Text315__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)this.ToString(sender, this.sp_venMargenVentas.nomfam, true);
        }

        /// <summary>
        /// Group condition for GroupHeaderBand3: a new group starts whenever codsub changes. The
        /// Text122, Text124 and Text138 totals below are scoped to this band.
        /// </summary>
        public void GroupHeaderBand3__GetValue(object sender, StiValueEventArgs e)
        {
            e.Value = (object)this.sp_venMargenVentas.codsub;
        }

        /// <summary>
        /// Fixed captions for the document-level table header of the subfamily layout follow; each
        /// handler only returns its literal.
        /// </summary>
        public void Text71__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"N° Doc.\r\n";
        }

        public void Text79__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"F.Emisión";
        }

        public void Text80__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Cant.";
        }

        public void Text81__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Tipo\r\n";
        }

        public void Text82__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Información Documento\r\n";
        }

        public void Text83__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Venta";
        }

        public void Text84__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Total";
        }

        public void Text85__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Sub-Total";
        }

        public void Text86__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Monto";
        }

        public void Text87__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Desc.";
        }

        public void Text88__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Neto";
        }

        public void Text89__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Venta";
        }

        public void Text90__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Costo";
        }

        public void Text91__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Unitario";
        }

        public void Text92__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Total";
        }

        public void Text98__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Costo";
        }

        public void Text101__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Monto";
        }

        public void Text102__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Margen";
        }

        public void Text104__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Porc.";
        }

        public void Text106__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"Margen";
        }

        /// <summary>
        /// Total of precioventa over GroupHeaderBand3, stored as a placeholder and resolved from
        /// Text122_Sum by Text122_GetValue_End.
        /// </summary>
        public void Text122__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand3,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        public String Text122_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text122.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text122_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Total of totalcosto over GroupHeaderBand3, resolved from Text124_Sum.
        /// </summary>
        public void Text124__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Sum(GroupHeaderBand3,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        public String Text124_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text124.TextFormat.Format(this.CheckExcelValue((object)sender, (object)(Decimal)StiReport.ChangeType(this.Text124_Sum.GetValue(), typeof(Decimal), true)));
        }

        /// <summary>
        /// Subfamily-group percentage with the same Calculo rule as Text74: cost over sales for 0,
        /// MARGEN over sales for 1. Neither branch of Switch matches any other Calculo value.
        /// </summary>
        public void Text138__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = (object)"#%#{Switch\r\n\t(\r\nCalculo==0,Format(\"{0:0.00%}\", \r\n(Sum(GroupHeaderBand3,sp_venMargenVentas.totalcosto) / Sum(GroupHeaderBand3,sp_venMargenVentas.precioventa))),\r\nCalculo==1,Format(\"{0:0.00%}\", \r\n(Sum(GroupHeaderBand3,sp_venMargenVentas.MARGEN) / Sum(GroupHeaderBand3,sp_venMargenVentas.precioventa)))\r\n)}";
            e.StoreToPrinted = true;
        }

        #endregion Event handlers
    }
}
