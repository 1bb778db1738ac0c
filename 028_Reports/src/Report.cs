/*
 * Builds a Stimulsoft report of salesperson commissions by tranche: a page header with company
 * data, date range and print date, one group per salesperson code with column titles, detail rows
 * from the sp_venComisionesVendedor source, group totals (Text24, Text34) and running grand totals
 * (Text26, Text35). Each text component gets its value from a matching __GetValue handler that
 * either returns a fixed label or reads the current row of a data source. Totals are deferred: the
 * GetValue handler emits a placeholder and sets StoreToPrinted, BeginRender handlers reset the sum
 * services, the data band's Rendering handler feeds every row into them, and EndRender handlers
 * attach _GetValue_End delegates that format the finished sums. The page-number footer uses the
 * same deferral, completed by ReportWordsToEnd__EndRender.
 */
using System;
using Stimulsoft.Base;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;

namespace Reports
{
    public partial class Report : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Public parameter fields that nothing in this class assigns; of them only FECHAINI and
        /// FECHAFIN are read here, by Text11 and Text12. Until a caller sets them they keep their
        /// defaults (0, DateTime.MinValue, null).
        /// </summary>
        public int vendedor;
        public DateTime FECHAINI;
        public DateTime FECHAFIN;
        public string RutEmpresa;
        public string hostname;
        public string documento;

        /// <summary>
        /// Component fields; the handlers below read their TextFormat settings and, for the totals
        /// and page number, replace their text with a deferred _GetValue_End delegate.
        /// </summary>
        public Stimulsoft.Report.Components.StiPage Page1;
        public Stimulsoft.Report.Components.StiPageHeaderBand PageHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text1;
        public Stimulsoft.Report.Components.StiText Text9;
        public Stimulsoft.Report.Components.StiText Text10;
        public Stimulsoft.Report.Components.StiText Text11;
        public Stimulsoft.Report.Components.StiText Text12;
        public Stimulsoft.Report.Components.StiText Text95;
        public Stimulsoft.Report.Components.StiText Text16;
        public Stimulsoft.Report.Components.StiText Text63;
        public Stimulsoft.Report.Components.StiPageFooterBand PageFooterBand1;
        public Stimulsoft.Report.Components.StiText Text17;
        public Stimulsoft.Report.Components.StiText Text18;
        public Stimulsoft.Report.Components.StiGroupHeaderBand GroupHeaderBand1;
        public Stimulsoft.Report.Components.StiText Text2;
        public Stimulsoft.Report.Components.StiText Text65;
        public Stimulsoft.Report.Components.StiText Text3;
        public Stimulsoft.Report.Components.StiText Text4;
        public Stimulsoft.Report.Components.StiText Text5;
        public Stimulsoft.Report.Components.StiText Text6;
        public Stimulsoft.Report.Components.StiText Text20;
        public Stimulsoft.Report.Components.StiText Text22;
        public Stimulsoft.Report.Components.StiText Text29;
        public Stimulsoft.Report.Components.StiText Text31;
        public Stimulsoft.Report.Components.StiText Text7;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive1;
        public Stimulsoft.Report.Components.StiDataBand Datasp_venComisionesVendedor;
        public Stimulsoft.Report.Components.StiText Datasp_venComisionesVendedor_cantventas;
        public Stimulsoft.Report.Components.StiText Datasp_venComisionesVendedor_totneto;
        public Stimulsoft.Report.Components.StiText Datasp_venComisionesVendedor_tramo;
        public Stimulsoft.Report.Components.StiText Datasp_venComisionesVendedor_descto;
        public Stimulsoft.Report.Components.StiText Datasp_venComisionesVendedor_factcom;
        public Stimulsoft.Report.Components.StiText Datasp_venComisionesVendedor_totcom;
        public Stimulsoft.Report.Components.StiText Text21;
        public Stimulsoft.Report.Components.StiText Text23;
        public Stimulsoft.Report.Components.StiText Text30;
        public Stimulsoft.Report.Components.StiText Text14;
        public Stimulsoft.Report.Components.StiText Text33;
        public Stimulsoft.Report.Components.StiText Text8;
        public Stimulsoft.Report.Components.StiGroupFooterBand GroupFooterBand1;
        public Stimulsoft.Report.Components.StiText Text19;
        public Stimulsoft.Report.Components.StiText Text28;
        public Stimulsoft.Report.Components.StiText Text24;
        /// <summary>
        /// Group commission sum: Init runs at each group start and CalcItem adds one row's totcom,
        /// so it holds only the current salesperson's rows.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text24_Sum;
        public Stimulsoft.Report.Components.StiText Text32;
        public Stimulsoft.Report.Components.StiText Text34;
        /// <summary>
        /// Same as Text24_Sum but over totneto, giving the group's net total.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text34_Sum;
        public Stimulsoft.Report.Components.StiText Text36;
        public Stimulsoft.Report.Components.StiFooterBand FooterBand1;
        public Stimulsoft.Report.Components.StiText Text25;
        public Stimulsoft.Report.Components.StiText Text27;
        public Stimulsoft.Report.Components.StiText Text26;
        /// <summary>
        /// Running commission sum, reset only when the data band begins rendering, so unlike
        /// Text24_Sum it keeps growing across groups; groups totalling 100 and 250 leave it at 350.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text26_Sum;
        public Stimulsoft.Report.Components.StiText Text35;
        /// <summary>
        /// Running net sum, reset at the same point as Text26_Sum and fed from totneto.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService Text35_Sum;
        public Stimulsoft.Report.Components.StiText Text37;
        public Stimulsoft.Report.Components.StiHorizontalLinePrimitive HorizontalLinePrimitive2;
        public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings Report_PrinterSettings;
        public Stimulsoft.Report.StiStyle StyleEstilo1;
        public Stimulsoft.Report.StiStyle StyleText11Style;
        /// <summary>
        /// Data sources: the detail, group and total handlers read the current row of
        /// sp_venComisionesVendedor, and the header reads company fields from sp_Registro_Sel.
        /// </summary>
        public Reports.Report.sp_venComisionesVendedorDataSource sp_venComisionesVendedor;
        public Reports.Report.sp_Registro_SelDataSource sp_Registro_Sel;
        public Reports.Report.vendedoresDataSource vendedores;

        public Report()
        {
            // All components, data sources and handler wiring come from InitializeComponent, so it
            // must run before any rendering touches the fields above.
            InitializeComponent();
        }


        public void Text1__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Según Tramos";
            
        }

        public void Text9__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Desde :";
            
        }

        public void Text10__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Hasta :";
            
        }

        public void Text11__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The date passes through CheckExcelValue and is then formatted with Text11's own
            // TextFormat, so the date pattern is set on the component, not here; Text12 does the
            // same for FECHAFIN.
            e.Value= Text11.TextFormat.Format(CheckExcelValue(sender,FECHAINI));
            
        }

        public void Text12__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value= Text12.TextFormat.Format(CheckExcelValue(sender,FECHAFIN));
            
        }

        public void Text95__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Comisiones por Vendedor";
            
        }

        public void Text16__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Two lines joined by CRLF: the trade name, then the tax ID and its check digit as
            // "rutemp - digemp".
            e.Value=ToString(sender,sp_Registro_Sel.nombre_fantasia,true)+ "\r\n" +ToString(sender,sp_Registro_Sel.rutemp,true)+" - "+ToString(sender,sp_Registro_Sel.digemp,true);
        }

        public void Text63__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Today is the report's current date at render time, formatted by Text63's TextFormat.
            e.Value= Text63.TextFormat.Format(CheckExcelValue(sender,Today));
            
        }

        public void Text17__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // PageNofM depends on the total page count, which is only known after all pages exist,
            // so a placeholder is set with StoreToPrinted; ReportWordsToEnd__EndRender later
            // points Text17 at Text17_GetValue_End.
            e.Value="#%#{PageNofM}";
	        e.StoreToPrinted = true;
        }
		public string Text17_GetValue_End(StiComponent sender)
		{
		    // Evaluated only after the delegate swap in ReportWordsToEnd__EndRender, when PageNofM
		    // can give the final "page N of M" value.
		    return Text17.TextFormat.Format(CheckExcelValue(sender,PageNofM));
		}

        public void Text18__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=ToString(sender,Time,true);
            
        }

        public void GroupHeaderBand1__GetValue(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // Group key: rows are grouped by salesperson code, and GroupHeaderBand1__BeginRender
            // resets the group sums whenever a group starts.
            e.Value=sp_venComisionesVendedor.vendedor;
        }

        public void Text2__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Total Neto";
            
        }

        public void Text65__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Tramo";
            
        }

        public void Text3__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="% Descto.";
            
        }

        public void Text4__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Fact. Comisión";
            
        }

        public void Text5__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Total Comisión";
            
        }

        public void Text6__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Q Ventas";
            
        }

        public void Text20__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="NP.";
            
        }

        public void Text22__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Fecha";
            
        }

        public void Text29__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Art.";
            
        }

        public void Text31__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The leading spaces indent the heading; code and name come from the row current when
            // the group header renders.
            e.Value="       "+ToString(sender,sp_venComisionesVendedor.vendedor,true)+" - "+ToString(sender,sp_venComisionesVendedor.nomven,true);
            
        }

        public void Text7__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Descripción";
            
        }

        public void Datasp_venComisionesVendedor_cantventas__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=ToString(sender,sp_venComisionesVendedor.cantventas,true);
            
        }

        public void Datasp_venComisionesVendedor_totneto__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Money columns go through CheckExcelValue and then the component's TextFormat, so
            // number formatting is set on each text box.
            e.Value= Datasp_venComisionesVendedor_totneto.TextFormat.Format(CheckExcelValue(sender,sp_venComisionesVendedor.totneto));
            
        }

        public void Datasp_venComisionesVendedor_tramo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=ToString(sender,sp_venComisionesVendedor.tramo,true);
            
        }

        public void Datasp_venComisionesVendedor_descto__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value= Datasp_venComisionesVendedor_descto.TextFormat.Format(CheckExcelValue(sender,sp_venComisionesVendedor.descto));
            
        }

        public void Datasp_venComisionesVendedor_factcom__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // factcom is multiplied by 100 before formatting, so a stored fraction of 0.025 prints
            // as 2.5; descto, by contrast, is printed as stored.
            e.Value= Datasp_venComisionesVendedor_factcom.TextFormat.Format(CheckExcelValue(sender,sp_venComisionesVendedor.factcom*100));
            
        }

        public void Datasp_venComisionesVendedor_totcom__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value= Datasp_venComisionesVendedor_totcom.TextFormat.Format(CheckExcelValue(sender,sp_venComisionesVendedor.totcom));
            
        }

        public void Text21__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=ToString(sender,sp_venComisionesVendedor.numdoc,true);
            
        }

        public void Text23__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The entry date is formatted with Text23's TextFormat, like the header dates.
            e.Value= Text23.TextFormat.Format(CheckExcelValue(sender,sp_venComisionesVendedor.fecha_ingreso));
            
        }

        public void Text30__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // The article code also goes through TextFormat rather than ToString, so any format
            // set on Text30 applies to it.
            e.Value= Text30.TextFormat.Format(CheckExcelValue(sender,sp_venComisionesVendedor.cod_articulo));
            
        }

        public void Text14__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // A constant "%" sent through the same CheckExcelValue and TextFormat path as the data
            // values; Text8 does the same.
            e.Value= Text14.TextFormat.Format(CheckExcelValue(sender,"%"));
            
        }

        public void Text33__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=ToString(sender,sp_venComisionesVendedor.nomart,true);
            
        }

        public void Text8__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value= Text8.TextFormat.Format(CheckExcelValue(sender,"%"));
            
        }

        public void Text19__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // A single space, not an empty string, is returned as this filler text; Text25 does
            // the same.
            e.Value=" ";
            
        }

        public void Text28__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=":";
            
        }

        public void Text24__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder for the group's commission total; GroupHeaderBand1__EndRender installs
            // Text24_GetValue_End so the printed text comes from Text24_Sum once the group's rows
            // are summed.
            e.Value="#%#{Sum(Datasp_venComisionesVendedor,sp_venComisionesVendedor.totcom)}";
        	e.StoreToPrinted = true;
        }
		public string Text24_GetValue_End(StiComponent sender)
		{
		    // The sum service returns an object; ChangeType converts it to decimal, the cast makes
		    // it typed, and Text24's TextFormat formats it.
		    return Text24.TextFormat.Format(CheckExcelValue(sender,(decimal)ChangeType(Text24_Sum.GetValue(),typeof(decimal), true)));
		}

        public void Text32__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Total";
            
        }

        public void Text34__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Same deferral for the group's net total, backed by Text34_Sum.
            e.Value="#%#{Sum(Datasp_venComisionesVendedor,sp_venComisionesVendedor.totneto)}";
        	e.StoreToPrinted = true;
        }
		public string Text34_GetValue_End(StiComponent sender)
		{
		    return Text34.TextFormat.Format(CheckExcelValue(sender,(decimal)ChangeType(Text34_Sum.GetValue(),typeof(decimal), true)));
		}

        public void Text36__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Total Neto:";
            
        }

        public void Text25__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value=" ";
            
        }

        public void Text27__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Total General:";
            
        }

        public void Text26__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Running placeholder: since Text26_Sum is not reset per group, the printed value
            // counts every row from the start of the data band.
            e.Value="#%#{SumRunning(Datasp_venComisionesVendedor,sp_venComisionesVendedor.totcom)}";
        	e.StoreToPrinted = true;
        }
		public string Text26_GetValue_End(StiComponent sender)
		{
		    return Text26.TextFormat.Format(CheckExcelValue(sender,(decimal)ChangeType(Text26_Sum.GetValue(),typeof(decimal), true)));
		}

        public void Text35__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Running net total, backed by Text35_Sum and finished by
            // Datasp_venComisionesVendedor__EndRender.
            e.Value="#%#{SumRunning(Datasp_venComisionesVendedor,sp_venComisionesVendedor.totneto)}";
        	e.StoreToPrinted = true;
        }
		public string Text35_GetValue_End(StiComponent sender)
		{
		    return Text35.TextFormat.Format(CheckExcelValue(sender,(decimal)ChangeType(Text35_Sum.GetValue(),typeof(decimal), true)));
		}

        public void Text37__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value="Total General Neto:";
            
        }

        public void GroupHeaderBand1__BeginRender(object sender, System.EventArgs e)
        {
            // Resetting both the sum and the text at each group start keeps one salesperson's rows
            // out of the next total; without this, a second group's total would include the first
            // group's amounts.
            Text24_Sum.Init();
            Text24.TextValue="";
            Text34_Sum.Init();
            Text34.TextValue="";
        }

        public void Datasp_venComisionesVendedor__BeginRender(object sender, System.EventArgs e)
        {
            // The only reset point for the running totals, so they accumulate across every group
            // rendered afterwards.
            Text26_Sum.Init();
            Text26.TextValue="";
            Text35_Sum.Init();
            Text35.TextValue="";
        }

        public void GroupHeaderBand1__EndRender(object sender, System.EventArgs e)
        {
            // Points the group total boxes at their _End delegates, which read Text24_Sum and
            // Text34_Sum instead of the placeholder expression.
            Text24.SetText(new Stimulsoft.Report.Components.StiGetValue(Text24_GetValue_End));
            Text34.SetText(new Stimulsoft.Report.Components.StiGetValue(Text34_GetValue_End));
        }

        public void Datasp_venComisionesVendedor__EndRender(object sender, System.EventArgs e)
        {
            // Same swap for the running totals, after the data band finishes rendering.
            Text26.SetText(new Stimulsoft.Report.Components.StiGetValue(Text26_GetValue_End));
            Text35.SetText(new Stimulsoft.Report.Components.StiGetValue(Text35_GetValue_End));
        }

        public void Datasp_venComisionesVendedor__Rendering(object sender, System.EventArgs e)
        {
            // Each row feeds both the group sums and the running sums; a row with totcom 40 and
            // totneto 500 adds 40 to Text24_Sum and Text26_Sum and 500 to Text34_Sum and
            // Text35_Sum. Init must run in BeginRender before the first CalcItem.
            Text24_Sum.CalcItem(sp_venComisionesVendedor.totcom);
            Text34_Sum.CalcItem(sp_venComisionesVendedor.totneto);
            Text26_Sum.CalcItem(sp_venComisionesVendedor.totcom);
            Text35_Sum.CalcItem(sp_venComisionesVendedor.totneto);
        }

        public void ReportWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            // Runs at the end of report rendering, the point at which PageNofM has its final page
            // count.
            Text17.SetText(new Stimulsoft.Report.Components.StiGetValue(Text17_GetValue_End));
        }
    }
}
