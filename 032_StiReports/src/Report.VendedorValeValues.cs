/*
 * Supplies the value handlers of a sales-margin report on the Stimulsoft engine, which reads the
 * sp_venMargenVentas rows under seller, family, sub-family and search-code captions. Plain labels
 * return fixed text, and header fields read the current row or report fields. Totals work in two
 * steps: a _GetValue handler stores a #%# expression with StoreToPrinted set, and the matching
 * _GetValue_End method turns the TextNNN_Sum aggregate objects into decimals and formats the
 * result. The Calculo field picks which percentage cell is filled: 0 divides the margin by total
 * cost, 1 divides it by sale price, and the other cell gets an empty string. A conditions handler
 * disables its component unless tipo equals 6.
 */
#pragma warning disable 1591

namespace StiReports
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;
    using System.Data;
    using System.Data.SqlClient;
    using System.Data.OleDb;
    using Stimulsoft.Base;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Print;

    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Report-wide margin percentage built from three totals: Sum1 minus Sum2 is the margin
        /// amount and Sum3 is the divisor. It is shown only when Calculo is 1.
        /// </summary>
        public string Text300_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            // IIF is a method call, so its arguments, including the division, are evaluated before
            // the test. A Sum3 of zero therefore makes decimal division throw
            // DivideByZeroException even when the empty string would be chosen. Example: Sum1
            // 1000, Sum2 800 and Sum3 1000 give 200 / 1000 = 0.2, which {0:0.00%} prints as 20.00%
            // with the current culture's separator.
            return Text300.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 1), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text300_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text300_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text300_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Fixed caption for the report totals row, whose values are summed over DataBand5.
        /// </summary>
        public void Text303__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL INFORME";
        }

        /// <summary>
        /// Report-level total of precioventa over DataBand5. The expression text is kept with
        /// StoreToPrinted, and Text304_GetValue_End supplies the shown value.
        /// </summary>
        public void Text304__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand5,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads the finished Text304_Sum aggregate and converts it to decimal through ChangeType.
        /// The value then passes through CheckExcelValue before the component's own TextFormat is
        /// applied.
        /// </summary>
        public string Text304_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text304.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text304_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Report-level total cost. It is the subtrahend of the margin in Text310 and the divisor
        /// of the over-cost percentage in Text311.
        /// </summary>
        public void Text305__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand5,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Same conversion path as Text304_GetValue_End, reading Text305_Sum.
        /// </summary>
        public string Text305_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text305.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text305_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Report-level discount total over DataBand5.
        /// </summary>
        public void Text307__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand5,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text307_Sum with the same decimal conversion.
        /// </summary>
        public string Text307_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text307.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text307_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Report-level quantity total. Unlike Text335, the value keeps the component's format
        /// rather than a forced {0:0}.
        /// </summary>
        public void Text308__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand5,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text308_Sum with the same decimal conversion.
        /// </summary>
        public string Text308_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text308.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text308_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Report-level total of pretot over DataBand5.
        /// </summary>
        public void Text309__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(DataBand5,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text309_Sum with the same decimal conversion.
        /// </summary>
        public string Text309_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text309.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text309_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Report-level margin amount: the sale price total minus the cost total. The CRLFs inside
        /// the expression only spread it over several lines.
        /// </summary>
        public void Text310__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(DataBand5,sp_venMargenVentas.precioventa)\r\n-\r\nSum(DataBand5,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Sum1 minus Sum2 mirrors the stored expression's sale-minus-cost order, so swapping the
        /// two operands flips the sign. Example: 1000 - 800 gives 200.
        /// </summary>
        public string Text310_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text310.TextFormat.Format( CheckExcelValue( sender,  ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text310_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text310_Sum2.GetValue(), typeof(decimal), true)))) ) );
        }

        /// <summary>
        /// Margin over cost at report level, filled only when Calculo is 0. Otherwise the cell gets
        /// an empty string.
        /// </summary>
        public void Text311__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(DataBand5,sp_venMargenVentas.precioventa)-Sum(DataBand5,sp_venMargenVentas.totalcosto))\r\n/Sum(DataBand5,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Example with sale 1000 and cost 800: (1000 - 800) / 800 = 0.25, shown as 25.00%. The
        /// division runs before IIF tests Calculo, so a zero Sum3 throws whatever Calculo is.
        /// </summary>
        public string Text311_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text311.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 0), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text311_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text311_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text311_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Margin over sale price at report level, the Calculo 1 counterpart of Text311. Since
        /// Calculo cannot equal both 0 and 1, at most one of the two cells shows a percentage.
        /// </summary>
        public void Text313__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(DataBand5,sp_venMargenVentas.precioventa)-Sum(DataBand5,sp_venMargenVentas.totalcosto))\r\n/Sum(DataBand5,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Same shape as Text311_GetValue_End, but the condition is Calculo == 1 and the sale total
        /// is the divisor. Example: (1000 - 800) / 1000 = 0.2, shown as 20.00%.
        /// </summary>
        public string Text313_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text313.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 1), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text313_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text313_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text313_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Formatting condition for its sender. When tipo is anything but 6, the sender is made
        /// transparent, loses its border sides and is disabled; with tipo 6 nothing changes. The
        /// sender must implement IStiBrush and IStiBorder, or the casts throw InvalidCastException.
        /// </summary>
        private void MargenVendedorVale_Conditions(object sender, System.EventArgs e)
        {
            // The border is cloned before Side is set to None, so the change lands on a new
            // StiBorder rather than on the object the component held before.
            if ((this.tipo != 6)) 
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        /// <summary>
        /// Current time from the report engine, run through CheckExcelValue and the component's
        /// format.
        /// </summary>
        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text53.TextFormat.Format( CheckExcelValue( sender,    base.Time ) );
        }

        /// <summary>
        /// Page N of M needs the total page count, which exists only once every page has been
        /// produced. The value is therefore stored as an expression and filled in by
        /// Text55_GetValue_End.
        /// </summary>
        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Returns base.PageNofM directly; the stored expression text is not parsed here.
        /// </summary>
        public string Text55_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text55.TextFormat.Format( CheckExcelValue( sender,    base.PageNofM ) );
        }

        /// <summary>
        /// Percentage over sale price for the GroupHeaderBand5 group, filled only when Calculo is
        /// 1.
        /// </summary>
        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand5,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand5,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand5,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Sum3 is the divisor. With a group sale of 500 and a cost of 450, the result is 50 / 500
        /// = 0.1, shown as 10.00%. A zero divisor throws, because the division is evaluated before
        /// IIF.
        /// </summary>
        public string Text57_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text57.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 1), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text57_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text57_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text57_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Quantity total for the GroupHeaderBand12 group.
        /// </summary>
        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand12,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text51_Sum. Unlike Text335, no whole-number format is forced here.
        /// </summary>
        public string Text51_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text51.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text51_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Fixed report title.
        /// </summary>
        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe Margen de Ventas";
        }

        /// <summary>
        /// Start of the date range, taken from the FecIni report field.
        /// </summary>
        public void Text317__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text317.TextFormat.Format( CheckExcelValue( sender,    this.FecIni ) );
        }

        /// <summary>
        /// Caption for the end date shown by Text327.
        /// </summary>
        public void Text318__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta:";
        }

        /// <summary>
        /// Company name from sp_Registro_Sel, ending with a CRLF line break.
        /// </summary>
        public void Text325__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ( ToString( sender,  (sp_Registro_Sel.empresa), true ) + "\r\n" );
        }

        /// <summary>
        /// Printing date from the engine's Today value.
        /// </summary>
        public void Text326__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text326.TextFormat.Format( CheckExcelValue( sender,    base.Today ) );
        }

        /// <summary>
        /// End of the date range, taken from the FecFin report field.
        /// </summary>
        public void Text327__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text327.TextFormat.Format( CheckExcelValue( sender,    this.FecFin ) );
        }

        /// <summary>
        /// Caption for the start date shown by Text317.
        /// </summary>
        public void Text328__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde";
        }

        /// <summary>
        /// Grouping key for this header band: the codVenVale of the current row.
        /// </summary>
        public void GroupHeaderBand14__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venMargenVentas.codVenVale;
        }

        /// <summary>
        /// Seller header text: the "Vendedores: " prefix, the nomVenVale name converted by
        /// ToString, and trailing padding spaces.
        /// </summary>
        public void Text329__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("Vendedores: " + ( ToString( sender,  (sp_venMargenVentas.nomVenVale), true ) + "           "));
        }

        /// <summary>
        /// Grouping key codfam for the family band.
        /// </summary>
        public void GroupHeaderBand15__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venMargenVentas.codfam;
        }

        /// <summary>
        /// Family header built from a fixed caption and nomfam converted by ToString.
        /// </summary>
        public void Text330__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("Familia:            " + ( ToString( sender,  (sp_venMargenVentas.nomfam), true ) ));
        }

        /// <summary>
        /// Grouping key codsub. Its band scopes the sub-family sums in Text363 to Text368.
        /// </summary>
        public void GroupHeaderBand16__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venMargenVentas.codsub;
        }

        /// <summary>
        /// Sub-family header built from a fixed caption and the nomsub name.
        /// </summary>
        public void Text331__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("Sub Familia:    " + ( ToString( sender,  (sp_venMargenVentas.nomsub), true ) ));
        }

        /// <summary>
        /// Grouping key codbus. Its band is the scope of the per-article sums in Text335 to
        /// Text343.
        /// </summary>
        public void GroupHeaderBand17__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venMargenVentas.codbus;
        }

        /// <summary>
        /// codbus printed as text in the article line.
        /// </summary>
        public void Text332__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ( ToString( sender,  (sp_venMargenVentas.codbus), true ) );
        }

        /// <summary>
        /// Barcode column value, codbar.
        /// </summary>
        public void Text333__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ( ToString( sender,  (sp_venMargenVentas.codbar), true ) );
        }

        /// <summary>
        /// Article name column value, nomart.
        /// </summary>
        public void Text334__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ( ToString( sender,  (sp_venMargenVentas.nomart), true ) );
        }

        /// <summary>
        /// Quantity for the codbus group, wrapped in Format with {0:0} so that no decimals are
        /// printed.
        /// </summary>
        public void Text335__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Format(""{0:0}"", Sum(GroupHeaderBand17,sp_venMargenVentas.cantidad))}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Converts Text335_Sum to decimal and formats it with {0:0} before the component format is
        /// applied. For example, 12.6 becomes "13" and 12 stays "12".
        /// </summary>
        public string Text335_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text335.TextFormat.Format( CheckExcelValue( sender,  base.Format("{0:0}", (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text335_Sum.GetValue(), typeof(decimal), true))) )) );
        }

        /// <summary>
        /// Discount total for the codbus group.
        /// </summary>
        public void Text336__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand17,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text336_Sum through the same decimal conversion as the other single-total cells.
        /// </summary>
        public string Text336_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text336.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text336_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Sale price total for the codbus group. It is the minuend of Text339 and the divisor of
        /// Text342.
        /// </summary>
        public void Text337__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand17,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text337_Sum with the same decimal conversion.
        /// </summary>
        public string Text337_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text337.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text337_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Cost total for the codbus group. It is the subtrahend of Text339 and the divisor of
        /// Text341 and Text343.
        /// </summary>
        public void Text338__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand17,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text338_Sum with the same decimal conversion.
        /// </summary>
        public string Text338_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text338.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text338_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Margin amount for the codbus group: the sale total minus the cost total.
        /// </summary>
        public void Text339__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand17,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand17,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Example: a sale of 300 and a cost of 240 give 60. A negative result means cost exceeded
        /// sale.
        /// </summary>
        public string Text339_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text339.TextFormat.Format( CheckExcelValue( sender,  ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text339_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text339_Sum2.GetValue(), typeof(decimal), true)))) ) );
        }

        /// <summary>
        /// pretot total for the codbus group.
        /// </summary>
        public void Text340__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand17,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text340_Sum with the same decimal conversion.
        /// </summary>
        public string Text340_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text340.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text340_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        public void Text341__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The condition selects the over-cost variant. The sums are taken over
            // GroupHeaderBand17.
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand17,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand17,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand17,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Example with a sale of 300 and a cost of 240: 60 / 240 = 0.25, shown as 25.00%. With
        /// Calculo 1 the cell is empty, but the division still runs first.
        /// </summary>
        public string Text341_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text341.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 0), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text341_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text341_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text341_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Margin over sale price for the codbus group, filled only when Calculo is 1.
        /// </summary>
        public void Text342__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 1),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand17,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand17,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand17,sp_venMargenVentas.precioventa)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// With a sale of 300 and a cost of 240: 60 / 300 = 0.2, shown as 20.00%. A zero sale total
        /// throws DivideByZeroException before IIF is reached.
        /// </summary>
        public string Text342_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text342.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 1), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text342_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text342_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text342_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Stores the same expression as Text341, so with Calculo 0 both cells show the same
        /// over-cost percentage.
        /// </summary>
        public void Text343__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nIIF\r\n(\r\n(Calculo == 0),\r\nFormat(\"{0:0.00%}\",\r\n(Sum(GroupHeaderBand17,sp_venMargenVentas.precioventa)-Sum(GroupHeaderBand17,sp_venMargenVentas.totalcosto))\r\n/Sum(GroupHeaderBand17,sp_venMargenVentas.totalcosto)\r\n)\r\n, \r\n\"\"\r\n)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Mirrors Text341_GetValue_End, reading the Text343 totals instead.
        /// </summary>
        public string Text343_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text343.TextFormat.Format( CheckExcelValue( sender,  (IIF((this.Calculo == 0), base.Format("{0:0.00%}", ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text343_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text343_Sum2.GetValue(), typeof(decimal), true)))) / (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text343_Sum3.GetValue(), typeof(decimal), true)))), "")) ) );
        }

        /// <summary>
        /// Column captions: this handler and the following ones up to Text361 only return fixed
        /// strings.
        /// </summary>
        public void Text344__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Barra";
        }

        public void Text345__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.";
        }

        public void Text346__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cód. Bus.";
        }

        /// <summary>
        /// This caption ends with a CRLF line break.
        /// </summary>
        public void Text347__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Información Articulo\r\n";
        }

        public void Text348__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }

        public void Text349__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text350__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-Total";
        }

        public void Text351__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }

        public void Text352__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc.";
        }

        public void Text353__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Text354__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Venta";
        }

        public void Text355__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text356__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Costo";
        }

        public void Text357__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }

        public void Text358__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }

        public void Text359__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Porc.";
        }

        public void Text360__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Margen";
        }

        public void Text361__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }

        /// <summary>
        /// Caption for the sub-family totals row, whose values are summed over GroupHeaderBand16.
        /// </summary>
        public void Text362__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Sub Familia";
        }

        /// <summary>
        /// Sale price total for the sub-family group.
        /// </summary>
        public void Text363__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand16,sp_venMargenVentas.precioventa)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text363_Sum with the same decimal conversion.
        /// </summary>
        public string Text363_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text363.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text363_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Cost total for the sub-family group.
        /// </summary>
        public void Text364__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand16,sp_venMargenVentas.totalcosto)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text364_Sum with the same decimal conversion.
        /// </summary>
        public string Text364_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text364.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text364_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Discount total for the sub-family group.
        /// </summary>
        public void Text365__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand16,sp_venMargenVentas.descuento)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text365_Sum with the same decimal conversion.
        /// </summary>
        public string Text365_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text365.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text365_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Quantity total for the sub-family group, kept in the component format with no {0:0}
        /// rounding.
        /// </summary>
        public void Text366__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand16,sp_venMargenVentas.cantidad)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text366_Sum with the same decimal conversion.
        /// </summary>
        public string Text366_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text366.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text366_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// pretot total for the sub-family group.
        /// </summary>
        public void Text367__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = @"#%#{Sum(GroupHeaderBand16,sp_venMargenVentas.pretot)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text367_Sum with the same decimal conversion.
        /// </summary>
        public string Text367_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text367.TextFormat.Format( CheckExcelValue( sender,  (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text367_Sum.GetValue(), typeof(decimal), true))) ) );
        }

        /// <summary>
        /// Margin amount for the sub-family group: the sale total minus the cost total.
        /// </summary>
        public void Text368__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSum(GroupHeaderBand16,sp_venMargenVentas.precioventa)\r\n-\r\nSum(GroupHeaderBand16,sp_venMargenVentas.totalcosto)\r\n}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Sum1 minus Sum2. For example, a sale of 2000 and a cost of 1500 give 500.
        /// </summary>
        public string Text368_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
 
            return Text368.TextFormat.Format( CheckExcelValue( sender,  ((Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text368_Sum1.GetValue(), typeof(decimal), true))) - (Convert.ToDecimal(Stimulsoft.Report.StiReport.ChangeType(Text368_Sum2.GetValue(), typeof(decimal), true)))) ) );
        }
    }
}
