/*
 * Builds a Stimulsoft report of a complementary parking-control summary: a title band with header
 * values, three data sections fed by dsResumen, dsOperacion and dsAnulados, a totals footer for
 * the anulados section, and a page footer. Each text component gets its content from a matching
 * __GetValue handler, which returns either a fixed label or a formatted public field or
 * current-row field. The anulados band keeps a running count and decimal sum. BeginRender resets
 * both, Rendering feeds them each row, and EndRender points the footer texts at _GetValue_End
 * delegates that read the finished totals. Page numbering and the footer totals are first written
 * as "#%#{...}" placeholders with StoreToPrinted set, and the engine replaces them later through
 * those delegates.
 */
using System;
using System.Windows.Forms;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Dialogs;
using Stimulsoft.Report.Components;
namespace Reports
{
    public partial class VenEstComplementario : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Header values read by the handlers below: Fecha, Caja, Operador and Sucursal are each
        /// formatted into the ValFecha, ValCaja, ValOperador and ValSucursal texts.
        /// </summary>
        public int RutEmpresa;
        public DateTime Fecha;
        public string HoraDesde;
        public string HoraHasta;
        public int UnidadNegocio;
        public int Sucursal;
        public string Caja;
        public string Operador;
        /// <summary>
        /// Page, band and text components referenced by name from the handlers. TxtHoy, ValFecha
        /// and FtrTotal supply their own TextFormat for formatting, and FtrCant, FtrTotal and
        /// PiePagina get their text replaced at end of render.
        /// </summary>
        public StiPage Page1;
        public StiPageFooterBand PieDePagina;
        public StiText PieHora;
        public StiText PieRepo;
        public StiText PiePagina;
        public StiReportTitleBand BandTitulo;
        public StiText TxtTitulo;
        public StiText TxtEmpresa;
        public StiText TxtSubtitulo;
        public StiText TxtHoy;
        public StiText LblFecha;
        public StiText SepFecha;
        public StiText ValFecha;
        public StiText LblCaja;
        public StiText SepCaja;
        public StiText ValCaja;
        public StiText LblOperador;
        public StiText SepOperador;
        public StiText ValOperador;
        public StiText SepUniNeg;
        public StiText LblSucursal;
        public StiText SepSucursal;
        public StiText ValSucursal;
        public StiHeaderBand HeaderResumen;
        public StiText TxtSecResumen;
        public StiText HdrResIndicador;
        public StiText HdrResCantidad;
        public StiText HdrResMonto;
        public StiDataBand BandResumen;
        public StiText ResIndicador;
        public StiText ResCantidad;
        public StiText ResMonto;
        public StiHeaderBand HeaderOperacion;
        public StiText TxtSecOperacion;
        public StiText HdrOpeIndicador;
        public StiText HdrOpeCantidad;
        public StiDataBand BandOperacion;
        public StiText OpeIndicador;
        public StiText OpeCantidad;
        public StiHeaderBand HeaderAnulados;
        public StiText TxtSecAnulados;
        public StiText HdrAnuHora;
        public StiText HdrAnuTicket;
        public StiText HdrAnuPatente;
        public StiText HdrAnuMotivo;
        public StiText HdrAnuValor;
        public StiDataBand BandAnulados;
        public StiText AnuHora;
        public StiText AnuTicket;
        public StiText AnuPatente;
        public StiText AnuMotivo;
        public StiText AnuValor;
        public StiFooterBand FooterAnulados;
        public StiText FtrLbl;
        public StiText FtrCant;
        /// <summary>
        /// Count aggregator for the anulados footer. It is reset by Init in BeginRender, advanced
        /// by CalcItem once per row in Rendering, and read by GetValue in FtrCant_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiCountFunctionService FtrCant_Count;
        public StiText FtrSep1;
        public StiText FtrTotal;
        /// <summary>
        /// Decimal sum aggregator over dsAnulados.Valor, with the same Init, CalcItem and GetValue
        /// sequence as FtrCant_Count, read by FtrTotal_GetValue_End.
        /// </summary>
        public Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService FtrTotal_Sum;
        public StiWatermark Page1_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings VenEstComplementario_PrinterSettings;
        
        /// <summary>
        /// Data source fields. Row handlers read the current row through them, so a value depends
        /// on which row the owning band is rendering at that moment.
        /// </summary>
        public VenEstComplementario.sp_Registro_SelDataSource sp_Registro_Sel;
        public VenEstComplementario.dsResumenDataSource dsResumen;
        public VenEstComplementario.dsOperacionDataSource dsOperacion;
        public VenEstComplementario.dsAnuladosDataSource dsAnulados;
        
        public VenEstComplementario()
        {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Formats the report's current time with the sender component's own text settings.
        /// </summary>
        public void PieHora__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, Time, true);
        }
        
        public void PieRepo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "VenEstComplementario";
        }
        
        /// <summary>
        /// Writes only a placeholder and sets StoreToPrinted so the text can be filled in later.
        /// The real "page N of M" text comes from PiePagina_GetValue_End once the report's
        /// end-render handler installs it.
        /// </summary>
        public void PiePagina__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{PageNofM}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Evaluates PageNofM when the engine resolves the stored placeholder, so the total page
        /// count is available.
        /// </summary>
        public string PiePagina_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, PageNofM, true);
        }
        
        public void TxtTitulo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Resumen Control\r\nEstacionamiento";
        }
        
        public void TxtEmpresa__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Reads the empresa field of the current sp_Registro_Sel row. The title band therefore
            // shows whichever row that source is positioned on.
            e.Value = this.ToString(sender, sp_Registro_Sel.empresa, true);
        }
        
        public void TxtSubtitulo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Reporte complementario de Control Estacionamiento";
        }
        
        /// <summary>
        /// Passes Today through CheckExcelValue and then TxtHoy's own TextFormat, so the date
        /// pattern is set on the component, not here.
        /// </summary>
        public void TxtHoy__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.TxtHoy.TextFormat.Format(this.CheckExcelValue(sender, Today));
        }
        
        public void LblFecha__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Fecha";
        }
        
        public void SepFecha__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        /// <summary>
        /// Same path as TxtHoy, but with the Fecha field; the component's TextFormat decides how
        /// the date prints.
        /// </summary>
        public void ValFecha__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ValFecha.TextFormat.Format(this.CheckExcelValue(sender, Fecha));
        }
        
        public void LblCaja__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Caja";
        }
        
        public void SepCaja__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void ValCaja__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, Caja, true);
        }
        
        public void LblOperador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Operador";
        }
        
        public void SepOperador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void ValOperador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, Operador, true);
        }
        
        public void SepUniNeg__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        public void LblSucursal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Sucursal";
        }
        
        public void SepSucursal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ":";
        }
        
        /// <summary>
        /// IIF picks the text. Sucursal 0 prints "TODAS", while any other value prints its number,
        /// e.g. 12 gives "12". As a method call, IIF evaluates both arguments, so
        /// Sucursal.ToString() runs even when 0 is chosen.
        /// </summary>
        public void ValSucursal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.IIF((Sucursal == 0), "TODAS", Sucursal.ToString()), true);
        }
        
        public void TxtSecResumen__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Resumen del día";
        }
        
        public void HdrResIndicador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Indicador";
        }
        
        public void HdrResCantidad__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        
        public void HdrResMonto__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Monto";
        }
        
        /// <summary>
        /// The Resumen row handlers copy the current dsResumen row. MontoTexto arrives as text, so
        /// no number format is applied to the amount here.
        /// </summary>
        public void ResIndicador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsResumen.Indicador, true);
        }
        
        public void ResCantidad__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsResumen.Cantidad, true);
        }
        
        public void ResMonto__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsResumen.MontoTexto, true);
        }
        
        public void TxtSecOperacion__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Operación";
        }
        
        public void HdrOpeIndicador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Indicador";
        }
        
        public void HdrOpeCantidad__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Cantidad";
        }
        
        /// <summary>
        /// The Operación rows hold only an indicator and a count, read from the current dsOperacion
        /// row.
        /// </summary>
        public void OpeIndicador__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsOperacion.Indicador, true);
        }
        
        public void OpeCantidad__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsOperacion.Cantidad, true);
        }
        
        public void TxtSecAnulados__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Tickets sin boleta / anulados";
        }
        
        public void HdrAnuHora__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Hora";
        }
        
        public void HdrAnuTicket__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Ticket";
        }
        
        public void HdrAnuPatente__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Patente";
        }
        
        public void HdrAnuMotivo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Motivo";
        }
        
        public void HdrAnuValor__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Valor descuento";
        }
        
        /// <summary>
        /// The anulados row handlers print pre-formatted text fields such as PatenteFmt and
        /// ValorTexto. The numeric dsAnulados.Valor is the value the footer sum uses.
        /// </summary>
        public void AnuHora__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsAnulados.Hora, true);
        }
        
        public void AnuTicket__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsAnulados.Ticket, true);
        }
        
        public void AnuPatente__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsAnulados.PatenteFmt, true);
        }
        
        public void AnuMotivo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsAnulados.Motivo, true);
        }
        
        public void AnuValor__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsAnulados.ValorTexto, true);
        }
        
        public void FtrLbl__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "TOTAL";
        }
        
        /// <summary>
        /// Placeholder text with StoreToPrinted. The final "N tickets" string is produced by
        /// FtrCant_GetValue_End after the band finishes.
        /// </summary>
        public void FtrCant__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "#%#{Count()} tickets";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Converts the aggregator result to long and appends " tickets". For example, three
        /// rendered anulados rows give a count of 3 and the text "3 tickets".
        /// </summary>
        public string FtrCant_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.ToString(sender, ((long)(Stimulsoft.Report.StiReport.ChangeType(FtrCant_Count.GetValue(), typeof(long), true))), true) + " tickets";
        }
        
        public void FtrTotal__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // Placeholder for the band's Valor total. FtrTotal_GetValue_End replaces it once every
            // row has been summed.
            e.Value = "#%#{Sum(BandAnulados, dsAnulados.Valor)}";
            e.StoreToPrinted = true;
        }
        
        /// <summary>
        /// Converts the running sum to decimal and formats it with FtrTotal's TextFormat. For
        /// example, rows with Valor 1500 and 2500 sum to 4000 before formatting.
        /// </summary>
        public string FtrTotal_GetValue_End(Stimulsoft.Report.Components.StiComponent sender)
        {
            return this.FtrTotal.TextFormat.Format(this.CheckExcelValue(sender, ((System.Decimal)(Stimulsoft.Report.StiReport.ChangeType(FtrTotal_Sum.GetValue(), typeof(System.Decimal), true)))));
        }
        
        /// <summary>
        /// Runs before the first anulados row. Resetting both aggregators and clearing the footer
        /// texts keeps a repeated rendering from carrying over counts or totals from an earlier
        /// pass.
        /// </summary>
        public void BandAnulados__BeginRender(object sender, System.EventArgs e)
        {
            this.FtrCant_Count.Init();
            this.FtrCant.TextValue = "";
            this.FtrTotal_Sum.Init();
            this.FtrTotal.TextValue = "";
        }
        
        /// <summary>
        /// Runs after the last anulados row and points the footer texts at the _End delegates.
        /// Installed before then, they would read partial totals.
        /// </summary>
        public void BandAnulados__EndRender(object sender, System.EventArgs e)
        {
            this.FtrCant.SetText(new Stimulsoft.Report.Components.StiGetValue(this.FtrCant_GetValue_End));
            this.FtrTotal.SetText(new Stimulsoft.Report.Components.StiGetValue(this.FtrTotal_GetValue_End));
        }
        
        /// <summary>
        /// Runs once per anulados row, between BeginRender and EndRender. The count needs no value,
        /// so it gets null, and the sum takes the current row's Valor.
        /// </summary>
        public void BandAnulados__Rendering(object sender, System.EventArgs e)
        {
            this.FtrCant_Count.CalcItem(null);
            this.FtrTotal_Sum.CalcItem(this.dsAnulados.Valor);
        }
        
        /// <summary>
        /// On the report's end render, installs the PiePagina delegate so each stored page-number
        /// placeholder is resolved once the total page count is known.
        /// </summary>
        public void VenEstComplementarioWordsToEnd__EndRender(object sender, System.EventArgs e)
        {
            this.PiePagina.SetText(new Stimulsoft.Report.Components.StiGetValue(this.PiePagina_GetValue_End));
        }
    }
}
