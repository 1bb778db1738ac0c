/*
 * Supplies the text of every printed field in a sales-analysis report built on Stimulsoft: header
 * captions taken from the filter, fixed column titles, per-row values read from the current
 * sp_venEstadistica_Analisis record, and net totals per sub-family, per family and for the whole
 * report. Row fields read the current record directly and usually pass it through the component's
 * own TextFormat. Each total is produced in two steps: a __GetValue handler emits a "#%#{...}"
 * expression and sets StoreToPrinted, and the matching _GetValue_End later computes the number as
 * rows whose libro is "+" minus rows whose libro is "-". The three BeginRender handlers restart
 * their aggregates and blank the related texts, so each band instance counts from zero.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
namespace StiReports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Header caption for the analysis chosen in the filter. The label is concatenated in front
        /// of the converted datosfiltro.nomanalisis, so "Analisis:" prints even when the name is
        /// empty.
        /// </summary>
        public void Text38__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("Analisis:" + this.ToString(sender, datosfiltro.nomanalisis, true));
        }
        /// <summary>
        /// Same caption pattern as Text38, using the business-unit name from datosfiltro.nomunineg.
        /// </summary>
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("U.Negocio:" + this.ToString(sender, datosfiltro.nomunineg, true));
        }
        /// <summary>
        /// Prints the report's Time through Text16's own TextFormat, so the displayed pattern is
        /// set on the component, not in this handler.
        /// </summary>
        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text16.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }
        /// <summary>
        /// The page total is not known while a page is being laid out. The handler therefore emits
        /// the PageNofM placeholder and flags the value with StoreToPrinted, and the final text
        /// comes later from Text17_GetValue_End.
        /// </summary>
        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        /// <summary>
        /// Second half of the pair started in Text17__GetValue. It returns the final text by
        /// formatting PageNofM with Text17's TextFormat.
        /// </summary>
        public string Text17_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return Text17.TextFormat.Format(this.CheckExcelValue(sender, this.PageNofM));
        }
        /// <summary>
        /// Group condition for the family group: a new GroupHeaderBand3 instance starts whenever
        /// codfam changes from one record to the next. Every total scoped to GroupHeaderBand3
        /// covers one run of equal codfam values, so records arriving out of codfam order would
        /// split a family into several groups.
        /// </summary>
        public void GroupHeaderBand3__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venEstadistica_Analisis.codfam;
        }
        /// <summary>
        /// Family caption built as code, a hyphen, then the name. For example, codfam 12 and nomfam
        /// "CAMISAS" give "12-CAMISAS".
        /// </summary>
        public void Text41__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = (this.ToString(sender, sp_venEstadistica_Analisis.codfam, true) + ("-" + this.ToString(sender, sp_venEstadistica_Analisis.nomfam, true)));
        }
        public void Text42__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The label keeps a trailing CRLF as part of its text; Text44 does the same for the
            // sub-family label.
            e.Value = "Familia:\r\n";
        }
        /// <summary>
        /// Group condition for the sub-family group, keyed on codsub. The totals in Text115 through
        /// Text112 name GroupHeaderBand4 as their scope, so they sum one sub-family run at a time.
        /// </summary>
        public void GroupHeaderBand4__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = sp_venEstadistica_Analisis.codsub;
        }
        /// <summary>
        /// Sub-family caption in the same code-hyphen-name form as Text41, built from codsub and
        /// nomsub.
        /// </summary>
        public void Text43__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = (this.ToString(sender, sp_venEstadistica_Analisis.codsub, true) + ("-" + this.ToString(sender, sp_venEstadistica_Analisis.nomsub, true)));
        }
        public void Text44__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub-familia:\r\n";
        }
        /// <summary>
        /// Column titles from here through Text183 are constant literals. The CRLF pairs in this
        /// heading break it over separate lines inside its component.
        /// </summary>
        public void Text45__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "N° \r\nDoc.\r\n";
        }
        /// <summary>
        /// Renaming a column means editing these literals; the data-source field names are
        /// unaffected.
        /// </summary>
        public void Text46__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Codigo";
        }
        public void Text47__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Precio";
        }
        public void Text49__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Descripción";
        }
        public void Text64__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "F.Emisión";
        }
        public void Text67__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sub Total";
        }
        public void Text70__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cliente";
        }
        public void Text76__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tipo\r\n";
        }
        public void Text108__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Desc. Global";
        }
        public void Text109__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }
        public void Text179__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Talla";
        }
        public void Text180__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Color";
        }
        public void Text183__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "C. Alt";
        }
        /// <summary>
        /// Emission date of the current row. The display pattern comes from Text78's TextFormat,
        /// not from code here.
        /// </summary>
        public void Text78__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text78.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.fecdoc));
        }
        /// <summary>
        /// Article description of the current row, passed through Text80's TextFormat.
        /// </summary>
        public void Text80__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text80.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.nomart));
        }
        /// <summary>
        /// Row quantity is printed as stored, with no sign applied. A row whose libro is "-" still
        /// shows a positive cantidad here, even though the totals below subtract it.
        /// </summary>
        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text86.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.cantidad));
        }
        /// <summary>
        /// Unit price of the row through Text88's TextFormat. Like the quantity, it is not
        /// sign-adjusted by libro.
        /// </summary>
        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text88.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.preuni));
        }
        /// <summary>
        /// Line total pretot of the row, unsigned, through Text91's TextFormat.
        /// </summary>
        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text91.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.pretot));
        }
        /// <summary>
        /// Uses a fixed day/month/two-digit-year pattern instead of the component's TextFormat. A
        /// value that does not implement IFormattable, such as a string, is written by
        /// String.Format unchanged and the pattern has no effect.
        /// </summary>
        public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = String.Format("{0:dd/MM/yy}", sp_venEstadistica_Analisis.codbus);
        }
        /// <summary>
        /// Text93 through Text96 convert the raw field with this.ToString and never call
        /// TextFormat. Any format set on those components is therefore not applied by these
        /// handlers.
        /// </summary>
        public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.numinv, true);
        }
        public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.nomcte, true);
        }
        public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.alias_doc, true);
        }
        public void Text96__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venEstadistica_Analisis.rut, true);
        }
        /// <summary>
        /// Global discount of the row through Text110's TextFormat, unsigned.
        /// </summary>
        public void Text110__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text110.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.descuentoglobal));
        }
        /// <summary>
        /// Formats pretotDescGlobal with N0 before the string conversion: no decimals, and digit
        /// grouping from the current culture. For example, 1234.6 becomes "1,235" under an English
        /// culture, and that string then bypasses Text148's TextFormat.
        /// </summary>
        public void Text148__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, String.Format("{0:N0}", sp_venEstadistica_Analisis.pretotDescGlobal), true);
        }
        /// <summary>
        /// Size of the article through Text181's TextFormat.
        /// </summary>
        public void Text181__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text181.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.talla));
        }
        /// <summary>
        /// Colour of the article through Text182's TextFormat.
        /// </summary>
        public void Text182__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = Text182.TextFormat.Format(this.CheckExcelValue(sender, sp_venEstadistica_Analisis.color));
        }
        /// <summary>
        /// Same fixed day/month/year pattern as Text92, applied to codalt. A non-IFormattable value
        /// is written unchanged.
        /// </summary>
        public void Text184__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = String.Format("{0:dd/MM/yy}", sp_venEstadistica_Analisis.codalt);
        }
        /// <summary>
        /// Footer label for a sub-family. The code is appended so the total line names the group it
        /// closes.
        /// </summary>
        public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("TOTAL SUB-FAMILIA " + this.ToString(sender, sp_venEstadistica_Analisis.codsub, true));
        }
        /// <summary>
        /// Net amount for the current sub-family, first step of a two-step value.
        /// Text115_GetValue_End supplies the number later.
        /// </summary>
        public void Text115__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Expression text handed to the report engine: two SumIf calls over the
            // GroupHeaderBand4 scope, one keeping rows with libro "+" and one keeping rows with
            // libro "-", with the second subtracted from the first. In this expression, a row
            // whose libro is neither "+" nor "-" falls into neither sum.
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            // StoreToPrinted keeps this value for a later pass, because the group sums are only
            // complete once every row of the sub-family has been read.
            e.StoreToPrinted = true;
        }
        public string Text115_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Reads the two aggregates Text115_Sum1 and Text115_Sum2 and converts each to decimal
            // before subtracting, then formats the difference with Text115's TextFormat. For
            // example, pretot 100 and 30 on "+" rows and 40 on a "-" row give 130 - 40 = 90.
            return Text115.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text115_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text115_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Same two-step net sum for sub-families, applied to preuni. The unit prices themselves
        /// are added, not multiplied by quantity, so this is a net sum of prices rather than an
        /// amount.
        /// </summary>
        public void Text48__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.preuni,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.preuni,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text48_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text48_Sum1 and Text48_Sum2 as decimals, formatted with Text48's
            // TextFormat.
            return Text48.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text48_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text48_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Net quantity per sub-family. For example, 5 and 3 units on "+" rows and 2 on a "-" row
        /// give 8 - 2 = 6.
        /// </summary>
        public void Text55__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text55_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Decimal difference of Text55_Sum1 and Text55_Sum2, formatted with Text55's
            // TextFormat. The decimal conversion also covers cantidad values that are stored as
            // integers.
            return Text55.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text55_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text55_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Net global discount per sub-family, using the same "+" minus "-" rule over
        /// GroupHeaderBand4.
        /// </summary>
        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text111_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text111_Sum1 and Text111_Sum2, formatted with Text111's TextFormat.
            return Text111.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text111_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text111_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Net amount after global discount per sub-family. This is the summed counterpart of the
        /// per-row Text148 value.
        /// </summary>
        public void Text112__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand4,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text112_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text112_Sum1 and Text112_Sum2, formatted with Text112's TextFormat.
            // Unlike Text148, no N0 pattern is forced here.
            return Text112.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text112_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text112_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Footer label for a family, naming the codfam whose totals follow.
        /// </summary>
        public void Text116__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ("TOTAL FAMILIA " + this.ToString(sender, sp_venEstadistica_Analisis.codfam, true));
        }
        /// <summary>
        /// Family-level net amount. It has the same shape as Text115, but its scope is
        /// GroupHeaderBand3, so it spans every sub-family inside the current family.
        /// </summary>
        public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text117_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text117_Sum1 and Text117_Sum2, formatted with Text117's TextFormat.
            // For example, two sub-families netting 90 and -15 give 75 for the family.
            return Text117.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text117_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text117_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Family-level net sum of unit prices, with the same caveat as Text48 that prices are
        /// added directly.
        /// </summary>
        public void Text56__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.preuni,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.preuni,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text56_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text56_Sum1 and Text56_Sum2, formatted with Text56's TextFormat.
            return Text56.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text56_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text56_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Family-level net quantity over the GroupHeaderBand3 scope.
        /// </summary>
        public void Text57__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text57_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text57_Sum1 and Text57_Sum2, formatted with Text57's TextFormat.
            return Text57.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text57_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text57_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Family-level net global discount.
        /// </summary>
        public void Text113__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text113_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text113_Sum1 and Text113_Sum2, formatted with Text113's TextFormat.
            return Text113.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text113_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text113_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Family-level net amount after global discount.
        /// </summary>
        public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(GroupHeaderBand3,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text125_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text125_Sum1 and Text125_Sum2, formatted with Text125's TextFormat.
            return Text125.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text125_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text125_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Label for the grand-total line. The trailing space belongs to the literal.
        /// </summary>
        public void Text103__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL GENERAL ";
        }
        /// <summary>
        /// Grand net amount. Its scope is DataBand3 instead of a group header, so the sums run over
        /// every record of that band rather than restarting per family.
        /// </summary>
        public void Text105__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.pretot,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text105_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text105_Sum1 and Text105_Sum2, formatted with Text105's TextFormat.
            // Because all rows fall in one scope, this equals the sum of the family totals from
            // Text117 when those cover the same records.
            return Text105.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text105_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text105_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Grand net sum of unit prices over DataBand3.
        /// </summary>
        public void Text59__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.preuni,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.preuni,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text59_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text59_Sum1 and Text59_Sum2, formatted with Text59's TextFormat.
            return Text59.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text59_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text59_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Grand net quantity over DataBand3.
        /// </summary>
        public void Text60__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.cantidad,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text60_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text60_Sum1 and Text60_Sum2, formatted with Text60's TextFormat.
            return Text60.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text60_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text60_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Grand net global discount over DataBand3.
        /// </summary>
        public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.descuentoglobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text129_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text129_Sum1 and Text129_Sum2, formatted with Text129's TextFormat.
            return Text129.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text129_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text129_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Grand net amount after global discount over DataBand3.
        /// </summary>
        public void Text130__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"+\")\r\n-\r\nSumIf(DataBand3,sp_venEstadistica_Analisis.pretotDescGlobal,sp_venEstadistica_Analisis.libro == \"-\")\r\n}";
            e.StoreToPrinted = true;
        }
        public string Text130_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            // Difference of Text130_Sum1 and Text130_Sum2, formatted with Text130's TextFormat.
            return Text130.TextFormat.Format(this.CheckExcelValue(sender, ((decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text130_Sum1)).GetValue(), typeof(decimal), true)) - (decimal)(StiReport.ChangeType(((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text130_Sum2)).GetValue(), typeof(decimal), true)))));
        }
        /// <summary>
        /// Runs at the start of each GroupHeaderBand11 instance. Every aggregate feeding Text85,
        /// Text83, Text82, Text62, Text166 and Text167 gets an Init call, and the matching text is
        /// blanked, so a new group does not inherit the previous group's running values. Text82
        /// uses a distinct count and Text62 a maximum string, and both restart the same way.
        /// Components with a Sum1/Sum2 pair are blanked once after each Init, which is why the same
        /// assignment appears twice for them.
        /// </summary>
        public void GroupHeaderBand11__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text85_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text85)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text85_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text85)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text83_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text83)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text83_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text83)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text82_CountDistinct)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text82)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text62_MaxStr)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text62)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text166_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text166)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text166_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text166)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text167_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text167)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text167_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text167)).TextValue = "";
        }
        /// <summary>
        /// Same reset pattern at each start of DataBand2 for the Sum1/Sum2 pairs behind Text89,
        /// Text107, Text168 and Text169. Dropping an Init here would let those totals keep
        /// accumulating across renders of the band.
        /// </summary>
        public void DataBand2__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text89_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text89)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text89_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text89)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text107_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text107)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text107_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text107)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text168_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text168)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text168_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text168)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text169_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text169)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text169_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text169)).TextValue = "";
        }
        /// <summary>
        /// Same reset pattern at each start of GroupHeaderBand2 for Text50, Text20 (distinct
        /// count), Text19, Text68 (maximum string), Text150 and Text151. Each Init is paired with
        /// blanking that component's text.
        /// </summary>
        public void GroupHeaderBand2__BeginRender(object sender, System.EventArgs e)
        {
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text50_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text50)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text50_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text50)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text20_CountDistinct)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text20)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text19_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text19)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text19_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text19)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text68_MaxStr)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text68)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text150_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text150)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text150_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text150)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text151_Sum1)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text151)).TextValue = "";
            ((Stimulsoft.Report.Dictionary.StiAggregateFunctionService)(this.Text151_Sum2)).Init();
            ((Stimulsoft.Report.Components.StiSimpleText)(this.Text151)).TextValue = "";
        }
    }
}
