/*
 * Defines a Stimulsoft report whose text components get their content from the handler methods
 * below, with two pages held in Principal and Resumen. The caller sets the public parameter fields
 * before rendering. The handlers then read those fields and the current rows of the
 * sp_venLibro_Venta and sp_Registro_Sel data sources. Detail rows are grouped by coddoc. Each
 * group footer shows totals that are first written as "#%#{Sum(...)}" placeholders and then turned
 * into text by the matching _GetValue_End method. Tipo decides which header band stays enabled: 0
 * keeps PageHeaderBand1 and ReportTitleBand2, 1 keeps PageHeaderBand2, and any other value
 * disables all three.
 */
#region Using directives

using Stimulsoft.Report;
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Resources;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Components.Table;
using Stimulsoft.Report.Painters;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.Dictionary;
#endregion

namespace Reports
{
    /// <summary>
    /// Summary description for Reports.
    /// </summary>
    public partial class Report : StiReport
    {
        /// <summary>
        /// Builds the report object through InitializeComponent. The public parameter fields are
        /// not touched here, so they keep their language defaults until the caller assigns them.
        /// </summary>
        public Report()
        {
            InitializeComponent();
        }

        #region Public fields

        /// <summary>
        /// Start of the printed date range, shown by Text29, Text61 and Text18. If it is never set,
        /// the DateTime default of 0001-01-01 is what gets formatted.
        /// </summary>
        public System.DateTime FECINI;

        /// <summary>
        /// End of the printed date range, shown by Text27, Text62 and Text20. Like FECINI, it stays
        /// at DateTime.MinValue unless the caller assigns it.
        /// </summary>
        public System.DateTime FECFIN;

        public bool check_seg;

        /// <summary>
        /// Chooses the header layout through the _Conditions handlers. Its default of 0 takes the
        /// PageHeaderBand1 and ReportTitleBand2 path, and only the value 1 takes the
        /// PageHeaderBand2 path.
        /// </summary>
        public int Tipo;

        public int Sucursales;

        public long periodo;

        public long mes;

        public string RutEmpresa;
        public int Coddoc;

        #endregion

        #region Components

        public StiPage Principal;
        public StiPageHeaderBand PageHeaderBand1;
        public StiText Text5;
        public StiText Text32;
        public StiText Text22;
        public StiText Text23;
        public StiText Text29;
        public StiText Text27;
        public StiText Text1;
        public StiPageHeaderBand PageHeaderBand2;
        public StiText Text25;
        public StiText Text37;
        public StiText Text38;
        public StiText Text43;
        public StiText Text61;
        public StiText Text62;
        public StiPageFooterBand PageFooterBand1;
        public StiText Text36;
        public StiText Text26;
        public StiGroupHeaderBand GroupHeaderBand3;
        public StiText Text90;
        public StiHeaderBand HeaderBand1;
        public StiText Text11;
        public StiText Text4;
        public StiText Text19;
        public StiText Text7;
        public StiText Text2;
        public StiText Text3;
        public StiText Text8;
        public StiText Text13;
        public StiText Text28;
        public StiText Text48;
        public StiText Text68;
        public StiText Text99;
        /// <summary>
        /// Detail band for sp_venLibro_Venta; each row's values come from the sp_venLibro_Venta
        /// fields read in Text52 through Text98.
        /// </summary>
        public StiDataBand Datasp_venLibro_Venta;
        public StiText Text52;
        /// <summary>
        /// Interaction attached to Text52, whose tag carries the document identifiers built in
        /// Text52__GetTag.
        /// </summary>
        public StiInteraction Text52_Interaction;
        public StiText Text53;
        public StiText Text54;
        public StiText Text55;
        public StiText Text56;
        public StiText Text57;
        public StiText Text58;
        public StiText Text50;
        public StiText Text51;
        public StiText Text10;
        public StiText Text82;
        public StiText Text98;
        public StiGroupFooterBand GroupFooterBand1;
        public StiText Text78;
        /// <summary>
        /// Aggregate behind Text78. Each _Sum field is read only in its component's _GetValue_End
        /// method and converted to decimal there.
        /// </summary>
        public StiSumDecimalFunctionService Text78_Sum;
        public StiText Text79;
        public StiText Text77;
        public StiText Text34;
        public StiSumDecimalFunctionService Text34_Sum;
        public StiText Text71;
        public StiSumDecimalFunctionService Text71_Sum;
        public StiText Text72;
        public StiSumDecimalFunctionService Text72_Sum;
        public StiText Text73;
        public StiSumDecimalFunctionService Text73_Sum;
        public StiText Text83;
        public StiSumDecimalFunctionService Text83_Sum;
        public StiWatermark Principal_Watermark;
        public StiPage Resumen;
        public StiPageFooterBand PageFooterBand2;
        public StiText Text9;
        public StiText Text12;
        public StiReportTitleBand ReportTitleBand2;
        public StiText Text14;
        public StiText Text16;
        public StiText Text17;
        public StiText Text18;
        public StiText Text20;
        public StiText Text6;
        public StiText Text21;
        public StiText Text40;
        public StiText Text41;
        public StiText Text42;
        public StiText Text44;
        public StiText Text46;
        public StiText Text15;
        public StiText Text88;
        public StiReportTitleBand ReportTitleBand4;
        public StiText Text63;
        public StiText Text64;
        public StiText Text65;
        public StiText Text66;
        public StiText Text67;
        public StiText Text69;
        public StiText Text70;
        public StiText Text74;
        public StiText Text75;
        public StiText Text76;
        public StiText Text80;
        public StiText Text81;
        public StiText Text86;
        public StiGroupHeaderBand GroupHeaderBand2;
        public StiDataBand DataBand1;
        public StiGroupFooterBand GroupFooterBand2;
        public StiText Text33;
        public StiSumDecimalFunctionService Text33_Sum;
        public StiText Text35;
        public StiSumDecimalFunctionService Text35_Sum;
        public StiText Text39;
        public StiSumDecimalFunctionService Text39_Sum;
        public StiText Text45;
        public StiSumDecimalFunctionService Text45_Sum;
        public StiText Text30;
        public StiText Text31;
        /// <summary>
        /// The only aggregate here typed for double rather than decimal.
        /// </summary>
        public StiSumDoubleFunctionService Text31_SumD;
        public StiText Text87;
        public StiSumDecimalFunctionService Text87_Sum;
        public StiFooterBand FooterBand2;
        public StiText Text49;
        /// <summary>
        /// Text49, Text59, Text60, Text47 and Text89 each own two aggregate services; the handlers
        /// shown here read none of them.
        /// </summary>
        public StiSumDecimalFunctionService Text49_Sum1;
        public StiSumDecimalFunctionService Text49_Sum2;
        public StiText Text59;
        public StiSumDecimalFunctionService Text59_Sum1;
        public StiSumDecimalFunctionService Text59_Sum2;
        public StiText Text60;
        public StiSumDecimalFunctionService Text60_Sum1;
        public StiSumDecimalFunctionService Text60_Sum2;
        public StiText Text47;
        public StiSumDecimalFunctionService Text47_Sum1;
        public StiSumDecimalFunctionService Text47_Sum2;
        public StiText Text84;
        public StiText Text85;
        public StiSumDecimalFunctionService Text85_Sum;
        public StiText Text89;
        public StiSumDecimalFunctionService Text89_Sum1;
        public StiSumDecimalFunctionService Text89_Sum2;
        public StiGroupHeaderBand GroupHeaderImpuestos;
        public StiText Text92;
        public StiText Text94;
        public StiText Text95;
        public StiText Text96;
        public StiText Text93;
        public StiText Text100;
        public StiDataBand DataImpuestos;
        public StiText DataImpuestos_codigo;
        public StiText DataImpuestos_descripcion;
        public StiText Text97;
        public StiText Text91;
        public StiText Text101;
        public StiWatermark Resumen_Watermark;
        public StiPrinterSettings Report_PrinterSettings;
        /// <summary>
        /// Data sources read by the handlers: sp_Registro_Sel gives the empresa heading, and
        /// sp_venLibro_Venta gives every detail and group value.
        /// </summary>
        public sp_Registro_SelDataSource sp_Registro_Sel;
        public priSucursalesDataSource priSucursales;
        public DatosSucursalDataSource DatosSucursal;
        public sp_venLibro_VentaDataSource sp_venLibro_Venta;
        public MESESDataSource MESES;
        public ImpuestosDataSource Impuestos;

        #endregion

        #region StiReport Designer generated code - do not modify

        /// <summary>
        /// When Tipo is not 0, the band is made transparent and borderless and then disabled. This
        /// leaves PageHeaderBand2 as the only page header that can print, and only when Tipo is 1.
        /// </summary>
        private void PageHeaderBand1_Conditions(object sender, System.EventArgs e)
        {
            // Any nonzero value takes this branch, including values other than 1, which
            // PageHeaderBand2_Conditions also rejects.
            if ((this.Tipo != 0))
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Libro de Ventas\r\n";
        }

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de ventas por fecha de emisión";
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }

        /// <summary>
        /// Formats FECINI using Text29's own TextFormat, so the date style is set on the component
        /// and not here.
        /// </summary>
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text29.TextFormat.Format(CheckExcelValue(sender, this.FECINI));
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text27.TextFormat.Format(CheckExcelValue(sender, this.FECFIN));
        }

        /// <summary>
        /// When Tipo is 1, Text1 gets red text, a transparent fill, Arial 8 and no border sides,
        /// and is then disabled.
        /// </summary>
        private void Text1_Conditions(object sender, System.EventArgs e)
        {
            if ((this.Tipo == 1))
            {
                ((Stimulsoft.Report.Components.IStiTextBrush)(sender)).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                // StiConditionPermissions.All lets the condition replace every font attribute
                // instead of only selected ones.
                StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8F), Stimulsoft.Report.Components.StiConditionPermissions.All);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        /// <summary>
        /// Shows the empresa column of the current sp_Registro_Sel row.
        /// </summary>
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_Registro_Sel.empresa, true);
        }

        /// <summary>
        /// The mirror of PageHeaderBand1_Conditions: this band stays enabled only when Tipo equals
        /// exactly 1.
        /// </summary>
        private void PageHeaderBand2_Conditions(object sender, System.EventArgs e)
        {
            // A cloned border is assigned before Side is changed, so the StiBorder instance the
            // component held before stays unmodified.
            if ((this.Tipo != 1))
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Libro de Ventas\r\n";
        }

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de ventas por fecha de emisión";
        }

        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }

        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }

        public void Text61__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text61.TextFormat.Format(CheckExcelValue(sender, this.FECINI));
        }

        public void Text62__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text62.TextFormat.Format(CheckExcelValue(sender, this.FECFIN));
        }

        /// <summary>
        /// Formats the report's Time value through Text36's TextFormat for the page footer.
        /// </summary>
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text36.TextFormat.Format(CheckExcelValue(sender, this.Time));
        }

        /// <summary>
        /// The text cannot be final while a page is being rendered, because the page total is not
        /// known yet.
        /// </summary>
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The "#%#" prefix marks a placeholder value, and the text inside the braces names the
            // expression that replaces it.
            e.Value = "#%#{PageNofM}";
            // StoreToPrinted keeps the placeholder on the rendered component so it can be replaced
            // later by Text26_GetValue_End.
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Supplies the final PageNofM text for the placeholder written by Text26__GetValue.
        /// </summary>
        public string Text26_GetValue_End(StiComponent sender)
        {
            return this.ToString(sender, this.PageNofM, true);
        }

        /// <summary>
        /// Group condition for GroupHeaderBand3. Consecutive sp_venLibro_Venta rows with the same
        /// coddoc fall into one group, so rows that are not ordered by coddoc can split one
        /// document type into several groups.
        /// </summary>
        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.sp_venLibro_Venta.coddoc;
        }

        /// <summary>
        /// Group caption showing nomdoc of the row that opens the group.
        /// </summary>
        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.nomdoc, true);
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fecha";
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Razon Social";
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Dscto";
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° Doc\r\n";
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Exento";
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Iva";
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "RUT";
        }

        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "T.Doc.";
        }

        public void Text68__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Adicional";
        }

        public void Text99__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant.Doc\r\n";
        }

        /// <summary>
        /// The tag joins the fixed prefix "10@" with coddoc and numdoc, separated by " @ ". For
        /// example, coddoc 33 and numdoc 1500 give "10@33 @ 1500".
        /// </summary>
        public void Text52__GetTag(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // The third argument of ToString is false here, while the displayed values pass true.
            e.Value = "10@" + this.ToString(sender, this.sp_venLibro_Venta.coddoc, false) + " @ " + this.ToString(sender, this.sp_venLibro_Venta.numdoc, false);
        }

        /// <summary>
        /// The cell displays numinv, while its tag carries coddoc and numdoc, so the visible number
        /// and the identifiers in the tag come from different columns.
        /// </summary>
        public void Text52__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.numinv, true);
        }

        /// <summary>
        /// Tooltip text for the Text52 cell.
        /// </summary>
        public void Text52__GetToolTip(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = "Doble Click Abrir Documento";
        }

        /// <summary>
        /// Joins rutcte and digcte with " - ". For example, 12345678 and 9 give "12345678 - 9".
        /// </summary>
        public void Text53__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.rutcte, true) + " - " + this.ToString(sender, this.sp_venLibro_Venta.digcte, true);
        }

        public void Text54__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.nomcte, true);
        }

        /// <summary>
        /// The amount cells Text55, Text56, Text57, Text50, Text51 and Text82 pass their column
        /// through CheckExcelValue and then through that cell's own TextFormat.
        /// </summary>
        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text55.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.exento));
        }

        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text56.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.neto));
        }

        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text57.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.descuentos));
        }

        /// <summary>
        /// fecdoc goes through the same CheckExcelValue and TextFormat path as the amounts, so the
        /// cell's format decides how the date looks.
        /// </summary>
        public void Text58__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text58.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.fecdoc));
        }

        /// <summary>
        /// iva of the current row; the group footer totals the same column in Text34.
        /// </summary>
        public void Text50__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text50.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.iva));
        }

        public void Text51__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text51.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.total));
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.alias_doc, true);
        }

        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text82.TextFormat.Format(CheckExcelValue(sender, this.sp_venLibro_Venta.totimpadi));
        }

        public void Text98__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.cantidaddoc, true);
        }

        /// <summary>
        /// First half of a two-step total: this handler stores the
        /// "#%#{Sum(sp_venLibro_Venta.total)}" placeholder, and Text78_GetValue_End produces the
        /// figure.
        /// </summary>
        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The expression between the braces names the column being summed and must stay
            // consistent with the Text78_Sum aggregate.
            e.Value = "#%#{Sum(sp_venLibro_Venta.total)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Reads Text78_Sum, converts it to decimal with ChangeType, and formats it with Text78's
        /// TextFormat. For example, group rows with total 100, 250 and 50 yield 400 before
        /// formatting.
        /// </summary>
        public string Text78_GetValue_End(StiComponent sender)
        {
            // ChangeType runs before the decimal cast, so an aggregate result of another numeric
            // type is converted first rather than failing the unboxing cast.
            return this.Text78.TextFormat.Format(CheckExcelValue(sender, ((decimal)(ChangeType(this.Text78_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Label printed beside the group totals in the group footer.
        /// </summary>
        public void Text79__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total Documento:";
        }

        /// <summary>
        /// Repeats the group's nomdoc in the footer, taken from the current row when the footer is
        /// rendered.
        /// </summary>
        public void Text77__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_venLibro_Venta.nomdoc, true);
        }

        /// <summary>
        /// The same placeholder-and-_End pattern as Text78 is used by Text34, Text71, Text72,
        /// Text73 and Text83 for iva, neto, exento, descuentos and totimpadi respectively.
        /// </summary>
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venLibro_Venta.iva)}";
            e.StoreToPrinted = true;
        }

        public string Text34_GetValue_End(StiComponent sender)
        {
            return this.Text34.TextFormat.Format(CheckExcelValue(sender, ((decimal)(ChangeType(this.Text34_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text71__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venLibro_Venta.neto)}";
            e.StoreToPrinted = true;
        }

        public string Text71_GetValue_End(StiComponent sender)
        {
            return this.Text71.TextFormat.Format(CheckExcelValue(sender, ((decimal)(ChangeType(this.Text71_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text72__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venLibro_Venta.exento)}";
            e.StoreToPrinted = true;
        }

        public string Text72_GetValue_End(StiComponent sender)
        {
            return this.Text72.TextFormat.Format(CheckExcelValue(sender, ((decimal)(ChangeType(this.Text72_Sum.GetValue(), typeof(decimal), true)))));
        }

        public void Text73__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venLibro_Venta.descuentos)}";
            e.StoreToPrinted = true;
        }

        public string Text73_GetValue_End(StiComponent sender)
        {
            return this.Text73.TextFormat.Format(CheckExcelValue(sender, ((decimal)(ChangeType(this.Text73_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Totals totimpadi, the column that Text82 shows per row.
        /// </summary>
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venLibro_Venta.totimpadi)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Returns the formatted decimal value of Text83_Sum, following the same steps as
        /// Text78_GetValue_End.
        /// </summary>
        public string Text83_GetValue_End(StiComponent sender)
        {
            return this.Text83.TextFormat.Format(CheckExcelValue(sender, ((decimal)(ChangeType(this.Text83_Sum.GetValue(), typeof(decimal), true)))));
        }

        /// <summary>
        /// Time display on the Resumen page footer, formatted the same way as Text36.
        /// </summary>
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text9.TextFormat.Format(CheckExcelValue(sender, this.Time));
        }

        /// <summary>
        /// Page numbering for the second footer, which uses its own placeholder resolved by
        /// Text12_GetValue_End.
        /// </summary>
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Produces the final PageNofM text for Text12 once paging is complete.
        /// </summary>
        public string Text12_GetValue_End(StiComponent sender)
        {
            return this.ToString(sender, this.PageNofM, true);
        }

        /// <summary>
        /// Uses the same rule as PageHeaderBand1_Conditions: the title band is disabled for every
        /// Tipo other than 0.
        /// </summary>
        private void ReportTitleBand2_Conditions(object sender, System.EventArgs e)
        {
            // No handler shown enables an alternative title band when Tipo is 1.
            if ((this.Tipo != 0))
            {
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        /// <summary>
        /// Title and date-range labels for the summary page repeat the wording of the Principal
        /// page headers.
        /// </summary>
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Libro de Ventas\r\n";
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }

        /// <summary>
        /// Formats FECINI through Text18's TextFormat, which can differ from the format used by
        /// Text29 and Text61.
        /// </summary>
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text18.TextFormat.Format(CheckExcelValue(sender, this.FECINI));
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text20.TextFormat.Format(CheckExcelValue(sender, this.FECFIN));
        }

        /// <summary>
        /// Applies the same Tipo == 1 styling and disabling as Text1_Conditions to the empresa text
        /// on the summary title.
        /// </summary>
        private void Text6_Conditions(object sender, System.EventArgs e)
        {
            if ((this.Tipo == 1))
            {
                ((Stimulsoft.Report.Components.IStiTextBrush)(sender)).TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Red);
                ((Stimulsoft.Report.Components.IStiBrush)(sender)).Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
                // Arial 8 replaces the designed font only while this condition applies.
                StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8F), Stimulsoft.Report.Components.StiConditionPermissions.All);
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border = ((Stimulsoft.Base.Drawing.StiBorder)(((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Clone()));
                ((Stimulsoft.Report.Components.IStiBorder)(sender)).Border.Side = Stimulsoft.Base.Drawing.StiBorderSides.None;
                ((Stimulsoft.Report.Components.StiComponent)(sender)).Enabled = false;
            }
        }

        /// <summary>
        /// Shows the same empresa value from sp_Registro_Sel as Text1.
        /// </summary>
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.sp_Registro_Sel.empresa, true);
        }

        /// <summary>
        /// Heading of the summary table, followed by its column captions.
        /// </summary>
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "CUADRO DE RESUMEN";
        }

        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Exento";
        }

        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Iva";
        }

        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }

        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cant. Doc.";
        }

        /// <summary>
        /// The leading spaces are part of the caption text and indent it within the cell.
        /// </summary>
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "      Tipo Documento";
        }

        /// <summary>
        /// Caption for the additional-amount column of the summary.
        /// </summary>
        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Adicional";
        }
        #endregion StiReport Designer generated code - do not modify
    }
}
