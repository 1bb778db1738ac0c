/*
 * Finishes building a report definition in code. It styles one footer total and the page, creates
 * the watermark and printer settings, and then links every band and text item to its page and
 * parent. Next it fills each container's component list and declares four SQL stored-procedure
 * data sources with their columns and parameters. The Parent links set first and the component
 * lists filled later must describe the same tree: components look upward through Parent and Page,
 * while containers reach downward through their lists. The render and connect events are hooked to
 * handler methods of this partial class, so those methods must exist with EventHandler signatures.
 */
using System;
using System.Drawing;
using System.Drawing.Printing;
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
        /// The method creates only the watermark, the printer settings and the column, parameter
        /// and database objects. Every other field it touches must already be constructed, or the
        /// first property set on it throws NullReferenceException.
        /// </summary>
        public void InitializeComponent2()
		{
            // Bold 9-point Arial for the footer total; the size is in points because this Font
            // constructor, with no unit argument, uses GraphicsUnit.Point.
            this.FtrTotal.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
            // A null Indicator and Interaction leave the total with no indicator and no
            // interaction settings; FooterAnulados and Page1 get a null Interaction the same way
            // below.
            this.FtrTotal.Indicator = null;
            this.FtrTotal.Interaction = null;
            // Zero inner margins make the text area equal to the component's own bounds.
            this.FtrTotal.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            // The brush colour is fully opaque because its alpha byte is 255; a lower first byte
            // would make the total's text translucent.
            this.FtrTotal.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(255)), ((System.Byte)(193)), ((System.Byte)(152)), ((System.Byte)(89))));
            // Amounts are shown through a currency formatter whose arguments include the "$"
            // symbol, the "," and "." separator strings and a group size of 3. Which argument
            // means what is fixed by the formatter's constructor, so check each edit against its
            // signature.
            this.FtrTotal.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCurrencyFormatService(0, 1, ",", 0, ".", 3, "$", true, true, " ");
            // HotkeyPrefix.None prints an ampersand as a literal character instead of treating it
            // as a mnemonic marker, and StringTrimming.None adds no ellipsis to text that does not
            // fit.
            this.FtrTotal.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.FooterAnulados.Interaction = null;
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            // Page1 gets a margin of 1 on every side, in the unit the report uses for page
            // geometry.
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(1, 1, 1, 1);
            // The watermark is created here but attached to the page only further down, so its
            // settings take effect once Page1.Watermark points to it.
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            // Watermark text is drawn in 100-point Arial; with Image null, no picture watermark is
            // used.
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            // An alpha of 50 out of 255 makes the watermark brush about 20% opaque (50 / 255 ≈
            // 0.196), so page content stays readable underneath it.
            this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
            // The printer settings object is kept in a field, and that same instance is handed to
            // the report. A change made through either reference therefore affects the report's
            // printing.
            this.VenEstComplementario_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.VenEstComplementario_PrinterSettings;
            // Page1 is linked back to this report before any component is parented to it, so any
            // component that follows Page.Report reaches this instance.
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            // Every component gets Page = Page1, even when it is nested in a band. Page always
            // names the top-level page, while Parent names the immediate container: Page1 for
            // bands, and the owning band for text items.
            this.PieDePagina.Page = this.Page1;
            this.PieDePagina.Parent = this.Page1;
            // The three footer items hang off the PieDePagina band, not the page. Moving one to
            // another band means changing both this Parent and that band's Components list below.
            this.PieHora.Page = this.Page1;
            this.PieHora.Parent = this.PieDePagina;
            this.PieRepo.Page = this.Page1;
            this.PieRepo.Parent = this.PieDePagina;
            this.PiePagina.Page = this.Page1;
            this.PiePagina.Parent = this.PieDePagina;
            this.BandTitulo.Page = this.Page1;
            this.BandTitulo.Parent = this.Page1;
            // BandTitulo holds seventeen items. Each item's Parent here must agree with its entry
            // in the BandTitulo list filled further down.
            this.TxtTitulo.Page = this.Page1;
            this.TxtTitulo.Parent = this.BandTitulo;
            this.TxtEmpresa.Page = this.Page1;
            this.TxtEmpresa.Parent = this.BandTitulo;
            this.TxtSubtitulo.Page = this.Page1;
            this.TxtSubtitulo.Parent = this.BandTitulo;
            this.TxtHoy.Page = this.Page1;
            this.TxtHoy.Parent = this.BandTitulo;
            this.LblFecha.Page = this.Page1;
            this.LblFecha.Parent = this.BandTitulo;
            this.SepFecha.Page = this.Page1;
            this.SepFecha.Parent = this.BandTitulo;
            this.ValFecha.Page = this.Page1;
            this.ValFecha.Parent = this.BandTitulo;
            this.LblCaja.Page = this.Page1;
            this.LblCaja.Parent = this.BandTitulo;
            this.SepCaja.Page = this.Page1;
            this.SepCaja.Parent = this.BandTitulo;
            this.ValCaja.Page = this.Page1;
            this.ValCaja.Parent = this.BandTitulo;
            this.LblOperador.Page = this.Page1;
            this.LblOperador.Parent = this.BandTitulo;
            this.SepOperador.Page = this.Page1;
            this.SepOperador.Parent = this.BandTitulo;
            this.ValOperador.Page = this.Page1;
            this.ValOperador.Parent = this.BandTitulo;
            this.SepUniNeg.Page = this.Page1;
            this.SepUniNeg.Parent = this.BandTitulo;
            this.LblSucursal.Page = this.Page1;
            this.LblSucursal.Parent = this.BandTitulo;
            this.SepSucursal.Page = this.Page1;
            this.SepSucursal.Parent = this.BandTitulo;
            this.ValSucursal.Page = this.Page1;
            this.ValSucursal.Parent = this.BandTitulo;
            // Each section is a header band followed by a data band, and both are direct children
            // of Page1. Here HeaderResumen carries one extra item, TxtSecResumen, beside three Hdr
            // items that match the three Res items of BandResumen by name.
            this.HeaderResumen.Page = this.Page1;
            this.HeaderResumen.Parent = this.Page1;
            this.TxtSecResumen.Page = this.Page1;
            this.TxtSecResumen.Parent = this.HeaderResumen;
            this.HdrResIndicador.Page = this.Page1;
            this.HdrResIndicador.Parent = this.HeaderResumen;
            this.HdrResCantidad.Page = this.Page1;
            this.HdrResCantidad.Parent = this.HeaderResumen;
            this.HdrResMonto.Page = this.Page1;
            this.HdrResMonto.Parent = this.HeaderResumen;
            this.BandResumen.Page = this.Page1;
            this.BandResumen.Parent = this.Page1;
            this.ResIndicador.Page = this.Page1;
            this.ResIndicador.Parent = this.BandResumen;
            this.ResCantidad.Page = this.Page1;
            this.ResCantidad.Parent = this.BandResumen;
            this.ResMonto.Page = this.Page1;
            this.ResMonto.Parent = this.BandResumen;
            // HeaderOperacion follows the same pattern with two Hdr items over two data items and
            // no amount column; dsOperacion, declared below, likewise has no Monto column.
            this.HeaderOperacion.Page = this.Page1;
            this.HeaderOperacion.Parent = this.Page1;
            this.TxtSecOperacion.Page = this.Page1;
            this.TxtSecOperacion.Parent = this.HeaderOperacion;
            this.HdrOpeIndicador.Page = this.Page1;
            this.HdrOpeIndicador.Parent = this.HeaderOperacion;
            this.HdrOpeCantidad.Page = this.Page1;
            this.HdrOpeCantidad.Parent = this.HeaderOperacion;
            this.BandOperacion.Page = this.Page1;
            this.BandOperacion.Parent = this.Page1;
            this.OpeIndicador.Page = this.Page1;
            this.OpeIndicador.Parent = this.BandOperacion;
            this.OpeCantidad.Page = this.Page1;
            this.OpeCantidad.Parent = this.BandOperacion;
            // HeaderAnulados has five Hdr items over five data items in BandAnulados.
            // FooterAnulados follows with FtrCant and FtrTotal, the two items tied to the
            // aggregate totals registered below.
            this.HeaderAnulados.Page = this.Page1;
            this.HeaderAnulados.Parent = this.Page1;
            this.TxtSecAnulados.Page = this.Page1;
            this.TxtSecAnulados.Parent = this.HeaderAnulados;
            this.HdrAnuHora.Page = this.Page1;
            this.HdrAnuHora.Parent = this.HeaderAnulados;
            this.HdrAnuTicket.Page = this.Page1;
            this.HdrAnuTicket.Parent = this.HeaderAnulados;
            this.HdrAnuPatente.Page = this.Page1;
            this.HdrAnuPatente.Parent = this.HeaderAnulados;
            this.HdrAnuMotivo.Page = this.Page1;
            this.HdrAnuMotivo.Parent = this.HeaderAnulados;
            this.HdrAnuValor.Page = this.Page1;
            this.HdrAnuValor.Parent = this.HeaderAnulados;
            this.BandAnulados.Page = this.Page1;
            this.BandAnulados.Parent = this.Page1;
            this.AnuHora.Page = this.Page1;
            this.AnuHora.Parent = this.BandAnulados;
            this.AnuTicket.Page = this.Page1;
            this.AnuTicket.Parent = this.BandAnulados;
            this.AnuPatente.Page = this.Page1;
            this.AnuPatente.Parent = this.BandAnulados;
            this.AnuMotivo.Page = this.Page1;
            this.AnuMotivo.Parent = this.BandAnulados;
            this.AnuValor.Page = this.Page1;
            this.AnuValor.Parent = this.BandAnulados;
            // FooterAnulados is parented to Page1 as a band of its own, not nested inside
            // BandAnulados.
            this.FooterAnulados.Page = this.Page1;
            this.FooterAnulados.Parent = this.Page1;
            this.FtrLbl.Page = this.Page1;
            this.FtrLbl.Parent = this.FooterAnulados;
            this.FtrCant.Page = this.Page1;
            this.FtrCant.Parent = this.FooterAnulados;
            this.FtrSep1.Page = this.Page1;
            this.FtrSep1.Parent = this.FooterAnulados;
            this.FtrTotal.Page = this.Page1;
            this.FtrTotal.Parent = this.FooterAnulados;
            // The three render events of BandAnulados run handlers of this partial class.
            // BeginRender and EndRender bracket the band's rendering, and Rendering fires while
            // the band is being rendered.
            this.BandAnulados.BeginRender += new System.EventHandler(this.BandAnulados__BeginRender);
            this.BandAnulados.EndRender += new System.EventHandler(this.BandAnulados__EndRender);
            this.BandAnulados.Rendering += new System.EventHandler(this.BandAnulados__Rendering);
            // The report-level EndRender handler runs once the report as a whole finishes
            // rendering.
            this.EndRender += new System.EventHandler(this.VenEstComplementarioWordsToEnd__EndRender);
            // Registers FtrCant_Count and FtrTotal_Sum with the report so the engine treats them
            // as aggregate totals while rendering.
            this.AggregateFunctions = new System.Object[] {
        this.FtrCant_Count,
        this.FtrTotal_Sum};
            // Clearing before AddRange keeps each list equal to exactly these items; without it, a
            // second call to this method would add every component twice.
            this.PieDePagina.Components.Clear();
            this.PieDePagina.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PieHora,
            this.PieRepo,
            this.PiePagina});
            // Items are listed in the same order as their Parent assignments above, and that order
            // is the order of the band's collection.
            this.BandTitulo.Components.Clear();
            this.BandTitulo.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.TxtTitulo,
            this.TxtEmpresa,
            this.TxtSubtitulo,
            this.TxtHoy,
            this.LblFecha,
            this.SepFecha,
            this.ValFecha,
            this.LblCaja,
            this.SepCaja,
            this.ValCaja,
            this.LblOperador,
            this.SepOperador,
            this.ValOperador,
            this.SepUniNeg,
            this.LblSucursal,
            this.SepSucursal,
            this.ValSucursal});
            this.HeaderResumen.Components.Clear();
            this.HeaderResumen.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.TxtSecResumen,
            this.HdrResIndicador,
            this.HdrResCantidad,
            this.HdrResMonto});
            this.BandResumen.Components.Clear();
            this.BandResumen.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.ResIndicador,
            this.ResCantidad,
            this.ResMonto});
            this.HeaderOperacion.Components.Clear();
            this.HeaderOperacion.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.TxtSecOperacion,
            this.HdrOpeIndicador,
            this.HdrOpeCantidad});
            this.BandOperacion.Components.Clear();
            this.BandOperacion.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.OpeIndicador,
            this.OpeCantidad});
            this.HeaderAnulados.Components.Clear();
            this.HeaderAnulados.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.TxtSecAnulados,
            this.HdrAnuHora,
            this.HdrAnuTicket,
            this.HdrAnuPatente,
            this.HdrAnuMotivo,
            this.HdrAnuValor});
            this.BandAnulados.Components.Clear();
            this.BandAnulados.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.AnuHora,
            this.AnuTicket,
            this.AnuPatente,
            this.AnuMotivo,
            this.AnuValor});
            this.FooterAnulados.Components.Clear();
            this.FooterAnulados.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.FtrLbl,
            this.FtrCant,
            this.FtrSep1,
            this.FtrTotal});
            // Page1 holds nine bands in this order: the PieDePagina band first, then the title
            // band, then each section's header directly before its data band, with FooterAnulados
            // last after BandAnulados.
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.PieDePagina,
            this.BandTitulo,
            this.HeaderResumen,
            this.BandResumen,
            this.HeaderOperacion,
            this.BandOperacion,
            this.HeaderAnulados,
            this.BandAnulados,
            this.FooterAnulados});
            // After this the report has exactly one page, Page1.
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Page1});
            // sp_Registro_Sel exposes 29 typed columns. Each StiDataColumn gets three identical
            // name strings plus a .NET type, so renaming a column means changing all three
            // strings.
            this.sp_Registro_Sel.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("idcomuna", "idcomuna", "idcomuna", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("empresa", "empresa", "empresa", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rutemp", "rutemp", "rutemp", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("digemp", "digemp", "digemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("diremp", "diremp", "diremp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("regemp", "regemp", "regemp", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ciudad", "ciudad", "ciudad", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fonemp1", "fonemp1", "fonemp1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("faxemp1", "faxemp1", "faxemp1", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("emaemp", "emaemp", "emaemp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("giremp", "giremp", "giremp", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigo_postal", "codigo_postal", "codigo_postal", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("codigo_actividad", "codigo_actividad", "codigo_actividad", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_rep", "nombre_rep", "nombre_rep", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rut_rep", "rut_rep", "rut_rep", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("dv_rep", "dv_rep", "dv_rep", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("giro", "giro", "giro", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("oficina_sii", "oficina_sii", "oficina_sii", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol", "fecha_resol", "fecha_resol", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol", "numero_resol", "numero_resol", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("observaciones", "observaciones", "observaciones", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_fantasia", "nombre_fantasia", "nombre_fantasia", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Comuna", "Comuna", "Comuna", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("rut_firmante", "rut_firmante", "rut_firmante", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("fecha_resol_bol", "fecha_resol_bol", "fecha_resol_bol", typeof(System.DateTime)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("numero_resol_bol", "numero_resol_bol", "numero_resol_bol", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("nombre_Acepta", "nombre_Acepta", "nombre_Acepta", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("pais", "pais", "pais", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("num_legal", "num_legal", "num_legal", typeof(string))});
            // This source takes a single parameter, @RutEmpresa, unlike the seven parameters
            // shared by the other three sources.
            this.sp_Registro_Sel.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", 8, 0)});
            // The source is added to DataSources and then marked as StoredProcedure, so its
            // command text is executed as a procedure name rather than as an ad-hoc SQL statement;
            // the three sources below follow the same two steps.
            this.DataSources.Add(this.sp_Registro_Sel);
            this.sp_Registro_Sel.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // dsResumen declares Monto as decimal next to MontoTexto as string, so rows carry both
            // a numeric and a text form of the amount; Destacado is typed bool, and Orden is int.
            this.dsResumen.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("Orden", "Orden", "Orden", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Indicador", "Indicador", "Indicador", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Cantidad", "Cantidad", "Cantidad", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Monto", "Monto", "Monto", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("MontoTexto", "MontoTexto", "MontoTexto", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Destacado", "Destacado", "Destacado", typeof(bool))});
            // dsResumen, dsOperacion and dsAnulados declare the same seven parameters with the
            // same numeric arguments in the same order. A change to one filter has to be repeated
            // in all three lists.
            this.dsResumen.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecha", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@horaDesde", 22, 8),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@horaHasta", 22, 8),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@id_unidad_negocio", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@id_sucursal", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@caja", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@operador", 22, 100)});
            this.DataSources.Add(this.dsResumen);
            this.dsResumen.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // dsOperacion declares only three columns: Orden, Indicador and Cantidad.
            this.dsOperacion.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("Orden", "Orden", "Orden", typeof(int)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Indicador", "Indicador", "Indicador", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Cantidad", "Cantidad", "Cantidad", typeof(int))});
            // These are the same seven parameters as dsResumen, copied value for value.
            this.dsOperacion.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecha", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@horaDesde", 22, 8),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@horaHasta", 22, 8),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@id_unidad_negocio", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@id_sucursal", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@caja", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@operador", 22, 100)});
            this.DataSources.Add(this.dsOperacion);
            this.dsOperacion.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // dsAnulados declares Patente next to PatenteFmt, and Valor as decimal next to
            // ValorTexto as string, so both forms of each value are available to the band.
            this.dsAnulados.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
            new Stimulsoft.Report.Dictionary.StiDataColumn("Hora", "Hora", "Hora", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Ticket", "Ticket", "Ticket", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("PatenteFmt", "PatenteFmt", "PatenteFmt", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Patente", "Patente", "Patente", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Motivo", "Motivo", "Motivo", typeof(string)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("Valor", "Valor", "Valor", typeof(decimal)),
            new Stimulsoft.Report.Dictionary.StiDataColumn("ValorTexto", "ValorTexto", "ValorTexto", typeof(string))});
            // This is the third copy of the seven shared parameters; keep it in step with the two
            // lists above.
            this.dsAnulados.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
            new Stimulsoft.Report.Dictionary.StiDataParameter("@fecha", 31, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@horaDesde", 22, 8),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@horaHasta", 22, 8),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@id_unidad_negocio", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@id_sucursal", 8, 0),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@caja", 22, 10),
            new Stimulsoft.Report.Dictionary.StiDataParameter("@operador", 22, 100)});
            this.DataSources.Add(this.dsAnulados);
            this.dsAnulados.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            // Registers one SQL database in the dictionary under identical name and alias strings.
            // Its connection string is split over two literals joined by +, and the split falls
            // inside the key "Data Source", so an edit must keep the two halves joining into that
            // exact key.
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=Peldarex_999;Integrated Security=False;User ID=YOUR_USER;Da" +
                        "ta Source=reportsdb.example,59730;Persist Security Info=False", false));
            // Each data source's Connecting event runs its own handler when that source connects.
            // Because the four handlers are separate, each source can prepare its command
            // independently.
            this.sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
            this.dsResumen.Connecting += new System.EventHandler(this.GetdsResumen_SqlCommand);
            this.dsOperacion.Connecting += new System.EventHandler(this.GetdsOperacion_SqlCommand);
            this.dsAnulados.Connecting += new System.EventHandler(this.GetdsAnulados_SqlCommand);
		}
    }
}
