/*
 * Builds a dispatch-detail listing on the Stimulsoft report engine from the
 * sp_venTrazaNP_Des_Detalle data source, grouped by customer rutcte, with header captions and row
 * values supplied by the GetValue handlers below. Public fields such as codsuc, ParametroClick and
 * Flag hold values that handlers read or set while rendering. Two running sums of pretot are kept:
 * Text6_Sum restarts at each group header and Text34_Sum restarts when the data band begins, and
 * both grow once per rendered row. The totals and the page counter first print a "#%#{...}"
 * placeholder kept with StoreToPrinted. An EndRender handler later swaps in a delegate that
 * formats the finished value.
 */
using System;
using System.Drawing;
using System.Collections.Generic;
using Stimulsoft.Controls;
using Stimulsoft.Base;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public string RutEmpresa;

        public string Cliente;

        public System.DateTime FecIni;

        public System.DateTime FecFin;

        /// <summary>
        /// Branch code; zero makes Text38 print "TODAS" instead of the branch name taken from
        /// DatosSucursal.
        /// </summary>
        public int codsuc;

        public System.DateTime FecIniDespacho;

        public System.DateTime FecFinDespacho;

        /// <summary>
        /// Set to "OK" by Text27_Click; no handler in this class reads it.
        /// </summary>
        public string ParametroClick;

        /// <summary>
        /// Cleared to false by Text27_Click; no handler in this class reads it.
        /// </summary>
        public bool Flag;

        public StiPage Page1;

        public StiPageFooterBand PageFooterBand2;

        public StiText Text39;

        public StiText Text5;

        public StiReportTitleBand ReportTitleBand2;

        public StiText Text1;

        public StiText Text18;

        public StiText Text22;

        public StiText Text23;

        public StiText Text24;

        public StiText Text32;

        public StiText Text35;

        public StiText Text36;

        public StiText Text37;

        public StiText Text38;

        public StiGroupHeaderBand GroupHeaderBand1;

        public StiText Text17;

        public StiText Text11;

        public StiText Text10;

        public StiText Text12;

        public StiText Text7;

        public StiText Text13;

        public StiText Text4;

        public StiText Text2;

        public StiText Text9;

        public StiText Text19;

        public StiText Text20;

        public StiText Text14;

        public StiText Text21;

        public StiText Text8;

        public StiDataBand Datasp_invTrazaOC_PE;

        public StiText Text3;

        public StiText Text28;

        public StiText Text29;

        public StiText Text25;

        public StiText Text26;

        public StiText Text15;

        public StiText Text16;

        public StiText Text27;

        public StiText Text30;

        public StiText Text31;

        public StiText Text33;

        public StiText Text40;

        public StiText Text42;

        public StiGroupFooterBand GroupFooterBand1;

        public StiText Text6;

        /// <summary>
        /// Running decimal sum of pretot for the group footer total shown in Text6; Init at each
        /// group header and CalcItem per data row.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text6_Sum;

        public StiFooterBand FooterBand1;

        public StiText Text34;

        /// <summary>
        /// Running decimal sum of pretot for the band footer total shown in Text34; Init when the
        /// data band starts and CalcItem per data row.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text34_Sum;

        public StiWatermark Page1_Watermark;

        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;

        public Stimulsoft.Report.StiStyle StyleTitle1;

        public Stimulsoft.Report.StiStyle StyleTitle2;

        public Stimulsoft.Report.StiStyle StyleHeader1;

        public Stimulsoft.Report.StiStyle StyleHeader2;

        public Stimulsoft.Report.StiStyle StyleHeader3;

        public Stimulsoft.Report.StiStyle StyleHeader4;

        public Stimulsoft.Report.StiStyle StyleData1;

        public Stimulsoft.Report.StiStyle StyleData2;

        public Stimulsoft.Report.StiStyle StyleData3;

        public Stimulsoft.Report.StiStyle StyleFooter1;

        public Stimulsoft.Report.StiStyle StyleFooter2;

        public Stimulsoft.Report.StiCrossTabStyle StyleCrossTab;

        public StiReports.Report.sp_Registro_SelDataSource sp_Registro_Sel;

        public StiReports.Report.sp_venTrazaNP_Des_DetalleDataSource sp_venTrazaNP_Des_Detalle;

        public StiReports.Report.DatosSucursalDataSource DatosSucursal;

        public StiReports.Report.conCtacteDataSource conCtacte;

        public StiReports.Report.priSucursalesDataSource priSucursales;

        /// <summary>
        /// The handlers below dereference component fields such as Text6, Text34 and the two sum
        /// services, so those must be assigned before rendering starts.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }

        #region Event Handlers
        #region Page1
        /// <summary>
        /// Names the Excel sheet after the numdoc of the current data row, so the sheet name
        /// follows whichever row is current when the sheet is created.
        /// </summary>
        public void Page1__GetExcelSheet(object sender, Stimulsoft.Report.Events.StiGetExcelSheetEventArgs e)
        {
            e.Value = ToString(this.sp_venTrazaNP_Des_Detalle.numdoc);
        }
        #endregion

        #region Text39
        public void Text39__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Formats the report's Time through this component's own TextFormat, so changing that
            // format changes how the time prints.
            e.Value = Text39.TextFormat.Format(CheckExcelValue(sender, this.Time));
        }
        #endregion

        #region Text5
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The total page count is only known after every page exists, so a placeholder is
            // printed and kept with StoreToPrinted; ReportWordsToEnd__EndRender later points Text5
            // at Text5_GetValue_End to fill in the real "page N of M" text.
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Deferred value for Text5: returns the finished PageNofM string once all pages have been
        /// counted.
        /// </summary>
        public string Text5_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return ToString(sender, this.PageNofM, true);
        }
        #endregion

        #region Text1
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The trailing line break is part of the caption text and adds an empty line under the
            // title.
            e.Value = "Despachos por Notas de Pedido (Detalle)\r\n";
        }
        #endregion

        #region Text18
        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Informe de Despachos por Notas de Pedido";
        }
        #endregion

        #region Text22
        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desde ";
        }
        #endregion

        #region Text23
        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hasta";
        }
        #endregion

        #region Text24
        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Start date comes from the @fecini parameter the data source is queried with, not
            // from the FecIni field, so the header shows the value the query actually used.
            e.Value = Text24.TextFormat.Format(CheckExcelValue(sender, this.sp_venTrazaNP_Des_Detalle.Parameters["@fecini"].ParameterValue));
        }
        #endregion

        #region Text32
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // End date comes from the @fecfin query parameter, mirroring Text24, and uses this
            // component's TextFormat.
            e.Value = Text32.TextFormat.Format(CheckExcelValue(sender, this.sp_venTrazaNP_Des_Detalle.Parameters["@fecfin"].ParameterValue));
        }
        #endregion

        #region Text35
        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Company name from the sp_Registro_Sel source, followed by a line break.
            e.Value = ToString(sender, this.sp_Registro_Sel.empresa, true) + "\r\n";
        }
        #endregion

        #region Text36
        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text36.TextFormat.Format(CheckExcelValue(sender, this.Today));
        }
        #endregion

        #region Text37
        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal:";
        }
        #endregion

        #region Text38
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // IIF is an ordinary method call, so both branches are evaluated and
            // DatosSucursal.nomsuc is read even when codsuc is 0. For example, codsuc 0 prints
            // "TODAS", while codsuc 5 prints the branch name of the current DatosSucursal row.
            e.Value = ToString(sender, IIF(this.codsuc == 0, "TODAS", this.DatosSucursal.nomsuc), true);
        }
        #endregion

        #region GroupHeaderBand1
        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group condition: a new group starts whenever rutcte changes from one row to the
            // next, so the group total in Text6 covers each run of rows for one customer.
            e.Value = this.sp_venTrazaNP_Des_Detalle.rutcte;
        }
        #endregion

        #region Text17
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Customer name printed in the group header, from the first row of the group.
            e.Value = ToString(sender, this.sp_venTrazaNP_Des_Detalle.nomcte, true);
        }
        #endregion

        #region Text11
        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        #endregion

        #region Text10
        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° NP\r\n";
        }
        #endregion

        #region Text12
        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        #endregion

        #region Text7
        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad Des.";
        }
        #endregion

        #region Text13
        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        #endregion

        #region Text4
        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripcón";
        }
        #endregion

        #region Text2
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° Doc.";
        }
        #endregion

        #region Text9
        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Doc.";
        }
        #endregion

        #region Text19
        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fecha Doc.";
        }
        #endregion

        #region Text20
        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Entrega";
        }
        #endregion

        #region Text14
        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Neto";
        }
        #endregion

        #region Text21
        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller caption for the group: "Vendedor: " followed by nomven.
            e.Value = "Vendedor: " + ToString(sender, this.sp_venTrazaNP_Des_Detalle.nomven, true);
        }
        #endregion

        #region Text8
        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Joins customer number and check digit with a hyphen, e.g. rutcte 12345678 and digcte
            // 9 give "12345678-9".
            e.Value = ToString(sender, this.sp_venTrazaNP_Des_Detalle.rutcte, true) + "-" + ToString(sender, this.sp_venTrazaNP_Des_Detalle.digcte, true);
        }
        #endregion

        #region Text3
        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Document number of the current detail row.
            e.Value = ToString(sender, this.sp_venTrazaNP_Des_Detalle.numdoc, true);
        }
        #endregion

        #region Text28
        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Entry date as two-digit day, month and year separated by slashes.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_venTrazaNP_Des_Detalle.fecha_ingreso);
        }
        #endregion

        #region Text29
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Delivery date, in the same two-digit day/month/year form as Text28.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_venTrazaNP_Des_Detalle.fecha_entrega);
        }
        #endregion

        #region Text25
        private void Text25_Conditions(object sender, System.EventArgs e)
        {
            // Matches when codbus, lower-cased, equals the lower-cased result of ToString("").
            // Those rows get red text on a transparent background in Arial 8 with no border sides.
            // The border is cloned before its Side is changed, so the change applies to this
            // component's own copy.
            if ((this.sp_venTrazaNP_Des_Detalle.codbus.ToString().ToLower() == ToString("").ToLower()))
            {
                ((IStiTextBrush)(sender)).TextBrush = new StiSolidBrush(System.Drawing.Color.Red);
                ((IStiBrush)(sender)).Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
                StiConditionHelper.ApplyFont(sender, new System.Drawing.Font("Arial", 8F), Stimulsoft.Report.Components.StiConditionPermissions.All);
                ((IStiBorder)(sender)).Border = ((StiBorder)(((IStiBorder)(sender)).Border.Clone()));
                ((IStiBorder)(sender)).Border.Side = StiBorderSides.None;
                ((StiComponent)(sender)).Enabled = true;
            }

        }

        private void Text25_ConditionsTextValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            string vText = ((string)(e.Value));
            object vTag = ((StiComponent)(sender)).TagValue;
            string vToolTip = ((StiComponent)(sender)).ToolTipValue;
            string vHyperlink = ((StiComponent)(sender)).HyperlinkValue;
            // Same test as Text25_Conditions; on matching rows the printed text is replaced by
            // motivodesc, so the reason takes the place of the code.
            if ((this.sp_venTrazaNP_Des_Detalle.codbus.ToString().ToLower() == ToString("").ToLower()))
            {
                ((StiSimpleText)(((StiText)(sender)))).TextValue = ToString(sender, this.sp_venTrazaNP_Des_Detalle.motivodesc, true);
            }
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Default text for the column: the row's codbus value, shown unless
            // Text25_ConditionsTextValue replaces it with motivodesc.
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_venTrazaNP_Des_Detalle.codbus);
        }
        #endregion

        #region Text26
        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_venTrazaNP_Des_Detalle.nomart);
        }
        #endregion

        #region Text15
        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Ordered quantity, formatted through this component's TextFormat.
            e.Value = Text15.TextFormat.Format(CheckExcelValue(sender, this.sp_venTrazaNP_Des_Detalle.cantidad));
        }
        #endregion

        #region Text16
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_venTrazaNP_Des_Detalle.alias_doc);
        }
        #endregion

        #region Text27
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Reference document number; this cell also reacts to clicks through Text27_Click.
            e.Value = ToString(sender, this.sp_venTrazaNP_Des_Detalle.numdocref, true);
        }

        public void Text27_Click(object sender, System.EventArgs e)
        {
            // A click only updates these two fields and triggers nothing else in this class.
            this.Flag = false;
            this.ParametroClick = "OK";
        }
        #endregion

        #region Text30
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = string.Format("{0:dd/MM/yy}", this.sp_venTrazaNP_Des_Detalle.fecdocref);
        }
        #endregion

        #region Text31
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Referenced (dispatched) quantity, formatted through this component's TextFormat.
            e.Value = Text31.TextFormat.Format(CheckExcelValue(sender, this.sp_venTrazaNP_Des_Detalle.cantidadref));
        }
        #endregion

        #region Text33
        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Net amount of the row; the same pretot value feeds both running sums in
            // Datasp_invTrazaOC_PE__Rendering.
            e.Value = Text33.TextFormat.Format(CheckExcelValue(sender, this.sp_venTrazaNP_Des_Detalle.pretot));
        }
        #endregion

        #region Text40
        public void Text40__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The operand is a string, so the date pattern leaves it unchanged; e.g. rutcte 123
            // and digcte 4 give four spaces then "123-4".
            e.Value = string.Format("{0:dd/MM/yy}", ("    " + this.sp_venTrazaNP_Des_Detalle.rutcte + "-" + this.sp_venTrazaNP_Des_Detalle.digcte));
        }
        #endregion

        #region Text42
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Seller name indented by four leading spaces, then passed through this component's
            // TextFormat.
            e.Value = Text42.TextFormat.Format(CheckExcelValue(sender, ("    " + this.sp_venTrazaNP_Des_Detalle.nomven)));
        }
        #endregion

        #region Text6
        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Group total placeholder: at this point the group's rows have not been summed yet, so
            // the text is kept with StoreToPrinted and filled in at group end.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_venTrazaNP_Des_Detalle.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text6_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the accumulated Text6_Sum, converts it to decimal with ChangeType and formats
            // it with Text6's TextFormat.
            return Text6.TextFormat.Format(CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text6_Sum.GetValue(), typeof(decimal), true)))));
        }
        #endregion

        #region Text34
        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Band total placeholder, resolved at data band end in the same way as Text6.
            e.Value = "#%#{Sum(Datasp_invTrazaOC_PE,sp_venTrazaNP_Des_Detalle.pretot)}";
            e.StoreToPrinted = true;
        }

        public string Text34_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the accumulated Text34_Sum, converts it to decimal and formats it with
            // Text34's TextFormat.
            return Text34.TextFormat.Format(CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(this.Text34_Sum.GetValue(), typeof(decimal), true)))));
        }
        #endregion

        #region Event Handlers
        #region GroupHeaderBand1
        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            // Restarting the sum here makes each customer group total only its own rows. For
            // example, pretot 100 and 250 in one group print 350, and the next group starts again
            // from 0.
            this.Text6_Sum.Init();
            this.Text6.TextValue = "";
        }
        #endregion

        #region Datasp_invTrazaOC_PE
        public void Datasp_invTrazaOC_PE__BeginRender(object sender, System.EventArgs e)
        {
            // Restarts the band-wide sum and clears its text, so Text34 covers every row this band
            // renders, not only one group.
            this.Text34_Sum.Init();
            this.Text34.TextValue = "";
        }
        #endregion

        #region GroupHeaderBand1
        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            // At group end the placeholder is swapped for the deferred delegate, which reads
            // Text6_Sum after all of the group's rows were added.
            this.Text6.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text6_GetValue_End));
        }
        #endregion

        #region Datasp_invTrazaOC_PE
        public void Datasp_invTrazaOC_PE__EndRender(object sender, System.EventArgs e)
        {
            // At band end Text34 is bound to its deferred delegate, so it shows the sum over all
            // rendered rows.
            this.Text34.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text34_GetValue_End));
        }
        #endregion

        #region Datasp_invTrazaOC_PE
        public void Datasp_invTrazaOC_PE__Rendering(object sender, System.EventArgs e)
        {
            // Each rendered row adds its pretot to both sums. Text6_Sum is reset per group while
            // Text34_Sum is not, so Text34 ends up equal to the sum of all group totals.
            this.Text6_Sum.CalcItem(this.sp_venTrazaNP_Des_Detalle.pretot);
            this.Text34_Sum.CalcItem(this.sp_venTrazaNP_Des_Detalle.pretot);
        }
        #endregion
        #endregion
        #endregion

        #region ReportWordsToEnd
        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            // Bound only once the whole report has rendered, when PageNofM can report the final
            // page count.
            this.Text5.SetText(new Stimulsoft.Report.Components.StiGetValue(this.Text5_GetValue_End));
        }
        #endregion

    }
}
