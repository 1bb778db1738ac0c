namespace Reports
{
    public partial class VenEstComplementario : Stimulsoft.Report.StiReport
    {
        /// <summary>
        /// Creates the components, bands and data sources the other parts of this class declare and
        /// subscribes their handlers. A column's caption, value and total stand at one x and width, a
        /// section's title on its own row above its captions, and each label beside its value.
        /// </summary>
        private void InitializeComponent()
        {
            this.sp_Registro_Sel = new sp_Registro_SelDataSource();
            this.dsResumen = new dsResumenDataSource();
            this.dsOperacion = new dsOperacionDataSource();
            this.dsAnulados = new dsAnuladosDataSource();
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "RutEmpresa", "RutEmpresa", "", typeof(int), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Fecha", "Fecha", "", typeof(System.DateTime), "Today", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Expression, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "HoraDesde", "HoraDesde", "", typeof(string), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "HoraHasta", "HoraHasta", "", typeof(string), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "UnidadNegocio", "UnidadNegocio", "", typeof(int), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Sucursal", "Sucursal", "", typeof(int), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Caja", "Caja", "", typeof(string), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Operador", "Operador", "", typeof(string), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.RutEmpresa = 0;
            this.Fecha = System.DateTime.Today;
            this.HoraDesde = "";
            this.HoraHasta = "";
            this.UnidadNegocio = 0;
            this.Sucursal = 0;
            this.Caja = "";
            this.Operador = "";
            this.FtrCant_Count = new Stimulsoft.Report.Dictionary.StiCountFunctionService();
            this.FtrTotal_Sum = new Stimulsoft.Report.Dictionary.StiSumDecimalFunctionService();
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReportAlias = "VenEstComplementario";
            this.ReportFile = "VenEstComplementario.mrt";
            this.ReportName = "VenEstComplementario";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            // 
            // Page1
            // 
            this.Page1 = new Stimulsoft.Report.Components.StiPage();
            this.Page1.Name = "Page1";
            this.Page1.PageWidth = 21.6;
            this.Page1.PageHeight = 27.9;
            // 
            // PieDePagina
            // 
            this.PieDePagina = new Stimulsoft.Report.Components.StiPageFooterBand();
            this.PieDePagina.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.0, 19.6, 0.6);
            this.PieDePagina.Name = "PieDePagina";
            this.PieDePagina.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PieDePagina.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // PieHora
            this.PieHora = new Stimulsoft.Report.Components.StiText();
            this.PieHora.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 6.53, 0.5);
            this.PieHora.Name = "PieHora";
            this.PieHora.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PieHora.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PieHora.Font = new System.Drawing.Font("Arial", 8F);
            this.PieHora.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.PieHora.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.PieHora__GetValue);
            // PieRepo
            this.PieRepo = new Stimulsoft.Report.Components.StiText();
            this.PieRepo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.53, 0.0, 6.53, 0.5);
            this.PieRepo.Name = "PieRepo";
            this.PieRepo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PieRepo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PieRepo.Font = new System.Drawing.Font("Arial", 8F);
            this.PieRepo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.PieRepo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.PieRepo__GetValue);
            // PiePagina
            this.PiePagina = new Stimulsoft.Report.Components.StiText();
            this.PiePagina.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.07, 0.0, 6.53, 0.5);
            this.PiePagina.Name = "PiePagina";
            this.PiePagina.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.PiePagina.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.PiePagina.Font = new System.Drawing.Font("Arial", 8F);
            this.PiePagina.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.PiePagina.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.PiePagina__GetValue);
            // 
            // BandTitulo
            // 
            this.BandTitulo = new Stimulsoft.Report.Components.StiReportTitleBand();
            this.BandTitulo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.8, 19.6, 1.6);
            this.BandTitulo.Name = "BandTitulo";
            this.BandTitulo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.BandTitulo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // TxtTitulo
            this.TxtTitulo = new Stimulsoft.Report.Components.StiText();
            this.TxtTitulo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 5.0, 1.0);
            this.TxtTitulo.Name = "TxtTitulo";
            this.TxtTitulo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtTitulo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtTitulo.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtTitulo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtTitulo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtTitulo__GetValue);
            // TxtEmpresa
            this.TxtEmpresa = new Stimulsoft.Report.Components.StiText();
            this.TxtEmpresa.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.0, 0.0, 11.6, 0.5);
            this.TxtEmpresa.Name = "TxtEmpresa";
            this.TxtEmpresa.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtEmpresa.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtEmpresa.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtEmpresa.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtEmpresa.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtEmpresa__GetValue);
            // TxtSubtitulo
            this.TxtSubtitulo = new Stimulsoft.Report.Components.StiText();
            this.TxtSubtitulo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.0, 0.5, 14.6, 0.5);
            this.TxtSubtitulo.Name = "TxtSubtitulo";
            this.TxtSubtitulo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtSubtitulo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtSubtitulo.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtSubtitulo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtSubtitulo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtSubtitulo__GetValue);
            // TxtHoy
            this.TxtHoy = new Stimulsoft.Report.Components.StiText();
            this.TxtHoy.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(16.6, 0.0, 3.0, 0.5);
            this.TxtHoy.Name = "TxtHoy";
            this.TxtHoy.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtHoy.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtHoy.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtHoy.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtHoy.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtHoy__GetValue);
            // LblFecha
            this.LblFecha = new Stimulsoft.Report.Components.StiText();
            this.LblFecha.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 1.0, 1.0, 0.5);
            this.LblFecha.Name = "LblFecha";
            this.LblFecha.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.LblFecha.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.LblFecha.Font = new System.Drawing.Font("Arial", 8F);
            this.LblFecha.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.LblFecha.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.LblFecha__GetValue);
            // SepFecha
            this.SepFecha = new Stimulsoft.Report.Components.StiText();
            this.SepFecha.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.0, 1.0, 0.3, 0.5);
            this.SepFecha.Name = "SepFecha";
            this.SepFecha.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.SepFecha.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.SepFecha.Font = new System.Drawing.Font("Arial", 8F);
            this.SepFecha.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.SepFecha.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.SepFecha__GetValue);
            // ValFecha
            this.ValFecha = new Stimulsoft.Report.Components.StiText();
            this.ValFecha.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.3, 1.0, 2.8, 0.5);
            this.ValFecha.Name = "ValFecha";
            this.ValFecha.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ValFecha.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ValFecha.Font = new System.Drawing.Font("Arial", 8F);
            this.ValFecha.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ValFecha.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ValFecha__GetValue);
            // LblCaja
            this.LblCaja = new Stimulsoft.Report.Components.StiText();
            this.LblCaja.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.3, 1.0, 0.8, 0.5);
            this.LblCaja.Name = "LblCaja";
            this.LblCaja.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.LblCaja.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.LblCaja.Font = new System.Drawing.Font("Arial", 8F);
            this.LblCaja.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.LblCaja.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.LblCaja__GetValue);
            // SepCaja
            this.SepCaja = new Stimulsoft.Report.Components.StiText();
            this.SepCaja.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.1, 1.0, 0.3, 0.5);
            this.SepCaja.Name = "SepCaja";
            this.SepCaja.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.SepCaja.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.SepCaja.Font = new System.Drawing.Font("Arial", 8F);
            this.SepCaja.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.SepCaja.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.SepCaja__GetValue);
            // ValCaja
            this.ValCaja = new Stimulsoft.Report.Components.StiText();
            this.ValCaja.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(5.4, 1.0, 3.0, 0.5);
            this.ValCaja.Name = "ValCaja";
            this.ValCaja.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ValCaja.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ValCaja.Font = new System.Drawing.Font("Arial", 8F);
            this.ValCaja.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ValCaja.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ValCaja__GetValue);
            // LblOperador
            this.LblOperador = new Stimulsoft.Report.Components.StiText();
            this.LblOperador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.6, 1.0, 1.4, 0.5);
            this.LblOperador.Name = "LblOperador";
            this.LblOperador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.LblOperador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.LblOperador.Font = new System.Drawing.Font("Arial", 8F);
            this.LblOperador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.LblOperador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.LblOperador__GetValue);
            // SepOperador
            this.SepOperador = new Stimulsoft.Report.Components.StiText();
            this.SepOperador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.0, 1.0, 0.3, 0.5);
            this.SepOperador.Name = "SepOperador";
            this.SepOperador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.SepOperador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.SepOperador.Font = new System.Drawing.Font("Arial", 8F);
            this.SepOperador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.SepOperador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.SepOperador__GetValue);
            // ValOperador
            this.ValOperador = new Stimulsoft.Report.Components.StiText();
            this.ValOperador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(10.3, 1.0, 3.2, 0.5);
            this.ValOperador.Name = "ValOperador";
            this.ValOperador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ValOperador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ValOperador.Font = new System.Drawing.Font("Arial", 8F);
            this.ValOperador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ValOperador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ValOperador__GetValue);
            // SepUniNeg
            this.SepUniNeg = new Stimulsoft.Report.Components.StiText();
            this.SepUniNeg.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(13.7, 1.0, 0.3, 0.5);
            this.SepUniNeg.Name = "SepUniNeg";
            this.SepUniNeg.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.SepUniNeg.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.SepUniNeg.Font = new System.Drawing.Font("Arial", 8F);
            this.SepUniNeg.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.SepUniNeg.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.SepUniNeg__GetValue);
            // LblSucursal
            this.LblSucursal = new Stimulsoft.Report.Components.StiText();
            this.LblSucursal.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.2, 1.0, 1.4, 0.5);
            this.LblSucursal.Name = "LblSucursal";
            this.LblSucursal.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.LblSucursal.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.LblSucursal.Font = new System.Drawing.Font("Arial", 8F);
            this.LblSucursal.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.LblSucursal.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.LblSucursal__GetValue);
            // SepSucursal
            this.SepSucursal = new Stimulsoft.Report.Components.StiText();
            this.SepSucursal.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.6, 1.0, 0.3, 0.5);
            this.SepSucursal.Name = "SepSucursal";
            this.SepSucursal.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.SepSucursal.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.SepSucursal.Font = new System.Drawing.Font("Arial", 8F);
            this.SepSucursal.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.SepSucursal.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.SepSucursal__GetValue);
            // ValSucursal
            this.ValSucursal = new Stimulsoft.Report.Components.StiText();
            this.ValSucursal.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(15.9, 1.0, 3.7, 0.5);
            this.ValSucursal.Name = "ValSucursal";
            this.ValSucursal.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ValSucursal.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ValSucursal.Font = new System.Drawing.Font("Arial", 8F);
            this.ValSucursal.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ValSucursal.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ValSucursal__GetValue);
            // 
            // HeaderResumen
            // 
            this.HeaderResumen = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderResumen.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 2.6, 19.6, 1.1);
            this.HeaderResumen.Name = "HeaderResumen";
            this.HeaderResumen.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderResumen.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // TxtSecResumen
            this.TxtSecResumen = new Stimulsoft.Report.Components.StiText();
            this.TxtSecResumen.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 19.6, 0.5);
            this.TxtSecResumen.Name = "TxtSecResumen";
            this.TxtSecResumen.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtSecResumen.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtSecResumen.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtSecResumen.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtSecResumen.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtSecResumen__GetValue);
            // HdrResIndicador
            this.HdrResIndicador = new Stimulsoft.Report.Components.StiText();
            this.HdrResIndicador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.5, 6.0, 0.5);
            this.HdrResIndicador.Name = "HdrResIndicador";
            this.HdrResIndicador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrResIndicador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrResIndicador.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrResIndicador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrResIndicador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrResIndicador__GetValue);
            // HdrResCantidad
            this.HdrResCantidad = new Stimulsoft.Report.Components.StiText();
            this.HdrResCantidad.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.0, 0.5, 2.0, 0.5);
            this.HdrResCantidad.Name = "HdrResCantidad";
            this.HdrResCantidad.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrResCantidad.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrResCantidad.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrResCantidad.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrResCantidad.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrResCantidad__GetValue);
            // HdrResMonto
            this.HdrResMonto = new Stimulsoft.Report.Components.StiText();
            this.HdrResMonto.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.0, 0.5, 2.5, 0.5);
            this.HdrResMonto.Name = "HdrResMonto";
            this.HdrResMonto.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrResMonto.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrResMonto.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrResMonto.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrResMonto.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrResMonto__GetValue);
            // 
            // BandResumen
            // 
            this.BandResumen = new Stimulsoft.Report.Components.StiDataBand();
            this.BandResumen.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 3.9, 19.6, 0.6);
            this.BandResumen.Name = "BandResumen";
            this.BandResumen.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.BandResumen.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.BandResumen.DataSourceName = "dsResumen";
            // ResIndicador
            this.ResIndicador = new Stimulsoft.Report.Components.StiText();
            this.ResIndicador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 6.0, 0.5);
            this.ResIndicador.Name = "ResIndicador";
            this.ResIndicador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ResIndicador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ResIndicador.Font = new System.Drawing.Font("Arial", 8F);
            this.ResIndicador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ResIndicador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ResIndicador__GetValue);
            // ResCantidad
            this.ResCantidad = new Stimulsoft.Report.Components.StiText();
            this.ResCantidad.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.0, 0.0, 2.0, 0.5);
            this.ResCantidad.Name = "ResCantidad";
            this.ResCantidad.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ResCantidad.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ResCantidad.Font = new System.Drawing.Font("Arial", 8F);
            this.ResCantidad.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ResCantidad.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ResCantidad__GetValue);
            // ResMonto
            this.ResMonto = new Stimulsoft.Report.Components.StiText();
            this.ResMonto.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(8.0, 0.0, 2.5, 0.5);
            this.ResMonto.Name = "ResMonto";
            this.ResMonto.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.ResMonto.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.ResMonto.Font = new System.Drawing.Font("Arial", 8F);
            this.ResMonto.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.ResMonto.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.ResMonto__GetValue);
            // 
            // HeaderOperacion
            // 
            this.HeaderOperacion = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderOperacion.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 4.7, 19.6, 1.1);
            this.HeaderOperacion.Name = "HeaderOperacion";
            this.HeaderOperacion.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderOperacion.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // TxtSecOperacion
            this.TxtSecOperacion = new Stimulsoft.Report.Components.StiText();
            this.TxtSecOperacion.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 19.6, 0.5);
            this.TxtSecOperacion.Name = "TxtSecOperacion";
            this.TxtSecOperacion.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtSecOperacion.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtSecOperacion.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtSecOperacion.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtSecOperacion.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtSecOperacion__GetValue);
            // HdrOpeIndicador
            this.HdrOpeIndicador = new Stimulsoft.Report.Components.StiText();
            this.HdrOpeIndicador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.5, 6.0, 0.5);
            this.HdrOpeIndicador.Name = "HdrOpeIndicador";
            this.HdrOpeIndicador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrOpeIndicador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrOpeIndicador.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrOpeIndicador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrOpeIndicador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrOpeIndicador__GetValue);
            // HdrOpeCantidad
            this.HdrOpeCantidad = new Stimulsoft.Report.Components.StiText();
            this.HdrOpeCantidad.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.0, 0.5, 2.0, 0.5);
            this.HdrOpeCantidad.Name = "HdrOpeCantidad";
            this.HdrOpeCantidad.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrOpeCantidad.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrOpeCantidad.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrOpeCantidad.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrOpeCantidad.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrOpeCantidad__GetValue);
            // 
            // BandOperacion
            // 
            this.BandOperacion = new Stimulsoft.Report.Components.StiDataBand();
            this.BandOperacion.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 6.0, 19.6, 0.6);
            this.BandOperacion.Name = "BandOperacion";
            this.BandOperacion.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.BandOperacion.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.BandOperacion.DataSourceName = "dsOperacion";
            // OpeIndicador
            this.OpeIndicador = new Stimulsoft.Report.Components.StiText();
            this.OpeIndicador.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 6.0, 0.5);
            this.OpeIndicador.Name = "OpeIndicador";
            this.OpeIndicador.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.OpeIndicador.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.OpeIndicador.Font = new System.Drawing.Font("Arial", 8F);
            this.OpeIndicador.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.OpeIndicador.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.OpeIndicador__GetValue);
            // OpeCantidad
            this.OpeCantidad = new Stimulsoft.Report.Components.StiText();
            this.OpeCantidad.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.0, 0.0, 2.0, 0.5);
            this.OpeCantidad.Name = "OpeCantidad";
            this.OpeCantidad.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.OpeCantidad.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.OpeCantidad.Font = new System.Drawing.Font("Arial", 8F);
            this.OpeCantidad.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.OpeCantidad.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.OpeCantidad__GetValue);
            // 
            // HeaderAnulados
            // 
            this.HeaderAnulados = new Stimulsoft.Report.Components.StiHeaderBand();
            this.HeaderAnulados.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 6.8, 19.6, 1.1);
            this.HeaderAnulados.Name = "HeaderAnulados";
            this.HeaderAnulados.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HeaderAnulados.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // TxtSecAnulados
            this.TxtSecAnulados = new Stimulsoft.Report.Components.StiText();
            this.TxtSecAnulados.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 19.6, 0.5);
            this.TxtSecAnulados.Name = "TxtSecAnulados";
            this.TxtSecAnulados.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtSecAnulados.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtSecAnulados.Font = new System.Drawing.Font("Arial", 8F);
            this.TxtSecAnulados.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtSecAnulados.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtSecAnulados__GetValue);
            // HdrAnuHora
            this.HdrAnuHora = new Stimulsoft.Report.Components.StiText();
            this.HdrAnuHora.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.5, 1.8, 0.5);
            this.HdrAnuHora.Name = "HdrAnuHora";
            this.HdrAnuHora.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrAnuHora.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrAnuHora.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrAnuHora.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrAnuHora.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrAnuHora__GetValue);
            // HdrAnuTicket
            this.HdrAnuTicket = new Stimulsoft.Report.Components.StiText();
            this.HdrAnuTicket.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8, 0.5, 2.6, 0.5);
            this.HdrAnuTicket.Name = "HdrAnuTicket";
            this.HdrAnuTicket.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrAnuTicket.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrAnuTicket.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrAnuTicket.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrAnuTicket.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrAnuTicket__GetValue);
            // HdrAnuPatente
            this.HdrAnuPatente = new Stimulsoft.Report.Components.StiText();
            this.HdrAnuPatente.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.4, 0.5, 2.0, 0.5);
            this.HdrAnuPatente.Name = "HdrAnuPatente";
            this.HdrAnuPatente.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrAnuPatente.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrAnuPatente.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrAnuPatente.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrAnuPatente.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrAnuPatente__GetValue);
            // HdrAnuMotivo
            this.HdrAnuMotivo = new Stimulsoft.Report.Components.StiText();
            this.HdrAnuMotivo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.4, 0.5, 8.4, 0.5);
            this.HdrAnuMotivo.Name = "HdrAnuMotivo";
            this.HdrAnuMotivo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrAnuMotivo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrAnuMotivo.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrAnuMotivo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrAnuMotivo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrAnuMotivo__GetValue);
            // HdrAnuValor
            this.HdrAnuValor = new Stimulsoft.Report.Components.StiText();
            this.HdrAnuValor.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.8, 0.5, 2.6, 0.5);
            this.HdrAnuValor.Name = "HdrAnuValor";
            this.HdrAnuValor.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.HdrAnuValor.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.HdrAnuValor.Font = new System.Drawing.Font("Arial", 8F);
            this.HdrAnuValor.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.HdrAnuValor.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.HdrAnuValor__GetValue);
            // 
            // BandAnulados
            // 
            this.BandAnulados = new Stimulsoft.Report.Components.StiDataBand();
            this.BandAnulados.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 8.1, 19.6, 0.6);
            this.BandAnulados.Name = "BandAnulados";
            this.BandAnulados.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.BandAnulados.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.BandAnulados.DataSourceName = "dsAnulados";
            // AnuHora
            this.AnuHora = new Stimulsoft.Report.Components.StiText();
            this.AnuHora.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 1.8, 0.5);
            this.AnuHora.Name = "AnuHora";
            this.AnuHora.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.AnuHora.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.AnuHora.Font = new System.Drawing.Font("Arial", 8F);
            this.AnuHora.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.AnuHora.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.AnuHora__GetValue);
            // AnuTicket
            this.AnuTicket = new Stimulsoft.Report.Components.StiText();
            this.AnuTicket.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8, 0.0, 2.6, 0.5);
            this.AnuTicket.Name = "AnuTicket";
            this.AnuTicket.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.AnuTicket.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.AnuTicket.Font = new System.Drawing.Font("Arial", 8F);
            this.AnuTicket.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.AnuTicket.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.AnuTicket__GetValue);
            // AnuPatente
            this.AnuPatente = new Stimulsoft.Report.Components.StiText();
            this.AnuPatente.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.4, 0.0, 2.0, 0.5);
            this.AnuPatente.Name = "AnuPatente";
            this.AnuPatente.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.AnuPatente.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.AnuPatente.Font = new System.Drawing.Font("Arial", 8F);
            this.AnuPatente.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.AnuPatente.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.AnuPatente__GetValue);
            // AnuMotivo
            this.AnuMotivo = new Stimulsoft.Report.Components.StiText();
            this.AnuMotivo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(6.4, 0.0, 8.4, 0.5);
            this.AnuMotivo.Name = "AnuMotivo";
            this.AnuMotivo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.AnuMotivo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.AnuMotivo.Font = new System.Drawing.Font("Arial", 8F);
            this.AnuMotivo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.AnuMotivo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.AnuMotivo__GetValue);
            // AnuValor
            this.AnuValor = new Stimulsoft.Report.Components.StiText();
            this.AnuValor.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.8, 0.0, 2.6, 0.5);
            this.AnuValor.Name = "AnuValor";
            this.AnuValor.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.AnuValor.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.AnuValor.Font = new System.Drawing.Font("Arial", 8F);
            this.AnuValor.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.AnuValor.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.AnuValor__GetValue);
            // 
            // FooterAnulados
            // 
            this.FooterAnulados = new Stimulsoft.Report.Components.StiFooterBand();
            this.FooterAnulados.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 8.9, 19.6, 0.6);
            this.FooterAnulados.Name = "FooterAnulados";
            this.FooterAnulados.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FooterAnulados.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            // FtrLbl
            this.FtrLbl = new Stimulsoft.Report.Components.StiText();
            this.FtrLbl.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.0, 0.0, 1.8, 0.5);
            this.FtrLbl.Name = "FtrLbl";
            this.FtrLbl.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FtrLbl.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.FtrLbl.Font = new System.Drawing.Font("Arial", 8F);
            this.FtrLbl.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.FtrLbl.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.FtrLbl__GetValue);
            // FtrCant
            this.FtrCant = new Stimulsoft.Report.Components.StiText();
            this.FtrCant.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.8, 0.0, 2.6, 0.5);
            this.FtrCant.Name = "FtrCant";
            this.FtrCant.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FtrCant.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.FtrCant.Font = new System.Drawing.Font("Arial", 8F);
            this.FtrCant.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.FtrCant.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.FtrCant__GetValue);
            // FtrSep1
            this.FtrSep1 = new Stimulsoft.Report.Components.StiText();
            this.FtrSep1.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(4.4, 0.0, 10.4, 0.5);
            this.FtrSep1.Name = "FtrSep1";
            this.FtrSep1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FtrSep1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.FtrSep1.Font = new System.Drawing.Font("Arial", 8F);
            this.FtrSep1.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            // FtrTotal
            this.FtrTotal = new Stimulsoft.Report.Components.StiText();
            this.FtrTotal.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(14.8, 0.0, 2.6, 0.5);
            this.FtrTotal.Name = "FtrTotal";
            this.FtrTotal.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.FtrTotal.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.FtrTotal.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.FtrTotal__GetValue);
            this.InitializeComponent2();
        }
    }
}
