/*
 * Prints article labels through Stimulsoft: each row from dsEtiqueta fills one band on a 6 × 4 cm
 * page with a description, a currency-formatted price and an EAN-13 bar code. The caller sets
 * Codigo, CodLis and Cantidad before rendering. When the data source connects,
 * GetdsEtiqueta_SqlCommand copies these values into the stored procedure parameters. The text and
 * bar code handlers then read typed column properties from the current row of
 * dsEtiquetaDataSource.
 */
namespace Reports
{
    #region StiReport Designer generated code - do not modify
using System;
using System.Drawing;
using System.Collections.Generic;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Print;
using Stimulsoft.Report.BarCodes;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report.Dictionary;
    #endregion StiReport Designer generated code - do not modify

    public class VenEtiquetaArticulo : Stimulsoft.Report.StiReport
    {
        #region StiReport Designer generated code - do not modify
		#region StiReport Designer generated fields - do not modify
		/// <summary>
		/// Query inputs that GetdsEtiqueta_SqlCommand reads. InitializeComponent defaults them to
		/// an empty code and 1, so a caller that never assigns them queries with those values.
		/// </summary>
		public System.String Codigo;
		public System.Int32 CodLis;
		public System.Int32 Cantidad;
		public Stimulsoft.Report.Components.StiPage Page1;
		public Stimulsoft.Report.Components.StiDataBand BandEtiqueta;
		public Stimulsoft.Report.Components.StiText TxtPrecio;
		public Stimulsoft.Report.BarCodes.StiBarCode CodigoGrafico;
		public Stimulsoft.Report.Components.StiText TxtDescripcion;
		public Stimulsoft.Report.Components.StiWatermark Page1_Watermark;
		public Stimulsoft.Report.Print.StiPrinterSettings VenEtiquetaArticulo_PrinterSettings;
		/// <summary>
		/// Holds the current row while the band renders, so the GetValue handlers read the values
		/// of the label being printed.
		/// </summary>
		public dsEtiquetaDataSource dsEtiqueta;
        #endregion StiReport Designer generated fields
    
        #region StiReport Designer generated methods - do not modify
        public VenEtiquetaArticulo()
        {
            this.InitializeComponent();
        }
        #region Script
		#region StiReport Designer generated events - do not modify
        public void TxtPrecio__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // CheckExcelValue runs first and the result goes through the currency format set on
            // TxtPrecio, so changing that format changes every printed price.
            e.Value = this.TxtPrecio.TextFormat.Format(this.CheckExcelValue(sender, dsEtiqueta.precio));
        }
        
        public void CodigoGrafico__GetBarCode(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            // CodigoGrafico is set up as EAN-13 in InitializeComponent, so codbar has to hold a
            // value that this symbology accepts.
            e.Value = ToString(dsEtiqueta.codbar);
        }
        
        public void TxtDescripcion__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = ToString(sender, dsEtiqueta.nomart, true);
        }
        #endregion StiReport Designer generated events
        #endregion Script
        #region StiReport Designer generated Variables
        /// <summary>
        /// Builds the whole layout in code and sets NeedsCompiling to false, so this class is used
        /// as written. Units are centimeters: page width 6 minus margins of 0.1 on each side leaves
        /// 5.8, which matches the band and all three children. Inside the band, the description
        /// spans 0–1, the price 0.9–2.5 and the bar code 2.5–3.3. Each component is linked by
        /// Page/Parent and by the AddRange lists only after all of them exist, so a new component
        /// needs both.
        /// </summary>
        private void InitializeComponent()
        {
            this.dsEtiqueta = new VenEtiquetaArticulo.dsEtiquetaDataSource();
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "", "", "", typeof(System.String), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "Codigo", "Codigo", "", typeof(System.String), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "CodLis", "CodLis", "", typeof(System.Int32), "1", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
            this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "Cantidad", "Cantidad", "", typeof(System.Int32), "1", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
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
            this.ReportAlias = "VenEtiquetaArticulo";
            this.ReportChanged = new System.DateTime(2026, 9, 14, 13, 3, 59, 517);
            this.ReportCreated = new System.DateTime(2026, 9, 8, 0, 0, 0, 0);
            this.ReportFile = @"C:\Users\usuario\Documents\GitHub\ventas\Sistema de Ventas\bin\Debug\Informes\VenEtiquetaArticulo.mrt";
            this.ReportGuid = "fc7da065d4f9407d9fd7c64482161efa";
            this.ReportName = "VenEtiquetaArticulo";
            this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
            this.ReportVersion = "2012.3.1500";
            this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
            this.Page1 = new Stimulsoft.Report.Components.StiPage();
            this.Page1.Guid = "1a810675a5b946c08db4a21eb1350cd0";
            this.Page1.Name = "Page1";
            this.Page1.PageHeight = 4D;
            this.Page1.PageWidth = 6D;
            this.Page1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, ((double)(2)), Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
            this.Page1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
            this.BandEtiqueta = new Stimulsoft.Report.Components.StiDataBand();
            this.BandEtiqueta.CanGrow = false;
            this.BandEtiqueta.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.4, 5.8, 3.3);
            this.BandEtiqueta.DataSourceName = "dsEtiqueta";
            this.BandEtiqueta.Guid = "e19d993b74ef4a42a10ab336ec8be707";
            this.BandEtiqueta.Name = "BandEtiqueta";
            this.BandEtiqueta.Sort = new string[0];
            this.BandEtiqueta.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
            this.BandEtiqueta.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
            this.BandEtiqueta.BusinessObjectGuid = null;
            this.TxtPrecio = new Stimulsoft.Report.Components.StiText();
            this.TxtPrecio.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0.9, 5.8, 1.6);
            this.TxtPrecio.Guid = "bdffb4b756e7404d814e8e1bb2dac94e";
            this.TxtPrecio.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.TxtPrecio.Name = "TxtPrecio";
            this.TxtPrecio.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtPrecio__GetValue);
            this.TxtPrecio.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.TxtPrecio.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.TxtPrecio.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
            this.TxtPrecio.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
            this.TxtPrecio.Font = new System.Drawing.Font("Arial Black", 36f, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold))));
            this.TxtPrecio.Indicator = null;
            this.TxtPrecio.Interaction = null;
            this.TxtPrecio.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.TxtPrecio.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
            this.TxtPrecio.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiCurrencyFormatService(0, 1, ",", 0, ".", 3, "$", true, false, " ");
            this.TxtPrecio.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.CodigoGrafico = new Stimulsoft.Report.BarCodes.StiBarCode();
            this.CodigoGrafico.BackColor = Color.Transparent;
            this.CodigoGrafico.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 2.5, 5.8, 0.8);
            this.CodigoGrafico.GetBarCode += new Stimulsoft.Report.Events.StiValueEventHandler(this.CodigoGrafico__GetBarCode);
            this.CodigoGrafico.ForeColor = Color.Black;
            this.CodigoGrafico.HorAlignment = Stimulsoft.Base.Drawing.StiHorAlignment.Center;
            this.CodigoGrafico.Name = "CodigoGrafico";
            this.CodigoGrafico.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Bottom;
            this.CodigoGrafico.BarCodeType = new Stimulsoft.Report.BarCodes.StiEAN13BarCodeType(13f, 1f, Stimulsoft.Report.BarCodes.StiEanSupplementType.None, null, true);
            this.CodigoGrafico.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
            this.CodigoGrafico.Font = new System.Drawing.Font("Arial", 8f, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold))), System.Drawing.GraphicsUnit.Pixel);
            this.CodigoGrafico.Guid = null;
            this.CodigoGrafico.Interaction = null;
            this.TxtDescripcion = new Stimulsoft.Report.Components.StiText();
            this.TxtDescripcion.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 5.8, 1);
            this.TxtDescripcion.Guid = "c8ac8063dcf54dc4b0b6f8f6c2686602";
            this.TxtDescripcion.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
            this.TxtDescripcion.Name = "TxtDescripcion";
            this.TxtDescripcion.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtDescripcion__GetValue);
            this.TxtDescripcion.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
            this.TxtDescripcion.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
            this.TxtDescripcion.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black), false);
            this.TxtDescripcion.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Transparent);
            this.TxtDescripcion.Font = new System.Drawing.Font("Arial Black", 8f, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold))));
            this.TxtDescripcion.Indicator = null;
            this.TxtDescripcion.Interaction = null;
            this.TxtDescripcion.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
            this.TxtDescripcion.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.Black);
            this.TxtDescripcion.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0F, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
            this.BandEtiqueta.Interaction = null;
            this.BandEtiqueta.MasterComponent = null;
            this.Page1.ExcelSheetValue = null;
            this.Page1.Interaction = null;
            this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(0.1, 0.1, 0.1, 0.1);
            this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
            this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100f);
            this.Page1_Watermark.Image = null;
            this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(Color.FromArgb(((int)(((byte)(50)))), 0, 0, 0));
            this.VenEtiquetaArticulo_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
            this.PrinterSettings = this.VenEtiquetaArticulo_PrinterSettings;
            this.Page1.Report = this;
            this.Page1.Watermark = this.Page1_Watermark;
            this.BandEtiqueta.Page = this.Page1;
            this.BandEtiqueta.Parent = this.Page1;
            this.TxtPrecio.Page = this.Page1;
            this.TxtPrecio.Parent = this.BandEtiqueta;
            this.CodigoGrafico.Page = this.Page1;
            this.CodigoGrafico.Parent = this.BandEtiqueta;
            this.TxtDescripcion.Page = this.Page1;
            this.TxtDescripcion.Parent = this.BandEtiqueta;
            this.BandEtiqueta.Components.Clear();
            this.BandEtiqueta.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
                    this.TxtPrecio,
                    this.CodigoGrafico,
                    this.TxtDescripcion});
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
            this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("CONECCIONAPRIXUS", "CONECCIONAPRIXUS", "Initial Catalog=Peldarex_888;Integrated Security=False;User ID=sa;" +
                        "Data Source=sqlserver.example,63143;Persist Security Info=False", false));
            this.dsEtiqueta.Connecting += new System.EventHandler(this.GetdsEtiqueta_SqlCommand);
		}
		
        /// <summary>
        /// Runs on Connecting, so the field values current when the source opens are used.
        /// Parameter names here must match those registered in InitializeComponent.
        /// </summary>
        public void GetdsEtiqueta_SqlCommand(object sender, System.EventArgs e)
        {
            this.dsEtiqueta.SqlCommand = "execute sp_venEtiquetaArticulo @codigo,@codlis,@cantidad";
            this.dsEtiqueta.Parameters["@codigo"].ParameterValue = Codigo;
            this.dsEtiqueta.Parameters["@codlis"].ParameterValue = CodLis;
            this.dsEtiqueta.Parameters["@cantidad"].ParameterValue = Cantidad;
        }
        #endregion StiReport Designer generated Variables
		
		#region Data Source
        /// <summary>
        /// Each property reads a column of the current row by name and converts it with ChangeType.
        /// The names must match the result columns of sp_venEtiquetaArticulo.
        /// </summary>
        public class dsEtiquetaDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
        {
            public dsEtiquetaDataSource() : 
                    base("CONECCIONAPRIXUS", "dsEtiqueta", "dsEtiqueta", "", true, false, 30)
            {
            }

            public virtual System.String codbus
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["codbus"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String codart
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["codart"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String codbar
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["codbar"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String codalt
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["codalt"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String nomart
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["nomart"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String descripcion
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["descripcion"], typeof(System.String), true)));
                }
            }
            
            /// <summary>
            /// Converted to Decimal because TxtPrecio applies a currency format to it.
            /// </summary>
            public virtual System.Decimal precio
            {
                get
                {
                    return ((System.Decimal)(Stimulsoft.Report.StiReport.ChangeType(this["precio"], typeof(System.Decimal), true)));
                }
            }
            
            public virtual System.String precioTexto
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["precioTexto"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String unidadTexto
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["unidadTexto"], typeof(System.String), true)));
                }
            }
            
            public virtual System.String qrTexto
            {
                get
                {
                    return ((System.String)(Stimulsoft.Report.StiReport.ChangeType(this["qrTexto"], typeof(System.String), true)));
                }
            }
            
            public virtual System.Int32 copia
            {
                get
                {
                    return ((System.Int32)(Stimulsoft.Report.StiReport.ChangeType(this["copia"], typeof(System.Int32), true)));
                }
            }
        }
		#endregion Data Source
        #endregion StiReport Designer generated methods - do not modify
        #endregion StiReport Designer generated code - do not modify
    }
}
