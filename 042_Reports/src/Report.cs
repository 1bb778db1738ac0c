using System.Drawing.Printing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        public int tipo = 0;
        public int RutEmpresa = 0;
        public int periodo = 0;
        public int mes = 0;
        public int sucursal = 0;
        public int unineg = 0;
        public int analisis = 0;
        public int cliente = 0;
        public int vendedorIni = 0;
        public int vendedorFin = 0;
        /// <summary>
        /// Page, band, text and aggregate components of the layout, built by InitializeComponent.
        /// Handlers go through these fields to reach each component's TextFormat, and through the
        /// *_Min, *_Max and *_Sum services to read the aggregated values.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Por_Años;
        public Stimulsoft.Report.Components.StiText Text154;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text155;
        public Stimulsoft.Report.Components.StiReportTitleBand ReportTitleBand1;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Components.StiText Text83;
        public Stimulsoft.Report.Components.StiText Text84;
        public Stimulsoft.Report.Components.StiText Text85;
        public Stimulsoft.Report.Components.StiText Text86;
        public Stimulsoft.Report.Components.StiText Text87;
        public Stimulsoft.Report.Components.StiText Text88;
        public Stimulsoft.Report.Components.StiText Text89;
        public Stimulsoft.Report.Components.StiText Text90;
        public Stimulsoft.Report.Components.StiText Text91;
        public Stimulsoft.Report.Components.StiText Text92;
        public Stimulsoft.Report.Components.StiText Text93;
        public Stimulsoft.Report.Components.StiText Text94;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand1;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text13;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiText Text15;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Components.StiText Text153;
        public Stimulsoft.Report.Components.StiText Text81;
        public Stimulsoft.Report.Components.StiText Text82;
        /// <summary>
        /// Minimum aggregate whose value Text82_GetValue_End reads once all rows of
        /// sp_venVentasAcumuladas have been processed.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiMinDecimalFunctionService Text82_Min;
        public Stimulsoft.Report.Components.StiText Text95;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Components.StiText Text65;
        /// <summary>
        /// Maximum aggregate, read by Text65_GetValue_End, so that the header can show the last
        /// period next to the first one.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiMaxDecimalFunctionService Text65_Max;
        public Stimulsoft.Report.Components.StiDataBand Datasp_venVentasAcumuladas;
        public Stimulsoft.Report.Components.StiText Datasp_venVentasAcumuladas_periodo;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiText Text3;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text20;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text24;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Components.StiText Text26;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text30;
        /// <summary>
        /// Sum aggregate for the first table's grand total, read by Text30_GetValue_End; it is read
        /// only when the final text is produced, after every row.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text30_Sum;
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;
        public Stimulsoft.Report.Components.StiHeaderBand HeaderBand3;
        public Stimulsoft.Report.Components.StiText Text110;
        public Stimulsoft.Report.Components.StiText Text111;
        public Stimulsoft.Report.Components.StiText Text112;
        public Stimulsoft.Report.Components.StiText Text113;
        public Stimulsoft.Report.Components.StiText Text114;
        public Stimulsoft.Report.Components.StiText Text115;
        public Stimulsoft.Report.Components.StiText Text116;
        public Stimulsoft.Report.Components.StiText Text117;
        public Stimulsoft.Report.Components.StiText Text118;
        public Stimulsoft.Report.Components.StiText Text119;
        public Stimulsoft.Report.Components.StiText Text120;
        public Stimulsoft.Report.Components.StiText Text121;
        public Stimulsoft.Report.Components.StiText Text122;
        public Stimulsoft.Report.Components.StiText Text123;
        public Stimulsoft.Report.Components.StiText Text152;
        public Stimulsoft.Report.Components.StiText Text156;
        public Stimulsoft.Report.Components.StiText Text157;
        public Stimulsoft.Report.Components.StiText Text158;
        public Stimulsoft.Report.Components.StiDataBand DataBand2;
        public Stimulsoft.Report.Components.StiText Text124;
        public Stimulsoft.Report.Components.StiText Text125;
        public Stimulsoft.Report.Components.StiText Text126;
        public Stimulsoft.Report.Components.StiText Text127;
        public Stimulsoft.Report.Components.StiText Text128;
        public Stimulsoft.Report.Components.StiText Text129;
        public Stimulsoft.Report.Components.StiText Text130;
        public Stimulsoft.Report.Components.StiText Text131;
        public Stimulsoft.Report.Components.StiText Text132;
        public Stimulsoft.Report.Components.StiText Text133;
        public Stimulsoft.Report.Components.StiText Text134;
        public Stimulsoft.Report.Components.StiText Text135;
        public Stimulsoft.Report.Components.StiText Text136;
        public Stimulsoft.Report.Components.StiText Text137;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand3;
        public Stimulsoft.Report.Components.StiText Text138;
        public Stimulsoft.Report.Components.StiText Text139;
        /// <summary>
        /// Sum aggregates for the second table's footer; each pairs with the text component of the
        /// same name, as Text139_Sum pairs with Text139.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text139_Sum;
        public Stimulsoft.Report.Components.StiText Text140;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text140_Sum;
        public Stimulsoft.Report.Components.StiText Text141;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text141_Sum;
        public Stimulsoft.Report.Components.StiText Text142;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text142_Sum;
        public Stimulsoft.Report.Components.StiText Text143;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text143_Sum;
        public Stimulsoft.Report.Components.StiText Text144;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text144_Sum;
        public Stimulsoft.Report.Components.StiText Text145;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text145_Sum;
        public Stimulsoft.Report.Components.StiText Text146;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text146_Sum;
        public Stimulsoft.Report.Components.StiText Text147;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text147_Sum;
        public Stimulsoft.Report.Components.StiText Text148;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text148_Sum;
        public Stimulsoft.Report.Components.StiText Text149;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text149_Sum;
        public Stimulsoft.Report.Components.StiText Text150;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text150_Sum;
        public Stimulsoft.Report.Components.StiText Text151;
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text151_Sum;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive3;
        public Stimulsoft.Report.Components.StiWatermark Por_Años_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        /// <summary>
        /// Data sources: handlers read the current row's columns from these fields. The two
        /// sp_venVentasAcumuladas sources feed the two tables, and Sucursales, UniNegocios,
        /// Analisis and clientes supply the names shown in the header.
        /// </summary>
        public Report.sp_venVentasAcumuladasDataSource sp_venVentasAcumuladas;
        public Report.sp_Registro_SelDataSource sp_Registro_Sel;
        public Report.mesesDataSource meses;
        public Report.UniNegociosDataSource UniNegocios;
        public Report.SucursalesDataSource Sucursales;
        public Report.AnalisisDataSource Analisis;
        public Report.clientesDataSource clientes;
        public Report.sp_venVentasAcumuladas2DataSource sp_venVentasAcumuladas2;
        /// <summary>
        /// Builds every component and data source field through InitializeComponent; handlers that
        /// dereference those fields rely on this having run.
        /// </summary>
        public Report()
        {
            this.InitializeComponent();
        }
        /// <summary>
        /// First step of the page counter. The total page count is not known while pages are still
        /// being laid out, so this stores a placeholder expression, and StoreToPrinted keeps it on
        /// the printed component for Text154_GetValue_End to resolve later.
        /// </summary>
        public void Text154__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#Página {PageNumber} de {TotalPageCount}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Second step of the page counter, run once the final page count exists. For example, on
        /// page 2 of a 5-page result it returns "Página 2 de 5", passed through CheckExcelValue and
        /// Text154's own format.
        /// </summary>
        public string Text154_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text154.TextFormat.Format(this.CheckExcelValue(sender, "Página " + this.PageNumber + " de " + this.TotalPageCount));
        }

        /// <summary>
        /// Prints the report's Time value through Text1's TextFormat, so the date and time layout
        /// comes from that component's format settings; Text155 supplies the "Emitido el" label
        /// next to it.
        /// </summary>
        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text1.TextFormat.Format(this.CheckExcelValue(sender, this.Time));
        }

        public void Text155__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text155.TextFormat.Format(this.CheckExcelValue(sender, "Emitido el"));
        }

        /// <summary>
        /// Company block on two lines joined by "\r\n": nombre_fantasia on the first line, then
        /// rutemp and digemp separated by " - ". For example, rutemp 12345678 and digemp 9 give a
        /// second line of "12345678 - 9".
        /// </summary>
        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text27.TextFormat.Format(this.CheckExcelValue(sender, sp_Registro_Sel.nombre_fantasia + "\r\n" + sp_Registro_Sel.rutemp + " - " + sp_Registro_Sel.digemp));
        }

        /// <summary>
        /// Text83 to Text86 are fixed labels for the four filter lines; Text91 to Text94 print the
        /// colons between each label and its value.
        /// </summary>
        public void Text83__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text83.TextFormat.Format(this.CheckExcelValue(sender, "Sucursal"));
        }

        public void Text84__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text84.TextFormat.Format(this.CheckExcelValue(sender, "U. Negocio"));
        }

        public void Text85__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text85.TextFormat.Format(this.CheckExcelValue(sender, "Analisis"));
        }

        public void Text86__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text86.TextFormat.Format(this.CheckExcelValue(sender, "Cliente"));
        }

        /// <summary>
        /// IIF is an ordinary method call, so both branches are evaluated: Sucursales.nomsuc is
        /// read even when sucursal is 0 and "TODAS" is printed. Any nonzero sucursal prints the
        /// current Sucursales row's nomsuc.
        /// </summary>
        public void Text87__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text87.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(sucursal == 0, "TODAS", Sucursales.nomsuc)));
        }

        /// <summary>
        /// Same rule as the branch line: unineg 0 prints "TODAS", and any other value prints
        /// UniNegocios.descripcion.
        /// </summary>
        public void Text88__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text88.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(unineg == 0, "TODAS", UniNegocios.descripcion)));
        }

        /// <summary>
        /// Unlike its sibling lines, this one appends "\r\n" after the chosen text, so the value
        /// always ends with a line break, whichever branch wins.
        /// </summary>
        public void Text89__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text89.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(analisis == 0, "TODAS", Analisis.descripcion) + "\r\n"));
        }

        public void Text90__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text90.TextFormat.Format(this.CheckExcelValue(sender, this.IIF(cliente == 0, "TODOS", clientes.nomcte)));
        }

        public void Text91__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text91.TextFormat.Format(this.CheckExcelValue(sender, ":"));
        }

        public void Text92__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text92.TextFormat.Format(this.CheckExcelValue(sender, ":"));
        }

        public void Text93__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text93.TextFormat.Format(this.CheckExcelValue(sender, ":"));
        }

        public void Text94__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text94.TextFormat.Format(this.CheckExcelValue(sender, ":"));
        }

        /// <summary>
        /// Title and column headers of the first table are assigned as raw literals, with no
        /// TextFormat or CheckExcelValue step, so component format settings do not change them.
        /// </summary>
        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "RESUMEN ANUAL DE PEDIDOS";
        }

        /// <summary>
        /// Text5 to Text28 are the first table's header row: "Periodo", then the twelve month names
        /// from "Enero" to "Diciembre" in component order, then "Total".
        /// </summary>
        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Periodo";
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Enero";
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Febrero";
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Marzo";
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Abril";
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Mayo";
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Junio";
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Julio";
        }

        public void Text13__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Agosto";
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Septiembre";
        }

        public void Text15__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Octubre";
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Noviembre";
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Diciembre";
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        /// <summary>
        /// Section heading placed above the first table.
        /// </summary>
        public void Text153__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PEDIDOS POR MES";
        }

        /// <summary>
        /// Text81, Text95, Text82, Text63 and Text65 form the range line "Periodo : &lt;first&gt;
        /// Hasta: &lt;last&gt;" for the first table.
        /// </summary>
        public void Text81__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text81.TextFormat.Format(this.CheckExcelValue(sender, "Periodo"));
        }

        /// <summary>
        /// First step of the earliest period; the minimum over all rows is only final after every
        /// row has been read, so it is deferred like the page counter.
        /// </summary>
        public void Text82__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Format(\"{0:F0}\", Min(sp_venVentasAcumuladas.periodo))}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Converts the Min aggregate's result to decimal and formats it with F0, meaning no
        /// decimal places. For example, rows with periodo 2021, 2022 and 2023 give a minimum of
        /// 2021 and the text "2021".
        /// </summary>
        public string Text82_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text82.TextFormat.Format(this.CheckExcelValue(sender, this.Format("{0:F0}", (decimal)StiReport.ChangeType(this.Text82_Min.GetValue(), typeof(decimal), true))));
        }

        public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text95.TextFormat.Format(this.CheckExcelValue(sender, ":"));
        }

        /// <summary>
        /// Label placed between the first and last period of the range line.
        /// </summary>
        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text63.TextFormat.Format(this.CheckExcelValue(sender, "Hasta:"));
        }

        /// <summary>
        /// First step of the latest period, deferred for the same reason as the minimum.
        /// </summary>
        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Format(\"{0:F0}\", Max(sp_venVentasAcumuladas.periodo))}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Same conversion as the minimum, using the Max aggregate; with periods 2021 to 2023 it
        /// yields "2023".
        /// </summary>
        public string Text65_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text65.TextFormat.Format(this.CheckExcelValue(sender, this.Format("{0:F0}", (decimal)StiReport.ChangeType(this.Text65_Max.GetValue(), typeof(decimal), true))));
        }

        /// <summary>
        /// Period cell of each first-table row. It uses ToString rather than the component's
        /// TextFormat, so the value is converted to text as it comes from the row.
        /// </summary>
        public void Datasp_venVentasAcumuladas_periodo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venVentasAcumuladas.periodo, true);
        }

        /// <summary>
        /// Text2 through Text26 fill the first table's row cells in order from n1 to n12 of the
        /// current sp_venVentasAcumuladas row. Each passes the raw value to its component's
        /// TextFormat, so the number format comes from the layout.
        /// </summary>
        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text2.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n1));
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text3.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n2));
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text4.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n3));
        }

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text18.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n4));
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text19.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n5));
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text20.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n6));
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text21.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n7));
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text22.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n8));
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text23.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n9));
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text24.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n10));
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text25.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n11));
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text26.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas.n12));
        }

        /// <summary>
        /// Row total computed here rather than by an aggregate: the twelve fields of the current
        /// row are added and formatted with N0, which means no decimals and the culture's group
        /// separator. For example, 1200 + 300 with the rest 0 gives "1,500" under an en-US culture.
        /// </summary>
        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text29.TextFormat.Format(this.CheckExcelValue(sender, this.Format("{0:N0}", sp_venVentasAcumuladas.n1 + sp_venVentasAcumuladas.n2 + sp_venVentasAcumuladas.n3 + sp_venVentasAcumuladas.n4 + sp_venVentasAcumuladas.n5 + sp_venVentasAcumuladas.n6 + sp_venVentasAcumuladas.n7 + sp_venVentasAcumuladas.n8 + sp_venVentasAcumuladas.n9 + sp_venVentasAcumuladas.n10 + sp_venVentasAcumuladas.n11 + sp_venVentasAcumuladas.n12)));
        }

        /// <summary>
        /// First step of the first table's grand total. The stored expression sums the same
        /// twelve-term row total over all rows, so the footer equals the sum of every Text29 value.
        /// </summary>
        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Format(\"{0:N0}\",\r\nSum( \r\n\tsp_venVentasAcumuladas.n1 +\r\n\tsp_venVentasAcumuladas.n2 +\r\n\tsp_venVentasAcumuladas.n3 +\r\n\tsp_venVentasAcumuladas.n4 +\r\n\tsp_venVentasAcumuladas.n5 +\r\n\tsp_venVentasAcumuladas.n6 +\r\n\tsp_venVentasAcumuladas.n7 +\r\n\tsp_venVentasAcumuladas.n8 +\r\n\tsp_venVentasAcumuladas.n9 +\r\n\tsp_venVentasAcumuladas.n10 +\r\n\tsp_venVentasAcumuladas.n11 +\r\n\tsp_venVentasAcumuladas.n12\r\n)\r\n\r\n)}\r\n";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Final grand total: the Sum aggregate converted to decimal and formatted with N0, with
        /// "\r\n" appended. For example, row totals of 1,500 and 2,000 give "3,500" followed by a
        /// line break.
        /// </summary>
        public string Text30_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text30.TextFormat.Format(this.CheckExcelValue(sender, this.Format("{0:N0}", (decimal)StiReport.ChangeType(this.Text30_Sum.GetValue(), typeof(decimal), true)) + "\r\n"));
        }

        /// <summary>
        /// Label printed in the first table's footer, to the left of the grand total.
        /// </summary>
        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text31.TextFormat.Format(this.CheckExcelValue(sender, "TOTAL :"));
        }

        /// <summary>
        /// Header row of the second table, starting with "Vendedor". The component numbers do not
        /// follow the month order (Text116 holds "Enero", Text114 "Diciembre", Text115 "Total"), so
        /// match a header to its column by component, not by number.
        /// </summary>
        public void Text110__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Vendedor";
        }

        public void Text111__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Febrero";
        }

        public void Text112__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Marzo";
        }

        public void Text113__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Abril";
        }

        public void Text114__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Diciembre";
        }

        public void Text115__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Total";
        }

        public void Text116__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Enero";
        }

        public void Text117__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Mayo";
        }

        public void Text118__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Junio";
        }

        public void Text119__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Julio";
        }

        public void Text120__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Agosto";
        }

        public void Text121__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Septiembre";
        }

        public void Text122__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Octubre";
        }

        public void Text123__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Noviembre";
        }

        /// <summary>
        /// Section heading placed above the second table.
        /// </summary>
        public void Text152__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "PEDIDOS POR VENDEDOR";
        }

        /// <summary>
        /// Text156, Text157 and Text158 print "Periodo : &lt;value&gt;" for the second table.
        /// </summary>
        public void Text156__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text156.TextFormat.Format(this.CheckExcelValue(sender, "Periodo"));
        }

        public void Text157__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text157.TextFormat.Format(this.CheckExcelValue(sender, ":"));
        }

        /// <summary>
        /// Prints the periodo parameter itself, not a value from the data, formatted with F0. For
        /// example, periodo 2023 prints "2023", and if the parameter was never set it prints "0".
        /// </summary>
        public void Text158__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text158.TextFormat.Format(this.CheckExcelValue(sender, this.Format("{0:F0}", periodo)));
        }

        /// <summary>
        /// Seller name cell of each second-table row, converted with ToString without applying the
        /// component's TextFormat.
        /// </summary>
        public void Text124__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, sp_venVentasAcumuladas2.nomven, true);
        }

        /// <summary>
        /// Text125 through Text136 fill the second table's row cells from n1 to n12 of the current
        /// sp_venVentasAcumuladas2 row, each through its own component's TextFormat.
        /// </summary>
        public void Text125__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text125.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n1));
        }

        public void Text126__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text126.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n2));
        }

        public void Text127__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text127.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n3));
        }

        public void Text128__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text128.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n4));
        }

        public void Text129__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text129.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n5));
        }

        public void Text130__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text130.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n6));
        }

        public void Text131__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text131.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n7));
        }

        public void Text132__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text132.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n8));
        }

        public void Text133__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text133.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n9));
        }

        public void Text134__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text134.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n10));
        }

        public void Text135__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text135.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n11));
        }

        public void Text136__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.Text136.TextFormat.Format(this.CheckExcelValue(sender, sp_venVentasAcumuladas2.n12));
        }
        /// <summary>
        /// Row total for the second table: the same twelve-field sum as Text29, formatted with N0.
        /// The formatted string goes through ToString instead of TextFormat, so the component's
        /// format is not applied a second time.
        /// </summary>
        public void Text137__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.Format("{0:N0}", sp_venVentasAcumuladas2.n1 + sp_venVentasAcumuladas2.n2 + sp_venVentasAcumuladas2.n3 + sp_venVentasAcumuladas2.n4 + sp_venVentasAcumuladas2.n5 + sp_venVentasAcumuladas2.n6 + sp_venVentasAcumuladas2.n7 + sp_venVentasAcumuladas2.n8 + sp_venVentasAcumuladas2.n9 + sp_venVentasAcumuladas2.n10 + sp_venVentasAcumuladas2.n11 + sp_venVentasAcumuladas2.n12), true);
        }

        /// <summary>
        /// Footer label for the second table, assigned as a plain literal.
        /// </summary>
        public void Text138__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL :";
        }

        /// <summary>
        /// First step of the footer sum of n1 over every sp_venVentasAcumuladas2 row, deferred
        /// until all rows have been processed.
        /// </summary>
        public void Text139__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Sum(sp_venVentasAcumuladas2.n1)}";
            e.StoreToPrinted = true;
        }

        /// <summary>
        /// Converts the Text139_Sum result to decimal and hands it to Text139's TextFormat without
        /// an explicit format string, so the footer's appearance depends on that component's format
        /// settings. For example, n1 values 10 and 15 yield 25.
        /// </summary>
        public string Text139_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.Text139.TextFormat.Format(this.CheckExcelValue(sender, (decimal)StiReport.ChangeType(this.Text139_Sum.GetValue(), typeof(decimal), true)));
        }
    }
}
