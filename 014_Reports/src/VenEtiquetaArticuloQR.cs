/*
 * Renders a small label report with one label per row that a stored procedure returns, laid out in
 * centimetres on a 6 by 4 page. Callers set Codigo, CodLis and Cantidad before rendering. When
 * dsEtiqueta connects, GetdsEtiqueta_SqlCommand copies those three fields into the procedure's
 * parameters. BandEtiqueta then repeats over the returned rows. Each of its four components gets
 * its value from a GetValue or GetBarCode handler that reads a typed column property of
 * dsEtiquetaDataSource for the current row.
 */
namespace Reports
{
    using System;
    using System.Drawing;
    using System.ComponentModel;
    using System.Drawing.Printing;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.BarCodes;
    using Stimulsoft.Report.Dialogs;
    using Stimulsoft.Report.Components;
    using Stimulsoft.Report.Events;

    public class VenEtiquetaArticuloQR : StiReport
    {

        public StiPage Page1;
        public string Codigo;
        public int CodLis;
        public int Cantidad;

        public StiDataBand BandEtiqueta;

        public StiText TxtDescripcion;
        public StiText TxtPrecio;
        public StiBarCode CodigoGrafico;
        public StiText TxtCodAlt;

        public StiWatermark Page1_Watermark;
        public Stimulsoft.Report.Print.StiPrinterSettings VenEtiquetaArticuloQR_PrinterSettings;

        public dsEtiquetaDataSource dsEtiqueta;

        public VenEtiquetaArticuloQR()
        {
            this.InitializeComponent();
        }

        #region StiReport Designer generated code - do not modify
                #region Components
        public void TxtDescripcion__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsEtiqueta.nomart, true);
        }

        public void TxtPrecio__GetValue(object sender, StiGetValueEventArgs e)
        {
            // The decimal price goes through CheckExcelValue and is then formatted by the currency
            // format assigned to TxtPrecio in InitializeComponent, so editing that TextFormat
            // changes how every price prints.
            e.Value = TxtPrecio.TextFormat.Format(this.CheckExcelValue(sender, this.dsEtiqueta.precio));
        }

        public void CodigoGrafico__GetBarCode(object sender, StiValueEventArgs e)
        {
            // The QR content is taken from the qrTexto column, not from codbar or codart.
            e.Value = this.ToString(this.dsEtiqueta.qrTexto);
        }

        public void TxtCodAlt__GetValue(object sender, StiGetValueEventArgs e)
        {
            e.Value = this.ToString(sender, this.dsEtiqueta.codalt, true);
        }

        #endregion

        /// <summary>
        /// Creates every component, sets its geometry, then links each one to Page1 and
        /// BandEtiqueta and fills the collections. The handlers are also attached here, so a
        /// renamed handler must be rewired in this method. The widths fit together: the page is 6
        /// wide with 0.1 margins on each side, leaving 5.8, which is the band's width. The QR code
        /// spans 0 to 1.6 and the price spans 1.7 to 5.8.
        /// </summary>
        private void InitializeComponent()
        {
            this.dsEtiqueta = new VenEtiquetaArticuloQR.dsEtiquetaDataSource();
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "", "", "", typeof(System.String), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "Codigo", "Codigo", "", typeof(System.String), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "CodLis", "CodLis", "", typeof(System.Int32), "1", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "Cantidad", "Cantidad", "", typeof(System.Int32), "1", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            //
            // VenEtiquetaArticuloQR
            //
            this.NeedsCompiling = false;
            this.Codigo = "";
            this.CodLis = 1;
            this.Cantidad = 1;
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReferencedAssemblies = new System.String[] {
        "System.Dll",
        "System.Drawing.Dll",
        "System.Windows.Forms.Dll",
        "System.Data.Dll",
        "System.Xml.Dll",
        "Stimulsoft.Controls.Dll",
        "Stimulsoft.Base.Dll",
        "Stimulsoft.Report.Dll"};
            this.ReportAlias = "VenEtiquetaArticuloQR";
            this.ReportChanged = new System.DateTime(2026, 9, 9, 21, 40, 48, 274);
            this.ReportCreated = System.DateTime.Parse("2026/9/8 0:00:00");
            this.ReportFile = "C:\\Users\\devuser\\Documents\\GitHub\\ventas\\Sistema de Ventas\\bin\\Debug\\Informes\\VenE" +
    "tiquetaArticuloQR.mrt";
            this.ReportGuid = "9fed4717222c42bda20e38d9ea4a8a29";
            this.ReportName = "VenEtiquetaArticuloQR";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ReportVersion = "2012.3.1500";
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            //
            // Page1
            //
            this.Page1 = new StiPage();
            this.Page1.Guid = "cc244912ae2743069141ae03bb1b4b19";
            this.Page1.Name = "Page1";
            this.Page1.PageHeight = 4D;
            this.Page1.PageWidth = 6D;
            this.Page1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 2, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.Page1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            //
            // BandEtiqueta
            //
            this.BandEtiqueta = new StiDataBand();
            this.BandEtiqueta.CanGrow = false;
            this.BandEtiqueta.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.4D, 5.8D, 5.8D);
            this.BandEtiqueta.DataSourceName = "dsEtiqueta";
            this.BandEtiqueta.Guid = "091c8a0ede8448aa86586be77b93f7fb";
            this.BandEtiqueta.Name = "BandEtiqueta";
            this.BandEtiqueta.Sort = new string[0];
            this.BandEtiqueta.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.BandEtiqueta.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.BandEtiqueta.BusinessObjectGuid = null;
            //
            // TxtDescripcion
            //
            this.TxtDescripcion = new StiText();
            this.TxtDescripcion.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 5.8D, 1.4D);
            this.TxtDescripcion.Guid = "36fca40735744dd9a29e7e2b8201671a";
            this.TxtDescripcion.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.TxtDescripcion.Name = "TxtDescripcion";
            this.TxtDescripcion.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtDescripcion__GetValue);
            this.TxtDescripcion.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.TxtDescripcion.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.TxtDescripcion.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtDescripcion.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtDescripcion.Font = new System.Drawing.Font("Arial", 11F, System.Drawing.FontStyle.Bold);
            this.TxtDescripcion.Indicator = null;
            this.TxtDescripcion.Interaction = null;
            this.TxtDescripcion.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.TxtDescripcion.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtDescripcion.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            //
            // TxtPrecio
            //
            this.TxtPrecio = new StiText();
            this.TxtPrecio.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(1.7D, 1.3D, 4.1D, 1.6D);
            this.TxtPrecio.Guid = "3ad9eeb711ab4489b95ba02223036f21";
            this.TxtPrecio.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.TxtPrecio.Name = "TxtPrecio";
            this.TxtPrecio.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtPrecio__GetValue);
            this.TxtPrecio.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.TxtPrecio.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.TxtPrecio.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtPrecio.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtPrecio.Font = new System.Drawing.Font("Arial", 25F, System.Drawing.FontStyle.Bold);
            this.TxtPrecio.Indicator = null;
            this.TxtPrecio.Interaction = null;
            this.TxtPrecio.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.TxtPrecio.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtPrecio.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCurrencyFormatService(0, 1, ",", 0, ".", 3, "$", true, false, " ");
            this.TxtPrecio.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            //
            // CodigoGrafico
            //
            this.CodigoGrafico = new Stimulsoft.Report.BarCodes.StiBarCode();
            this.CodigoGrafico.AutoScale = true;
            this.CodigoGrafico.BackColor = System.Drawing.Color.Transparent;
            this.CodigoGrafico.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 1.5D, 1.6D, 1.4D);
            this.CodigoGrafico.GetBarCode += new Stimulsoft.Report.Events.StiValueEventHandler(this.CodigoGrafico__GetBarCode);
            this.CodigoGrafico.ForeColor = System.Drawing.Color.Black;
            this.CodigoGrafico.HorAlignment = Stimulsoft.Base.Drawing.StiHorAlignment.Center;
            this.CodigoGrafico.Name = "CodigoGrafico";
            this.CodigoGrafico.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.CodigoGrafico.BarCodeType = new Stimulsoft.Report.BarCodes.StiQRCodeBarCodeType(40, Stimulsoft.Report.BarCodes.StiQRCodeErrorCorrectionLevel.Level1, Stimulsoft.Report.BarCodes.StiQRCodeSize.Automatic);
            this.CodigoGrafico.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.CodigoGrafico.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel);
            this.CodigoGrafico.Guid = null;
            this.CodigoGrafico.Interaction = null;
            //
            // TxtCodAlt
            //
            this.TxtCodAlt = new StiText();
            this.TxtCodAlt.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 3D, 2.8D, 0.6D);
            this.TxtCodAlt.Guid = "b12852cc2fd2416990d19c0483301abc";
            this.TxtCodAlt.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.TxtCodAlt.Name = "TxtCodAlt";
            this.TxtCodAlt.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtCodAlt__GetValue);
            this.TxtCodAlt.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.TxtCodAlt.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.TxtCodAlt.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
            this.TxtCodAlt.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
            this.TxtCodAlt.Font = new System.Drawing.Font("Arial", 11F, System.Drawing.FontStyle.Bold);
            this.TxtCodAlt.Indicator = null;
            this.TxtCodAlt.Interaction = null;
            this.TxtCodAlt.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.TxtCodAlt.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
            this.TxtCodAlt.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            //
            // BandEtiqueta :: Interaction
            //
            this.BandEtiqueta.Interaction = null;
            //
            // BandEtiqueta :: MasterComponent
            //
            this.BandEtiqueta.MasterComponent = null;
            //
            // Page1 :: ExcelSheetValue
            //
            this.Page1.ExcelSheetValue = null;
            //
            // Page1 :: Interaction
            //
            this.Page1.Interaction = null;
            //
            // Page1 :: Margins
            //
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(0.1D, 0.1D, 0.1D, 0.1D);
            //
            // Page1_Watermark
            //
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
            this.Page1_Watermark.Image = null;
            this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((System.Byte)(50)), ((System.Byte)(0)), ((System.Byte)(0)), ((System.Byte)(0))));
            //
            // VenEtiquetaArticuloQR_PrinterSettings
            //
            this.VenEtiquetaArticuloQR_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.VenEtiquetaArticuloQR_PrinterSettings;
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            this.BandEtiqueta.Page = this.Page1;
            this.BandEtiqueta.Parent = this.Page1;
            this.TxtDescripcion.Page = this.Page1;
            this.TxtDescripcion.Parent = this.BandEtiqueta;
            this.TxtPrecio.Page = this.Page1;
            this.TxtPrecio.Parent = this.BandEtiqueta;
            this.CodigoGrafico.Page = this.Page1;
            this.CodigoGrafico.Parent = this.BandEtiqueta;
            this.TxtCodAlt.Page = this.Page1;
            this.TxtCodAlt.Parent = this.BandEtiqueta;
            this.BandEtiqueta.Components.Clear();
            this.BandEtiqueta.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.TxtDescripcion,
                    this.TxtPrecio,
                    this.CodigoGrafico,
                    this.TxtCodAlt});
            this.Page1.Components.Clear();
            this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.BandEtiqueta});
            this.Pages.Clear();
            this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
                    this.Page1});
            this.dsEtiqueta.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codart", "codart", "codart", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codbar", "codbar", "codbar", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("codalt", "codalt", "codalt", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("descripcion", "descripcion", "descripcion", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("precio", "precio", "precio", typeof(System.Decimal)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("precioTexto", "precioTexto", "precioTexto", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("unidadTexto", "unidadTexto", "unidadTexto", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("qrTexto", "qrTexto", "qrTexto", typeof(System.String)),
                    new Stimulsoft.Report.Dictionary.StiDataColumn("copia", "copia", "copia", typeof(System.Int32))});
            this.dsEtiqueta.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codigo", 22, 200),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@codlis", 8, 0),
                    new Stimulsoft.Report.Dictionary.StiDataParameter("@cantidad", 8, 0)});
            this.DataSources.Add(this.dsEtiqueta);
            this.dsEtiqueta.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", @"Initial Catalog=Peldarex_888;Integrated Security=False;Data Source=dbserver.example,63143;Persist Security Info=False", false));
            this.dsEtiqueta.Connecting += new System.EventHandler(this.GetdsEtiqueta_SqlCommand);
        }

        /// <summary>
        /// Runs on each Connecting event, so the field values present at that moment are the ones
        /// sent. The command text is also reassigned on each connection.
        /// </summary>
        public void GetdsEtiqueta_SqlCommand(object sender, System.EventArgs e)
        {
            this.dsEtiqueta.SqlCommand = @"execute sp_venEtiquetaArticulo @codigo,@codlis,@cantidad";
            this.dsEtiqueta.Parameters["@codigo"].ParameterValue = this.Codigo;
            this.dsEtiqueta.Parameters["@codlis"].ParameterValue = this.CodLis;
            this.dsEtiqueta.Parameters["@cantidad"].ParameterValue = this.Cantidad;
        }

        #endregion
        /// <summary>
        /// Each property reads the current row's column by name and converts it with ChangeType.
        /// The names must match both the columns added in InitializeComponent and the procedure's
        /// result set.
        /// </summary>
        public class dsEtiquetaDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public dsEtiquetaDataSource() : 
                    base("CONECCIONAPRIXUS", "dsEtiqueta", "dsEtiqueta", "", true, false, 30)
            {
            }
            public virtual string codbus
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codbus"], typeof(string), true)));
                }
            }
            public virtual string codart
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codart"], typeof(string), true)));
                }
            }
            public virtual string codbar
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codbar"], typeof(string), true)));
                }
            }
            public virtual string codalt
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["codalt"], typeof(string), true)));
                }
            }
            public virtual string nomart
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["nomart"], typeof(string), true)));
                }
            }
            public virtual string descripcion
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["descripcion"], typeof(string), true)));
                }
            }
            public virtual decimal precio
            {
                get
                {
                    return ((decimal)(StiReport.ChangeType(this["precio"], typeof(decimal), true)));
                }
            }
            public virtual string precioTexto
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["precioTexto"], typeof(string), true)));
                }
            }
            public virtual string unidadTexto
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["unidadTexto"], typeof(string), true)));
                }
            }
            public virtual string qrTexto
            {
                get
                {
                    return ((string)(StiReport.ChangeType(this["qrTexto"], typeof(string), true)));
                }
            }
            public virtual int copia
            {
                get
                {
                    return ((int)(StiReport.ChangeType(this["copia"], typeof(int), true)));
                }
            }
        }
    }
}
