/*
 * Builds a "Ventas por Vendedor - Articulos" report on Stimulsoft's StiReport. Rows from
 * sp_venVentasPorVendedorArticulos are grouped by seller code, family code and sub-family code,
 * and the company name comes from sp_Registro_Sel. Each text component gets its value from a
 * matching __GetValue handler: fixed Spanish captions, formatted dates, or labels built from the
 * current row. Each total cell first emits a "#%#{Sum(...)}" placeholder with StoreToPrinted set.
 * Its band's BeginRender resets the matching sum service, and EndRender (shown for the two inner
 * groups) binds the cell to a _GetValue_End method that formats the accumulated decimal.
 */
using System;
using Stimulsoft.Report;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Start and end of the date range printed in the page header by Text29 and Text27, each
        /// formatted through that component's TextFormat.
        /// </summary>
        public DateTime FECINI;
        public DateTime FECFIN;
        public int CODVENINI;
        public int CODLOC;
        public string RUTEMPRESA;
        public string CODFAM;
        public string CODSUB;
        public string CODBUS;
        /// <summary>
        /// Declared as sbyte and not read by any method here.
        /// </summary>
        public sbyte INCLUIRCOMISIONESCERO;
        public int CODVENFIN;
        public Stimulsoft.Report.Components.StiPage Page1;
        public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Components.StiText Text35;
        public Stimulsoft.Report.Components.StiText Text34;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        public Stimulsoft.Report.Components.StiText Text36;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand2;
        public Stimulsoft.Report.Components.StiText Text33;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand3;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text48;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Components.StiText Text2;
        /// <summary>
        /// The detail band over the sales rows. Its name is the scope argument in the grand-total
        /// expressions of Text28, Text30, Text70, Text7 and Text37, so those sums cover every row
        /// the band prints.
        /// </summary>
        public Stimulsoft.Report.Components.StiDataBand Datasp_cotInformeporVendedor;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand3;
        public Stimulsoft.Report.Components.StiText Text79;
        /// <summary>
        /// Each TextN_Sum service holds the running decimal total for text TextN. It is reset in
        /// the BeginRender handler of its band and read back in TextN_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text79_Sum;
        public Stimulsoft.Report.Components.StiText Text80;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text80_Sum;
        public Stimulsoft.Report.Components.StiText Text81;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text81_Sum;
        public Stimulsoft.Report.Components.StiText Text84;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text84_Sum;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text4_Sum;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand2;
        public Stimulsoft.Report.Components.StiText Text71;
        public Stimulsoft.Report.Components.StiText Text73;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text73_Sum;
        public Stimulsoft.Report.Components.StiText Text74;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text74_Sum;
        public Stimulsoft.Report.Components.StiText Text77;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text77_Sum;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text5_Sum;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text11_Sum;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text21_Sum;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        public Stimulsoft.Report.Components.StiText Text67;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text67_Sum;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text6_Sum;
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text31_Sum;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text28_Sum;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        public Stimulsoft.Report.Components.StiText Text70;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text70_Sum;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text7_Sum;
        public Stimulsoft.Report.Components.StiText Text37;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text37_Sum;
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        /// <summary>
        /// Supplies only the empresa column, shown in the header by Text35.
        /// </summary>
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;
        /// <summary>
        /// The main row source: its codven, DetallesCodFam and DetallesCodSub columns are the three
        /// group keys, and its Detalles* numeric columns feed every total.
        /// </summary>
        public Report.sp_venVentasPorVendedorArticulosDataSource sp_venVentasPorVendedorArticulos;

        /// <summary>
        /// All component setup happens in InitializeComponent; this class only supplies the event
        /// handlers.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Caption handlers like this one and Text23 return fixed strings. Changing the wording
        /// here changes what is printed.
        /// </summary>
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }

        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // CheckExcelValue runs before the component's TextFormat is applied, so the date
            // format set on Text29 decides how FECINI appears.
            e.Value = this.Text29.TextFormat.Format(this.CheckExcelValue(sender, FECINI));
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text27.TextFormat.Format(this.CheckExcelValue(sender, FECFIN));
        }

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company name from the current sp_Registro_Sel row, converted to text through the
            // report's ToString helper.
            e.Value = this.ToString(sender, this.sp_Registro_Sel.empresa, true);
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Prints the current date as the print date, formatted by Text34's TextFormat.
            e.Value = this.Text34.TextFormat.Format(this.CheckExcelValue(sender, this.Today));
        }

        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ventas por Vendedor - Articulos";
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins both procedure parameters into one label. With @codvenini 1 and @codvenfin 99
            // it prints "Vendedor : 1 Al 99". A null ParameterValue adds nothing to the string,
            // giving "Vendedor :  Al 99".
            e.Value = this.Text32.TextFormat.Format(this.CheckExcelValue(sender, "Vendedor : " + this.sp_venVentasPorVendedorArticulos.Parameters["@codvenini"].ParameterValue + " Al " + this.sp_venVentasPorVendedorArticulos.Parameters["@codvenfin"].ParameterValue));
        }

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Current time in the footer, formatted by Text36's TextFormat.
            e.Value = this.Text36.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Emits the page-number placeholder and sets StoreToPrinted, so the text is produced
            // later, when Text26_GetValue_End returns PageNofM as a string.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        public string Text26_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Converts the report's PageNofM value to text through ToString.
            return this.ToString(sender, this.PageNofM, true);
        }

        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for the seller level: a change in codven between rows starts a new group.
            e.Value = this.sp_venVentasPorVendedorArticulos.codven;
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller heading built from code and name. Seller 12 named Ana prints "Vendedor: 12 -
            // Ana".
            e.Value = "Vendedor: " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.codven, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.nomven, true);
        }

        public void GroupHeaderBand2__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for the family level, compared row to row on DetallesCodFam.
            e.Value = this.sp_venVentasPorVendedorArticulos.DetallesCodFam;
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Family heading in the same "code - name" shape as the seller heading, from
            // DetallesCodFam and DetallesNombFam.
            e.Value = "Familia: " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesCodFam, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesNombFam, true);
        }

        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key for the sub-family level. Its BeginRender and EndRender handlers drive the
            // five sub-family total cells.
            e.Value = this.sp_venVentasPorVendedorArticulos.DetallesCodSub;
        }

        /// <summary>
        /// Column headings for the header band follow (Sub-Total, Neto, Desc., Sub-Familia, Cant.,
        /// T.Comisión). Each is a fixed string.
        /// </summary>
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Total";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Familia";
        }

        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "T.Comisión";
        }

        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sum of DetallesSubTotal over the current GroupHeaderBand3 group. The "#%#" prefix
            // marks the text as an expression, and StoreToPrinted keeps the cell open so its final
            // value can be filled in after the group's rows are known.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }

        public string Text79_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the accumulated sum, converts it to decimal and formats it with N0: no
            // decimals, with group separators from the current culture. For example, 1234.6 prints
            // as "1,235" under a culture using commas.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text79_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sub-family sum of DetallesDescuentoGlobal. It is finished by Text80_GetValue_End in
            // the same way as Text79.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }

        public string Text80_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text80_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sub-family sum of DetallesNeto, finished by Text81_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }

        public string Text81_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text81_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sub-family sum of DetallesCantidad. Quantities are also shown with N0, so any
            // fractional quantity prints rounded.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text84_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text84_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sub-family sum of DetallesTotalComision, finished by Text4_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand3,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }

        public string Text4_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text4_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Sub-family label in the "code - name" form from DetallesCodSub and DetallesNombSub,
            // with no prefix, unlike the seller and family headings.
            e.Value = this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesCodSub, true) + " - " + this.ToString(sender, this.sp_venVentasPorVendedorArticulos.DetallesNombSub, true);
        }

        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the family total line.
            e.Value = "TOTAL FAMILIA";
        }

        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Family-level totals follow. They use the same five columns as the sub-family totals,
            // but scoped to GroupHeaderBand2 so each sum spans all sub-families of one family.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }

        public string Text73_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Same conversion and N0 formatting as Text79_GetValue_End, applied to the family
            // discount sum.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text73_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text74__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }

        public string Text74_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text74_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Family quantity sum, finished by Text77_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text77_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text77_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Family commission sum, finished by Text5_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }

        public string Text5_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text5_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Family subtotal sum, finished by Text11_GetValue_End.
            e.Value = "#%#{Sum(GroupHeaderBand2,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }

        public string Text11_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text11_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the seller total line.
            e.Value = "TOTAL VENDEDOR";
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller-level totals follow, scoped to GroupHeaderBand1 so each spans every family of
            // one seller. Their _GetValue_End methods format the same way as the inner levels.
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }

        public string Text21_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text21_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }

        public string Text24_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Seller net total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text24_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text67_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Seller quantity total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text67_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }

        public string Text6_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Seller commission total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text6_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(GroupHeaderBand1,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }

        public string Text31_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Seller subtotal total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text31_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Caption of the grand total line.
            e.Value = "TOTAL FINAL";
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Grand totals follow, scoped to the detail band Datasp_cotInformeporVendedor, so they
            // add up every printed row across all sellers.
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesDescuentoGlobal)}";
            e.StoreToPrinted = true;
        }

        public string Text28_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return $"{(System.Decimal)StiReport.ChangeType(this.Text28_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesNeto)}";
            e.StoreToPrinted = true;
        }

        public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Grand net total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesCantidad)}";
            e.StoreToPrinted = true;
        }

        public string Text70_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Grand quantity total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text70_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesTotalComision)}";
            e.StoreToPrinted = true;
        }

        public string Text7_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Grand commission total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text7_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(Datasp_cotInformeporVendedor,sp_venVentasPorVendedorArticulos.DetallesSubTotal)}";
            e.StoreToPrinted = true;
        }

        public string Text37_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Grand subtotal total as an N0 decimal string.
            return $"{(System.Decimal)StiReport.ChangeType(this.Text37_Sum.GetValue(), typeof(System.Decimal), true):N0}";
        }

        /// <summary>
        /// Runs as each sub-family group starts. It zeroes the five sub-family sums and clears
        /// their texts; without Init, a group's total would also include the previous sub-family's
        /// rows.
        /// </summary>
        public void GroupHeaderBand3__BeginRender(object sender, System.EventArgs e)
        {
            this.Text79_Sum.Init();
            this.Text79.TextValue = "";
            this.Text80_Sum.Init();
            this.Text80.TextValue = "";
            this.Text81_Sum.Init();
            this.Text81.TextValue = "";
            this.Text84_Sum.Init();
            this.Text84.TextValue = "";
            this.Text4_Sum.Init();
            this.Text4.TextValue = "";
        }

        /// <summary>
        /// Same reset for the five family-level sums at the start of each family group, so family
        /// totals do not carry over from one family to the next.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            this.Text73_Sum.Init();
            this.Text73.TextValue = "";
            this.Text74_Sum.Init();
            this.Text74.TextValue = "";
            this.Text77_Sum.Init();
            this.Text77.TextValue = "";
            this.Text5_Sum.Init();
            this.Text5.TextValue = "";
            this.Text11_Sum.Init();
            this.Text11.TextValue = "";
        }

        /// <summary>
        /// Resets the five seller-level sums at the start of each seller group.
        /// </summary>
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            this.Text21_Sum.Init();
            this.Text21.TextValue = "";
            this.Text24_Sum.Init();
            this.Text24.TextValue = "";
            this.Text67_Sum.Init();
            this.Text67.TextValue = "";
            this.Text6_Sum.Init();
            this.Text6.TextValue = "";
            this.Text31_Sum.Init();
            this.Text31.TextValue = "";
        }

        /// <summary>
        /// Resets the five grand-total sums when the detail band starts rendering, so a rerun of
        /// the report does not add to the previous run's totals.
        /// </summary>
        public void Datasp_cotInformeporVendedor__BeginRender(object sender, System.EventArgs e)
        {
            this.Text28_Sum.Init();
            this.Text28.TextValue = "";
            this.Text30_Sum.Init();
            this.Text30.TextValue = "";
            this.Text70_Sum.Init();
            this.Text70.TextValue = "";
            this.Text7_Sum.Init();
            this.Text7.TextValue = "";
            this.Text37_Sum.Init();
            this.Text37.TextValue = "";
        }

        /// <summary>
        /// Runs when a sub-family group ends and its sums hold the group's full values. It binds
        /// each total cell to its _GetValue_End method, which formats the accumulated sum. The
        /// order of these calls does not matter, since each cell is bound independently.
        /// </summary>
        public void GroupHeaderBand3__EndRender(object sender, System.EventArgs e)
        {
            this.Text79.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text79_GetValue_End));
            this.Text4.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text4_GetValue_End));
            this.Text84.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text84_GetValue_End));
            this.Text81.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text81_GetValue_End));
            this.Text80.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text80_GetValue_End));
        }

        /// <summary>
        /// Does the same for the five family-level cells at the end of each family group, so each
        /// prints the finished family sum.
        /// </summary>
        public void GroupHeaderBand2__EndRender(object sender, System.EventArgs e)
        {
            this.Text73.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text73_GetValue_End));
            this.Text11.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text11_GetValue_End));
            this.Text5.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text5_GetValue_End));
            this.Text77.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text77_GetValue_End));
            this.Text74.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text74_GetValue_End));
        }
    }
}
